<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Opt_0101 = New System.Windows.Forms.RadioButton()
        Me.Opt_0102 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_0101 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_0102 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_0103 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_0104 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txt_0105 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txt_0106 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Txt_0107 = New System.Windows.Forms.TextBox()
        Me.Txt_0108 = New System.Windows.Forms.TextBox()
        Me.Txt_0109 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Txt_0110 = New System.Windows.Forms.TextBox()
        Me.Txt_0111 = New System.Windows.Forms.TextBox()
        Me.Txt_0112 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Txt_0113 = New System.Windows.Forms.TextBox()
        Me.Chk_0101 = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Txt_0114 = New System.Windows.Forms.TextBox()
        Me.Chk_0102 = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Txt_0115 = New System.Windows.Forms.TextBox()
        Me.Chk_0103 = New System.Windows.Forms.CheckBox()
        Me.Chk_0104 = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(640, 266)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(216, 44)
        Me.TableLayoutPanel1.TabIndex = 100
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(100, 36)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(100, 36)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(18, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Text = "支持層の土質"
        '
        'Opt_0101
        '
        Me.Opt_0101.Location = New System.Drawing.Point(240, 18)
        Me.Opt_0101.Name = "Opt_0101"
        Me.Opt_0101.Size = New System.Drawing.Size(90, 34)
        Me.Opt_0101.TabIndex = 0
        Me.Opt_0101.Text = "砂質土"
        '
        'Opt_0102
        '
        Me.Opt_0102.Location = New System.Drawing.Point(330, 18)
        Me.Opt_0102.Name = "Opt_0102"
        Me.Opt_0102.Size = New System.Drawing.Size(90, 34)
        Me.Opt_0102.TabIndex = 1
        Me.Opt_0102.Text = "粘性土"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(18, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "単位体積重量 γ (kN/m3)"
        '
        'Txt_0101
        '
        Me.Txt_0101.Location = New System.Drawing.Point(240, 54)
        Me.Txt_0101.Name = "Txt_0101"
        Me.Txt_0101.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0101.TabIndex = 2
        Me.Txt_0101.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(18, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.Text = "形状係数 β"
        '
        'Txt_0102
        '
        Me.Txt_0102.Location = New System.Drawing.Point(240, 88)
        Me.Txt_0102.Name = "Txt_0102"
        Me.Txt_0102.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0102.TabIndex = 3
        Me.Txt_0102.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(18, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.Text = "N値"
        '
        'Txt_0103
        '
        Me.Txt_0103.Location = New System.Drawing.Point(240, 122)
        Me.Txt_0103.Name = "Txt_0103"
        Me.Txt_0103.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0103.TabIndex = 4
        Me.Txt_0103.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(18, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.AutoSize = True
        Me.Label5.Text = "ns"
        '
        'Txt_0104
        '
        Me.Txt_0104.Location = New System.Drawing.Point(240, 156)
        Me.Txt_0104.Name = "Txt_0104"
        Me.Txt_0104.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0104.TabIndex = 5
        Me.Txt_0104.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(18, 193)
        Me.Label6.Name = "Label6"
        Me.Label6.AutoSize = True
        Me.Label6.Text = "粘着力 c (kN/m2)"
        '
        'Txt_0105
        '
        Me.Txt_0105.Location = New System.Drawing.Point(240, 190)
        Me.Txt_0105.Name = "Txt_0105"
        Me.Txt_0105.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0105.TabIndex = 6
        Me.Txt_0105.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(18, 227)
        Me.Label7.Name = "Label7"
        Me.Label7.AutoSize = True
        Me.Label7.Text = "粘着力の増加勾配 (kN/m3)"
        '
        'Txt_0106
        '
        Me.Txt_0106.Location = New System.Drawing.Point(240, 224)
        Me.Txt_0106.Name = "Txt_0106"
        Me.Txt_0106.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0106.TabIndex = 7
        Me.Txt_0106.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(450, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.AutoSize = True
        Me.Label8.Text = "内部摩擦角"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(560, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.AutoSize = True
        Me.Label9.Text = "φ (度)"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(645, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.AutoSize = True
        Me.Label10.Text = "Nγ"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(730, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.AutoSize = True
        Me.Label11.Text = "Nq"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(450, 57)
        Me.Label12.Name = "Label12"
        Me.Label12.AutoSize = True
        Me.Label12.Text = "第1組"
        '
        'Txt_0107
        '
        Me.Txt_0107.Location = New System.Drawing.Point(560, 54)
        Me.Txt_0107.Name = "Txt_0107"
        Me.Txt_0107.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0107.TabIndex = 8
        Me.Txt_0107.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_0108
        '
        Me.Txt_0108.Location = New System.Drawing.Point(645, 54)
        Me.Txt_0108.Name = "Txt_0108"
        Me.Txt_0108.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0108.TabIndex = 9
        Me.Txt_0108.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_0109
        '
        Me.Txt_0109.Location = New System.Drawing.Point(730, 54)
        Me.Txt_0109.Name = "Txt_0109"
        Me.Txt_0109.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0109.TabIndex = 10
        Me.Txt_0109.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(450, 91)
        Me.Label13.Name = "Label13"
        Me.Label13.AutoSize = True
        Me.Label13.Text = "第2組"
        '
        'Txt_0110
        '
        Me.Txt_0110.Location = New System.Drawing.Point(560, 88)
        Me.Txt_0110.Name = "Txt_0110"
        Me.Txt_0110.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0110.TabIndex = 11
        Me.Txt_0110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_0111
        '
        Me.Txt_0111.Location = New System.Drawing.Point(645, 88)
        Me.Txt_0111.Name = "Txt_0111"
        Me.Txt_0111.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0111.TabIndex = 12
        Me.Txt_0111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_0112
        '
        Me.Txt_0112.Location = New System.Drawing.Point(730, 88)
        Me.Txt_0112.Name = "Txt_0112"
        Me.Txt_0112.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0112.TabIndex = 13
        Me.Txt_0112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(450, 125)
        Me.Label14.Name = "Label14"
        Me.Label14.AutoSize = True
        Me.Label14.Text = "摩擦係数 μ"
        '
        'Txt_0113
        '
        Me.Txt_0113.Location = New System.Drawing.Point(645, 122)
        Me.Txt_0113.Name = "Txt_0113"
        Me.Txt_0113.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0113.TabIndex = 14
        Me.Txt_0113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Chk_0101
        '
        Me.Chk_0101.Location = New System.Drawing.Point(730, 122)
        Me.Chk_0101.Name = "Chk_0101"
        Me.Chk_0101.Size = New System.Drawing.Size(130, 34)
        Me.Chk_0101.TabIndex = 15
        Me.Chk_0101.Text = "スイッチ Kt"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(450, 159)
        Me.Label15.Name = "Label15"
        Me.Label15.AutoSize = True
        Me.Label15.Text = "係数 (Sk)"
        '
        'Txt_0114
        '
        Me.Txt_0114.Location = New System.Drawing.Point(645, 156)
        Me.Txt_0114.Name = "Txt_0114"
        Me.Txt_0114.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0114.TabIndex = 16
        Me.Txt_0114.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Chk_0102
        '
        Me.Chk_0102.Location = New System.Drawing.Point(730, 156)
        Me.Chk_0102.Name = "Chk_0102"
        Me.Chk_0102.Size = New System.Drawing.Size(130, 34)
        Me.Chk_0102.TabIndex = 17
        Me.Chk_0102.Text = "スイッチ Sk"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(450, 193)
        Me.Label16.Name = "Label16"
        Me.Label16.AutoSize = True
        Me.Label16.Text = "摩擦係数 μ (UK)"
        '
        'Txt_0115
        '
        Me.Txt_0115.Location = New System.Drawing.Point(645, 190)
        Me.Txt_0115.Name = "Txt_0115"
        Me.Txt_0115.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0115.TabIndex = 18
        Me.Txt_0115.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Chk_0103
        '
        Me.Chk_0103.Location = New System.Drawing.Point(730, 190)
        Me.Chk_0103.Name = "Chk_0103"
        Me.Chk_0103.Size = New System.Drawing.Size(130, 34)
        Me.Chk_0103.TabIndex = 19
        Me.Chk_0103.Text = "スイッチ Tp1"
        '
        'Chk_0104
        '
        Me.Chk_0104.Location = New System.Drawing.Point(450, 224)
        Me.Chk_0104.Name = "Chk_0104"
        Me.Chk_0104.Size = New System.Drawing.Size(150, 34)
        Me.Chk_0104.TabIndex = 20
        Me.Chk_0104.Text = "スイッチ e"
        '
        'Dialog1
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(868, 322)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Opt_0101)
        Me.Controls.Add(Me.Opt_0102)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Txt_0101)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Txt_0102)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Txt_0103)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Txt_0104)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Txt_0105)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Txt_0106)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Txt_0107)
        Me.Controls.Add(Me.Txt_0108)
        Me.Controls.Add(Me.Txt_0109)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Txt_0110)
        Me.Controls.Add(Me.Txt_0111)
        Me.Controls.Add(Me.Txt_0112)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Txt_0113)
        Me.Controls.Add(Me.Chk_0101)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Txt_0114)
        Me.Controls.Add(Me.Chk_0102)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Txt_0115)
        Me.Controls.Add(Me.Chk_0103)
        Me.Controls.Add(Me.Chk_0104)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "支持層"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Opt_0101 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_0102 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_0101 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_0102 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_0103 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt_0104 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_0105 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Txt_0106 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Txt_0107 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0108 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0109 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Txt_0110 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0111 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0112 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Txt_0113 As System.Windows.Forms.TextBox
    Friend WithEvents Chk_0101 As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Txt_0114 As System.Windows.Forms.TextBox
    Friend WithEvents Chk_0102 As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Txt_0115 As System.Windows.Forms.TextBox
    Friend WithEvents Chk_0103 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0104 As System.Windows.Forms.CheckBox
End Class

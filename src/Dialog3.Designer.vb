<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog3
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
        Me.Gpb_0301 = New System.Windows.Forms.GroupBox()
        Me.Opt_0301 = New System.Windows.Forms.RadioButton()
        Me.Opt_0302 = New System.Windows.Forms.RadioButton()
        Me.Opt_0303 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_0301 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_0302 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_0303 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_0304 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_0305 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txt_0306 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Grd_0301 = New System.Windows.Forms.DataGridView()
        Me.Col_X = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Y = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gpb_0302 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txt_0311 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txt_0312 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Txt_0313 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Txt_0314 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Txt_0315 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Txt_0316 = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Gpb_0301.SuspendLayout()
        Me.Gpb_0302.SuspendLayout()
        CType(Me.Grd_0301, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(263, 352)
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(195, 34)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(4, 4)
        Me.OK_Button.Size = New System.Drawing.Size(89, 26)
        Me.OK_Button.Text = "OK"
        Me.OK_Button.Name = "OK_Button"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(101, 4)
        Me.Cancel_Button.Size = New System.Drawing.Size(89, 26)
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'Gpb_0301
        '
        Me.Gpb_0301.Location = New System.Drawing.Point(12, 8)
        Me.Gpb_0301.Size = New System.Drawing.Size(446, 52)
        Me.Gpb_0301.Text = "ブロックの形状"
        Me.Gpb_0301.Controls.Add(Me.Opt_0301)
        Me.Gpb_0301.Controls.Add(Me.Opt_0302)
        Me.Gpb_0301.Controls.Add(Me.Opt_0303)
        Me.Gpb_0301.Name = "Gpb_0301"
        '
        'Opt_0301
        '
        Me.Opt_0301.Location = New System.Drawing.Point(16, 20)
        Me.Opt_0301.Size = New System.Drawing.Size(90, 24)
        Me.Opt_0301.Text = "多角形"
        Me.Opt_0301.Name = "Opt_0301"
        '
        'Opt_0302
        '
        Me.Opt_0302.Location = New System.Drawing.Point(120, 20)
        Me.Opt_0302.Size = New System.Drawing.Size(80, 24)
        Me.Opt_0302.Text = "矩形"
        Me.Opt_0302.Name = "Opt_0302"
        '
        'Opt_0303
        '
        Me.Opt_0303.Location = New System.Drawing.Point(210, 20)
        Me.Opt_0303.Size = New System.Drawing.Size(220, 24)
        Me.Opt_0303.Text = "背面土 (平行四辺形)"
        Me.Opt_0303.Name = "Opt_0303"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 78)
        Me.Label1.Text = "名称"
        Me.Label1.Name = "Label1"
        '
        'Txt_0301
        '
        Me.Txt_0301.Location = New System.Drawing.Point(110, 75)
        Me.Txt_0301.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0301.Name = "Txt_0301"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 106)
        Me.Label2.Text = "基準点 X (m)"
        Me.Label2.Name = "Label2"
        '
        'Txt_0302
        '
        Me.Txt_0302.Location = New System.Drawing.Point(110, 103)
        Me.Txt_0302.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0302.Name = "Txt_0302"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 134)
        Me.Label3.Text = "基準点 Y (m)"
        Me.Label3.Name = "Label3"
        '
        'Txt_0303
        '
        Me.Txt_0303.Location = New System.Drawing.Point(110, 131)
        Me.Txt_0303.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0303.Name = "Txt_0303"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 162)
        Me.Label4.Text = "幅 B (m)"
        Me.Label4.Name = "Label4"
        '
        'Txt_0304
        '
        Me.Txt_0304.Location = New System.Drawing.Point(110, 159)
        Me.Txt_0304.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0304.Name = "Txt_0304"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 190)
        Me.Label5.Text = "高さ H (m)"
        Me.Label5.Name = "Label5"
        '
        'Txt_0305
        '
        Me.Txt_0305.Location = New System.Drawing.Point(110, 187)
        Me.Txt_0305.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0305.Name = "Txt_0305"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 218)
        Me.Label6.Text = "勾配 n (1:n)"
        Me.Label6.Name = "Label6"
        '
        'Txt_0306
        '
        Me.Txt_0306.Location = New System.Drawing.Point(110, 215)
        Me.Txt_0306.Size = New System.Drawing.Size(80, 22)
        Me.Txt_0306.Name = "Txt_0306"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(220, 75)
        Me.Label7.Text = "多角形の頂点 (基準点からの座標)"
        Me.Label7.Name = "Label7"
        '
        'Grd_0301
        '
        Me.Grd_0301.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_X, Me.Col_Y})
        Me.Grd_0301.RowHeadersWidth = 30
        Me.Grd_0301.Location = New System.Drawing.Point(220, 95)
        Me.Grd_0301.Size = New System.Drawing.Size(238, 145)
        Me.Grd_0301.Name = "Grd_0301"
        '
        'Col_X
        '
        Me.Col_X.HeaderText = "X (m)"
        Me.Col_X.Width = 100
        Me.Col_X.Name = "Col_X"
        '
        'Col_Y
        '
        Me.Col_Y.HeaderText = "Y (m)"
        Me.Col_Y.Width = 100
        Me.Col_Y.Name = "Col_Y"
        '
        'Gpb_0302
        '
        Me.Gpb_0302.Location = New System.Drawing.Point(12, 250)
        Me.Gpb_0302.Size = New System.Drawing.Size(446, 90)
        Me.Gpb_0302.Text = "単位体積重量 (kN/m3)"
        Me.Gpb_0302.Controls.Add(Me.Label8)
        Me.Gpb_0302.Controls.Add(Me.Txt_0311)
        Me.Gpb_0302.Controls.Add(Me.Label9)
        Me.Gpb_0302.Controls.Add(Me.Txt_0312)
        Me.Gpb_0302.Controls.Add(Me.Label10)
        Me.Gpb_0302.Controls.Add(Me.Txt_0313)
        Me.Gpb_0302.Controls.Add(Me.Label11)
        Me.Gpb_0302.Controls.Add(Me.Txt_0314)
        Me.Gpb_0302.Controls.Add(Me.Label12)
        Me.Gpb_0302.Controls.Add(Me.Txt_0315)
        Me.Gpb_0302.Controls.Add(Me.Label13)
        Me.Gpb_0302.Controls.Add(Me.Txt_0316)
        Me.Gpb_0302.Name = "Gpb_0302"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 27)
        Me.Label8.Text = "コンクリート"
        Me.Label8.Name = "Label8"
        '
        'Txt_0311
        '
        Me.Txt_0311.Location = New System.Drawing.Point(90, 24)
        Me.Txt_0311.Size = New System.Drawing.Size(55, 22)
        Me.Txt_0311.Name = "Txt_0311"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(155, 27)
        Me.Label9.Text = "水"
        Me.Label9.Name = "Label9"
        '
        'Txt_0312
        '
        Me.Txt_0312.Location = New System.Drawing.Point(235, 24)
        Me.Txt_0312.Size = New System.Drawing.Size(55, 22)
        Me.Txt_0312.Name = "Txt_0312"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(300, 27)
        Me.Label10.Text = "泥"
        Me.Label10.Name = "Label10"
        '
        'Txt_0313
        '
        Me.Txt_0313.Location = New System.Drawing.Point(380, 24)
        Me.Txt_0313.Size = New System.Drawing.Size(55, 22)
        Me.Txt_0313.Name = "Txt_0313"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 57)
        Me.Label11.Text = "粘土"
        Me.Label11.Name = "Label11"
        '
        'Txt_0314
        '
        Me.Txt_0314.Location = New System.Drawing.Point(90, 54)
        Me.Txt_0314.Size = New System.Drawing.Size(55, 22)
        Me.Txt_0314.Name = "Txt_0314"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(155, 57)
        Me.Label12.Text = "砂 (乾)"
        Me.Label12.Name = "Label12"
        '
        'Txt_0315
        '
        Me.Txt_0315.Location = New System.Drawing.Point(235, 54)
        Me.Txt_0315.Size = New System.Drawing.Size(55, 22)
        Me.Txt_0315.Name = "Txt_0315"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(300, 57)
        Me.Label13.Text = "砂 (湿)"
        Me.Label13.Name = "Label13"
        '
        'Txt_0316
        '
        Me.Txt_0316.Location = New System.Drawing.Point(380, 54)
        Me.Txt_0316.Size = New System.Drawing.Size(55, 22)
        Me.Txt_0316.Name = "Txt_0316"
        '
        'Dialog3
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(470, 396)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "壁体ブロック"
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Gpb_0301)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txt_0301)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Txt_0302)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Txt_0303)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Txt_0304)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Txt_0305)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Txt_0306)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Grd_0301)
        Me.Controls.Add(Me.Gpb_0302)
        Me.Name = "Dialog3"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Gpb_0301.ResumeLayout(False)
        Me.Gpb_0302.ResumeLayout(False)
        CType(Me.Grd_0301, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Gpb_0301 As System.Windows.Forms.GroupBox
    Friend WithEvents Opt_0301 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_0302 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_0303 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_0301 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_0302 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_0303 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_0304 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt_0305 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txt_0306 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Grd_0301 As System.Windows.Forms.DataGridView
    Friend WithEvents Col_X As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Y As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gpb_0302 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Txt_0311 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_0312 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Txt_0313 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Txt_0314 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Txt_0315 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Txt_0316 As System.Windows.Forms.TextBox
End Class

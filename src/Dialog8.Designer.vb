<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog8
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
        Me.Gpb_0801 = New System.Windows.Forms.GroupBox()
        Me.Opt_0801 = New System.Windows.Forms.RadioButton()
        Me.Opt_0802 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_0801 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_0802 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_0803 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_0804 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txt_0805 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Grd_0801 = New System.Windows.Forms.DataGridView()
        Me.Col_X = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Y = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gpb_0802 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txt_0806 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txt_0807 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txt_0808 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Txt_0809 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Txt_0810 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Txt_0811 = New System.Windows.Forms.TextBox()
        Me.Gpb_0803 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Txt_0812 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Txt_0813 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Txt_0814 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Txt_0815 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Txt_0816 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Txt_0817 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Txt_0818 = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Gpb_0801.SuspendLayout()
        CType(Me.Grd_0801, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gpb_0802.SuspendLayout()
        Me.Gpb_0803.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(429, 454)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(195, 34)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(4, 4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(89, 26)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(101, 4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(89, 26)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'Gpb_0801
        '
        Me.Gpb_0801.Controls.Add(Me.Opt_0801)
        Me.Gpb_0801.Controls.Add(Me.Opt_0802)
        Me.Gpb_0801.Controls.Add(Me.Label1)
        Me.Gpb_0801.Controls.Add(Me.Txt_0801)
        Me.Gpb_0801.Controls.Add(Me.Label2)
        Me.Gpb_0801.Controls.Add(Me.Txt_0802)
        Me.Gpb_0801.Controls.Add(Me.Label3)
        Me.Gpb_0801.Controls.Add(Me.Txt_0803)
        Me.Gpb_0801.Controls.Add(Me.Label4)
        Me.Gpb_0801.Controls.Add(Me.Txt_0804)
        Me.Gpb_0801.Controls.Add(Me.Label5)
        Me.Gpb_0801.Controls.Add(Me.Txt_0805)
        Me.Gpb_0801.Controls.Add(Me.Label6)
        Me.Gpb_0801.Controls.Add(Me.Grd_0801)
        Me.Gpb_0801.Location = New System.Drawing.Point(12, 12)
        Me.Gpb_0801.Name = "Gpb_0801"
        Me.Gpb_0801.Size = New System.Drawing.Size(330, 432)
        Me.Gpb_0801.TabIndex = 0
        Me.Gpb_0801.TabStop = False
        Me.Gpb_0801.Text = "形状"
        '
        'Opt_0801
        '
        Me.Opt_0801.AutoSize = True
        Me.Opt_0801.Location = New System.Drawing.Point(16, 26)
        Me.Opt_0801.Name = "Opt_0801"
        Me.Opt_0801.TabIndex = 0
        Me.Opt_0801.Text = "矩形"
        '
        'Opt_0802
        '
        Me.Opt_0802.AutoSize = True
        Me.Opt_0802.Location = New System.Drawing.Point(150, 26)
        Me.Opt_0802.Name = "Opt_0802"
        Me.Opt_0802.TabIndex = 1
        Me.Opt_0802.Text = "多角形"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "名称"
        '
        'Txt_0801
        '
        Me.Txt_0801.Location = New System.Drawing.Point(150, 60)
        Me.Txt_0801.Name = "Txt_0801"
        Me.Txt_0801.Size = New System.Drawing.Size(160, 22)
        Me.Txt_0801.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "基準点 X (m)"
        '
        'Txt_0802
        '
        Me.Txt_0802.Location = New System.Drawing.Point(150, 90)
        Me.Txt_0802.Name = "Txt_0802"
        Me.Txt_0802.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0802.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "基準点 Y (m)"
        '
        'Txt_0803
        '
        Me.Txt_0803.Location = New System.Drawing.Point(150, 120)
        Me.Txt_0803.Name = "Txt_0803"
        Me.Txt_0803.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0803.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 153)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "幅 (m)"
        '
        'Txt_0804
        '
        Me.Txt_0804.Location = New System.Drawing.Point(150, 150)
        Me.Txt_0804.Name = "Txt_0804"
        Me.Txt_0804.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0804.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 183)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "高さ (m)"
        '
        'Txt_0805
        '
        Me.Txt_0805.Location = New System.Drawing.Point(150, 180)
        Me.Txt_0805.Name = "Txt_0805"
        Me.Txt_0805.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0805.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 214)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "多角形の頂点 (基準点からの座標)"
        '
        'Grd_0801
        '
        Me.Grd_0801.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grd_0801.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_X, Me.Col_Y})
        Me.Grd_0801.Location = New System.Drawing.Point(16, 236)
        Me.Grd_0801.Name = "Grd_0801"
        Me.Grd_0801.RowHeadersWidth = 30
        Me.Grd_0801.Size = New System.Drawing.Size(298, 180)
        Me.Grd_0801.TabIndex = 7
        '
        'Col_X
        '
        Me.Col_X.HeaderText = "X (m)"
        Me.Col_X.Name = "Col_X"
        Me.Col_X.Width = 120
        '
        'Col_Y
        '
        Me.Col_Y.HeaderText = "Y (m)"
        Me.Col_Y.Name = "Col_Y"
        Me.Col_Y.Width = 120
        '
        'Gpb_0802
        '
        Me.Gpb_0802.Controls.Add(Me.Label7)
        Me.Gpb_0802.Controls.Add(Me.Txt_0806)
        Me.Gpb_0802.Controls.Add(Me.Label8)
        Me.Gpb_0802.Controls.Add(Me.Txt_0807)
        Me.Gpb_0802.Controls.Add(Me.Label9)
        Me.Gpb_0802.Controls.Add(Me.Txt_0808)
        Me.Gpb_0802.Controls.Add(Me.Label10)
        Me.Gpb_0802.Controls.Add(Me.Txt_0809)
        Me.Gpb_0802.Controls.Add(Me.Label11)
        Me.Gpb_0802.Controls.Add(Me.Txt_0810)
        Me.Gpb_0802.Controls.Add(Me.Label12)
        Me.Gpb_0802.Controls.Add(Me.Txt_0811)
        Me.Gpb_0802.Location = New System.Drawing.Point(354, 12)
        Me.Gpb_0802.Name = "Gpb_0802"
        Me.Gpb_0802.Size = New System.Drawing.Size(270, 198)
        Me.Gpb_0802.TabIndex = 1
        Me.Gpb_0802.TabStop = False
        Me.Gpb_0802.Text = "単位体積重量"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "コンクリート"
        '
        'Txt_0806
        '
        Me.Txt_0806.Location = New System.Drawing.Point(150, 26)
        Me.Txt_0806.Name = "Txt_0806"
        Me.Txt_0806.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0806.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "水"
        '
        'Txt_0807
        '
        Me.Txt_0807.Location = New System.Drawing.Point(150, 54)
        Me.Txt_0807.Name = "Txt_0807"
        Me.Txt_0807.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0807.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "泥"
        '
        'Txt_0808
        '
        Me.Txt_0808.Location = New System.Drawing.Point(150, 82)
        Me.Txt_0808.Name = "Txt_0808"
        Me.Txt_0808.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0808.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 113)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "粘土"
        '
        'Txt_0809
        '
        Me.Txt_0809.Location = New System.Drawing.Point(150, 110)
        Me.Txt_0809.Name = "Txt_0809"
        Me.Txt_0809.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0809.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 141)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "砂 (乾)"
        '
        'Txt_0810
        '
        Me.Txt_0810.Location = New System.Drawing.Point(150, 138)
        Me.Txt_0810.Name = "Txt_0810"
        Me.Txt_0810.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0810.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 169)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "砂 (湿)"
        '
        'Txt_0811
        '
        Me.Txt_0811.Location = New System.Drawing.Point(150, 166)
        Me.Txt_0811.Name = "Txt_0811"
        Me.Txt_0811.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0811.TabIndex = 5
        '
        'Gpb_0803
        '
        Me.Gpb_0803.Controls.Add(Me.Label13)
        Me.Gpb_0803.Controls.Add(Me.Txt_0812)
        Me.Gpb_0803.Controls.Add(Me.Label14)
        Me.Gpb_0803.Controls.Add(Me.Txt_0813)
        Me.Gpb_0803.Controls.Add(Me.Label15)
        Me.Gpb_0803.Controls.Add(Me.Txt_0814)
        Me.Gpb_0803.Controls.Add(Me.Label16)
        Me.Gpb_0803.Controls.Add(Me.Txt_0815)
        Me.Gpb_0803.Controls.Add(Me.Label17)
        Me.Gpb_0803.Controls.Add(Me.Txt_0816)
        Me.Gpb_0803.Controls.Add(Me.Label18)
        Me.Gpb_0803.Controls.Add(Me.Txt_0817)
        Me.Gpb_0803.Controls.Add(Me.Label19)
        Me.Gpb_0803.Controls.Add(Me.Txt_0818)
        Me.Gpb_0803.Location = New System.Drawing.Point(354, 218)
        Me.Gpb_0803.Name = "Gpb_0803"
        Me.Gpb_0803.Size = New System.Drawing.Size(270, 226)
        Me.Gpb_0803.TabIndex = 2
        Me.Gpb_0803.TabStop = False
        Me.Gpb_0803.Text = "壁式改良 (m)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Bl1 (前面から)"
        '
        'Txt_0812
        '
        Me.Txt_0812.Location = New System.Drawing.Point(150, 26)
        Me.Txt_0812.Name = "Txt_0812"
        Me.Txt_0812.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0812.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(16, 57)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "bs (幅)"
        '
        'Txt_0813
        '
        Me.Txt_0813.Location = New System.Drawing.Point(150, 54)
        Me.Txt_0813.Name = "Txt_0813"
        Me.Txt_0813.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0813.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(16, 85)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "ds (深さ)"
        '
        'Txt_0814
        '
        Me.Txt_0814.Location = New System.Drawing.Point(150, 82)
        Me.Txt_0814.Name = "Txt_0814"
        Me.Txt_0814.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0814.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(16, 113)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Bl2"
        '
        'Txt_0815
        '
        Me.Txt_0815.Location = New System.Drawing.Point(150, 110)
        Me.Txt_0815.Name = "Txt_0815"
        Me.Txt_0815.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0815.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(16, 141)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "ls"
        '
        'Txt_0816
        '
        Me.Txt_0816.Location = New System.Drawing.Point(150, 138)
        Me.Txt_0816.Name = "Txt_0816"
        Me.Txt_0816.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0816.TabIndex = 4
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(16, 169)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "ll"
        '
        'Txt_0817
        '
        Me.Txt_0817.Location = New System.Drawing.Point(150, 166)
        Me.Txt_0817.Name = "Txt_0817"
        Me.Txt_0817.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0817.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(16, 197)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Dl"
        '
        'Txt_0818
        '
        Me.Txt_0818.Location = New System.Drawing.Point(150, 194)
        Me.Txt_0818.Name = "Txt_0818"
        Me.Txt_0818.Size = New System.Drawing.Size(100, 22)
        Me.Txt_0818.TabIndex = 6
        '
        'Dialog8
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(636, 498)
        Me.Controls.Add(Me.Gpb_0801)
        Me.Controls.Add(Me.Gpb_0802)
        Me.Controls.Add(Me.Gpb_0803)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog8"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "改良体"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Gpb_0801.ResumeLayout(False)
        Me.Gpb_0801.PerformLayout()
        CType(Me.Grd_0801, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gpb_0802.ResumeLayout(False)
        Me.Gpb_0802.PerformLayout()
        Me.Gpb_0803.ResumeLayout(False)
        Me.Gpb_0803.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Gpb_0801 As System.Windows.Forms.GroupBox
    Friend WithEvents Opt_0801 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_0802 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_0801 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_0802 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_0803 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_0804 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txt_0805 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Grd_0801 As System.Windows.Forms.DataGridView
    Friend WithEvents Col_X As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Y As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gpb_0802 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Txt_0806 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Txt_0807 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_0808 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Txt_0809 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Txt_0810 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Txt_0811 As System.Windows.Forms.TextBox
    Friend WithEvents Gpb_0803 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Txt_0812 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Txt_0813 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Txt_0814 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Txt_0815 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Txt_0816 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Txt_0817 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Txt_0818 As System.Windows.Forms.TextBox
End Class

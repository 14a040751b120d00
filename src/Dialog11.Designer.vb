<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog11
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
        Me.Lbl_0202 = New System.Windows.Forms.Label()
        Me.Lbl_0203 = New System.Windows.Forms.Label()
        Me.Lbl_0204 = New System.Windows.Forms.Label()
        Me.Lbl_0205 = New System.Windows.Forms.Label()
        Me.Lbl_0206 = New System.Windows.Forms.Label()
        Me.Lbl_0207 = New System.Windows.Forms.Label()
        Me.Lbl_0201 = New System.Windows.Forms.Label()
        Me.Lbl_0107 = New System.Windows.Forms.Label()
        Me.Lbl_0106 = New System.Windows.Forms.Label()
        Me.Lbl_0105 = New System.Windows.Forms.Label()
        Me.Lbl_0104 = New System.Windows.Forms.Label()
        Me.Lbl_0103 = New System.Windows.Forms.Label()
        Me.Lbl_0102 = New System.Windows.Forms.Label()
        Me.Lbl_0101 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Opt_1004 = New System.Windows.Forms.RadioButton()
        Me.Opt_1003 = New System.Windows.Forms.RadioButton()
        Me.Opt_1002 = New System.Windows.Forms.RadioButton()
        Me.Opt_1001 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(541, 305)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(195, 34)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(4, 4)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(89, 26)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        Me.OK_Button.Visible = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(101, 4)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(89, 26)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "OK"
        '
        'Lbl_0202
        '
        Me.Lbl_0202.BackColor = System.Drawing.Color.White
        Me.Lbl_0202.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_0202.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_0202.Location = New System.Drawing.Point(473, 114)
        Me.Lbl_0202.Name = "Lbl_0202"
        Me.Lbl_0202.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.Lbl_0202.Size = New System.Drawing.Size(32, 25)
        Me.Lbl_0202.TabIndex = 125
        Me.Lbl_0202.Text = "○"
        Me.Lbl_0202.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_0203
        '
        Me.Lbl_0203.BackColor = System.Drawing.Color.White
        Me.Lbl_0203.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_0203.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_0203.Location = New System.Drawing.Point(473, 138)
        Me.Lbl_0203.Name = "Lbl_0203"
        Me.Lbl_0203.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.Lbl_0203.Size = New System.Drawing.Size(32, 25)
        Me.Lbl_0203.TabIndex = 124
        Me.Lbl_0203.Text = "○"
        Me.Lbl_0203.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_0204
        '
        Me.Lbl_0204.BackColor = System.Drawing.Color.White
        Me.Lbl_0204.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_0204.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_0204.Location = New System.Drawing.Point(473, 162)
        Me.Lbl_0204.Name = "Lbl_0204"
        Me.Lbl_0204.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.Lbl_0204.Size = New System.Drawing.Size(32, 25)
        Me.Lbl_0204.TabIndex = 123
        Me.Lbl_0204.Text = "○"
        Me.Lbl_0204.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_0205
        '
        Me.Lbl_0205.BackColor = System.Drawing.Color.White
        Me.Lbl_0205.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_0205.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_0205.Location = New System.Drawing.Point(473, 186)
        Me.Lbl_0205.Name = "Lbl_0205"
        Me.Lbl_0205.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.Lbl_0205.Size = New System.Drawing.Size(32, 25)
        Me.Lbl_0205.TabIndex = 122
        Me.Lbl_0205.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_0206
        '
        Me.Lbl_0206.BackColor = System.Drawing.Color.White
        Me.Lbl_0206.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_0206.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_0206.Location = New System.Drawing.Point(473, 210)
        Me.Lbl_0206.Name = "Lbl_0206"
        Me.Lbl_0206.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.Lbl_0206.Size = New System.Drawing.Size(32, 25)
        Me.Lbl_0206.TabIndex = 121
        Me.Lbl_0206.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_0207
        '
        Me.Lbl_0207.BackColor = System.Drawing.Color.White
        Me.Lbl_0207.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_0207.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_0207.Location = New System.Drawing.Point(473, 234)
        Me.Lbl_0207.Name = "Lbl_0207"
        Me.Lbl_0207.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.Lbl_0207.Size = New System.Drawing.Size(32, 25)
        Me.Lbl_0207.TabIndex = 120
        Me.Lbl_0207.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_0201
        '
        Me.Lbl_0201.BackColor = System.Drawing.Color.White
        Me.Lbl_0201.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_0201.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_0201.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_0201.Location = New System.Drawing.Point(473, 90)
        Me.Lbl_0201.Name = "Lbl_0201"
        Me.Lbl_0201.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.Lbl_0201.Size = New System.Drawing.Size(32, 25)
        Me.Lbl_0201.TabIndex = 115
        Me.Lbl_0201.Text = "×"
        Me.Lbl_0201.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_0107
        '
        Me.Lbl_0107.BackColor = System.Drawing.Color.White
        Me.Lbl_0107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_0107.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_0107.Location = New System.Drawing.Point(240, 234)
        Me.Lbl_0107.Name = "Lbl_0107"
        Me.Lbl_0107.Size = New System.Drawing.Size(234, 25)
        Me.Lbl_0107.TabIndex = 97
        Me.Lbl_0107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_0106
        '
        Me.Lbl_0106.BackColor = System.Drawing.Color.White
        Me.Lbl_0106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_0106.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_0106.Location = New System.Drawing.Point(240, 210)
        Me.Lbl_0106.Name = "Lbl_0106"
        Me.Lbl_0106.Size = New System.Drawing.Size(234, 25)
        Me.Lbl_0106.TabIndex = 96
        Me.Lbl_0106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_0105
        '
        Me.Lbl_0105.BackColor = System.Drawing.Color.White
        Me.Lbl_0105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_0105.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_0105.Location = New System.Drawing.Point(240, 186)
        Me.Lbl_0105.Name = "Lbl_0105"
        Me.Lbl_0105.Size = New System.Drawing.Size(234, 25)
        Me.Lbl_0105.TabIndex = 95
        Me.Lbl_0105.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_0104
        '
        Me.Lbl_0104.BackColor = System.Drawing.Color.White
        Me.Lbl_0104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_0104.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_0104.Location = New System.Drawing.Point(240, 162)
        Me.Lbl_0104.Name = "Lbl_0104"
        Me.Lbl_0104.Size = New System.Drawing.Size(234, 25)
        Me.Lbl_0104.TabIndex = 94
        Me.Lbl_0104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_0103
        '
        Me.Lbl_0103.BackColor = System.Drawing.Color.White
        Me.Lbl_0103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_0103.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_0103.Location = New System.Drawing.Point(240, 138)
        Me.Lbl_0103.Name = "Lbl_0103"
        Me.Lbl_0103.Size = New System.Drawing.Size(234, 25)
        Me.Lbl_0103.TabIndex = 93
        Me.Lbl_0103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_0102
        '
        Me.Lbl_0102.BackColor = System.Drawing.Color.White
        Me.Lbl_0102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_0102.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_0102.Location = New System.Drawing.Point(240, 114)
        Me.Lbl_0102.Name = "Lbl_0102"
        Me.Lbl_0102.Size = New System.Drawing.Size(234, 25)
        Me.Lbl_0102.TabIndex = 92
        Me.Lbl_0102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_0101
        '
        Me.Lbl_0101.BackColor = System.Drawing.Color.White
        Me.Lbl_0101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_0101.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_0101.Location = New System.Drawing.Point(240, 90)
        Me.Lbl_0101.Name = "Lbl_0101"
        Me.Lbl_0101.Size = New System.Drawing.Size(234, 25)
        Me.Lbl_0101.TabIndex = 91
        Me.Lbl_0101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(90, 210)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(151, 25)
        Me.Label13.TabIndex = 83
        Me.Label13.Text = "せん断 短壁"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(90, 186)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(151, 25)
        Me.Label12.TabIndex = 82
        Me.Label12.Text = "せん断 長壁"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(90, 162)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(151, 25)
        Me.Label11.TabIndex = 81
        Me.Label11.Text = "端趾圧"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(90, 138)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(151, 25)
        Me.Label8.TabIndex = 78
        Me.Label8.Text = "支持力"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(90, 114)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(151, 25)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "転倒"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(90, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(151, 25)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "滑動"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(240, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(265, 25)
        Me.Label3.TabIndex = 73
        Me.Label3.Text = "常時"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(42, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(199, 25)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "検討項目"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(42, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label9.Size = New System.Drawing.Size(199, 73)
        Me.Label9.TabIndex = 79
        Me.Label9.Text = "　外" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　部" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　安" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　定"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(90, 234)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(151, 25)
        Me.Label14.TabIndex = 84
        Me.Label14.Text = "抜け出し"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(42, 162)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label10.Size = New System.Drawing.Size(199, 97)
        Me.Label10.TabIndex = 80
        Me.Label10.Text = "　内" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　部" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　安" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　定"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.ItemSize = New System.Drawing.Size(160, 24)
        Me.TabControl1.Location = New System.Drawing.Point(18, 18)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(714, 276)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 138
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 28)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(706, 244)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "H.W.L"
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 28)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(706, 394)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "L.W.L"
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 28)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(706, 394)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "H.H.W.L"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 28)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(706, 394)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "任意潮位"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Opt_1004
        '
        Me.Opt_1004.Appearance = System.Windows.Forms.Appearance.Button
        Me.Opt_1004.Location = New System.Drawing.Point(540, 174)
        Me.Opt_1004.Name = "Opt_1004"
        Me.Opt_1004.Size = New System.Drawing.Size(156, 30)
        Me.Opt_1004.TabIndex = 142
        Me.Opt_1004.Text = "地震時・港内側"
        Me.Opt_1004.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Opt_1004.UseVisualStyleBackColor = True
        '
        'Opt_1003
        '
        Me.Opt_1003.Appearance = System.Windows.Forms.Appearance.Button
        Me.Opt_1003.Location = New System.Drawing.Point(540, 138)
        Me.Opt_1003.Name = "Opt_1003"
        Me.Opt_1003.Size = New System.Drawing.Size(156, 30)
        Me.Opt_1003.TabIndex = 141
        Me.Opt_1003.Text = "地震時・港外側"
        Me.Opt_1003.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Opt_1003.UseVisualStyleBackColor = True
        '
        'Opt_1002
        '
        Me.Opt_1002.Appearance = System.Windows.Forms.Appearance.Button
        Me.Opt_1002.Location = New System.Drawing.Point(540, 102)
        Me.Opt_1002.Name = "Opt_1002"
        Me.Opt_1002.Size = New System.Drawing.Size(156, 30)
        Me.Opt_1002.TabIndex = 140
        Me.Opt_1002.Text = "波圧時・波の谷"
        Me.Opt_1002.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Opt_1002.UseVisualStyleBackColor = True
        '
        'Opt_1001
        '
        Me.Opt_1001.Appearance = System.Windows.Forms.Appearance.Button
        Me.Opt_1001.Location = New System.Drawing.Point(540, 66)
        Me.Opt_1001.Name = "Opt_1001"
        Me.Opt_1001.Size = New System.Drawing.Size(156, 30)
        Me.Opt_1001.TabIndex = 139
        Me.Opt_1001.Text = "波圧時・波の山"
        Me.Opt_1001.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Opt_1001.UseVisualStyleBackColor = True
        '
        'Dialog11
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(752, 353)
        Me.Controls.Add(Me.Opt_1004)
        Me.Controls.Add(Me.Opt_1003)
        Me.Controls.Add(Me.Opt_1002)
        Me.Controls.Add(Me.Opt_1001)
        Me.Controls.Add(Me.Lbl_0202)
        Me.Controls.Add(Me.Lbl_0203)
        Me.Controls.Add(Me.Lbl_0204)
        Me.Controls.Add(Me.Lbl_0205)
        Me.Controls.Add(Me.Lbl_0206)
        Me.Controls.Add(Me.Lbl_0207)
        Me.Controls.Add(Me.Lbl_0201)
        Me.Controls.Add(Me.Lbl_0107)
        Me.Controls.Add(Me.Lbl_0106)
        Me.Controls.Add(Me.Lbl_0105)
        Me.Controls.Add(Me.Lbl_0104)
        Me.Controls.Add(Me.Lbl_0103)
        Me.Controls.Add(Me.Lbl_0102)
        Me.Controls.Add(Me.Lbl_0101)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog11"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "安定計算結果"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Lbl_0202 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0203 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0204 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0205 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0206 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0207 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0201 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0107 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0106 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0105 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0104 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0103 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0102 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0101 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Opt_1004 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_1003 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_1002 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_1001 As System.Windows.Forms.RadioButton
End Class

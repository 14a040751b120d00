<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog5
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
        Me.Lbl_Tp = New System.Windows.Forms.Label()
        Me.Cmb_Tp = New System.Windows.Forms.ComboBox()
        Me.Lbl_Nm = New System.Windows.Forms.Label()
        Me.Txt_Nm = New System.Windows.Forms.TextBox()
        Me.Lbl_Gx = New System.Windows.Forms.Label()
        Me.Txt_Gx = New System.Windows.Forms.TextBox()
        Me.Lbl_Gy = New System.Windows.Forms.Label()
        Me.Txt_Gy = New System.Windows.Forms.TextBox()
        Me.Grp_wt = New System.Windows.Forms.GroupBox()
        Me.Lbl_wt0 = New System.Windows.Forms.Label()
        Me.Txt_wt0 = New System.Windows.Forms.TextBox()
        Me.Lbl_wt1 = New System.Windows.Forms.Label()
        Me.Txt_wt1 = New System.Windows.Forms.TextBox()
        Me.Lbl_wt2 = New System.Windows.Forms.Label()
        Me.Txt_wt2 = New System.Windows.Forms.TextBox()
        Me.Lbl_wt3 = New System.Windows.Forms.Label()
        Me.Txt_wt3 = New System.Windows.Forms.TextBox()
        Me.Lbl_wt4 = New System.Windows.Forms.Label()
        Me.Txt_wt4 = New System.Windows.Forms.TextBox()
        Me.Lbl_wt5 = New System.Windows.Forms.Label()
        Me.Txt_wt5 = New System.Windows.Forms.TextBox()
        Me.Grp_A = New System.Windows.Forms.GroupBox()
        Me.Lbl_ASwa = New System.Windows.Forms.Label()
        Me.Cmb_ASwa = New System.Windows.Forms.ComboBox()
        Me.Lbl_Ah0 = New System.Windows.Forms.Label()
        Me.Txt_Ah0 = New System.Windows.Forms.TextBox()
        Me.Lbl_Ah1 = New System.Windows.Forms.Label()
        Me.Txt_Ah1 = New System.Windows.Forms.TextBox()
        Me.Lbl_Ah2 = New System.Windows.Forms.Label()
        Me.Txt_Ah2 = New System.Windows.Forms.TextBox()
        Me.Lbl_AS2 = New System.Windows.Forms.Label()
        Me.Txt_AS2 = New System.Windows.Forms.TextBox()
        Me.Lbl_Ab0 = New System.Windows.Forms.Label()
        Me.Txt_Ab0 = New System.Windows.Forms.TextBox()
        Me.Lbl_Ab1 = New System.Windows.Forms.Label()
        Me.Txt_Ab1 = New System.Windows.Forms.TextBox()
        Me.Lbl_Ab2 = New System.Windows.Forms.Label()
        Me.Txt_Ab2 = New System.Windows.Forms.TextBox()
        Me.Lbl_Ab3 = New System.Windows.Forms.Label()
        Me.Txt_Ab3 = New System.Windows.Forms.TextBox()
        Me.Lbl_AS0 = New System.Windows.Forms.Label()
        Me.Txt_AS0 = New System.Windows.Forms.TextBox()
        Me.Lbl_AS1 = New System.Windows.Forms.Label()
        Me.Txt_AS1 = New System.Windows.Forms.TextBox()
        Me.Lbl_Anb = New System.Windows.Forms.Label()
        Me.Nud_Anb = New System.Windows.Forms.NumericUpDown()
        Me.Lbl_Abs = New System.Windows.Forms.Label()
        Me.Txt_Abs0 = New System.Windows.Forms.TextBox()
        Me.Txt_Abs1 = New System.Windows.Forms.TextBox()
        Me.Txt_Abs2 = New System.Windows.Forms.TextBox()
        Me.Txt_Abs3 = New System.Windows.Forms.TextBox()
        Me.Txt_Abs4 = New System.Windows.Forms.TextBox()
        Me.Txt_Abs5 = New System.Windows.Forms.TextBox()
        Me.Txt_Abs6 = New System.Windows.Forms.TextBox()
        Me.Txt_Abs7 = New System.Windows.Forms.TextBox()
        Me.Grp_D = New System.Windows.Forms.GroupBox()
        Me.Lbl_DSwa = New System.Windows.Forms.Label()
        Me.Cmb_DSwa = New System.Windows.Forms.ComboBox()
        Me.Lbl_Dh0 = New System.Windows.Forms.Label()
        Me.Txt_Dh0 = New System.Windows.Forms.TextBox()
        Me.Lbl_Dh1 = New System.Windows.Forms.Label()
        Me.Txt_Dh1 = New System.Windows.Forms.TextBox()
        Me.Lbl_Dh2 = New System.Windows.Forms.Label()
        Me.Txt_Dh2 = New System.Windows.Forms.TextBox()
        Me.Lbl_Dh3 = New System.Windows.Forms.Label()
        Me.Txt_Dh3 = New System.Windows.Forms.TextBox()
        Me.Lbl_Db0 = New System.Windows.Forms.Label()
        Me.Txt_Db0 = New System.Windows.Forms.TextBox()
        Me.Lbl_Db1 = New System.Windows.Forms.Label()
        Me.Txt_Db1 = New System.Windows.Forms.TextBox()
        Me.Lbl_Db2 = New System.Windows.Forms.Label()
        Me.Txt_Db2 = New System.Windows.Forms.TextBox()
        Me.Lbl_Db3 = New System.Windows.Forms.Label()
        Me.Txt_Db3 = New System.Windows.Forms.TextBox()
        Me.Lbl_DS0 = New System.Windows.Forms.Label()
        Me.Txt_DS0 = New System.Windows.Forms.TextBox()
        Me.Lbl_DS1 = New System.Windows.Forms.Label()
        Me.Txt_DS1 = New System.Windows.Forms.TextBox()
        Me.Grp_E = New System.Windows.Forms.GroupBox()
        Me.Lbl_Shb = New System.Windows.Forms.Label()
        Me.Cmb_Shb = New System.Windows.Forms.ComboBox()
        Me.Chk_RL = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Grp_wt.SuspendLayout()
        Me.Grp_A.SuspendLayout()
        Me.Grp_D.SuspendLayout()
        Me.Grp_E.SuspendLayout()
        CType(Me.Nud_Anb, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(452, 330)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 90
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "ｷｬﾝｾﾙ"
        '
        'Lbl_Tp
        '
        Me.Lbl_Tp.AutoSize = True
        Me.Lbl_Tp.Location = New System.Drawing.Point(12, 15)
        Me.Lbl_Tp.Name = "Lbl_Tp"
        Me.Lbl_Tp.Text = "種類"
        '
        'Cmb_Tp
        '
        Me.Cmb_Tp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Tp.Location = New System.Drawing.Point(90, 12)
        Me.Cmb_Tp.Name = "Cmb_Tp"
        Me.Cmb_Tp.Size = New System.Drawing.Size(230, 20)
        Me.Cmb_Tp.TabIndex = 1
        Me.Cmb_Tp.Items.AddRange(New Object() {"ケーソン(底版あり)", "ケーソン(底版なし)", "必要幅付き型枠"})
        '
        'Lbl_Nm
        '
        Me.Lbl_Nm.AutoSize = True
        Me.Lbl_Nm.Location = New System.Drawing.Point(12, 43)
        Me.Lbl_Nm.Name = "Lbl_Nm"
        Me.Lbl_Nm.Text = "名称"
        '
        'Txt_Nm
        '
        Me.Txt_Nm.Location = New System.Drawing.Point(90, 40)
        Me.Txt_Nm.Name = "Txt_Nm"
        Me.Txt_Nm.Size = New System.Drawing.Size(230, 19)
        Me.Txt_Nm.TabIndex = 2
        '
        'Lbl_Gx
        '
        Me.Lbl_Gx.AutoSize = True
        Me.Lbl_Gx.Location = New System.Drawing.Point(12, 71)
        Me.Lbl_Gx.Name = "Lbl_Gx"
        Me.Lbl_Gx.Text = "Gx 左下 x"
        '
        'Txt_Gx
        '
        Me.Txt_Gx.Location = New System.Drawing.Point(90, 68)
        Me.Txt_Gx.Name = "Txt_Gx"
        Me.Txt_Gx.Size = New System.Drawing.Size(70, 19)
        Me.Txt_Gx.TabIndex = 3
        '
        'Lbl_Gy
        '
        Me.Lbl_Gy.AutoSize = True
        Me.Lbl_Gy.Location = New System.Drawing.Point(170, 71)
        Me.Lbl_Gy.Name = "Lbl_Gy"
        Me.Lbl_Gy.Text = "Gy 左下 y"
        '
        'Txt_Gy
        '
        Me.Txt_Gy.Location = New System.Drawing.Point(250, 68)
        Me.Txt_Gy.Name = "Txt_Gy"
        Me.Txt_Gy.Size = New System.Drawing.Size(70, 19)
        Me.Txt_Gy.TabIndex = 4
        '
        'Grp_wt
        '
        Me.Grp_wt.Controls.Add(Me.Lbl_wt0)
        Me.Grp_wt.Controls.Add(Me.Txt_wt0)
        Me.Grp_wt.Controls.Add(Me.Lbl_wt1)
        Me.Grp_wt.Controls.Add(Me.Txt_wt1)
        Me.Grp_wt.Controls.Add(Me.Lbl_wt2)
        Me.Grp_wt.Controls.Add(Me.Txt_wt2)
        Me.Grp_wt.Controls.Add(Me.Lbl_wt3)
        Me.Grp_wt.Controls.Add(Me.Txt_wt3)
        Me.Grp_wt.Controls.Add(Me.Lbl_wt4)
        Me.Grp_wt.Controls.Add(Me.Txt_wt4)
        Me.Grp_wt.Controls.Add(Me.Lbl_wt5)
        Me.Grp_wt.Controls.Add(Me.Txt_wt5)
        Me.Grp_wt.Location = New System.Drawing.Point(335, 6)
        Me.Grp_wt.Name = "Grp_wt"
        Me.Grp_wt.Size = New System.Drawing.Size(263, 100)
        Me.Grp_wt.Text = "重量 wt"
        '
        'Lbl_wt0
        '
        Me.Lbl_wt0.AutoSize = True
        Me.Lbl_wt0.Location = New System.Drawing.Point(10, 16)
        Me.Lbl_wt0.Name = "Lbl_wt0"
        Me.Lbl_wt0.Text = "コンクリート"
        '
        'Txt_wt0
        '
        Me.Txt_wt0.Location = New System.Drawing.Point(10, 33)
        Me.Txt_wt0.Name = "Txt_wt0"
        Me.Txt_wt0.Size = New System.Drawing.Size(70, 19)
        Me.Txt_wt0.TabIndex = 5
        '
        'Lbl_wt1
        '
        Me.Lbl_wt1.AutoSize = True
        Me.Lbl_wt1.Location = New System.Drawing.Point(95, 16)
        Me.Lbl_wt1.Name = "Lbl_wt1"
        Me.Lbl_wt1.Text = "水"
        '
        'Txt_wt1
        '
        Me.Txt_wt1.Location = New System.Drawing.Point(95, 33)
        Me.Txt_wt1.Name = "Txt_wt1"
        Me.Txt_wt1.Size = New System.Drawing.Size(70, 19)
        Me.Txt_wt1.TabIndex = 6
        '
        'Lbl_wt2
        '
        Me.Lbl_wt2.AutoSize = True
        Me.Lbl_wt2.Location = New System.Drawing.Point(180, 16)
        Me.Lbl_wt2.Name = "Lbl_wt2"
        Me.Lbl_wt2.Text = "泥"
        '
        'Txt_wt2
        '
        Me.Txt_wt2.Location = New System.Drawing.Point(180, 33)
        Me.Txt_wt2.Name = "Txt_wt2"
        Me.Txt_wt2.Size = New System.Drawing.Size(70, 19)
        Me.Txt_wt2.TabIndex = 7
        '
        'Lbl_wt3
        '
        Me.Lbl_wt3.AutoSize = True
        Me.Lbl_wt3.Location = New System.Drawing.Point(10, 56)
        Me.Lbl_wt3.Name = "Lbl_wt3"
        Me.Lbl_wt3.Text = "粘土"
        '
        'Txt_wt3
        '
        Me.Txt_wt3.Location = New System.Drawing.Point(10, 73)
        Me.Txt_wt3.Name = "Txt_wt3"
        Me.Txt_wt3.Size = New System.Drawing.Size(70, 19)
        Me.Txt_wt3.TabIndex = 8
        '
        'Lbl_wt4
        '
        Me.Lbl_wt4.AutoSize = True
        Me.Lbl_wt4.Location = New System.Drawing.Point(95, 56)
        Me.Lbl_wt4.Name = "Lbl_wt4"
        Me.Lbl_wt4.Text = "砂(乾)"
        '
        'Txt_wt4
        '
        Me.Txt_wt4.Location = New System.Drawing.Point(95, 73)
        Me.Txt_wt4.Name = "Txt_wt4"
        Me.Txt_wt4.Size = New System.Drawing.Size(70, 19)
        Me.Txt_wt4.TabIndex = 9
        '
        'Lbl_wt5
        '
        Me.Lbl_wt5.AutoSize = True
        Me.Lbl_wt5.Location = New System.Drawing.Point(180, 56)
        Me.Lbl_wt5.Name = "Lbl_wt5"
        Me.Lbl_wt5.Text = "砂(湿)"
        '
        'Txt_wt5
        '
        Me.Txt_wt5.Location = New System.Drawing.Point(180, 73)
        Me.Txt_wt5.Name = "Txt_wt5"
        Me.Txt_wt5.Size = New System.Drawing.Size(70, 19)
        Me.Txt_wt5.TabIndex = 10
        '
        'Grp_A
        '
        Me.Grp_A.Controls.Add(Me.Lbl_ASwa)
        Me.Grp_A.Controls.Add(Me.Cmb_ASwa)
        Me.Grp_A.Controls.Add(Me.Lbl_Ah0)
        Me.Grp_A.Controls.Add(Me.Txt_Ah0)
        Me.Grp_A.Controls.Add(Me.Lbl_Ah1)
        Me.Grp_A.Controls.Add(Me.Txt_Ah1)
        Me.Grp_A.Controls.Add(Me.Lbl_Ah2)
        Me.Grp_A.Controls.Add(Me.Txt_Ah2)
        Me.Grp_A.Controls.Add(Me.Lbl_AS2)
        Me.Grp_A.Controls.Add(Me.Txt_AS2)
        Me.Grp_A.Controls.Add(Me.Lbl_Ab0)
        Me.Grp_A.Controls.Add(Me.Txt_Ab0)
        Me.Grp_A.Controls.Add(Me.Lbl_Ab1)
        Me.Grp_A.Controls.Add(Me.Txt_Ab1)
        Me.Grp_A.Controls.Add(Me.Lbl_Ab2)
        Me.Grp_A.Controls.Add(Me.Txt_Ab2)
        Me.Grp_A.Controls.Add(Me.Lbl_Ab3)
        Me.Grp_A.Controls.Add(Me.Txt_Ab3)
        Me.Grp_A.Controls.Add(Me.Lbl_AS0)
        Me.Grp_A.Controls.Add(Me.Txt_AS0)
        Me.Grp_A.Controls.Add(Me.Lbl_AS1)
        Me.Grp_A.Controls.Add(Me.Txt_AS1)
        Me.Grp_A.Controls.Add(Me.Lbl_Anb)
        Me.Grp_A.Controls.Add(Me.Nud_Anb)
        Me.Grp_A.Controls.Add(Me.Lbl_Abs)
        Me.Grp_A.Controls.Add(Me.Txt_Abs0)
        Me.Grp_A.Controls.Add(Me.Txt_Abs1)
        Me.Grp_A.Controls.Add(Me.Txt_Abs2)
        Me.Grp_A.Controls.Add(Me.Txt_Abs3)
        Me.Grp_A.Controls.Add(Me.Txt_Abs4)
        Me.Grp_A.Controls.Add(Me.Txt_Abs5)
        Me.Grp_A.Controls.Add(Me.Txt_Abs6)
        Me.Grp_A.Controls.Add(Me.Txt_Abs7)
        Me.Grp_A.Location = New System.Drawing.Point(12, 110)
        Me.Grp_A.Name = "Grp_A"
        Me.Grp_A.Size = New System.Drawing.Size(586, 210)
        Me.Grp_A.Text = "ケーソン"
        '
        'Lbl_ASwa
        '
        Me.Lbl_ASwa.AutoSize = True
        Me.Lbl_ASwa.Location = New System.Drawing.Point(10, 24)
        Me.Lbl_ASwa.Name = "Lbl_ASwa"
        Me.Lbl_ASwa.Text = "フーチング"
        '
        'Cmb_ASwa
        '
        Me.Cmb_ASwa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ASwa.Location = New System.Drawing.Point(128, 21)
        Me.Cmb_ASwa.Name = "Cmb_ASwa"
        Me.Cmb_ASwa.Size = New System.Drawing.Size(230, 20)
        Me.Cmb_ASwa.TabIndex = 11
        Me.Cmb_ASwa.Items.AddRange(New Object() {"両側 (ハンチ)", "両側 (テーパー)", "左側 (ハンチ)", "左側 (テーパー)", "なし", "右側 (ハンチ)", "右側 (テーパー)"})
        '
        'Lbl_Ah0
        '
        Me.Lbl_Ah0.AutoSize = True
        Me.Lbl_Ah0.Location = New System.Drawing.Point(10, 55)
        Me.Lbl_Ah0.Name = "Lbl_Ah0"
        Me.Lbl_Ah0.Text = "h0 本体高さ"
        '
        'Txt_Ah0
        '
        Me.Txt_Ah0.Location = New System.Drawing.Point(128, 52)
        Me.Txt_Ah0.Name = "Txt_Ah0"
        Me.Txt_Ah0.Size = New System.Drawing.Size(60, 19)
        Me.Txt_Ah0.TabIndex = 12
        '
        'Lbl_Ah1
        '
        Me.Lbl_Ah1.AutoSize = True
        Me.Lbl_Ah1.Location = New System.Drawing.Point(10, 83)
        Me.Lbl_Ah1.Name = "Lbl_Ah1"
        Me.Lbl_Ah1.Text = "h1 底版厚"
        '
        'Txt_Ah1
        '
        Me.Txt_Ah1.Location = New System.Drawing.Point(128, 80)
        Me.Txt_Ah1.Name = "Txt_Ah1"
        Me.Txt_Ah1.Size = New System.Drawing.Size(60, 19)
        Me.Txt_Ah1.TabIndex = 13
        '
        'Lbl_Ah2
        '
        Me.Lbl_Ah2.AutoSize = True
        Me.Lbl_Ah2.Location = New System.Drawing.Point(10, 111)
        Me.Lbl_Ah2.Name = "Lbl_Ah2"
        Me.Lbl_Ah2.Text = "h2 フーチング厚"
        '
        'Txt_Ah2
        '
        Me.Txt_Ah2.Location = New System.Drawing.Point(128, 108)
        Me.Txt_Ah2.Name = "Txt_Ah2"
        Me.Txt_Ah2.Size = New System.Drawing.Size(60, 19)
        Me.Txt_Ah2.TabIndex = 14
        '
        'Lbl_AS2
        '
        Me.Lbl_AS2.AutoSize = True
        Me.Lbl_AS2.Location = New System.Drawing.Point(10, 139)
        Me.Lbl_AS2.Name = "Lbl_AS2"
        Me.Lbl_AS2.Text = "S2 フーチングハンチ"
        '
        'Txt_AS2
        '
        Me.Txt_AS2.Location = New System.Drawing.Point(128, 136)
        Me.Txt_AS2.Name = "Txt_AS2"
        Me.Txt_AS2.Size = New System.Drawing.Size(60, 19)
        Me.Txt_AS2.TabIndex = 15
        '
        'Lbl_Ab0
        '
        Me.Lbl_Ab0.AutoSize = True
        Me.Lbl_Ab0.Location = New System.Drawing.Point(200, 55)
        Me.Lbl_Ab0.Name = "Lbl_Ab0"
        Me.Lbl_Ab0.Text = "b0 本体幅"
        '
        'Txt_Ab0
        '
        Me.Txt_Ab0.Location = New System.Drawing.Point(318, 52)
        Me.Txt_Ab0.Name = "Txt_Ab0"
        Me.Txt_Ab0.Size = New System.Drawing.Size(60, 19)
        Me.Txt_Ab0.TabIndex = 16
        '
        'Lbl_Ab1
        '
        Me.Lbl_Ab1.AutoSize = True
        Me.Lbl_Ab1.Location = New System.Drawing.Point(200, 83)
        Me.Lbl_Ab1.Name = "Lbl_Ab1"
        Me.Lbl_Ab1.Text = "b1 フーチング幅"
        '
        'Txt_Ab1
        '
        Me.Txt_Ab1.Location = New System.Drawing.Point(318, 80)
        Me.Txt_Ab1.Name = "Txt_Ab1"
        Me.Txt_Ab1.Size = New System.Drawing.Size(60, 19)
        Me.Txt_Ab1.TabIndex = 17
        '
        'Lbl_Ab2
        '
        Me.Lbl_Ab2.AutoSize = True
        Me.Lbl_Ab2.Location = New System.Drawing.Point(200, 111)
        Me.Lbl_Ab2.Name = "Lbl_Ab2"
        Me.Lbl_Ab2.Text = "b2 前壁厚"
        '
        'Txt_Ab2
        '
        Me.Txt_Ab2.Location = New System.Drawing.Point(318, 108)
        Me.Txt_Ab2.Name = "Txt_Ab2"
        Me.Txt_Ab2.Size = New System.Drawing.Size(60, 19)
        Me.Txt_Ab2.TabIndex = 18
        '
        'Lbl_Ab3
        '
        Me.Lbl_Ab3.AutoSize = True
        Me.Lbl_Ab3.Location = New System.Drawing.Point(200, 139)
        Me.Lbl_Ab3.Name = "Lbl_Ab3"
        Me.Lbl_Ab3.Text = "b3 隔壁厚"
        '
        'Txt_Ab3
        '
        Me.Txt_Ab3.Location = New System.Drawing.Point(318, 136)
        Me.Txt_Ab3.Name = "Txt_Ab3"
        Me.Txt_Ab3.Size = New System.Drawing.Size(60, 19)
        Me.Txt_Ab3.TabIndex = 19
        '
        'Lbl_AS0
        '
        Me.Lbl_AS0.AutoSize = True
        Me.Lbl_AS0.Location = New System.Drawing.Point(390, 55)
        Me.Lbl_AS0.Name = "Lbl_AS0"
        Me.Lbl_AS0.Text = "S0 ハンチ幅"
        '
        'Txt_AS0
        '
        Me.Txt_AS0.Location = New System.Drawing.Point(508, 52)
        Me.Txt_AS0.Name = "Txt_AS0"
        Me.Txt_AS0.Size = New System.Drawing.Size(60, 19)
        Me.Txt_AS0.TabIndex = 20
        '
        'Lbl_AS1
        '
        Me.Lbl_AS1.AutoSize = True
        Me.Lbl_AS1.Location = New System.Drawing.Point(390, 83)
        Me.Lbl_AS1.Name = "Lbl_AS1"
        Me.Lbl_AS1.Text = "S1 ハンチ高"
        '
        'Txt_AS1
        '
        Me.Txt_AS1.Location = New System.Drawing.Point(508, 80)
        Me.Txt_AS1.Name = "Txt_AS1"
        Me.Txt_AS1.Size = New System.Drawing.Size(60, 19)
        Me.Txt_AS1.TabIndex = 21
        '
        'Lbl_Anb
        '
        Me.Lbl_Anb.AutoSize = True
        Me.Lbl_Anb.Location = New System.Drawing.Point(390, 111)
        Me.Lbl_Anb.Name = "Lbl_Anb"
        Me.Lbl_Anb.Text = "nb 隔室数"
        '
        'Nud_Anb
        '
        Me.Nud_Anb.Location = New System.Drawing.Point(508, 108)
        Me.Nud_Anb.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.Nud_Anb.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nud_Anb.Name = "Nud_Anb"
        Me.Nud_Anb.Size = New System.Drawing.Size(60, 19)
        Me.Nud_Anb.TabIndex = 22
        Me.Nud_Anb.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Lbl_Abs
        '
        Me.Lbl_Abs.AutoSize = True
        Me.Lbl_Abs.Location = New System.Drawing.Point(10, 175)
        Me.Lbl_Abs.Name = "Lbl_Abs"
        Me.Lbl_Abs.Text = "bs 隔室幅"
        '
        'Txt_Abs0
        '
        Me.Txt_Abs0.Location = New System.Drawing.Point(128, 172)
        Me.Txt_Abs0.Name = "Txt_Abs0"
        Me.Txt_Abs0.Size = New System.Drawing.Size(50, 19)
        Me.Txt_Abs0.TabIndex = 23
        '
        'Txt_Abs1
        '
        Me.Txt_Abs1.Location = New System.Drawing.Point(184, 172)
        Me.Txt_Abs1.Name = "Txt_Abs1"
        Me.Txt_Abs1.Size = New System.Drawing.Size(50, 19)
        Me.Txt_Abs1.TabIndex = 24
        '
        'Txt_Abs2
        '
        Me.Txt_Abs2.Location = New System.Drawing.Point(240, 172)
        Me.Txt_Abs2.Name = "Txt_Abs2"
        Me.Txt_Abs2.Size = New System.Drawing.Size(50, 19)
        Me.Txt_Abs2.TabIndex = 25
        '
        'Txt_Abs3
        '
        Me.Txt_Abs3.Location = New System.Drawing.Point(296, 172)
        Me.Txt_Abs3.Name = "Txt_Abs3"
        Me.Txt_Abs3.Size = New System.Drawing.Size(50, 19)
        Me.Txt_Abs3.TabIndex = 26
        '
        'Txt_Abs4
        '
        Me.Txt_Abs4.Location = New System.Drawing.Point(352, 172)
        Me.Txt_Abs4.Name = "Txt_Abs4"
        Me.Txt_Abs4.Size = New System.Drawing.Size(50, 19)
        Me.Txt_Abs4.TabIndex = 27
        '
        'Txt_Abs5
        '
        Me.Txt_Abs5.Location = New System.Drawing.Point(408, 172)
        Me.Txt_Abs5.Name = "Txt_Abs5"
        Me.Txt_Abs5.Size = New System.Drawing.Size(50, 19)
        Me.Txt_Abs5.TabIndex = 28
        '
        'Txt_Abs6
        '
        Me.Txt_Abs6.Location = New System.Drawing.Point(464, 172)
        Me.Txt_Abs6.Name = "Txt_Abs6"
        Me.Txt_Abs6.Size = New System.Drawing.Size(50, 19)
        Me.Txt_Abs6.TabIndex = 29
        '
        'Txt_Abs7
        '
        Me.Txt_Abs7.Location = New System.Drawing.Point(520, 172)
        Me.Txt_Abs7.Name = "Txt_Abs7"
        Me.Txt_Abs7.Size = New System.Drawing.Size(50, 19)
        Me.Txt_Abs7.TabIndex = 30
        '
        'Grp_D
        '
        Me.Grp_D.Controls.Add(Me.Lbl_DSwa)
        Me.Grp_D.Controls.Add(Me.Cmb_DSwa)
        Me.Grp_D.Controls.Add(Me.Lbl_Dh0)
        Me.Grp_D.Controls.Add(Me.Txt_Dh0)
        Me.Grp_D.Controls.Add(Me.Lbl_Dh1)
        Me.Grp_D.Controls.Add(Me.Txt_Dh1)
        Me.Grp_D.Controls.Add(Me.Lbl_Dh2)
        Me.Grp_D.Controls.Add(Me.Txt_Dh2)
        Me.Grp_D.Controls.Add(Me.Lbl_Dh3)
        Me.Grp_D.Controls.Add(Me.Txt_Dh3)
        Me.Grp_D.Controls.Add(Me.Lbl_Db0)
        Me.Grp_D.Controls.Add(Me.Txt_Db0)
        Me.Grp_D.Controls.Add(Me.Lbl_Db1)
        Me.Grp_D.Controls.Add(Me.Txt_Db1)
        Me.Grp_D.Controls.Add(Me.Lbl_Db2)
        Me.Grp_D.Controls.Add(Me.Txt_Db2)
        Me.Grp_D.Controls.Add(Me.Lbl_Db3)
        Me.Grp_D.Controls.Add(Me.Txt_Db3)
        Me.Grp_D.Controls.Add(Me.Lbl_DS0)
        Me.Grp_D.Controls.Add(Me.Txt_DS0)
        Me.Grp_D.Controls.Add(Me.Lbl_DS1)
        Me.Grp_D.Controls.Add(Me.Txt_DS1)
        Me.Grp_D.Location = New System.Drawing.Point(12, 110)
        Me.Grp_D.Name = "Grp_D"
        Me.Grp_D.Size = New System.Drawing.Size(586, 210)
        Me.Grp_D.Text = "必要幅付き型枠"
        '
        'Lbl_DSwa
        '
        Me.Lbl_DSwa.AutoSize = True
        Me.Lbl_DSwa.Location = New System.Drawing.Point(10, 24)
        Me.Lbl_DSwa.Name = "Lbl_DSwa"
        Me.Lbl_DSwa.Text = "形状"
        '
        'Cmb_DSwa
        '
        Me.Cmb_DSwa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_DSwa.Location = New System.Drawing.Point(128, 21)
        Me.Cmb_DSwa.Name = "Cmb_DSwa"
        Me.Cmb_DSwa.Size = New System.Drawing.Size(230, 20)
        Me.Cmb_DSwa.TabIndex = 31
        Me.Cmb_DSwa.Items.AddRange(New Object() {"フーチング (ハンチ)", "フーチング (テーパー)", "前面傾斜"})
        '
        'Lbl_Dh0
        '
        Me.Lbl_Dh0.AutoSize = True
        Me.Lbl_Dh0.Location = New System.Drawing.Point(10, 55)
        Me.Lbl_Dh0.Name = "Lbl_Dh0"
        Me.Lbl_Dh0.Text = "h0 高さ"
        '
        'Txt_Dh0
        '
        Me.Txt_Dh0.Location = New System.Drawing.Point(128, 52)
        Me.Txt_Dh0.Name = "Txt_Dh0"
        Me.Txt_Dh0.Size = New System.Drawing.Size(60, 19)
        Me.Txt_Dh0.TabIndex = 32
        '
        'Lbl_Dh1
        '
        Me.Lbl_Dh1.AutoSize = True
        Me.Lbl_Dh1.Location = New System.Drawing.Point(10, 83)
        Me.Lbl_Dh1.Name = "Lbl_Dh1"
        Me.Lbl_Dh1.Text = "h1 底版厚"
        '
        'Txt_Dh1
        '
        Me.Txt_Dh1.Location = New System.Drawing.Point(128, 80)
        Me.Txt_Dh1.Name = "Txt_Dh1"
        Me.Txt_Dh1.Size = New System.Drawing.Size(60, 19)
        Me.Txt_Dh1.TabIndex = 33
        '
        'Lbl_Dh2
        '
        Me.Lbl_Dh2.AutoSize = True
        Me.Lbl_Dh2.Location = New System.Drawing.Point(10, 111)
        Me.Lbl_Dh2.Name = "Lbl_Dh2"
        Me.Lbl_Dh2.Text = "h2 傾斜高"
        '
        'Txt_Dh2
        '
        Me.Txt_Dh2.Location = New System.Drawing.Point(128, 108)
        Me.Txt_Dh2.Name = "Txt_Dh2"
        Me.Txt_Dh2.Size = New System.Drawing.Size(60, 19)
        Me.Txt_Dh2.TabIndex = 34
        '
        'Lbl_Dh3
        '
        Me.Lbl_Dh3.AutoSize = True
        Me.Lbl_Dh3.Location = New System.Drawing.Point(10, 139)
        Me.Lbl_Dh3.Name = "Lbl_Dh3"
        Me.Lbl_Dh3.Text = "h3 フーチング厚"
        '
        'Txt_Dh3
        '
        Me.Txt_Dh3.Location = New System.Drawing.Point(128, 136)
        Me.Txt_Dh3.Name = "Txt_Dh3"
        Me.Txt_Dh3.Size = New System.Drawing.Size(60, 19)
        Me.Txt_Dh3.TabIndex = 35
        '
        'Lbl_Db0
        '
        Me.Lbl_Db0.AutoSize = True
        Me.Lbl_Db0.Location = New System.Drawing.Point(200, 55)
        Me.Lbl_Db0.Name = "Lbl_Db0"
        Me.Lbl_Db0.Text = "b0 幅"
        '
        'Txt_Db0
        '
        Me.Txt_Db0.Location = New System.Drawing.Point(318, 52)
        Me.Txt_Db0.Name = "Txt_Db0"
        Me.Txt_Db0.Size = New System.Drawing.Size(60, 19)
        Me.Txt_Db0.TabIndex = 36
        '
        'Lbl_Db1
        '
        Me.Lbl_Db1.AutoSize = True
        Me.Lbl_Db1.Location = New System.Drawing.Point(200, 83)
        Me.Lbl_Db1.Name = "Lbl_Db1"
        Me.Lbl_Db1.Text = "b1 壁厚"
        '
        'Txt_Db1
        '
        Me.Txt_Db1.Location = New System.Drawing.Point(318, 80)
        Me.Txt_Db1.Name = "Txt_Db1"
        Me.Txt_Db1.Size = New System.Drawing.Size(60, 19)
        Me.Txt_Db1.TabIndex = 37
        '
        'Lbl_Db2
        '
        Me.Lbl_Db2.AutoSize = True
        Me.Lbl_Db2.Location = New System.Drawing.Point(200, 111)
        Me.Lbl_Db2.Name = "Lbl_Db2"
        Me.Lbl_Db2.Text = "b2 傾斜幅"
        '
        'Txt_Db2
        '
        Me.Txt_Db2.Location = New System.Drawing.Point(318, 108)
        Me.Txt_Db2.Name = "Txt_Db2"
        Me.Txt_Db2.Size = New System.Drawing.Size(60, 19)
        Me.Txt_Db2.TabIndex = 38
        '
        'Lbl_Db3
        '
        Me.Lbl_Db3.AutoSize = True
        Me.Lbl_Db3.Location = New System.Drawing.Point(200, 139)
        Me.Lbl_Db3.Name = "Lbl_Db3"
        Me.Lbl_Db3.Text = "b3 フーチング幅"
        '
        'Txt_Db3
        '
        Me.Txt_Db3.Location = New System.Drawing.Point(318, 136)
        Me.Txt_Db3.Name = "Txt_Db3"
        Me.Txt_Db3.Size = New System.Drawing.Size(60, 19)
        Me.Txt_Db3.TabIndex = 39
        '
        'Lbl_DS0
        '
        Me.Lbl_DS0.AutoSize = True
        Me.Lbl_DS0.Location = New System.Drawing.Point(390, 55)
        Me.Lbl_DS0.Name = "Lbl_DS0"
        Me.Lbl_DS0.Text = "S0 ハンチ"
        '
        'Txt_DS0
        '
        Me.Txt_DS0.Location = New System.Drawing.Point(508, 52)
        Me.Txt_DS0.Name = "Txt_DS0"
        Me.Txt_DS0.Size = New System.Drawing.Size(60, 19)
        Me.Txt_DS0.TabIndex = 40
        '
        'Lbl_DS1
        '
        Me.Lbl_DS1.AutoSize = True
        Me.Lbl_DS1.Location = New System.Drawing.Point(390, 83)
        Me.Lbl_DS1.Name = "Lbl_DS1"
        Me.Lbl_DS1.Text = "S1 フーチングハンチ"
        '
        'Txt_DS1
        '
        Me.Txt_DS1.Location = New System.Drawing.Point(508, 80)
        Me.Txt_DS1.Name = "Txt_DS1"
        Me.Txt_DS1.Size = New System.Drawing.Size(60, 19)
        Me.Txt_DS1.TabIndex = 41
        '
        'Grp_E
        '
        Me.Grp_E.Controls.Add(Me.Lbl_Shb)
        Me.Grp_E.Controls.Add(Me.Cmb_Shb)
        Me.Grp_E.Controls.Add(Me.Chk_RL)
        Me.Grp_E.Location = New System.Drawing.Point(12, 110)
        Me.Grp_E.Name = "Grp_E"
        Me.Grp_E.Size = New System.Drawing.Size(586, 210)
        Me.Grp_E.Text = "スパンブロック"
        '
        'Lbl_Shb
        '
        Me.Lbl_Shb.AutoSize = True
        Me.Lbl_Shb.Location = New System.Drawing.Point(10, 24)
        Me.Lbl_Shb.Name = "Lbl_Shb"
        Me.Lbl_Shb.Text = "ブロック"
        '
        'Cmb_Shb
        '
        Me.Cmb_Shb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Shb.Location = New System.Drawing.Point(128, 21)
        Me.Cmb_Shb.Name = "Cmb_Shb"
        Me.Cmb_Shb.Size = New System.Drawing.Size(230, 20)
        Me.Cmb_Shb.TabIndex = 42
        '
        'Chk_RL
        '
        Me.Chk_RL.AutoSize = True
        Me.Chk_RL.Location = New System.Drawing.Point(128, 55)
        Me.Chk_RL.Name = "Chk_RL"
        Me.Chk_RL.TabIndex = 43
        Me.Chk_RL.Text = "左右反転"
        '
        'Dialog5
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(610, 371)
        Me.Controls.Add(Me.Grp_E)
        Me.Controls.Add(Me.Grp_D)
        Me.Controls.Add(Me.Grp_A)
        Me.Controls.Add(Me.Grp_wt)
        Me.Controls.Add(Me.Txt_Gy)
        Me.Controls.Add(Me.Lbl_Gy)
        Me.Controls.Add(Me.Txt_Gx)
        Me.Controls.Add(Me.Lbl_Gx)
        Me.Controls.Add(Me.Txt_Nm)
        Me.Controls.Add(Me.Lbl_Nm)
        Me.Controls.Add(Me.Cmb_Tp)
        Me.Controls.Add(Me.Lbl_Tp)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog5"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "壁体ブロック (ケーソン・型枠)"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Grp_wt.ResumeLayout(False)
        Me.Grp_wt.PerformLayout()
        Me.Grp_A.ResumeLayout(False)
        Me.Grp_A.PerformLayout()
        Me.Grp_D.ResumeLayout(False)
        Me.Grp_D.PerformLayout()
        Me.Grp_E.ResumeLayout(False)
        Me.Grp_E.PerformLayout()
        CType(Me.Nud_Anb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Lbl_Tp As System.Windows.Forms.Label
    Friend WithEvents Cmb_Tp As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Nm As System.Windows.Forms.Label
    Friend WithEvents Txt_Nm As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Gx As System.Windows.Forms.Label
    Friend WithEvents Txt_Gx As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Gy As System.Windows.Forms.Label
    Friend WithEvents Txt_Gy As System.Windows.Forms.TextBox
    Friend WithEvents Grp_wt As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_wt0 As System.Windows.Forms.Label
    Friend WithEvents Txt_wt0 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_wt1 As System.Windows.Forms.Label
    Friend WithEvents Txt_wt1 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_wt2 As System.Windows.Forms.Label
    Friend WithEvents Txt_wt2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_wt3 As System.Windows.Forms.Label
    Friend WithEvents Txt_wt3 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_wt4 As System.Windows.Forms.Label
    Friend WithEvents Txt_wt4 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_wt5 As System.Windows.Forms.Label
    Friend WithEvents Txt_wt5 As System.Windows.Forms.TextBox
    Friend WithEvents Grp_A As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_ASwa As System.Windows.Forms.Label
    Friend WithEvents Cmb_ASwa As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Ah0 As System.Windows.Forms.Label
    Friend WithEvents Txt_Ah0 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Ah1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Ah1 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Ah2 As System.Windows.Forms.Label
    Friend WithEvents Txt_Ah2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_AS2 As System.Windows.Forms.Label
    Friend WithEvents Txt_AS2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Ab0 As System.Windows.Forms.Label
    Friend WithEvents Txt_Ab0 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Ab1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Ab1 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Ab2 As System.Windows.Forms.Label
    Friend WithEvents Txt_Ab2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Ab3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Ab3 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_AS0 As System.Windows.Forms.Label
    Friend WithEvents Txt_AS0 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_AS1 As System.Windows.Forms.Label
    Friend WithEvents Txt_AS1 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Anb As System.Windows.Forms.Label
    Friend WithEvents Nud_Anb As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lbl_Abs As System.Windows.Forms.Label
    Friend WithEvents Txt_Abs0 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Abs1 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Abs2 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Abs3 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Abs4 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Abs5 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Abs6 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Abs7 As System.Windows.Forms.TextBox
    Friend WithEvents Grp_D As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_DSwa As System.Windows.Forms.Label
    Friend WithEvents Cmb_DSwa As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_Dh0 As System.Windows.Forms.Label
    Friend WithEvents Txt_Dh0 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Dh1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Dh1 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Dh2 As System.Windows.Forms.Label
    Friend WithEvents Txt_Dh2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Dh3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Dh3 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Db0 As System.Windows.Forms.Label
    Friend WithEvents Txt_Db0 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Db1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Db1 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Db2 As System.Windows.Forms.Label
    Friend WithEvents Txt_Db2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Db3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Db3 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DS0 As System.Windows.Forms.Label
    Friend WithEvents Txt_DS0 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DS1 As System.Windows.Forms.Label
    Friend WithEvents Txt_DS1 As System.Windows.Forms.TextBox
    Friend WithEvents Grp_E As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_Shb As System.Windows.Forms.Label
    Friend WithEvents Cmb_Shb As System.Windows.Forms.ComboBox
    Friend WithEvents Chk_RL As System.Windows.Forms.CheckBox
End Class

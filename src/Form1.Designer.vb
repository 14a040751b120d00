Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.Btn_0201 = New System.Windows.Forms.Button()
        Me.Btn_0202 = New System.Windows.Forms.Button()
        Me.Btn_0203 = New System.Windows.Forms.Button()
        Me.Btn_0204 = New System.Windows.Forms.Button()
        Me.Btn_0205 = New System.Windows.Forms.Button()
        Me.Btn_0206 = New System.Windows.Forms.Button()
        Me.Btn_0207 = New System.Windows.Forms.Button()
        Me.Btn_0208 = New System.Windows.Forms.Button()
        Me.Btn_0301 = New System.Windows.Forms.Button()
        Me.Btn_0302 = New System.Windows.Forms.Button()
        Me.Btn_0601 = New System.Windows.Forms.Button()
        Me.Btn_0602 = New System.Windows.Forms.Button()
        Me.Btn_0701 = New System.Windows.Forms.Button()
        Me.Btn_0702 = New System.Windows.Forms.Button()
        Me.Btn_0703 = New System.Windows.Forms.Button()
        Me.Btn_0704 = New System.Windows.Forms.Button()
        Me.Tab_01 = New System.Windows.Forms.TabControl()
        Me.Tab_08 = New System.Windows.Forms.TabControl()
        Me.Pic_01 = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Tab_P000 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_0120 = New System.Windows.Forms.TextBox()
        Me.Gpb_gm0001 = New System.Windows.Forms.GroupBox()
        Me.Opt_0101 = New System.Windows.Forms.RadioButton()
        Me.Opt_0102 = New System.Windows.Forms.RadioButton()
        Me.Gpb_gm0003 = New System.Windows.Forms.GroupBox()
        Me.Opt_0103 = New System.Windows.Forms.RadioButton()
        Me.Opt_0104 = New System.Windows.Forms.RadioButton()
        Me.Opt_0105 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_0101 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_0103 = New System.Windows.Forms.TextBox()
        Me.Pic_0101 = New System.Windows.Forms.PictureBox()
        Me.Pic_0102 = New System.Windows.Forms.PictureBox()
        Me.Pic_0103 = New System.Windows.Forms.PictureBox()
        Me.Gpb_gm0026 = New System.Windows.Forms.GroupBox()
        Me.Opt_0106 = New System.Windows.Forms.RadioButton()
        Me.Opt_0107 = New System.Windows.Forms.RadioButton()
        Me.Gpb_0102 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_0102 = New System.Windows.Forms.TextBox()
        Me.Gpb_0101 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Gpb_gm0027 = New System.Windows.Forms.GroupBox()
        Me.Gpb_gm0028 = New System.Windows.Forms.GroupBox()
        Me.Txt_0105 = New System.Windows.Forms.TextBox()
        Me.Txt_0106 = New System.Windows.Forms.TextBox()
        Me.Txt_0107 = New System.Windows.Forms.TextBox()
        Me.Txt_0108 = New System.Windows.Forms.TextBox()
        Me.Txt_0109 = New System.Windows.Forms.TextBox()
        Me.Txt_0110 = New System.Windows.Forms.TextBox()
        Me.Txt_0111 = New System.Windows.Forms.TextBox()
        Me.Txt_0112 = New System.Windows.Forms.TextBox()
        Me.Txt_0113 = New System.Windows.Forms.TextBox()
        Me.Txt_0114 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Txt_0104 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Txt_0119 = New System.Windows.Forms.TextBox()
        Me.Chk_0102 = New System.Windows.Forms.CheckBox()
        Me.Chk_0101 = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Lbl_0301 = New System.Windows.Forms.Label()
        Me.Txt_0130 = New System.Windows.Forms.TextBox()
        Me.Txt_0115 = New System.Windows.Forms.TextBox()
        Me.Chk_0103 = New System.Windows.Forms.CheckBox()
        Me.Chk_0104 = New System.Windows.Forms.CheckBox()
        Me.Chk_0105 = New System.Windows.Forms.CheckBox()
        Me.Chk_0106 = New System.Windows.Forms.CheckBox()
        Me.Txt_0131 = New System.Windows.Forms.TextBox()
        Me.Txt_0116 = New System.Windows.Forms.TextBox()
        Me.Chk_0107 = New System.Windows.Forms.CheckBox()
        Me.Chk_0108 = New System.Windows.Forms.CheckBox()
        Me.Chk_0109 = New System.Windows.Forms.CheckBox()
        Me.Chk_0110 = New System.Windows.Forms.CheckBox()
        Me.Txt_0132 = New System.Windows.Forms.TextBox()
        Me.Txt_0117 = New System.Windows.Forms.TextBox()
        Me.Chk_0111 = New System.Windows.Forms.CheckBox()
        Me.Chk_0112 = New System.Windows.Forms.CheckBox()
        Me.Chk_0113 = New System.Windows.Forms.CheckBox()
        Me.Chk_0114 = New System.Windows.Forms.CheckBox()
        Me.Txt_0133 = New System.Windows.Forms.TextBox()
        Me.Txt_0118 = New System.Windows.Forms.TextBox()
        Me.Chk_0115 = New System.Windows.Forms.CheckBox()
        Me.Chk_0116 = New System.Windows.Forms.CheckBox()
        Me.Chk_0117 = New System.Windows.Forms.CheckBox()
        Me.Chk_0118 = New System.Windows.Forms.CheckBox()
        Me.Tab_P001 = New System.Windows.Forms.TabPage()
        Me.Chk_0201 = New System.Windows.Forms.CheckBox()
        Me.Gpb_0201 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Txt_0202 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Txt_0203 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Txt_0204 = New System.Windows.Forms.TextBox()
        Me.Gpb_0206 = New System.Windows.Forms.GroupBox()
        Me.Opt_0201 = New System.Windows.Forms.RadioButton()
        Me.Opt_0202 = New System.Windows.Forms.RadioButton()
        Me.Opt_0203 = New System.Windows.Forms.RadioButton()
        Me.Opt_0204 = New System.Windows.Forms.RadioButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Txt_0205 = New System.Windows.Forms.TextBox()
        Me.Gpb_0202 = New System.Windows.Forms.GroupBox()
        Me.Gpb_0203 = New System.Windows.Forms.GroupBox()
        Me.Opt_0207 = New System.Windows.Forms.RadioButton()
        Me.Opt_0208 = New System.Windows.Forms.RadioButton()
        Me.Gpb_0204 = New System.Windows.Forms.GroupBox()
        Me.Opt_0210 = New System.Windows.Forms.RadioButton()
        Me.Opt_0209 = New System.Windows.Forms.RadioButton()
        Me.Opt_0211 = New System.Windows.Forms.RadioButton()
        Me.Opt_0212 = New System.Windows.Forms.RadioButton()
        Me.Chk_0202 = New System.Windows.Forms.CheckBox()
        Me.Chk_0203 = New System.Windows.Forms.CheckBox()
        Me.Gpb_0207 = New System.Windows.Forms.GroupBox()
        Me.Chk_0204 = New System.Windows.Forms.CheckBox()
        Me.Chk_0205 = New System.Windows.Forms.CheckBox()
        Me.Lbl_0201 = New System.Windows.Forms.Label()
        Me.Txt_0201 = New System.Windows.Forms.TextBox()
        Me.Pic_0201 = New System.Windows.Forms.PictureBox()
        Me.Pic_0202 = New System.Windows.Forms.PictureBox()
        Me.Tab_P002 = New System.Windows.Forms.TabPage()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Txt_0301 = New System.Windows.Forms.TextBox()
        Me.Txt_0302 = New System.Windows.Forms.TextBox()
        Me.Txt_0303 = New System.Windows.Forms.TextBox()
        Me.Txt_0304 = New System.Windows.Forms.TextBox()
        Me.Txt_0305 = New System.Windows.Forms.TextBox()
        Me.Txt_0306 = New System.Windows.Forms.TextBox()
        Me.Txt_0307 = New System.Windows.Forms.TextBox()
        Me.Txt_0308 = New System.Windows.Forms.TextBox()
        Me.Txt_0309 = New System.Windows.Forms.TextBox()
        Me.Txt_0310 = New System.Windows.Forms.TextBox()
        Me.Txt_0311 = New System.Windows.Forms.TextBox()
        Me.Txt_0312 = New System.Windows.Forms.TextBox()
        Me.Txt_0313 = New System.Windows.Forms.TextBox()
        Me.Txt_0314 = New System.Windows.Forms.TextBox()
        Me.Txt_0315 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Txt_0316 = New System.Windows.Forms.TextBox()
        Me.Txt_0317 = New System.Windows.Forms.TextBox()
        Me.Txt_0318 = New System.Windows.Forms.TextBox()
        Me.Txt_0319 = New System.Windows.Forms.TextBox()
        Me.Txt_0320 = New System.Windows.Forms.TextBox()
        Me.Txt_0321 = New System.Windows.Forms.TextBox()
        Me.Txt_0322 = New System.Windows.Forms.TextBox()
        Me.Txt_0323 = New System.Windows.Forms.TextBox()
        Me.Txt_0324 = New System.Windows.Forms.TextBox()
        Me.Txt_0325 = New System.Windows.Forms.TextBox()
        Me.Txt_0326 = New System.Windows.Forms.TextBox()
        Me.Txt_0327 = New System.Windows.Forms.TextBox()
        Me.Txt_0328 = New System.Windows.Forms.TextBox()
        Me.Txt_0329 = New System.Windows.Forms.TextBox()
        Me.Txt_0330 = New System.Windows.Forms.TextBox()
        Me.Opt_0305 = New System.Windows.Forms.RadioButton()
        Me.Opt_0306 = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Opt_0301 = New System.Windows.Forms.RadioButton()
        Me.Opt_0302 = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Opt_0303 = New System.Windows.Forms.RadioButton()
        Me.Opt_0304 = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Lbl_0302 = New System.Windows.Forms.Label()
        Me.Lbl_0303 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Txt_0331 = New System.Windows.Forms.TextBox()
        Me.Txt_0336 = New System.Windows.Forms.TextBox()
        Me.Txt_0334 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Txt_0335 = New System.Windows.Forms.TextBox()
        Me.Txt_0340 = New System.Windows.Forms.TextBox()
        Me.Txt_0338 = New System.Windows.Forms.TextBox()
        Me.Lbl_0307 = New System.Windows.Forms.Label()
        Me.Txt_0339 = New System.Windows.Forms.TextBox()
        Me.Txt_0333 = New System.Windows.Forms.TextBox()
        Me.Txt_0341 = New System.Windows.Forms.TextBox()
        Me.Lbl_0308 = New System.Windows.Forms.Label()
        Me.Txt_0332 = New System.Windows.Forms.TextBox()
        Me.Txt_0337 = New System.Windows.Forms.TextBox()
        Me.Txt_0342 = New System.Windows.Forms.TextBox()
        Me.Lbl_0306 = New System.Windows.Forms.Label()
        Me.Txt_0349 = New System.Windows.Forms.TextBox()
        Me.Lbl_0309 = New System.Windows.Forms.Label()
        Me.Txt_0350 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Lbl_0304 = New System.Windows.Forms.Label()
        Me.Lbl_0305 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Txt_0343 = New System.Windows.Forms.TextBox()
        Me.Txt_0344 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Txt_0345 = New System.Windows.Forms.TextBox()
        Me.Txt_0346 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Txt_0347 = New System.Windows.Forms.TextBox()
        Me.Txt_0348 = New System.Windows.Forms.TextBox()
        Me.Tab_0101 = New System.Windows.Forms.TabControl()
        Me.Tab_P003 = New System.Windows.Forms.TabPage()
        Me.Tab_P004 = New System.Windows.Forms.TabPage()
        Me.Tab_P005 = New System.Windows.Forms.TabPage()
        Me.Tab_P006 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Txt_0801 = New System.Windows.Forms.TextBox()
        Me.Txt_0802 = New System.Windows.Forms.TextBox()
        Me.Txt_0803 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Txt_0804 = New System.Windows.Forms.TextBox()
        Me.Txt_0805 = New System.Windows.Forms.TextBox()
        Me.Txt_0806 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Txt_0807 = New System.Windows.Forms.TextBox()
        Me.Txt_0808 = New System.Windows.Forms.TextBox()
        Me.Txt_0809 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Txt_0810 = New System.Windows.Forms.TextBox()
        Me.Txt_0811 = New System.Windows.Forms.TextBox()
        Me.Txt_0812 = New System.Windows.Forms.TextBox()
        Me.Txt_0813 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Txt_0814 = New System.Windows.Forms.TextBox()
        Me.Txt_0815 = New System.Windows.Forms.TextBox()
        Me.Txt_0816 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Txt_0817 = New System.Windows.Forms.TextBox()
        Me.Txt_0818 = New System.Windows.Forms.TextBox()
        Me.Txt_0819 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Txt_0820 = New System.Windows.Forms.TextBox()
        Me.Txt_0821 = New System.Windows.Forms.TextBox()
        Me.Txt_0822 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Txt_0823 = New System.Windows.Forms.TextBox()
        Me.Txt_0824 = New System.Windows.Forms.TextBox()
        Me.Txt_0825 = New System.Windows.Forms.TextBox()
        Me.Txt_0826 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Txt_0827 = New System.Windows.Forms.TextBox()
        Me.Txt_0828 = New System.Windows.Forms.TextBox()
        Me.Txt_0829 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Txt_0830 = New System.Windows.Forms.TextBox()
        Me.Txt_0831 = New System.Windows.Forms.TextBox()
        Me.Txt_0832 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Txt_0833 = New System.Windows.Forms.TextBox()
        Me.Txt_0834 = New System.Windows.Forms.TextBox()
        Me.Txt_0835 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Txt_0836 = New System.Windows.Forms.TextBox()
        Me.Txt_0837 = New System.Windows.Forms.TextBox()
        Me.Txt_0838 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Txt_0839 = New System.Windows.Forms.TextBox()
        Me.Txt_0840 = New System.Windows.Forms.TextBox()
        Me.Txt_0841 = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Txt_0842 = New System.Windows.Forms.TextBox()
        Me.Txt_0843 = New System.Windows.Forms.TextBox()
        Me.Txt_0844 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Txt_0845 = New System.Windows.Forms.TextBox()
        Me.Txt_0846 = New System.Windows.Forms.TextBox()
        Me.Txt_0847 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Txt_0848 = New System.Windows.Forms.TextBox()
        Me.Txt_0849 = New System.Windows.Forms.TextBox()
        Me.Txt_0850 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Txt_0851 = New System.Windows.Forms.TextBox()
        Me.Txt_0852 = New System.Windows.Forms.TextBox()
        Me.Txt_0853 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Txt_0854 = New System.Windows.Forms.TextBox()
        Me.Txt_0855 = New System.Windows.Forms.TextBox()
        Me.Txt_0856 = New System.Windows.Forms.TextBox()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Txt_0857 = New System.Windows.Forms.TextBox()
        Me.Txt_0858 = New System.Windows.Forms.TextBox()
        Me.Txt_0859 = New System.Windows.Forms.TextBox()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Txt_0860 = New System.Windows.Forms.TextBox()
        Me.Txt_0861 = New System.Windows.Forms.TextBox()
        Me.Txt_0862 = New System.Windows.Forms.TextBox()
        Me.F_ToolStripMenuItem00 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_New = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_Open = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_Save = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_SaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_Print = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_RecentFile00 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_RecentFile01 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_RecentFile02 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_RecentFile03 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_RecentFile04 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.データ入力ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.基本条件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.上部工ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.改良体ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.地表面ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.支持層ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.土圧作用ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.寸法線ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.部分係数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.安定計算ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.実行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.結果ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.オプションToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.F_ToolStripMenuItem03 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_HelpM = New System.Windows.Forms.ToolStripMenuItem()
        Me.よくあるご質問ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_HelpV = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItem_UserPage = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_RevRec = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_Update = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItem_NewVer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.Tsb_01 = New System.Windows.Forms.ToolStripButton()
        Me.Tsb_02 = New System.Windows.Forms.ToolStripButton()
        Me.Tsb_03 = New System.Windows.Forms.ToolStripButton()
        Me.Tsb_04 = New System.Windows.Forms.ToolStripButton()
        Me.Tsb_05 = New System.Windows.Forms.ToolStripButton()
        Me.Tsb_06 = New System.Windows.Forms.ToolStripButton()
        Me.Tsb_07 = New System.Windows.Forms.ToolStripButton()
        Me.Tsb_99 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tsb_08 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.Tab_01.SuspendLayout()
        Me.Tab_08.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Tab_P000.SuspendLayout()
        Me.Gpb_gm0001.SuspendLayout()
        Me.Gpb_gm0003.SuspendLayout()
        Me.Gpb_gm0026.SuspendLayout()
        Me.Gpb_0102.SuspendLayout()
        Me.Gpb_0101.SuspendLayout()
        Me.Gpb_gm0027.SuspendLayout()
        Me.Gpb_gm0028.SuspendLayout()
        Me.Tab_P001.SuspendLayout()
        Me.Gpb_0201.SuspendLayout()
        Me.Gpb_0206.SuspendLayout()
        Me.Gpb_0202.SuspendLayout()
        Me.Gpb_0203.SuspendLayout()
        Me.Gpb_0204.SuspendLayout()
        Me.Gpb_0207.SuspendLayout()
        Me.Tab_P002.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Tab_0101.SuspendLayout()
        Me.Tab_P003.SuspendLayout()
        Me.Tab_P004.SuspendLayout()
        Me.Tab_P005.SuspendLayout()
        Me.Tab_P006.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        CType(Me.Pic_01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_0101, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_0102, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_0103, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_0201, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_0202, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.F_ToolStripMenuItem00, Me.表示ToolStripMenuItem, Me.データ入力ToolStripMenuItem, Me.安定計算ToolStripMenuItem, Me.オプションToolStripMenuItem, Me.F_ToolStripMenuItem03})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator4, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripSeparator5, Me.ToolStripButton7, Me.ToolStripSeparator8, Me.ToolStripButton6})
        Me.ToolStrip1.AutoSize = True
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.TabIndex = 1
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tsb_01, Me.Tsb_02, Me.Tsb_03, Me.Tsb_04, Me.Tsb_05, Me.Tsb_06, Me.Tsb_07, Me.Tsb_99, Me.Tsb_08})
        Me.ToolStrip3.AutoSize = True
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Location = New System.Drawing.Point(400, 24)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.TabIndex = 2
        '
        'Btn_0201
        '
        Me.Btn_0201.Location = New System.Drawing.Point(6, 56)
        Me.Btn_0201.Size = New System.Drawing.Size(100, 30)
        Me.Btn_0201.Name = "Btn_0201"
        Me.Btn_0201.TabIndex = 3
        Me.Btn_0201.Text = "ケーソン追加"
        Me.Btn_0201.Visible = False
        '
        'Btn_0202
        '
        Me.Btn_0202.Location = New System.Drawing.Point(110, 56)
        Me.Btn_0202.Size = New System.Drawing.Size(100, 30)
        Me.Btn_0202.Name = "Btn_0202"
        Me.Btn_0202.TabIndex = 4
        Me.Btn_0202.Text = "ブロック追加"
        Me.Btn_0202.Visible = False
        '
        'Btn_0203
        '
        Me.Btn_0203.Location = New System.Drawing.Point(214, 56)
        Me.Btn_0203.Size = New System.Drawing.Size(100, 30)
        Me.Btn_0203.Name = "Btn_0203"
        Me.Btn_0203.TabIndex = 5
        Me.Btn_0203.Text = "編集"
        Me.Btn_0203.Visible = False
        '
        'Btn_0204
        '
        Me.Btn_0204.Location = New System.Drawing.Point(318, 56)
        Me.Btn_0204.Size = New System.Drawing.Size(100, 30)
        Me.Btn_0204.Name = "Btn_0204"
        Me.Btn_0204.TabIndex = 6
        Me.Btn_0204.Text = "移動"
        Me.Btn_0204.Visible = False
        '
        'Btn_0205
        '
        Me.Btn_0205.Location = New System.Drawing.Point(422, 56)
        Me.Btn_0205.Size = New System.Drawing.Size(100, 30)
        Me.Btn_0205.Name = "Btn_0205"
        Me.Btn_0205.TabIndex = 7
        Me.Btn_0205.Text = "複写"
        Me.Btn_0205.Visible = False
        '
        'Btn_0206
        '
        Me.Btn_0206.Location = New System.Drawing.Point(526, 56)
        Me.Btn_0206.Size = New System.Drawing.Size(100, 30)
        Me.Btn_0206.Name = "Btn_0206"
        Me.Btn_0206.TabIndex = 8
        Me.Btn_0206.Text = "削除"
        Me.Btn_0206.Visible = False
        '
        'Btn_0207
        '
        Me.Btn_0207.Location = New System.Drawing.Point(630, 56)
        Me.Btn_0207.Size = New System.Drawing.Size(100, 30)
        Me.Btn_0207.Name = "Btn_0207"
        Me.Btn_0207.TabIndex = 9
        Me.Btn_0207.Text = "No位置移動"
        Me.Btn_0207.Visible = False
        '
        'Btn_0208
        '
        Me.Btn_0208.Location = New System.Drawing.Point(734, 56)
        Me.Btn_0208.Size = New System.Drawing.Size(100, 30)
        Me.Btn_0208.Name = "Btn_0208"
        Me.Btn_0208.TabIndex = 10
        Me.Btn_0208.Text = "比較図"
        Me.Btn_0208.Visible = False
        '
        'Btn_0301
        '
        Me.Btn_0301.Location = New System.Drawing.Point(6, 56)
        Me.Btn_0301.Size = New System.Drawing.Size(100, 30)
        Me.Btn_0301.Name = "Btn_0301"
        Me.Btn_0301.TabIndex = 11
        Me.Btn_0301.Text = "改良体入力"
        Me.Btn_0301.Visible = False
        '
        'Btn_0302
        '
        Me.Btn_0302.Location = New System.Drawing.Point(110, 56)
        Me.Btn_0302.Size = New System.Drawing.Size(100, 30)
        Me.Btn_0302.Name = "Btn_0302"
        Me.Btn_0302.TabIndex = 12
        Me.Btn_0302.Text = "改良体移動"
        Me.Btn_0302.Visible = False
        '
        'Btn_0601
        '
        Me.Btn_0601.Location = New System.Drawing.Point(6, 56)
        Me.Btn_0601.Size = New System.Drawing.Size(100, 30)
        Me.Btn_0601.Name = "Btn_0601"
        Me.Btn_0601.TabIndex = 13
        Me.Btn_0601.Text = "前面側土層"
        Me.Btn_0601.Visible = False
        '
        'Btn_0602
        '
        Me.Btn_0602.Location = New System.Drawing.Point(110, 56)
        Me.Btn_0602.Size = New System.Drawing.Size(100, 30)
        Me.Btn_0602.Name = "Btn_0602"
        Me.Btn_0602.TabIndex = 14
        Me.Btn_0602.Text = "背面側土層"
        Me.Btn_0602.Visible = False
        '
        'Btn_0701
        '
        Me.Btn_0701.Location = New System.Drawing.Point(6, 56)
        Me.Btn_0701.Size = New System.Drawing.Size(100, 30)
        Me.Btn_0701.Name = "Btn_0701"
        Me.Btn_0701.TabIndex = 15
        Me.Btn_0701.Text = "位置1 追加"
        Me.Btn_0701.Visible = False
        '
        'Btn_0702
        '
        Me.Btn_0702.Location = New System.Drawing.Point(110, 56)
        Me.Btn_0702.Size = New System.Drawing.Size(100, 30)
        Me.Btn_0702.Name = "Btn_0702"
        Me.Btn_0702.TabIndex = 16
        Me.Btn_0702.Text = "位置1 削除"
        Me.Btn_0702.Visible = False
        '
        'Btn_0703
        '
        Me.Btn_0703.Location = New System.Drawing.Point(214, 56)
        Me.Btn_0703.Size = New System.Drawing.Size(100, 30)
        Me.Btn_0703.Name = "Btn_0703"
        Me.Btn_0703.TabIndex = 17
        Me.Btn_0703.Text = "位置2 追加"
        Me.Btn_0703.Visible = False
        '
        'Btn_0704
        '
        Me.Btn_0704.Location = New System.Drawing.Point(318, 56)
        Me.Btn_0704.Size = New System.Drawing.Size(100, 30)
        Me.Btn_0704.Name = "Btn_0704"
        Me.Btn_0704.TabIndex = 18
        Me.Btn_0704.Text = "位置2 削除"
        Me.Btn_0704.Visible = False
        '
        'Tab_01
        '
        Me.Tab_01.Controls.Add(Me.Tab_P000)
        Me.Tab_01.Controls.Add(Me.Tab_P001)
        Me.Tab_01.Controls.Add(Me.Tab_P002)
        Me.Tab_01.Location = New System.Drawing.Point(6, 92)
        Me.Tab_01.Size = New System.Drawing.Size(1000, 612)
        Me.Tab_01.Name = "Tab_01"
        Me.Tab_01.TabIndex = 19
        Me.Tab_01.SelectedIndex = 0
        '
        'Tab_08
        '
        Me.Tab_08.Controls.Add(Me.TabPage3)
        Me.Tab_08.Location = New System.Drawing.Point(6, 92)
        Me.Tab_08.Size = New System.Drawing.Size(1000, 612)
        Me.Tab_08.Name = "Tab_08"
        Me.Tab_08.TabIndex = 20
        Me.Tab_08.SelectedIndex = 0
        Me.Tab_08.Visible = False
        '
        'Pic_01
        '
        Me.Pic_01.BackColor = System.Drawing.Color.Black
        Me.Pic_01.Location = New System.Drawing.Point(6, 92)
        Me.Pic_01.Size = New System.Drawing.Size(996, 612)
        Me.Pic_01.TabStop = False
        Me.Pic_01.Name = "Pic_01"
        Me.Pic_01.TabIndex = 21
        Me.Pic_01.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 707)
        Me.StatusStrip1.Size = New System.Drawing.Size(1008, 22)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.TabIndex = 22
        '
        'Tab_P000
        '
        Me.Tab_P000.Controls.Add(Me.Label1)
        Me.Tab_P000.Controls.Add(Me.Txt_0120)
        Me.Tab_P000.Controls.Add(Me.Gpb_gm0001)
        Me.Tab_P000.Controls.Add(Me.Gpb_gm0003)
        Me.Tab_P000.Controls.Add(Me.Pic_0101)
        Me.Tab_P000.Controls.Add(Me.Pic_0102)
        Me.Tab_P000.Controls.Add(Me.Pic_0103)
        Me.Tab_P000.Controls.Add(Me.Gpb_gm0026)
        Me.Tab_P000.Controls.Add(Me.Gpb_0102)
        Me.Tab_P000.Controls.Add(Me.Gpb_0101)
        Me.Tab_P000.Controls.Add(Me.Label10)
        Me.Tab_P000.Controls.Add(Me.Txt_0104)
        Me.Tab_P000.Controls.Add(Me.Label11)
        Me.Tab_P000.Controls.Add(Me.Txt_0119)
        Me.Tab_P000.Controls.Add(Me.Chk_0102)
        Me.Tab_P000.Controls.Add(Me.Chk_0101)
        Me.Tab_P000.Controls.Add(Me.Label12)
        Me.Tab_P000.Controls.Add(Me.Label13)
        Me.Tab_P000.Controls.Add(Me.Label14)
        Me.Tab_P000.Controls.Add(Me.Lbl_0301)
        Me.Tab_P000.Controls.Add(Me.Txt_0130)
        Me.Tab_P000.Controls.Add(Me.Txt_0115)
        Me.Tab_P000.Controls.Add(Me.Chk_0103)
        Me.Tab_P000.Controls.Add(Me.Chk_0104)
        Me.Tab_P000.Controls.Add(Me.Chk_0105)
        Me.Tab_P000.Controls.Add(Me.Chk_0106)
        Me.Tab_P000.Controls.Add(Me.Txt_0131)
        Me.Tab_P000.Controls.Add(Me.Txt_0116)
        Me.Tab_P000.Controls.Add(Me.Chk_0107)
        Me.Tab_P000.Controls.Add(Me.Chk_0108)
        Me.Tab_P000.Controls.Add(Me.Chk_0109)
        Me.Tab_P000.Controls.Add(Me.Chk_0110)
        Me.Tab_P000.Controls.Add(Me.Txt_0132)
        Me.Tab_P000.Controls.Add(Me.Txt_0117)
        Me.Tab_P000.Controls.Add(Me.Chk_0111)
        Me.Tab_P000.Controls.Add(Me.Chk_0112)
        Me.Tab_P000.Controls.Add(Me.Chk_0113)
        Me.Tab_P000.Controls.Add(Me.Chk_0114)
        Me.Tab_P000.Controls.Add(Me.Txt_0133)
        Me.Tab_P000.Controls.Add(Me.Txt_0118)
        Me.Tab_P000.Controls.Add(Me.Chk_0115)
        Me.Tab_P000.Controls.Add(Me.Chk_0116)
        Me.Tab_P000.Controls.Add(Me.Chk_0117)
        Me.Tab_P000.Controls.Add(Me.Chk_0118)
        Me.Tab_P000.Location = New System.Drawing.Point(4, 22)
        Me.Tab_P000.Size = New System.Drawing.Size(992, 586)
        Me.Tab_P000.UseVisualStyleBackColor = True
        Me.Tab_P000.Name = "Tab_P000"
        Me.Tab_P000.TabIndex = 0
        Me.Tab_P000.Text = "基本条件"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "業務名"
        '
        'Txt_0120
        '
        Me.Txt_0120.Location = New System.Drawing.Point(80, 10)
        Me.Txt_0120.Size = New System.Drawing.Size(400, 19)
        Me.Txt_0120.Name = "Txt_0120"
        Me.Txt_0120.TabIndex = 1
        '
        'Gpb_gm0001
        '
        Me.Gpb_gm0001.Controls.Add(Me.Opt_0101)
        Me.Gpb_gm0001.Controls.Add(Me.Opt_0102)
        Me.Gpb_gm0001.Location = New System.Drawing.Point(10, 40)
        Me.Gpb_gm0001.Size = New System.Drawing.Size(230, 70)
        Me.Gpb_gm0001.Name = "Gpb_gm0001"
        Me.Gpb_gm0001.TabIndex = 2
        Me.Gpb_gm0001.Text = "設計法"
        '
        'Opt_0101
        '
        Me.Opt_0101.AutoSize = True
        Me.Opt_0101.Location = New System.Drawing.Point(12, 20)
        Me.Opt_0101.Name = "Opt_0101"
        Me.Opt_0101.TabIndex = 0
        Me.Opt_0101.Text = "部分係数法"
        '
        'Opt_0102
        '
        Me.Opt_0102.AutoSize = True
        Me.Opt_0102.Location = New System.Drawing.Point(12, 44)
        Me.Opt_0102.Name = "Opt_0102"
        Me.Opt_0102.TabIndex = 1
        Me.Opt_0102.Text = "安全率法"
        '
        'Gpb_gm0003
        '
        Me.Gpb_gm0003.Controls.Add(Me.Opt_0103)
        Me.Gpb_gm0003.Controls.Add(Me.Opt_0104)
        Me.Gpb_gm0003.Controls.Add(Me.Opt_0105)
        Me.Gpb_gm0003.Controls.Add(Me.Label2)
        Me.Gpb_gm0003.Controls.Add(Me.Txt_0101)
        Me.Gpb_gm0003.Controls.Add(Me.Label3)
        Me.Gpb_gm0003.Controls.Add(Me.Txt_0103)
        Me.Gpb_gm0003.Location = New System.Drawing.Point(10, 115)
        Me.Gpb_gm0003.Size = New System.Drawing.Size(230, 145)
        Me.Gpb_gm0003.Name = "Gpb_gm0003"
        Me.Gpb_gm0003.TabIndex = 3
        Me.Gpb_gm0003.Text = "改良形式"
        '
        'Opt_0103
        '
        Me.Opt_0103.AutoSize = True
        Me.Opt_0103.Location = New System.Drawing.Point(12, 20)
        Me.Opt_0103.Name = "Opt_0103"
        Me.Opt_0103.TabIndex = 0
        Me.Opt_0103.Text = "ブロック式"
        '
        'Opt_0104
        '
        Me.Opt_0104.AutoSize = True
        Me.Opt_0104.Location = New System.Drawing.Point(12, 44)
        Me.Opt_0104.Name = "Opt_0104"
        Me.Opt_0104.TabIndex = 1
        Me.Opt_0104.Text = "壁式"
        '
        'Opt_0105
        '
        Me.Opt_0105.AutoSize = True
        Me.Opt_0105.Location = New System.Drawing.Point(12, 68)
        Me.Opt_0105.Name = "Opt_0105"
        Me.Opt_0105.TabIndex = 2
        Me.Opt_0105.Text = "杭式"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "改良率 ap (%)"
        '
        'Txt_0101
        '
        Me.Txt_0101.Location = New System.Drawing.Point(140, 92)
        Me.Txt_0101.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0101.Name = "Txt_0101"
        Me.Txt_0101.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "断面有効率"
        '
        'Txt_0103
        '
        Me.Txt_0103.Location = New System.Drawing.Point(140, 117)
        Me.Txt_0103.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0103.Name = "Txt_0103"
        Me.Txt_0103.TabIndex = 6
        '
        'Pic_0101
        '
        Me.Pic_0101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic_0101.Location = New System.Drawing.Point(10, 270)
        Me.Pic_0101.Size = New System.Drawing.Size(230, 150)
        Me.Pic_0101.TabStop = False
        Me.Pic_0101.Name = "Pic_0101"
        Me.Pic_0101.TabIndex = 4
        Me.Pic_0101.Visible = True
        '
        'Pic_0102
        '
        Me.Pic_0102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic_0102.Location = New System.Drawing.Point(10, 270)
        Me.Pic_0102.Size = New System.Drawing.Size(230, 150)
        Me.Pic_0102.TabStop = False
        Me.Pic_0102.Name = "Pic_0102"
        Me.Pic_0102.TabIndex = 5
        Me.Pic_0102.Visible = False
        '
        'Pic_0103
        '
        Me.Pic_0103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic_0103.Location = New System.Drawing.Point(10, 270)
        Me.Pic_0103.Size = New System.Drawing.Size(230, 150)
        Me.Pic_0103.TabStop = False
        Me.Pic_0103.Name = "Pic_0103"
        Me.Pic_0103.TabIndex = 6
        Me.Pic_0103.Visible = False
        '
        'Gpb_gm0026
        '
        Me.Gpb_gm0026.Controls.Add(Me.Opt_0106)
        Me.Gpb_gm0026.Controls.Add(Me.Opt_0107)
        Me.Gpb_gm0026.Location = New System.Drawing.Point(10, 430)
        Me.Gpb_gm0026.Size = New System.Drawing.Size(230, 70)
        Me.Gpb_gm0026.Name = "Gpb_gm0026"
        Me.Gpb_gm0026.TabIndex = 7
        Me.Gpb_gm0026.Text = "常水面"
        '
        'Opt_0106
        '
        Me.Opt_0106.AutoSize = True
        Me.Opt_0106.Location = New System.Drawing.Point(12, 20)
        Me.Opt_0106.Name = "Opt_0106"
        Me.Opt_0106.TabIndex = 0
        Me.Opt_0106.Text = "考慮する"
        '
        'Opt_0107
        '
        Me.Opt_0107.AutoSize = True
        Me.Opt_0107.Location = New System.Drawing.Point(12, 44)
        Me.Opt_0107.Name = "Opt_0107"
        Me.Opt_0107.TabIndex = 1
        Me.Opt_0107.Text = "考慮しない"
        '
        'Gpb_0102
        '
        Me.Gpb_0102.Controls.Add(Me.Label4)
        Me.Gpb_0102.Controls.Add(Me.Txt_0102)
        Me.Gpb_0102.Location = New System.Drawing.Point(250, 40)
        Me.Gpb_0102.Size = New System.Drawing.Size(330, 50)
        Me.Gpb_0102.Name = "Gpb_0102"
        Me.Gpb_0102.TabIndex = 8
        Me.Gpb_0102.Text = "改良体"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "設計基準強度 (kN/m²)"
        '
        'Txt_0102
        '
        Me.Txt_0102.Location = New System.Drawing.Point(240, 19)
        Me.Txt_0102.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0102.Name = "Txt_0102"
        Me.Txt_0102.TabIndex = 1
        '
        'Gpb_0101
        '
        Me.Gpb_0101.Controls.Add(Me.Label5)
        Me.Gpb_0101.Controls.Add(Me.Label6)
        Me.Gpb_0101.Controls.Add(Me.Label7)
        Me.Gpb_0101.Controls.Add(Me.Label8)
        Me.Gpb_0101.Controls.Add(Me.Label9)
        Me.Gpb_0101.Controls.Add(Me.Gpb_gm0027)
        Me.Gpb_0101.Controls.Add(Me.Gpb_gm0028)
        Me.Gpb_0101.Location = New System.Drawing.Point(250, 100)
        Me.Gpb_0101.Size = New System.Drawing.Size(330, 190)
        Me.Gpb_0101.Name = "Gpb_0101"
        Me.Gpb_0101.TabIndex = 9
        Me.Gpb_0101.Text = "所要安全率"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "滑動"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "転倒"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "支持力"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 120)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "端趾圧"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 145)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "抜け出し"
        '
        'Gpb_gm0027
        '
        Me.Gpb_gm0027.Controls.Add(Me.Txt_0105)
        Me.Gpb_gm0027.Controls.Add(Me.Txt_0107)
        Me.Gpb_gm0027.Controls.Add(Me.Txt_0109)
        Me.Gpb_gm0027.Controls.Add(Me.Txt_0111)
        Me.Gpb_gm0027.Controls.Add(Me.Txt_0113)
        Me.Gpb_gm0027.Location = New System.Drawing.Point(110, 15)
        Me.Gpb_gm0027.Size = New System.Drawing.Size(100, 165)
        Me.Gpb_gm0027.Name = "Gpb_gm0027"
        Me.Gpb_gm0027.TabIndex = 5
        Me.Gpb_gm0027.Text = "常時"
        '
        'Gpb_gm0028
        '
        Me.Gpb_gm0028.Controls.Add(Me.Txt_0106)
        Me.Gpb_gm0028.Controls.Add(Me.Txt_0108)
        Me.Gpb_gm0028.Controls.Add(Me.Txt_0110)
        Me.Gpb_gm0028.Controls.Add(Me.Txt_0112)
        Me.Gpb_gm0028.Controls.Add(Me.Txt_0114)
        Me.Gpb_gm0028.Location = New System.Drawing.Point(220, 15)
        Me.Gpb_gm0028.Size = New System.Drawing.Size(100, 165)
        Me.Gpb_gm0028.Name = "Gpb_gm0028"
        Me.Gpb_gm0028.TabIndex = 6
        Me.Gpb_gm0028.Text = "地震時"
        '
        'Txt_0105
        '
        Me.Txt_0105.Location = New System.Drawing.Point(12, 27)
        Me.Txt_0105.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0105.Name = "Txt_0105"
        Me.Txt_0105.TabIndex = 0
        '
        'Txt_0106
        '
        Me.Txt_0106.Location = New System.Drawing.Point(12, 27)
        Me.Txt_0106.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0106.Name = "Txt_0106"
        Me.Txt_0106.TabIndex = 0
        '
        'Txt_0107
        '
        Me.Txt_0107.Location = New System.Drawing.Point(12, 52)
        Me.Txt_0107.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0107.Name = "Txt_0107"
        Me.Txt_0107.TabIndex = 1
        '
        'Txt_0108
        '
        Me.Txt_0108.Location = New System.Drawing.Point(12, 52)
        Me.Txt_0108.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0108.Name = "Txt_0108"
        Me.Txt_0108.TabIndex = 1
        '
        'Txt_0109
        '
        Me.Txt_0109.Location = New System.Drawing.Point(12, 77)
        Me.Txt_0109.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0109.Name = "Txt_0109"
        Me.Txt_0109.TabIndex = 2
        '
        'Txt_0110
        '
        Me.Txt_0110.Location = New System.Drawing.Point(12, 77)
        Me.Txt_0110.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0110.Name = "Txt_0110"
        Me.Txt_0110.TabIndex = 2
        '
        'Txt_0111
        '
        Me.Txt_0111.Location = New System.Drawing.Point(12, 102)
        Me.Txt_0111.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0111.Name = "Txt_0111"
        Me.Txt_0111.TabIndex = 3
        '
        'Txt_0112
        '
        Me.Txt_0112.Location = New System.Drawing.Point(12, 102)
        Me.Txt_0112.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0112.Name = "Txt_0112"
        Me.Txt_0112.TabIndex = 3
        '
        'Txt_0113
        '
        Me.Txt_0113.Location = New System.Drawing.Point(12, 127)
        Me.Txt_0113.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0113.Name = "Txt_0113"
        Me.Txt_0113.TabIndex = 4
        '
        'Txt_0114
        '
        Me.Txt_0114.Location = New System.Drawing.Point(12, 127)
        Me.Txt_0114.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0114.Name = "Txt_0114"
        Me.Txt_0114.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(250, 323)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "海水の単位体積重量 (kN/m³)"
        '
        'Txt_0104
        '
        Me.Txt_0104.Location = New System.Drawing.Point(490, 320)
        Me.Txt_0104.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0104.Name = "Txt_0104"
        Me.Txt_0104.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(250, 348)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "基準面 (m)"
        '
        'Txt_0119
        '
        Me.Txt_0119.Location = New System.Drawing.Point(490, 345)
        Me.Txt_0119.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0119.Name = "Txt_0119"
        Me.Txt_0119.TabIndex = 13
        '
        'Chk_0102
        '
        Me.Chk_0102.AutoSize = True
        Me.Chk_0102.Location = New System.Drawing.Point(250, 375)
        Me.Chk_0102.Name = "Chk_0102"
        Me.Chk_0102.TabIndex = 14
        Me.Chk_0102.Text = "改良体の材料照査を行う"
        '
        'Chk_0101
        '
        Me.Chk_0101.AutoSize = True
        Me.Chk_0101.Location = New System.Drawing.Point(250, 400)
        Me.Chk_0101.Name = "Chk_0101"
        Me.Chk_0101.TabIndex = 15
        Me.Chk_0101.Text = "円弧すべり計算を行う"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(600, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "潮位と荷重ケース (計算するケースをチェック)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(600, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "潮位名称"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(700, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "潮位 (m)"
        '
        'Lbl_0301
        '
        Me.Lbl_0301.AutoSize = False
        Me.Lbl_0301.Location = New System.Drawing.Point(780, 30)
        Me.Lbl_0301.Size = New System.Drawing.Size(200, 36)
        Me.Lbl_0301.Name = "Lbl_0301"
        Me.Lbl_0301.TabIndex = 19
        Me.Lbl_0301.Text = "   常時      地震時 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 波山 波谷  港外 港内"
        '
        'Txt_0130
        '
        Me.Txt_0130.Location = New System.Drawing.Point(600, 78)
        Me.Txt_0130.Size = New System.Drawing.Size(90, 19)
        Me.Txt_0130.Name = "Txt_0130"
        Me.Txt_0130.TabIndex = 20
        '
        'Txt_0115
        '
        Me.Txt_0115.Location = New System.Drawing.Point(700, 78)
        Me.Txt_0115.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0115.Name = "Txt_0115"
        Me.Txt_0115.TabIndex = 21
        '
        'Chk_0103
        '
        Me.Chk_0103.Location = New System.Drawing.Point(787, 79)
        Me.Chk_0103.Size = New System.Drawing.Size(18, 18)
        Me.Chk_0103.Name = "Chk_0103"
        Me.Chk_0103.TabIndex = 22
        '
        'Chk_0104
        '
        Me.Chk_0104.Location = New System.Drawing.Point(814, 79)
        Me.Chk_0104.Size = New System.Drawing.Size(18, 18)
        Me.Chk_0104.Name = "Chk_0104"
        Me.Chk_0104.TabIndex = 23
        '
        'Chk_0105
        '
        Me.Chk_0105.Location = New System.Drawing.Point(844, 79)
        Me.Chk_0105.Size = New System.Drawing.Size(18, 18)
        Me.Chk_0105.Name = "Chk_0105"
        Me.Chk_0105.TabIndex = 24
        '
        'Chk_0106
        '
        Me.Chk_0106.Location = New System.Drawing.Point(872, 79)
        Me.Chk_0106.Size = New System.Drawing.Size(18, 18)
        Me.Chk_0106.Name = "Chk_0106"
        Me.Chk_0106.TabIndex = 25
        '
        'Txt_0131
        '
        Me.Txt_0131.Location = New System.Drawing.Point(600, 106)
        Me.Txt_0131.Size = New System.Drawing.Size(90, 19)
        Me.Txt_0131.Name = "Txt_0131"
        Me.Txt_0131.TabIndex = 26
        '
        'Txt_0116
        '
        Me.Txt_0116.Location = New System.Drawing.Point(700, 106)
        Me.Txt_0116.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0116.Name = "Txt_0116"
        Me.Txt_0116.TabIndex = 27
        '
        'Chk_0107
        '
        Me.Chk_0107.Location = New System.Drawing.Point(787, 107)
        Me.Chk_0107.Size = New System.Drawing.Size(18, 18)
        Me.Chk_0107.Name = "Chk_0107"
        Me.Chk_0107.TabIndex = 28
        '
        'Chk_0108
        '
        Me.Chk_0108.Location = New System.Drawing.Point(814, 107)
        Me.Chk_0108.Size = New System.Drawing.Size(18, 18)
        Me.Chk_0108.Name = "Chk_0108"
        Me.Chk_0108.TabIndex = 29
        '
        'Chk_0109
        '
        Me.Chk_0109.Location = New System.Drawing.Point(844, 107)
        Me.Chk_0109.Size = New System.Drawing.Size(18, 18)
        Me.Chk_0109.Name = "Chk_0109"
        Me.Chk_0109.TabIndex = 30
        '
        'Chk_0110
        '
        Me.Chk_0110.Location = New System.Drawing.Point(872, 107)
        Me.Chk_0110.Size = New System.Drawing.Size(18, 18)
        Me.Chk_0110.Name = "Chk_0110"
        Me.Chk_0110.TabIndex = 31
        '
        'Txt_0132
        '
        Me.Txt_0132.Location = New System.Drawing.Point(600, 134)
        Me.Txt_0132.Size = New System.Drawing.Size(90, 19)
        Me.Txt_0132.Name = "Txt_0132"
        Me.Txt_0132.TabIndex = 32
        '
        'Txt_0117
        '
        Me.Txt_0117.Location = New System.Drawing.Point(700, 134)
        Me.Txt_0117.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0117.Name = "Txt_0117"
        Me.Txt_0117.TabIndex = 33
        '
        'Chk_0111
        '
        Me.Chk_0111.Location = New System.Drawing.Point(787, 135)
        Me.Chk_0111.Size = New System.Drawing.Size(18, 18)
        Me.Chk_0111.Name = "Chk_0111"
        Me.Chk_0111.TabIndex = 34
        '
        'Chk_0112
        '
        Me.Chk_0112.Location = New System.Drawing.Point(814, 135)
        Me.Chk_0112.Size = New System.Drawing.Size(18, 18)
        Me.Chk_0112.Name = "Chk_0112"
        Me.Chk_0112.TabIndex = 35
        '
        'Chk_0113
        '
        Me.Chk_0113.Location = New System.Drawing.Point(844, 135)
        Me.Chk_0113.Size = New System.Drawing.Size(18, 18)
        Me.Chk_0113.Name = "Chk_0113"
        Me.Chk_0113.TabIndex = 36
        '
        'Chk_0114
        '
        Me.Chk_0114.Location = New System.Drawing.Point(872, 135)
        Me.Chk_0114.Size = New System.Drawing.Size(18, 18)
        Me.Chk_0114.Name = "Chk_0114"
        Me.Chk_0114.TabIndex = 37
        '
        'Txt_0133
        '
        Me.Txt_0133.Location = New System.Drawing.Point(600, 162)
        Me.Txt_0133.Size = New System.Drawing.Size(90, 19)
        Me.Txt_0133.Name = "Txt_0133"
        Me.Txt_0133.TabIndex = 38
        '
        'Txt_0118
        '
        Me.Txt_0118.Location = New System.Drawing.Point(700, 162)
        Me.Txt_0118.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0118.Name = "Txt_0118"
        Me.Txt_0118.TabIndex = 39
        '
        'Chk_0115
        '
        Me.Chk_0115.Location = New System.Drawing.Point(787, 163)
        Me.Chk_0115.Size = New System.Drawing.Size(18, 18)
        Me.Chk_0115.Name = "Chk_0115"
        Me.Chk_0115.TabIndex = 40
        '
        'Chk_0116
        '
        Me.Chk_0116.Location = New System.Drawing.Point(814, 163)
        Me.Chk_0116.Size = New System.Drawing.Size(18, 18)
        Me.Chk_0116.Name = "Chk_0116"
        Me.Chk_0116.TabIndex = 41
        '
        'Chk_0117
        '
        Me.Chk_0117.Location = New System.Drawing.Point(844, 163)
        Me.Chk_0117.Size = New System.Drawing.Size(18, 18)
        Me.Chk_0117.Name = "Chk_0117"
        Me.Chk_0117.TabIndex = 42
        '
        'Chk_0118
        '
        Me.Chk_0118.Location = New System.Drawing.Point(872, 163)
        Me.Chk_0118.Size = New System.Drawing.Size(18, 18)
        Me.Chk_0118.Name = "Chk_0118"
        Me.Chk_0118.TabIndex = 43
        '
        'Tab_P001
        '
        Me.Tab_P001.Controls.Add(Me.Chk_0201)
        Me.Tab_P001.Controls.Add(Me.Gpb_0201)
        Me.Tab_P001.Controls.Add(Me.Gpb_0206)
        Me.Tab_P001.Controls.Add(Me.Gpb_0202)
        Me.Tab_P001.Controls.Add(Me.Gpb_0207)
        Me.Tab_P001.Controls.Add(Me.Pic_0201)
        Me.Tab_P001.Controls.Add(Me.Pic_0202)
        Me.Tab_P001.Location = New System.Drawing.Point(4, 22)
        Me.Tab_P001.Size = New System.Drawing.Size(992, 586)
        Me.Tab_P001.UseVisualStyleBackColor = True
        Me.Tab_P001.Name = "Tab_P001"
        Me.Tab_P001.TabIndex = 1
        Me.Tab_P001.Text = "仮設鋼矢板"
        '
        'Chk_0201
        '
        Me.Chk_0201.AutoSize = True
        Me.Chk_0201.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_0201.Checked = True
        Me.Chk_0201.Location = New System.Drawing.Point(10, 10)
        Me.Chk_0201.Name = "Chk_0201"
        Me.Chk_0201.TabIndex = 0
        Me.Chk_0201.Text = "鋼管仮設鋼矢板を検討する"
        '
        'Gpb_0201
        '
        Me.Gpb_0201.Controls.Add(Me.Label15)
        Me.Gpb_0201.Controls.Add(Me.Txt_0202)
        Me.Gpb_0201.Controls.Add(Me.Label16)
        Me.Gpb_0201.Controls.Add(Me.Txt_0203)
        Me.Gpb_0201.Controls.Add(Me.Label17)
        Me.Gpb_0201.Controls.Add(Me.Txt_0204)
        Me.Gpb_0201.Location = New System.Drawing.Point(10, 40)
        Me.Gpb_0201.Size = New System.Drawing.Size(300, 110)
        Me.Gpb_0201.Name = "Gpb_0201"
        Me.Gpb_0201.TabIndex = 1
        Me.Gpb_0201.Text = "設計断面力"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "設計"
        '
        'Txt_0202
        '
        Me.Txt_0202.Location = New System.Drawing.Point(150, 22)
        Me.Txt_0202.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0202.Name = "Txt_0202"
        Me.Txt_0202.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 50)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "完成"
        '
        'Txt_0203
        '
        Me.Txt_0203.Location = New System.Drawing.Point(150, 47)
        Me.Txt_0203.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0203.Name = "Txt_0203"
        Me.Txt_0203.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 75)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "完成 (CDM)"
        '
        'Txt_0204
        '
        Me.Txt_0204.Location = New System.Drawing.Point(150, 72)
        Me.Txt_0204.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0204.Name = "Txt_0204"
        Me.Txt_0204.TabIndex = 5
        '
        'Gpb_0206
        '
        Me.Gpb_0206.Controls.Add(Me.Opt_0201)
        Me.Gpb_0206.Controls.Add(Me.Opt_0202)
        Me.Gpb_0206.Controls.Add(Me.Opt_0203)
        Me.Gpb_0206.Controls.Add(Me.Opt_0204)
        Me.Gpb_0206.Controls.Add(Me.Label18)
        Me.Gpb_0206.Controls.Add(Me.Txt_0205)
        Me.Gpb_0206.Location = New System.Drawing.Point(10, 160)
        Me.Gpb_0206.Size = New System.Drawing.Size(300, 160)
        Me.Gpb_0206.Name = "Gpb_0206"
        Me.Gpb_0206.TabIndex = 2
        Me.Gpb_0206.Text = "施工法"
        '
        'Opt_0201
        '
        Me.Opt_0201.AutoSize = True
        Me.Opt_0201.Location = New System.Drawing.Point(12, 20)
        Me.Opt_0201.Name = "Opt_0201"
        Me.Opt_0201.TabIndex = 0
        Me.Opt_0201.Text = "相対水位を考慮"
        '
        'Opt_0202
        '
        Me.Opt_0202.AutoSize = True
        Me.Opt_0202.Location = New System.Drawing.Point(12, 44)
        Me.Opt_0202.Name = "Opt_0202"
        Me.Opt_0202.TabIndex = 1
        Me.Opt_0202.Text = "気中施工"
        '
        'Opt_0203
        '
        Me.Opt_0203.AutoSize = True
        Me.Opt_0203.Location = New System.Drawing.Point(12, 68)
        Me.Opt_0203.Name = "Opt_0203"
        Me.Opt_0203.TabIndex = 2
        Me.Opt_0203.Text = "水中施工"
        '
        'Opt_0204
        '
        Me.Opt_0204.AutoSize = True
        Me.Opt_0204.Location = New System.Drawing.Point(12, 92)
        Me.Opt_0204.Name = "Opt_0204"
        Me.Opt_0204.TabIndex = 3
        Me.Opt_0204.Text = "泥土中施工"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(30, 125)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "相対水位 (m)"
        '
        'Txt_0205
        '
        Me.Txt_0205.Location = New System.Drawing.Point(150, 122)
        Me.Txt_0205.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0205.Name = "Txt_0205"
        Me.Txt_0205.TabIndex = 5
        '
        'Gpb_0202
        '
        Me.Gpb_0202.Controls.Add(Me.Gpb_0203)
        Me.Gpb_0202.Controls.Add(Me.Gpb_0204)
        Me.Gpb_0202.Controls.Add(Me.Chk_0202)
        Me.Gpb_0202.Controls.Add(Me.Chk_0203)
        Me.Gpb_0202.Location = New System.Drawing.Point(320, 40)
        Me.Gpb_0202.Size = New System.Drawing.Size(330, 280)
        Me.Gpb_0202.Name = "Gpb_0202"
        Me.Gpb_0202.TabIndex = 3
        Me.Gpb_0202.Text = "照査"
        '
        'Gpb_0203
        '
        Me.Gpb_0203.Controls.Add(Me.Opt_0207)
        Me.Gpb_0203.Controls.Add(Me.Opt_0208)
        Me.Gpb_0203.Location = New System.Drawing.Point(10, 20)
        Me.Gpb_0203.Size = New System.Drawing.Size(310, 70)
        Me.Gpb_0203.Name = "Gpb_0203"
        Me.Gpb_0203.TabIndex = 0
        Me.Gpb_0203.Text = "照査方法"
        '
        'Opt_0207
        '
        Me.Opt_0207.AutoSize = True
        Me.Opt_0207.Location = New System.Drawing.Point(12, 20)
        Me.Opt_0207.Name = "Opt_0207"
        Me.Opt_0207.TabIndex = 0
        Me.Opt_0207.Text = "基本"
        '
        'Opt_0208
        '
        Me.Opt_0208.AutoSize = True
        Me.Opt_0208.Location = New System.Drawing.Point(12, 44)
        Me.Opt_0208.Name = "Opt_0208"
        Me.Opt_0208.TabIndex = 1
        Me.Opt_0208.Text = "割り増し"
        '
        'Gpb_0204
        '
        Me.Gpb_0204.Controls.Add(Me.Opt_0210)
        Me.Gpb_0204.Controls.Add(Me.Opt_0209)
        Me.Gpb_0204.Controls.Add(Me.Opt_0211)
        Me.Gpb_0204.Controls.Add(Me.Opt_0212)
        Me.Gpb_0204.Location = New System.Drawing.Point(10, 95)
        Me.Gpb_0204.Size = New System.Drawing.Size(310, 120)
        Me.Gpb_0204.Name = "Gpb_0204"
        Me.Gpb_0204.TabIndex = 1
        Me.Gpb_0204.Text = "規定"
        '
        'Opt_0210
        '
        Me.Opt_0210.AutoSize = True
        Me.Opt_0210.Location = New System.Drawing.Point(12, 20)
        Me.Opt_0210.Name = "Opt_0210"
        Me.Opt_0210.TabIndex = 0
        Me.Opt_0210.Text = "規定 0"
        '
        'Opt_0209
        '
        Me.Opt_0209.AutoSize = True
        Me.Opt_0209.Location = New System.Drawing.Point(12, 44)
        Me.Opt_0209.Name = "Opt_0209"
        Me.Opt_0209.TabIndex = 1
        Me.Opt_0209.Text = "規定 1"
        '
        'Opt_0211
        '
        Me.Opt_0211.AutoSize = True
        Me.Opt_0211.Location = New System.Drawing.Point(12, 68)
        Me.Opt_0211.Name = "Opt_0211"
        Me.Opt_0211.TabIndex = 2
        Me.Opt_0211.Text = "規定 2"
        '
        'Opt_0212
        '
        Me.Opt_0212.AutoSize = True
        Me.Opt_0212.Location = New System.Drawing.Point(12, 92)
        Me.Opt_0212.Name = "Opt_0212"
        Me.Opt_0212.TabIndex = 3
        Me.Opt_0212.Text = "規定 3"
        '
        'Chk_0202
        '
        Me.Chk_0202.AutoSize = True
        Me.Chk_0202.Location = New System.Drawing.Point(20, 225)
        Me.Chk_0202.Name = "Chk_0202"
        Me.Chk_0202.TabIndex = 2
        Me.Chk_0202.Text = "鋼管"
        '
        'Chk_0203
        '
        Me.Chk_0203.AutoSize = True
        Me.Chk_0203.Location = New System.Drawing.Point(20, 250)
        Me.Chk_0203.Name = "Chk_0203"
        Me.Chk_0203.TabIndex = 3
        Me.Chk_0203.Text = "鋼矢板"
        '
        'Gpb_0207
        '
        Me.Gpb_0207.Controls.Add(Me.Chk_0204)
        Me.Gpb_0207.Controls.Add(Me.Chk_0205)
        Me.Gpb_0207.Controls.Add(Me.Lbl_0201)
        Me.Gpb_0207.Controls.Add(Me.Txt_0201)
        Me.Gpb_0207.Location = New System.Drawing.Point(660, 40)
        Me.Gpb_0207.Size = New System.Drawing.Size(300, 110)
        Me.Gpb_0207.Name = "Gpb_0207"
        Me.Gpb_0207.TabIndex = 4
        Me.Gpb_0207.Text = "計算"
        '
        'Chk_0204
        '
        Me.Chk_0204.AutoSize = True
        Me.Chk_0204.Location = New System.Drawing.Point(12, 22)
        Me.Chk_0204.Name = "Chk_0204"
        Me.Chk_0204.TabIndex = 0
        Me.Chk_0204.Text = "節点1を計算する"
        '
        'Chk_0205
        '
        Me.Chk_0205.AutoSize = True
        Me.Chk_0205.Location = New System.Drawing.Point(12, 47)
        Me.Chk_0205.Name = "Chk_0205"
        Me.Chk_0205.TabIndex = 1
        Me.Chk_0205.Text = "節点2を計算する"
        '
        'Lbl_0201
        '
        Me.Lbl_0201.AutoSize = True
        Me.Lbl_0201.Location = New System.Drawing.Point(12, 78)
        Me.Lbl_0201.Name = "Lbl_0201"
        Me.Lbl_0201.TabIndex = 2
        Me.Lbl_0201.Text = "仮設条件"
        '
        'Txt_0201
        '
        Me.Txt_0201.Location = New System.Drawing.Point(150, 75)
        Me.Txt_0201.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0201.Name = "Txt_0201"
        Me.Txt_0201.TabIndex = 3
        '
        'Pic_0201
        '
        Me.Pic_0201.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic_0201.Location = New System.Drawing.Point(660, 160)
        Me.Pic_0201.Size = New System.Drawing.Size(300, 200)
        Me.Pic_0201.TabStop = False
        Me.Pic_0201.Name = "Pic_0201"
        Me.Pic_0201.TabIndex = 5
        '
        'Pic_0202
        '
        Me.Pic_0202.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic_0202.Location = New System.Drawing.Point(660, 160)
        Me.Pic_0202.Size = New System.Drawing.Size(300, 200)
        Me.Pic_0202.TabStop = False
        Me.Pic_0202.Name = "Pic_0202"
        Me.Pic_0202.TabIndex = 6
        Me.Pic_0202.Visible = False
        '
        'Tab_P002
        '
        Me.Tab_P002.Controls.Add(Me.Label19)
        Me.Tab_P002.Controls.Add(Me.Label20)
        Me.Tab_P002.Controls.Add(Me.Label21)
        Me.Tab_P002.Controls.Add(Me.Label22)
        Me.Tab_P002.Controls.Add(Me.Label23)
        Me.Tab_P002.Controls.Add(Me.Label24)
        Me.Tab_P002.Controls.Add(Me.Label25)
        Me.Tab_P002.Controls.Add(Me.Txt_0301)
        Me.Tab_P002.Controls.Add(Me.Txt_0302)
        Me.Tab_P002.Controls.Add(Me.Txt_0303)
        Me.Tab_P002.Controls.Add(Me.Txt_0304)
        Me.Tab_P002.Controls.Add(Me.Txt_0305)
        Me.Tab_P002.Controls.Add(Me.Txt_0306)
        Me.Tab_P002.Controls.Add(Me.Txt_0307)
        Me.Tab_P002.Controls.Add(Me.Txt_0308)
        Me.Tab_P002.Controls.Add(Me.Txt_0309)
        Me.Tab_P002.Controls.Add(Me.Txt_0310)
        Me.Tab_P002.Controls.Add(Me.Txt_0311)
        Me.Tab_P002.Controls.Add(Me.Txt_0312)
        Me.Tab_P002.Controls.Add(Me.Txt_0313)
        Me.Tab_P002.Controls.Add(Me.Txt_0314)
        Me.Tab_P002.Controls.Add(Me.Txt_0315)
        Me.Tab_P002.Controls.Add(Me.Label26)
        Me.Tab_P002.Controls.Add(Me.Txt_0316)
        Me.Tab_P002.Controls.Add(Me.Txt_0317)
        Me.Tab_P002.Controls.Add(Me.Txt_0318)
        Me.Tab_P002.Controls.Add(Me.Txt_0319)
        Me.Tab_P002.Controls.Add(Me.Txt_0320)
        Me.Tab_P002.Controls.Add(Me.Txt_0321)
        Me.Tab_P002.Controls.Add(Me.Txt_0322)
        Me.Tab_P002.Controls.Add(Me.Txt_0323)
        Me.Tab_P002.Controls.Add(Me.Txt_0324)
        Me.Tab_P002.Controls.Add(Me.Txt_0325)
        Me.Tab_P002.Controls.Add(Me.Txt_0326)
        Me.Tab_P002.Controls.Add(Me.Txt_0327)
        Me.Tab_P002.Controls.Add(Me.Txt_0328)
        Me.Tab_P002.Controls.Add(Me.Txt_0329)
        Me.Tab_P002.Controls.Add(Me.Txt_0330)
        Me.Tab_P002.Controls.Add(Me.Opt_0305)
        Me.Tab_P002.Controls.Add(Me.Opt_0306)
        Me.Tab_P002.Controls.Add(Me.GroupBox8)
        Me.Tab_P002.Controls.Add(Me.GroupBox9)
        Me.Tab_P002.Controls.Add(Me.GroupBox5)
        Me.Tab_P002.Controls.Add(Me.GroupBox6)
        Me.Tab_P002.Controls.Add(Me.Tab_0101)
        Me.Tab_P002.Location = New System.Drawing.Point(4, 22)
        Me.Tab_P002.Size = New System.Drawing.Size(992, 586)
        Me.Tab_P002.UseVisualStyleBackColor = True
        Me.Tab_P002.Name = "Tab_P002"
        Me.Tab_P002.TabIndex = 2
        Me.Tab_P002.Text = "外力"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 8)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "合成外力"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(80, 30)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "名称"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(200, 30)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "法線延長 (m)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(290, 30)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "距離 (m)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(380, 30)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "X (m)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(470, 30)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 5
        Me.Label24.Text = "Z (m)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(10, 53)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 6
        Me.Label25.Text = "外郭"
        '
        'Txt_0301
        '
        Me.Txt_0301.Location = New System.Drawing.Point(80, 50)
        Me.Txt_0301.Size = New System.Drawing.Size(110, 19)
        Me.Txt_0301.Name = "Txt_0301"
        Me.Txt_0301.TabIndex = 7
        '
        'Txt_0302
        '
        Me.Txt_0302.Location = New System.Drawing.Point(200, 50)
        Me.Txt_0302.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0302.Name = "Txt_0302"
        Me.Txt_0302.TabIndex = 8
        '
        'Txt_0303
        '
        Me.Txt_0303.Location = New System.Drawing.Point(290, 50)
        Me.Txt_0303.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0303.Name = "Txt_0303"
        Me.Txt_0303.TabIndex = 9
        '
        'Txt_0304
        '
        Me.Txt_0304.Location = New System.Drawing.Point(380, 50)
        Me.Txt_0304.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0304.Name = "Txt_0304"
        Me.Txt_0304.TabIndex = 10
        '
        'Txt_0305
        '
        Me.Txt_0305.Location = New System.Drawing.Point(470, 50)
        Me.Txt_0305.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0305.Name = "Txt_0305"
        Me.Txt_0305.TabIndex = 11
        '
        'Txt_0306
        '
        Me.Txt_0306.Location = New System.Drawing.Point(80, 74)
        Me.Txt_0306.Size = New System.Drawing.Size(110, 19)
        Me.Txt_0306.Name = "Txt_0306"
        Me.Txt_0306.TabIndex = 12
        '
        'Txt_0307
        '
        Me.Txt_0307.Location = New System.Drawing.Point(200, 74)
        Me.Txt_0307.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0307.Name = "Txt_0307"
        Me.Txt_0307.TabIndex = 13
        '
        'Txt_0308
        '
        Me.Txt_0308.Location = New System.Drawing.Point(290, 74)
        Me.Txt_0308.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0308.Name = "Txt_0308"
        Me.Txt_0308.TabIndex = 14
        '
        'Txt_0309
        '
        Me.Txt_0309.Location = New System.Drawing.Point(380, 74)
        Me.Txt_0309.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0309.Name = "Txt_0309"
        Me.Txt_0309.TabIndex = 15
        '
        'Txt_0310
        '
        Me.Txt_0310.Location = New System.Drawing.Point(470, 74)
        Me.Txt_0310.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0310.Name = "Txt_0310"
        Me.Txt_0310.TabIndex = 16
        '
        'Txt_0311
        '
        Me.Txt_0311.Location = New System.Drawing.Point(80, 98)
        Me.Txt_0311.Size = New System.Drawing.Size(110, 19)
        Me.Txt_0311.Name = "Txt_0311"
        Me.Txt_0311.TabIndex = 17
        '
        'Txt_0312
        '
        Me.Txt_0312.Location = New System.Drawing.Point(200, 98)
        Me.Txt_0312.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0312.Name = "Txt_0312"
        Me.Txt_0312.TabIndex = 18
        '
        'Txt_0313
        '
        Me.Txt_0313.Location = New System.Drawing.Point(290, 98)
        Me.Txt_0313.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0313.Name = "Txt_0313"
        Me.Txt_0313.TabIndex = 19
        '
        'Txt_0314
        '
        Me.Txt_0314.Location = New System.Drawing.Point(380, 98)
        Me.Txt_0314.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0314.Name = "Txt_0314"
        Me.Txt_0314.TabIndex = 20
        '
        'Txt_0315
        '
        Me.Txt_0315.Location = New System.Drawing.Point(470, 98)
        Me.Txt_0315.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0315.Name = "Txt_0315"
        Me.Txt_0315.TabIndex = 21
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(10, 133)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 22
        Me.Label26.Text = "内郭"
        '
        'Txt_0316
        '
        Me.Txt_0316.Location = New System.Drawing.Point(80, 130)
        Me.Txt_0316.Size = New System.Drawing.Size(110, 19)
        Me.Txt_0316.Name = "Txt_0316"
        Me.Txt_0316.TabIndex = 23
        '
        'Txt_0317
        '
        Me.Txt_0317.Location = New System.Drawing.Point(200, 130)
        Me.Txt_0317.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0317.Name = "Txt_0317"
        Me.Txt_0317.TabIndex = 24
        '
        'Txt_0318
        '
        Me.Txt_0318.Location = New System.Drawing.Point(290, 130)
        Me.Txt_0318.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0318.Name = "Txt_0318"
        Me.Txt_0318.TabIndex = 25
        '
        'Txt_0319
        '
        Me.Txt_0319.Location = New System.Drawing.Point(380, 130)
        Me.Txt_0319.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0319.Name = "Txt_0319"
        Me.Txt_0319.TabIndex = 26
        '
        'Txt_0320
        '
        Me.Txt_0320.Location = New System.Drawing.Point(470, 130)
        Me.Txt_0320.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0320.Name = "Txt_0320"
        Me.Txt_0320.TabIndex = 27
        '
        'Txt_0321
        '
        Me.Txt_0321.Location = New System.Drawing.Point(80, 154)
        Me.Txt_0321.Size = New System.Drawing.Size(110, 19)
        Me.Txt_0321.Name = "Txt_0321"
        Me.Txt_0321.TabIndex = 28
        '
        'Txt_0322
        '
        Me.Txt_0322.Location = New System.Drawing.Point(200, 154)
        Me.Txt_0322.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0322.Name = "Txt_0322"
        Me.Txt_0322.TabIndex = 29
        '
        'Txt_0323
        '
        Me.Txt_0323.Location = New System.Drawing.Point(290, 154)
        Me.Txt_0323.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0323.Name = "Txt_0323"
        Me.Txt_0323.TabIndex = 30
        '
        'Txt_0324
        '
        Me.Txt_0324.Location = New System.Drawing.Point(380, 154)
        Me.Txt_0324.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0324.Name = "Txt_0324"
        Me.Txt_0324.TabIndex = 31
        '
        'Txt_0325
        '
        Me.Txt_0325.Location = New System.Drawing.Point(470, 154)
        Me.Txt_0325.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0325.Name = "Txt_0325"
        Me.Txt_0325.TabIndex = 32
        '
        'Txt_0326
        '
        Me.Txt_0326.Location = New System.Drawing.Point(80, 178)
        Me.Txt_0326.Size = New System.Drawing.Size(110, 19)
        Me.Txt_0326.Name = "Txt_0326"
        Me.Txt_0326.TabIndex = 33
        '
        'Txt_0327
        '
        Me.Txt_0327.Location = New System.Drawing.Point(200, 178)
        Me.Txt_0327.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0327.Name = "Txt_0327"
        Me.Txt_0327.TabIndex = 34
        '
        'Txt_0328
        '
        Me.Txt_0328.Location = New System.Drawing.Point(290, 178)
        Me.Txt_0328.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0328.Name = "Txt_0328"
        Me.Txt_0328.TabIndex = 35
        '
        'Txt_0329
        '
        Me.Txt_0329.Location = New System.Drawing.Point(380, 178)
        Me.Txt_0329.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0329.Name = "Txt_0329"
        Me.Txt_0329.TabIndex = 36
        '
        'Txt_0330
        '
        Me.Txt_0330.Location = New System.Drawing.Point(470, 178)
        Me.Txt_0330.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0330.Name = "Txt_0330"
        Me.Txt_0330.TabIndex = 37
        '
        'Opt_0305
        '
        Me.Opt_0305.AutoSize = True
        Me.Opt_0305.Checked = True
        Me.Opt_0305.Location = New System.Drawing.Point(600, 30)
        Me.Opt_0305.Name = "Opt_0305"
        Me.Opt_0305.TabIndex = 38
        Me.Opt_0305.Text = "波圧"
        '
        'Opt_0306
        '
        Me.Opt_0306.AutoSize = True
        Me.Opt_0306.Location = New System.Drawing.Point(600, 55)
        Me.Opt_0306.Name = "Opt_0306"
        Me.Opt_0306.TabIndex = 39
        Me.Opt_0306.Text = "動水圧"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Opt_0301)
        Me.GroupBox8.Controls.Add(Me.Opt_0302)
        Me.GroupBox8.Location = New System.Drawing.Point(700, 10)
        Me.GroupBox8.Size = New System.Drawing.Size(130, 70)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabIndex = 40
        Me.GroupBox8.Text = "波圧の算定"
        '
        'Opt_0301
        '
        Me.Opt_0301.AutoSize = True
        Me.Opt_0301.Location = New System.Drawing.Point(12, 20)
        Me.Opt_0301.Name = "Opt_0301"
        Me.Opt_0301.TabIndex = 0
        Me.Opt_0301.Text = "計算"
        '
        'Opt_0302
        '
        Me.Opt_0302.AutoSize = True
        Me.Opt_0302.Checked = True
        Me.Opt_0302.Location = New System.Drawing.Point(12, 44)
        Me.Opt_0302.Name = "Opt_0302"
        Me.Opt_0302.TabIndex = 1
        Me.Opt_0302.Text = "直接入力"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Opt_0303)
        Me.GroupBox9.Controls.Add(Me.Opt_0304)
        Me.GroupBox9.Location = New System.Drawing.Point(840, 10)
        Me.GroupBox9.Size = New System.Drawing.Size(130, 70)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.TabIndex = 41
        Me.GroupBox9.Text = "作用位置"
        '
        'Opt_0303
        '
        Me.Opt_0303.AutoSize = True
        Me.Opt_0303.Location = New System.Drawing.Point(12, 20)
        Me.Opt_0303.Name = "Opt_0303"
        Me.Opt_0303.TabIndex = 0
        Me.Opt_0303.Text = "計算"
        '
        'Opt_0304
        '
        Me.Opt_0304.AutoSize = True
        Me.Opt_0304.Checked = True
        Me.Opt_0304.Location = New System.Drawing.Point(12, 44)
        Me.Opt_0304.Name = "Opt_0304"
        Me.Opt_0304.TabIndex = 1
        Me.Opt_0304.Text = "直接入力"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Lbl_0302)
        Me.GroupBox5.Controls.Add(Me.Lbl_0303)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Txt_0331)
        Me.GroupBox5.Controls.Add(Me.Txt_0336)
        Me.GroupBox5.Controls.Add(Me.Txt_0334)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.Txt_0335)
        Me.GroupBox5.Controls.Add(Me.Txt_0340)
        Me.GroupBox5.Controls.Add(Me.Txt_0338)
        Me.GroupBox5.Controls.Add(Me.Lbl_0307)
        Me.GroupBox5.Controls.Add(Me.Txt_0339)
        Me.GroupBox5.Controls.Add(Me.Txt_0333)
        Me.GroupBox5.Controls.Add(Me.Txt_0341)
        Me.GroupBox5.Controls.Add(Me.Lbl_0308)
        Me.GroupBox5.Controls.Add(Me.Txt_0332)
        Me.GroupBox5.Controls.Add(Me.Txt_0337)
        Me.GroupBox5.Controls.Add(Me.Txt_0342)
        Me.GroupBox5.Controls.Add(Me.Lbl_0306)
        Me.GroupBox5.Controls.Add(Me.Txt_0349)
        Me.GroupBox5.Controls.Add(Me.Lbl_0309)
        Me.GroupBox5.Controls.Add(Me.Txt_0350)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 240)
        Me.GroupBox5.Size = New System.Drawing.Size(560, 200)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabIndex = 42
        Me.GroupBox5.Text = "波圧"
        '
        'Lbl_0302
        '
        Me.Lbl_0302.AutoSize = True
        Me.Lbl_0302.Location = New System.Drawing.Point(150, 18)
        Me.Lbl_0302.Name = "Lbl_0302"
        Me.Lbl_0302.TabIndex = 0
        Me.Lbl_0302.Text = "波山"
        '
        'Lbl_0303
        '
        Me.Lbl_0303.AutoSize = True
        Me.Lbl_0303.Location = New System.Drawing.Point(240, 18)
        Me.Lbl_0303.Name = "Lbl_0303"
        Me.Lbl_0303.TabIndex = 1
        Me.Lbl_0303.Text = "波谷"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(330, 18)
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "補助"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(10, 43)
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 3
        Me.Label28.Text = "波圧強度 p (kN/m²)"
        '
        'Txt_0331
        '
        Me.Txt_0331.Location = New System.Drawing.Point(150, 40)
        Me.Txt_0331.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0331.Name = "Txt_0331"
        Me.Txt_0331.TabIndex = 4
        '
        'Txt_0336
        '
        Me.Txt_0336.Location = New System.Drawing.Point(240, 40)
        Me.Txt_0336.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0336.Name = "Txt_0336"
        Me.Txt_0336.TabIndex = 5
        '
        'Txt_0334
        '
        Me.Txt_0334.Location = New System.Drawing.Point(330, 40)
        Me.Txt_0334.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0334.Name = "Txt_0334"
        Me.Txt_0334.TabIndex = 6
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(10, 68)
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 7
        Me.Label29.Text = "作用高さ (m)"
        '
        'Txt_0335
        '
        Me.Txt_0335.Location = New System.Drawing.Point(150, 65)
        Me.Txt_0335.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0335.Name = "Txt_0335"
        Me.Txt_0335.TabIndex = 8
        '
        'Txt_0340
        '
        Me.Txt_0340.Location = New System.Drawing.Point(240, 65)
        Me.Txt_0340.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0340.Name = "Txt_0340"
        Me.Txt_0340.TabIndex = 9
        '
        'Txt_0338
        '
        Me.Txt_0338.Location = New System.Drawing.Point(330, 65)
        Me.Txt_0338.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0338.Name = "Txt_0338"
        Me.Txt_0338.TabIndex = 10
        '
        'Lbl_0307
        '
        Me.Lbl_0307.AutoSize = True
        Me.Lbl_0307.Location = New System.Drawing.Point(10, 93)
        Me.Lbl_0307.Name = "Lbl_0307"
        Me.Lbl_0307.TabIndex = 11
        Me.Lbl_0307.Text = "波圧合力(kN/m)"
        '
        'Txt_0339
        '
        Me.Txt_0339.Location = New System.Drawing.Point(150, 90)
        Me.Txt_0339.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0339.Name = "Txt_0339"
        Me.Txt_0339.TabIndex = 12
        '
        'Txt_0333
        '
        Me.Txt_0333.Location = New System.Drawing.Point(240, 90)
        Me.Txt_0333.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0333.Name = "Txt_0333"
        Me.Txt_0333.TabIndex = 13
        '
        'Txt_0341
        '
        Me.Txt_0341.Location = New System.Drawing.Point(330, 90)
        Me.Txt_0341.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0341.Name = "Txt_0341"
        Me.Txt_0341.TabIndex = 14
        '
        'Lbl_0308
        '
        Me.Lbl_0308.AutoSize = True
        Me.Lbl_0308.Location = New System.Drawing.Point(10, 118)
        Me.Lbl_0308.Name = "Lbl_0308"
        Me.Lbl_0308.TabIndex = 15
        Me.Lbl_0308.Text = "作用位置 (m)"
        '
        'Txt_0332
        '
        Me.Txt_0332.Location = New System.Drawing.Point(150, 115)
        Me.Txt_0332.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0332.Name = "Txt_0332"
        Me.Txt_0332.TabIndex = 16
        '
        'Txt_0337
        '
        Me.Txt_0337.Location = New System.Drawing.Point(240, 115)
        Me.Txt_0337.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0337.Name = "Txt_0337"
        Me.Txt_0337.TabIndex = 17
        '
        'Txt_0342
        '
        Me.Txt_0342.Location = New System.Drawing.Point(330, 115)
        Me.Txt_0342.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0342.Name = "Txt_0342"
        Me.Txt_0342.TabIndex = 18
        '
        'Lbl_0306
        '
        Me.Lbl_0306.AutoSize = True
        Me.Lbl_0306.Location = New System.Drawing.Point(10, 143)
        Me.Lbl_0306.Name = "Lbl_0306"
        Me.Lbl_0306.TabIndex = 19
        Me.Lbl_0306.Text = "BP 波圧 (kN/m)"
        '
        'Txt_0349
        '
        Me.Txt_0349.Location = New System.Drawing.Point(150, 140)
        Me.Txt_0349.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0349.Name = "Txt_0349"
        Me.Txt_0349.TabIndex = 20
        '
        'Lbl_0309
        '
        Me.Lbl_0309.AutoSize = True
        Me.Lbl_0309.Location = New System.Drawing.Point(240, 143)
        Me.Lbl_0309.Name = "Lbl_0309"
        Me.Lbl_0309.TabIndex = 21
        Me.Lbl_0309.Text = "作用位置 (m)"
        '
        'Txt_0350
        '
        Me.Txt_0350.Location = New System.Drawing.Point(330, 140)
        Me.Txt_0350.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0350.Name = "Txt_0350"
        Me.Txt_0350.TabIndex = 22
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Lbl_0304)
        Me.GroupBox6.Controls.Add(Me.Lbl_0305)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Txt_0343)
        Me.GroupBox6.Controls.Add(Me.Txt_0344)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.Txt_0345)
        Me.GroupBox6.Controls.Add(Me.Txt_0346)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.Txt_0347)
        Me.GroupBox6.Controls.Add(Me.Txt_0348)
        Me.GroupBox6.Location = New System.Drawing.Point(590, 240)
        Me.GroupBox6.Size = New System.Drawing.Size(320, 120)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabIndex = 43
        Me.GroupBox6.Text = "支持反力"
        '
        'Lbl_0304
        '
        Me.Lbl_0304.AutoSize = True
        Me.Lbl_0304.Location = New System.Drawing.Point(120, 18)
        Me.Lbl_0304.Name = "Lbl_0304"
        Me.Lbl_0304.TabIndex = 0
        Me.Lbl_0304.Text = "波山"
        '
        'Lbl_0305
        '
        Me.Lbl_0305.AutoSize = True
        Me.Lbl_0305.Location = New System.Drawing.Point(210, 18)
        Me.Lbl_0305.Name = "Lbl_0305"
        Me.Lbl_0305.TabIndex = 1
        Me.Lbl_0305.Text = "波谷"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(10, 41)
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "反力 (kN/m)"
        '
        'Txt_0343
        '
        Me.Txt_0343.Location = New System.Drawing.Point(120, 38)
        Me.Txt_0343.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0343.Name = "Txt_0343"
        Me.Txt_0343.TabIndex = 3
        '
        'Txt_0344
        '
        Me.Txt_0344.Location = New System.Drawing.Point(210, 38)
        Me.Txt_0344.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0344.Name = "Txt_0344"
        Me.Txt_0344.TabIndex = 4
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(10, 66)
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 5
        Me.Label31.Text = "幅 (m)"
        '
        'Txt_0345
        '
        Me.Txt_0345.Location = New System.Drawing.Point(120, 63)
        Me.Txt_0345.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0345.Name = "Txt_0345"
        Me.Txt_0345.TabIndex = 6
        '
        'Txt_0346
        '
        Me.Txt_0346.Location = New System.Drawing.Point(210, 63)
        Me.Txt_0346.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0346.Name = "Txt_0346"
        Me.Txt_0346.TabIndex = 7
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(10, 91)
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 8
        Me.Label32.Text = "分散角 (°)"
        '
        'Txt_0347
        '
        Me.Txt_0347.Location = New System.Drawing.Point(120, 88)
        Me.Txt_0347.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0347.Name = "Txt_0347"
        Me.Txt_0347.TabIndex = 9
        '
        'Txt_0348
        '
        Me.Txt_0348.Location = New System.Drawing.Point(210, 88)
        Me.Txt_0348.Size = New System.Drawing.Size(80, 19)
        Me.Txt_0348.Name = "Txt_0348"
        Me.Txt_0348.TabIndex = 10
        '
        'Tab_0101
        '
        Me.Tab_0101.Controls.Add(Me.Tab_P003)
        Me.Tab_0101.Controls.Add(Me.Tab_P004)
        Me.Tab_0101.Controls.Add(Me.Tab_P005)
        Me.Tab_0101.Controls.Add(Me.Tab_P006)
        Me.Tab_0101.ItemSize = New System.Drawing.Size(120, 24)
        Me.Tab_0101.Location = New System.Drawing.Point(6, 210)
        Me.Tab_0101.Size = New System.Drawing.Size(918, 246)
        Me.Tab_0101.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_0101.Name = "Tab_0101"
        Me.Tab_0101.TabIndex = 44
        Me.Tab_0101.SelectedIndex = 0
        '
        'Tab_P003
        '
        Me.Tab_P003.Location = New System.Drawing.Point(4, 28)
        Me.Tab_P003.Size = New System.Drawing.Size(910, 214)
        Me.Tab_P003.UseVisualStyleBackColor = True
        Me.Tab_P003.Name = "Tab_P003"
        Me.Tab_P003.TabIndex = 0
        Me.Tab_P003.Text = "H.W.L"
        '
        'Tab_P004
        '
        Me.Tab_P004.Location = New System.Drawing.Point(4, 28)
        Me.Tab_P004.Size = New System.Drawing.Size(910, 214)
        Me.Tab_P004.UseVisualStyleBackColor = True
        Me.Tab_P004.Name = "Tab_P004"
        Me.Tab_P004.TabIndex = 1
        Me.Tab_P004.Text = "L.W.L"
        '
        'Tab_P005
        '
        Me.Tab_P005.Location = New System.Drawing.Point(4, 28)
        Me.Tab_P005.Size = New System.Drawing.Size(910, 214)
        Me.Tab_P005.UseVisualStyleBackColor = True
        Me.Tab_P005.Name = "Tab_P005"
        Me.Tab_P005.TabIndex = 2
        Me.Tab_P005.Text = "H.H.W.L"
        '
        'Tab_P006
        '
        Me.Tab_P006.Location = New System.Drawing.Point(4, 28)
        Me.Tab_P006.Size = New System.Drawing.Size(910, 214)
        Me.Tab_P006.UseVisualStyleBackColor = True
        Me.Tab_P006.Name = "Tab_P006"
        Me.Tab_P006.TabIndex = 3
        Me.Tab_P006.Text = "任意潮位"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.GroupBox10)
        Me.TabPage3.Controls.Add(Me.GroupBox27)
        Me.TabPage3.Controls.Add(Me.GroupBox28)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Size = New System.Drawing.Size(992, 586)
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "部分係数"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Txt_0801)
        Me.GroupBox1.Controls.Add(Me.Txt_0802)
        Me.GroupBox1.Controls.Add(Me.Txt_0803)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.Txt_0804)
        Me.GroupBox1.Controls.Add(Me.Txt_0805)
        Me.GroupBox1.Controls.Add(Me.Txt_0806)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Txt_0807)
        Me.GroupBox1.Controls.Add(Me.Txt_0808)
        Me.GroupBox1.Controls.Add(Me.Txt_0809)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.Txt_0810)
        Me.GroupBox1.Controls.Add(Me.Txt_0811)
        Me.GroupBox1.Controls.Add(Me.Txt_0812)
        Me.GroupBox1.Controls.Add(Me.Txt_0813)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox1.Size = New System.Drawing.Size(470, 145)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.Text = "永続状態 外部安定"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(150, 20)
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "抵抗 r"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(230, 20)
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "作用 S"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(310, 20)
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "材料 M"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(390, 20)
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "b"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(10, 43)
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "滑動1"
        '
        'Txt_0801
        '
        Me.Txt_0801.Location = New System.Drawing.Point(150, 40)
        Me.Txt_0801.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0801.Name = "Txt_0801"
        Me.Txt_0801.TabIndex = 5
        '
        'Txt_0802
        '
        Me.Txt_0802.Location = New System.Drawing.Point(230, 40)
        Me.Txt_0802.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0802.Name = "Txt_0802"
        Me.Txt_0802.TabIndex = 6
        '
        'Txt_0803
        '
        Me.Txt_0803.Location = New System.Drawing.Point(310, 40)
        Me.Txt_0803.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0803.Name = "Txt_0803"
        Me.Txt_0803.TabIndex = 7
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(10, 68)
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 8
        Me.Label38.Text = "滑動2"
        '
        'Txt_0804
        '
        Me.Txt_0804.Location = New System.Drawing.Point(150, 65)
        Me.Txt_0804.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0804.Name = "Txt_0804"
        Me.Txt_0804.TabIndex = 9
        '
        'Txt_0805
        '
        Me.Txt_0805.Location = New System.Drawing.Point(230, 65)
        Me.Txt_0805.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0805.Name = "Txt_0805"
        Me.Txt_0805.TabIndex = 10
        '
        'Txt_0806
        '
        Me.Txt_0806.Location = New System.Drawing.Point(310, 65)
        Me.Txt_0806.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0806.Name = "Txt_0806"
        Me.Txt_0806.TabIndex = 11
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(10, 93)
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 12
        Me.Label39.Text = "転倒"
        '
        'Txt_0807
        '
        Me.Txt_0807.Location = New System.Drawing.Point(150, 90)
        Me.Txt_0807.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0807.Name = "Txt_0807"
        Me.Txt_0807.TabIndex = 13
        '
        'Txt_0808
        '
        Me.Txt_0808.Location = New System.Drawing.Point(230, 90)
        Me.Txt_0808.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0808.Name = "Txt_0808"
        Me.Txt_0808.TabIndex = 14
        '
        'Txt_0809
        '
        Me.Txt_0809.Location = New System.Drawing.Point(310, 90)
        Me.Txt_0809.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0809.Name = "Txt_0809"
        Me.Txt_0809.TabIndex = 15
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(10, 118)
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 16
        Me.Label40.Text = "支持力"
        '
        'Txt_0810
        '
        Me.Txt_0810.Location = New System.Drawing.Point(150, 115)
        Me.Txt_0810.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0810.Name = "Txt_0810"
        Me.Txt_0810.TabIndex = 17
        '
        'Txt_0811
        '
        Me.Txt_0811.Location = New System.Drawing.Point(230, 115)
        Me.Txt_0811.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0811.Name = "Txt_0811"
        Me.Txt_0811.TabIndex = 18
        '
        'Txt_0812
        '
        Me.Txt_0812.Location = New System.Drawing.Point(310, 115)
        Me.Txt_0812.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0812.Name = "Txt_0812"
        Me.Txt_0812.TabIndex = 19
        '
        'Txt_0813
        '
        Me.Txt_0813.Location = New System.Drawing.Point(390, 115)
        Me.Txt_0813.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0813.Name = "Txt_0813"
        Me.Txt_0813.TabIndex = 20
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.Txt_0814)
        Me.GroupBox2.Controls.Add(Me.Txt_0815)
        Me.GroupBox2.Controls.Add(Me.Txt_0816)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.Txt_0817)
        Me.GroupBox2.Controls.Add(Me.Txt_0818)
        Me.GroupBox2.Controls.Add(Me.Txt_0819)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.Txt_0820)
        Me.GroupBox2.Controls.Add(Me.Txt_0821)
        Me.GroupBox2.Controls.Add(Me.Txt_0822)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.Controls.Add(Me.Txt_0823)
        Me.GroupBox2.Controls.Add(Me.Txt_0824)
        Me.GroupBox2.Controls.Add(Me.Txt_0825)
        Me.GroupBox2.Controls.Add(Me.Txt_0826)
        Me.GroupBox2.Location = New System.Drawing.Point(500, 10)
        Me.GroupBox2.Size = New System.Drawing.Size(470, 145)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.Text = "変動状態 外部安定"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(150, 20)
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "抵抗 r"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(230, 20)
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 1
        Me.Label42.Text = "作用 S"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(310, 20)
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 2
        Me.Label43.Text = "材料 M"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(390, 20)
        Me.Label44.Name = "Label44"
        Me.Label44.TabIndex = 3
        Me.Label44.Text = "b"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(10, 43)
        Me.Label45.Name = "Label45"
        Me.Label45.TabIndex = 4
        Me.Label45.Text = "滑動1"
        '
        'Txt_0814
        '
        Me.Txt_0814.Location = New System.Drawing.Point(150, 40)
        Me.Txt_0814.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0814.Name = "Txt_0814"
        Me.Txt_0814.TabIndex = 5
        '
        'Txt_0815
        '
        Me.Txt_0815.Location = New System.Drawing.Point(230, 40)
        Me.Txt_0815.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0815.Name = "Txt_0815"
        Me.Txt_0815.TabIndex = 6
        '
        'Txt_0816
        '
        Me.Txt_0816.Location = New System.Drawing.Point(310, 40)
        Me.Txt_0816.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0816.Name = "Txt_0816"
        Me.Txt_0816.TabIndex = 7
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(10, 68)
        Me.Label46.Name = "Label46"
        Me.Label46.TabIndex = 8
        Me.Label46.Text = "滑動2"
        '
        'Txt_0817
        '
        Me.Txt_0817.Location = New System.Drawing.Point(150, 65)
        Me.Txt_0817.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0817.Name = "Txt_0817"
        Me.Txt_0817.TabIndex = 9
        '
        'Txt_0818
        '
        Me.Txt_0818.Location = New System.Drawing.Point(230, 65)
        Me.Txt_0818.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0818.Name = "Txt_0818"
        Me.Txt_0818.TabIndex = 10
        '
        'Txt_0819
        '
        Me.Txt_0819.Location = New System.Drawing.Point(310, 65)
        Me.Txt_0819.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0819.Name = "Txt_0819"
        Me.Txt_0819.TabIndex = 11
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(10, 93)
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 12
        Me.Label47.Text = "転倒"
        '
        'Txt_0820
        '
        Me.Txt_0820.Location = New System.Drawing.Point(150, 90)
        Me.Txt_0820.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0820.Name = "Txt_0820"
        Me.Txt_0820.TabIndex = 13
        '
        'Txt_0821
        '
        Me.Txt_0821.Location = New System.Drawing.Point(230, 90)
        Me.Txt_0821.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0821.Name = "Txt_0821"
        Me.Txt_0821.TabIndex = 14
        '
        'Txt_0822
        '
        Me.Txt_0822.Location = New System.Drawing.Point(310, 90)
        Me.Txt_0822.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0822.Name = "Txt_0822"
        Me.Txt_0822.TabIndex = 15
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(10, 118)
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 16
        Me.Label48.Text = "支持力"
        '
        'Txt_0823
        '
        Me.Txt_0823.Location = New System.Drawing.Point(150, 115)
        Me.Txt_0823.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0823.Name = "Txt_0823"
        Me.Txt_0823.TabIndex = 17
        '
        'Txt_0824
        '
        Me.Txt_0824.Location = New System.Drawing.Point(230, 115)
        Me.Txt_0824.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0824.Name = "Txt_0824"
        Me.Txt_0824.TabIndex = 18
        '
        'Txt_0825
        '
        Me.Txt_0825.Location = New System.Drawing.Point(310, 115)
        Me.Txt_0825.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0825.Name = "Txt_0825"
        Me.Txt_0825.TabIndex = 19
        '
        'Txt_0826
        '
        Me.Txt_0826.Location = New System.Drawing.Point(390, 115)
        Me.Txt_0826.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0826.Name = "Txt_0826"
        Me.Txt_0826.TabIndex = 20
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Controls.Add(Me.Label50)
        Me.GroupBox3.Controls.Add(Me.Label51)
        Me.GroupBox3.Controls.Add(Me.Label52)
        Me.GroupBox3.Controls.Add(Me.Txt_0827)
        Me.GroupBox3.Controls.Add(Me.Txt_0828)
        Me.GroupBox3.Controls.Add(Me.Txt_0829)
        Me.GroupBox3.Controls.Add(Me.Label53)
        Me.GroupBox3.Controls.Add(Me.Txt_0830)
        Me.GroupBox3.Controls.Add(Me.Txt_0831)
        Me.GroupBox3.Controls.Add(Me.Txt_0832)
        Me.GroupBox3.Controls.Add(Me.Label54)
        Me.GroupBox3.Controls.Add(Me.Txt_0833)
        Me.GroupBox3.Controls.Add(Me.Txt_0834)
        Me.GroupBox3.Controls.Add(Me.Txt_0835)
        Me.GroupBox3.Controls.Add(Me.Label55)
        Me.GroupBox3.Controls.Add(Me.Txt_0836)
        Me.GroupBox3.Controls.Add(Me.Txt_0837)
        Me.GroupBox3.Controls.Add(Me.Txt_0838)
        Me.GroupBox3.Controls.Add(Me.Label56)
        Me.GroupBox3.Controls.Add(Me.Txt_0839)
        Me.GroupBox3.Controls.Add(Me.Txt_0840)
        Me.GroupBox3.Controls.Add(Me.Txt_0841)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 170)
        Me.GroupBox3.Size = New System.Drawing.Size(470, 170)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.Text = "永続状態 内部安定"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(150, 20)
        Me.Label49.Name = "Label49"
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "抵抗 r"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(230, 20)
        Me.Label50.Name = "Label50"
        Me.Label50.TabIndex = 1
        Me.Label50.Text = "作用 S"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(310, 20)
        Me.Label51.Name = "Label51"
        Me.Label51.TabIndex = 2
        Me.Label51.Text = "材料 M"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(10, 43)
        Me.Label52.Name = "Label52"
        Me.Label52.TabIndex = 3
        Me.Label52.Text = "端趾圧"
        '
        'Txt_0827
        '
        Me.Txt_0827.Location = New System.Drawing.Point(150, 40)
        Me.Txt_0827.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0827.Name = "Txt_0827"
        Me.Txt_0827.TabIndex = 4
        '
        'Txt_0828
        '
        Me.Txt_0828.Location = New System.Drawing.Point(230, 40)
        Me.Txt_0828.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0828.Name = "Txt_0828"
        Me.Txt_0828.TabIndex = 5
        '
        'Txt_0829
        '
        Me.Txt_0829.Location = New System.Drawing.Point(310, 40)
        Me.Txt_0829.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0829.Name = "Txt_0829"
        Me.Txt_0829.TabIndex = 6
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(10, 68)
        Me.Label53.Name = "Label53"
        Me.Label53.TabIndex = 7
        Me.Label53.Text = "せん断1"
        '
        'Txt_0830
        '
        Me.Txt_0830.Location = New System.Drawing.Point(150, 65)
        Me.Txt_0830.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0830.Name = "Txt_0830"
        Me.Txt_0830.TabIndex = 8
        '
        'Txt_0831
        '
        Me.Txt_0831.Location = New System.Drawing.Point(230, 65)
        Me.Txt_0831.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0831.Name = "Txt_0831"
        Me.Txt_0831.TabIndex = 9
        '
        'Txt_0832
        '
        Me.Txt_0832.Location = New System.Drawing.Point(310, 65)
        Me.Txt_0832.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0832.Name = "Txt_0832"
        Me.Txt_0832.TabIndex = 10
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(10, 93)
        Me.Label54.Name = "Label54"
        Me.Label54.TabIndex = 11
        Me.Label54.Text = "せん断2"
        '
        'Txt_0833
        '
        Me.Txt_0833.Location = New System.Drawing.Point(150, 90)
        Me.Txt_0833.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0833.Name = "Txt_0833"
        Me.Txt_0833.TabIndex = 12
        '
        'Txt_0834
        '
        Me.Txt_0834.Location = New System.Drawing.Point(230, 90)
        Me.Txt_0834.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0834.Name = "Txt_0834"
        Me.Txt_0834.TabIndex = 13
        '
        'Txt_0835
        '
        Me.Txt_0835.Location = New System.Drawing.Point(310, 90)
        Me.Txt_0835.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0835.Name = "Txt_0835"
        Me.Txt_0835.TabIndex = 14
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(10, 118)
        Me.Label55.Name = "Label55"
        Me.Label55.TabIndex = 15
        Me.Label55.Text = "抜け出し"
        '
        'Txt_0836
        '
        Me.Txt_0836.Location = New System.Drawing.Point(150, 115)
        Me.Txt_0836.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0836.Name = "Txt_0836"
        Me.Txt_0836.TabIndex = 16
        '
        'Txt_0837
        '
        Me.Txt_0837.Location = New System.Drawing.Point(230, 115)
        Me.Txt_0837.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0837.Name = "Txt_0837"
        Me.Txt_0837.TabIndex = 17
        '
        'Txt_0838
        '
        Me.Txt_0838.Location = New System.Drawing.Point(310, 115)
        Me.Txt_0838.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0838.Name = "Txt_0838"
        Me.Txt_0838.TabIndex = 18
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(10, 143)
        Me.Label56.Name = "Label56"
        Me.Label56.TabIndex = 19
        Me.Label56.Text = "改良体応力"
        '
        'Txt_0839
        '
        Me.Txt_0839.Location = New System.Drawing.Point(150, 140)
        Me.Txt_0839.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0839.Name = "Txt_0839"
        Me.Txt_0839.TabIndex = 20
        '
        'Txt_0840
        '
        Me.Txt_0840.Location = New System.Drawing.Point(230, 140)
        Me.Txt_0840.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0840.Name = "Txt_0840"
        Me.Txt_0840.TabIndex = 21
        '
        'Txt_0841
        '
        Me.Txt_0841.Location = New System.Drawing.Point(310, 140)
        Me.Txt_0841.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0841.Name = "Txt_0841"
        Me.Txt_0841.TabIndex = 22
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label57)
        Me.GroupBox10.Controls.Add(Me.Label58)
        Me.GroupBox10.Controls.Add(Me.Label59)
        Me.GroupBox10.Controls.Add(Me.Label60)
        Me.GroupBox10.Controls.Add(Me.Txt_0842)
        Me.GroupBox10.Controls.Add(Me.Txt_0843)
        Me.GroupBox10.Controls.Add(Me.Txt_0844)
        Me.GroupBox10.Controls.Add(Me.Label61)
        Me.GroupBox10.Controls.Add(Me.Txt_0845)
        Me.GroupBox10.Controls.Add(Me.Txt_0846)
        Me.GroupBox10.Controls.Add(Me.Txt_0847)
        Me.GroupBox10.Controls.Add(Me.Label62)
        Me.GroupBox10.Controls.Add(Me.Txt_0848)
        Me.GroupBox10.Controls.Add(Me.Txt_0849)
        Me.GroupBox10.Controls.Add(Me.Txt_0850)
        Me.GroupBox10.Controls.Add(Me.Label63)
        Me.GroupBox10.Controls.Add(Me.Txt_0851)
        Me.GroupBox10.Controls.Add(Me.Txt_0852)
        Me.GroupBox10.Controls.Add(Me.Txt_0853)
        Me.GroupBox10.Controls.Add(Me.Label64)
        Me.GroupBox10.Controls.Add(Me.Txt_0854)
        Me.GroupBox10.Controls.Add(Me.Txt_0855)
        Me.GroupBox10.Controls.Add(Me.Txt_0856)
        Me.GroupBox10.Location = New System.Drawing.Point(500, 170)
        Me.GroupBox10.Size = New System.Drawing.Size(470, 170)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.TabIndex = 3
        Me.GroupBox10.Text = "変動状態 内部安定"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(150, 20)
        Me.Label57.Name = "Label57"
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "抵抗 r"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(230, 20)
        Me.Label58.Name = "Label58"
        Me.Label58.TabIndex = 1
        Me.Label58.Text = "作用 S"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(310, 20)
        Me.Label59.Name = "Label59"
        Me.Label59.TabIndex = 2
        Me.Label59.Text = "材料 M"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(10, 43)
        Me.Label60.Name = "Label60"
        Me.Label60.TabIndex = 3
        Me.Label60.Text = "端趾圧"
        '
        'Txt_0842
        '
        Me.Txt_0842.Location = New System.Drawing.Point(150, 40)
        Me.Txt_0842.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0842.Name = "Txt_0842"
        Me.Txt_0842.TabIndex = 4
        '
        'Txt_0843
        '
        Me.Txt_0843.Location = New System.Drawing.Point(230, 40)
        Me.Txt_0843.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0843.Name = "Txt_0843"
        Me.Txt_0843.TabIndex = 5
        '
        'Txt_0844
        '
        Me.Txt_0844.Location = New System.Drawing.Point(310, 40)
        Me.Txt_0844.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0844.Name = "Txt_0844"
        Me.Txt_0844.TabIndex = 6
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(10, 68)
        Me.Label61.Name = "Label61"
        Me.Label61.TabIndex = 7
        Me.Label61.Text = "せん断1"
        '
        'Txt_0845
        '
        Me.Txt_0845.Location = New System.Drawing.Point(150, 65)
        Me.Txt_0845.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0845.Name = "Txt_0845"
        Me.Txt_0845.TabIndex = 8
        '
        'Txt_0846
        '
        Me.Txt_0846.Location = New System.Drawing.Point(230, 65)
        Me.Txt_0846.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0846.Name = "Txt_0846"
        Me.Txt_0846.TabIndex = 9
        '
        'Txt_0847
        '
        Me.Txt_0847.Location = New System.Drawing.Point(310, 65)
        Me.Txt_0847.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0847.Name = "Txt_0847"
        Me.Txt_0847.TabIndex = 10
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(10, 93)
        Me.Label62.Name = "Label62"
        Me.Label62.TabIndex = 11
        Me.Label62.Text = "せん断2"
        '
        'Txt_0848
        '
        Me.Txt_0848.Location = New System.Drawing.Point(150, 90)
        Me.Txt_0848.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0848.Name = "Txt_0848"
        Me.Txt_0848.TabIndex = 12
        '
        'Txt_0849
        '
        Me.Txt_0849.Location = New System.Drawing.Point(230, 90)
        Me.Txt_0849.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0849.Name = "Txt_0849"
        Me.Txt_0849.TabIndex = 13
        '
        'Txt_0850
        '
        Me.Txt_0850.Location = New System.Drawing.Point(310, 90)
        Me.Txt_0850.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0850.Name = "Txt_0850"
        Me.Txt_0850.TabIndex = 14
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(10, 118)
        Me.Label63.Name = "Label63"
        Me.Label63.TabIndex = 15
        Me.Label63.Text = "抜け出し"
        '
        'Txt_0851
        '
        Me.Txt_0851.Location = New System.Drawing.Point(150, 115)
        Me.Txt_0851.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0851.Name = "Txt_0851"
        Me.Txt_0851.TabIndex = 16
        '
        'Txt_0852
        '
        Me.Txt_0852.Location = New System.Drawing.Point(230, 115)
        Me.Txt_0852.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0852.Name = "Txt_0852"
        Me.Txt_0852.TabIndex = 17
        '
        'Txt_0853
        '
        Me.Txt_0853.Location = New System.Drawing.Point(310, 115)
        Me.Txt_0853.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0853.Name = "Txt_0853"
        Me.Txt_0853.TabIndex = 18
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(10, 143)
        Me.Label64.Name = "Label64"
        Me.Label64.TabIndex = 19
        Me.Label64.Text = "改良体応力"
        '
        'Txt_0854
        '
        Me.Txt_0854.Location = New System.Drawing.Point(150, 140)
        Me.Txt_0854.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0854.Name = "Txt_0854"
        Me.Txt_0854.TabIndex = 20
        '
        'Txt_0855
        '
        Me.Txt_0855.Location = New System.Drawing.Point(230, 140)
        Me.Txt_0855.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0855.Name = "Txt_0855"
        Me.Txt_0855.TabIndex = 21
        '
        'Txt_0856
        '
        Me.Txt_0856.Location = New System.Drawing.Point(310, 140)
        Me.Txt_0856.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0856.Name = "Txt_0856"
        Me.Txt_0856.TabIndex = 22
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.Label65)
        Me.GroupBox27.Controls.Add(Me.Label66)
        Me.GroupBox27.Controls.Add(Me.Label67)
        Me.GroupBox27.Controls.Add(Me.Label68)
        Me.GroupBox27.Controls.Add(Me.Label69)
        Me.GroupBox27.Controls.Add(Me.Txt_0857)
        Me.GroupBox27.Controls.Add(Me.Txt_0858)
        Me.GroupBox27.Controls.Add(Me.Txt_0859)
        Me.GroupBox27.Location = New System.Drawing.Point(10, 355)
        Me.GroupBox27.Size = New System.Drawing.Size(470, 70)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.TabIndex = 4
        Me.GroupBox27.Text = "永続状態 支持力2"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(150, 20)
        Me.Label65.Name = "Label65"
        Me.Label65.TabIndex = 0
        Me.Label65.Text = "抵抗 r"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(230, 20)
        Me.Label66.Name = "Label66"
        Me.Label66.TabIndex = 1
        Me.Label66.Text = "作用 S"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(310, 20)
        Me.Label67.Name = "Label67"
        Me.Label67.TabIndex = 2
        Me.Label67.Text = "材料 M"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(390, 20)
        Me.Label68.Name = "Label68"
        Me.Label68.TabIndex = 3
        Me.Label68.Text = "b"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(10, 43)
        Me.Label69.Name = "Label69"
        Me.Label69.TabIndex = 4
        Me.Label69.Text = "支持力2"
        '
        'Txt_0857
        '
        Me.Txt_0857.Location = New System.Drawing.Point(150, 40)
        Me.Txt_0857.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0857.Name = "Txt_0857"
        Me.Txt_0857.TabIndex = 5
        '
        'Txt_0858
        '
        Me.Txt_0858.Location = New System.Drawing.Point(230, 40)
        Me.Txt_0858.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0858.Name = "Txt_0858"
        Me.Txt_0858.TabIndex = 6
        '
        'Txt_0859
        '
        Me.Txt_0859.Location = New System.Drawing.Point(390, 40)
        Me.Txt_0859.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0859.Name = "Txt_0859"
        Me.Txt_0859.TabIndex = 7
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.Label83)
        Me.GroupBox28.Controls.Add(Me.Label84)
        Me.GroupBox28.Controls.Add(Me.Label85)
        Me.GroupBox28.Controls.Add(Me.Label86)
        Me.GroupBox28.Controls.Add(Me.Label87)
        Me.GroupBox28.Controls.Add(Me.Txt_0860)
        Me.GroupBox28.Controls.Add(Me.Txt_0861)
        Me.GroupBox28.Controls.Add(Me.Txt_0862)
        Me.GroupBox28.Location = New System.Drawing.Point(500, 355)
        Me.GroupBox28.Size = New System.Drawing.Size(470, 70)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.TabIndex = 5
        Me.GroupBox28.Text = "変動状態 支持力2"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(150, 20)
        Me.Label83.Name = "Label83"
        Me.Label83.TabIndex = 0
        Me.Label83.Text = "抵抗 r"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(230, 20)
        Me.Label84.Name = "Label84"
        Me.Label84.TabIndex = 1
        Me.Label84.Text = "作用 S"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(310, 20)
        Me.Label85.Name = "Label85"
        Me.Label85.TabIndex = 2
        Me.Label85.Text = "材料 M"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(390, 20)
        Me.Label86.Name = "Label86"
        Me.Label86.TabIndex = 3
        Me.Label86.Text = "b"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(10, 43)
        Me.Label87.Name = "Label87"
        Me.Label87.TabIndex = 4
        Me.Label87.Text = "支持力2"
        '
        'Txt_0860
        '
        Me.Txt_0860.Location = New System.Drawing.Point(150, 40)
        Me.Txt_0860.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0860.Name = "Txt_0860"
        Me.Txt_0860.TabIndex = 5
        '
        'Txt_0861
        '
        Me.Txt_0861.Location = New System.Drawing.Point(230, 40)
        Me.Txt_0861.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0861.Name = "Txt_0861"
        Me.Txt_0861.TabIndex = 6
        '
        'Txt_0862
        '
        Me.Txt_0862.Location = New System.Drawing.Point(390, 40)
        Me.Txt_0862.Size = New System.Drawing.Size(70, 19)
        Me.Txt_0862.Name = "Txt_0862"
        Me.Txt_0862.TabIndex = 7
        '
        'F_ToolStripMenuItem00
        '
        Me.F_ToolStripMenuItem00.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_New, Me.MenuItem_Open, Me.MenuItem_Save, Me.MenuItem_SaveAs, Me.ToolStripSeparator1, Me.MenuItem_Print, Me.ToolStripSeparator2, Me.MenuItem_RecentFile00, Me.MenuItem_RecentFile01, Me.MenuItem_RecentFile02, Me.MenuItem_RecentFile03, Me.MenuItem_RecentFile04, Me.ToolStripSeparator3, Me.MenuItem_Exit})
        Me.F_ToolStripMenuItem00.Name = "F_ToolStripMenuItem00"
        Me.F_ToolStripMenuItem00.Text = "ファイル(&F)"
        '
        'MenuItem_New
        '
        Me.MenuItem_New.Name = "MenuItem_New"
        Me.MenuItem_New.Text = "新規作成(&N)"
        '
        'MenuItem_Open
        '
        Me.MenuItem_Open.Name = "MenuItem_Open"
        Me.MenuItem_Open.Text = "開く(&O)..."
        '
        'MenuItem_Save
        '
        Me.MenuItem_Save.Name = "MenuItem_Save"
        Me.MenuItem_Save.Text = "上書き保存(&S)"
        '
        'MenuItem_SaveAs
        '
        Me.MenuItem_SaveAs.Name = "MenuItem_SaveAs"
        Me.MenuItem_SaveAs.Text = "名前を付けて保存(&A)..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'MenuItem_Print
        '
        Me.MenuItem_Print.Name = "MenuItem_Print"
        Me.MenuItem_Print.Text = "印刷(&P)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'MenuItem_RecentFile00
        '
        Me.MenuItem_RecentFile00.Name = "MenuItem_RecentFile00"
        Me.MenuItem_RecentFile00.Text = "1"
        Me.MenuItem_RecentFile00.Visible = False
        '
        'MenuItem_RecentFile01
        '
        Me.MenuItem_RecentFile01.Name = "MenuItem_RecentFile01"
        Me.MenuItem_RecentFile01.Text = "2"
        Me.MenuItem_RecentFile01.Visible = False
        '
        'MenuItem_RecentFile02
        '
        Me.MenuItem_RecentFile02.Name = "MenuItem_RecentFile02"
        Me.MenuItem_RecentFile02.Text = "3"
        Me.MenuItem_RecentFile02.Visible = False
        '
        'MenuItem_RecentFile03
        '
        Me.MenuItem_RecentFile03.Name = "MenuItem_RecentFile03"
        Me.MenuItem_RecentFile03.Text = "4"
        Me.MenuItem_RecentFile03.Visible = False
        '
        'MenuItem_RecentFile04
        '
        Me.MenuItem_RecentFile04.Name = "MenuItem_RecentFile04"
        Me.MenuItem_RecentFile04.Text = "5"
        Me.MenuItem_RecentFile04.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'MenuItem_Exit
        '
        Me.MenuItem_Exit.Name = "MenuItem_Exit"
        Me.MenuItem_Exit.Text = "終了(&X)"
        '
        '表示ToolStripMenuItem
        '
        Me.表示ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.全表示ToolStripMenuItem})
        Me.表示ToolStripMenuItem.Name = "表示ToolStripMenuItem"
        Me.表示ToolStripMenuItem.Text = "表示(&V)"
        '
        '全表示ToolStripMenuItem
        '
        Me.全表示ToolStripMenuItem.Name = "全表示ToolStripMenuItem"
        Me.全表示ToolStripMenuItem.Text = "全表示"
        '
        'データ入力ToolStripMenuItem
        '
        Me.データ入力ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.基本条件ToolStripMenuItem, Me.上部工ToolStripMenuItem, Me.改良体ToolStripMenuItem, Me.地表面ToolStripMenuItem, Me.支持層ToolStripMenuItem, Me.土圧作用ToolStripMenuItem, Me.寸法線ToolStripMenuItem, Me.部分係数ToolStripMenuItem})
        Me.データ入力ToolStripMenuItem.Name = "データ入力ToolStripMenuItem"
        Me.データ入力ToolStripMenuItem.Text = "データ入力(&D)"
        '
        '基本条件ToolStripMenuItem
        '
        Me.基本条件ToolStripMenuItem.Name = "基本条件ToolStripMenuItem"
        Me.基本条件ToolStripMenuItem.Text = "基本条件"
        '
        '上部工ToolStripMenuItem
        '
        Me.上部工ToolStripMenuItem.Name = "上部工ToolStripMenuItem"
        Me.上部工ToolStripMenuItem.Text = "上部工"
        '
        '改良体ToolStripMenuItem
        '
        Me.改良体ToolStripMenuItem.Name = "改良体ToolStripMenuItem"
        Me.改良体ToolStripMenuItem.Text = "改良体"
        '
        '地表面ToolStripMenuItem
        '
        Me.地表面ToolStripMenuItem.Name = "地表面ToolStripMenuItem"
        Me.地表面ToolStripMenuItem.Text = "地表面"
        '
        '支持層ToolStripMenuItem
        '
        Me.支持層ToolStripMenuItem.Name = "支持層ToolStripMenuItem"
        Me.支持層ToolStripMenuItem.Text = "支持層"
        '
        '土圧作用ToolStripMenuItem
        '
        Me.土圧作用ToolStripMenuItem.Name = "土圧作用ToolStripMenuItem"
        Me.土圧作用ToolStripMenuItem.Text = "土圧作用"
        '
        '寸法線ToolStripMenuItem
        '
        Me.寸法線ToolStripMenuItem.Name = "寸法線ToolStripMenuItem"
        Me.寸法線ToolStripMenuItem.Text = "寸法線"
        '
        '部分係数ToolStripMenuItem
        '
        Me.部分係数ToolStripMenuItem.Name = "部分係数ToolStripMenuItem"
        Me.部分係数ToolStripMenuItem.Text = "部分係数"
        '
        '安定計算ToolStripMenuItem
        '
        Me.安定計算ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.実行ToolStripMenuItem, Me.結果ToolStripMenuItem})
        Me.安定計算ToolStripMenuItem.Name = "安定計算ToolStripMenuItem"
        Me.安定計算ToolStripMenuItem.Text = "安定計算(&C)"
        '
        '実行ToolStripMenuItem
        '
        Me.実行ToolStripMenuItem.Name = "実行ToolStripMenuItem"
        Me.実行ToolStripMenuItem.Text = "実行"
        '
        '結果ToolStripMenuItem
        '
        Me.結果ToolStripMenuItem.Name = "結果ToolStripMenuItem"
        Me.結果ToolStripMenuItem.Text = "結果"
        '
        'オプションToolStripMenuItem
        '
        Me.オプションToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.オプションToolStripMenuItem.Name = "オプションToolStripMenuItem"
        Me.オプションToolStripMenuItem.Text = "オプション(&O)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "定数の設定..."
        '
        'F_ToolStripMenuItem03
        '
        Me.F_ToolStripMenuItem03.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem_HelpM, Me.よくあるご質問ToolStripMenuItem, Me.ToolStripSeparator6, Me.MenuItem_HelpV, Me.ToolStripSeparator7, Me.MenuItem_UserPage, Me.MenuItem_RevRec, Me.MenuItem_Update, Me.MenuItem_NewVer})
        Me.F_ToolStripMenuItem03.Name = "F_ToolStripMenuItem03"
        Me.F_ToolStripMenuItem03.Text = "ヘルプ(&H)"
        '
        'MenuItem_HelpM
        '
        Me.MenuItem_HelpM.Name = "MenuItem_HelpM"
        Me.MenuItem_HelpM.Text = "操作説明"
        '
        'よくあるご質問ToolStripMenuItem
        '
        Me.よくあるご質問ToolStripMenuItem.Name = "よくあるご質問ToolStripMenuItem"
        Me.よくあるご質問ToolStripMenuItem.Text = "よくあるご質問"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'MenuItem_HelpV
        '
        Me.MenuItem_HelpV.Name = "MenuItem_HelpV"
        Me.MenuItem_HelpV.Text = "バージョン情報"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'MenuItem_UserPage
        '
        Me.MenuItem_UserPage.Name = "MenuItem_UserPage"
        Me.MenuItem_UserPage.Text = "ユーザーページ"
        '
        'MenuItem_RevRec
        '
        Me.MenuItem_RevRec.Name = "MenuItem_RevRec"
        Me.MenuItem_RevRec.Text = "改訂履歴"
        '
        'MenuItem_Update
        '
        Me.MenuItem_Update.Name = "MenuItem_Update"
        Me.MenuItem_Update.Text = "最新版に更新"
        '
        'MenuItem_NewVer
        '
        Me.MenuItem_NewVer.Name = "MenuItem_NewVer"
        Me.MenuItem_NewVer.Text = "起動時に新しいバージョンを確認する"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "新規"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "開く"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "保存"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "計算"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "印刷"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Text = "全体表示"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "ヘルプ"
        '
        'Tsb_01
        '
        Me.Tsb_01.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Tsb_01.Checked = True
        Me.Tsb_01.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsb_01.Name = "Tsb_01"
        Me.Tsb_01.Text = "基本条件"
        '
        'Tsb_02
        '
        Me.Tsb_02.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsb_02.Name = "Tsb_02"
        Me.Tsb_02.Text = "上部工"
        '
        'Tsb_03
        '
        Me.Tsb_03.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsb_03.Name = "Tsb_03"
        Me.Tsb_03.Text = "改良体"
        '
        'Tsb_04
        '
        Me.Tsb_04.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsb_04.Name = "Tsb_04"
        Me.Tsb_04.Text = "地表面"
        '
        'Tsb_05
        '
        Me.Tsb_05.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsb_05.Name = "Tsb_05"
        Me.Tsb_05.Text = "支持層"
        '
        'Tsb_06
        '
        Me.Tsb_06.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsb_06.Name = "Tsb_06"
        Me.Tsb_06.Text = "土圧作用"
        '
        'Tsb_07
        '
        Me.Tsb_07.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsb_07.Name = "Tsb_07"
        Me.Tsb_07.Text = "寸法線"
        '
        'Tsb_99
        '
        Me.Tsb_99.Name = "Tsb_99"
        '
        'Tsb_08
        '
        Me.Tsb_08.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tsb_08.Enabled = False
        Me.Tsb_08.Name = "Tsb_08"
        Me.Tsb_08.Text = "部分係数"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Text = ""
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Text = ""
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Pic_01)
        Me.Controls.Add(Me.Tab_08)
        Me.Controls.Add(Me.Tab_01)
        Me.Controls.Add(Me.Btn_0704)
        Me.Controls.Add(Me.Btn_0703)
        Me.Controls.Add(Me.Btn_0702)
        Me.Controls.Add(Me.Btn_0701)
        Me.Controls.Add(Me.Btn_0602)
        Me.Controls.Add(Me.Btn_0601)
        Me.Controls.Add(Me.Btn_0302)
        Me.Controls.Add(Me.Btn_0301)
        Me.Controls.Add(Me.Btn_0208)
        Me.Controls.Add(Me.Btn_0207)
        Me.Controls.Add(Me.Btn_0206)
        Me.Controls.Add(Me.Btn_0205)
        Me.Controls.Add(Me.Btn_0204)
        Me.Controls.Add(Me.Btn_0203)
        Me.Controls.Add(Me.Btn_0202)
        Me.Controls.Add(Me.Btn_0201)
        Me.Controls.Add(Me.ToolStrip3)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "深層混合処理3-防波堤"
        CType(Me.Pic_0202, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_0201, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_0103, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_0102, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_0101, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Tab_P006.ResumeLayout(False)
        Me.Tab_P006.PerformLayout()
        Me.Tab_P005.ResumeLayout(False)
        Me.Tab_P005.PerformLayout()
        Me.Tab_P004.ResumeLayout(False)
        Me.Tab_P004.PerformLayout()
        Me.Tab_P003.ResumeLayout(False)
        Me.Tab_P003.PerformLayout()
        Me.Tab_0101.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.Tab_P002.ResumeLayout(False)
        Me.Tab_P002.PerformLayout()
        Me.Gpb_0207.ResumeLayout(False)
        Me.Gpb_0207.PerformLayout()
        Me.Gpb_0204.ResumeLayout(False)
        Me.Gpb_0204.PerformLayout()
        Me.Gpb_0203.ResumeLayout(False)
        Me.Gpb_0203.PerformLayout()
        Me.Gpb_0202.ResumeLayout(False)
        Me.Gpb_0202.PerformLayout()
        Me.Gpb_0206.ResumeLayout(False)
        Me.Gpb_0206.PerformLayout()
        Me.Gpb_0201.ResumeLayout(False)
        Me.Gpb_0201.PerformLayout()
        Me.Tab_P001.ResumeLayout(False)
        Me.Tab_P001.PerformLayout()
        Me.Gpb_gm0028.ResumeLayout(False)
        Me.Gpb_gm0028.PerformLayout()
        Me.Gpb_gm0027.ResumeLayout(False)
        Me.Gpb_gm0027.PerformLayout()
        Me.Gpb_0101.ResumeLayout(False)
        Me.Gpb_0101.PerformLayout()
        Me.Gpb_0102.ResumeLayout(False)
        Me.Gpb_0102.PerformLayout()
        Me.Gpb_gm0026.ResumeLayout(False)
        Me.Gpb_gm0026.PerformLayout()
        Me.Gpb_gm0003.ResumeLayout(False)
        Me.Gpb_gm0003.PerformLayout()
        Me.Gpb_gm0001.ResumeLayout(False)
        Me.Gpb_gm0001.PerformLayout()
        Me.Tab_P000.ResumeLayout(False)
        Me.Tab_P000.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Tab_08.ResumeLayout(False)
        Me.Tab_01.ResumeLayout(False)
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents オプションToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 表示ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents データ入力ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 安定計算ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents F_ToolStripMenuItem00 As ToolStripMenuItem
    Friend WithEvents MenuItem_New As ToolStripMenuItem
    Friend WithEvents MenuItem_Open As ToolStripMenuItem
    Friend WithEvents MenuItem_Save As ToolStripMenuItem
    Friend WithEvents MenuItem_SaveAs As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents MenuItem_Print As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents MenuItem_RecentFile00 As ToolStripMenuItem
    Friend WithEvents MenuItem_RecentFile01 As ToolStripMenuItem
    Friend WithEvents MenuItem_RecentFile02 As ToolStripMenuItem
    Friend WithEvents MenuItem_RecentFile03 As ToolStripMenuItem
    Friend WithEvents MenuItem_RecentFile04 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents MenuItem_Exit As ToolStripMenuItem
    Friend WithEvents F_ToolStripMenuItem03 As ToolStripMenuItem
    Friend WithEvents MenuItem_HelpM As ToolStripMenuItem
    Friend WithEvents MenuItem_HelpN As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents MenuItem_HelpV As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents MenuItem_UserPage As ToolStripMenuItem
    Friend WithEvents MenuItem_RevRec As ToolStripMenuItem
    Friend WithEvents MenuItem_Update As ToolStripMenuItem
    Friend WithEvents MenuItem_NewVer As ToolStripMenuItem
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripButton4 As ToolStripButton
    Friend WithEvents ToolStripButton5 As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripButton7 As ToolStripButton
    Friend WithEvents ToolStripButton8 As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents ToolStripButton6 As ToolStripButton
    Friend WithEvents ToolStripButton11 As ToolStripButton
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents Tab_01 As TabControl
    Friend WithEvents Tab_P000 As TabPage
    Friend WithEvents Gpb_gm0026 As GroupBox
    Friend WithEvents Opt_0107 As RadioButton
    Friend WithEvents Opt_0106 As RadioButton
    Friend WithEvents Pic_gm0000 As PictureBox
    Friend WithEvents Gpb_gm0006 As GroupBox
End Class

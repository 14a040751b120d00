' Declares the state fields and the control references of a Windows Forms window, Form1, and
' contains no logic of its own. Because the class is Partial, every field here belongs to the
' single Form1 type and can be read or changed by any of its methods. The plain fields start at
' their language defaults (Nothing, False or 0) until code assigns them. The Friend WithEvents
' fields hold the controls, and each time one of them is assigned, the event handlers named in
' Handles clauses are attached to it. The Imports line lets names from the GARDENIALicense2.Key
' namespace be used without qualification throughout this part of the class.
Imports GARDENIALicense2.Key

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A class-level Dim is Private, so this bitmap is reachable only from inside Form1. It is
    ''' Nothing until assigned, so code that draws from it must assign it first or check for
    ''' Nothing.
    ''' </summary>
    Dim bmap As Bitmap
    ''' <summary>
    ''' This is a Private Boolean that starts False, so any test on it takes the False branch until
    ''' some method of the form sets it.
    ''' </summary>
    Dim pic_sw As Boolean

    ''' <summary>
    ''' These three Public Integer fields can be read and written by any code that holds a Form1
    ''' reference. Each starts at 0, so a reader that runs before any assignment gets 0 rather than
    ''' an error.
    ''' </summary>
    Public ed_mode As Integer
    Public kt_mode As Integer
    Public sn_mode As Integer


    ''' <summary>
    ''' These Private Integers start at 0 and, unlike the Public fields above, can be changed only
    ''' from inside Form1.
    ''' </summary>
    Dim Tnjs As Integer
    Dim Jkjs As Integer

    ''' <summary>
    ''' This is a plain Public field rather than a property, so setting it from outside runs no code
    ''' in the form. The form sees the new value only when it next reads the field, and the value is
    ''' False until then.
    ''' </summary>
    Public AUTO_SW As Boolean

    ''' <summary>
    ''' The field starts as FormWindowState.Normal, the enum's zero value, so reading it before any
    ''' assignment yields Normal rather than Minimized or Maximized.
    ''' </summary>
    Private preWindowState As FormWindowState
    ''' <summary>
    ''' The field is Nothing until a container is assigned, so code that disposes components through
    ''' it has to check for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents control field is Nothing until a control instance is assigned, and touching
    ''' it before then throws NullReferenceException. Assigning a new instance detaches the
    ''' Handles-clause handlers from the previous control and attaches them to the new one, so
    ''' replacing a control at run time moves its event handling with it.
    ''' </summary>
    Friend WithEvents Txt_0103 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Txt_0119 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_0104 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Txt_0102 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Radio buttons inside the same container check exclusively of one another. Which Opt_ fields
    ''' form one choice group therefore depends on the parent each control is added to, not on the
    ''' numbering or order of these declarations.
    ''' </summary>
    Friend WithEvents Gpb_gm0004 As System.Windows.Forms.GroupBox
    Friend WithEvents Gpb_0101 As System.Windows.Forms.GroupBox
    Friend WithEvents Gpb_gm0003 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The Opt_0101 to Opt_0105 fields are declared out of numeric order. Declaration order has no
    ''' effect on layout, tab order or event order, which are set on the controls themselves.
    ''' </summary>
    Friend WithEvents Opt_0104 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_0103 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_0105 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_0102 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_0101 As System.Windows.Forms.RadioButton
    Friend WithEvents Gpb_0102 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_0120 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A TabPage appears only after it is added to a TabControl's TabPages collection, so this
    ''' field gives a reference to the page but no placement.
    ''' </summary>
    Friend WithEvents Tab_P001 As System.Windows.Forms.TabPage
    Friend WithEvents Gpb_gm0025 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_0201 As System.Windows.Forms.Label
    Friend WithEvents Gpb_0206 As System.Windows.Forms.GroupBox
    Friend WithEvents Opt_0204 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_0202 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_0201 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_0203 As System.Windows.Forms.RadioButton
    Friend WithEvents Gpb_0201 As System.Windows.Forms.GroupBox
    Friend WithEvents Opt_0206 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_0205 As System.Windows.Forms.RadioButton
    Friend WithEvents Gpb_0207 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl_gm0091 As System.Windows.Forms.Label
    Friend WithEvents Lbl_gm0090 As System.Windows.Forms.Label
    Friend WithEvents Tab_P002 As System.Windows.Forms.TabPage
    Friend WithEvents Gpb_gm0027 As System.Windows.Forms.GroupBox
    Friend WithEvents Label340 As System.Windows.Forms.Label
    Friend WithEvents Label332 As System.Windows.Forms.Label
    Friend WithEvents Label331 As System.Windows.Forms.Label
    Friend WithEvents Label327 As System.Windows.Forms.Label
    Friend WithEvents Label326 As System.Windows.Forms.Label
    Friend WithEvents Label325 As System.Windows.Forms.Label
    ''' <summary>
    ''' A CheckBox raises CheckedChanged whenever Checked changes, including when code sets it. A
    ''' handler wired by Handles therefore also runs for programmatic updates, not only for clicks.
    ''' </summary>
    Friend WithEvents Chk_0102 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0101 As System.Windows.Forms.CheckBox
    Friend WithEvents Gpb_gm0001 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Items show in the order of the ToolStrip's Items collection, not in the order of these
    ''' fields.
    ''' </summary>
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents Tsb_01 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsb_02 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsb_03 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsb_04 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsb_05 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsb_06 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsb_07 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Despite sharing the Tsb_ prefix, this field is a ToolStripSeparator rather than a
    ''' ToolStripButton. Code that treats every Tsb_ field as a button would fail a cast on this
    ''' one, and it has no Checked state.
    ''' </summary>
    Friend WithEvents Tsb_99 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tsb_08 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Txt_0118 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' A PictureBox shows only the Image assigned to it. Assigning a new Image does not dispose the
    ''' previous one, so whoever replaces the image also owns the old one.
    ''' </summary>
    Friend WithEvents Pic_0102 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_0103 As System.Windows.Forms.PictureBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Pic_0101 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A TextBox holds only text, so any number read from it needs parsing that can fail on empty
    ''' or non-numeric input. TextChanged fires on every edit, including assignments made from code.
    ''' </summary>
    Friend WithEvents Txt_0117 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0116 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0115 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Txt_0114 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0113 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0112 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0111 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0110 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0109 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0108 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0107 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Txt_0106 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0105 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Chk_0203 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0202 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0201 As System.Windows.Forms.CheckBox
    Friend WithEvents Txt_0205 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0204 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0203 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0202 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Txt_0201 As System.Windows.Forms.TextBox
    Friend WithEvents Gpb_0202 As System.Windows.Forms.GroupBox
    Friend WithEvents Gpb_0205 As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_0205 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0204 As System.Windows.Forms.CheckBox
    Friend WithEvents Gpb_0204 As System.Windows.Forms.GroupBox
    Friend WithEvents Opt_0212 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_0211 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_0209 As System.Windows.Forms.RadioButton
    Friend WithEvents Txt_0330 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0329 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0328 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0327 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0326 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0325 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0324 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0323 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0322 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0321 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0320 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0319 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0318 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0317 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0316 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Txt_0315 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0314 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0313 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0312 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0311 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0310 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0309 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0308 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0307 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0306 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0305 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0304 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0303 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0302 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0301 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Chk_0118 As System.Windows.Forms.CheckBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Chk_0117 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0116 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0115 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0114 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0113 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0112 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0111 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0110 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0109 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0103 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0108 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0104 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0107 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0105 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_0106 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This is the only TabControl field, and the Tab_P fields become visible only as its pages.
    ''' Its SelectedIndex is zero-based and is -1 when it has no pages, so code that maps the index
    ''' to a page must handle that empty case.
    ''' </summary>
    Friend WithEvents Tab_0101 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P003 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P004 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P005 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P006 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A Label raises no edit events, and its Text changes only when code assigns it. These labels
    ''' therefore show whatever the form last wrote to them, and an empty Text means nothing has
    ''' been written yet.
    ''' </summary>
    Friend WithEvents Lbl_0306 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0305 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0304 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0309 As System.Windows.Forms.Label
    Friend WithEvents Lbl_0308 As System.Windows.Forms.Label
    Friend WithEvents Opt_0306 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt_0305 As System.Windows.Forms.RadioButton
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Txt_0862 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0861 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0860 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Txt_0859 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0858 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0857 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0133 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0132 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0131 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0130 As System.Windows.Forms.TextBox

End Class

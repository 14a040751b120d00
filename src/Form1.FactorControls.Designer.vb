Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Txt_0841 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0840 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0839 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0838 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0837 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0836 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0835 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0834 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0833 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0832 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0831 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0830 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0829 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0828 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0827 As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Txt_0826 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0825 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0824 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0823 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0822 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0821 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0820 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0819 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0818 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0817 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0816 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0815 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_0814 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
End Class

' Stand-in for the maker's licence module (Protect). The key formats (serial check, network key
' file) are the maker's and unknown here, so nothing in this module grants a licence: the
' program runs unlicensed (SP_MODE = -1) unless the licence server says otherwise, which its
' stand-in never does.
Module Protect
    Public SP_MODE As Integer
    Public key_tbl(35) As String
    Public Srial_No As String = ""

    Public g_WebLicense As AECLicense2.Class1
    Public g_UserName As String = ""
    Public g_UserID As String = ""
    Public g_UserPass As String = ""
    Public g_UserPcno As String = ""
    Public g_PDC As Integer
    Public g_ModeFlag As Integer
    Public g_Avoid As Boolean
    Public g_VerCheckFlag As Boolean
    Public LMDate As String = ""
    Public TDDate As String = ""

    'HKEY_CURRENT_USERの文字列値 (無ければ "")
    Public Function GetRegValue(ByVal subKey As String, ByVal name As String) As String
        Using k As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(subKey)
            If k Is Nothing Then Return ""
            Dim v As Object = k.GetValue(name)
            If v Is Nothing Then Return ""
            Return v.ToString()
        End Using
    End Function

    'HKEY_CURRENT_USERのDWORD値 (無ければ 0)
    Public Function GetRegWORD(ByVal subKey As String, ByVal name As String) As Integer
        Using k As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(subKey)
            If k Is Nothing Then Return 0
            Return CInt(Val(k.GetValue(name, 0)))
        End Using
    End Function

    ' The maker's serial format is unknown: no serial is accepted.
    Public Function funChkSrial(ByVal serial As String) As Boolean
        Return False
    End Function

    ' The maker's network key format is unknown: no network key is found.
    Public Function NetKey_On() As Integer
        Return -1
    End Function

    ' The maker's network key format is unknown: no key allows the avoid step.
    Public Function NetKey_Avoid() As Boolean
        Return False
    End Function

    ' The maker's network key format is unknown: no key is written.
    Public Sub NetKey_Create(ByVal limit As String)
    End Sub

    ' The maker's network key format is unknown: no time is left.
    Public Function NetKey_Limit(ByVal lic As Boolean) As String
        Return "0"
    End Function

    ' The maker's local protection environment is unknown: unlicensed.
    Public Sub Sp_Pro_Env()
        SP_MODE = -1
    End Sub

    '期限切れ前の通知 (ライセンス有効で期限まで30日以内の場合のみ)
    Public Sub Expiry_Msg(ByVal owner As Form)
        If SP_MODE <= 0 OrElse Not IsDate(LMDate) Then Exit Sub
        Dim rest As Long = DateDiff(DateInterval.Day, Today, CDate(LMDate))
        If rest < 0 OrElse rest > 30 Then Exit Sub
        Expiry = New FrmExpiry("ライセンスの有効期限は " & LMDate & " です。")
        Expiry.ShowDialog(owner)
        Expiry.Dispose()
    End Sub
End Module

'期限通知フォーム (メッセージとOK)
Public Class FrmExpiry
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal msg As String)
        Me.Text = "ライセンス"
        Me.ClientSize = New Size(360, 110)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Dim lbl As New Label With {.Text = msg, .Location = New Point(12, 12), .Size = New Size(336, 50)}
        Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(273, 75)}
        Me.Controls.Add(lbl)
        Me.Controls.Add(ok)
        Me.AcceptButton = ok
    End Sub
End Class

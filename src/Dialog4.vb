''' <summary>
''' ﾌﾞﾛｯｸ記号 (Blk_Name, 図には Chr(65 + Blk_Name Mod 26) で描く) の変更。形状は変えない。
''' </summary>
Public Class Dialog4

    Private Sub Dialog4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i, r As Integer
        Dim nm As String
        '   使用中のﾌﾞﾛｯｸのみ
        For i = 0 To M_BLK - 1
            ' Tp -1 marks an empty slot, so only used slots get a row.
            If cbdy.bl(i).a.Tp >= 0 Then
                Select Case cbdy.bl(i).a.Tp
                    Case 2, 3 : nm = cbdy.bl(i).a.Nm
                    Case 4 : nm = cbdy.bl(i).c.Nm
                    Case 5 : nm = cbdy.bl(i).d.Nm
                    Case 8 : nm = cbdy.bl(i).e.Nm
                    Case Else : nm = cbdy.bl(i).b.Nm
                End Select
                ' The name comes from the group that holds it for that Tp. The letter wraps every
                ' 26, so Blk_Name 27 shows as B.
                r = Grd_0401.Rows.Add(nm, Chr(65 + Blk_Name(i) Mod 26))
                ' Tag keeps the slot index, because skipped slots make row numbers and slot
                ' numbers differ.
                Grd_0401.Rows(r).Tag = i
            End If
        Next
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim s As String
        '   記号 (A～Z) を変えたﾌﾞﾛｯｸのみ書き込む
        For Each r As DataGridViewRow In Grd_0401.Rows
            s = UCase(Trim(CStr(r.Cells(1).Value)))
            ' Only a single letter is accepted, and an unchanged letter is skipped, so Blk_Name 27
            ' shown as B stays 27 instead of becoming 1.
            If s Like "[A-Z]" And s <> Chr(65 + Blk_Name(r.Tag) Mod 26) Then Blk_Name(r.Tag) = Asc(s) - 65
        Next
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class

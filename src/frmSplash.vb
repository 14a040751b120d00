''' <summary>
''' Shows a borderless white splash window, 360 by 140 and centred on screen, that is built entirely
''' in the constructor with two labels: the program title in 16-point type and the three-part
''' version number. It stays out of the taskbar.
''' </summary>
Public Class frmSplash
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.None
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(360, 140)
        Me.BackColor = Color.White
        Me.ShowInTaskbar = False
        Me.Controls.Add(New Label With {.Text = "深層混合処理3-防波堤", .Font = New Font(Me.Font.FontFamily, 16), .AutoSize = True, .Location = New Point(30, 35)})
        Me.Controls.Add(New Label With {.Text = "Ver" & My.Application.Info.Version.ToString(3), .AutoSize = True, .Location = New Point(34, 85)})
    End Sub
End Class

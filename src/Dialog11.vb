' Shows, for each tab and each of four option buttons, a table of seven check results read from
' CAL_ANZ.DAT. Each row shows two numbers with a comparison sign and a ○ or × mark. On load, the
' dialog reads the whole file into the arrays indexed (tab, case). It then selects the first tab
' whose cinf.kt entry is zero and checks the first case not marked 1 in cinf.ks. Checking an
' option raises CheckedChanged, which calls set_ans for the current tab and that case; selecting
' another tab rebuilds the option states the same way.
Imports System.IO
Imports System.Text
Public Class Dialog11
    ''' <summary>
    ''' Each cal_ and anz_ array receives the first and second numeric fields of one line type of
    ''' CAL_ANZ.DAT, indexed (s, k): s selects the tab and k the case. The bounds run 0 to 4, but
    ''' only 0 to 3 are filled.
    ''' </summary>
    Dim cal_ten(4, 4) As Double
    Dim anz_ten(4, 4) As Double
    Dim cal_katu(4, 4) As Double
    Dim anz_katu(4, 4) As Double
    Dim cal_siji(4, 4) As Double
    Dim anz_siji(4, 4) As Double
    Dim cal_tan(4, 4) As Double
    Dim anz_tan(4, 4) As Double
    Dim cal_sen1(4, 4) As Double
    Dim anz_sen1(4, 4) As Double
    Dim cal_sen2(4, 4) As Double
    Dim anz_sen2(4, 4) As Double
    Dim cal_nuke(4, 4) As Double
    Dim anz_nuke(4, 4) As Double
    Dim cal_ork(4, 4) As Double
    Dim anz_ork(4, 4) As Double
    ''' <summary>
    ''' Receives the second and third fields of the seventh line of each group in elements 0 and 1;
    ''' element 2 is not written here.
    ''' </summary>
    Dim nuke(4, 4, 2) As Double
    ''' <summary>
    ''' Flag fields from the last column of each line type. set_ans treats 0 as ○ and any other
    ''' value as ×, and also uses the flag to choose the comparison sign.
    ''' </summary>
    Dim cal_sw1(4, 4) As Integer
    Dim cal_sw2(4, 4) As Integer
    Dim cal_sw3(4, 4) As Integer
    Dim cal_sw4(4, 4) As Integer
    Dim cal_sw5(4, 4) As Integer
    Dim cal_sw6(4, 4) As Integer
    Dim cal_sw7(4, 4) As Integer
    Dim cal_sw8(4, 4) As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialog11_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim msg As String
        Dim kt, ks, sw As Integer
        Dim k, s, m, c As Integer
        Dim cal As String()
        ' The data file is opened by a relative name, so the current drive and directory must
        ' point at CDMB_PATH first.
        ChDrive(CDMB_PATH)
        ChDir(CDMB_PATH)

        ' Any error from here on jumps to L0. That includes a line too short for the field being
        ' read, which puts cal(n) out of range, and a file with fewer than 128 lines.
        On Error GoTo L0
        Dim objReader As StreamReader = My.Computer.FileSystem.OpenTextFileReader("CAL_ANZ.DAT", System.Text.Encoding.GetEncoding("shift_jis"))

        ' The file holds 16 groups of eight lines, with s outer and k inner, so the group for s=1,
        ' k=2 starts at line (1*4+2)*8+1 = 49. Val turns a non-numeric field into 0 instead of
        ' failing.
        For s = 0 To 3
            For k = 0 To 3
                '---------------------------------------------------------------------------
                cal = objReader.ReadLine.Split(",")
                cal_katu(s, k) = Val(cal(0))
                anz_katu(s, k) = Val(cal(1))
                cal_sw1(s, k) = Val(cal(2))
                '---------------------------------------------------------------------------
                cal = objReader.ReadLine.Split(",")
                cal_ten(s, k) = Val(cal(0))
                anz_ten(s, k) = Val(cal(1))
                cal_sw2(s, k) = Val(cal(2))

                cal = objReader.ReadLine.Split(",")
                cal_siji(s, k) = Val(cal(0))
                anz_siji(s, k) = Val(cal(1))
                cal_sw3(s, k) = Val(cal(2))

                cal = objReader.ReadLine.Split(",")
                cal_tan(s, k) = Val(cal(0))
                anz_tan(s, k) = Val(cal(1))
                cal_sw4(s, k) = Val(cal(2))

                cal = objReader.ReadLine.Split(",")
                cal_sen1(s, k) = Val(cal(0))
                anz_sen1(s, k) = Val(cal(1))
                cal_sw5(s, k) = Val(cal(2))

                cal = objReader.ReadLine.Split(",")
                cal_sen2(s, k) = Val(cal(0))
                anz_sen2(s, k) = Val(cal(1))
                cal_sw6(s, k) = Val(cal(2))

                ' This line type has five fields instead of three: the two extra values go to
                ' nuke, and the limit and flag move to indexes 3 and 4.
                cal = objReader.ReadLine.Split(",")
                cal_nuke(s, k) = Val(cal(0))
                nuke(s, k, 0) = Val(cal(1))
                nuke(s, k, 1) = Val(cal(2))
                anz_nuke(s, k) = Val(cal(3))
                cal_sw7(s, k) = Val(cal(4))

                cal = objReader.ReadLine.Split(",")
                cal_ork(s, k) = Val(cal(0))
                anz_ork(s, k) = Val(cal(1))
                cal_sw8(s, k) = Val(cal(2))
            Next
        Next
        ' The first tab whose cinf.kt entry is 0 becomes the selected tab. If no entry is 0, kt
        ' stays -1, and the cinf.ks(kt, s) lookup below raises an error that ends at L0.
        kt = -1
        For s = 0 To 3
            If cinf.kt(s) = 0 Then
                kt = s
                TabControl1.SelectedIndex = kt
                Exit For
            End If
        Next
        ' Case s is disabled when cinf.ks(kt, s) is 1, and the first case left enabled is checked,
        ' which fills the labels through CheckedChanged and set_ans. If every case is disabled,
        ' nothing is checked and the labels keep their designer text.
        sw = -1
        For s = 0 To 3
            If cinf.ks(kt, s) = 1 Then
                If s = 0 Then
                    Opt_1001.Enabled = False
                End If
                If s = 1 Then
                    Opt_1002.Enabled = False
                End If
                If s = 2 Then
                    Opt_1003.Enabled = False
                End If
                If s = 3 Then
                    Opt_1004.Enabled = False
                End If
            Else
                If s = 0 Then
                    Opt_1001.Enabled = True
                End If
                If s = 1 Then
                    Opt_1002.Enabled = True
                End If
                If s = 2 Then
                    Opt_1003.Enabled = True
                End If
                If s = 3 Then
                    Opt_1004.Enabled = True
                End If
                If sw < 0 Then
                    sw = s
                    If s = 0 Then
                        Opt_1001.Checked = True
                    End If
                    If s = 1 Then
                        Opt_1002.Checked = True
                    End If
                    If s = 2 Then
                        Opt_1003.Checked = True
                    End If
                    If s = 3 Then
                        Opt_1004.Checked = True
                    End If
                End If
            End If
        Next

        ' The reader is closed here only after the option setup succeeds; on an error, the L0
        ' block closes it instead.
        objReader.Close()

        ' Tp 0 and Tp 2 relabel the header labels, and any other Tp keeps the designer text;
        ' set_ans applies the same relabelling again on every call.
        If cinf.Tp = 0 Then
            Label12.Text = "せん断"
            Label13.Text = ""
            Label14.Text = ""
        ElseIf cinf.Tp = 2 Then
            Label11.Text = "内部応力"
            Label12.Text = ""
            Label13.Text = ""
            Label14.Text = ""
        End If
        Exit Sub
' Reached for an error anywhere in the routine, not only while reading, and the dialog closes
' after the message.
L0:
        msg = "計算結果ﾌｧｲﾙ(CAL_ANZ.DAT)が読み込み出来ません。"
        MsgBox(msg, MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, "異常終了")
        If objReader IsNot Nothing Then objReader.Close()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds "value sign limit" text with r right-aligned in 11 characters: for example, r=12.5
    ''' formats as "12.500" and gets five leading spaces. r &lt; S gives ＜ and ○, otherwise ≧ and ×.
    ''' A limit whose text is longer than 11 characters is replaced by asterisks, and the trailing
    ''' spaces in its format string are literal padding.
    ''' </summary>
    Sub kk_string(ByRef kk As String, ByVal r As Double, ByVal S As Double, ByRef sw As String)
        Dim a As Integer

        kk = Microsoft.VisualBasic.Space(11 - Microsoft.VisualBasic.Len(Format(r, "####0.000"))) + Format(r, "####0.000")
        If r < S Then
            kk = kk + " ＜ "
            sw = "○"
        Else
            kk = kk + " ≧ "
            sw = "×"
        End If
        If Len(Format(S, "####0.000")) > 11 Then
            kk = kk + " **********  "
        Else
            kk = kk + Microsoft.VisualBasic.Space(11 - Microsoft.VisualBasic.Len(Format(S, "####0.000"))) + Format(S, "####0.000  ")
        End If
    End Sub
    ''' <summary>
    ''' Same layout as kk_string with the marks reversed: r &lt; S gives ×, and r ≥ S gives ○.
    ''' </summary>
    Sub kk_string2(ByRef kk As String, ByVal r As Double, ByVal S As Double, ByRef sw As String)

        kk = Microsoft.VisualBasic.Space(11 - Microsoft.VisualBasic.Len(Format(r, "####0.000"))) + Format(r, "####0.000")
        If r < S Then
            kk = kk + " ＜ "
            sw = "×"
        Else
            kk = kk + " ≧ "
            sw = "○"
        End If
        If Len(Format(S, "####0.000")) > 11 Then
            kk = kk + " **********  "
        Else
            kk = kk + Microsoft.VisualBasic.Space(11 - Microsoft.VisualBasic.Len(Format(S, "####0.000"))) + Format(S, "####0.000  ")
        End If
    End Sub
    ''' <summary>
    ''' Same layout, but equality counts as ○: r ≤ S gives ≦ and ○, and r &gt; S gives ＞ and ×.
    ''' </summary>
    Sub kk_string3(ByRef kk As String, ByVal r As Double, ByVal S As Double, ByRef sw As String)

        kk = Microsoft.VisualBasic.Space(11 - Microsoft.VisualBasic.Len(Format(r, "####0.000"))) + Format(r, "####0.000")
        If r <= S Then
            kk = kk + " ≦ "
            sw = "○"
        Else
            kk = kk + " ＞ "
            sw = "×"
        End If
        If Len(Format(S, "####0.000")) > 11 Then
            kk = kk + " **********  "
        Else
            kk = kk + Microsoft.VisualBasic.Space(11 - Microsoft.VisualBasic.Len(Format(S, "####0.000"))) + Format(S, "####0.000  ")
        End If
    End Sub
    ''' <summary>
    ''' All four option buttons share this handler, so it runs for the button being unchecked as
    ''' well as the one being checked. Only a checked button leads to set_ans, with the current tab
    ''' as the row index and the button's position 0–3 as the case.
    ''' </summary>
    Private Sub Opt_1001_CheckedChanged(sender As Object, e As EventArgs) Handles Opt_1001.CheckedChanged, Opt_1002.CheckedChanged, Opt_1003.CheckedChanged, Opt_1004.CheckedChanged
        Dim kt, ks As Integer
        kt = TabControl1.SelectedIndex
        If Opt_1001.Checked = True Then
            set_ans(kt, 0)
        End If
        If Opt_1002.Checked = True Then
            set_ans(kt, 1)
        End If
        If Opt_1003.Checked = True Then
            set_ans(kt, 2)
        End If
        If Opt_1004.Checked = True Then
            set_ans(kt, 3)
        End If
    End Sub

    ''' <summary>
    ''' Shows tab i and case j: each Lbl_01xx gets "value sign limit", and the matching Lbl_02xx
    ''' gets ○ for flag 0 and × otherwise. The sign comes from the stored flag, not from comparing
    ''' the two numbers, and which sign flag 0 selects differs from row to row.
    ''' </summary>
    Private Sub set_ans(ByVal i As Integer, ByVal j As Integer)
        Dim k As Integer
        If cal_sw1(i, j) = 0 Then
            ' The sign is literal text inside the format string, so Format(1.5, "###0.000 ≧ ")
            ' yields "1.500 ≧ " before the formatted limit is appended.
            Lbl_0101.Text = Format(cal_katu(i, j), "###0.000 ≧ ") & Format(anz_katu(i, j), "###0.000")
        Else
            Lbl_0101.Text = Format(cal_katu(i, j), "###0.000 ＜ ") & Format(anz_katu(i, j), "###0.000")
        End If
        If cal_sw2(i, j) = 0 Then
            Lbl_0102.Text = Format(cal_ten(i, j), "###0.000 ≧ ") & Format(anz_ten(i, j), "###0.000")
        Else
            Lbl_0102.Text = Format(cal_ten(i, j), "###0.000 ＜ ") & Format(anz_ten(i, j), "###0.000")
        End If
        If cal_sw3(i, j) = 0 Then
            Lbl_0103.Text = Format(cal_siji(i, j), "###0.000 ＜ ") & Format(anz_siji(i, j), "###0.000")
        Else
            Lbl_0103.Text = Format(cal_siji(i, j), "###0.000 ≧ ") & Format(anz_siji(i, j), "###0.000")
        End If

        ' With Tp 2, the fourth row shows the cal_ork/anz_ork pair judged by cal_sw8 instead of
        ' the cal_tan pair.
        If cinf.Tp = 2 Then
            If cal_sw8(i, j) = 0 Then
                Lbl_0104.Text = Format(cal_ork(i, j), "###0.000 ≦ ") & Format(anz_ork(i, j), "###0.000")
            Else
                Lbl_0104.Text = Format(cal_ork(i, j), "###0.000 ＞ ") & Format(anz_ork(i, j), "###0.000")
            End If
        Else
            If cal_sw4(i, j) = 0 Then
                Lbl_0104.Text = Format(cal_tan(i, j), "###0.000 ＜ ") & Format(anz_tan(i, j), "###0.000")
            Else
                Lbl_0104.Text = Format(cal_tan(i, j), "###0.000 ≧ ") & Format(anz_tan(i, j), "###0.000")
            End If
        End If

        If cal_sw5(i, j) = 0 Then
            Lbl_0105.Text = Format(cal_sen1(i, j), "###0.000 ＜ ") & Format(anz_sen1(i, j), "###0.000")
        Else
            Lbl_0105.Text = Format(cal_sen1(i, j), "###0.000 ≧ ") & Format(anz_sen1(i, j), "###0.000")
        End If
        If cal_sw6(i, j) = 0 Then
            Lbl_0106.Text = Format(cal_sen2(i, j), "###0.000 ＜ ") & Format(anz_sen2(i, j), "###0.000")
        Else
            Lbl_0106.Text = Format(cal_sen2(i, j), "###0.000 ≧ ") & Format(anz_sen2(i, j), "###0.000")
        End If
        If cal_sw7(i, j) = 0 Then
            Lbl_0107.Text = Format(cal_nuke(i, j), "###0.000 ≧ ") & Format(anz_nuke(i, j), "###0.000")
        Else
            Lbl_0107.Text = Format(cal_nuke(i, j), "###0.000 ＜ ") & Format(anz_nuke(i, j), "###0.000")
        End If


        '----
        If cal_sw1(i, j) = 0 Then
            Lbl_0201.Text = "○"
        Else
            Lbl_0201.Text = "×"
        End If
        If cal_sw2(i, j) = 0 Then
            Lbl_0202.Text = "○"
        Else
            Lbl_0202.Text = "×"
        End If
        If cal_sw3(i, j) = 0 Then
            Lbl_0203.Text = "○"
        Else
            Lbl_0203.Text = "×"
        End If

        If cinf.Tp = 2 Then
            If cal_sw8(i, j) = 0 Then
                Lbl_0204.Text = "○"
            Else
                Lbl_0204.Text = "×"
            End If
        Else
            If cal_sw4(i, j) = 0 Then
                Lbl_0204.Text = "○"
            Else
                Lbl_0204.Text = "×"
            End If
        End If

        If cal_sw5(i, j) = 0 Then
            Lbl_0205.Text = "○"
        Else
            Lbl_0205.Text = "×"
        End If
        If cal_sw6(i, j) = 0 Then
            Lbl_0206.Text = "○"
        Else
            Lbl_0206.Text = "×"
        End If
        If cal_sw7(i, j) = 0 Then
            Lbl_0207.Text = "○"
        Else
            Lbl_0207.Text = "×"
        End If

        ' The blanking runs after every row is filled, so it overrides those rows: Tp 0 hides rows
        ' 6 and 7, and Tp 2 hides rows 5 to 7 along with their marks.
        If cinf.Tp = 0 Then
            For k = 0 To 3
                Label12.Text = "せん断"
                Label13.Text = ""
                Label14.Text = ""
                Lbl_0106.Text = ""
                Lbl_0107.Text = ""
                Lbl_0206.Text = ""
                Lbl_0207.Text = ""
            Next
        ElseIf cinf.Tp = 2 Then
            For k = 0 To 3
                Label11.Text = "内部応力"
                Label12.Text = ""
                Label13.Text = ""
                Label14.Text = ""
                Lbl_0105.Text = ""
                Lbl_0106.Text = ""
                Lbl_0107.Text = ""
                Lbl_0205.Text = ""
                Lbl_0206.Text = ""
                Lbl_0207.Text = ""
            Next
        End If
        ' Label3 names case j; values outside 0–3 leave it unchanged.
        Select Case j
            Case 0
                Label3.Text = "波圧時・波の山"
            Case 1
                Label3.Text = "波圧時・波の谷"
            Case 2
                Label3.Text = "地震時・港外側"
            Case 3
                Label3.Text = "地震時・港内側"
        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds the option states for the newly selected tab, first enabling and unchecking every
    ''' button so that no state from the previous tab carries over.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        Dim ks, kt, sw As Integer
        kt = TabControl1.SelectedIndex
        Opt_1001.Enabled = True
        Opt_1002.Enabled = True
        Opt_1003.Enabled = True
        Opt_1004.Enabled = True
        Opt_1001.Checked = False
        Opt_1002.Checked = False
        Opt_1003.Checked = False
        Opt_1004.Checked = False
        ' Checking the first enabled case fires CheckedChanged and calls set_ans before the labels
        ' are cleared below. The call after the clearing fills them again, so the labels stay
        ' blank only when every case is disabled.
        sw = -1
        For ks = 0 To 3
            If cinf.ks(kt, ks) = 1 Then
                If ks = 0 Then
                    Opt_1001.Enabled = False
                End If
                If ks = 1 Then
                    Opt_1002.Enabled = False
                End If
                If ks = 2 Then
                    Opt_1003.Enabled = False
                End If
                If ks = 3 Then
                    Opt_1004.Enabled = False
                End If
            Else
                If sw < 0 Then
                    If ks = 0 Then
                        Opt_1001.Checked = True
                    End If
                    If ks = 1 Then
                        Opt_1002.Checked = True
                    End If
                    If ks = 2 Then
                        Opt_1003.Checked = True
                    End If
                    If ks = 3 Then
                        Opt_1004.Checked = True
                    End If
                    sw = ks
                End If
            End If
        Next

        Lbl_0101.Text = ""
        Lbl_0102.Text = ""
        Lbl_0103.Text = ""
        Lbl_0104.Text = ""
        Lbl_0105.Text = ""
        Lbl_0106.Text = ""
        Lbl_0107.Text = ""
        Lbl_0201.Text = ""
        Lbl_0202.Text = ""
        Lbl_0203.Text = ""
        Lbl_0204.Text = ""
        Lbl_0205.Text = ""
        Lbl_0206.Text = ""
        Lbl_0207.Text = ""
        If sw >= 0 Then
            set_ans(kt, sw)
        End If
    End Sub

    ''' <summary>
    ''' Tab headers take their texts from cinf.wtl_name, so at least four tab pages must exist.
    ''' Resizing to 277 and back to 276, with a refresh after each, makes the control lay out and
    ''' redraw again at its final size with the new header texts.
    ''' </summary>
    Private Sub Dialog11_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        TabControl1.TabPages(0).Text = cinf.wtl_name(0)
        TabControl1.TabPages(1).Text = cinf.wtl_name(1)
        TabControl1.TabPages(2).Text = cinf.wtl_name(2)
        TabControl1.TabPages(3).Text = cinf.wtl_name(3)
        TabControl1.SizeMode = TabSizeMode.Fixed
        TabControl1.Size = New Size(714, 277)
        TabControl1.Refresh()
        TabControl1.SizeMode = TabSizeMode.Fixed
        TabControl1.Size = New Size(714, 276)
        TabControl1.Refresh()
    End Sub

End Class

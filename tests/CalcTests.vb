Imports System.Reflection

'安定計算, 結果, 印刷, 更新, バージョン情報, 改訂履歴 (ライセンスの判定の裏の処理を Form1 自身の処理で呼ぶ)
Public Class CalcTests
    Implements IDisposable

    ' 表示された MsgBox の本文 (閉じたもの)
    Private ReadOnly msgs As New List(Of String)
    Private ReadOnly tm As New Timer With {.Interval = 50}

    Public Sub New()
        ' Mono の MsgBox は MessageBoxForm: 本文を記録して閉じる
        AddHandler tm.Tick, Sub()
                                For Each frm As Form In Application.OpenForms
                                    If frm.GetType().Name = "MessageBoxForm" AndAlso frm.Visible Then
                                        msgs.Add(CStr(frm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm)))
                                        frm.Close()
                                        Exit For
                                    End If
                                Next
                            End Sub
        tm.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tm.Dispose()
    End Sub

    ' 開始して, 前回の結果と帳票を消す
    Private Function Start() As Form1
        Dim f As Form1 = StartForm()
        For Each p As String In Directory.GetFiles(CDMB_PATH, "*.PDT")
            File.Delete(p)
        Next
        File.Delete("CAL_ANZ.DAT")
        Return f
    End Function

    ' ブロック 1 つ (矩形, 単位重量 23), 潮位 0 のケース 0 と 2, 滑動の安全率 (常時) 1.3; 保存済み (ORG) とする
    Private Sub SetDesign(ByVal f As Form1, ByVal kijyun As Integer)
        If kijyun = 0 Then f.Opt_0101.Checked = True Else f.Opt_0102.Checked = True
        f.Chk_0103.Checked = True
        f.Chk_0105.Checked = True
        f.Txt_0105.Text = "1.3"
        cbdy.bl(0).a.Tp = 1
        cbdy.bl(0).b.Gy = -3
        cbdy.bl(0).b.x(0) = 4
        cbdy.bl(0).b.y(0) = 3
        cbdy.bl(0).b.wt(0) = 23
        csji.masatu = 0.6
        Saved(f, "ORG")
    End Sub

    ' 画面の値を取り込んで CDMBJKN/CDMBBLK.name を書く
    Private Sub Saved(ByVal f As Form1, ByVal name As String)
        Dim sw As Integer
        CallPrivate(f, "put_sekkei_jk")
        CallPrivate(f, "put_keisuu_jk")
        savefile(name, 1, sw)
    End Sub

    ' 潮位 s, ケース k, 行 r の計算値 s + k/10 + r/100, 許容値 9, 判定 r Mod 2 (7 行目は 5 項目)
    Private Sub WriteCalAnz()
        Dim lines As New List(Of String)
        For s As Integer = 0 To 3
            For k As Integer = 0 To 3
                For r As Integer = 0 To 7
                    lines.Add((s + k / 10 + r / 100) & If(r = 6, ",0,0", "") & ",9," & (r Mod 2))
                Next
            Next
        Next
        File.WriteAllLines("CAL_ANZ.DAT", lines)
    End Sub

    <Fact>
    Public Sub CalculationShowsResultsInDialog10ForKijyun0()
        Dim f As Form1 = Start()
        Try
            SetDesign(f, 0)
            Dim sliding As String = "", judge As String = "", quake As String = ""
            WhenDialogShows(Of Dialog10)(Sub(d)
                                             sliding = d.Lbl_0101.Text
                                             judge = d.Lbl_0201.Text
                                             quake = d.Opt_1003.Text
                                             d.Cancel_Button.PerformClick()
                                         End Sub)
            CallPrivate(f, "cal_Click")
            Assert.EndsWith("≧ 1.300", sliding)
            Assert.Equal("○", judge)
            Assert.Equal("変動状態・港外側", quake)
            Assert.True(f.Enabled)
            Assert.Empty(msgs)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FailingStepStopsTheChainAndReenablesTheWindow()
        Dim f As Form1 = Start()
        Try
            SetDesign(f, 1)
            File.WriteAllText("CAL_BLK.EXE", "#!/bin/sh" & vbLf & "exit 1" & vbLf)
            Process.Start("chmod", "+x CAL_BLK.EXE").WaitForExit()
            CallPrivate(f, "cal_Click")
            Assert.Equal({"壁体重量(計算)で異常終了しました。"}, msgs)
            Assert.True(File.Exists("PRN_KJZ.PDT"))
            Assert.False(File.Exists("PRN_BLK.PDT"))
            Assert.False(File.Exists("CAL_ANZ.DAT"))
            Assert.True(f.Enabled)
        Finally
            File.Copy("AutoVerUp.exe", "CAL_BLK.EXE", True)
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ResultsMenuShowsDialog11ReadingCalAnz()
        Dim f As Form1 = Start()
        Try
            SetDesign(f, 1)
            Saved(f, "CAL")
            WriteCalAnz()
            Dim rows As String = ""
            WhenDialogShows(Of Dialog11)(Sub(d)
                                             d.Opt_1003.Checked = True
                                             rows = d.Label3.Text & "|" & d.Lbl_0101.Text & "|" & d.Lbl_0102.Text & "|" & d.Lbl_0202.Text
                                             d.Cancel_Button.PerformClick()
                                         End Sub)
            CallPrivate(f, "結果ToolStripMenuItem_Click", f, EventArgs.Empty)
            Assert.Equal("地震時・港外側|0.200 ≧ 9.000|0.210 ＜ 9.000|×", rows)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Dialog10ReadsTheSameFileWithPermanentAndVariableNames()
        Dim f As Form1 = Start()
        Try
            WriteCalAnz()
            ' 潮位 2 のケース 1 だけを計算した
            cinf.kt(2) = 0
            cinf.ks(2, 1) = 0
            Using d As New Dialog10
                d.Show()
                Dim first As String = d.Label3.Text & "|" & d.Lbl_0101.Text
                d.Opt_1004.Checked = True
                Assert.Equal("波圧時・波の谷|2.100 ≧ 9.000", first)
                Assert.Equal("変動状態・港内側|2.300 ≧ 9.000", d.Label3.Text & "|" & d.Lbl_0101.Text)
            End Using
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ResultsMenuRefusesWhenNotCalculatedOrDataChanged()
        Dim f As Form1 = Start()
        Try
            SetDesign(f, 1)
            CallPrivate(f, "結果ToolStripMenuItem_Click", f, EventArgs.Empty)
            Saved(f, "CAL")
            WriteCalAnz()
            f.Txt_0105.Text = "1.5"
            CallPrivate(f, "結果ToolStripMenuItem_Click", f, EventArgs.Empty)
            Assert.Equal(2, msgs.Count)
            Assert.StartsWith("未計算", msgs(0))
            Assert.Contains("データが更新されています", msgs(1))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub PrintRunsTheViewerAndReportsFailureWithoutReports()
        Dim f As Form1 = Start()
        Try
            SetDesign(f, 1)
            Saved(f, "CAL")
            WriteCalAnz()
            CallPrivate(f, "printout_Click")
            File.WriteAllText("PRN_SJK.PDT", "report")
            CallPrivate(f, "printout_Click")
            Assert.Equal({"帳票印刷で異常終了しました。"}, msgs)
            Assert.True(f.Enabled)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UpdateRunsTheUpdaterAndReturns()
        Dim f As Form1 = Start()
        Try
            CallPrivate(f, "MenuItem_Update_Click", f, EventArgs.Empty)
            Assert.False(f.IsDisposed)
            Assert.Empty(msgs)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsVersionAndLicenceAndChangesNothing()
        Dim f As Form1 = Start()
        Try
            Dim ver As String = "", lic As String = ""
            WhenDialogShows(Of frmAbout)(Sub(d)
                                             ver = d.Lbl_Ver.Text
                                             lic = d.Lbl_License.Text
                                             d.OK_Button.PerformClick()
                                         End Sub)
            CallPrivate(f, "MenuItem_HelpV_Click", f, EventArgs.Empty)
            Assert.Equal(" Ver3.0.0", ver)
            Assert.StartsWith("ライセンス: 未認証", lic)
            Assert.Equal(-1, SP_MODE)
            Assert.False(f.安定計算ToolStripMenuItem.Enabled)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RevisionRecordOpensTheFileNamedOnLine7()
        Dim f As Form1 = Start()
        Try
            CallPrivate(f, "MenuItem_RevRec_Click", f, EventArgs.Empty)
            Assert.True(File.Exists(File.ReadAllLines("AutoVerUp.inf")(6)))
            ' ここでは文書を開くものがないので, システムの断りが表示される
            Assert.Single(msgs)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class

'主画面 (Form1) のジョブ: 起動、表示切替、基本条件の入力、ファイル
Public Class MainWindowTests
    Private Shared Function TempDir() As String
        ' The "N" format gives the GUID as 32 hex digits with no dashes, so each call gets its own
        ' empty folder. BsjRoundTripKeepsEachValue deletes it.
        Dim d As String = Path.Combine(Path.GetTempPath(), "cdmb_test_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    <Fact>
    Public Sub StartShowsBasicConditionsUnlicensed()
        Dim f As Form1 = StartForm()
        Try
            ' The title ends with the SystemVer set in StartForm and the untitled marker.
            Assert.Equal("深層混合処理3-防波堤 Ver3.0.0 - 無題", f.Text)
            Assert.True(f.Tab_01.Visible)
            Assert.False(f.Pic_01.Visible)
            Assert.True(f.Tsb_01.Checked)
            ' ライセンス無し: 安定計算メニューと計算ボタンは使用不可
            Assert.Equal(-1, SP_MODE)
            Assert.False(f.安定計算ToolStripMenuItem.Enabled)
            Assert.False(f.ToolStripButton4.Enabled)
            ' input_data の既定値が表示される
            Assert.Equal(Format(cinf.wtl(0), "###0.000"), f.Txt_0115.Text)
            Assert.Equal(cinf.wtl_name(0), f.Txt_0130.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub NetworkKeyAsksTheLicenceServerWhichRefuses()
        Dim key As String = Path.Combine(ProgramDir, "AECPRO.KEY")
        ' The key file is written before StartForm reads it and deleted in Finally. Its second
        ' line "2" becomes NetMode 2.
        File.WriteAllLines(key, {"ABCDEFGHIJKL", "2"})
        Dim f As Form1 = Nothing
        Try
            f = StartForm()
            Assert.Equal(2, NetMode)
            Assert.Equal(-1, SP_MODE)
            Assert.False(f.安定計算ToolStripMenuItem.Enabled)
            Assert.False(f.ToolStripButton4.Enabled)
            ' バージョン情報を閉じた後も使用不可のまま
            WhenDialogShows(Of frmAbout)(Sub(d) d.OK_Button.PerformClick())
            f.MenuItem_HelpV.PerformClick()
            Assert.False(f.安定計算ToolStripMenuItem.Enabled)
            Assert.False(f.ToolStripButton4.Enabled)
        Finally
            If f IsNot Nothing Then f.Dispose()
            File.Delete(key)
        End Try
    End Sub

    <Fact>
    Public Sub TickedVersionCheckRunsTheUpdaterBeforeTheMainWindow()
        ' 実行を記録して 3 (AutoVerUp が引き継ぐ) で終わる更新プログラム
        Dim updater As String = Path.Combine(ProgramDir, "AutoVerUp.exe")
        Dim ran As String = Path.Combine(ProgramDir, "updater.ran")
        ' The script records that it ran and exits with 3.
        File.WriteAllText(updater, "#!/bin/sh" & vbLf & "echo > updater.ran" & vbLf & "exit 3" & vbLf)
        ' chmod makes it executable.
        Process.Start("chmod", "+x " & updater).WaitForExit()
        ' VerCheckFlag is set in the program's saved settings so that start-up runs the check.
        SaveSetting("Cdmb_win3", "Settings", "VerCheckFlag", "True")
        Try
            ' Start-up through Sub Main can only be seen in a separate process. It waits up to 60
            ' s and kills the process if it has not ended.
            Dim p As Process = Process.Start("mono", Path.Combine(ProgramDir, "WindowsApplication1.exe"))
            Dim ended As Boolean = p.WaitForExit(60000)
            If Not ended Then p.Kill()
            Assert.True(File.Exists(ran))
            Assert.True(ended)
        Finally
            ' The flag is set back to False and the script is overwritten with PRN_SJK.EXE, so
            ' later starts find no script at that name.
            SaveSetting("Cdmb_win3", "Settings", "VerCheckFlag", "False")
            File.Copy(Path.Combine(ProgramDir, "PRN_SJK.EXE"), updater, True)
            File.Delete(ran)
        End Try
    End Sub

    <Fact>
    Public Sub ToolbarAndMenuSwitchViews()
        Dim f As Form1 = StartForm()
        Try
            ' Tsb_02 shows the picture, hides the tabs, and unchecks Tsb_01.
            f.Tsb_02.PerformClick()
            Assert.True(f.Pic_01.Visible)
            Assert.False(f.Tab_01.Visible)
            Assert.True(f.Btn_0201.Visible)
            Assert.False(f.Tsb_01.Checked)
            f.改良体ToolStripMenuItem.PerformClick()
            Assert.True(f.Btn_0302.Visible)
            Assert.False(f.Btn_0201.Visible)
            f.寸法線ToolStripMenuItem.PerformClick()
            Assert.True(f.Btn_0704.Visible)
            f.Tsb_08.PerformClick()
            Assert.True(f.Tab_08.Visible)
            Assert.False(f.Pic_01.Visible)
            f.基本条件ToolStripMenuItem.PerformClick()
            Assert.True(f.Tab_01.Visible)
            Assert.False(f.Tab_08.Visible)
            ' 安全率法では部分係数は選べず、見出しは常時/地震時
            f.Opt_0102.Checked = True
            Assert.False(f.Tsb_08.Enabled)
            Assert.Equal("地震時", f.Gpb_gm0028.Text)
            Assert.Contains(" 地震時 ", f.Lbl_0301.Text)
            f.Opt_0101.Checked = True
            Assert.True(f.Tsb_08.Enabled)
            Assert.Equal("変動状態", f.Gpb_gm0028.Text)
            Assert.Contains("変動状態", f.Lbl_0301.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TypedValuesGoIntoDataAndComeBack()
        Dim f As Form1 = StartForm()
        Try
            f.Txt_0120.Text = "テスト業務"
            f.Txt_0105.Text = "1.3"
            f.Opt_0104.Checked = True
            f.Txt_0808.Text = "1.25"
            ' Switching view with Tsb_02 copies the typed values into cinf, canz and bb_tento.
            f.Tsb_02.PerformClick()
            Assert.Equal("テスト業務", cinf.gyoumu)
            Assert.Equal(1.3, canz(0).katudou)
            Assert.Equal(1, cinf.Tp)
            Assert.Equal(1.25, bb_tento(0).S)
            f.Tsb_01.PerformClick()
            Assert.Equal("テスト業務", f.Txt_0120.Text)
            f.Tsb_08.PerformClick()
            ' The value comes back reformatted to three decimals ("1.250").
            Assert.Equal("1.250", f.Txt_0808.Text)

            ' 潮位タブ: 表示中のタブの値はそのタブの行に入り、戻ると再表示される
            f.Tsb_01.PerformClick()
            f.Tab_01.SelectedTab = f.Tab_P002
            f.Txt_0343.Text = "12.5"
            ' Leaving tab index 0 stores 12.5 in csin(0, 0). Tab 1 then shows its own 0.000, and
            ' going back shows 12.500.
            f.Tab_0101.SelectedIndex = 1
            Assert.Equal(12.5, csin(0, 0).hanryoku)
            Assert.Equal("0.000", f.Txt_0343.Text)
            f.Tab_0101.SelectedIndex = 0
            Assert.Equal("12.500", f.Txt_0343.Text)
            ' 波圧と動水圧は別の列に保存される
            f.Txt_0331.Text = "7"
            ' After Opt_0306 the box's 7 is in nami(0, 0).haatu(0).
            f.Opt_0306.PerformClick()
            Assert.Equal(7, nami(0, 0).haatu(0))
            Assert.Equal("港外", f.Lbl_0302.Text)
            f.Txt_0331.Text = "3"
            ' After Opt_0305, 3 is in nami(0, 2).dousui(0) and the box shows 7.000 again.
            f.Opt_0305.PerformClick()
            Assert.Equal(3, nami(0, 2).dousui(0))
            Assert.Equal("7.000", f.Txt_0331.Text)
            ' 選ばれている方をもう一度押しても、表示も保存された値も変わらない
            f.Txt_0331.Text = "8"
            ' An already checked option does not change Checked, so no CheckedChanged handler
            ' runs. The text stays "8" and dousui keeps 3.
            f.Opt_0305.PerformClick()
            Assert.Equal("8", f.Txt_0331.Text)
            Assert.Equal(3, nami(0, 2).dousui(0))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CheckedLoadCasesGiveTideLevelAndCaseFlags()
        Dim f As Form1 = StartForm()
        Try
            For Each c As CheckBox In New CheckBox() {f.Chk_0103, f.Chk_0104, f.Chk_0105, f.Chk_0106, f.Chk_0107, f.Chk_0108, f.Chk_0109, f.Chk_0110,
                                                     f.Chk_0111, f.Chk_0112, f.Chk_0113, f.Chk_0114, f.Chk_0115, f.Chk_0116, f.Chk_0117, f.Chk_0118}
                ' All 16 load-case boxes are cleared, so only the ones checked below count.
                c.Checked = False
            Next
            ' 潮位1 (L.W.L) の地震時・港内側だけを計算する
            f.Chk_0110.Checked = True
            ' put_sekkei_jk derives ks, kt and kj from the boxes. With only Chk_0110 this gives
            ' ks(1, 2) = 1, ks(1, 3) = 0, kt = {1, 0, 1, 1} and kj = {1, 0}.
            CallPrivate(f, "put_sekkei_jk")
            Assert.Equal(0, cinf.ks(1, 3))
            Assert.Equal(1, cinf.ks(1, 2))
            Assert.Equal({1, 0, 1, 1}, {cinf.kt(0), cinf.kt(1), cinf.kt(2), cinf.kt(3)})
            Assert.Equal({1, 0}, {cinf.kj(0), cinf.kj(1)})
            ' 潮位3 の常時・波の山を加えると常時の組も計算対象
            f.Chk_0115.Checked = True
            ' Adding Chk_0115 turns kt(3) and kj(0) to 0.
            CallPrivate(f, "put_sekkei_jk")
            Assert.Equal({1, 0, 1, 0}, {cinf.kt(0), cinf.kt(1), cinf.kt(2), cinf.kt(3)})
            Assert.Equal({0, 0}, {cinf.kj(0), cinf.kj(1)})
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ChangedDataIsDetectedAgainstTheSnapshot()
        Dim f As Form1 = StartForm()
        Dim o As Integer
        Try
            ' 起動直後は ORG と同じ
            CallPrivate(f, "put_sekkei_jk")
            ' Mode 1 writes the EDT snapshot. chk_data is True only when it differs from ORG.
            savefile("EDT", 1, o)
            Assert.False(chk_data("EDT", "ORG"))
            ' 値を変えると変更あり
            f.Txt_0119.Text = "2.5"
            CallPrivate(f, "put_sekkei_jk")
            savefile("EDT", 1, o)
            Assert.True(chk_data("EDT", "ORG"))
            ' 元に戻すと変更なし
            f.Txt_0119.Text = "0"
            CallPrivate(f, "put_sekkei_jk")
            savefile("EDT", 1, o)
            Assert.False(chk_data("EDT", "ORG"))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub BsjRoundTripKeepsEachValue()
        Dim f As Form1 = StartForm()
        Dim o As Integer
        Dim d As String = TempDir()
        Try
            f.Txt_0120.Text = "往復"
            f.Opt_0102.Checked = True
            f.Opt_0105.Checked = True
            f.Txt_0101.Text = "78.5"
            f.Txt_0114.Text = "1.7"
            f.Chk_0102.Checked = Not f.Chk_0102.Checked
            f.Chk_0112.Checked = Not f.Chk_0112.Checked
            f.Txt_0131.Text = "LWL2"
            f.Txt_0117.Text = "-1.25"
            f.Opt_0203.Checked = True
            f.Opt_0212.Checked = True
            f.Txt_0329.Text = "4.5"
            f.Txt_0316.Text = "内郭A"
            f.Txt_0862.Text = "1.375"
            ' Both put_ methods are needed, since they copy different boxes. CHK keeps that state,
            ' and mode 0 writes rt.BSJ and rt.BBJ.
            CallPrivate(f, "put_sekkei_jk")
            CallPrivate(f, "put_keisuu_jk")
            savefile("CHK", 1, o)
            savefile(Path.Combine(d, "rt"), 0, o)
            Assert.True(File.Exists(Path.Combine(d, "rt.BSJ")))
            Assert.True(File.Exists(Path.Combine(d, "rt.BBJ")))

            ' input_data resets the data before openfile, so anything asserted afterwards was read
            ' from the files.
            input_data()
            openfile(Path.Combine(d, "rt"))
            ' The set_ methods copy the data back into the boxes. Txt_0101 comes back as typed,
            ' while Txt_0117 is reformatted to "-1.250".
            CallPrivate(f, "set_sekkei_jk")
            CallPrivate(f, "set_keisuu_jk")
            Assert.Equal("往復", f.Txt_0120.Text)
            Assert.True(f.Opt_0102.Checked)
            Assert.True(f.Opt_0105.Checked)
            Assert.Equal("78.5", f.Txt_0101.Text)
            Assert.Equal("1.7", f.Txt_0114.Text)
            Assert.Equal("LWL2", f.Txt_0131.Text)
            Assert.Equal("-1.250", f.Txt_0117.Text)
            Assert.True(f.Opt_0203.Checked)
            Assert.True(f.Opt_0212.Checked)
            Assert.Equal("4.500", f.Txt_0329.Text)
            Assert.Equal("内郭A", f.Txt_0316.Text)
            Assert.Equal("1.375", f.Txt_0862.Text)
            ' 全ての保存値が同じに戻る
            CallPrivate(f, "put_sekkei_jk")
            CallPrivate(f, "put_keisuu_jk")
            savefile("EDT", 1, o)
            ' Comparing the CHK and EDT snapshots checks every saved value, not only the boxes
            ' asserted above.
            Assert.False(chk_data("CHK", "EDT"))
        Finally
            f.Dispose()
            Directory.Delete(d, True)
        End Try
    End Sub
    <Fact>
    Public Sub OptionsEnableTheirBoxes()
        Dim f As Form1 = StartForm()
        Try
            ' 杭式だけが改良率を使う (Mono でも最後に選んだボタンの状態になる)
            f.Opt_0105.Checked = True
            ' Opt_0105 enables Txt_0101 and shows Pic_0102. Opt_0103 swaps both.
            Assert.True(f.Txt_0101.Enabled)
            Assert.False(f.Txt_0103.Enabled)
            Assert.True(f.Pic_0102.Visible)
            f.Opt_0103.Checked = True
            Assert.False(f.Txt_0101.Enabled)
            Assert.True(f.Txt_0103.Enabled)
            Assert.False(f.Pic_0102.Visible)
            ' 相対水位は施工法 1 だけ
            f.Opt_0202.Checked = True
            Assert.False(f.Txt_0205.Enabled)
            f.Opt_0201.Checked = True
            Assert.True(f.Txt_0205.Enabled)
            ' 検討しないときは仮設鋼矢板の入力は使えない
            f.Chk_0201.Checked = False
            Assert.False(f.Gpb_0201.Enabled)
            Assert.False(f.Txt_0201.Enabled)
            ' 波圧を計算で求めるときは入力不可
            f.Opt_0301.Checked = True
            f.Opt_0303.Checked = True
            ' With Opt_0301, Opt_0303 disables the pressure box and Opt_0304 enables it.
            Assert.False(f.Txt_0331.Enabled)
            f.Opt_0304.Checked = True
            Assert.True(f.Txt_0331.Enabled)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class

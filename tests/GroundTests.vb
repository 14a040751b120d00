'地表面 (Dialog2) と支持層 (Dialog1)
Public Class GroundTests
    ' .bsj に保存し、データを初期化してから読み戻す
    Private Sub SaveAndReopen()
        Dim p As String = Path.Combine(Path.GetTempPath(), "ground_test")
        Dim sw As Integer = 0
        savefile(p, 0, sw)
        input_data()
        openfile(p)
    End Sub

    <Fact>
    Public Sub GroundSlopesTypedAreSavedAndShownAgain()
        Dim f As Form1 = StartForm()
        Try
            cthk.g_keisya = 1.0
            WhenDialogShows(Of Dialog2)(Sub(d)
                                            d.Txt_0101.Text = "2.5"
                                            d.Txt_0102.Text = ""
                                            d.OK_Button.PerformClick()
                                        End Sub)
            f.Tsb_04.PerformClick()
            SaveAndReopen()
            Assert.Equal(2.5, cthk.n_keisya)
            Assert.Equal(0.0, cthk.g_keisya)
            Dim shown As String = Nothing
            WhenDialogShows(Of Dialog2)(Sub(d)
                                            shown = d.Txt_0101.Text
                                            d.Cancel_Button.PerformClick()
                                        End Sub)
            f.Tsb_04.PerformClick()
            Assert.Equal("2.5", shown)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub BearingLayerTypedIsSavedWithFactorsFromAngle()
        Dim f As Form1 = StartForm()
        Try
            Dim nr As String = Nothing, nq As String = Nothing
            WhenDialogShows(Of Dialog1)(Sub(d)
                                            d.Opt_0102.Checked = True
                                            d.Txt_0107.Text = "30"
                                            nr = d.Txt_0108.Text
                                            nq = d.Txt_0109.Text
                                            d.Txt_0105.Text = "12.5"
                                            d.Txt_0103.Text = "abc"
                                            d.Chk_0101.Checked = False
                                            d.OK_Button.PerformClick()
                                        End Sub)
            f.Tsb_05.PerformClick()
            Assert.Equal("15.67", nr)
            Assert.Equal("18.40", nq)
            SaveAndReopen()
            Assert.Equal(1, csji.Tp)
            Assert.Equal(30.0, csji.n_masatu)
            Assert.Equal(15.67, csji.keisuu_nr)
            Assert.Equal(18.4, csji.keisuu_nq)
            Assert.Equal(12.5, csji.nentyaku)
            Assert.Equal(0, csji.enuti)
            Assert.Equal(0, csji.Kt)
        Finally
            f.Dispose()
        End Try
    End Sub

    ' 開いた時は保存値のまま。角度を変えた組だけ keisan で埋まる
    <Fact>
    Public Sub AngleChangeFillsOnlyItsOwnSet()
        Dim f As Form1 = StartForm()
        Try
            csji.n_masatu = 30.0
            csji.keisuu_nr = 12.3
            Dim d As New Dialog1
            WhenDialogShows(Of Dialog1)(Sub(dd)
                                            dd.Txt_0110.Text = "30"
                                            dd.Cancel_Button.PerformClick()
                                        End Sub)
            d.ShowDialog()
            Assert.Equal("12.3", d.Txt_0108.Text)
            Assert.Equal("15.67", d.Txt_0111.Text)
            Assert.Equal("18.40", d.Txt_0112.Text)
            d.Dispose()
        Finally
            f.Dispose()
        End Try
    End Sub

    ' キャンセルと閉じるボックスは何も変えず Cancel を返す
    <Fact>
    Public Sub CancelAndCloseBoxLeaveDataUntouched()
        Dim f As Form1 = StartForm()
        Try
            Dim before As cdm_sji = csji
            Dim beforeThk As cdm_thk = cthk
            Dim d1 As New Dialog1
            WhenDialogShows(Of Dialog1)(Sub(d)
                                            d.Opt_0102.Checked = True
                                            d.Txt_0107.Text = "35"
                                            d.Txt_0101.Text = "18"
                                            d.Chk_0103.Checked = False
                                            d.Cancel_Button.PerformClick()
                                        End Sub)
            Assert.Equal(DialogResult.Cancel, d1.ShowDialog())
            Assert.Equal(before, csji)
            Dim d2 As New Dialog2
            WhenDialogShows(Of Dialog2)(Sub(d)
                                            d.Txt_0101.Text = "9"
                                            d.Close()
                                        End Sub)
            Assert.Equal(DialogResult.Cancel, d2.ShowDialog())
            Assert.Equal(beforeThk, cthk)
            d1.Dispose()
            d2.Dispose()
        Finally
            f.Dispose()
        End Try
    End Sub
End Class

'上部工 Btn_0201 (追加) と Dialog5 (ケーソン・型枠・スパンブロック)
Public Class CaissonTests
    ' Btn_0201 → Dialog5 で隔室 2 つ・両側フーチングのケーソンを左下 (2, -10) に追加する (空欄と数字でない欄は 0)
    Private Sub AddCaisson(ByVal f As Form1)
        WhenDialogShows(Of Dialog5)(Sub(d)
                                        d.Txt_Nm.Text = "ケーソン"
                                        d.Txt_Gx.Text = "2" : d.Txt_Gy.Text = "-10"
                                        d.Txt_Ah0.Text = "8" : d.Txt_Ah1.Text = "" : d.Txt_Ah2.Text = "1"
                                        d.Txt_Ab0.Text = "12" : d.Txt_Ab1.Text = "1" : d.Txt_Ab2.Text = "x"
                                        d.Nud_Anb.Value = 2
                                        d.Txt_Abs0.Text = "5.5" : d.Txt_Abs1.Text = "5.5"
                                        d.OK_Button.PerformClick()
                                    End Sub)
        f.Btn_0201.PerformClick()
    End Sub

    <Fact>
    Public Sub AddCaissonWithBtn0201()
        Dim f As Form1 = StartForm()
        Try
            f.Tsb_02.PerformClick()
            cbdy.bl(0).a.Tp = 1     ' ｽﾛｯﾄ 0 は使用中、追加は 1 へ
            WhenDialogShows(Of Dialog5)(Sub(d)
                                            d.Txt_Ab0.Text = "12"
                                            d.Cancel_Button.PerformClick()
                                        End Sub)
            f.Btn_0201.PerformClick()
            Assert.Equal(-1, cbdy.bl(1).a.Tp)
            AddCaisson(f)
            With cbdy.bl(1).a
                Assert.Equal(2, .Tp)
                Assert.Equal(1, Blk_Name(1))
                Assert.Equal(0.0, .h(1))
                ' 外形 12 点、本体の左上は (Gx + b1, Gy + h0)、No 位置は本体上幅の中
                Assert.Equal(12, .npdmy)
                Assert.Equal(3.0, .xdmy(4))
                Assert.Equal(-2.0, .ydmy(4))
                Assert.Equal(9.0, .bx)
            End With
        Finally
            f.Dispose()
        End Try
    End Sub

    ' 編集 (mode 1) はﾌﾞﾛｯｸの値を出して書き換え、記号 Blk_Name (Dialog4 で変えるもの) はそのまま
    <Fact>
    Public Sub EditShowsValuesAndKeepsLetter()
        Dim f As Form1 = StartForm()
        Try
            f.Tsb_02.PerformClick()
            AddCaisson(f)
            Blk_Name(0) = 7
            body_no = 0
            Dim shown As String = Nothing
            WhenDialogShows(Of Dialog5)(Sub(d)
                                            shown = d.Txt_Ab0.Text
                                            d.Txt_Ab0.Text = "10"
                                            d.OK_Button.PerformClick()
                                        End Sub)
            Dim box As New Dialog5(1)
            Assert.Equal(DialogResult.OK, box.ShowDialog())
            box.Dispose()
            Assert.Equal("12", shown)
            Assert.Equal(13.0, cbdy.bl(0).a.xdmy(5))
            Assert.Equal(7, Blk_Name(0))
        Finally
            f.Dispose()
        End Try
    End Sub

    ' スパンブロック (Tp 8) は .cj3 で読んだスパンブロックがある時だけ選べ、その幅で左右反転して置く
    <Fact>
    Public Sub SpanBlockOnlyWithSpanBlocks()
        Dim f As Form1 = StartForm()
        Try
            f.Tsb_02.PerformClick()
            Dim n As Integer
            WhenDialogShows(Of Dialog5)(Sub(d)
                                            n = d.Cmb_Tp.Items.Count
                                            d.Cancel_Button.PerformClick()
                                        End Sub)
            f.Btn_0201.PerformClick()
            Assert.Equal(3, n)
            N_Sh_Blk = 1
            With Sh_Blk(0)
                .Bn = "消波" : .Bb = 4 : .Gx = 1.5 : .Gy = 1.5 : .Np = 4
                .py(2) = 3 : .px(3) = 4 : .py(3) = 3 : .px(4) = 3
            End With
            WhenDialogShows(Of Dialog5)(Sub(d)
                                            d.Cmb_Tp.SelectedIndex = 3
                                            d.Txt_Gx.Text = "20"
                                            d.Chk_RL.Checked = True
                                            d.OK_Button.PerformClick()
                                        End Sub)
            f.Btn_0201.PerformClick()
            Assert.Equal(8, cbdy.bl(0).a.Tp)
            ' 反転した隅 Gx + (Bb - px(4)) と No 位置 Gx + Bb - (Cx - Gx)
            Assert.Equal(21.0, cbdy.bl(0).e.x(0))
            Assert.Equal(22.5, cbdy.bl(0).e.bx)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class

Imports System.Drawing

'改良体 (Tsb_03): Dialog8, Btn_0302, kairyou_edit
Public Class KairyouTests
    ' Btn_0301 で Dialog8 を開き、act で入力して OK
    Private Sub Define(ByVal f As Form1, ByVal act As Action(Of Dialog8))
        ' The dialog is queued before the button is clicked, because Btn_0301 opens Dialog8
        ' modally. act fills the fields, then OK applies them.
        WhenDialogShows(Of Dialog8)(Sub(d)
                                        act(d)
                                        d.OK_Button.PerformClick()
                                    End Sub)
        f.Btn_0301.PerformClick()
    End Sub

    ' 矩形 (5, -20) 幅 10 高さ 8
    Private Sub Rect(ByVal d As Dialog8)
        ' Corner (5, -20) with width 10 and height 8 gives the opposite corner (15, -12), which
        ' Btn0301DefinesBodyAndDrawsIt checks at x(10)/y(10) and x(12)/y(12).
        d.Txt_0802.Text = "5"
        d.Txt_0803.Text = "-20"
        d.Txt_0804.Text = "10"
        d.Txt_0805.Text = "8"
    End Sub

    ' 世界座標 -> Pic_01 のピクセル
    Private Function Px(ByVal wx As Double, ByVal wy As Double) As Point
        ' Screen y grows downward, so y is taken from y_max. A world point at (x_min, y_max) lands
        ' on pixel (0, 0), and each world unit is D_scl pixels. CInt rounds to the nearest pixel.
        Return New Point(CInt((wx - x_min) * D_scl), CInt((y_max - wy) * D_scl))
    End Function

    <Fact>
    Public Sub Btn0301DefinesBodyAndDrawsIt()
        Dim f As Form1 = StartForm()
        Try
            ' Tsb_03 switches to the body screen, so Btn_0301 is available before Define clicks
            ' it.
            f.Tsb_03.PerformClick()
            Define(f, Sub(d)
                          Rect(d)
                          d.Txt_0801.Text = "改良体"
                          d.Txt_0806.Text = ""
                          d.Txt_0809.Text = "1.8"
                      End Sub)
            Dim b = cbdy.bl(0).b
            ' A rectangle gives Tp 7, while the polygon in CkjbFollowsBody gives 6.
            Assert.Equal(7, cbdy.bl(0).a.Tp)
            Assert.Equal("改良体", b.Nm)
            ' The expected values are 5 + 10 = 15 for the right edge and -20 + 8 = -12 for the
            ' top.
            Assert.Equal({5.0, -20.0, 15.0, -12.0}, {b.x(10), b.y(10), b.x(12), b.y(12)})
            Assert.Equal({0.0, 1.8}, {b.wt(0), b.wt(3)})
            ' 中心に緑のブロック名
            Dim p As Point = Px(b.bx, b.by)
            Dim bm As Bitmap = f.Pic_01.Image
            Dim lime As Integer = 0
            ' A 17 × 17 pixel square around the label is scanned, and a pixel counts as green when
            ' G > 200 while R and B are below 100. The label must lie at least 8 pixels inside the
            ' image, or GetPixel throws.
            For i = -8 To 8
                For j = -8 To 8
                    Dim c As Color = bm.GetPixel(p.X + i, p.Y + j)
                    If c.G > 200 And c.R < 100 And c.B < 100 Then lime += 1
                Next
            Next
            Assert.True(lime > 0)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Dialog8CancelAndCloseChangeNothing()
        Dim f As Form1 = StartForm()
        Try
            f.Tsb_03.PerformClick()
            Define(f, AddressOf Rect)
            Dim shown As String = ""
            ' Two passes are made: the first leaves by the Cancel button, the second by closing
            ' the form.
            For Each close As Boolean In {False, True}
                WhenDialogShows(Of Dialog8)(Sub(d)
                                                ' The dialog opens with the stored value shown to
                                                ' three decimals ("5.000"), which proves it was
                                                ' loaded from the defined body.
                                                shown = d.Txt_0802.Text
                                                d.Txt_0802.Text = "99"
                                                d.Txt_0814.Text = "3"
                                                d.Opt_0802.Checked = True
                                                If close Then d.Close() Else d.Cancel_Button.PerformClick()
                                            End Sub)
                f.Btn_0301.PerformClick()
                ' After either way out, the edits to Txt_0802, Txt_0814 and Opt_0802 are
                ' discarded. Tp stays 7, Gx stays 5, and ckjb.ds stays 0, even though Txt_0814
                ' feeds ds in WallTypeBodyDrawsPocket.
                Assert.Equal("5.000", shown)
                Assert.Equal(7, cbdy.bl(0).a.Tp)
                Assert.Equal(5.0, cbdy.bl(0).b.Gx)
                Assert.Equal(0.0, ckjb.ds)
            Next
        Finally
            f.Dispose()
        End Try
    End Sub

    ' 基本条件で壁式 (Opt_0104, cinf.Tp = 1): 矩形のみ、壁式の値が入り heki_dsp がポケットを描く
    <Fact>
    Public Sub WallTypeBodyDrawsPocket()
        Dim f As Form1 = StartForm()
        Try
            ' Opt_0104 sets cinf.Tp to 1, as asserted below and in
            ' TypedValuesGoIntoDataAndComeBack.
            f.Opt_0104.Checked = True
            f.Tsb_03.PerformClick()
            Dim polygon As Boolean = True, wall As Boolean = False
            Define(f, Sub(d)
                          ' Both flags are read while the dialog is open. In this mode the polygon
                          ' option is disabled and the wall group is enabled.
                          polygon = d.Opt_0802.Enabled
                          wall = d.Gpb_0803.Enabled
                          Rect(d)
                          ' Txt_0812, Txt_0813 and Txt_0814 become ckjb.Bl1 = 2, bs = 4 and ds =
                          ' 3.
                          d.Txt_0812.Text = "2"
                          d.Txt_0813.Text = "4"
                          d.Txt_0814.Text = "3"
                      End Sub)
            Assert.Equal(1, cinf.Tp)
            Assert.False(polygon)
            Assert.True(wall)
            Assert.Equal({2.0, 4.0, 3.0}, {ckjb.Bl1, ckjb.bs, ckjb.ds})
            ' ポケットの底 (上端から ds 下、前面から Bl1 .. Bl1 + bs) に白い点線
            Dim bm As Bitmap = f.Pic_01.Image
            ' x0 is the front face x = 5 and y0 is the top y = -12 in pixels, so (y_max - (-12))
            ' gives y_max + 12. Fix truncates rather than rounds.
            Dim x0 As Integer = Fix((5 - x_min) * D_scl), y0 As Integer = Fix((y_max + 12) * D_scl)
            Dim white As Integer = 0
            ' The scan runs from Bl1 = 2 to Bl1 + bs = 6 units right of the front face, on the row
            ' ds = 3 units below the top. The line is dotted, so more than 3 white pixels is
            ' enough.
            For i = x0 + Fix(2 * D_scl) To x0 + Fix(6 * D_scl)
                If bm.GetPixel(i, y0 + Fix(3 * D_scl)).ToArgb() = Color.White.ToArgb() Then white += 1
            Next
            Assert.True(white > 3)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Btn0302MovesBodyAndRightClickCancels()
        Dim f As Form1 = StartForm()
        Try
            f.Tsb_03.PerformClick()
            Define(f, AddressOf Rect)
            f.Btn_0302.PerformClick()
            ' Btn_0302 only prompts in the status bar and waits for clicks.
            Assert.Equal("移動する改良体を選択してください。", f.ToolStripStatusLabel1.Text)
            ' 選択 (ブロック名), 基準点 (左下の角), 移動先 (+2, +1.5)
            For Each w As Point In {Px(cbdy.bl(0).b.bx, cbdy.bl(0).b.by), Px(5, -20), Px(7, -18.5)}
                CallPrivate(f, "kairyou_edit", 1, w.X, w.Y)
            Next
            ' Clicks pass through rounded pixels, so the position is compared to one decimal
            ' place.
            Assert.Equal(7.0, cbdy.bl(0).b.Gx, 1)
            Assert.Equal(-18.5, cbdy.bl(0).b.Gy, 1)
            ' The right edge x(12) moves with the body and stays Gx + 10.
            Assert.Equal(cbdy.bl(0).b.Gx + 10, cbdy.bl(0).b.x(12))
            ' ckjb も一緒に動く
            Assert.Equal({cbdy.bl(0).b.Gx, cbdy.bl(0).b.Gy}, {ckjb.x, ckjb.d})
            ' Finishing the move returns ed_mode to 0.
            Assert.Equal(0, f.ed_mode)
            ' 選択してから右クリックで取り消し、以後のクリックは何もしない
            Dim lbl As Point = Px(cbdy.bl(0).b.bx, cbdy.bl(0).b.by)
            ' Selecting the label sets ed_mode to 1. The right click (sw 2) then resets ed_mode
            ' and kt_mode and clears the status text, so the last left click does nothing.
            CallPrivate(f, "kairyou_edit", 1, lbl.X, lbl.Y)
            Assert.Equal(1, f.ed_mode)
            CallPrivate(f, "kairyou_edit", 2, lbl.X, lbl.Y)
            CallPrivate(f, "kairyou_edit", 1, lbl.X, lbl.Y)
            Assert.Equal({0, 0}, {f.ed_mode, f.kt_mode})
            Assert.Equal("", f.ToolStripStatusLabel1.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SavedBodyReopens()
        ' The folder name is fixed, so each run reuses and overwrites the same file.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "kairyou_test")
        Directory.CreateDirectory(dir)
        Dim f As Form1 = StartForm()
        Try
            f.Tsb_03.PerformClick()
            Define(f, Sub(d)
                          Rect(d)
                          d.Txt_0818.Text = "1.5"
                      End Sub)
            f.SaveFileDialog1.FileName = "k"
            CDMB_DATA_PATH = Path.Combine(dir, "k")
            ' save_Click writes to CDMB_DATA_PATH, so that path and the dialog's file name are set
            ' first.
            CallPrivate(f, "save_Click")
        Finally
            f.Dispose()
        End Try
        f = StartForm()
        Try
            ' A fresh start leaves block 0 undefined (Tp -1), so the later Tp 7 can only come from
            ' the file.
            Assert.Equal(-1, cbdy.bl(0).a.Tp)
            openfile(Path.Combine(dir, "k"))
            Assert.Equal(7, cbdy.bl(0).a.Tp)
            ' For the rectangle, x(0) and y(0) hold width 10 and height 8.
            Assert.Equal({5.0, -20.0, 10.0, 8.0}, {cbdy.bl(0).b.Gx, cbdy.bl(0).b.Gy, cbdy.bl(0).b.x(0), cbdy.bl(0).b.y(0)})
            ' ckjb.y is the top -20 + 8 = -12, and Dl comes from Txt_0818.
            Assert.Equal({5.0, 10.0, -20.0, -12.0, 1.5}, {ckjb.x, ckjb.b, ckjb.d, ckjb.y, ckjb.Dl})
        Finally
            f.Dispose()
        End Try
    End Sub

    ' ckjb の前面 x・幅 b・下端 d・上端 y は改良体の外形 (多角形も) に従う
    <Fact>
    Public Sub CkjbFollowsBody()
        Dim f As Form1 = StartForm()
        Try
            f.Tsb_03.PerformClick()
            Define(f, Sub(d)
                          ' Polygon mode with origin (10, -20) and vertices (0, 0), (4, 0) and (3,
                          ' 5) relative to it.
                          d.Opt_0802.Checked = True
                          d.Txt_0802.Text = "10"
                          d.Txt_0803.Text = "-20"
                          d.Grd_0801.Rows.Add("0", "0")
                          d.Grd_0801.Rows.Add("4", "0")
                          d.Grd_0801.Rows.Add("3", "5")
                      End Sub)
            Assert.Equal(6, cbdy.bl(0).a.Tp)
            Assert.Equal(3, cbdy.bl(0).b.Np)
            ' The width is the largest x offset, 4, and the top is -20 + 5 = -15.
            Assert.Equal({10.0, 4.0, -20.0, -15.0}, {ckjb.x, ckjb.b, ckjb.d, ckjb.y})
        Finally
            f.Dispose()
        End Try
    End Sub
End Class

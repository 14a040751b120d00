'寸法線 (タテ線位置): Btn_0701..0704 と sunpou_edit
Public Class SunpouTests
    ' 寸法線の画面を開く: 矩形ブロック (0,-5)-(4,-2) を入れ、全体表示してから Tsb_07
    Private Function StartSunpou() As Form1
        Dim f As Form1 = StartForm()
        cbdy.bl(0).a.Tp = 1
        cbdy.bl(0).b.Gx = 0 : cbdy.bl(0).b.Gy = -5
        ' Origin (0, -5) with x(0) = 4 and y(0) = 3 gives the rectangle (0, -5)-(4, -2). blk_point
        ' and blk_mid_pnt fill its derived points.
        cbdy.bl(0).b.x(0) = 4 : cbdy.bl(0).b.y(0) = 3
        blk_point(0)
        blk_mid_pnt(0)
        ' The full view sets x_min, y_max and D_scl, which ClickAt uses to turn world positions
        ' into pixels.
        f.ToolStripButton7.PerformClick()
        f.Tsb_07.PerformClick()
        Return f
    End Function

    ' 世界座標 (wx, wy) から dx, dy ピクセルずれた所をクリック
    Private Sub ClickAt(ByVal f As Form1, ByVal sw As Integer, ByVal wx As Double, ByVal wy As Double, Optional ByVal dx As Integer = 0, Optional ByVal dy As Integer = 0)
        ' The same mapping as Px in KairyouTests, plus a pixel offset. sw 1 is a left click and 2
        ' a right click.
        CallPrivate(f, "sunpou_edit", sw, CInt((wx - x_min) * D_scl) + dx, CInt((y_max - wy) * D_scl) + dy)
    End Sub

    <Fact>
    Public Sub AddSnapsToNearCornerElseTakesClickedPlace()
        Dim f As Form1 = StartSunpou()
        Try
            f.Btn_0701.PerformClick()
            Assert.NotEqual("", f.ToolStripStatusLabel1.Text)
            ' A click 2 pixels off the corner (4, -2) snaps exactly onto it, while (8, 1) has no
            ' corner nearby and is taken as clicked, to one decimal.
            ClickAt(f, 1, 4, -2, 2, 2)      '   角 (4,-2) の近く
            ClickAt(f, 1, 8, 1)             '   何もない所
            Assert.Equal(2, csp.Np(0))
            Assert.Equal(0, csp.Np(1))
            Assert.Equal(4.0, csp.xx(0, 0))
            Assert.Equal(-2.0, csp.yy(0, 0))
            Assert.Equal(8.0, csp.xx(0, 1), 1)
            Assert.Equal(1.0, csp.yy(0, 1), 1)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteShiftsLaterPointsDownAndFarClickDeletesNothing()
        Dim f As Form1 = StartSunpou()
        Try
            csp.Np(0) = 3
            For i As Integer = 0 To 2
                ' The points are (0, 1), (10, 1) and (20, 1).
                csp.xx(0, i) = 10 * i : csp.yy(0, i) = 1
            Next
            f.Btn_0702.PerformClick()
            ' (5, 1) is 5 units from both neighbours, too far to delete anything.
            ClickAt(f, 1, 5, 1)             '   点から遠い
            Assert.Equal(3, csp.Np(0))
            ' Deleting index 1 moves (20, 1) down into index 1 and leaves 2 points.
            ClickAt(f, 1, 10, 1, 1, 1)      '   2番目
            Assert.Equal(2, csp.Np(0))
            Assert.Equal(20.0, csp.xx(0, 1))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Btn0703And0704AddAndDeleteInSetOne()
        Dim f As Form1 = StartSunpou()
        Try
            ' Btn_0703 and Btn_0704 act on set 1 only, so set 0 stays at 0.
            f.Btn_0703.PerformClick()
            ClickAt(f, 1, 8, 1)
            Assert.Equal(1, csp.Np(1))
            f.Btn_0704.PerformClick()
            ClickAt(f, 1, 8, 1)
            Assert.Equal(0, csp.Np(1))
            Assert.Equal(0, csp.Np(0))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RightClickEndsTheCommand()
        Dim f As Form1 = StartSunpou()
        Try
            f.Btn_0701.PerformClick()
            ' The right click ends the command, so the later left click adds nothing.
            ClickAt(f, 2, 8, 1)
            Assert.Equal(0, f.sn_mode)
            Assert.Equal("", f.ToolStripStatusLabel1.Text)
            ClickAt(f, 1, 8, 1)
            Assert.Equal(0, csp.Np(0))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FiftyFirstPointIsRefused()
        Dim f As Form1 = StartSunpou()
        Try
            ' 50 points already, so the next add shows a message. It is answered OK and its text
            ' captured, and Single requires that exactly one was shown.
            csp.Np(0) = 50
            f.Btn_0701.PerformClick()
            Dim shown As New List(Of String)
            WhenMessageShows(DialogResult.OK, shown)
            ClickAt(f, 1, 8, 1)
            Assert.Equal(50, csp.Np(0))
            Assert.StartsWith("タテ線位置の数が最大値", shown.Single())
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SaveAndReopenKeepThePoints()
        Dim f As Form1 = StartSunpou()
        ' The files are written as name.BSJ and name.BBJ and deleted in Finally.
        Dim name As String = Path.Combine(Path.GetTempPath(), "sunpou_test")
        Try
            f.Btn_0701.PerformClick()
            ClickAt(f, 1, 8, 1)
            f.Btn_0703.PerformClick()
            ClickAt(f, 1, 4, -2)
            ' Set 1 gets the snapped corner (4, -2) and then (9, 3), so xx(1, 1) = 9.
            ClickAt(f, 1, 9, 3)
            Dim sw As Integer
            savefile(name, 0, sw)
            Assert.Equal(0, sw)
            ' The points are cleared first, so the values asserted after openfile come from the
            ' file.
            csp.Np(0) = 0 : csp.Np(1) = 0 : csp.xx(1, 1) = 0
            openfile(name)
            Assert.Equal(1, csp.Np(0))
            Assert.Equal(2, csp.Np(1))
            Assert.Equal(9.0, csp.xx(1, 1), 1)
            Assert.Equal(3.0, csp.yy(1, 1), 1)
        Finally
            f.Dispose()
            File.Delete(name + ".BSJ") : File.Delete(name + ".BBJ")
        End Try
    End Sub
End Class

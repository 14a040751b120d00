Imports System.Reflection

'上部工 (Tsb_02): Dialog3 / Dialog4 と hontai_edit のジョブと、その前提の規則
Public Class WallBlockTests

    ' Tsb_02 を選んだ状態で開始
    Private Function StartWall() As Form1
        ' Every test starts from this form with Tsb_02 already clicked and disposes it in its
        ' Finally block.
        Dim f As Form1 = StartForm()
        f.Tsb_02.PerformClick()
        Return f
    End Function

    ' Btn_0202 追加 + Dialog3 (矩形: 基準点 gx, gy, 幅 b, 高さ h)
    Private Sub AddRect(ByVal f As Form1, ByVal gx As String, ByVal gy As String, ByVal b As String, ByVal h As String)
        ' The handler is registered before the click that opens the dialog, because the click does
        ' not return until the handler has pressed OK. Opt_0302 selects the rectangle form.
        WhenDialogShows(Of Dialog3)(Sub(d)
                                        d.Opt_0302.Checked = True
                                        d.Txt_0302.Text = gx : d.Txt_0303.Text = gy
                                        d.Txt_0304.Text = b : d.Txt_0305.Text = h
                                        d.OK_Button.PerformClick()
                                    End Sub)
        f.Btn_0202.PerformClick()
    End Sub

    ' Pic_01 の実座標 (wx, wy) をクリック
    Private Sub ClickAt(ByVal f As Form1, ByVal wx As Double, ByVal wy As Double, Optional ByVal btn As MouseButtons = MouseButtons.Left)
        ' World coordinates become pixels through the shared x_min, y_max and D_scl. Y is measured
        ' down from y_max, so a point at wy = y_max lands on pixel row 0. CInt rounds, so a click
        ' can be off by up to half a pixel.
        Dim e As New MouseEventArgs(btn, 1, CInt((wx - x_min) * D_scl), CInt((y_max - wy) * D_scl), 0)
        ' The private mouse handler is called directly, so clicks need no real window input.
        CallPrivate(f, "Pic_01_MouseDown", f.Pic_01, e)
    End Sub

    <Fact>
    Public Sub AddsRectangleAndPolygon()
        Dim f As Form1 = StartWall()
        Try
            ' "abc" for Y tests that a non-numeric entry is read as 0.
            AddRect(f, "1", "abc", "4", "3")
            ' Opt_0301 selects the polygon form. The three grid rows are its vertices, Txt_0302 is
            ' the X base and Txt_0311 becomes wt(0).
            WhenDialogShows(Of Dialog3)(Sub(d)
                                            d.Opt_0301.Checked = True
                                            d.Txt_0301.Text = "台形"
                                            d.Txt_0302.Text = "10" : d.Txt_0311.Text = "22.5"
                                            d.Grd_0301.Rows.Add("0", "0") : d.Grd_0301.Rows.Add("3", "0") : d.Grd_0301.Rows.Add("2", "3")
                                            d.OK_Button.PerformClick()
                                        End Sub)
            f.Btn_0202.PerformClick()

            ' 矩形: 非数値の Y は Val で 0、角は blk_point、記号点は blk_mid_pnt
            Assert.Equal(1, cbdy.bl(0).a.Tp)
            ' With base (1, 0), width 4 and height 3, the corner x(12) is 1 + 4 = 5 and y(12) is 0
            ' + 3 = 3. The label sits at by = 3 / 2 = 1.5.
            Assert.Equal(5.0, cbdy.bl(0).b.x(12))
            Assert.Equal(3.0, cbdy.bl(0).b.y(12))
            Assert.Equal(1.5, cbdy.bl(0).b.by)
            ' 多角形は次の空きﾌﾞﾛｯｸへ、記号は B
            Assert.Equal(0, cbdy.bl(1).a.Tp)
            Assert.Equal("台形", cbdy.bl(1).b.Nm)
            Assert.Equal(3, cbdy.bl(1).b.Np)
            Assert.Equal(22.5, cbdy.bl(1).b.wt(0))
            ' The label x is the vertex average plus the base: (0 + 3 + 2) / 3 + 10 = 35/3.
            Assert.Equal(35 / 3, cbdy.bl(1).b.bx, 6)
            Assert.Equal(1, Blk_Name(1))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub EditOpensTheBlockValuesAndWritesOnOk()
        Dim f As Form1 = StartWall()
        Try
            AddRect(f, "0", "0", "4", "3")
            Dim shown As String = ""
            ' Edit mode is entered first; the dialog only opens when the block is clicked at its
            ' centre (2, 1.5). shown captures the width the dialog loaded, before it is
            ' overwritten with 6.
            f.Btn_0203.PerformClick()
            WhenDialogShows(Of Dialog3)(Sub(d)
                                            shown = d.Txt_0304.Text
                                            d.Txt_0304.Text = "6"
                                            d.OK_Button.PerformClick()
                                        End Sub)
            ClickAt(f, 2, 1.5)
            Assert.Equal("4", shown)
            Assert.Equal(6.0, cbdy.bl(0).b.x(12))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub MovesByBaseAndTargetPointAndRightClickCancels()
        Dim f As Form1 = StartWall()
        Try
            AddRect(f, "0", "0", "4", "3")
            f.Btn_0204.PerformClick()
            ClickAt(f, 2, 1.5)
            ' A right click after selecting the block cancels the move and returns ed_mode to 0.
            ClickAt(f, 2, 1.5, MouseButtons.Right)
            Assert.Equal(0, f.ed_mode)
            ClickAt(f, 2, 1.5)      ' 選択
            ' The base point is clicked slightly off the vertex and snaps to (4, 3). ed_mode 3
            ' means a target point is still awaited.
            ClickAt(f, 4.02, 3.02)  ' 基点は頂点 (4, 3) に寄る
            Assert.Equal(3, f.ed_mode)
            ClickAt(f, 6, 4)        ' 移動先
            Assert.Equal(0, f.ed_mode)
            ' The move offset is (6 - 4, 4 - 3) = (2, 1), so the origin goes from (0, 0) to (2,
            ' 1). A tolerance is used because the target is not snapped and the pixel conversion
            ' rounds.
            Assert.Equal(2.0, cbdy.bl(0).b.Gx, 1)
            Assert.Equal(1.0, cbdy.bl(0).b.Gy, 1)
            ' The corner and the label move with the origin, keeping their offsets of 4 and 2 from
            ' Gx.
            Assert.Equal(cbdy.bl(0).b.Gx + 4, cbdy.bl(0).b.x(12))
            Assert.Equal(cbdy.bl(0).b.Gx + 2, cbdy.bl(0).b.bx, 6)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CopiesIntoTheFirstFreeSlot()
        Dim f As Form1 = StartWall()
        Try
            AddRect(f, "0", "0", "4", "3")
            f.Btn_0205.PerformClick()
            ClickAt(f, 2, 1.5)
            ' The steps are: select, then base (0, 0), then target (4, 0). That gives an offset of
            ' 4, so the copy's origin is 4 and its corner is 4 + 4 = 8.
            ClickAt(f, 0, 0)
            ClickAt(f, 4, 0)    ' 元のﾌﾞﾛｯｸの頂点 (4, 0) に寄る
            Assert.Equal(1, cbdy.bl(1).a.Tp)
            Assert.Equal(4.0, cbdy.bl(1).b.Gx)
            Assert.Equal(8.0, cbdy.bl(1).b.x(12))
            ' The source block keeps its values, and the copy's slot 1 gets letter index 1 (B).
            Assert.Equal(0.0, cbdy.bl(0).b.Gx)
            Assert.Equal(4.0, cbdy.bl(0).b.x(12))
            Assert.Equal(1, Blk_Name(1))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DeletesAfterYesBackToTheEmptySlot()
        Dim f As Form1 = StartWall()
        Try
            AddRect(f, "0", "0", "4", "3")
            Dim seen As New List(Of String)
            f.Btn_0206.PerformClick()
            ' The first answer, No, leaves the block in place (Tp stays 1); the second, Yes,
            ' deletes it. seen records both prompts.
            WhenMessageShows(DialogResult.No, seen)
            ClickAt(f, 2, 1.5)
            Assert.Equal(1, cbdy.bl(0).a.Tp)
            WhenMessageShows(DialogResult.Yes, seen)
            ClickAt(f, 2, 1.5)
            Assert.Equal(2, seen.Count)
            ' 空きﾌﾞﾛｯｸは起動時 (input_data) と同じ: 保存したﾌﾞﾛｯｸﾌｧｲﾙが ORG と一致
            Dim sw As Integer
            ' Comparing the saved file with CDMBBLK.ORG proves the deleted slot went back to its
            ' start-up state.
            savefile("EDT", 1, sw)
            Assert.Equal(File.ReadAllText("CDMBBLK.ORG"), File.ReadAllText("CDMBBLK.EDT"))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub MovesTheNoLabel()
        Dim f As Form1 = StartWall()
        Try
            AddRect(f, "0", "0", "4", "3")
            f.Btn_0207.PerformClick()
            ClickAt(f, 2, 1.5)
            ' Only the label moves, to the clicked point; the corner x(12) stays at 4.
            ClickAt(f, 1, 0.5)
            Assert.Equal(1.0, cbdy.bl(0).b.bx, 1)
            Assert.Equal(0.5, cbdy.bl(0).b.by, 1)
            Assert.Equal(4.0, cbdy.bl(0).b.x(12))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Dialog4ChangesTheBlockLetter()
        Dim f As Form1 = StartWall()
        Try
            AddRect(f, "0", "0", "4", "3")
            WhenDialogShows(Of Dialog4)(Sub(d)
                                            ' Index 0 appears as letter A. Writing C stores index
                                            ' 2, and the geometry is unchanged.
                                            Assert.Equal("A", d.Grd_0401.Rows(0).Cells(1).Value)
                                            d.Grd_0401.Rows(0).Cells(1).Value = "C"
                                            d.OK_Button.PerformClick()
                                        End Sub)
            f.Btn_0208.PerformClick()
            Assert.Equal(2, Blk_Name(0))
            Assert.Equal(4.0, cbdy.bl(0).b.x(12))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SaveAndReopenKeepsTheBlock()
        Dim f As Form1 = StartWall()
        Dim name As String = Path.Combine(Path.GetTempPath(), "wallblock")
        Try
            WhenDialogShows(Of Dialog3)(Sub(d)
                                            ' Opt_0303 selects the form stored in part c with Tp
                                            ' 4.
                                            d.Opt_0303.Checked = True
                                            d.Txt_0301.Text = "裏込"
                                            d.Txt_0302.Text = "1" : d.Txt_0304.Text = "3" : d.Txt_0305.Text = "2" : d.Txt_0306.Text = "0.5"
                                            d.Txt_0316.Text = "20"
                                            d.OK_Button.PerformClick()
                                        End Sub)
            f.Btn_0202.PerformClick()
            ' The letter is set directly so the test also checks that Blk_Name survives saving.
            Blk_Name(0) = 3
            Dim sw As Integer
            savefile(name, 0, sw)
            ' Resetting cbdy and rerunning input_data before openfile means every asserted value
            ' must come from the file.
            cbdy.Init()
            input_data()
            openfile(name)
            Assert.Equal(4, cbdy.bl(0).a.Tp)
            Assert.Equal("裏込", cbdy.bl(0).c.Nm)
            Assert.Equal(2.0, cbdy.bl(0).c.x(1))
            Assert.Equal(20.0, cbdy.bl(0).c.wt(5))
            Assert.Equal(3, Blk_Name(0))
        Finally
            f.Dispose()
        End Try
    End Sub

    ' 規則: Cancel と閉じるボックスは何も変えず Cancel を返す
    <Fact>
    Public Sub Dialog3CancelAndCloseBoxChangeNothing()
        Dim f As Form1 = StartWall()
        Try
            AddRect(f, "0", "0", "4", "3")
            body_no = 0
            ' Both ways out are tried: close = False presses Cancel and close = True closes the
            ' window. In each case the width edited to 9 must not reach the block.
            For Each close As Boolean In {False, True}
                Dim d3 As New Dialog3(1)
                WhenDialogShows(Of Dialog3)(Sub(d)
                                                d.Txt_0304.Text = "9"
                                                If close Then d.Close() Else d.Cancel_Button.PerformClick()
                                            End Sub)
                Assert.Equal(DialogResult.Cancel, d3.ShowDialog())
                d3.Dispose()
                Assert.Equal(4.0, cbdy.bl(0).b.x(0))
            Next
        Finally
            f.Dispose()
        End Try
    End Sub

    ' 規則: 複写は元と配列を共有しない (全形式の全配列)
    <Fact>
    Public Sub BlockCopySharesNoArray()
        Dim s As New cdm_body
        s.Init()
        Dim c As cdm_blk = Dialog3.blk_copy(s.bl(0))
        ' Each part of cdm_blk is visited, then each array field one level inside it. NotSame
        ' fails if the copy reuses the source's array object.
        For Each part As FieldInfo In GetType(cdm_blk).GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            For Each fld As FieldInfo In part.FieldType.GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                If fld.FieldType.IsArray Then
                    Assert.NotSame(fld.GetValue(part.GetValue(s.bl(0))), fld.GetValue(part.GetValue(c)))
                End If
            Next
        Next
    End Sub

    ' 規則: 20 ﾌﾞﾛｯｸ使用中の複写は Btn_0202 と同じメッセージで断る
    <Fact>
    Public Sub CopyIsRefusedWhenAllTwentySlotsAreUsed()
        Dim f As Form1 = StartWall()
        Try
            AddRect(f, "0", "0", "4", "3")
            For i As Integer = 1 To 19
                ' Slots 1 to 19 are filled directly, so together with block 0 all twenty are in
                ' use. Setting their label x to 100 places their labels far from the clicked point
                ' (2, 1.5).
                cbdy.bl(i) = Dialog3.blk_copy(cbdy.bl(0))
                cbdy.bl(i).b.bx = 100
            Next
            Dim seen As New List(Of String)
            ' Slot 20 lies past the twenty usable slots; its Tp is recorded to show the refused
            ' copy writes nothing there.
            Dim before As Integer = cbdy.bl(20).a.Tp
            f.Btn_0205.PerformClick()
            ClickAt(f, 2, 1.5)
            ClickAt(f, 0, 0)
            ' The OK handler is registered before the click that completes the copy, because that
            ' click raises the refusal message.
            WhenMessageShows(DialogResult.OK, seen)
            ClickAt(f, 4, 0)
            ' Single also checks that exactly one message was shown, and ed_mode 0 shows the copy
            ' mode was left.
            Assert.StartsWith("ﾌﾞﾛｯｸ数が最大値", seen.Single())
            Assert.Equal(before, cbdy.bl(20).a.Tp)
            Assert.Equal(0, f.ed_mode)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class

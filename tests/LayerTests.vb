Imports System.Linq
Imports System.Collections.Generic
Imports System.Text

'土圧作用の土層 (Dialog6 / Dialog7) とオプションの定数 (Dialog9)
Public Class LayerTests
    ' 改良体: 前面 x=2, 幅 10 (背面 x=12), 下端 -20
    Private Sub SetBody()
        ' ckjb is set directly: the front face is x = 2, the back face is 2 + 10 = 12, and the
        ' bottom is -20. Dialog6 uses the front and Dialog7 the back.
        ckjb.x = 2 : ckjb.b = 10 : ckjb.d = -20
    End Sub

    <Fact>
    Public Sub Btn0601TypedLayersBecomeFrontFaceNodes()
        Dim f As Form1 = StartForm()
        Try
            SetBody()
            f.Tsb_06.PerformClick()
            WhenDialogShows(Of Dialog6)(Sub(d)
                                            d.Add_Button.PerformClick()
                                            d.Add_Button.PerformClick()
                                            ' The first cell is a layer's upper limit. Blank cells
                                            ' and the text "abc" in the second row end up as 0
                                            ' (n_masatu and nentyaku at 302).
                                            d.DataGridView1.Rows(0).SetValues("-5", "", "18", "10", "0", "30", "0", "0")
                                            d.DataGridView1.Rows(1).SetValues("-12", "", "17", "8", "1", "", "abc", "2.5")
                                            d.OK_Button.PerformClick()
                                        End Sub)
            f.Btn_0601.PerformClick()
            ' Two layer tops plus the body bottom ckjb.d give 3 nodes, all on the front face x =
            ' 2. Each layer's lower limit is the next node, so layer 1 runs from -12 to -20.
            Assert.Equal(3, d_pnt(0).Nd)
            Assert.Equal({2.0, 2.0, 2.0, -5.0, -12.0, -20.0}, d_pnt(0).xd.Take(3).Concat(d_pnt(0).yd.Take(3)))
            Assert.Equal({-5.0, -12.0, 18.0, 30.0}, {cdjk(0).No(0).jyougen, cdjk(0).No(0).kagen, cdjk(0).No(0).kuutyuu, cdjk(0).No(0).n_masatu})
            Assert.Equal({-12.0, -20.0, 8.0, 1.0, 0.0, 0.0, 2.5}, {cdjk(0).No(1).jyougen, cdjk(0).No(1).kagen, cdjk(0).No(1).suityuu, cdjk(0).No(1).dsw, cdjk(0).No(1).n_masatu, cdjk(0).No(1).nentyaku, cdjk(0).No(1).n_koubai})
        Finally
            f.Dispose()
        End Try
    End Sub

    ' 節点 → 行 (下限は次の節点、最後は ckjb.d) → OK で同じ節点と土層、x は背面。打った文字は Val で 0
    <Fact>
    Public Sub Btn0602ShowsSide1NodesAsRowsAndOkKeepsThem()
        Dim f As Form1 = StartForm()
        Dim shown As New List(Of String)
        Try
            SetBody()
            ' The side-1 nodes -4, -9 and -20 are preset, so the dialog shows two rows: -4..-9 and
            ' -9..-20.
            d_pnt(1).Nd = 3
            d_pnt(1).yd(0) = -4 : d_pnt(1).yd(1) = -9 : d_pnt(1).yd(2) = -20
            cdjk(1).No(0).kuutyuu = 18 : cdjk(1).No(1).nentyaku = 40
            f.Tsb_06.PerformClick()
            WhenDialogShows(Of Dialog7)(Sub(d)
                                            For Each r As DataGridViewRow In d.DataGridView1.Rows
                                                ' Each row's formatted cells are joined with commas,
                                                ' giving for example "-4,-9,18,0,0,0,0,0".
                                                shown.Add(String.Join(",", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.FormattedValue)))
                                            Next
                                            d.DataGridView1.CurrentCell = d.DataGridView1.Rows(0).Cells(2)
                                            d.DataGridView1.BeginEdit(True)
                                            ' "abc" is left in the open editor. OK must commit it,
                                            ' and the stored kuutyuu becomes 0.
                                            d.DataGridView1.EditingControl.Text = "abc"
                                            d.OK_Button.PerformClick()
                                        End Sub)
            f.Btn_0602.PerformClick()
            Assert.Equal({"-4,-9,18,0,0,0,0,0", "-9,-20,0,0,0,0,40,0"}, shown)
            Assert.Equal(3, d_pnt(1).Nd)
            ' OK rebuilds the nodes at the back face x = 12.
            Assert.Equal({12.0, 12.0, 12.0, -4.0, -9.0, -20.0}, d_pnt(1).xd.Take(3).Concat(d_pnt(1).yd.Take(3)))
            Assert.Equal({-4.0, -9.0, 0.0, -9.0, -20.0, 40.0}, {cdjk(1).No(0).jyougen, cdjk(1).No(0).kagen, cdjk(1).No(0).kuutyuu, cdjk(1).No(1).jyougen, cdjk(1).No(1).kagen, cdjk(1).No(1).nentyaku})
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AtMost14LayersAndDeleteRemovesTheChosenRow()
        Dim f As Form1 = StartForm()
        Try
            SetBody()
            ' The dialog is shown modeless, so its buttons can be clicked directly without a
            ' timer.
            Using d As New Dialog6
                d.Show()
                ' 14 rows are added with upper limits 0, -1, …, -13.
                For i = 0 To 13
                    d.Add_Button.PerformClick()
                    d.DataGridView1.Rows(i).Cells(0).Value = CStr(-i)
                Next
                ' A 15th add is refused and the count stays 14.
                d.Add_Button.PerformClick()
                Assert.Equal(14, d.DataGridView1.Rows.Count)
                d.DataGridView1.CurrentCell = d.DataGridView1.Rows(3).Cells(0)
                ' Deleting row 3 (-3) shifts -4 into index 3. The next add puts a blank row at
                ' index 13, which becomes 0.
                d.Del_Button.PerformClick()
                d.Add_Button.PerformClick()
                d.OK_Button.PerformClick()
            End Using
            ' 14 rows plus the bottom -20 give 15 nodes.
            Assert.Equal(15, d_pnt(0).Nd)
            Assert.Equal({-2.0, -4.0, 0.0, -20.0}, {d_pnt(0).yd(2), d_pnt(0).yd(3), d_pnt(0).yd(13), d_pnt(0).yd(14)})
        Finally
            f.Dispose()
        End Try
    End Sub

    ' キャンセルボタンも閉じるボックスも何も変えない
    <Fact>
    Public Sub CancelAndCloseBoxChangeNothing()
        Dim f As Form1 = StartForm()
        ' The constants file's bytes are kept, to prove the cancelled Dialog9 wrote nothing.
        Dim cst As Byte() = File.ReadAllBytes(Path.Combine(ProgramDir, "CDM_DAT.CST"))
        Try
            SetBody()
            d_pnt(0).Nd = 2 : d_pnt(0).yd(0) = -5 : d_pnt(0).yd(1) = -20
            cdjk(0).No(0).kuutyuu = 18
            WhenDialogShows(Of Dialog6)(Sub(d)
                                            d.DataGridView1.Rows(0).SetValues("-7", "", "19")
                                            d.Add_Button.PerformClick()
                                            d.Cancel_Button.PerformClick()
                                        End Sub)
            Using d As New Dialog6
                ' The queued action hits this instance, because ShowDialog is called right after
                ' it. Cancel leaves the preset layer data untouched.
                Assert.Equal(DialogResult.Cancel, d.ShowDialog())
            End Using
            Assert.Equal({2.0, -5.0, -20.0, 18.0}, {d_pnt(0).Nd, d_pnt(0).yd(0), d_pnt(0).yd(1), cdjk(0).No(0).kuutyuu})
            WhenDialogShows(Of Dialog9)(Sub(d)
                                            d.DataGridView1.Rows(0).Cells(1).Value = "0.9"
                                            ' Closing by the form instead of OK also returns
                                            ' Cancel. ccst.h_masatu stays 0.6 and the file bytes
                                            ' stay the same.
                                            d.Close()
                                        End Sub)
            Using d As New Dialog9
                Assert.Equal(DialogResult.Cancel, d.ShowDialog())
            End Using
            Assert.Equal(0.6, ccst.h_masatu)
            Assert.Equal(cst, File.ReadAllBytes(Path.Combine(ProgramDir, "CDM_DAT.CST")))
        Finally
            f.Dispose()
        End Try
    End Sub

    ' オプションの定数: OK で ccst と CDM_DAT.CST (12行, 2行目 "a,b") に書き、次の input_data で読み戻る
    <Fact>
    Public Sub ToolStripMenuItem1WritesConstantsReadBackAtNew()
        Dim f As Form1 = StartForm()
        Dim file As String = Path.Combine(ProgramDir, "CDM_DAT.CST")
        ' The file is restored in Finally, so later tests start from the same constants.
        Dim cst As Byte() = IO.File.ReadAllBytes(file)
        Try
            WhenDialogShows(Of Dialog9)(Sub(d)
                                            d.DataGridView1.Rows(0).Cells(1).Value = "0.7"
                                            d.DataGridView1.Rows(2).Cells(1).Value = "0.4"
                                            d.DataGridView1.Rows(10).Cells(1).Value = "3"
                                            d.OK_Button.PerformClick()
                                        End Sub)
            f.ToolStripMenuItem1.PerformClick()
            Assert.Equal({"0.7", "0.5,0.4", "10.1", "1", "0", "0", "2", "1", "1", "0.5", "0", "3"}, IO.File.ReadAllLines(file, Encoding.GetEncoding("shift_jis")))
            ' The fields are zeroed first, so the values after input_data can only come from the
            ' file.
            ccst.h_masatu = 0 : ccst.marume = 0
            input_data()
            Assert.Equal({0.7, 0.4, 3.0}, {ccst.h_masatu, ccst.n_houkai(1), ccst.marume})
        Finally
            IO.File.WriteAllBytes(file, cst)
            f.Dispose()
        End Try
    End Sub
End Class

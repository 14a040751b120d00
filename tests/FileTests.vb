Imports System.Linq

'ファイル: 新規作成, 名前を付けて保存, 上書き保存, 開く, 最近使ったファイル, 終了, 全表示とホイール
Public Class FileTests
    ' ダイアログの既定フォルダー (CDMB_PATH\DATA) に保存する。Mono のダイアログは最後のフォルダーを覚えるので、
    ' 消えるフォルダーは使わない。
    Private ReadOnly dir As String = Path.Combine(ProgramDir, "DATA")

    Public Sub New()
        Directory.CreateDirectory(dir)
        RemoveSaved()
        Try
            DeleteSetting("Cdmb_win3", "Recent Files")
        Catch
        End Try
    End Sub

    Private Sub RemoveSaved()
        For Each p As String In Directory.GetFiles(dir)
            File.Delete(p)
        Next
    End Sub

    <Fact>
    Public Sub SaveAsSaveNewOpenAndRecentFiles()
        Dim f As Form1 = StartForm()
        Try
            ' 名前を付けて保存: name.BSJ と name.BBJ
            f.Txt_0120.Text = "保存A"
            AnswerFileDialog(Path.Combine(dir, "a.bsj"))
            f.MenuItem_SaveAs.PerformClick()
            Assert.True(File.Exists(Path.Combine(dir, "a.BSJ")))
            Assert.True(File.Exists(Path.Combine(dir, "a.BBJ")))
            Assert.EndsWith("a", f.Text)
            ' 上書き保存はダイアログ無しで同じファイルへ
            f.Txt_0120.Text = "保存A2"
            f.MenuItem_Save.PerformClick()
            ' 2度目の名前を付けて保存は示された名前 (a.bsj) のままで、拡張子は重ならない (上書きの確認が出ないよう先に消す)
            File.Delete(Path.Combine(dir, "a.BSJ"))
            AnswerFileDialog(Nothing)
            f.MenuItem_SaveAs.PerformClick()
            Assert.EndsWith("a", f.Text)
            Assert.False(File.Exists(Path.Combine(dir, "a.bsj.BSJ")))
            AnswerFileDialog(Path.Combine(dir, "b.bsj"))
            f.Txt_0120.Text = "保存B"
            f.MenuItem_SaveAs.PerformClick()
            Assert.True(f.MenuItem_RecentFile01.Available)

            ' 新規作成で既定値に戻る
            f.MenuItem_New.PerformClick()
            Assert.Equal("", f.Txt_0120.Text)
            Assert.EndsWith(" - 無題", f.Text)

            ' 開く (保存されたファイル名は大文字の .BSJ)
            AnswerFileDialog(Path.Combine(dir, "a.BSJ"))
            f.MenuItem_Open.PerformClick()
            Assert.Equal("保存A2", f.Txt_0120.Text)
            Assert.Equal(Path.Combine(dir, "a.BSJ"), f.MenuItem_RecentFile00.Text)

            ' 最近使ったファイル: 2番目 (b) を開くと先頭に来る
            Assert.Equal(Path.Combine(dir, "b.bsj"), f.MenuItem_RecentFile01.Text)
            f.MenuItem_RecentFile01.PerformClick()
            Assert.Equal("保存B", f.Txt_0120.Text)
            Assert.Equal(Path.Combine(dir, "b.bsj"), f.MenuItem_RecentFile00.Text)
            Assert.Equal(Path.Combine(dir, "a.BSJ"), f.MenuItem_RecentFile01.Text)

            ' 終了 (ライセンス無しでは確認なし)
            f.MenuItem_Exit.PerformClick()
            Assert.True(f.IsDisposed)
        Finally
            f.Dispose()
            RemoveSaved()
        End Try
    End Sub

    <Fact>
    Public Sub WheelZoomsAndStatusShowsCoordinatesOnceABlockExists()
        Dim f As Form1 = StartForm()
        Try
            f.Tsb_02.PerformClick()
            Dim move As New MouseEventArgs(MouseButtons.None, 0, 100, 100, 0)
            CallPrivate(f, "Pic_01_MouseMove", f.Pic_01, move)
            Assert.Equal("", f.ToolStripStatusLabel2.Text)

            ' 矩形ブロックを1つ置いて全表示
            cbdy.bl(0).a.Tp = 1
            cbdy.bl(0).b.Gx = 0 : cbdy.bl(0).b.Gy = 0
            cbdy.bl(0).b.x(0) = 10 : cbdy.bl(0).b.y(0) = 5
            blk_point(0)
            f.全表示ToolStripMenuItem.PerformClick()
            CallPrivate(f, "Pic_01_MouseMove", f.Pic_01, move)
            Assert.StartsWith("X:", f.ToolStripStatusLabel2.Text)
            Dim x As Double = 100 / D_scl + x_min
            Assert.Contains(Format(x, "####0.00"), f.ToolStripStatusLabel2.Text)

            ' ホイールで拡大: ポインターの下の点は動かない
            Dim scale As Double = D_scl
            CallPrivate(f, "Pic_01_MouseWheel", f.Pic_01, New MouseEventArgs(MouseButtons.None, 0, 100, 100, 120))
            Assert.Equal(scale * 1.25, D_scl, 6)
            Assert.Equal(x, 100 / D_scl + x_min, 6)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class

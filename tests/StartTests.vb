Public Class StartTests
    <Fact>
    Public Sub StartShowsUntitledMainWindow()
        Dim f As Form1 = StartForm()
        Try
            Assert.Equal("深層混合処理3-防波堤 Ver3.0.0 - 無題", f.Text)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class

Public Class ResourceTests
    ' The connect page loads PlugAni2.gif from the working directory when it is shown.
    <Fact>
    Public Sub ConnectPageLoadsPlugPictureFromProgramFolder()
        Dim cwd As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Try
            Using f As New Form(), page As New WizConnect()
                f.Controls.Add(page)
                f.Show()
                Assert.NotNull(CType(page.Controls("Picture"), PictureBox).Image)
            End Using
        Finally
            Environment.CurrentDirectory = cwd
        End Try
    End Sub
End Class

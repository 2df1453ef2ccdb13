Public Class ResourceTests
    ' Each of these reads pictures, icons or texts from its embedded resources while it is built;
    ' a missing resource set makes the constructor throw.
    <Fact>
    Public Sub PagesReadingResourcesConstruct()
        For Each t As Type In New Type() {GetType(WizWelcome), GetType(WizSave), GetType(WizProbes), GetType(WizFuel), GetType(WizAlarms), GetType(HelpForm), GetType(CalDataForm)}
            CType(Activator.CreateInstance(t), IDisposable).Dispose()
        Next
    End Sub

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

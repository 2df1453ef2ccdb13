''' <summary>
''' Shows a help page in a window that sits beside a parent form and keeps its size between runs.
''' UpdateWindowPostion puts the window against the parent's right edge. LoadFile opens a file from
''' the program's path in the browser control, or shows an error message in the text control if that
''' fails. The size is saved on each resize while the window is visible, and restored on load.
''' </summary>
Public Class HelpForm
    Public Sub UpdateWindowPostion(ByRef parent As Form)
        Try
            ' Parent at (200,50) with width 400 gives (600,50), level with its top.
            Dim helppos As New Point(parent.Location.X + parent.Width, _
                                    parent.Location.Y)
            Help.BringToFront()
            Location = helppos

        Catch ex As Exception
        End Try
    End Sub

    Public Sub LoadFile(ByVal name As String, ByVal title As String)
        Try
            ' The path and name are joined with no separator, so MyPath must supply the trailing
            ' one.
            Dim fname As String = "file://" & MyPath & name
            HelpPage.Navigate(fname)
            HelpPage.BringToFront()
            Text = title
        Catch ex As Exception
            HelpText.Text = "Unable to load file: " & name
            HelpText.BringToFront()
        End Try
    End Sub

    Private Sub HelpForm_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Only resizes of the shown window are saved.
        If Me.Visible Then
            My.Settings.HelpWindowSizeX = Me.Width
            My.Settings.HelpWindowSizeY = Me.Height
            My.Settings.Save()
        End If
    End Sub

    Private Sub HelpForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Saved sizes of 100 or less leave the designer size in place.
        If My.Settings.HelpWindowSizeX > 100 And My.Settings.HelpWindowSizeY > 100 Then
            Me.Width = My.Settings.HelpWindowSizeX
            Me.Height = My.Settings.HelpWindowSizeY
        End If
    End Sub
End Class

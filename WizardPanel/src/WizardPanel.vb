Partial Public Class WizardPanel

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Title keeps no value of its own; it reads and writes the label's text directly.
    ''' </summary>
    Public Property Title() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal Value As String)
            lblTitle.Text = Value
        End Set
    End Property

    Public WriteOnly Property PictureFile() As String
        Set(ByVal Value As String)
            ' FromFile keeps the file locked while the image is in use; missing or invalid files
            ' throw.
            Dim oldImage As Image = Picture.Image
            ' If loading throws, the previous image stays shown and is not disposed.
            Picture.Image = Image.FromFile(Value)
            ' The old image is disposed only after the new one is assigned.
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End Set
    End Property

    Private Sub WizardPanel_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        ' This releases the last loaded picture when the panel goes away.
        If Picture.Image IsNot Nothing Then Picture.Image.Dispose()
    End Sub

End Class

Partial Public Class WizardPanel

    Public Sub New()
        InitializeComponent()
    End Sub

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
            Picture.Image = Image.FromFile(Value)
        End Set
    End Property

End Class

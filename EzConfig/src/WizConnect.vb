''' <summary>
''' Shows text reporting connection progress and an animated picture, which loads right away outside
''' expert mode or, in expert mode, only when the link is clicked.
''' </summary>
Public Class WizConnect
    Inherits WizardPanel.WizardPanel

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Each value is appended without a separator, and DoEvents lets the box repaint during long
    ''' work.
    ''' </summary>
    Public WriteOnly Property Status() As String
        Set(ByVal Value As String)
            ConnectStatus.AppendText(Value)
            ConnectStatus.Focus()
            ConnectStatus.ScrollToCaret()
            Application.DoEvents()
        End Set
    End Property

    Private Sub WizConnect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' "PlugAni2.gif" resolves against the current directory; if loading throws, the link
            ' is hidden.
            If My.Settings.ExpertMode = False Then
                Picture.Image = Image.FromFile("PlugAni2.gif")
                LinkLabel1.Visible = False
            Else
                LinkLabel1.Visible = True
            End If
        Catch ex As Exception
            LinkLabel1.Visible = False
        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Picture.Image = Image.FromFile("PlugAni2.gif")
        LinkLabel1.Visible = False
    End Sub
End Class

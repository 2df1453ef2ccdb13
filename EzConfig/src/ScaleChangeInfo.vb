''' <summary>
''' Dialog telling the user that a gauge's scale limits were moved onto tick-mark multiples. Load
''' fills the Info text, the caller sets GaugeName to title the window, and OK closes it with
''' DialogResult.OK.
''' </summary>
Public Class ScaleChangeInfo

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ScaleChangeInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Info.Text = "One or more parameters concerning this gauge have been modified to create 'smooth' scale values on the EDM. "
        Info.Text &= "Typically this involves changing a minimum or maximum display value to be an even mulitple of the value "
        Info.Text &= "separating 'tic' marks on the gauge scale. This separation is typically a value of 5, 10, 25, 50, 75, 100, or a multiple of these. " & ControlChars.CrLf & ControlChars.CrLf
        Info.Text &= "TIP: You may find that changing the maximum or minimum value to a multiple of the the next higher tic scaling, will produce more desireable results."
    End Sub

    ''' <summary>
    ''' Only sets the window caption, so "RPM" gives "RPM Gauge Scale Change Information".
    ''' </summary>
    Public WriteOnly Property GaugeName() As String
        Set(ByVal value As String)
            Me.Text = value + " Gauge Scale Change Information"
        End Set
    End Property

End Class

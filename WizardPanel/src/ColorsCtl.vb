Public Class ColorsCtl
    Dim Green As Color = Color.Green
    Dim Yellow As Color = Color.Yellow
    Dim Red As Color = Color.Red

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        tbMin.Text = 0
        ' Defaults span 0 to 100, with bands 1 to 3 ending at 80, 90 and 100. Band4 and Band5 stay
        ' blank.
        tbMax.Text = 100
        Band1Color.BackColor = Green
        Band1Value.Text = 80
        Band2Color.BackColor = Yellow
        Band2Value.Text = 90
        Band3Color.BackColor = Red
        Band3Value.Text = 100
    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents HelpText As System.Windows.Forms.RichTextBox
    Friend WithEvents HelpPage As System.Windows.Forms.WebBrowser

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HelpForm))
        Me.HelpText = New System.Windows.Forms.RichTextBox
        Me.HelpPage = New System.Windows.Forms.WebBrowser
        Me.SuspendLayout()
        '
        'HelpText
        '
        Me.HelpText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpText.Location = New System.Drawing.Point(0, 0)
        Me.HelpText.Name = "HelpText"
        Me.HelpText.ReadOnly = True
        Me.HelpText.Size = New System.Drawing.Size(242, 385)
        Me.HelpText.TabIndex = 0
        Me.HelpText.Text = ""
        '
        'HelpPage
        '
        Me.HelpPage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpPage.Location = New System.Drawing.Point(0, 0)
        Me.HelpPage.MinimumSize = New System.Drawing.Size(20, 20)
        Me.HelpPage.Name = "HelpPage"
        Me.HelpPage.Size = New System.Drawing.Size(242, 385)
        Me.HelpPage.TabIndex = 1
        '
        'HelpForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(242, 385)
        Me.Controls.Add(Me.HelpPage)
        Me.Controls.Add(Me.HelpText)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "HelpForm"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Fuel Calibration Help"
        Me.ResumeLayout(False)

    End Sub
End Class

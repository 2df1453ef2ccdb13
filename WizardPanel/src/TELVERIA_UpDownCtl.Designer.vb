Partial Class TELVERIA_UpDownCtl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UpDownCtl As System.Windows.Forms.NumericUpDown
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.UpDownCtl = New System.Windows.Forms.NumericUpDown()
        CType(Me.UpDownCtl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UpDownCtl
        '
        Me.UpDownCtl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UpDownCtl.Location = New System.Drawing.Point(0, 0)
        Me.UpDownCtl.Name = "UpDownCtl"
        Me.UpDownCtl.Size = New System.Drawing.Size(64, 20)
        Me.UpDownCtl.TabIndex = 0
        '
        'TELVERIA_UpDownCtl
        '
        Me.Controls.Add(Me.UpDownCtl)
        Me.Name = "TELVERIA_UpDownCtl"
        Me.Size = New System.Drawing.Size(64, 20)
        CType(Me.UpDownCtl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

' Declares two labels for this wizard panel, reachable from subclasses and the assembly, with
' WithEvents for Handles clauses.
Partial Public Class WizDisplay
    Inherits WizardPanel.WizardPanel

#Region " Windows Form Designer generated code "

    Protected Friend WithEvents Label34 As System.Windows.Forms.Label
    Protected Friend WithEvents Label35 As System.Windows.Forms.Label
#End Region

End Class

Imports WizardPanel

Partial Public Class WizAlarms
    Inherits WizardPanel.WizardPanel

End Class

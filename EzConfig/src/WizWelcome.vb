''' <summary>
''' An empty WizardPanel subclass whose behaviour all comes from the base class.
''' </summary>
Public Class WizWelcome
    Inherits WizardPanel.WizardPanel

End Class

Option Strict Off
Option Explicit On 
Partial Public Class WizDisplay
	Inherits WizardPanel.WizardPanel
End Class

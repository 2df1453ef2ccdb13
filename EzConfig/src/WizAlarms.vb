' Declares the fields and lifetime code of a wizard page built on WizardPanel.WizardPanel. The
' page holds TELVERIA_UpDownCtl fields, text boxes, labels and two Panel fields, TurbineAlarms and
' PistonPanel. The constructor runs InitializeComponent to create the controls, and Dispose
' releases the components container before the base class cleans up. NeedSave and LoadingForm are
' per-instance flags shared by the rest of the class. Option Strict On forbids implicit narrowing
' conversions and late binding, so text read from the text boxes must be converted to numbers
' explicitly.
Option Strict On
Partial Public Class WizAlarms
    Inherits WizardPanel.WizardPanel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is Friend WithEvents, so a handler declared with Handles on one of these
    ''' fields reattaches automatically whenever a new control is assigned to that field.
    ''' </summary>
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LowEnd As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents LowBatt As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents LowOilP As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents LowOilT As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents LowFP As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents LowRem As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents HiOilP As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents HiOilT As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents HiFP As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents HiBatt As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents HiAmps As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents TurbineAlarms As System.Windows.Forms.Panel
    Friend WithEvents HiTIT As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents HiRPM As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents HiMAP As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents HiDif As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents HiCLD As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents HiCHT As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents PistonPanel As System.Windows.Forms.Panel
    Friend WithEvents LowFF As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents HiCDT As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents HiITT As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents HiTorque As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents HiNp As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents HiNg As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents lblFP As System.Windows.Forms.Label
    Friend WithEvents FPUnits As System.Windows.Forms.Label
    Friend WithEvents lblAmps As System.Windows.Forms.Label
    Friend WithEvents lblFuelRem As System.Windows.Forms.Label
    Friend WithEvents lblLowEnd As System.Windows.Forms.Label
    Friend WithEvents lblVolts As System.Windows.Forms.Label
    ''' <summary>
    ''' HiRem and HiEnd are plain TextBox fields rather than TELVERIA_UpDownCtl, so their values
    ''' arrive as strings. The same holds for LoDIF, LoCLD, LowCDT, LowAmps and the numbered TextBox
    ''' fields.
    ''' </summary>
    Friend WithEvents HiRem As System.Windows.Forms.TextBox
    Friend WithEvents HiEnd As System.Windows.Forms.TextBox
    Friend WithEvents AmpsUnits As System.Windows.Forms.Label
    Friend WithEvents OilPUnits As System.Windows.Forms.Label
    Friend WithEvents OilTUnits As System.Windows.Forms.Label
    Friend WithEvents FFUnits As System.Windows.Forms.Label
    Friend WithEvents RemUnits As System.Windows.Forms.Label
    Friend WithEvents EndUnits As System.Windows.Forms.Label
    Friend WithEvents VoltsUnits As System.Windows.Forms.Label
    Friend WithEvents LoDIF As System.Windows.Forms.TextBox
    Friend WithEvents LoCLD As System.Windows.Forms.TextBox
    Friend WithEvents CDTUnits As System.Windows.Forms.Label
    Friend WithEvents TITUnits As System.Windows.Forms.Label
    Friend WithEvents CHTUnits As System.Windows.Forms.Label
    Friend WithEvents CLDUnits As System.Windows.Forms.Label
    Friend WithEvents DIFUnits As System.Windows.Forms.Label
    Friend WithEvents MAPUnits As System.Windows.Forms.Label
    Friend WithEvents RPMUnits As System.Windows.Forms.Label
    Friend WithEvents HiFF As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents LowCHT As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents lblCDT As System.Windows.Forms.Label
    Friend WithEvents lblCHT As System.Windows.Forms.Label
    Friend WithEvents lblCLD As System.Windows.Forms.Label
    Friend WithEvents lblDIF As System.Windows.Forms.Label
    Friend WithEvents lblMAP As System.Windows.Forms.Label
    Friend WithEvents lblRPM As System.Windows.Forms.Label
    Friend WithEvents lblTIT As System.Windows.Forms.Label
    Friend WithEvents lblOilP As System.Windows.Forms.Label
    Friend WithEvents lblOilT As System.Windows.Forms.Label
    Friend WithEvents lblFF As System.Windows.Forms.Label
    Friend WithEvents LowMAP As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents LoMAP As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents TorqueUnits As System.Windows.Forms.Label
    Friend WithEvents lblTorque As System.Windows.Forms.Label
    Friend WithEvents ITTUnits As System.Windows.Forms.Label
    Friend WithEvents lblITT As System.Windows.Forms.Label
    Friend WithEvents NpUnits As System.Windows.Forms.Label
    Friend WithEvents lblNp As System.Windows.Forms.Label
    Friend WithEvents LowNg As WizardPanel.TELVERIA_UpDownCtl
    Friend WithEvents NgUnits As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents LowCDT As System.Windows.Forms.TextBox
    Friend WithEvents LowAmps As System.Windows.Forms.TextBox
    Friend WithEvents lblNg As System.Windows.Forms.Label

    ''' <summary>
    ''' A class-level Dim makes NeedSave a private field of each panel instance, and it starts False
    ''' when the panel is constructed.
    ''' </summary>
    Dim NeedSave As Boolean = False
    ''' <summary>
    ''' LoadingForm starts True, so any code that reads it before it is set to False sees the panel
    ''' as still loading.
    ''' </summary>
    Dim LoadingForm As Boolean = True

    ''' <summary>
    ''' InitializeComponent has to run before anything touches the controls, because each control
    ''' field stays Nothing until it is assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' This overrides the Boolean Dispose overload. The disposing argument is True for an explicit
    ''' Dispose call and False when the call comes from the finalizer, where other managed objects
    ''' must not be touched.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The container is disposed only when it was created, and disposing it also disposes
            ' every component added to it.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base class is called on both paths, so its own cleanup always runs.
        MyBase.Dispose(disposing)
    End Sub

End Class

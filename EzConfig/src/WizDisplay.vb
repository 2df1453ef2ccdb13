Imports GMS.Instruments.Common

Partial Public Class WizDisplay
    Inherits WizardPanel.WizardPanel

    ''' <summary>
    ''' Declared but not created here, so it is Nothing until an IContainer is assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly. WithEvents means any
    ''' handler that names a field in a Handles clause is attached when the field is assigned and
    ''' detached when it is reassigned or set to Nothing. Until assigned, each field is Nothing.
    ''' </summary>
    Friend WithEvents RPMBand1 As WizardPanel.LimitCtl
    Friend WithEvents lblRPMBand3 As System.Windows.Forms.Label
    Friend WithEvents lblRPMBand2 As System.Windows.Forms.Label
    Friend WithEvents lblRPMBand1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents RPMUnzoom As System.Windows.Forms.Button
    Friend WithEvents RPMZoom As System.Windows.Forms.Panel
    Friend WithEvents lblLowAlarm As System.Windows.Forms.Label
    Friend WithEvents lblHighAlarm As System.Windows.Forms.Label
    ''' <summary>
    ''' btnDefaults and btnGaugeDefaults, declared further down, are separate Button fields. A
    ''' handler bound to one through Handles does not run for the other unless its Handles clause
    ''' lists both.
    ''' </summary>
    Friend WithEvents btnDefaults As System.Windows.Forms.Button
    Friend WithEvents lblUnits As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblEGTMin As System.Windows.Forms.Label
    ''' <summary>
    ''' EGTScale and CHTScale have the same LGauge type as the TG fields below, so a variable of
    ''' that type, such as LastCtlUsed, can refer to any of them.
    ''' </summary>
    Friend WithEvents EGTScale As GMS.Instruments.LGauge.LGauge
    Friend WithEvents CHTScale As GMS.Instruments.LGauge.LGauge
    Friend WithEvents RPMBand4 As WizardPanel.LimitCtl
    Friend WithEvents lblRPMBand4 As System.Windows.Forms.Label
    Friend WithEvents RPMBand5 As WizardPanel.LimitCtl
    Friend WithEvents lblRPMBand5 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' Twelve LGauge fields, TG00 through TG11, with each number appearing once, are declared out
    ''' of numeric order. Field order has no run-time effect, because z-order comes only from the
    ''' order in which controls are added to a container.
    ''' </summary>
    Friend WithEvents TG10 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents TG09 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents TG08 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents TG07 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents TG11 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents TG03 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents TG02 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents TG06 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents TG01 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents TG05 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents TG00 As GMS.Instruments.LGauge.LGauge
    Friend WithEvents TG04 As GMS.Instruments.LGauge.LGauge
    ''' <summary>
    ''' TurbineArray, Panel1 and Panel3 are Panels, which are containers. Hiding or disabling one
    ''' also hides or disables every control placed inside it.
    ''' </summary>
    Friend WithEvents TurbineArray As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A ListBox reports SelectedIndex as -1 when nothing is selected, so selection can be tested
    ''' against -1 here. An Integer field such as m_DetailLimitIdx does not start at that value.
    ''' </summary>
    Friend WithEvents lbGauges As System.Windows.Forms.ListBox
    ''' <summary>
    ''' RichTextBox.Text gives plain text while Rtf holds the formatted content, so setting either
    ''' one changes what the other returns.
    ''' </summary>
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnMAPCancel As System.Windows.Forms.Button
    Friend WithEvents btnRPMCancel As System.Windows.Forms.Button
    Friend WithEvents gbMAPBands As System.Windows.Forms.GroupBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    ''' <summary>
    ''' The five MAPBand fields, numbered 1 through 5, are LimitCtl like RPMBand1, RPMBand4 and
    ''' RPMBand5 above. They are declared in the order 5, 4, 2, 3, 1, which has no effect at run
    ''' time.
    ''' </summary>
    Friend WithEvents MAPBand5 As WizardPanel.LimitCtl
    Friend WithEvents lblMapBand5 As System.Windows.Forms.Label
    Friend WithEvents MAPBand4 As WizardPanel.LimitCtl
    Friend WithEvents lblMapBand4 As System.Windows.Forms.Label
    Friend WithEvents MAPBand2 As WizardPanel.LimitCtl
    Friend WithEvents MAPBand3 As WizardPanel.LimitCtl
    Friend WithEvents MAPBand1 As WizardPanel.LimitCtl
    Friend WithEvents lblMapBand3 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal kept between Minimum and Maximum, and setting it outside
    ''' that range throws ArgumentOutOfRangeException. Using it as a count or index needs an Integer
    ''' conversion such as CInt, which rounds rather than truncates.
    ''' </summary>
    Friend WithEvents MapBandCnt As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnGaugeDefaults As System.Windows.Forms.Button
    ''' <summary>
    ''' ToolTip is a Component rather than a Control, so it never appears in a Controls collection.
    ''' Its texts are attached to each control with SetToolTip and are shown only while its Active
    ''' property is True.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents AmpsPanel As System.Windows.Forms.Panel
    Friend WithEvents AmpsGaugeType As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' With the default AutoCheck of True, checking one radio button unchecks every other radio
    ''' button in the same parent. So if both sit in AmpsGaugeType, at most one of AmpsCharge and
    ''' AmpsLoad is checked.
    ''' </summary>
    Friend WithEvents AmpsCharge As System.Windows.Forms.RadioButton
    Friend WithEvents AmpsLoad As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These gauge parts come from the GMS.Instruments library rather than Windows Forms. Declaring
    ''' them WithEvents requires each type to be a class, and it lets Handles clauses bind to any
    ''' events those types raise.
    ''' </summary>
    Friend WithEvents LinearNeedle21 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick40 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick47 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale22 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle22 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick41 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick46 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale18 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle18 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick32 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick33 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale23 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle23 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick42 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick43 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale24 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle24 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick44 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick45 As GMS.Instruments.LGauge.LinearTick
    ''' <summary>
    ''' LG0Scale and LG0Needle have the same LinearScale and LinearNeedle types as the numbered
    ''' fields around them. Code that works on those types treats them alike; only the field names
    ''' differ.
    ''' </summary>
    Friend WithEvents LG0Scale As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LG0Needle As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick30 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick31 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents AngularScale2 As GMS.Instruments.AGauge.AngularScale
    Friend WithEvents Needle2 As GMS.Instruments.AGauge.Needle
    Friend WithEvents AngularScale4 As GMS.Instruments.AGauge.AngularScale
    Friend WithEvents Needle4 As GMS.Instruments.AGauge.Needle
    Friend WithEvents LinearScale2 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle2 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick11 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick12 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale3 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle3 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick3 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick4 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale4 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle4 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick5 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick6 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale5 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle5 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick9 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick10 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale6 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle6 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick7 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick8 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale7 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle7 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick13 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick14 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale8 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle8 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick15 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick16 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale9 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle9 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick17 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick18 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale10 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle10 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick19 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick20 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale11 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle11 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick21 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick22 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale12 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle12 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick23 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick24 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearScale13 As GMS.Instruments.LGauge.LinearScale
    Friend WithEvents LinearNeedle13 As GMS.Instruments.LGauge.LinearNeedle
    Friend WithEvents LinearTick25 As GMS.Instruments.LGauge.LinearTick
    Friend WithEvents LinearTick26 As GMS.Instruments.LGauge.LinearTick
    ''' <summary>
    ''' Band6 through Band15 are ten LGauge.Band objects and are distinct from the Bands() array of
    ''' Double declared below. The declarations tie neither their counts nor their values together.
    ''' </summary>
    Friend WithEvents Band6 As GMS.Instruments.LGauge.Band
    Friend WithEvents Band7 As GMS.Instruments.LGauge.Band
    Friend WithEvents Band8 As GMS.Instruments.LGauge.Band
    Friend WithEvents Band9 As GMS.Instruments.LGauge.Band
    Friend WithEvents Band10 As GMS.Instruments.LGauge.Band
    ''' <summary>
    ''' The Imports at the top already brings GMS.Instruments.Common into scope, so these fully
    ''' qualified names are equivalent to plain AngularTick, Caption and Annular.
    ''' </summary>
    Friend WithEvents AngularTick1 As GMS.Instruments.Common.AngularTick
    Friend WithEvents AngularTick4 As GMS.Instruments.Common.AngularTick
    Friend WithEvents AngularTick3 As GMS.Instruments.Common.AngularTick
    Friend WithEvents AngularTick5 As GMS.Instruments.Common.AngularTick
    Friend WithEvents Caption2 As GMS.Instruments.Common.Caption
    Friend WithEvents Caption3 As GMS.Instruments.Common.Caption
    Friend WithEvents AngularScale5 As GMS.Instruments.AGauge.AngularScale
    Friend WithEvents Needle5 As GMS.Instruments.AGauge.Needle
    Friend WithEvents Caption4 As GMS.Instruments.Common.Caption
    Friend WithEvents Annular3 As GMS.Instruments.Common.Annular
    Friend WithEvents AngularTick6 As GMS.Instruments.Common.AngularTick
    Friend WithEvents AngularTick7 As GMS.Instruments.Common.AngularTick
    Friend WithEvents Caption5 As GMS.Instruments.Common.Caption
    Friend WithEvents Caption6 As GMS.Instruments.Common.Caption
    Friend WithEvents Band11 As GMS.Instruments.LGauge.Band
    Friend WithEvents Caption7 As GMS.Instruments.Common.Caption
    Friend WithEvents Band12 As GMS.Instruments.LGauge.Band
    Friend WithEvents Band13 As GMS.Instruments.LGauge.Band
    Friend WithEvents Band14 As GMS.Instruments.LGauge.Band
    Friend WithEvents Caption8 As GMS.Instruments.Common.Caption
    Friend WithEvents Band15 As GMS.Instruments.LGauge.Band
    Friend WithEvents Caption9 As GMS.Instruments.Common.Caption
    ''' <summary>
    ''' Caption2 through Caption10 are nine separate Caption fields. The numbers are part of the
    ''' names only, so the fields cannot be walked in a loop the way array elements can.
    ''' </summary>
    Friend WithEvents Caption10 As GMS.Instruments.Common.Caption

    ''' <summary>
    ''' Class-level Dim fields are Private. Bands and GaugeColors start as Nothing, so reading an
    ''' element or Length before an array is assigned throws a NullReferenceException.
    ''' </summary>
    Dim Bands() As Double
    ''' <summary>
    ''' Color is a structure, so once an array is created each element is Color.Empty until set. The
    ''' declaration does not tie this array's length to that of Bands, so code that pairs the two by
    ''' index must keep their lengths matched.
    ''' </summary>
    Dim GaugeColors() As System.Drawing.Color
    ''' <summary>
    ''' This is a field, not a Const, so its text is whatever is assigned at run time, and it is
    ''' Nothing until then.
    ''' </summary>
    Dim CANNOT_MODIFY As String
    ''' <summary>
    ''' Boolean fields start False and keep whatever value they are given until assigned again, so a
    ''' flag set once stays set for the life of this WizDisplay instance.
    ''' </summary>
    Dim Initialized As Boolean
    ''' <summary>
    ''' Declared without WithEvents, so the gauge this refers to raises no events through this
    ''' field. Starts as Nothing.
    ''' </summary>
    Dim LastCtlUsed As GMS.Instruments.LGauge.LGauge
    ''' <summary>
    ''' InitDetail is independent of Initialized above, so setting either one leaves the other False
    ''' until it is assigned too.
    ''' </summary>
    Dim InitDetail As Boolean
    ''' <summary>
    ''' GaugeChanged is a bare field with no property wrapper, so assigning it raises no event and
    ''' runs no other code. Anything that must react to it has to read it.
    ''' </summary>
    Dim GaugeChanged As Boolean
    ''' <summary>
    ''' Private and class-level Dim give the same access, so the m_ prefix does not change
    ''' visibility.
    ''' </summary>
    Private m_NeedPreview As Boolean
    ''' <summary>
    ''' m_LoadingData is an instance field, not Shared, so each WizDisplay has its own copy and a
    ''' value set on one panel does not affect another.
    ''' </summary>
    Private m_LoadingData As Boolean
    ''' <summary>
    ''' Integer fields start at 0. If this is used as an index into a zero-based list, that default
    ''' already selects the first entry, so the value alone cannot mark that nothing has been
    ''' chosen.
    ''' </summary>
    Private m_DetailLimitIdx As Integer
    ''' <summary>
    ''' ScaleChangeMsgDisplayed is not Shared either, so a newly constructed WizDisplay starts with
    ''' it False even if an earlier instance set it.
    ''' </summary>
    Dim ScaleChangeMsgDisplayed As Boolean

End Class

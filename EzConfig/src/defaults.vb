''' <summary>
''' Holds a piston and a turbine default display set and sends indexed gauge, limit and mapped-gauge
''' lookups to one of them based on EDM.Cfg.Turbine_EDM. If anything in a lookup throws, including
''' reading that flag or indexing the turbine set, the lookup is retried on the piston set. The
''' parameterless constructor keeps the field-created sets, while the edm_version constructor
''' replaces both with version-specific ones.
''' </summary>
Public Class Defaults

  'This file contains a least those default values needed for operation of the configuration utility.
  Private _Piston As New PistonDisplay
  Private _Turbine As New TurbineDisplay
  Private Initialized As Boolean = False

  '33BII!!!!  Each time one goes to the array, one should pick off appropriate array from defaults
  Default Public ReadOnly Property Gauges(ByVal index As Integer) As Gauge
    Get
      Try
        ' Case True picks the turbine set; False takes Case Else and the piston set.
        Select Case EDM.Cfg.Turbine_EDM
          Case True
            Return Turbine.Gauges(index)
          Case Else
            Return Piston.Gauges(index)
        End Select
      Catch ex As Exception
        ' This also catches an out-of-range index on the turbine set and retries it on the piston
        ' set, where a second failure goes to the caller.
        Return Piston.Gauges(index)
      End Try
    End Get
  End Property

  Public ReadOnly Property Limits(ByVal index As Integer) As LimitData
    Get

      Try
        Select Case EDM.Cfg.Turbine_EDM
          Case True
            Return Turbine.Limits(index)
          Case Else
            Return Piston.Limits(index)
        End Select
      Catch ex As Exception
        Return Piston.Limits(index)
      End Try
    End Get
  End Property

  Private Const DEFAULT_NAME As String = "EDM900.xml"

  Public ReadOnly Property MappedGauges() As Byte()
    Get
      Try
        Select Case EDM.Cfg.Turbine_EDM
          Case True
            Return Turbine.MappedGauges
          Case Else
            Return Piston.MappedGauges
        End Select
      Catch ex As Exception
        Return Piston.MappedGauges
      End Try

    End Get
  End Property

  Public ReadOnly Property Piston() As PistonDisplay
    Get
      If Not Initialized Then
        Me.Initialized = True
      End If

      Return _Piston
    End Get
  End Property

  Public ReadOnly Property Turbine() As TurbineDisplay
    Get
      If Not Initialized Then
        Me.Initialized = True
      End If

      Return _Turbine
    End Get
  End Property

  Public Sub New()
  End Sub

  Public Sub New(ByVal edm_version As Integer)
    ' The field initializers have already built default sets; these replace them, so every
    ' property returns the versioned sets.
    _Piston = New PistonDisplay(edm_version)
    _Turbine = New TurbineDisplay(edm_version)
  End Sub

End Class

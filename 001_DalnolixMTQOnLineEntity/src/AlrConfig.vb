''' <summary>
''' Holds one set of alarm settings: four thresholds (HighHigh, High, Low, LowLow), each with its
''' own enable flag, a range given by RangoMin and RangoMax, and the AlarmaDeFase flag. Every
''' property is a plain get and set over its field with no checks. Nothing here keeps High below
''' HighHigh or Low above LowLow, and nothing keeps any threshold between RangoMin and RangoMax. The
''' class is Serializable, so all these fields go with it when it is stored, for example inside a
''' ColeccionAlrConfig.
''' </summary>
<Serializable()> _
Public Class AlrConfig

#Region "<<Atributos>>"
    ''' <summary>
    ''' Every enable flag starts False and every threshold starts at 0, so a new instance has no
    ''' level switched on until a caller sets one.
    ''' </summary>
    Private m_HighHighEnable As Boolean
    Private m_HighHigh As Single
    Private m_HighEnable As Boolean
    Private m_High As Single
    Private m_LowEnable As Boolean
    Private m_Low As Single
    Private m_LowLowEnable As Boolean
    Private m_LowLow As Single
    ''' <summary>
    ''' Both range ends start at 0, and the setters accept RangoMin above RangoMax.
    ''' </summary>
    Private m_RangoMax As Single
    Private m_RangoMin As Single

    ''' <summary>
    ''' The explicit False matches the Boolean default, so it changes nothing at construction.
    ''' </summary>
    Private m_AlarmaDeFase As Boolean = False
#End Region

#Region "<<Propiedades>>"
    Public Property HighHighEnable() As Boolean
        Get
            Return m_HighHighEnable
        End Get
        Set(ByVal Value As Boolean)
            m_HighHighEnable = Value
        End Set
    End Property
    Public Property HighHigh() As Single
        Get
            Return m_HighHigh
        End Get
        Set(ByVal Value As Single)
            m_HighHigh = Value
        End Set
    End Property
    Public Property HighEnable() As Boolean
        Get
            Return m_HighEnable
        End Get
        Set(ByVal Value As Boolean)
            m_HighEnable = Value
        End Set
    End Property
    Public Property High() As Single
        Get
            Return m_High
        End Get
        Set(ByVal Value As Single)
            m_High = Value
        End Set
    End Property

    ' Low setting
    Public Property LowEnable() As Boolean
        Get
            Return m_LowEnable
        End Get
        Set(ByVal Value As Boolean)
            m_LowEnable = Value
        End Set
    End Property
    Public Property Low() As Single
        Get
            Return m_Low
        End Get
        Set(ByVal Value As Single)
            m_Low = Value
        End Set
    End Property
    ' LowLow setting
    Public Property LowLowEnable() As Boolean
        Get
            Return m_LowLowEnable
        End Get
        Set(ByVal Value As Boolean)
            m_LowLowEnable = Value
        End Set
    End Property
    Public Property LowLow() As Single
        Get
            Return m_LowLow
        End Get
        Set(ByVal Value As Single)
            m_LowLow = Value
        End Set
    End Property

    Public Property RangoMax() As Single
        Get
            Return m_RangoMax
        End Get
        Set(ByVal Value As Single)
            m_RangoMax = Value
        End Set
    End Property

    Public Property RangoMin() As Single
        Get
            Return m_RangoMin
        End Get
        Set(ByVal Value As Single)
            m_RangoMin = Value
        End Set
    End Property

    Public Property AlarmaDeFase() As Boolean
        Get
            Return m_AlarmaDeFase
        End Get
        Set(ByVal Value As Boolean)
            m_AlarmaDeFase = Value
        End Set
    End Property

#End Region

End Class

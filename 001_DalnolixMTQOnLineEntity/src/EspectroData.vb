''' <summary>
''' Spectrum result built on AnalisisData. It adds a maximum frequency, a window factor (KVentana,
''' stored in m_Kw) and an array of line values. Lineas stores and returns the array reference
''' itself, so changes made through either side affect the same data, and the array is Nothing until
''' assigned.
''' </summary>
<Serializable()> _
Public Class EspectroData
    Inherits AnalisisData
#Region "<<Atributos>>"
    Private m_Fmax As Single
    Private m_Kw As Single
    Private m_Lineas() As Single
#End Region
#Region "<<Propiedades>>"
    Public Property KVentana() As Single
        Get
            Return m_Kw
        End Get
        Set(ByVal Value As Single)
            m_Kw = Value
        End Set
    End Property
    Public Property FrecuenciaMaxima() As Single
        Get
            Return m_Fmax
        End Get
        Set(ByVal Value As Single)
            m_Fmax = Value
        End Set
    End Property
    Public Property Lineas() As Single()
        Get
            Return m_Lineas
        End Get
        Set(ByVal Value As Single())
            m_Lineas = Value
        End Set
    End Property
#End Region

End Class

''' <summary>
''' Process condition that adds a measurement count (Integer) and an allowed variation (Single) to
''' the inherited Entrada and Variable. Both start at 0, and the setters accept any value, including
''' zero or negative ones.
''' </summary>
<Serializable()> _
Public Class CdPEstable
    Inherits CondicionDeProceso
#Region "<<Atributos>>"
    Private m_CantidadDeMediciones As Integer
    Private m_VariacionAdmisible As Single
#End Region
#Region "<<Propiedades>>"
    Public Property CantidadDeMediciones() As Integer
        Get
            Return m_CantidadDeMediciones
        End Get
        Set(ByVal Value As Integer)
            m_CantidadDeMediciones = Value
        End Set
    End Property
    Public Property VariacionAdmisible() As Single
        Get
            Return m_VariacionAdmisible
        End Get
        Set(ByVal Value As Single)
            m_VariacionAdmisible = Value
        End Set
    End Property
#End Region

End Class

''' <summary>
''' Process condition that holds a lower and an upper Single limit besides the inherited Entrada and
''' Variable. Both limits start at 0, and neither setter stops LimiteInferior from exceeding
''' LimiteSuperior.
''' </summary>
<Serializable()> _
Public Class CdPEntre
    Inherits CondicionDeProceso

#Region "<<Atributos>>"
    Private m_LimiteInferior As Single
    Private m_LimiteSuperior As Single
#End Region
#Region "<<Propiedades>>"
    Public Property LimiteInferior() As Single
        Get
            Return m_LimiteInferior
        End Get

        Set(ByVal Value As Single)
            m_LimiteInferior = Value
        End Set
    End Property
    Public Property LimiteSuperior() As Single
        Get
            Return m_LimiteSuperior
        End Get
        Set(ByVal Value As Single)
            m_LimiteSuperior = Value
        End Set
    End Property
#End Region

End Class

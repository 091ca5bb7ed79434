''' <summary>
''' Process condition that holds only an upper limit, a Single starting at 0, besides the inherited
''' Entrada and Variable.
''' </summary>
<Serializable()> _
Public Class CdPMenor
    Inherits CondicionDeProceso
#Region "<<Atributos>>"
    Private m_LimiteSuperior As Single
#End Region
#Region "<<Propiedades>>"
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

''' <summary>
''' Process condition that holds only a lower limit, a Single starting at 0, besides the inherited
''' Entrada and Variable.
''' </summary>
<Serializable()> _
Public Class CdPMayor
    Inherits CondicionDeProceso
#Region "<<Atributos>>"
    Private m_LimiteInferior As Single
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
#End Region
End Class

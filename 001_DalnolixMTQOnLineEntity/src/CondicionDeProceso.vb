' Abstract base of the process conditions CdPBooleana, CdPEntre, CdPEstable, CdPMayor and
' CdPMenor. It links each condition to an input through Entrada and to a dynamic variable through
' Variable, and both are Nothing until set.
Option Explicit On 
<Serializable()> _
Public MustInherit Class CondicionDeProceso

#Region "<<Atributos>>"
    Private m_Entrada As MEntrada
    Private m_Variable As MEntradaPunto.MVariableDinamica
#End Region
#Region "<<Propiedades>>"
    Public Property Entrada() As MEntrada
        Get
            Return m_Entrada
        End Get
        Set(ByVal Value As MEntrada)
            m_Entrada = Value
        End Set
    End Property

    Public Property Variable() As MEntradaPunto.MVariableDinamica
        Get
            Return m_Variable
        End Get
        Set(ByVal Value As MEntradaPunto.MVariableDinamica)
            m_Variable = Value
        End Set
    End Property
#End Region


End Class

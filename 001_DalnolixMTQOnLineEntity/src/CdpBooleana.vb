''' <summary>
''' Process condition that adds one Boolean, ValorDeComparacion, to the Entrada and Variable it
''' inherits from CondicionDeProceso; the Boolean starts False.
''' </summary>
<Serializable()> _
Public Class CdPBooleana
    Inherits CondicionDeProceso

#Region "<<Atributos>>"
    Private m_ValorDeComparacion As Boolean
#End Region
#Region "<<Propiedades>>"
    Public Property ValorDeComparacion() As Boolean
        Get
            Return m_ValorDeComparacion
        End Get
        Set(ByVal Value As Boolean)
            m_ValorDeComparacion = Value
        End Set
    End Property
#End Region
End Class

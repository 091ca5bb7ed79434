''' <summary>
''' Waveform result built on AnalisisData. Its Muestras array is stored and returned by reference
''' and is Nothing until set.
''' </summary>
<Serializable()> _
Public Class FormaDeOndaData
    Inherits AnalisisData

#Region "<<Atributos>>"
    Private m_Muestras() As Single
#End Region
#Region "<<Propiedades>>"
    Public Property Muestras() As Single()
        Get
            Return m_Muestras
        End Get
        Set(ByVal Value As Single())
            m_Muestras = Value
        End Set
    End Property
#End Region

End Class

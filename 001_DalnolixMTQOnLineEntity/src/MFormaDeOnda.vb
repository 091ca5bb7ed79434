'-----------------------------------------------------------------------------------------------
' Clase MFormaDeOnda, esta subclase de MAnalisis, define los atributos necesarios para la
' Rutina de muestreo que genera Formas de Onda.
'-----------------------------------------------------------------------------------------------
<Serializable()> _
Public Class MFormaDeOnda
    Inherits MAnalisis

#Region " <<Atributos>> "
    Private m_CantidadDeMuestras As Integer
    Private m_FrecuenciaSampleo As Single
#End Region
#Region " <<Propiedades>> "

    ''' <summary>
    ''' Stored only. Unlike Muestras, this setter does not call SetAnalisis, and it has no link to
    ''' the inherited GetFS.
    ''' </summary>
    Public Property FrecuenciaSampleo() As Single
        Get
            Return m_FrecuenciaSampleo
        End Get

        Set(ByVal Value As Single)
            m_FrecuenciaSampleo = Value
        End Set
    End Property

    ''' <summary>
    ''' Calls SetAnalisis, so Variable must be set first or the assignment throws
    ''' NullReferenceException.
    ''' </summary>
    Public Property Muestras() As Integer
        Get
            Return m_CantidadDeMuestras
        End Get

        Set(ByVal Value As Integer)
            m_CantidadDeMuestras = Value
            SetAnalisis()
        End Set
    End Property
#End Region

End Class

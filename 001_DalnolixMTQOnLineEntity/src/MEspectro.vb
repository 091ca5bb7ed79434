'-----------------------------------------------------------------------------------------------
' Clase MEspectro, esta subclase de MAnalisis, define los atributos necesarios para la
' Rutina de muestreo que genera espectros, tambien les da forma a las grillas donde se 
' fraccionan las condiciones de proceso segun el tipo de Trending de sus entradas.
'-----------------------------------------------------------------------------------------------
<Serializable()> _
Public Class MEspectro
Inherits MAnalisis

#Region " <<Atributos>> "
Private m_FrecuenciaMaxima As Single
Private m_Lineas As Integer
Private m_Promedios As Integer
Private m_Mascara As MascaraEspectral

#End Region
#Region " <<Propiedades>> "

''' <summary>
''' The FrecuenciaMaxima, Lineas and Promedios setters store their value and then call the inherited
''' SetAnalisis. The stored values do not affect the rate it chooses. Variable must already be set,
''' or each of these setters throws NullReferenceException after the value is stored.
''' </summary>
Public Property FrecuenciaMaxima() As Single
    Get
        Return m_FrecuenciaMaxima
    End Get

    Set(ByVal Value As Single)
        m_FrecuenciaMaxima = Value
        SetAnalisis()
    End Set
End Property

Public Property Lineas() As Integer
    Get
        Return m_Lineas
    End Get

    Set(ByVal Value As Integer)
        m_Lineas = Value
        SetAnalisis()
    End Set
End Property
Public Property Promedios() As Integer
    Get
        Return m_Promedios
    End Get
    Set(ByVal Value As Integer)
        m_Promedios = Value
        SetAnalisis()
    End Set
End Property
''' <summary>
''' Unlike the other setters, this one does not call SetAnalisis. The mask is kept by reference and
''' is Nothing until assigned.
''' </summary>
Public Property Mascara() As MascaraEspectral
    Get
        Return m_Mascara
    End Get

    Set(ByVal Value As MascaraEspectral)
        m_Mascara = Value
    End Set
End Property
#End Region

''' <summary>
''' Spectral mask nested inside MEspectro. It holds a band count, a maximum frequency and three
''' Single arrays (Frecuencias, High, HighHigh). Nothing here checks that the array lengths match
''' Bandas or each other, and every array is Nothing until set.
''' </summary>
<Serializable()> _
Public Class MascaraEspectral

#Region " <<Atributos>> "
    ''' <summary>
    ''' Stored as a Short, so the band count is limited to 32767.
    ''' </summary>
    Private m_Bandas As Short
    Private m_FMax As Single
    Private m_Frecuencias() As Single
    Private m_High() As Single
    Private m_HighHigh() As Single
#End Region
#Region " <<Propiedades>> "
    Public Property Bandas() As Short
        Get
            Return m_Bandas
        End Get
        Set(ByVal Value As Short)
            m_Bandas = Value
        End Set
    End Property
    Public Property FMax() As Single
        Get
            Return m_FMax
        End Get
        Set(ByVal Value As Single)
            m_FMax = Value
        End Set
    End Property
    Public Property Frecuencias() As Single()
        Get
            Return m_Frecuencias
        End Get
        Set(ByVal Value As Single())
            m_Frecuencias = Value
        End Set
    End Property
    Public Property High() As Single()
        Get
            Return m_High
        End Get
        Set(ByVal Value As Single())
            m_High = Value
        End Set
    End Property
    Public Property HighHigh() As Single()
        Get
            Return m_HighHigh
        End Get
        Set(ByVal Value As Single())
            m_HighHigh = Value
        End Set
    End Property
#End Region

End Class

End Class

'--------------------------------------------------------------------------------------------
' Clase Analisis Data: poroveedor de los datos de analisis que se obtienen en las rutinas
' de medicion- Esta clase es abstracta y se anexa a esta dll con motivos de salvaguarda de la 
' tecnologia de analisis de informacion.
' Toda herencia se debe generar enla propia DLL donde se procese la informacion y se extraigan
' con fines de trending dentro del programa (ej: Clase EspectroData y FormaDeOndaData)
'--------------------------------------------------------------------------------------------
''' <summary>
''' Base for EspectroData and FormaDeOndaData. Fecha holds DateTime.MinValue until it is set. Fs is
''' a Single here and has no link to MAnalisis.GetFS.
''' </summary>
<Serializable()> _
Public MustInherit Class AnalisisData

#Region "<<Atributos>>"
    Private m_Fecha As System.DateTime
    Private m_Rpm As Single
    Private m_Fs As Single
#End Region
#Region "<<Propiedades>>"
    Public Property Fecha() As Date
        Get
            Return m_Fecha
        End Get
        Set(ByVal Value As Date)
            m_Fecha = Value
        End Set
    End Property
    Public Property Rpm() As Single
        Get
            Return m_Rpm
        End Get
        Set(ByVal Value As Single)
            m_Rpm = Value
        End Set
    End Property
    Public Property Fs() As Single
        Get
            Return m_Fs
        End Get
        Set(ByVal Value As Single)
            m_Fs = Value
        End Set
    End Property
#End Region

End Class

'+-----------------------------------------------------------------------------------
'| Clase Maquina, donde se definen las propiedades necesarias que posee una 
'| maquina cualquiera en la jerarquia de deteccion implementada.
'+------------------------------------------------------------------------------------
<Serializable()> _
Public Class Maquina
#Region " =====[Maquina]===== "
#Region " <<Atributos>> "

    'Informacion de cabecera
    Private m_Indice As Integer
    ''' <summary>
    ''' Nothing until set, as are both process texts below.
    ''' </summary>
    Private m_Nombre As String

    'Informacion Tecnica...
    Private m_PeriodoDeMedicion As Integer
    ''' <summary>
    ''' These recording and analysis periods, like the measurement period and TiempoEnAlarma, are
    ''' plain Integers that start at 0. No setter checks them for range or sign.
    ''' </summary>
    Private m_PeriodoGrabacionMediciones As Integer
    Private m_PeriodoAnalisis As Integer
    Private m_PeriodoGrabacionAnalisis As Integer
    Private m_PeriodoGrabacionAnalisisAlarma As Integer
    Private m_TiempoEnAlarma As Integer
    ''' <summary>
    ''' The enum default is ProcesoTipo.And (value 0), so a new machine uses And until changed.
    ''' </summary>
    Private m_TipoDeProceso As ProcesoTipo

    ' Texto descriptivo de estados de maquina
    Private m_TextoProcesoPresente As String
    ''' <summary>
    ''' TextoProcesoPresente and TextoProcesoAusente are stored as given; the shown code does not
    ''' use them.
    ''' </summary>
    Private m_TextoProcesoAusente As String

    ' Informacion de Grafica de Situacion de Planta
    Private m_ImagenSize As Integer
    ''' <summary>
    ''' The position and ImagenSize are Single and Integer values with no bounds, and each starts at
    ''' 0.
    ''' </summary>
    Private m_PosicionX As Single
    Private m_PosicionY As Single
    ''' <summary>
    ''' Created with the machine and never replaced. Its value changes only through
    ''' Estado.SetEstado.
    ''' </summary>
    Private m_Estado As New MaqStatus

    ' Coleccion de Entradas a la Maquina...
    Private m_EntradasAnalogicas As New ColeccionMEntradasAnalogicas
    ''' <summary>
    ''' Every input collection, plus the conditions, analyses and parameters, is created at
    ''' construction. They are exposed only through ReadOnly properties, so they are never Nothing,
    ''' their references never change, and callers add and remove entries in place.
    ''' </summary>
    Private m_EntradasDigitales As New ColeccionMEntradasDigitales
    Private m_EntradasRpms As New ColeccionMEntradasRpms
    Private m_EntradasPuntos As New ColeccionMEntradasPuntos

    'Coleccion de condiciones de proceso...
    Private m_CondicionesDeProceso As New ColeccionCondicionesDeProceso

    ' Coleccion de analisis...
    Private m_Analisis As New ColeccionMAnalisis
    ''' <summary>
    ''' Machine-level parameter list, separate from the Parametros instance that each MAnalisis in
    ''' Analisis owns.
    ''' </summary>
    Private m_Parametros As New ColeccionParametros
#End Region
#Region " <<Propiedades>> "

    ''' <summary>
    ''' The brackets let the keywords And and Or serve as member names. And is 0 and Or is 1.
    ''' </summary>
    Public Enum ProcesoTipo
        [And]
        [Or]
    End Enum

    ''' <summary>
    ''' Kept here as a plain Integer, so any value, including negatives, is accepted.
    ''' </summary>
    Public Property Indice() As Integer
        Get
            Return m_Indice
        End Get
        Set(ByVal Value As Integer)
            m_Indice = Value
        End Set
    End Property

    Public Property Nombre() As String
        Get
            Return m_Nombre
        End Get
        Set(ByVal Value As String)
            m_Nombre = Value
        End Set
    End Property

    Public Property PeriodoDeMedicion() As Integer
        Get
            Return m_PeriodoDeMedicion
        End Get
        Set(ByVal Value As Integer)
            m_PeriodoDeMedicion = Value
        End Set
    End Property
    Public Property PeriodoDeGrabacionDeMediciones() As Integer
        Get
            Return m_PeriodoGrabacionMediciones
        End Get
        Set(ByVal Value As Integer)
            m_PeriodoGrabacionMediciones = Value
        End Set
    End Property
    Public Property PeriodoDeAnalisis() As Integer
        Get
            Return m_PeriodoAnalisis
        End Get
        Set(ByVal Value As Integer)
            m_PeriodoAnalisis = Value
        End Set
    End Property
    Public Property PeriodoDeGrabacionDeAnalisis() As Integer
        Get
            Return m_PeriodoGrabacionAnalisis
        End Get
        Set(ByVal Value As Integer)
            m_PeriodoGrabacionAnalisis = Value
        End Set
    End Property
    Public Property PeriodoDeGrabacionDeAnalisisEnAlarma() As Integer
        Get
            Return m_PeriodoGrabacionAnalisisAlarma
        End Get
        Set(ByVal Value As Integer)
            m_PeriodoGrabacionAnalisisAlarma = Value
        End Set
    End Property
    Public Property TiempoEnAlarma() As Integer
        Get
            Return m_TiempoEnAlarma
        End Get
        Set(ByVal Value As Integer)
            m_TiempoEnAlarma = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds only the chosen ProcesoTipo; this class does not combine the process conditions
    ''' itself.
    ''' </summary>
    Public Property TipoDeProceso() As ProcesoTipo
        Get
            Return m_TipoDeProceso
        End Get
        Set(ByVal Value As ProcesoTipo)
            m_TipoDeProceso = Value
        End Set
    End Property

    Public Property TextoProcesoPresente() As String
        Get
            Return m_TextoProcesoPresente
        End Get
        Set(ByVal Value As String)
            m_TextoProcesoPresente = Value
        End Set
    End Property

    Public Property TextoProcesoAusente() As String
        Get
            Return m_TextoProcesoAusente
        End Get
        Set(ByVal Value As String)
            m_TextoProcesoAusente = Value
        End Set
    End Property

    Public Property ImagenSize() As Integer
        Get
            Return m_ImagenSize
        End Get
        Set(ByVal Value As Integer)
            m_ImagenSize = Value
        End Set
    End Property


    Public Property PosicionX() As Single
        Get
            Return m_PosicionX
        End Get
        Set(ByVal Value As Single)
            m_PosicionX = Value
        End Set
    End Property

    Public Property PosicionY() As Single
        Get
            Return m_PosicionY
        End Get
        Set(ByVal Value As Single)
            m_PosicionY = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the live collection, not a copy, so changes through the returned object change this
    ''' machine.
    ''' </summary>
    Public ReadOnly Property EntradasRpms() As ColeccionMEntradasRpms
        Get
            Return m_EntradasRpms
        End Get
    End Property
    Public ReadOnly Property EntradasAnalogicas() As ColeccionMEntradasAnalogicas
        Get
            Return m_EntradasAnalogicas
        End Get
    End Property
    Public ReadOnly Property EntradasDigitales() As ColeccionMEntradasDigitales
        Get
            Return m_EntradasDigitales
        End Get
    End Property
    Public ReadOnly Property EntradasPuntos() As ColeccionMEntradasPuntos
        Get
            Return m_EntradasPuntos
        End Get
    End Property
    Public ReadOnly Property CondicionesDeProceso() As ColeccionCondicionesDeProceso
        Get
            Return m_CondicionesDeProceso
        End Get
    End Property

    ''' <summary>
    ''' Each analysis in this list has its own sample-rate rule through SetAnalisis, and this
    ''' property gives that list back as is.
    ''' </summary>
    Public ReadOnly Property Analisis() As ColeccionMAnalisis
        Get
            Return m_Analisis
        End Get
    End Property
    Public ReadOnly Property Parametros() As ColeccionParametros
        Get
            Return m_Parametros
        End Get
    End Property

    ''' <summary>
    ''' Returns the same MaqStatus each time, so a status byte written by one holder is seen by all.
    ''' </summary>
    Public ReadOnly Property Estado() As MaqStatus
        Get
            Return m_Estado
        End Get
    End Property

#End Region
   
#End Region

End Class

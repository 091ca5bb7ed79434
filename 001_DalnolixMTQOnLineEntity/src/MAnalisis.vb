'-----------------------------------------------------------------------------------------------
' Clase MAnalisis: clase Padre que se usa como base para los tipos de analisis que
' se pueden efectuar en el proceso codificado (espectro/forma de onda)
'-----------------------------------------------------------------------------------------------
<Serializable()> _
Public MustInherit Class MAnalisis

#Region " <<Atributos>> "
    Private m_Variable As MEntradaPunto.MVariableDinamica
    ''' <summary>
    ''' Starts at -1, not 0. In this class only the Paso setter changes it.
    ''' </summary>
    Private m_Paso As Integer = -1
    Private m_Estado As New VarStatus
    Private m_Parametros As New ColeccionParametros
    ''' <summary>
    ''' Filled only by SetAnalisis, so GetFS reads 0 until a setter that calls SetAnalisis has run.
    ''' </summary>
    Private m_FS As Integer
#End Region
#Region "<<Propiedades>>"
    Public ReadOnly Property Parametros() As ColeccionParametros
        Get
            Return m_Parametros
        End Get
    End Property


    Public Property Variable() As MEntradaPunto.MVariableDinamica
        Get
            Return m_Variable
        End Get

        Set(ByVal Value As MEntradaPunto.MVariableDinamica)
            m_Variable = Value
            ' Setting Variable recomputes the sample rate at once, so GetFS follows the new
            ' variable's name.
            SetAnalisis()
        End Set
    End Property

    Public Property Paso() As Integer
        Get
            Return m_Paso
        End Get
        Set(ByVal Value As Integer)
            m_Paso = Value
        End Set
    End Property

    Public ReadOnly Property GetFS() As Integer
        Get
            Return m_FS
        End Get
    End Property
#End Region


    ''' <summary>
    ''' Sets GetFS from the variable's name: a name equal to "Aceleracion" gives 24000, and any
    ''' other name gives 3000. m_Variable must be assigned before any call, because with Nothing the
    ''' Nombre read throws NullReferenceException.
    ''' </summary>
    Protected Overridable Sub SetAnalisis()
        If m_Variable.Nombre = "Aceleracion" Then
            m_FS = 24000
        Else
            m_FS = 3000
        End If
    End Sub

    Public ReadOnly Property Estado() As VarStatus
        Get
            Return m_Estado
        End Get
    End Property
End Class

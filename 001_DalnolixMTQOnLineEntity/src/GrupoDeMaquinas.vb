'+------------------------------------------------------------------------------------
'| Grupo de Maquinas es aqëlla instalacion fisica que se encuentra reunida en un punto
'| geografico de la planta fabril, y que posee un grupo de maquinas asociadas a ella.
'| (ej: Turb1+GenTV1, Turb2+GenTV2)
'| Esta clase debe existir para cada juego maquinas relacionadas en un sitio, en numero
'| que puede ser variable. Su importancia es fundamentalmente a la hora de generar las
'| vistas del tablero principal de la aplicacion MTQGP
'+------------------------------------------------------------------------------------
<Serializable()> _
Public Class GrupoDeMaquinas

#Region "<<Atributos>>"
''' <summary>
''' Indice is held as text and converted on every read and write. Setting 42 stores "42", and
''' reading it back returns 42.
''' </summary>
Private m_Indice As String
Private m_Nombre As String

Private m_ImagenSize As Integer
Private m_Maquinas As New ColeccionDeMaquinas
#End Region
#Region "<<Propiedades>>"
Public Property Indice() As Integer
    Get
        Return CType(m_Indice, Integer)
    End Get
    Set(ByVal Value As Integer)
        m_Indice = CStr(Value)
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

Public Property ImagenSize() As Integer
    Get
        Return m_ImagenSize
    End Get
    Set(ByVal Value As Integer)
        m_ImagenSize = Value
    End Set
End Property

''' <summary>
''' Created with the group and exposed only read-only. Machines are added to this instance,
''' never swapped in.
''' </summary>
Public ReadOnly Property Maquinas() As ColeccionDeMaquinas
    Get
        Return m_Maquinas
    End Get
End Property
#End Region

End Class

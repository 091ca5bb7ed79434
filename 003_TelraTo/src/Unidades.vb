' Converts base units from alarm data into the chosen display units. Each of five quantities
' (acceleration, velocity, envelope, displacement and position) has a shared index set through the
' Friend properties. GetStrUnidad and GetKUnidad match the base-unit text and read that index to
' give the display label and the factor to multiply the base value by. Index 0 keeps the base unit
' and 1 selects the alternate unit. Any other value, including the initial -1, gives an empty
' label and a factor of 1.
Option Explicit On
Option Strict On

''' <summary>
''' Servicios para el uso de unidades
''' </summary>
''' <remarks></remarks>
Public Class Unidades
    ''' <summary>
    ''' -1 means no choice made yet; the labels for the five quantities stay empty until these
    ''' indices are set.
    ''' </summary>
    Private Shared m_UndAclIdx As Integer = -1
    Private Shared m_UndVelIdx As Integer = -1
    Private Shared m_UndEnvIdx As Integer = -1
    Private Shared m_UndDesIdx As Integer = -1
    Private Shared m_UndPosIdx As Integer = -1

    'Obtiene un string para la unidad
    Shared Function GetStrUnidad(ByVal UnidadBase As String) As String
        ' "µm" and "um" both count as displacement. "grados" always shows the degree sign whatever
        ' the indices are, and any other unmatched unit is returned as given, e.g. "Hz" stays
        ' "Hz".
        If UnidadBase = "g" Then
            Return UndAcl
        ElseIf UnidadBase = "mm/s" Then
            Return UndVel
        ElseIf UnidadBase = "gE" Then
            Return UndEnv
        ElseIf UnidadBase = "µm" OrElse UnidadBase = "um" Then
            Return UndDes
        ElseIf UnidadBase = "mm" Then
            Return UndPos
        ElseIf UnidadBase = "grados" Then
            Return "º"
        Else
            Return UnidadBase
        End If
    End Function
    'Obtiene una constante de conversion para una unidad
    Shared Function GetKUnidad(ByVal UnidadBase As String) As Single
        ' Unmatched units, including "grados", scale by 1. For example, with UndAclIdx 1, 0.5 "g"
        ' × 9.81 = 4.905 m/s²; with UndDesIdx 1, 100 "µm" × 0.03937008 ≈ 3.94 mils.
        If UnidadBase = "g" Then
            Return KUndAcl
        ElseIf UnidadBase = "mm/s" Then
            Return KUndVel
        ElseIf UnidadBase = "gE" Then
            Return KUndEnv
        ElseIf UnidadBase = "µm" OrElse UnidadBase = "um" Then
            Return KUndDes
        ElseIf UnidadBase = "mm" Then
            Return KUndPos
        Else
            Return 1
        End If
    End Function

    'Obtiene el texto para la aceleracion
    Private Shared ReadOnly Property UndAcl() As String
        Get
            ' Assigning to the property name sets its return value and ends the Select, so 0 and 1
            ' return their label and any other index returns an empty string.
            Select Case m_UndAclIdx
                Case 0 : UndAcl = "g"
                Case 1 : UndAcl = "m/s²"
                Case Else : Return ""
            End Select
        End Get
    End Property
    'Obtiene el texto para la velocidad
    Private Shared ReadOnly Property UndVel() As String
        Get
            Select Case m_UndVelIdx
                Case 0 : UndVel = "mm/s"
                Case 1 : UndVel = "ips"
                Case Else : Return ""
            End Select
        End Get
    End Property
    'Obtiene el texto para el envolvente
    Private Shared ReadOnly Property UndEnv() As String
        Get
            Select Case m_UndEnvIdx
                Case 0 : UndEnv = "gE"
                Case 1 : UndEnv = "mE/s²"
                Case Else : Return ""
            End Select
        End Get
    End Property
    'Obtiene el texto para el desplazamiento
    Private Shared ReadOnly Property UndDes() As String
        Get
            Select Case m_UndDesIdx
                Case 0 : UndDes = "µm"
                Case 1 : UndDes = "mils"
                Case Else : Return ""
            End Select
        End Get
    End Property
    'Obtiene el texto para la posicion
    Private Shared ReadOnly Property UndPos() As String
        Get
            Select Case m_UndPosIdx
                Case 0 : UndPos = "mm"
                Case 1 : UndPos = "in"
                Case Else : Return ""
            End Select
        End Get
    End Property
    'Obtiene el valor de conversion para la aceleracion
    Private Shared ReadOnly Property KUndAcl() As Single
        Get
            Select Case m_UndAclIdx
                Case 0 : KUndAcl = 1
                ' 9.81 turns g into m/s²; the envelope factor below uses the same value for gE
                ' into mE/s².
                Case 1 : KUndAcl = 9.81!
                Case Else : Return 1
            End Select
        End Get
    End Property
    'Obtiene el valor de conversion para la velocidad
    Private Shared ReadOnly Property KUndVel() As Single
        Get
            Select Case m_UndVelIdx
                Case 0 : KUndVel = 1
                ' 0.03937008 is the millimetre-to-inch ratio, so mm/s becomes ips and mm becomes
                ' in; the same ratio turns µm into mils.
                Case 1 : KUndVel = 0.03937008!
                Case Else : Return 1
            End Select
        End Get
    End Property
    'Obtiene el valor de conversion para el envolvente
    Private Shared ReadOnly Property KUndEnv() As Single
        Get
            Select Case m_UndEnvIdx
                Case 0 : KUndEnv = 1
                Case 1 : KUndEnv = 9.81!
                Case Else : Return 1
            End Select
        End Get
    End Property
    'Obtiene el valor de conversion para el desplazamiento
    Private Shared ReadOnly Property KUndDes() As Single
        Get
            Select Case m_UndDesIdx
                Case 0 : KUndDes = 1
                Case 1 : KUndDes = 0.03937008!
                Case Else : Return 1
            End Select
        End Get
    End Property
    'Obtiene el valor de conversion para la posicion
    Private Shared ReadOnly Property KUndPos() As Single
        Get
            Select Case m_UndPosIdx
                Case 0 : KUndPos = 1
                Case 1 : KUndPos = 0.03937008!
                Case Else : Return 1
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Each setter stores the index as given; any value other than 0 or 1 behaves like the unset -1
    ''' in both the label and the factor.
    ''' </summary>
    Friend Shared Property UndAclIdx() As Integer
        Get
            Return m_UndAclIdx
        End Get
        Set(ByVal Value As Integer)
            m_UndAclIdx = Value
        End Set
    End Property
    Friend Shared Property UndVelIdx() As Integer
        Get
            Return m_UndVelIdx
        End Get
        Set(ByVal Value As Integer)
            m_UndVelIdx = Value
        End Set
    End Property
    Friend Shared Property UndEnvIdx() As Integer
        Get
            Return m_UndEnvIdx
        End Get
        Set(ByVal Value As Integer)
            m_UndEnvIdx = Value
        End Set
    End Property
    Friend Shared Property UndDesIdx() As Integer
        Get
            Return m_UndDesIdx
        End Get
        Set(ByVal Value As Integer)
            m_UndDesIdx = Value
        End Set
    End Property
    Friend Shared Property UndPosIdx() As Integer
        Get
            Return m_UndPosIdx
        End Get
        Set(ByVal Value As Integer)
            m_UndPosIdx = Value
        End Set
    End Property

End Class

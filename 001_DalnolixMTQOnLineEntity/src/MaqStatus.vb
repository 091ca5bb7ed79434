''' <summary>
''' Decodes one packed status byte set through SetEstado. Bits 0–1 give Alarma, bit 2 gives
''' FallaInst, bits 3–4 give Proceso, and the remaining bits are ignored. For example, 13 (binary
''' 01101) reads Alarma 1 (Alarma), FallaInst True and Proceso 1 (Parada). A two-bit field of 3 has
''' no named member and comes back as the raw value 3.
''' </summary>
<Serializable()> _
Public Class MaqStatus
    Private m_Estado As Byte

    Public Sub SetEstado(ByVal Value As Byte)
        m_Estado = Value
    End Sub

    Public ReadOnly Property Proceso() As EMaqEdProceso
        Get
            Return CType(((m_Estado >> 3) And 3), EMaqEdProceso)
        End Get
    End Property
    Public ReadOnly Property Alarma() As EMaqEdAlarma
        Get
            Return CType((m_Estado And 3), EMaqEdAlarma)
        End Get
    End Property
    Public ReadOnly Property FallaInst() As Boolean
        Get
            Return ((m_Estado And 4) <> 0)
        End Get
    End Property


    Public Enum EMaqEdAlarma
        Normal = 0
        Alarma
        Peligro
        Ok = Normal
        Atencion = Alarma
        Si = Alarma
        BajoSetAlarmas = Alarma
        Inteligente = Peligro
        BajoSetAlariarPeligro = Peligro
    End Enum
    Public Enum EMaqEdProceso
        Indeterminada = 0
        Parada
        Funcionando
        Sin_Senal = Indeterminada
        Ausente = Parada
        Presente = Funcionando
        ' The group map's names: Si, a process is running; No, none is.
        Si = Funcionando
        No = Parada
    End Enum

End Class

''' <summary>
''' Decodes a variable's packed status byte. The low four bits are an EVarEdAlarma code (0 to 4 are
''' named), bit 4 is InstAlr, bit 5 InstTrp, bit 6 ValorValido and bit 7 FallaInst. StsAlr is True
''' for code 1 or 3, or when bit 4 is set. StsTrp is True for code 2 or 4, or when bit 5 is set. For
''' example, 67 (64+3) gives code 3 (AlarmaLow), ValorValido True, StsAlr True and StsTrp False.
''' </summary>
<Serializable()> _
Public Class VarStatus

    ''' <summary>
    ''' This field is Public, so callers can write it directly as well as through SetEstado.
    ''' </summary>
    Public m_Estado As Byte

    Public Sub SetEstado(ByVal Value As Byte)
        m_Estado = Value
    End Sub

    Public ReadOnly Property Alarma() As EVarEdAlarma
        Get
            ' Codes 5 to 15 have no named member and come back as raw EVarEdAlarma values.
            Return CType((m_Estado And 15), EVarEdAlarma)
        End Get
    End Property

    Public ReadOnly Property InstAlr() As Boolean
        Get
            Return ((m_Estado And 16) <> 0)
        End Get
    End Property

    Public ReadOnly Property InstTrp() As Boolean
        Get
            Return ((m_Estado And 32) <> 0)
        End Get
    End Property

    Public ReadOnly Property ValorValido() As Boolean
        Get
            Return ((m_Estado And 64) <> 0)
        End Get
    End Property

    Public ReadOnly Property FallaInst() As Boolean
        Get
            Return ((m_Estado And 128) <> 0)
        End Get
    End Property
    Public ReadOnly Property StsTrp() As Boolean
        Get
            Select Case (m_Estado And 15)
                Case 2 : Return True
                Case 4 : Return True
            End Select
            If (m_Estado And 32) = 32 Then Return True
            Return False
        End Get
    End Property
    Public ReadOnly Property StsAlr() As Boolean
        Get
            Select Case (m_Estado And 15)
                Case 1 : Return True
                Case 3 : Return True
            End Select
            If (m_Estado And 16) = 16 Then Return True
            Return False
        End Get
    End Property

    Public Enum EVarEdAlarma As Byte
        AlarmaNormal = 0
        AlarmaHigh
        AlarmaHighHigh
        AlarmaLow
        AlarmaLowLow
    End Enum

End Class

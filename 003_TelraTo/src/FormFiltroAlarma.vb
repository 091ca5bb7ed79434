' A modal dialog that collects an alarm filter: alarm type, machine, acknowledgement state and a
' date window. Type, machine and state properties translate enum values to and from fixed
' combo-box indexes. Desde and Hasta read fields that are computed only when Aceptar is clicked,
' while their setters only preset the date pickers. Machines must be loaded through
' AgregarMaquinas before Maquina is set. The dialog returns OK only after a valid window has been
' computed.
Option Explicit On 
Option Strict On

Imports Dalnolix.MTQOnLine.MTQService
Imports Dalnolix.MTQOnLine.Entity
Imports Dalnolix.Windows.Forms

Public Class FormFiltroAlarma

    ''' <summary>
    ''' Server whose ServerTime anchors every relative date range.
    ''' </summary>
    Private m_MTQSrv As MTQServidor

    Public Sub New(ByVal MTQSrv As MTQServidor)

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        m_MTQSrv = MTQSrv

    End Sub

    Public Property Tipo() As AlrTipo
        Get
            ' Index 1 maps to machine alarms and 2 to technical alarms; 0 and -1 (no selection)
            ' both mean all types.
            Select Case CB_TipoDeAlarma.SelectedIndex
                Case 1
                    Return AlrTipo.AlrMaquina
                Case 2
                    Return AlrTipo.AlrTecnica
                Case Else
                    Return AlrTipo._Todos
            End Select
        End Get
        Set(ByVal Value As AlrTipo)
            Select Case Value
                Case AlrTipo.AlrMaquina
                    CB_TipoDeAlarma.SelectedIndex = 1
                Case AlrTipo.AlrTecnica
                    CB_TipoDeAlarma.SelectedIndex = 2
                Case Else
                    CB_TipoDeAlarma.SelectedIndex = 0
            End Select
        End Set
    End Property

    Public Property Maquina() As Maquina
        Get
            ' A machine is returned only while machine alarms are chosen, matching when CB_Maquina
            ' is enabled; index 0 or -1 also yields Nothing.
            If CB_TipoDeAlarma.SelectedIndex <> 1 Then
                Return Nothing
            ElseIf CB_Maquina.SelectedIndex <= 0 Then
                Return Nothing
            Else
                Return DirectCast(CB_Maquina.SelectedItem, Dalnolix.MTQOnLine.Entity.Maquina)
            End If
        End Get
        Set(ByVal Value As Maquina)
            If Value Is Nothing Then
                CB_Maquina.SelectedIndex = 0
            Else
                ' Only selects something if the same object was added through AgregarMaquinas.
                CB_Maquina.SelectedItem = Value
            End If
        End Set
    End Property

    Public Property Estado() As AlrRec
        Get
            ' Index 0 maps to pending and 1 to acknowledged; 2 or no selection means all.
            Select Case CB_Estado.SelectedIndex
                Case 0
                    Return AlrRec.AlrPendiente
                Case 1
                    Return AlrRec.AlrReconocida
                Case Else
                    Return AlrRec._Todas
            End Select
        End Get
        Set(ByVal Value As AlrRec)
            Select Case Value
                Case AlrRec.AlrPendiente
                    CB_Estado.SelectedIndex = 0
                Case AlrRec.AlrReconocida
                    CB_Estado.SelectedIndex = 1
                Case Else
                    CB_Estado.SelectedIndex = 2
            End Select
        End Set
    End Property

    Private m_Desde As Date
    ''' <summary>
    ''' Getter returns the window from the last successful Aceptar, not the picker, so setting then
    ''' reading gives the older value.
    ''' </summary>
    Public Property Desde() As Date
        Get
            Return m_Desde
        End Get
        Set(ByVal Value As Date)
            Me.DTP_DesdeDia.Value = Value
        End Set
    End Property

    Private m_Hasta As Date
    Public Property Hasta() As Date
        Get
            Return m_Hasta
        End Get
        Set(ByVal Value As Date)
            Me.DTP_HastaDia.Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Member order must match CB_Fecha's item order, because Rango casts the index directly and
    ''' the handlers test Personalizado as index 9.
    ''' </summary>
    Public Enum RangosDeFechas
        Hora
        Dia
        Semana
        Mes
        Bimestre
        Trimestre
        Cuatrimestre
        Semestre
        Año
        Personalizado
    End Enum

    Public Property Rango() As RangosDeFechas
        Get
            ' A SelectedIndex of -1 becomes -1 cast to the enum, which matches no member.
            Return CType(CB_Fecha.SelectedIndex, RangosDeFechas)
        End Get
        Set(ByVal Value As RangosDeFechas)
            CB_Fecha.SelectedIndex = CInt(Value)
        End Set
    End Property

    ''' <summary>
    ''' Appends without clearing, so repeated calls add duplicates.
    ''' </summary>
    Public Sub AgregarMaquinas(ByVal Value As ColeccionDeMaquinas)
        Dim M As Maquina
        For Each M In Value
            Me.CB_Maquina.Items.Add(M)
        Next
    End Sub

#Region " ComboBoxSelectedIndexChanged "

    Private Sub CB_TipoDeAlarma_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_TipoDeAlarma.SelectedIndexChanged
        Me.CB_Maquina.Enabled = (CB_TipoDeAlarma.SelectedIndex = 1)
    End Sub

    Private Sub CB_Fecha_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Fecha.SelectedIndexChanged
        ' Date pickers are editable only for the custom range.
        If CB_Fecha.SelectedIndex <> 9 Then
            DTP_DesdeDia.Enabled = False
            DTP_HastaDia.Enabled = False
        Else
            DTP_DesdeDia.Enabled = True
            DTP_HastaDia.Enabled = True
        End If
    End Sub

#End Region

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        If CB_Fecha.SelectedIndex = 9 Then
            ' The custom range covers whole days, from midnight to 23:59:59; picking the same day
            ' for both gives 86399 seconds.
            m_Desde = New Date(DTP_DesdeDia.Value.Year, DTP_DesdeDia.Value.Month, DTP_DesdeDia.Value.Day, 0, 0, 0)
            m_Hasta = New Date(DTP_HastaDia.Value.Year, DTP_HastaDia.Value.Month, DTP_HastaDia.Value.Day, 23, 59, 59)
            Dim Diff As TimeSpan = m_Hasta.Subtract(m_Desde)
            Dim diffSegundos As Double = Diff.TotalSeconds
            ' The difference is negative only when the end day is earlier than the start day.
            If diffSegundos < 0 Then
                Me.Activate()
                MsgService.ShowMsg("Msg_FiltroAlrma1", vbCritical)
                ' The dialog stays open: B_Aceptar carries no DialogResult (under Mono setting one
                ' closes the dialog at once), so only a valid filter sets OK below.
                Exit Sub
            End If
        Else
            ' Relative ranges end one second past server time and count back from there; Hora at
            ' 10:00:00 gives 09:00:01 to 10:00:01. AddMonths clamps the day, so one month back
            ' from 31 March lands on the last day of February.
            m_Hasta = m_MTQSrv.ServerTime.AddSeconds(1)

            ' An index matching no case leaves m_Desde at its previous value.
            Select Case CB_Fecha.SelectedIndex
                Case 8 'Año 
                    m_Desde = m_Hasta.AddYears(-1)
                Case 4 'Bimestre 
                    m_Desde = m_Hasta.AddMonths(-2)
                Case 6 'Cuatrimestre
                    m_Desde = m_Hasta.AddMonths(-4)
                Case 1 'Dia
                    m_Desde = m_Hasta.AddDays(-1)
                Case 0 'Hora
                    m_Desde = m_Hasta.AddHours(-1)
                Case 3 'Mes
                    m_Desde = m_Hasta.AddMonths(-1)
                Case 2 'Semana
                    m_Desde = m_Hasta.AddDays(-7)
                Case 7 'Semestre 
                    m_Desde = m_Hasta.AddMonths(-6)
                Case 5 'Trimestre 
                    m_Desde = m_Hasta.AddMonths(-3)
            End Select
        End If
        ' Assigning DialogResult closes the modal dialog with OK.
        Me.DialogResult = DialogResult.OK

    End Sub

End Class

' Dialog that collects a filter for event records: an event type, a machine and a date range. The
' caller first fills the machine list with AgregarMaquinas, may preset the properties, then shows
' the form modally. On Aceptar, the date range is either taken from the two pickers as whole days,
' or counted back from the server's clock by the chosen period. Desde and Hasta return the range
' computed at that moment, so they are meant to be read after the dialog returns OK.
Imports Dalnolix.MTQOnLine

Partial Public Class FormEventoFiltro
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal MTQSrv As MTQServidor)
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        m_MTQSrv = MTQSrv

    End Sub

    ''' <summary>
    ''' Combo index 1 to 3 maps to SinResolver, Resuelto and Reciclado; index 0, or -1 when nothing
    ''' is selected, yields Todas. The setter maps the other way, sending any other value to index
    ''' 0.
    ''' </summary>
    Public Property Tipo() As Entity.RegEvento.EvtTipo
        Get
            Select Case CB_TipoDeEvento.SelectedIndex
                Case 1
                    Return Entity.RegEvento.EvtTipo.SinResolver
                Case 2
                    Return Entity.RegEvento.EvtTipo.Resuelto
                Case 3
                    Return Entity.RegEvento.EvtTipo.Reciclado
                Case Else
                    Return Entity.RegEvento.EvtTipo.Todas
            End Select
        End Get
        Set(ByVal Value As Entity.RegEvento.EvtTipo)
            Select Case Value
                Case Entity.RegEvento.EvtTipo.SinResolver
                    CB_TipoDeEvento.SelectedIndex = 1
                Case Entity.RegEvento.EvtTipo.Resuelto
                    CB_TipoDeEvento.SelectedIndex = 2
                Case Entity.RegEvento.EvtTipo.Reciclado
                    CB_TipoDeEvento.SelectedIndex = 3
                Case Else
                    CB_TipoDeEvento.SelectedIndex = 0
            End Select
        End Set
    End Property

    Public Property Maquina() As Entity.Maquina
        Get
            ' Returns Nothing when no machine is selected.
            Return CB_Maquina.SelectedItem
        End Get
        Set(ByVal Value As Entity.Maquina)
            CB_Maquina.SelectedItem = Value
        End Set
    End Property

    Private m_MTQSrv As MTQServidor

    Private m_Desde As Date
    ''' <summary>
    ''' The getter returns the value computed on Aceptar, while the setter only pre-fills the
    ''' picker, so assigning Desde does not change what it returns until the dialog is accepted.
    ''' </summary>
    Public Property Desde() As Date
        Get
            Return m_Desde
        End Get
        Set(ByVal Value As Date)
            DTP_DesdeDia.Value = Value
        End Set
    End Property

    Private m_Hasta As Date
    Public Property Hasta() As Date
        Get
            Return m_Hasta
        End Get
        Set(ByVal Value As Date)
            DTP_HastaDia.Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Values must match the order of the CB_Fecha items, because Rango and the handlers compare
    ''' and assign SelectedIndex directly. Dia is 0 and Personalizado is 8.
    ''' </summary>
    Public Enum RangosDeFechas
        Dia = 0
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
            Return CB_Fecha.SelectedIndex
        End Get
        Set(ByVal Value As RangosDeFechas)
            CB_Fecha.SelectedIndex = Value
        End Set
    End Property

    ''' <summary>
    ''' Items are appended without clearing, so calling this twice lists each machine twice.
    ''' </summary>
    Public Sub AgregarMaquinas(ByVal Value As Entity.ColeccionDeMaquinas)

        Dim Maq As Entity.Maquina
        For Each Maq In Value
            CB_Maquina.Items.Add(Maq)
        Next

    End Sub

    ''' <summary>
    ''' The pickers can only be edited for a custom range; for the other ranges they are ignored.
    ''' </summary>
    Private Sub CB_Fecha_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Fecha.SelectedIndexChanged
        If CB_Fecha.SelectedIndex = RangosDeFechas.Personalizado Then
            DTP_DesdeDia.Enabled = True
            DTP_HastaDia.Enabled = True
        Else
            DTP_DesdeDia.Enabled = False
            DTP_HastaDia.Enabled = False
        End If

    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        If CB_Fecha.SelectedIndex = RangosDeFechas.Personalizado Then
            ' Desde is clamped to midnight and Hasta to 23:59:59, so picking the same day on both
            ' gives a range of 86399 seconds.
            m_Desde = New Date(DTP_DesdeDia.Value.Year, DTP_DesdeDia.Value.Month, DTP_DesdeDia.Value.Day, 0, 0, 0)
            m_Hasta = New Date(DTP_HastaDia.Value.Year, DTP_HastaDia.Value.Month, DTP_HastaDia.Value.Day, 23, 59, 59)
            Dim ts As TimeSpan = (m_Hasta.Subtract(m_Desde))
            Dim sec As Double = ts.TotalSeconds
            ' A negative span means the end day falls before the start day.
            If sec < 0 Then
                Me.Activate()
                MsgService.ShowMsg("Msg_EventoFiltro1", MsgBoxStyle.Critical)
                ' Aceptar has no DialogResult of its own (under Mono a button's OK closes the dialog
                ' even when reset here), so the dialog stays open with the rejected range.
                Exit Sub
            End If
        Else
            ' For example, a server time of 31 March 10:00:00 with Mes gives Hasta 10:00:01 on
            ' that day and Desde 28 or 29 February at 10:00:01, since AddMonths clamps to the last
            ' valid day.
            m_Hasta = m_MTQSrv.ServerTime.AddSeconds(1)

            Select Case CB_Fecha.SelectedIndex
                Case RangosDeFechas.Año
                    m_Desde = m_Hasta.AddYears(-1)
                Case RangosDeFechas.Bimestre
                    m_Desde = m_Hasta.AddMonths(-2)
                Case RangosDeFechas.Cuatrimestre
                    m_Desde = m_Hasta.AddMonths(-4)
                Case RangosDeFechas.Dia
                    m_Desde = m_Hasta.AddDays(-1)
                Case RangosDeFechas.Mes
                    m_Desde = m_Hasta.AddMonths(-1)
                Case RangosDeFechas.Semana
                    m_Desde = m_Hasta.AddDays(-7)
                Case RangosDeFechas.Semestre
                    m_Desde = m_Hasta.AddMonths(-6)
                Case RangosDeFechas.Trimestre
                    m_Desde = m_Hasta.AddMonths(-3)
            End Select
        End If
        ' Setting DialogResult closes the modal dialog and reports acceptance to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub


End Class

Option Explicit On 

''' <summary>
''' Dialog that edits one measuring point of m_M. The dynamic variables are written back only after
''' permission is granted. Storing the changes is left to the OnConfigurarAlarmas handler, which
''' ends the dialog through Terminar.
''' </summary>
Public Class FormEntPunto
    Inherits System.Windows.Forms.Form

#Region " Variables "
    ' Copia local del servidor
    Private m_MTQSrv As MTQServidor
    ' Copia local de la maquina que posee el punto
    Private m_M As Dalnolix.MTQOnLine.Entity.Maquina
    ' Copia local del punto que se va a crear o modificar
    Private m_P As Dalnolix.MTQOnLine.Entity.MEntradaPunto

    ' Identificador para controlar disparos de eventos
    Private m_Id As Integer
#End Region

#Region " Eventos "
    ' Declaracion de eventos
    Public Event OnConfigurarAlarmas()
    Public Event OnGetPermiso(ByRef Resultado As Boolean)
#End Region

#Region " Constructor "
    ''' <summary>
    ''' Keeps the references passed in. Nothing is read from them until Load.
    ''' </summary>
    Public Sub New(ByVal MTQSrv As MTQServidor, _
                   ByVal ED As Dalnolix.MTQOnLine.Entity.MEntradaPunto, _
                   ByVal M As Dalnolix.MTQOnLine.Entity.Maquina)

        MyBase.New()

        'Llamada requerida por el Diseñador de Windows Forms.
        InitializeComponent()

        ' Guardo una copia local del servidor
        m_MTQSrv = MTQSrv
        ' Guardo una copia local de la maquina
        m_M = M
        ' Guardo una copia local del punto
        m_P = ED
        ' Creo un indentificador de pregunta
        m_Id = QuestionId.Next

    End Sub
#End Region

#Region " Propiedades "
    ReadOnly Property Servidor() As MTQServidor
        Get
            Return m_MTQSrv
        End Get
    End Property
    ReadOnly Property Maquina() As Dalnolix.MTQOnLine.Entity.Maquina
        Get
            Return m_M
        End Get
    End Property
    ReadOnly Property EntradaPunto() As Dalnolix.MTQOnLine.Entity.MEntradaPunto
        Get
            Return m_P
        End Get
    End Property
    ReadOnly Property Id() As Integer
        Get
            Return m_Id
        End Get
    End Property
#End Region

#Region "Eventos del formulario FormEntPunto..."
    ' Esta funcion se ejecuta al cargar el formulario
    Private Sub FormEntPunto_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
         Handles MyBase.Load

        ' Cargo las Rpms que se pueden poner
        LoadRpms()

        ' Cargo las variables dinámicas
        LoadVariablesDinamicas()

        ' Cargo las Frec. Caracteristicas
        LoadFrecCt()

        ' Muestro los datos del punto o que se ha realizado la última modificación
        With Me.m_P
            ' Cargo el numero del punto
            Me.NB_Numero.Value = .Numero

            ' Cargo la direccion del punto
            Select Case .Direccion
                ' The indices follow the order of the three resource items of CB_Direccion. Any
                ' orientation other than vertical or horizontal falls to the third.
                Case Dalnolix.MTQOnLine.Entity.MEntradaPunto.Orientacion.Vertical
                    Me.CB_Direccion.SelectedIndex = 0
                Case Dalnolix.MTQOnLine.Entity.MEntradaPunto.Orientacion.Horizontal
                    Me.CB_Direccion.SelectedIndex = 1
                Case Else
                    Me.CB_Direccion.SelectedIndex = 2
            End Select

            ' Cargo la nombre del punto
            Me.TB_Nombre.Text = .Nombre

            ' Cargo las opciones de Rpm
            If Not .EntradaDeRPM Is Nothing Then
                ' La rpm es variable
                Me.CB_Rpm.SelectedItem = .EntradaDeRPM
                ' SelectedItem finds this object only because LoadRpms added the same one to the
                ' combo, so LoadRpms must run before this block.
                Me.RB_RpmVariable.Checked = True
            ' An rpm input takes precedence. Otherwise a speed counts as fixed only inside the
            ' box's range of 1 to 1000000, so 0 or any out-of-range value shows as no rpm.
            ElseIf .Rpm >= Me.NB_RpmFija.Minimum And .Rpm <= Me.NB_RpmFija.Maximum Then
                ' La rpm es fija
                Me.NB_RpmFija.Value = .Rpm
                Me.RB_RpmFija.Checked = True
            Else
                ' No hay rpm
                Me.RB_SinRpm.Checked = True
            End If

            ' Cargo los factores de Rpm
            Me.NB_FactorRPMNum.Value = .FactorRPMNum
            Me.NB_FactorRPMDen.Value = .FactorRPMDen
        End With

        ' El boton de aceptar esta desactivado
        Me.B_Aceptar.Enabled = False
    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
         Handles B_Aceptar.Click

        ' Compruebo que el usuario puede realizar la operación
        Dim Resultado As Boolean = False
        ' Resultado starts False, so with no handler attached the click does nothing. The argument
        ' is ByRef and shared by all handlers, so the last one to write it decides.
        RaiseEvent OnGetPermiso(Resultado)
        ' Nothing is saved into the dynamic variables unless permission was given.
        If Not Resultado Then Exit Sub

        ' Antes de aceptar cambios salvos los cambios de las variables dinamicas
        SaveVariablesDinamicas()

        ' Acepto los cambios que se han realizado
        Me.Aceptar()
    End Sub
#End Region

#Region "Variables dinamicas del punto..."
    ' Carga las variables dinamicas del punto
    Private Sub LoadVariablesDinamicas()

        ' Vacio la lista
        Me.LV_Variables.Items.Clear()

        ' Añado las variables dinamicas
        Dim Mvd As Dalnolix.MTQOnLine.Entity.MEntradaPunto.MVariableDinamica
        For Each Mvd In Me.m_P.Variables
            Dim Mvdi As New MVDinamicaItem(Mvd)
            Me.LV_Variables.Items.Add(Mvdi)
        Next
    End Sub

    ' Guarda las variables dinámicas
    Private Sub SaveVariablesDinamicas()

        ' Anado o actualizo las variables dinamicas que existian
        Dim Mvdi As MVDinamicaItem
        ' Every row is an MVDinamicaItem because LoadVariablesDinamicas adds nothing else. Any
        ' other item type would make this loop fail.
        For Each Mvdi In Me.LV_Variables.Items
            Mvdi.SaveVariableDinamica()
        Next
    End Sub

    ' Coloca o quita el menu de variables dinamicas en funcion del item seleccionado
    Private Sub CM_VariablesDinamicas_Popup(ByVal sender As Object, ByVal e As System.EventArgs) _
         Handles CM_VariablesDinamicas.Popup

        ' Activo o desactivo la opción propiedades
        If Me.LV_Variables.SelectedItems.Count = 1 Then
            ' Properties is offered only with exactly one row selected, matching the guard in
            ' VDPropiedades.
            Me.MI_VDPropiedades.Enabled = True
        Else
            Me.MI_VDPropiedades.Enabled = False
        End If

    End Sub

    Private Sub MI_VDPropiedades_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
         Handles MI_VDPropiedades.Click
        VDPropiedades()
    End Sub

    ' Configurar las propiedades de una variable dinámica
    Private Sub VDPropiedades()
        ' Double click and the menu can fire with no row selected. The list allows at most one
        ' selected row.
        If Me.LV_Variables.SelectedItems.Count <> 1 Then Exit Sub

        Dim Mvdi As MVDinamicaItem = Me.LV_Variables.SelectedItems(0)

        ' Llamo al formulario que ajusta las propiedades
        Dim FEntDin As New FormEntDinamica
        With FEntDin
            .Nombre = Mvdi.Text
            .Unidad = MsgService.GetMsg(Mvdi.VariableDinamica.Unidad)
            .AlrHighHighEnable = Mvdi.AlrHighHighEnable
            .AlrHighEnable = Mvdi.AlrHighEnable
            .AlrLowEnable = Mvdi.AlrLowEnable
            .AlrLowLowEnable = Mvdi.AlrLowLowEnable
            ' Values handed to the edit form come through the item's properties, so they are
            ' unscaled. The writes below scale them back for display.
            .AlrHighHigh = Mvdi.AlrHighHigh
            .AlrHigh = Mvdi.AlrHigh
            .AlrLow = Mvdi.AlrLow
            .AlrLowLow = Mvdi.AlrLowLow
            .RangoMax = Mvdi.RangoMax
            .RangoMin = Mvdi.RangoMin

            ' Cambio el form a TopMost
            TopMostService.SetTopMost(FEntDin)
        End With

        ' Saco el form, si dice aceptar salvo los datos
        If FEntDin.ShowDialog = DialogResult.OK Then
            ' Only this path enables Aceptar. Changes on the General tab alone leave it disabled
            ' after Load.
            With Mvdi
                .AlrHighHighEnable = FEntDin.AlrHighHighEnable
                .AlrHighEnable = FEntDin.AlrHighEnable
                .AlrLowEnable = FEntDin.AlrLowEnable
                .AlrLowLowEnable = Not (FEntDin.AlrLowLowEnable = 0)
                .AlrHighHigh = FEntDin.AlrHighHigh
                .AlrHigh = FEntDin.AlrHigh
                .AlrLow = FEntDin.AlrLow
                .AlrLowLow = FEntDin.AlrLowLow
                .RangoMax = FEntDin.RangoMax
                .RangoMin = FEntDin.RangoMin
                ' Refresh the columns with the new values.
                .SetItem()
            End With
            ' Activo el aceptar pq he hecho una medificación
            Me.B_Aceptar.Enabled = True
        End If
        FEntDin.Dispose()

    End Sub

    ' Configurar las propiedades de una variable dinámica
    Private Sub LV_Variables_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Variables.DoubleClick
        VDPropiedades()
    End Sub
#End Region

#Region "Rpms del punto..."
    ' Carga las rpms en el combo rpm de este punto
    Private Sub LoadRpms()

        ' Si la rpm del punto no es variable salgo
        If m_P.EntradaDeRPM Is Nothing Then Exit Sub

        ' The combo only ever holds the point's current rpm input, shown through its "nombre"
        ' member.
        Me.CB_Rpm.Items.Add(m_P.EntradaDeRPM)

    End Sub
#End Region

#Region "Comandos para salir del formulario..."
    ' Se ejecuta al aceptar los cambios que se han realizado
    Private Sub Aceptar()
        ' Accepting does not close the form. The list stays locked with the wait cursor until a
        ' handler of OnConfigurarAlarmas calls Terminar.
        Me.LV_Variables.Enabled = False
        Me.LV_Variables.BackColor = Color.White
        Me.Cursor = Cursors.WaitCursor

        ' Lanzo el evento para que se configuren las alarmas
        RaiseEvent OnConfigurarAlarmas()
    End Sub

    ' Se ejecuta al terminar de salvar los cambios que se han realizado
    Public Sub Terminar()
        ' Devuelvo el valor OK de lo realizado
        Me.DialogResult = DialogResult.OK
        ' Public so the OnConfigurarAlarmas handler can end the dialog with OK once the changes
        ' are stored.
        Me.Close()
    End Sub
#End Region

#Region " Ordenes de frecuencia caracteristica ... ocultas "

    ' Carga las Frec. Ct del punto
    Private Sub LoadFrecCt()

        ' Vacio la lista
        Me.LV_FrecCt.Items.Clear()

        ' Añado la frecu. Ct.
        Dim Fres As Dalnolix.MTQOnLine.Entity.MEntradaPunto.PFrecCt
        For Each Fres In m_P.FrecCt
            Dim Fci As New MFrecCtItem

            ' Cargo nombre y frecuencia en orden Hz 
            Fci.Nombre = Fres.Nombre
            Fci.FrecEnOrdenes = Fres.FrecEnOrdenes
            Fci.Frecuencia = Fres.Frecuencia
            ' SetItem reads the three values once, so it must follow their assignment.
            Fci.SetItem()

            ' Añado el item a la lista
            Me.LV_FrecCt.Items.Add(Fci)
        Next

        ' Pongo el fondo de las diferentes filas
        SetFrecCtFondo()

    End Sub

    ' Pone el color de fondo de las filas
    Private Sub SetFrecCtFondo()

        ' Unlike the variable list, this restarts on every call, so the first row is always
        ' WhiteSmoke.
        Dim White As Boolean = False

        Dim Fci As MFrecCtItem
        For Each Fci In Me.LV_FrecCt.Items

            If White Then
                Fci.BackColor = Color.White
            Else
                Fci.BackColor = Color.WhiteSmoke
            End If

            ' Cambio el color del siguiente item
            White = Not White
        Next
    End Sub

    ' Clase que muestra una variable dinamica en el listview
    Private Class MVDinamicaItem
        Inherits ListViewItem

        ' Mantiene el estado del fondo de las filas
        Private Shared m_FondoBlanco As Boolean

        ' Datos de la variable dinámica
        Private m_Mvd As Dalnolix.MTQOnLine.Entity.MEntradaPunto.MVariableDinamica
        Private m_AlrHighHighEnable As Boolean
        Private m_AlrHighEnable As Boolean
        Private m_AlrLowEnable As Boolean
        Private m_AlrLowLowEnable As Boolean
        Private m_AlrHighHigh As Single
        Private m_AlrHigh As Single
        Private m_AlrLow As Single
        Private m_AlrLowLow As Single
        Private m_RangoMax As Single
        Private m_RangoMin As Single

        ' Datos para controlar el cambio de unidades
        Private m_KUnidad As Single = 1
        Private m_Unidad As String = ""

        Public Sub New(ByVal Mvd As Dalnolix.MTQOnLine.Entity.MEntradaPunto.MVariableDinamica)
            MyBase.New()

            ' Copio una referencia
            m_Mvd = Mvd

            ' Subitems
            Me.SubItems.Add("")
            ' Six subitems, plus the item text at index 0, give the seven columns: variable,
            ' LowLow, Low, High, HighHigh, range min and range max. SetItem relies on these
            ' indices.
            Me.SubItems.Add("")
            Me.SubItems.Add("")
            Me.SubItems.Add("")
            Me.SubItems.Add("")
            Me.SubItems.Add("")

            ' Image
            Me.ImageIndex = 0

            ' Actualizo datos
            m_Unidad = Unidades.GetStrUnidad(m_Mvd.Unidad)
            ' The factor must be set before the limits below are scaled with it. Moving this after
            ' them would scale by the default of 1.
            m_KUnidad = Unidades.GetKUnidad(m_Mvd.Unidad)

            m_AlrHighHighEnable = m_Mvd.AlrCfg.HighHighEnable
            m_AlrHighEnable = m_Mvd.AlrCfg.HighEnable
            m_AlrLowEnable = m_Mvd.AlrCfg.LowEnable
            m_AlrLowLowEnable = m_Mvd.AlrCfg.LowLowEnable
            m_AlrHighHigh = m_Mvd.AlrCfg.HighHigh * m_KUnidad
            m_AlrHigh = m_Mvd.AlrCfg.High * m_KUnidad
            m_AlrLow = m_Mvd.AlrCfg.Low * m_KUnidad
            m_AlrLowLow = m_Mvd.AlrCfg.LowLow * m_KUnidad
            m_RangoMax = m_Mvd.AlrCfg.RangoMax * m_KUnidad
            m_RangoMin = m_Mvd.AlrCfg.RangoMin * m_KUnidad

            ' Actualizo mis campos
            Me.Text = MsgService.GetMsg(Me.VariableDinamica.Nombre)
            Me.SetItem()

            ' Actualizo el fondo
            Me.SetFondo()
        End Sub

        ' Pone los subitems del item
        Public Function SetItem()
            Me.SubItems(1).Text = getNumberText(m_AlrLowLowEnable, m_AlrLowLow, m_Unidad)
            Me.SubItems(2).Text = getNumberText(m_AlrLowEnable, m_AlrLow, m_Unidad)
            Me.SubItems(3).Text = getNumberText(m_AlrHighEnable, m_AlrHigh, m_Unidad)
            Me.SubItems(4).Text = getNumberText(m_AlrHighHighEnable, m_AlrHighHigh, m_Unidad)
            ' Range columns are always shown, while the alarm columns show "---" when disabled.
            Me.SubItems(5).Text = getNumberText(True, m_RangoMin, m_Unidad)
            Me.SubItems(6).Text = getNumberText(True, m_RangoMax, m_Unidad)
        End Function

        ' Guarda los datos de una variable dinámica
        Public Sub SaveVariableDinamica()
            ' Actualizo datos
            m_Mvd.AlrCfg.HighHighEnable = m_AlrHighHighEnable
            m_Mvd.AlrCfg.HighEnable = m_AlrHighEnable
            m_Mvd.AlrCfg.LowEnable = m_AlrLowEnable
            m_Mvd.AlrCfg.LowLowEnable = m_AlrLowLowEnable
            ' Dividing undoes the scaling done in the constructor, so saving an unedited item
            ' writes back what it read, up to Single rounding.
            m_Mvd.AlrCfg.HighHigh = m_AlrHighHigh / m_KUnidad
            m_Mvd.AlrCfg.High = m_AlrHigh / m_KUnidad
            m_Mvd.AlrCfg.Low = m_AlrLow / m_KUnidad
            m_Mvd.AlrCfg.LowLow = m_AlrLowLow / m_KUnidad
            m_Mvd.AlrCfg.RangoMax = m_RangoMax / m_KUnidad
            m_Mvd.AlrCfg.RangoMin = m_RangoMin / m_KUnidad
        End Sub

        ' Devuelve la Variable Dinámica que se muestra en este item
        Public ReadOnly Property VariableDinamica() As Dalnolix.MTQOnLine.Entity.MEntradaPunto.MVariableDinamica
            Get
                Return m_Mvd
            End Get
        End Property

        ' Función para poner el color de fondo de una fila
        Private Function SetFondo()

            'Elijo el color del fondo
            If m_FondoBlanco Then
                ' The flag is Shared, so the alternation carries over between instances and
                ' between openings of the form. The first row's colour depends on how many items
                ' were built before.
                Me.BackColor = Color.White
            Else
                Me.BackColor = Color.WhiteSmoke
            End If

            ' Cambio el color del siguiente item
            m_FondoBlanco = Not m_FondoBlanco

        End Function

        ' Devuelve un valor para mostrar
        Private Function getNumberText(ByVal Enable As Boolean, ByVal Value As Single, ByVal Unidad As String) As String
            If Enable Then
                Return Value.ToString("F2") + " " + MsgService.GetMsg(Unidad)
            Else
                Return "---"
            End If

        End Function

        ' Datos de configuracion de las Vars. Dins.
        Public Property AlrHighHighEnable() As Boolean
            Get
                Return m_AlrHighHighEnable
            End Get
            Set(ByVal Value As Boolean)
                m_AlrHighHighEnable = Value
            End Set
        End Property
        Public Property AlrHighEnable() As Boolean
            Get
                Return m_AlrHighEnable
            End Get
            Set(ByVal Value As Boolean)
                m_AlrHighEnable = Value
            End Set
        End Property
        Public Property AlrLowEnable() As Boolean
            Get
                Return m_AlrLowEnable
            End Get
            Set(ByVal Value As Boolean)
                m_AlrLowEnable = Value
            End Set
        End Property
        Public Property AlrLowLowEnable() As Boolean
            Get
                Return m_AlrLowLowEnable
            End Get
            Set(ByVal Value As Boolean)
                m_AlrLowLowEnable = Value
            End Set
        End Property
        ''' <summary>
        ''' The fields hold values already multiplied by the unit factor, for display. These
        ''' properties divide on read and multiply on write, so callers always see the unscaled
        ''' value. With a factor of 1000, a stored 0.5 reads back as 0.5 while the column shows
        ''' 500.00.
        ''' </summary>
        Public Property AlrHighHigh() As Single
            Get
                Return m_AlrHighHigh / m_KUnidad
            End Get
            Set(ByVal Value As Single)
                m_AlrHighHigh = Value * m_KUnidad
            End Set
        End Property
        Public Property AlrHigh() As Single
            Get
                Return m_AlrHigh / m_KUnidad
            End Get
            Set(ByVal Value As Single)
                m_AlrHigh = Value * m_KUnidad
            End Set
        End Property
        Public Property AlrLow() As Single
            Get
                Return m_AlrLow / m_KUnidad
            End Get
            Set(ByVal Value As Single)
                m_AlrLow = Value * m_KUnidad
            End Set
        End Property
        Public Property AlrLowLow() As Single
            Get
                Return m_AlrLowLow / m_KUnidad
            End Get
            Set(ByVal Value As Single)
                m_AlrLowLow = Value * m_KUnidad
            End Set
        End Property
        Public Property RangoMax() As Single
            Get
                Return m_RangoMax / m_KUnidad
            End Get
            Set(ByVal Value As Single)
                m_RangoMax = Value * m_KUnidad
            End Set
        End Property
        Public Property RangoMin() As Single
            Get
                Return m_RangoMin / m_KUnidad
            End Get
            Set(ByVal Value As Single)
                m_RangoMin = Value * m_KUnidad
            End Set
        End Property
    End Class

    ' Clase que muestra una frecuencia característica en la lista de item
    <Serializable()> _
    Private Class MFrecCtItem
        Inherits ListViewItem

        Private m_Nombre As String
        Private m_Frec As Single
        Private m_FrecEnOrdenes As Boolean

        ' Constructor
        Public Sub New()
            MyBase.New()

            ' Añado un subitem
            Me.SubItems.Add("")
        End Sub

        ' Carga los subitems del item de la frecuencia caracteristicas
        Public Sub SetItem()

            ' Carga el nombre
            Me.Text = m_Nombre

            ' When false the value is in Hz and is also shown in cycles per minute, so 25 shows as
            ' "25.00 Hz  (1500 cpm)".
            If Me.FrecEnOrdenes Then
                ' Orden de funcionamiento
                Dim Entera As Integer = CInt(Math.Floor(m_Frec))

                If m_Frec = Entera Then
                    ' Whole orders skip the trimming, so 10 stays "10X" rather than losing its
                    ' zero.
                    Me.SubItems(1).Text = Entera.ToString & "X"

                Else
                    ' Fractional orders keep three decimals, padded to three digits and then
                    ' stripped of trailing zeros. 2.5 gives "2X500" then "2X5", 1.05 gives "1X050"
                    ' then "1X05", and 3.003 gives "3X003".
                    Dim Dec As Integer = CInt(Math.Round((m_Frec - Entera) * 1000, 0))

                    If Dec < 10 Then
                        Me.SubItems(1).Text = Entera.ToString & "X00" & Dec.ToString

                    ElseIf Dec < 100 Then
                        Me.SubItems(1).Text = Entera.ToString & "X0" & Dec.ToString

                    Else
                        Me.SubItems(1).Text = Entera.ToString & "X" & Dec.ToString

                    End If

                    Me.SubItems(1).Text = Me.SubItems(1).Text.TrimEnd(CChar("0"))
                End If

            Else
                ' Orden de segundo
                Me.SubItems(1).Text = m_Frec.ToString("F2") & " Hz  (" & (m_Frec * 60).ToString("F0") & " cpm)"

            End If

        End Sub

        ' Nombre de la frecuencia caractersitica
        Public Property Nombre() As String
            Get
                Return m_Nombre
            End Get
            Set(ByVal Value As String)
                m_Nombre = Value
            End Set
        End Property

        ' Valor de la frecuencia caracteristica en Hz o en ordenes de funcionamiento
        Public Property Frecuencia() As Single
            Get
                Return m_Frec
            End Get
            Set(ByVal Value As Single)
                m_Frec = Value
            End Set
        End Property

        ' Indica si la frecuencia caracteristica va en ordenes de funcionamiento
        Public Property FrecEnOrdenes() As Boolean
            Get
                Return m_FrecEnOrdenes
            End Get
            Set(ByVal Value As Boolean)
                m_FrecEnOrdenes = Value
            End Set
        End Property

    End Class
#End Region
End Class

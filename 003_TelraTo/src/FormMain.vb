' Holds the main monitoring form's state, its Win32 declarations, its constructor and its Dispose.
' The constructor builds the alarm list's five columns. The first, the date column, has a fixed
' width. The server, alarm and detail columns split whatever width the list has left, and a final
' empty column takes up space for the scrollbar. The fields keep the alarm sound and silencing
' settings, the trend settings, the alarm acknowledgement queues and the shared close and
' full-screen flags. The WithEvents fields let the form's handlers receive events from the
' designer-created controls and child forms.
Option Strict On
Option Explicit On 

Imports TelraTo.MTQOnLine.Entity
Imports MTQCliente

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ' Title & Desc
    ' ============
    Private Const AppTitle As String = "MAINTraq RealTime 13.0"
    ''' <summary>
    ''' The rule name and description are kept as constants, so changing the shown version text
    ''' means editing them together with AppTitle.
    ''' </summary>
    Private Const RuleName As String = "MAINTraq RealTime"
    Private Const RuleDesc As String = "MAINTraq RealTime 13.0 - Programa de monitoreo continuo"

    ' Atributos de control de cierre
    ' ==============================
    Private Shared m_CloseLock As Boolean = False
    ''' <summary>
    ''' Because these three flags are Shared, every FormMain instance sees the same values.
    ''' m_Default has no initializer, so it starts as False.
    ''' </summary>
    Private Shared m_FullScreen As Boolean = False
    Private Shared m_Default As Boolean

    ' Atributos del Monitor
    ' =====================
    Private m_ServerConfigLock As Boolean = False
    ''' <summary>
    ''' The beep and sound flags are separate, so each alarm output can be turned on or off on its
    ''' own.
    ''' </summary>
    Private m_AlarmaBeepEnable As Boolean = False
    Private m_AlarmaSoundEnable As Boolean = False
    Private m_AlarmaSilenciarTime As Int32 = 0
    Private m_ZoomLock As Boolean = False
    Private m_TrendInitial As Boolean = False
    Private m_TrendVar As Boolean = True
    Private m_TrendTime As Integer = 600
    Private m_MTQServidores As New ColeccionDeMTQServidores


    ' WinApi
    ' ======
    Private Declare Function CloseHandle Lib "kernel32.dll" (ByVal hObject As Int32) As Boolean
    ''' <summary>
    ''' All handles in these declarations are typed Int32 rather than IntPtr, so any value passed in
    ''' or returned must fit in 32 bits.
    ''' </summary>
    Private Declare Function GetLastError Lib "kernel32.dll" () As Int32
    Private Declare Function WaitForSingleObject Lib "kernel32.dll" (ByVal hHandle As Int32, ByVal dwMilliseconds As Int32) As Int32

    ''' <summary>
    ''' The ANSI ShellExecuteExA entry point is used here, so the SHELLEXECUTEINFO strings are
    ''' marshalled as ANSI.
    ''' </summary>
    Private Declare Function ShellExecuteEx Lib "shell32.dll" Alias "ShellExecuteExA" (ByRef lpExecInfo As SHELLEXECUTEINFO) As Boolean
    Private Declare Function GetExitCodeProcess Lib "kernel32.dll" (ByVal hProcess As Int32, ByRef lpExitCode As Int32) As Boolean

    ''' <summary>
    ''' lpClassName is declared as IntPtr so callers can pass IntPtr.Zero. A null class name makes
    ''' FindWindow match a window by its title alone.
    ''' </summary>
    Private Declare Function FindWindow Lib "user32.dll" Alias "FindWindowA" (ByVal lpClassName As IntPtr, ByVal lpWindowName As String) As Int32
    Private Declare Function MessageBox Lib "user32.dll" Alias "MessageBoxA" (ByVal hWnd As Int32, ByVal Text As String, ByVal Caption As String, ByVal Type As Int32) As Int32

    Private Const WM_SYSCOMMAND As Int32 = &H112
    Private Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Private Const WM_INITMENUPOPUP As Int32 = &H117
    Private Const HTCAPTION As Int32 = 2

    Private Const MF_GRAYED As Int32 = 1
    Private Const MF_DISABLED As Int32 = 2
    Private Const CS_NOCLOSE As Int32 = &H200

    ''' <summary>
    ''' These values are the standard WM_SYSCOMMAND command codes that arrive in wParam.
    ''' </summary>
    Private Const SC_MOVE As Int32 = &HF010
    Private Const SC_SIZE As Int32 = &HF000
    Private Const SC_MINIMIZE As Int32 = &HF020
    Private Const SC_MAXIMIZE As Int32 = &HF030
    Private Const SC_CLOSE As Int32 = &HF060
    Private Const SC_RESTORE As Int32 = &HF120
    Private Const SC_RESTORE2 As Int32 = &HF122
    ''' <summary>
    ''' Windows uses the low four bits of a WM_SYSCOMMAND wParam internally. Masking with &amp;HFFF0
    ''' clears them before the value is compared with the SC_ constants.
    ''' </summary>
    Private Const SC_MOVE_MASK As Int32 = &HFFF0

    Public Declare Function EnableMenuItem Lib "user32.dll" (ByVal hMenu As Int32, ByVal uIDEnableItem As Int32, ByVal uEnable As Int32) As Boolean


    ' Atributos del Sonido de Alarma
    ' ==============================
    Private Declare Function SpkrBeep Lib "kernel32.dll" Alias "Beep" (ByVal dwFreq As Int32, ByVal dwDuration As Int32) As Boolean
    ''' <summary>
    ''' In CreateEvent, bManualReset True keeps the event signalled until ResetEvent is called.
    ''' False releases a single waiter and then resets the event by itself.
    ''' </summary>
    Private Declare Function CreateEvent Lib "kernel32" Alias "CreateEventA" (ByVal lpEventAttributes As IntPtr, ByVal bManualReset As Boolean, ByVal bInitialState As Boolean, ByVal lpName As IntPtr) As Int32
    Private Declare Function SetEvent Lib "kernel32" (ByVal hEvent As Int32) As Boolean
    Private Declare Function ResetEvent Lib "kernel32" (ByVal hEvent As Int32) As Boolean

    Private Declare Function WaitForMultipleObjects Lib "kernel32" (ByVal nCount As Int32, ByVal lpHandles() As Int32, ByVal fWaitAll As Boolean, ByVal dwMilliseconds As Int32) As Int32
    ''' <summary>
    ''' There are two overloads of WaitForMultipleObjects. The first marshals a managed Int32 handle
    ''' array, and the second takes a raw pointer to a handle block that the caller prepares.
    ''' </summary>
    Private Declare Function WaitForMultipleObjects Lib "kernel32" (ByVal nCount As Int32, ByVal lpHandles As IntPtr, ByVal fWaitAll As Boolean, ByVal dwMilliseconds As Int32) As Int32

    Private Declare Function CreateWaitableTimer Lib "kernel32.dll" Alias "CreateWaitableTimerA" (ByVal lpTimerAttributes As IntPtr, ByVal bManualReset As Boolean, ByVal lpTimerName As IntPtr) As Int32
    ''' <summary>
    ''' lpDueTime is passed ByRef as a 64-bit count of 100-nanosecond units. A negative value is a
    ''' time relative to now, and a positive value is an absolute time. lPeriod 0 makes the timer
    ''' fire once.
    ''' </summary>
    Private Declare Function SetWaitableTimer Lib "kernel32.dll" (ByVal hTimer As Int32, ByRef lpDueTime As Int64, ByVal lPeriod As Int32, ByVal pfnCompletionRoutine As Int32, ByVal lpArgToCompletionRoutine As Int32, ByVal fResume As Boolean) As Boolean
    Private Declare Function CancelWaitableTimer Lib "kernel32.dll" (ByVal hTimer As Int32) As Boolean

    Private m_PanelVisible As EPanelVisible = EPanelVisible.None


    ''' <summary>
    ''' This is an untyped ArrayList, so code that reads from it must cast each item back to its
    ''' real type.
    ''' </summary>
    Private EventosPendientes As New ArrayList

    ' Atributos del Panel de Alarmas
    ' ==============================
    Private m_AlarmaSilenciada As Boolean = False
    Private m_AlarmaSilenceTick As Int32 = 0
    Private m_AlarmaSonar As Boolean = False
    ''' <summary>
    ''' This holds the alarm event handle returned by CreateEvent, stored as Int32 to match the
    ''' declarations above.
    ''' </summary>
    Private m_AlarmaEventHnd As Int32

    ' Panel de Alarmas
    ' ================
    Private m_ColumnasLoaded As Boolean = False
    ''' <summary>
    ''' The three fractions in each set add up to 1.0, so the server, alarm and detail columns
    ''' together fill the width left over. In set 1 the server fraction is 0, which hides that
    ''' column.
    ''' </summary>
    Private Const K_ANCHO_COL_SERVIDOR1 As Decimal = 0D
    Private Const K_ANCHO_COL_ALARMAEN1 As Decimal = 0.65D
    Private Const K_ANCHO_COL_DETALLE1 As Decimal = 0.35D

    Private Const K_ANCHO_COL_SERVIDOR2 As Decimal = 0.2D
    Private Const K_ANCHO_COL_ALARMAEN2 As Decimal = 0.5D
    Private Const K_ANCHO_COL_DETALLE2 As Decimal = 0.3D

    Private Const ANCHO_COL_FECHA As Int32 = 200
    ''' <summary>
    ''' This starts at 20 and is replaced in the constructor by the list's real scrollbar width
    ''' before any fractional column is sized.
    ''' </summary>
    Private ANCHO_SCROLLBAR As Integer = 20

    ' Constructor
    ' ===========
    Public Sub New()
        MyBase.New()

        'Llamada requerida para el Diseñador de Windows Forms
        InitializeComponent()

        ' La columna Fecha
        ' ================
        Me.LV_Alarmas.Columnas.Add(New DLista.Columna(MsgService.GetMsg("Fecha"), ANCHO_COL_FECHA))

        ' Coloca las columnas x ANCHO
        ' ===========================
        ANCHO_SCROLLBAR = Me.LV_Alarmas.ScrollBarWidth

        ' The usable width is Abs(list width - 200 - scrollbar width). With an 800 px list and a
        ' 20 px scrollbar that gives 580, so the server column is 0, the alarm column 0.65*580 =
        ' 377 and the detail column 0.35*580 = 203. Math.Abs keeps the widths positive when the
        ' list is narrower than 220 px. For example, a width of 100 gives 120, so the columns then
        ' overflow the list instead of turning negative.
        Me.LV_Alarmas.Columnas.Add(New DLista.Columna(MsgService.GetMsg("Servidor"), CType(K_ANCHO_COL_SERVIDOR1 * Math.Abs(Me.LV_Alarmas.Width - ANCHO_COL_FECHA - ANCHO_SCROLLBAR), Int32)))
        Me.LV_Alarmas.Columnas.Add(New DLista.Columna(MsgService.GetMsg("AlarmaEn"), CType(K_ANCHO_COL_ALARMAEN1 * Math.Abs(Me.LV_Alarmas.Width - ANCHO_COL_FECHA - ANCHO_SCROLLBAR), Int32)))
        Me.LV_Alarmas.Columnas.Add(New DLista.Columna(MsgService.GetMsg("Detalle"), CType(K_ANCHO_COL_DETALLE1 * Math.Abs(Me.LV_Alarmas.Width - ANCHO_COL_FECHA - ANCHO_SCROLLBAR), Int32)))

        ' La última columna vacía
        ' =======================
        Me.LV_Alarmas.Columnas.Add(New DLista.Columna(Nothing, 3 * Math.Abs(ANCHO_SCROLLBAR)))

        ' This is set only after all five columns are added, so True means the column list is
        ' complete.
        Me.m_ColumnasLoaded = True
    End Sub

    ' Destructor
    ' ==========
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is disposed only on an explicit Dispose (disposing True). The base class
        ' Dispose runs in both cases.
        If disposing Then
            If Not (Me.components Is Nothing) Then
                Me.components.Dispose()
            End If
        End If

        ' Any exception thrown by the base Dispose is caught and dropped, so Dispose always
        ' returns normally.
        Try
            MyBase.Dispose(disposing)
        Catch ex As Exception
        End Try
    End Sub

    ' Variables del Designer
    ' ======================
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' This resource manager reads the resources compiled for the FormMain type.
    ''' </summary>
    Private resources As New Resources.ResourceManager(GetType(FormMain))

    Private WithEvents IL_ToolBar As System.Windows.Forms.ImageList
    Private WithEvents IL_Alarmas As System.Windows.Forms.ImageList

    Private WithEvents TBB_Atras As System.Windows.Forms.ToolBarButton

    Private WithEvents TB_Maquina As System.Windows.Forms.ToolBar
    Private WithEvents TBB_Separador1 As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Comentario As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Mantenimiento As System.Windows.Forms.ToolBarButton

    Private WithEvents PanelGrupo As PanelGrupo 'TelraTo.PanelGrupo
    Private WithEvents TBB_Historial As System.Windows.Forms.ToolBarButton

    Private WithEvents StatusBar As System.Windows.Forms.StatusBar
    Private WithEvents SBP_Usuario As System.Windows.Forms.StatusBarPanel

    Private WithEvents L_Navegacion As System.Windows.Forms.Label
    Private WithEvents P_Borde As System.Windows.Forms.Panel
    Private WithEvents PanelPlanta As PanelPlanta 'TelraTo.PanelPlanta

    Private WithEvents PanelMaquina As PanelMaquina 'TelraTo.PanelMaquina
    Private WithEvents TBB_AlarmaMaq As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_AlarmaInst As System.Windows.Forms.ToolBarButton
    Private WithEvents SBP_Reloj As System.Windows.Forms.StatusBarPanel

    ''' <summary>
    ''' Because these child form fields are declared WithEvents, event handlers that use Handles
    ''' clauses for them are attached whenever a new form is assigned to the field.
    ''' </summary>
    Private WithEvents FEntRpm As FormEntRpm 'TelraTo.FormEntRpm
    Private WithEvents FEntPunto As FormEntPunto 'TelraTo.FormEntPunto

    ' Panel de Alarmas
    ' ================
    Private WithEvents LV_Alarmas As DLista 'TelraTo.DLista

    Private WithEvents TB_Navegacion As System.Windows.Forms.ToolBar

    Private WithEvents FEntAnalogica As FormEntAnalogica 'TelraTo.FormEntAnalogica
    Private WithEvents TBB_Separador2 As System.Windows.Forms.ToolBarButton

    Private WithEvents P_ToolBar As System.Windows.Forms.Panel
    Private WithEvents P_Alarmas As System.Windows.Forms.Panel

    Private WithEvents FEventos As FormEventos 'TelraTo.FormEventos
    Private WithEvents TimerCx As System.Windows.Forms.Timer

    Private WithEvents TB_Alarma As System.Windows.Forms.ToolBar
    Private WithEvents TBB_Silenciar As System.Windows.Forms.ToolBarButton

    Private WithEvents TB_Servidores As System.Windows.Forms.ToolBar
    Private WithEvents TBB_Separador3 As System.Windows.Forms.ToolBarButton

    Private WithEvents TBB_Tendencias As System.Windows.Forms.ToolBarButton

    ' Panel de Alarmas
    ' ================
    Private WithEvents CM_PanelAlarmas As System.Windows.Forms.ContextMenu

    Private WithEvents FParametro As FormParametro 'TelraTo.FormParametro


    ' =========================================================================================
    ' Bloqueo/Pedido de Reconocimiento de Alarmas
    ' =========================================================================================
    Private WithEvents CMI_ReconocerAlarma As System.Windows.Forms.MenuItem
    Private WithEvents FAlarmas As FormAlarmas 'TelraTo.FormAlarmas

    ' =========================================================================================
    ' Bloqueo/Pedido de Reconocimiento de Alarmas
    ' =========================================================================================

    Private WithEvents CMI_ReconocerTodo As System.Windows.Forms.MenuItem

    ' Envento ON-OFF para sincronizar actualizacion
    ' =============================================
    Private m_ReconocimientoEnabled As Boolean = True

    ''' <summary>
    ''' The acknowledgement fields hold state that persists between calls. It covers the comment
    ''' text, the alarm id and the alarms still waiting to be acknowledged or left unacknowledged.
    ''' </summary>
    Private m_Comentario As String = Nothing
    Private m_IdAlarmaRec As Int32 = 0
    Private m_AlarmasAReconocer As New ArrayList
    Private m_AlarmasNoReconocidas As New ArrayList

    Private m_AlrMtqSrv As MTQServidor
    ''' <summary>
    ''' This sorter instance is created once and kept, so every sort of the alarm list reuses the
    ''' same comparer object.
    ''' </summary>
    Private m_AlrSorter As New RegAlarmaSorter

    ' Variable global para pasar el mensaje de error
    Private m_ErrorMsgId As String
    Private m_ErrorFxTxt As String

    Private WithEvents SBP_Dummy As System.Windows.Forms.StatusBarPanel
    
    ''' <summary>
    ''' These toolbar buttons and panels are filled in by InitializeComponent. They stay Nothing
    ''' until the constructor has called it.
    ''' </summary>
    Private WithEvents TBB_Historicos As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Maquinas As System.Windows.Forms.ToolBarButton
    Private WithEvents TBB_Inicio As System.Windows.Forms.ToolBarButton
    Private WithEvents IL_MainToolBar As System.Windows.Forms.ImageList
    Private WithEvents PanelServidores As PanelServidores
    Private WithEvents TB_Base As System.Windows.Forms.ToolBar
    Private WithEvents P_Navegacion As System.Windows.Forms.Panel
    Private WithEvents TBB_Servidores As System.Windows.Forms.ToolBarButton

    Private WithEvents FUsr As FormUsr

    Private WithEvents TBB_Separador As System.Windows.Forms.ToolBarButton
End Class

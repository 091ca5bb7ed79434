' Declares a Windows Forms window that holds a ListView of alarms, a group box of alarm detail
' fields, and buttons and a toolbar for acting on them. It also holds the alarm selection criteria
' (type, machine, state and a date range), an alarm collection, and two lists that separate alarms
' to acknowledge from alarms not acknowledged. The constructor builds the controls first. It then
' stores the MTQServidor, machine and alarm type given by the caller and takes an id from
' QuestionId.Next. Dispose releases the designer's component container and then the base form.
Partial Public Class FormAlarmas
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Private WithEvents TB_AlrMaqValor As System.Windows.Forms.TextBox
    Private WithEvents TB_AlrComentarios As System.Windows.Forms.TextBox
    Private WithEvents L_AlrComentarios As System.Windows.Forms.Label
    Private WithEvents B_ReconocerTodas As System.Windows.Forms.Button
    Private WithEvents L_AlrUsuario As System.Windows.Forms.Label
    Private WithEvents TB_AlrFecha As System.Windows.Forms.TextBox
    Private WithEvents B_ReconocerAlarma As System.Windows.Forms.Button
    Private WithEvents L_AlrFecha As System.Windows.Forms.Label
    Private WithEvents L_AlrInstInstrumento As System.Windows.Forms.Label
    Private WithEvents TBB_FiltraraAlrmas As System.Windows.Forms.ToolBarButton
    Private WithEvents L_AlrInstSensor As System.Windows.Forms.Label
    Private WithEvents L_Tipo As System.Windows.Forms.Label
    Private WithEvents L_Maquina As System.Windows.Forms.Label
    Private WithEvents L_Estado As System.Windows.Forms.Label
    Private WithEvents L_Fecha As System.Windows.Forms.Label
    Private WithEvents L_AlrInstFalla As System.Windows.Forms.Label
    Private WithEvents L_FTextoFecha As System.Windows.Forms.Label
    Private WithEvents TB_AlrInstInstrumento As System.Windows.Forms.TextBox
    Private WithEvents L_FTextoTipo As System.Windows.Forms.Label
    Private WithEvents L_FTextoMaquina As System.Windows.Forms.Label
    Private WithEvents L_FTextoEstado As System.Windows.Forms.Label

#End Region

#Region " Atributos privados "

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Bound to the FormAlarmas type, so it reads the resources embedded for this form, such as the
    ''' images the designer code loads.
    ''' </summary>
    Private resources As New System.Resources.ResourceManager(GetType(FormAlarmas))

    Private Const MAX_CANT_ALARMAS As Integer = 100

    Private m_MTQSrv As MTQServidor
    Private m_Id As Integer

    Private m_Tipo As Dalnolix.MTQOnLine.MTQService.AlrTipo
    Private m_Maquina As Dalnolix.MTQOnLine.Entity.Maquina
    Private m_Estado As Dalnolix.MTQOnLine.MTQService.AlrRec
    Private m_Desde As DateTime
    Private m_Hasta As DateTime
    Private m_Rango As FormFiltroAlarma.RangosDeFechas
    Private m_Alarmas As Dalnolix.MTQOnLine.Entity.ColeccionDeAlarmas
    ''' <summary>
    ''' Both lists are created when the field is declared, so neither is Nothing once the form
    ''' exists, even before any alarm is added.
    ''' </summary>
    Private m_AlarmasAReconocer As New ArrayList
    Private m_AlarmasNoReconocidas As New ArrayList

    Private m_Comentario As String
    Private m_ErrorInst As Boolean
    Private m_ErrorCount As Integer

#End Region

#Region " Delegados y Eventos "

    Public Event OnGetPermiso As OnGetPermisoEventHandler

#End Region

#Region " Constructor "

    Public Sub New(ByVal MTQSrv As MTQServidor, ByVal M As Dalnolix.MTQOnLine.Entity.Maquina, ByVal Tipo As Dalnolix.MTQOnLine.MTQService.AlrTipo)
        ' The base Form must be built before InitializeComponent adds controls to it; reversing
        ' these calls would leave the controls without a constructed parent.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        m_MTQSrv = MTQSrv
        ' Only the machine and alarm type come from the caller; m_Estado, m_Rango and m_Alarmas
        ' start as their defaults, and m_Desde and m_Hasta start as DateTime.MinValue until
        ' assigned.
        m_Maquina = M
        m_Tipo = Tipo
        ' Read once per instance, so two windows built one after the other each keep the value
        ' QuestionId.Next returned at their own construction.
        m_Id = QuestionId.Next
    End Sub

#End Region

#Region " Dispose "

    'Dispose is requiered to dispose the form when closing.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call, where disposing is True; on
        ' the finalizer path it is skipped, because other managed objects may already have been
        ' finalized.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base Form always releases its window handle and child
        ' controls whether or not components existed.
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region " Windows Form Designer generated code "

    Private WithEvents ToolBar As System.Windows.Forms.ToolBar

    'The ListView that contains the found alarms
    Private WithEvents LV_Alarmas As System.Windows.Forms.ListView

    Private WithEvents CH_Fecha As System.Windows.Forms.ColumnHeader

    Private WithEvents P_Alarmas As System.Windows.Forms.Panel

    Private WithEvents P_ToolBar As System.Windows.Forms.Panel

    Private WithEvents P_Botones As System.Windows.Forms.Panel

    Private WithEvents CH_AlrMaqInst As System.Windows.Forms.ColumnHeader

    Private WithEvents CH_Descripcion As System.Windows.Forms.ColumnHeader

    Private WithEvents IL_ToolBar As System.Windows.Forms.ImageList

    Private WithEvents IL_Alarmas As System.Windows.Forms.ImageList

    Private WithEvents B_Cerrar As System.Windows.Forms.Button

    'Where all the alarms' data are shown...
    Private WithEvents GB_DetalleAlrMaq As System.Windows.Forms.GroupBox
    Private WithEvents TB_AlrMaqMaquina As System.Windows.Forms.TextBox
    Private WithEvents TB_AlrInstFalla As System.Windows.Forms.TextBox
    Private WithEvents TB_AlrUsuario As System.Windows.Forms.TextBox
    Private WithEvents TB_AlrMaqNivel As System.Windows.Forms.TextBox
    Private WithEvents TB_AlrMaqVariable As System.Windows.Forms.TextBox
    Private WithEvents L_AlrMaqMaquina As System.Windows.Forms.Label
    Private WithEvents L_AlrMaqValor As System.Windows.Forms.Label
    Private WithEvents L_AlrMaqNivel As System.Windows.Forms.Label
    Private WithEvents L_AlrMaqVariable As System.Windows.Forms.Label
    Private WithEvents TB_AlrInstSensor As System.Windows.Forms.TextBox

#End Region

End Class

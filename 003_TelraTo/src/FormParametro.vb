' Declares the controls and state behind the FormParametro dialog: a tab control, a name box,
' range limits, four threshold boxes from LowLow to HighHigh, two angle spinners and a diagram
' panel. The constructor builds the controls first, then turns on double buffering for the diagram
' panel, and only then keeps the server, machine and parameter objects it was given. Dispose
' releases the component container before the base form cleans up.
Imports Dalnolix.MTQOnLine.Entity
Imports System.ComponentModel
Imports System.Resources
Imports System.Reflection

Partial Public Class FormParametro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only disposed when it is not Nothing, so a form that never fills it still disposes cleanly.
    ''' </summary>
    Private components As IContainer

    Private WithEvents TC_Rpm As System.Windows.Forms.TabControl
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents TP_General As System.Windows.Forms.TabPage
    Private WithEvents TB_Nombre As System.Windows.Forms.TextBox
    Private WithEvents L_Nombre As System.Windows.Forms.Label
    Private WithEvents GB_Alarmas As System.Windows.Forms.GroupBox
    Private WithEvents L_UnidadLL As System.Windows.Forms.Label
    Private WithEvents L_UnidadL As System.Windows.Forms.Label
    Private WithEvents L_UnidadH As System.Windows.Forms.Label
    Private WithEvents L_UnidadHH As System.Windows.Forms.Label
    Private WithEvents ChB_LowLow As System.Windows.Forms.CheckBox
    Private WithEvents ChB_Low As System.Windows.Forms.CheckBox
    Private WithEvents ChB_High As System.Windows.Forms.CheckBox
    Private WithEvents ChB_HighHigh As System.Windows.Forms.CheckBox
    Private WithEvents GB_Rango As System.Windows.Forms.GroupBox
    Private WithEvents L_RangoMin As System.Windows.Forms.Label
    Private WithEvents L_RangoMax As System.Windows.Forms.Label
    Private WithEvents L_UnidadRangoMin As System.Windows.Forms.Label
    Private WithEvents L_UnidadRangoMax As System.Windows.Forms.Label
    Private WithEvents P_Alarmas As System.Windows.Forms.Panel
    Private WithEvents GB_ZonaPermitida As System.Windows.Forms.GroupBox
    Private WithEvents CB_ZonaPermitida As System.Windows.Forms.CheckBox
    Private WithEvents P_AlrFase As System.Windows.Forms.Panel
    Private WithEvents L_AnguloFinal As System.Windows.Forms.Label
    Private WithEvents L_AnguloInicial As System.Windows.Forms.Label
    Private WithEvents L_UnidadAF As System.Windows.Forms.Label
    Private WithEvents L_UnidadAI As System.Windows.Forms.Label
    Private WithEvents NB_AnguloFinal As System.Windows.Forms.NumericUpDown
    Private WithEvents NB_AnguloInicial As System.Windows.Forms.NumericUpDown
    Private WithEvents P_Diagrama As System.Windows.Forms.Panel
    ''' <summary>
    ''' The six NumericBox fields are Friend rather than Private, so other code in the same assembly
    ''' can reach them.
    ''' </summary>
    Friend WithEvents NB_LowLow As TelraTo.NumericBox
    Friend WithEvents NB_Low As TelraTo.NumericBox
    Friend WithEvents NB_High As TelraTo.NumericBox
    Friend WithEvents NB_HighHigh As TelraTo.NumericBox
    Friend WithEvents NB_RangoMin As TelraTo.NumericBox
    Friend WithEvents NB_RangoMax As TelraTo.NumericBox

    ''' <summary>
    ''' Looks up resources by the FormParametro type, so resource names resolve against this form's
    ''' own resource set.
    ''' </summary>
    Private Resources As New ResourceManager(GetType(FormParametro))

    Private m_MTQSrv As MTQServidor
    Private m_M As Maquina
    Private m_P As Parametro
    Private m_Id As Integer

    ''' <summary>
    ''' Both events are only declared here; callers attach handlers with AddHandler or WithEvents.
    ''' </summary>
    Public Event OnConfigurarAlarmas As OnConfigurarAlarmasEventHandler
    Public Event OnGetPermiso As OnGetPermisoEventHandler

    Public Sub New(ByVal MTQSrv As MTQServidor, ByVal Par As Parametro, ByVal M As Maquina)
        InitializeComponent()
        ' DoubleBuffered is a protected Control property, so it is reached through reflection with
        ' NonPublic and Instance flags. P_Diagrama must already exist, which is why this follows
        ' InitializeComponent.
        Dim t2 As Type = P_Diagrama.GetType()
        Dim aProp As PropertyInfo = t2.GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        aProp.SetValue(P_Diagrama, True, Nothing)
        m_MTQSrv = MTQSrv
        m_M = M
        m_P = Par
        ' Each new form instance takes its own id from QuestionId.Next().
        m_Id = QuestionId.Next()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the managed components are left alone, but the base Dispose
        ' still runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class

' Partial Windows Forms dialog that declares two state flags, a component container, a
' constructor, disposal logic and the controls the form holds. The constructor only calls
' InitializeComponent. Dispose releases the container before the base form. Every control field is
' declared WithEvents, so handlers with Handles clauses bind to whatever control the field holds.
Imports System.Windows.Forms

Partial Public Class FormConfig
    Inherits System.Windows.Forms.Form

  'Definiciones Privadas

  Private m_Loading As Boolean = False 'Boolean que indica cuando se esta cargando el formulario
  ''' <summary>
  ''' With no initializer, this flag starts as False, like m_Loading.
  ''' </summary>
  Private m_Change As Boolean 'Boolean que indica si hubo cambios en algun control del formulario    

    ''' <summary>
    ''' Stays Nothing unless something assigns it, which is why Dispose checks it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The constructor does nothing besides InitializeComponent, so any other setup must happen
    ''' elsewhere.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call. The container is released only then
        ' and only if it exists, since managed objects must not be touched from the finalizer
        ' path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call comes last so the form's own resources are released after the container.
        MyBase.Dispose(disposing)
    End Sub

  ''' <summary>
  ''' Because these fields are WithEvents, assigning a new control to one moves its Handles-bound
  ''' handlers to that control.
  ''' </summary>
  Private WithEvents P_Botones As Panel
  Private WithEvents P_Btn_DivisorBlanco As Panel
  Private WithEvents B_Cancelar As Button
  Private WithEvents P_Btn_DivisorGris As Panel
  Private WithEvents B_Aceptar As Button
  Private WithEvents P_Titulo As Panel
  Private WithEvents P_Tit_DivisorGris As Panel
  Private WithEvents P_Tit_DivisorBalnco As Panel
  Private WithEvents L_Titulo As Label
  Private WithEvents L_Silenciar As Label
  Private WithEvents CB_Silenciar As System.Windows.Forms.ComboBox
  Private WithEvents L_ZoomLock As System.Windows.Forms.Label
  Private WithEvents ChB_Beep As System.Windows.Forms.CheckBox
  Private WithEvents L_Beep As System.Windows.Forms.Label
  Private WithEvents GB_AlrSonora As System.Windows.Forms.GroupBox
  Private WithEvents L_Sonido As System.Windows.Forms.Label
  Private WithEvents ChB_Sonido As System.Windows.Forms.CheckBox
  Private WithEvents GB_Opciones As System.Windows.Forms.GroupBox
  Private WithEvents ChB_ZoomLock As System.Windows.Forms.CheckBox
  Private WithEvents L_CloseLock As System.Windows.Forms.Label
  Private WithEvents L_TopMost As System.Windows.Forms.Label
  Private WithEvents ChB_CloseLock As System.Windows.Forms.CheckBox
  Private WithEvents ChB_TopMost As System.Windows.Forms.CheckBox
  Private WithEvents GB_Tendencias As System.Windows.Forms.GroupBox
  Private WithEvents L_TrendTime As System.Windows.Forms.Label
  Private WithEvents CB_TrendTime As System.Windows.Forms.ComboBox
  Private WithEvents L_TrendVar As System.Windows.Forms.Label
  Private WithEvents L_TrendInit As System.Windows.Forms.Label
  Private WithEvents ChB_TrendVar As System.Windows.Forms.CheckBox
  Private WithEvents ChB_TrendInit As System.Windows.Forms.CheckBox
  Private WithEvents L_PanelAlarmasVisible As System.Windows.Forms.Label
  Private WithEvents ChB_PanelAlarmasVisible As System.Windows.Forms.CheckBox
  Private WithEvents L_CantidadAlarmas As System.Windows.Forms.Label
  Private WithEvents NB_CantidadAlarmas As NumericBox
  ''' <summary>
  ''' Unlike the other controls this group box is Friend, so code elsewhere in the same assembly can
  ''' reach it.
  ''' </summary>
  Friend WithEvents GB_Unidades As System.Windows.Forms.GroupBox
  Private WithEvents B_CfgUnidades As System.Windows.Forms.Button
  Private WithEvents B_CfgColores As System.Windows.Forms.Button
  Private WithEvents B_ServerCfg As System.Windows.Forms.Button
  Private WithEvents L_ServerConfigLock As System.Windows.Forms.Label
  Private WithEvents ChB_ServerConfigLock As System.Windows.Forms.CheckBox
  Private WithEvents GB_Servidores As System.Windows.Forms.GroupBox
End Class

' Dialog for choosing a time span, either from six preset radio buttons (10 minutes to 24 hours)
' or as a custom value in a date-time picker, where the span is the picker's offset from a shared
' base date. The caller sets Tiempo before showing the dialog and reads it afterwards. Accept
' closes with OK only when the span is between one minute and 24 hours. The custom span lives in
' shared fields, so it persists across instances: Load restores it and Closed saves it.
Option Strict On
Option Explicit On

Imports System.ComponentModel

Imports NORREREXOnLine.Entity

Public Class FormTiempo
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

  ''' <summary>
  ''' Shared by all instances, so the last custom span is remembered between dialogs.
  ''' </summary>
  Private Shared m_Tiempo As TimeSpan
  Private Shared m_MinDate As Date

  Private Sub FormTiempo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    SetTiempo(m_Tiempo)
  End Sub

  Private Sub FormTiempo_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
    ' Saves the picker's span even when a preset was chosen, so the next Load shows the last
    ' picker value.
    m_Tiempo = DTP_Tiempo.Value.Subtract(m_MinDate)
  End Sub

  Public Property Tiempo() As TimeSpan
    Get
      If RB_10m.Checked Then
        Return New TimeSpan(0, 10, 0)
      ElseIf RB_30m.Checked Then
        Return New TimeSpan(0, 30, 0)
      ElseIf RB_1h.Checked Then
        Return New TimeSpan(1, 0, 0)
      ElseIf RB_6h.Checked Then
        Return New TimeSpan(6, 0, 0)
      ElseIf RB_12h.Checked Then
        Return New TimeSpan(12, 0, 0)
      ElseIf RB_24h.Checked Then
        Return New TimeSpan(24, 0, 0)
      Else
        ' Custom case: picker date minus the base date, e.g. base plus 1:30 gives 90 minutes.
        Return DTP_Tiempo.Value.Subtract(m_MinDate)
      End If
    End Get
    Set(ByVal Value As TimeSpan)
      If Value = New TimeSpan(0, 10, 0) Then
        RB_10m.Checked = True
      ElseIf Value = New TimeSpan(0, 30, 0) Then
        RB_30m.Checked = True
      ElseIf Value = New TimeSpan(1, 0, 0) Then
        RB_1h.Checked = True
      ElseIf Value = New TimeSpan(6, 0, 0) Then
        RB_6h.Checked = True
      ElseIf Value = New TimeSpan(12, 0, 0) Then
        RB_12h.Checked = True
      ElseIf Value = New TimeSpan(24, 0, 0) Then
        RB_24h.Checked = True
      Else
        ' Only non-preset values change the picker and the remembered span; presets leave both as
        ' they were.
        RB_Otro.Checked = True
        m_Tiempo = Value
        SetTiempo(Value)
      End If
    End Set
  End Property

  Private Sub SetTiempo(ByVal Value As TimeSpan)
    Dim t As Date = m_MinDate.Add(Value)
    ' Clamps to the picker's range, because assigning a value outside MinDate or MaxDate would
    ' throw.
    If t < DTP_Tiempo.MinDate Then
      DTP_Tiempo.Value = DTP_Tiempo.MinDate
    ElseIf t > DTP_Tiempo.MaxDate Then
      DTP_Tiempo.Value = DTP_Tiempo.MaxDate
    Else
      DTP_Tiempo.Value = t
    End If
  End Sub

  Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
    ' Accepts 60 to 86400 seconds inclusive, so the 24-hour preset passes because the upper check
    ' is strictly greater.
    If Tiempo.TotalSeconds < 60 Then
      MsgService.ShowMsg("Tiempo1", MsgBoxStyle.Exclamation)
    ElseIf Tiempo.TotalSeconds > 24 * 3600 Then
      MsgService.ShowMsg("Tiempo2", MsgBoxStyle.Exclamation)
    Else
      Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End If
  End Sub

  Private Sub RB_Otro_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_Otro.CheckedChanged
    ' The picker is editable only while the custom option is selected.
    DTP_Tiempo.Enabled = RB_Otro.Checked
  End Sub

End Class

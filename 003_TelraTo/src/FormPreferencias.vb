' Preferences dialog built on Windows Forms, holding the control fields for a general tab of
' colour and style settings and a trends tab of axis divisions and curve colours. The constructor
' builds the layout, and Dispose releases the component container before the base form cleans up.
Imports NORREREXOnLine.Entity

Partial Public Class FormPreferencias
    Inherits System.Windows.Forms.Form

#Region "CONSTRUCTOR"
    ''' <summary>
    ''' Every control field stays Nothing until it is assigned, so InitializeComponent has to run
    ''' first, before any other code touches the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components can be Nothing if the form never created a container. When disposing is False
        ' the call comes from finalization, where other managed objects must not be touched, so
        ' the container is skipped.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own handle and child controls are
        ' released even when the container was skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls. Assigning a new control
    ''' to a field moves those handlers to the new instance automatically.
    ''' </summary>
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents TP_General As System.Windows.Forms.TabPage
    Private WithEvents GB_Colores As System.Windows.Forms.GroupBox
    Private WithEvents L_ColorCursorPpal As System.Windows.Forms.Label
    Private WithEvents L_ColorEjes As System.Windows.Forms.Label
    Private WithEvents CtrlColor_ColorDivisiones As TelraTo.CtrlColor
    Private WithEvents L_ColorDivisiones As System.Windows.Forms.Label
    Private WithEvents CtrlColor_ColorCursorPpal As TelraTo.CtrlColor
    Private WithEvents CtrlColor_ColorEjes As TelraTo.CtrlColor
    Private WithEvents CtrlColor_ColorSelec As TelraTo.CtrlColor
    Private WithEvents CtrlColor_ColorFondoGraf As TelraTo.CtrlColor
    Private WithEvents CtrlColor_ColorFondo As TelraTo.CtrlColor
    Private WithEvents L_ColorFondoGraf As System.Windows.Forms.Label
    Private WithEvents L_ColorSelec As System.Windows.Forms.Label
    Private WithEvents L_Curva10 As System.Windows.Forms.Label
    Private WithEvents L_ColorFondo As System.Windows.Forms.Label
    Private WithEvents L_ColorFuente As System.Windows.Forms.Label
    Private WithEvents CtrlColor_ColorFuente As TelraTo.CtrlColor
    Private WithEvents GB_Estilo As System.Windows.Forms.GroupBox
    Private WithEvents CB_CursorAuxEstilo As System.Windows.Forms.ComboBox
    Private WithEvents CB_CursorEstilo As System.Windows.Forms.ComboBox
    Private WithEvents L_CursorAuxEstilo As System.Windows.Forms.Label
    Private WithEvents L_CursorEstilo As System.Windows.Forms.Label
    Private WithEvents CB_EstiloDiv As System.Windows.Forms.ComboBox
    Private WithEvents L_EstiloDiv As System.Windows.Forms.Label
    Private WithEvents TP_Tendencias As System.Windows.Forms.TabPage
    Private WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents L_TendDivY As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericBox is used here instead of the standard NumericUpDown for the X and Y division
    ''' counts.
    ''' </summary>
    Private WithEvents NUD_TendDivY As NumericBox
    Private WithEvents L_TendDivX As System.Windows.Forms.Label
    Private WithEvents NUD_TendDivX As NumericBox
    Private WithEvents GB_TendColores As System.Windows.Forms.GroupBox
    Private WithEvents CtrlColor_Curva10 As TelraTo.CtrlColor
    Private WithEvents CtrlColor_Curva6 As TelraTo.CtrlColor
    Private WithEvents CtrlColor_Curva5 As TelraTo.CtrlColor
    Private WithEvents CtrlColor_Curva4 As TelraTo.CtrlColor
    Private WithEvents CtrlColor_Curva9 As TelraTo.CtrlColor
    Private WithEvents CtrlColor_Curva8 As TelraTo.CtrlColor
    Private WithEvents CtrlColor_Curva7 As TelraTo.CtrlColor

    ''' <summary>
    ''' Friend widens access to the whole assembly, unlike the Private fields above, so other code
    ''' in the project can reach these controls directly.
    ''' </summary>
    Friend WithEvents L_ColorCursorAux As System.Windows.Forms.Label
    Friend WithEvents CtrlColor_ColorCursorAux As TelraTo.CtrlColor

    Friend WithEvents L_ColorFondoFalla As System.Windows.Forms.Label
    Friend WithEvents GB_Alarma As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Falla As System.Windows.Forms.GroupBox
    Friend WithEvents GB_Normal As System.Windows.Forms.GroupBox

End Class

Option Strict Off
Option Explicit On

Imports NORREREXOnLine.Entity
Partial Public Class FormPreferencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events. Assigning a new instance to
    ''' the field moves those handlers to it, and assigning Nothing detaches them.
    ''' </summary>
    Private WithEvents CtrlColor_Curva3 As CtrlColor

    Private WithEvents CtrlColor_Curva2 As CtrlColor

    Private WithEvents CtrlColor_Curva1 As CtrlColor

    ''' <summary>
    ''' The nine L_Curva labels are declared out of numeric order, but the order of field
    ''' declarations has no effect on layout or tab order.
    ''' </summary>
    Private WithEvents L_Curva8 As System.Windows.Forms.Label

    Private WithEvents L_Curva7 As System.Windows.Forms.Label

    Private WithEvents L_Curva9 As System.Windows.Forms.Label

    Private WithEvents L_Curva6 As System.Windows.Forms.Label

    Private WithEvents L_Curva5 As System.Windows.Forms.Label

    Private WithEvents L_Curva4 As System.Windows.Forms.Label

    Private WithEvents L_Curva3 As System.Windows.Forms.Label

    Private WithEvents L_Curva2 As System.Windows.Forms.Label

    Private WithEvents L_Curva1 As System.Windows.Forms.Label

    ''' <summary>
    ''' TC_FormPref is a tab control and TP_Senalizacion a tab page, and a page is shown only after
    ''' it is added to the control's TabPages collection.
    ''' </summary>
    Private WithEvents TC_FormPref As System.Windows.Forms.TabControl
    Private WithEvents TP_Senalizacion As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Controls added to GB_Peligro's Controls collection move, hide and disable together with the
    ''' group box.
    ''' </summary>
    Private WithEvents GB_Peligro As System.Windows.Forms.GroupBox
    Private WithEvents L_ColorFondoPeligro As System.Windows.Forms.Label
    Private WithEvents L_ColorFondoAlarma As System.Windows.Forms.Label
    ''' <summary>
    ''' The color controls come in Fuente and Fondo pairs for Alarma, Falla, Peligro and Normal.
    ''' Handles clauses refer to WithEvents fields by name, so renaming a field here breaks any
    ''' handler bound to it.
    ''' </summary>
    Private WithEvents CtrlColor_ColorFuenteAlarma As TelraTo.CtrlColor
    Private WithEvents L_ColorFuenteAlarma As System.Windows.Forms.Label
    Private WithEvents CtrlColor_ColorFondoAlarma As TelraTo.CtrlColor
    Private WithEvents CtrlColor_ColorFuenteFalla As TelraTo.CtrlColor
    Private WithEvents L_ColorFuenteFalla As System.Windows.Forms.Label
    Private WithEvents CtrlColor_ColorFondoFalla As TelraTo.CtrlColor
    Private WithEvents CtrlColor_ColorFuentePeligro As TelraTo.CtrlColor
    Private WithEvents L_ColorFuentePeligro As System.Windows.Forms.Label
    Private WithEvents CtrlColor_ColorFondoPeligro As TelraTo.CtrlColor
    Private WithEvents CtrlColor_ColorFuenteNormal As TelraTo.CtrlColor
    Private WithEvents L_ColorFuenteNormal As System.Windows.Forms.Label
    Private WithEvents CtrlColor_ColorFondoNormal As TelraTo.CtrlColor
    Private WithEvents L_ColorFondoNormal As System.Windows.Forms.Label
End Class

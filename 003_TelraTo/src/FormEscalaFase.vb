''' <summary>
''' The scale dialog for a phase axis: the same as FormEscalaMaxMin, in degrees between -360 and 360.
''' </summary>
Public Class FormEscalaFase
    Inherits FormEscalaMaxMin

    Public Sub New(ByVal Unidad As String)
        MyBase.New(Unidad)
        NB_Maximo.Minimum = -360 : NB_Maximo.Maximum = 360
        NB_Minimo.Minimum = -360 : NB_Minimo.Maximum = 360
    End Sub

End Class

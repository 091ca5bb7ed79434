' Dialog that edits the alarm settings of one parameter held in m_P, in one of two modes chosen by
' AlrCfg.AlarmaDeFase: a phase mode with the start and end angle of an allowed zone, drawn on a
' dial, or a level mode with four optional thresholds and a range. Load copies m_P's settings into
' the controls, and any later edit re-enables the accept button. Accepting runs CheckParametro,
' asks listeners for permission through OnGetPermiso, writes the controls back into m_P, then
' disables the view and raises OnConfigurarAlarmas. The form stays open until Terminar sets the OK
' result and closes it.
Imports Dalnolix.MTQOnLine.Entity

Partial Public Class FormParametro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Signature of the event raised by Aceptar after m_P has already been overwritten with the
    ''' edited values.
    ''' </summary>
    Public Delegate Sub OnConfigurarAlarmasEventHandler()
    ''' <summary>
    ''' Resultado is passed by reference so the listener can answer: it starts False, and the
    ''' listener must set it True for the changes to be saved.
    ''' </summary>
    Public Delegate Sub OnGetPermisoEventHandler(ByRef Resultado As Boolean)

    ''' <summary>
    ''' The read-only properties expose the server, machine, parameter and id fields this form works
    ''' on to code outside the form.
    ''' </summary>
    Public ReadOnly Property Servidor() As MTQServidor
        Get
            Return m_MTQSrv
        End Get
    End Property
    Public ReadOnly Property Maquina() As Maquina
        Get
            Return m_M
        End Get
    End Property
    Public ReadOnly Property Parametro() As Parametro
        Get
            Return m_P
        End Get
    End Property
    Public ReadOnly Property Id() As Integer
        Get
            Return m_Id
        End Get
    End Property

    '-----------------------------------------------------------------
    'Nombre......: CheckParametro
    'Descripción.: Comprueba la validez de los parámetros introducidos
    'Entradas....: 
    'Salidas.....: 

    Private Sub CheckParametro()
        ' Phase mode checks only one rule: with the allowed zone on, start and end angle must
        ' differ, as equal angles would give a zone with zero sweep.
        If m_P.AlrCfg.AlarmaDeFase Then
            If CB_ZonaPermitida.Checked = True Then
                If NB_AnguloInicial.Value = NB_AnguloFinal.Value Then Throw New Exception("CheckEntrada_Exception16")
            End If
        Else
            ' Level mode: the range must have a positive width, then each enabled threshold must
            ' lie strictly above every enabled lower threshold and within RangoMin..RangoMax
            ' inclusive. Unchecked thresholds are ignored. Example: range 0..100 with High 80 and
            ' Low 80 both checked throws Exception7, while with Low unchecked it passes.
            If NB_RangoMax.Value <= NB_RangoMin.Value Then Throw New Exception("CheckEntrada_Exception1")
            ' The message text is a key string. B_Aceptar_Click catches it and hands it to
            ' MsgService, so every failed rule stops the save before permission is requested.
            If ChB_HighHigh.Checked Then
                If ChB_High.Checked And (NB_HighHigh.Value <= NB_High.Value) Then Throw New Exception("CheckEntrada_Exception2")
                If ChB_Low.Checked And (NB_HighHigh.Value <= NB_Low.Value) Then Throw New Exception("CheckEntrada_Exception3")
                If ChB_LowLow.Checked And (NB_HighHigh.Value <= NB_LowLow.Value) Then Throw New Exception("CheckEntrada_Exception4")
                If NB_HighHigh.Value > NB_RangoMax.Value Then Throw New Exception("CheckEntrada_Exception5")
                If NB_HighHigh.Value < NB_RangoMin.Value Then Throw New Exception("CheckEntrada_Exception6")
            End If
            If ChB_High.Checked Then
                If ChB_Low.Checked And (NB_High.Value <= NB_Low.Value) Then Throw New Exception("CheckEntrada_Exception7")
                If ChB_LowLow.Checked And (NB_High.Value <= NB_LowLow.Value) Then Throw New Exception("CheckEntrada_Exception8")
                If NB_High.Value > NB_RangoMax.Value Then Throw New Exception("CheckEntrada_Exception9")
                If NB_High.Value < NB_RangoMin.Value Then Throw New Exception("CheckEntrada_Exception10")
            End If
            If ChB_Low.Checked Then
                If ChB_LowLow.Checked And (NB_Low.Value <= NB_LowLow.Value) Then Throw New Exception("CheckEntrada_Exception11")
                If NB_Low.Value > NB_RangoMax.Value Then Throw New Exception("CheckEntrada_Exception12")
                If NB_Low.Value < NB_RangoMin.Value Then Throw New Exception("CheckEntrada_Exception13")
            End If
            If ChB_LowLow.Checked Then
                If NB_LowLow.Value > NB_RangoMax.Value Then Throw New Exception("CheckEntrada_Exception14")
                If NB_LowLow.Value < NB_RangoMin.Value Then Throw New Exception("CheckEntrada_Exception15")
            End If
        End If
    End Sub

    '-----------------------------------------------------------------
    'Nombre......: FormParametro_Load
    'Descripción.: Carga del formulario
    'Entradas....: sender
    '              e
    'Salidas.....: 
    Private Sub FormParametro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Unidad As String
        Dim K As Single

        ' Assigning the controls below raises their ValueChanged and CheckedChanged handlers,
        ' which enable B_Aceptar and refresh the dial. That is why the accept button is disabled
        ' only after this block.
        With m_P
            TB_Nombre.Text = .Nombre

            '-----------------------------------------------------------------
            'Mostramos las unidades
            Unidad = GetStrUnidad(.Unidad)
            L_UnidadLL.Text = Unidad
            L_UnidadL.Text = Unidad
            L_UnidadH.Text = Unidad
            L_UnidadHH.Text = Unidad
            L_UnidadRangoMin.Text = Unidad
            L_UnidadRangoMax.Text = Unidad
            L_UnidadAI.Text = Unidad
            L_UnidadAF.Text = Unidad

            '-----------------------------------------------------------------
            'Mostramos los valores
            If .AlrCfg.AlarmaDeFase Then
                ' The zone shows as on only when both HighEnable and LowEnable are set. High holds
                ' the end angle and Low the start angle, in degrees and not scaled by the unit
                ' factor.
                CB_ZonaPermitida.Checked = (.AlrCfg.HighEnable AndAlso .AlrCfg.LowEnable)
                NB_AnguloFinal.Value = .AlrCfg.High
                NB_AnguloInicial.Value = .AlrCfg.Low
                P_AlrFase.Visible = True
            Else
                'Mostramos los valores
                K = GetKUnidad(.Unidad)
                ChB_HighHigh.Checked = .AlrCfg.HighHighEnable
                ' Stored values are multiplied by the unit factor for display, and B_Aceptar_Click
                ' divides by the same factor on save. With K = 2, a stored High of 10 shows as 20,
                ' and saving 20 stores 10 again.
                NB_HighHigh.Value = .AlrCfg.HighHigh * K
                ChB_High.Checked = .AlrCfg.HighEnable
                NB_High.Value = .AlrCfg.High * K
                ChB_Low.Checked = .AlrCfg.LowEnable
                NB_Low.Value = .AlrCfg.Low * K
                ChB_LowLow.Checked = .AlrCfg.LowLowEnable
                NB_LowLow.Value = .AlrCfg.LowLow * K
                NB_RangoMax.Value = .AlrCfg.RangoMax * K
                NB_RangoMin.Value = .AlrCfg.RangoMin * K
                P_Alarmas.Visible = True
            End If
        End With

        'Boton de aceptar a disable
        B_Aceptar.Enabled = False
    End Sub
    '-----------------------------------------------------------------
    'Nombre......: B_Aceptar_Click
    'Descripción.: Evento del botón de aceptar la reconfiguración
    'Entradas....: sender
    '              e
    'Salidas.....: 

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click

        Dim Resultado As Boolean
        Dim k As Single

        Try

            ' Validation runs before permission is asked, so an invalid entry never reaches the
            ' listeners and lands directly in the Catch block.
            CheckParametro()

            'Petición a los usuarios con permisos
            Resultado = False
            ' If no listener handles the event, or a listener leaves Resultado False, the method
            ' exits without changing m_P and without a message.
            RaiseEvent OnGetPermiso(Resultado)

            If Not Resultado Then Exit Sub

            With m_P
                'Modificamos los datos
                If .AlrCfg.AlarmaDeFase Then
                    ' One checkbox drives both enables. The HighHigh and LowLow limits are turned
                    ' off and set as derived values instead of being edited.
                    .AlrCfg.HighEnable = CB_ZonaPermitida.Checked
                    .AlrCfg.LowEnable = CB_ZonaPermitida.Checked
                    .AlrCfg.High = NB_AnguloFinal.Value
                    .AlrCfg.Low = NB_AnguloInicial.Value
                    .AlrCfg.HighHighEnable = False
                    .AlrCfg.LowLowEnable = False
                    ' HighHigh and LowLow are placed 15 degrees outside the zone and wrapped into
                    ' 0..359 by GetFase. Example: High 350 gives HighHigh 5, and Low 10 gives
                    ' LowLow 355.
                    .AlrCfg.HighHigh = GetFase(.AlrCfg.High + 15)
                    .AlrCfg.LowLow = GetFase(.AlrCfg.Low - 15)
                Else
                    'Modificamos los datos
                    k = GetKUnidad(.Unidad)
                    .AlrCfg.HighHighEnable = ChB_HighHigh.Checked
                    ' The inverse of the scaling in FormParametro_Load, so the stored values are
                    ' back in the parameter's base unit.
                    .AlrCfg.HighHigh = NB_HighHigh.Value / k
                    .AlrCfg.HighEnable = ChB_High.Checked
                    .AlrCfg.High = NB_High.Value / k
                    .AlrCfg.LowEnable = ChB_Low.Checked
                    .AlrCfg.Low = NB_Low.Value / k
                    .AlrCfg.LowLowEnable = ChB_LowLow.Checked
                    .AlrCfg.LowLow = NB_LowLow.Value / k
                    .AlrCfg.RangoMax = NB_RangoMax.Value / k
                    .AlrCfg.RangoMin = NB_RangoMin.Value / k
                End If
            End With

            'Aceptamos cambios
            Aceptar()

        Catch ex As Exception
            ' Brings the form to the front before the message. Permission listeners or the
            ' configuration call may have shown other windows.
            Activate()
            ' Yes keeps the dialog open for another attempt, undoing what Aceptar disables. No
            ' sets Cancel, which closes a dialog shown modally.
            If (MsgService.ShowMsg(ex.Message, vbCrLf & vbCrLf, "MsgBox_CntEdtQuestion", MsgBoxStyle.Critical + MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
                ' DialogResult None stops the form from closing on this click.
                DialogResult = Windows.Forms.DialogResult.None
                GB_Alarmas.Enabled = True
                GB_Rango.Enabled = True
                Cursor = Cursors.Default
            Else
                DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        End Try

    End Sub


    ''' <summary>
    ''' CheckedChanged on this checkbox is also handled by ChB_CheckedChanged, so a toggle both sets
    ''' the field's enabled state and enables accepting.
    ''' </summary>
    Private Sub ChB_HighHigh_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChB_HighHigh.CheckedChanged
        NB_HighHigh.Enabled = ChB_HighHigh.Checked
    End Sub
    Private Sub ChB_High_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChB_High.CheckedChanged
        NB_High.Enabled = ChB_High.Checked
    End Sub
    Private Sub ChB_Low_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChB_Low.CheckedChanged
        NB_Low.Enabled = ChB_Low.Checked
    End Sub
    Private Sub ChB_LowLow_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChB_LowLow.CheckedChanged
        NB_LowLow.Enabled = ChB_LowLow.Checked
    End Sub

    Private Sub NB_HighHigh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_HighHigh.LostFocus
        NB_HighHigh.Value = NB_HighHigh.Value
    End Sub
    Private Sub NB_High_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_High.LostFocus
        NB_High.Value = NB_High.Value
    End Sub
    Private Sub NB_Low_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_Low.LostFocus
        NB_Low.Value = NB_Low.Value
    End Sub
    Private Sub NB_LowLow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_LowLow.LostFocus
        NB_LowLow.Value = NB_LowLow.Value
    End Sub
    Private Sub NB_RangoMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_RangoMax.LostFocus
        NB_RangoMax.Value = NB_RangoMax.Value
    End Sub
    Private Sub NB_RangoMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_RangoMin.LostFocus
        NB_RangoMin.Value = NB_RangoMin.Value
    End Sub
    Private Sub NB_AnguloFinal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_AnguloFinal.LostFocus
        NB_AnguloFinal.Value = NB_AnguloFinal.Value
    End Sub
    Private Sub NB_AnguloInicial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_AnguloInicial.LostFocus
        NB_AnguloInicial.Value = NB_AnguloInicial.Value
    End Sub

    ''' <summary>
    ''' The angle fields are editable only while the allowed zone is on, matching CheckParametro,
    ''' which checks them only in that case.
    ''' </summary>
    Private Sub CB_ZonaPermitida_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_ZonaPermitida.CheckedChanged
        NB_AnguloInicial.Enabled = CB_ZonaPermitida.Checked
        NB_AnguloFinal.Enabled = CB_ZonaPermitida.Checked
    End Sub

    ''' <summary>
    ''' Wraps any angle into 0..359 by repeated steps of 360. Example: -15 gives 345, 370 gives 10,
    ''' and 720 gives 0.
    ''' </summary>
    Private Function GetFase(ByVal Value As Integer) As Integer
        While Value < 0
            Value = Value + 360
        End While
        While Value >= 360
            Value = Value - 360
        End While
        Return Value
    End Function

    ''' <summary>
    ''' Draws the phase dial only in phase mode. With the zone on, the allowed arc is green and its
    ''' complement is yellow, redrawn on each angle change through NB_ValueChanged.
    ''' </summary>
    Private Sub P_Diagrama_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles P_Diagrama.Paint
        Dim g As Graphics
        Dim x, y, R, P As Integer

        If m_P Is Nothing Then Exit Sub
        If m_P.AlrCfg.AlarmaDeFase = False Then Exit Sub

        g = e.Graphics
        P = 20
        x = P_Diagrama.Width / 2
        y = P_Diagrama.Height / 2
        ' The radius is half the smaller panel side minus 15 pixels, leaving room for the degree
        ' labels drawn outside the circle. A panel too small for that gives R <= 0 and nothing is
        ' drawn.
        R = Math.Min(x, y) - 15
        x = P_Diagrama.Width / 2
        y = P_Diagrama.Height / 2
        If R <= 0 Then Exit Sub

        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        ' Moving the origin to the panel centre lets DibujarEjes and DibujarPie draw in
        ' coordinates centred on (0,0).
        g.TranslateTransform(x, y)

        DibujarEjes(g, R)
        If CB_ZonaPermitida.Checked Then
            DibujarPie(g, R, NB_AnguloInicial.Value, NB_AnguloFinal.Value, Color.Green)
            ' The two calls swap start and end. Green covers start to end clockwise and yellow
            ' covers end back to start, so together they fill the circle. Example: 30 and 120 give
            ' a 90 degree green sweep and a 270 degree yellow one.
            DibujarPie(g, R, NB_AnguloFinal.Value, NB_AnguloInicial.Value, Color.Yellow)
        End If
    End Sub

    ''' <summary>
    ''' Fills and outlines the dial and draws the cross axes. The labels place 0 degrees at the top
    ''' and increase clockwise, with 90 at the right, 180 at the bottom and 270 at the left. Each
    ''' label is aligned so its text sits outside the circle.
    ''' </summary>
    Private Sub DibujarEjes(ByVal g As Graphics, ByVal Radio As Integer)
        Dim penEje As Pen
        Dim fnt As Font
        Dim sf As StringFormat

        '------------
        ' Dibujar los ejes
        penEje = New Pen(Color.Black, 0.2)
        g.FillEllipse(Brushes.White, -Radio, -Radio, 2 * Radio, 2 * Radio)
        g.DrawLine(penEje, 0, -Radio, 0, Radio)
        g.DrawLine(penEje, -Radio, 0, Radio, 0)
        g.DrawEllipse(penEje, -Radio, -Radio, 2 * Radio, 2 * Radio)

        '------------
        'Dibujar el Texto
        fnt = New Font(Font.FontFamily, 10)
        sf = New StringFormat()
        sf.LineAlignment = StringAlignment.Far
        sf.Alignment = StringAlignment.Center
        g.DrawString("0°", fnt, Brushes.Black, 0, -Radio, sf)

        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Near
        g.DrawString("90°", fnt, Brushes.Black, Radio, 0, sf)

        sf.LineAlignment = StringAlignment.Near
        sf.Alignment = StringAlignment.Center
        g.DrawString("180°", fnt, Brushes.Black, 0, Radio, sf)

        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Far
        g.DrawString("270°", fnt, Brushes.Black, -Radio, 0, sf)

        penEje.Dispose()
        fnt.Dispose()
        sf.Dispose()

    End Sub

    ''' <summary>
    ''' Angles here use the dial's convention of 0 at the top, increasing clockwise. The radial
    ''' lines use sine for x and minus cosine for y, because screen y grows downward; at 90 degrees
    ''' this gives the point (Radio, 0) on the right.
    ''' </summary>
    Private Sub DibujarPie(ByVal g As Graphics, _
                            ByVal Radio As Integer, _
                            ByVal AnguloInicial As Integer, _
                            ByVal AnguloFinal As Integer, _
                            ByVal Clr As Color)
        Dim a1 As Single
        Dim a2 As Single
        Dim pc As Pen
        Dim p0 As PointF
        Dim p1 As PointF
        Dim p2 As PointF

        a1 = AnguloInicial * Math.PI / (180)
        a2 = AnguloFinal * Math.PI / (180)

        p0 = New PointF(0, 0)
        p1 = New PointF(Radio * Math.Sin(a1), -Radio * Math.Cos(a1))
        p2 = New PointF(Radio * Math.Sin(a2), -Radio * Math.Cos(a2))

        pc = New Pen(Clr, 0.2)

        g.DrawLine(pc, p0, p1)
        g.DrawLine(pc, p0, p2)
        Using br As New SolidBrush(Color.FromArgb(192, Clr))
            ' FillPie measures from the positive x axis, clockwise, so 90 is subtracted from the
            ' start to match the dial's top origin. The sweep is wrapped into 0..359 so an end
            ' below the start still runs clockwise. Example: start 300 and end 60 give a start of
            ' 210 and a sweep of 120.
            g.FillPie(br, -Radio, -Radio, 2 * Radio, 2 * Radio, GetFase(AnguloInicial - 90), GetFase(AnguloFinal - AnguloInicial))
        End Using
        pc.Dispose()
    End Sub

    ''' <summary>
    ''' Any checkbox toggle counts as an edit. It also fires during FormParametro_Load, which then
    ''' disables the button again.
    ''' </summary>
    Private Sub ChB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChB_HighHigh.CheckedChanged, _
                                                                                                ChB_High.CheckedChanged, _
                                                                                                ChB_Low.CheckedChanged, _
                                                                                                ChB_LowLow.CheckedChanged, _
                                                                                                CB_ZonaPermitida.CheckedChanged
        B_Aceptar.Enabled = True
    End Sub

    ''' <summary>
    ''' Any numeric edit enables accepting and forces an immediate repaint of the dial, so the
    ''' coloured zone follows the angle fields.
    ''' </summary>
    Private Sub NB_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NB_HighHigh.ValueChanged, _
                                                                                            NB_High.ValueChanged, _
                                                                                            NB_Low.ValueChanged, _
                                                                                            NB_LowLow.ValueChanged, _
                                                                                            NB_RangoMax.ValueChanged, _
                                                                                            NB_RangoMin.ValueChanged, _
                                                                                           NB_AnguloInicial.ValueChanged, _
                                                                                           NB_AnguloFinal.ValueChanged
        B_Aceptar.Enabled = True
        P_Diagrama.Refresh()
    End Sub

    ''' <summary>
    ''' Disables editing and shows a wait cursor before raising the event. The form is left open,
    ''' and on failure the Catch in B_Aceptar_Click restores these settings.
    ''' </summary>
    Private Sub Aceptar()
        'Inhabilitamos la vista
        GB_Alarmas.Enabled = False
        GB_Rango.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        RaiseEvent OnConfigurarAlarmas()
    End Sub

    ''' <summary>
    ''' The only place in this class that sets the OK result. It closes the form after the
    ''' configuration raised by Aceptar has been handled.
    ''' </summary>
    Public Sub Terminar()
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

End Class

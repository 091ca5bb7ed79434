' Shows a dialog where the user picks five unit settings (acceleration, velocity, envelope,
' displacement, position) from combo boxes, each tied to an index held in the shared Unidades
' object. On load, the stored indexes preselect the combos. Accept first validates every combo,
' then writes back only the indexes that differ and records whether any did. Callers read Cambios
' after the dialog closes to see whether anything was saved.
Imports NORREREXCliente

Public Class FormUnidadesConfig

    Private Sub FormUnidadesConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Aceleracion
        If Unidades.UndAclIdx > (CB_Aceleracion.Items.Count - 1) Then
            CB_Aceleracion.SelectedIndex = -1
        Else
            CB_Aceleracion.SelectedIndex = Unidades.UndAclIdx
        End If

        'Velocidad
        If Unidades.UndVelIdx > (CB_Velocidad.Items.Count - 1) Then
            CB_Velocidad.SelectedIndex = -1
        Else
            CB_Velocidad.SelectedIndex = Unidades.UndVelIdx
        End If

        'Envolvente
        If Unidades.UndEnvIdx > (CB_Envolvente.Items.Count - 1) Then
            CB_Envolvente.SelectedIndex = -1
        Else
            CB_Envolvente.SelectedIndex = Unidades.UndEnvIdx
        End If

        'Desplazamiento
        If Unidades.UndDesIdx > (CB_Desplazamiento.Items.Count - 1) Then
            CB_Desplazamiento.SelectedIndex = -1
        Else
            CB_Desplazamiento.SelectedIndex = Unidades.UndDesIdx
        End If

        'Posicion
        If Unidades.UndPosIdx > (CB_Posicion.Items.Count - 1) Then
            CB_Posicion.SelectedIndex = -1
        Else
            CB_Posicion.SelectedIndex = Unidades.UndPosIdx
        End If
    End Sub

    ''' <summary>
    ''' Starts False and is set True by SetUnidades when at least one index is written, so it stays
    ''' False after Cancel or an accept with no edits.
    ''' </summary>
    Private m_Cambios As Boolean = False
    Public ReadOnly Property Cambios() As Boolean
        Get
            Return m_Cambios
        End Get
    End Property

    ''' <summary>
    ''' Checks the combos in a fixed order and stops at the first one with no valid selection. It
    ''' returns the message key through Value and moves focus to that combo so the user can correct
    ''' it.
    ''' </summary>
    Private Function CheckReglas(ByRef Value As String) As Boolean
        'Aceleracion
        If (CB_Aceleracion.SelectedIndex < 0) OrElse (CB_Aceleracion.SelectedIndex > (CB_Aceleracion.Items.Count - 1)) Then
            Value = "ErrorUnidadAceleracion"

            CB_Aceleracion.Focus()

            Return False
        End If

        'Velocidad
        If (CB_Velocidad.SelectedIndex < 0) OrElse (CB_Velocidad.SelectedIndex > (CB_Velocidad.Items.Count - 1)) Then
            Value = "ErrorUnidadVelocidad"

            CB_Velocidad.Focus()

            Return False
        End If

        'Envolvente
        If (CB_Envolvente.SelectedIndex < 0) OrElse (CB_Envolvente.SelectedIndex > (CB_Envolvente.Items.Count - 1)) Then
            Value = "ErrorUnidadEnvolvente"

            CB_Envolvente.Focus()

            Return False
        End If

        'Desplazamiento
        If (CB_Desplazamiento.SelectedIndex < 0) OrElse (CB_Desplazamiento.SelectedIndex > (CB_Desplazamiento.Items.Count - 1)) Then
            Value = "ErrorUnidadDesplazamiento"

            CB_Desplazamiento.Focus()

            Return False
        End If

        'Posicion
        If (CB_Posicion.SelectedIndex < 0) OrElse (CB_Posicion.SelectedIndex > (CB_Posicion.Items.Count - 1)) Then
            Value = "ErrorUnidadPosicion"

            CB_Posicion.Focus()

            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Compares each combo with its stored index and writes only on a difference. For example,
    ''' stored 2 and selected 3 writes 3 and sets m_Cambios, while stored 2 and selected 2 leaves
    ''' both untouched.
    ''' </summary>
    Private Sub SetUnidades()
        'Aceleracion
        If Unidades.UndAclIdx <> CB_Aceleracion.SelectedIndex Then
            Unidades.UndAclIdx = CB_Aceleracion.SelectedIndex
            m_Cambios = True
        End If
        'Velocidad
        If Unidades.UndVelIdx <> CB_Velocidad.SelectedIndex Then
            Unidades.UndVelIdx = CB_Velocidad.SelectedIndex
            m_Cambios = True
        End If

        'Envolvente
        If Unidades.UndEnvIdx <> CB_Envolvente.SelectedIndex Then
            Unidades.UndEnvIdx = CB_Envolvente.SelectedIndex
            m_Cambios = True
        End If

        'Desplazamiento
        If Unidades.UndDesIdx <> CB_Desplazamiento.SelectedIndex Then
            Unidades.UndDesIdx = CB_Desplazamiento.SelectedIndex
            m_Cambios = True
        End If

        'Posicion
        If Unidades.UndPosIdx <> CB_Posicion.SelectedIndex Then
            Unidades.UndPosIdx = CB_Posicion.SelectedIndex
            m_Cambios = True
        End If
    End Sub

    Private Sub B_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cancelar.Click
        ' Setting DialogResult closes a modal dialog without calling SetUnidades, so Unidades and
        ' Cambios stay as they were.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        Dim aux As String = ""

        ' SetUnidades runs only after every combo passes validation, so no partial set of indexes
        ' is ever written.
        If CheckReglas(aux) Then
            SetUnidades()
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            ' On failure DialogResult is not set, so the dialog stays open for correction.
            MsgService.ShowMsg(aux, MsgBoxStyle.OKOnly)
        End If
    End Sub


End Class

Imports System.Globalization

''' <summary>
''' A TextBox that holds a Decimal. A Value set in code is kept between Minimum and Maximum; a typed
''' one is taken as it is, for the form's own checks. The text is shown with DecimalPlaces
''' decimals, or with DigitosSig significant digits when DigitosSigEnable is set. With NullEnable an
''' empty text means NullValue, which shows as NullText. With UpDownEnable the Up and Down keys add
''' or take Increment. ValueChanged is raised whenever Value changes, typed or set.
''' </summary>
Public Class NumericBox
    Inherits System.Windows.Forms.TextBox

    ''' <summary>
    ''' The current value. Typed text can place it outside Minimum and Maximum.
    ''' </summary>
    Private m_Value As Decimal
    Private m_Minimum As Decimal = 0
    Private m_Maximum As Decimal = 100
    Private m_Increment As Decimal = 1
    ''' <summary>
    ''' Takes effect only while NullEnable is set.
    ''' </summary>
    Private m_NullValue As Decimal = -1
    Private m_DecimalPlaces As Integer = 0
    Private m_DigitosSig As Integer = 4
    Private m_DigitosSigEnable As Boolean = False
    Private m_NullEnable As Boolean = False
    Private m_UpDownEnable As Boolean = True
    Private m_NullText As String = ""
    ''' <summary>
    ''' Set while Mostrar writes the text, so OnTextChanged does not parse the formatted text back.
    ''' Otherwise rounding could overwrite m_Value and raise ValueChanged.
    ''' </summary>
    Private m_Mostrando As Boolean

    Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)

    Public Property Value() As Decimal
        Get
            Return m_Value
        End Get
        Set(ByVal Value As Decimal)
            ' The null value skips clamping, so it may lie below Minimum. The default of -1 does,
            ' since Minimum is 0.
            If Not (m_NullEnable AndAlso Value = m_NullValue) Then
                ' With Minimum 0 and Maximum 100, setting 150 stores 100.
                Value = Math.Min(Math.Max(Value, m_Minimum), m_Maximum)
            End If
            ' The comparison uses the clamped value, so setting 150 while the value is already 100
            ' raises no event.
            Dim Cambio As Boolean = (Value <> m_Value)
            m_Value = Value
            ' The text is reformatted even when nothing changed, which also replaces any raw text
            ' the user typed.
            Mostrar()
            If Cambio Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property Minimum() As Decimal
        Get
            Return m_Minimum
        End Get
        Set(ByVal Value As Decimal)
            ' The current value is not re-clamped here. The new limit applies from the next time
            ' Value is set.
            m_Minimum = Value
        End Set
    End Property

    Public Property Maximum() As Decimal
        Get
            Return m_Maximum
        End Get
        Set(ByVal Value As Decimal)
            m_Maximum = Value
        End Set
    End Property

    Public Property Increment() As Decimal
        Get
            Return m_Increment
        End Get
        Set(ByVal Value As Decimal)
            m_Increment = Value
        End Set
    End Property

    Public Property NullValue() As Decimal
        Get
            Return m_NullValue
        End Get
        Set(ByVal Value As Decimal)
            m_NullValue = Value
        End Set
    End Property

    Public Property DecimalPlaces() As Integer
        Get
            Return m_DecimalPlaces
        End Get
        Set(ByVal Value As Integer)
            m_DecimalPlaces = Value
            ' Redraws at once so the text follows the new format.
            Mostrar()
        End Set
    End Property

    Public Property DigitosSig() As Integer
        Get
            Return m_DigitosSig
        End Get
        Set(ByVal Value As Integer)
            m_DigitosSig = Value
            Mostrar()
        End Set
    End Property

    Public Property DigitosSigEnable() As Boolean
        Get
            Return m_DigitosSigEnable
        End Get
        Set(ByVal Value As Boolean)
            m_DigitosSigEnable = Value
            Mostrar()
        End Set
    End Property

    Public Property NullEnable() As Boolean
        Get
            Return m_NullEnable
        End Get
        Set(ByVal Value As Boolean)
            m_NullEnable = Value
        End Set
    End Property

    Public Property UpDownEnable() As Boolean
        Get
            Return m_UpDownEnable
        End Get
        Set(ByVal Value As Boolean)
            m_UpDownEnable = Value
        End Set
    End Property

    Public Property NullText() As String
        Get
            Return m_NullText
        End Get
        Set(ByVal Value As String)
            m_NullText = Value
            Mostrar()
        End Set
    End Property

    ''' <summary>The text for Value: rounded to DecimalPlaces, or to DigitosSig significant digits.</summary>
    Private Sub Mostrar()
        m_Mostrando = True
        If m_NullEnable AndAlso m_Value = m_NullValue Then
            MyBase.Text = m_NullText
        ElseIf m_DigitosSigEnable AndAlso m_Value <> 0 Then
            ' Decimals = DigitosSig - 1 - floor(log10 |Value|). With 4 digits, 123.456 gets 1
            ' decimal and shows "123.5". 98765 would get -1, which Max raises to 0, so integer
            ' digits are never rounded away.
            Dim Decimales As Integer = Math.Max(0, m_DigitosSig - 1 - CInt(Math.Floor(Math.Log10(Math.Abs(CDbl(m_Value))))))
            ' Math.Round on a Decimal accepts at most 28 decimals, so very small values are capped
            ' here.
            MyBase.Text = Math.Round(m_Value, Math.Min(Decimales, 28)).ToString()
        Else
            ' The "F" format pads with zeros, so with DecimalPlaces 2 a value of 5 shows "5.00",
            ' using the current culture's separator.
            MyBase.Text = Math.Round(m_Value, m_DecimalPlaces).ToString("F" & m_DecimalPlaces.ToString())
        End If
        m_Mostrando = False
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        ' Ignores the text that Mostrar itself writes.
        If m_Mostrando Then Return
        Dim Valor As Decimal
        ' With NullEnable, an empty or blank box means NullValue.
        If m_NullEnable AndAlso MyBase.Text.Trim() = "" Then
            Valor = m_NullValue
        ElseIf Not Decimal.TryParse(MyBase.Text, NumberStyles.Number, CultureInfo.CurrentCulture, Valor) Then
            Return
        End If
        ' A typed value is stored raw: it is neither clamped nor reformatted.
        If Valor <> m_Value Then
            m_Value = Valor
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End If
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If m_UpDownEnable AndAlso (e.KeyCode = System.Windows.Forms.Keys.Up OrElse e.KeyCode = System.Windows.Forms.Keys.Down) Then
            ' Goes through the Value setter, so the result is clamped and redrawn. At Maximum 100,
            ' pressing Up on 100 stays 100 and raises no event.
            Me.Value = m_Value + If(e.KeyCode = System.Windows.Forms.Keys.Up, m_Increment, -m_Increment)
            e.Handled = True
        End If
        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Digits, the sign, the decimal separator and editing keys only.
        Dim Separador As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        ' Any character of the culture's decimal separator string is let through. Everything else
        ' that is not a digit, control key or "-" is swallowed.
        If Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "-"c OrElse Separador.IndexOf(e.KeyChar) >= 0) Then
            e.Handled = True
        End If
        MyBase.OnKeyPress(e)
    End Sub

End Class

''' <summary>
''' Holds the program-wide drawing settings as shared properties: colours for cursors, axes, grids,
''' backgrounds, text, status badges and plotted traces, plus a font, dash styles and per-view grid
''' division counts. Each colour getter checks the one PreferenciasDeImpresion flag. While the flag
''' is True, the getter returns a fixed colour written into it instead of the stored value, and
''' setters keep storing assignments either way, so user choices survive a print pass. Division
''' counts are clamped into a range on assignment, and three helpers derive a pale or translucent
''' variant of the selector colour. Because every member is Shared, one assignment is seen by every
''' reader in the process.
''' </summary>
Public Class Preferencias

    ''' <summary>
    ''' Print-mode switch read by every colour getter below; it has no effect on Fuente, the dash
    ''' styles or the division counts. Only reads made while it is True get the fixed colours, so it
    ''' must be set before a drawing pass that should use them and cleared afterwards to get the
    ''' stored colours back.
    ''' </summary>
    Private Shared m_PreferenciasDeImpresion As Boolean = False
    Public Shared Property PreferenciasDeImpresion() As Boolean
        Get
            Return m_PreferenciasDeImpresion
        End Get
        Set(ByVal value As Boolean)
            m_PreferenciasDeImpresion = value
        End Set
    End Property

    ''' <summary>
    ''' Stored selector colour. The three selector helpers further down read this field directly,
    ''' not the ColorSelector property, so they use the assigned colour even in print mode.
    ''' </summary>
    Private Shared m_ColorSelector As Color = Color.Black
    Public Shared Property ColorSelector() As Color
        Get
            ' Pattern shared by the colour getters: with the flag set, the literal here wins
            ' whatever was assigned. For example, after ColorSelector = Color.Yellow this yields
            ' Black in print mode and Yellow otherwise.
            If m_PreferenciasDeImpresion Then : Return Color.Black
            Else : Return m_ColorSelector : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorSelector = Value
        End Set
    End Property

    ''' <summary>
    ''' ColorCursorPpal, ColorCursorSecd and ColorCursorPerd use print-mode literals equal to their
    ''' defaults, so the two modes differ only once a colour has been changed through a setter.
    ''' </summary>
    Private Shared m_ColorCursorPpal As Color = Color.Red
    Public Shared Property ColorCursorPpal() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Red
            Else : Return m_ColorCursorPpal : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorCursorPpal = Value
        End Set
    End Property

    Private Shared m_ColorCursorSecd As Color = Color.Blue
    Public Shared Property ColorCursorSecd() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Blue
            Else : Return m_ColorCursorSecd : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorCursorSecd = Value
        End Set
    End Property

    Private Shared m_ColorCursorPerd As Color = Color.Green
    Public Shared Property ColorCursorPerd() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Green
            Else : Return m_ColorCursorPerd : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorCursorPerd = Value
        End Set
    End Property

    Private Shared m_ColorEjes As Color = Color.Black
    Public Shared Property ColorEjes() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Black
            Else : Return m_ColorEjes : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorEjes = Value
        End Set
    End Property

    Private Shared m_ColorEjesDeMedicion As Color = Color.Gray
    Public Shared Property ColorEjesDeMedicion() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Gray
            Else : Return m_ColorEjesDeMedicion : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorEjesDeMedicion = Value
        End Set
    End Property


    Private Shared m_ColorTrg As Color = Color.Black
    Public Shared Property ColorTrg() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Black
            Else : Return m_ColorTrg : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorTrg = Value
        End Set
    End Property

    ''' <summary>
    ''' Background colour. The parameterless GetColorSelectorImpresion blends against this property
    ''' rather than the field, so in print mode that blend is always computed against WhiteSmoke.
    ''' </summary>
    Private Shared m_ColorFondo As Color = Color.WhiteSmoke
    Public Shared Property ColorFondo() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.WhiteSmoke
            Else : Return m_ColorFondo : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorFondo = Value
        End Set
    End Property

    Private Shared m_ColorGrafico As Color = Color.White
    Public Shared Property ColorGrafico() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.White
            Else : Return m_ColorGrafico : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorGrafico = Value
        End Set
    End Property

    Private Shared m_ColorFuente As Color = Color.Black
    Public Shared Property ColorFuente() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Black
            Else : Return m_ColorFuente : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorFuente = Value
        End Set
    End Property


    Private Shared m_ColorDivisiones As Color = Color.LightGray
    Public Shared Property ColorDivisiones() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.LightGray
            Else : Return m_ColorDivisiones : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorDivisiones = Value
        End Set
    End Property

    ''' <summary>
    ''' A single Font instance created when the type is initialised. The getter hands every caller
    ''' the same object rather than a copy, and the setter replaces the reference with no check, so
    ''' Nothing is accepted and later returned.
    ''' </summary>
    Private Shared m_Fuente As Font = New Font("Arial", 8)
    Public Shared Property Fuente() As Font
        Get
            Return m_Fuente
        End Get
        Set(ByVal Value As Font)
            m_Fuente = Value
        End Set
    End Property
    ''' <summary>
    ''' The dash styles for divisions, the auxiliary cursor and the cursor ignore print mode and
    ''' return whatever was last assigned.
    ''' </summary>
    Private Shared m_EstiloDivisiones As Drawing2D.DashStyle = Drawing2D.DashStyle.Solid
    Public Shared Property EstiloDivisiones() As Drawing2D.DashStyle
        Get
            Return m_EstiloDivisiones
        End Get
        Set(ByVal value As Drawing2D.DashStyle)
            m_EstiloDivisiones = value
        End Set
    End Property
    Private Shared m_EstiloCursorAux As Drawing2D.DashStyle = Drawing2D.DashStyle.Dot
    Public Shared Property EstiloCursorAux() As Drawing2D.DashStyle
        Get
            Return m_EstiloCursorAux
        End Get
        Set(ByVal value As Drawing2D.DashStyle)
            m_EstiloCursorAux = value
        End Set
    End Property
    Private Shared m_EstiloCursor As Drawing2D.DashStyle = Drawing2D.DashStyle.Dash
    Public Shared Property EstiloCursor() As Drawing2D.DashStyle
        Get
            Return m_EstiloCursor
        End Get
        Set(ByVal value As Drawing2D.DashStyle)
            m_EstiloCursor = value
        End Set
    End Property


    ''' <summary>
    ''' Returns an opaque colour close to the translucent selector from GetColorSelectorTrasparente
    ''' laid over the current ColorFondo, so an area can be filled with it without relying on alpha
    ''' blending.
    ''' </summary>
    Public Shared Function GetColorSelectorImpresion() As Color

        Dim r, v, a As Int32
        ' Integer blend in 1/256 steps: 192 parts background plus 64 parts selector, then a right
        ' shift by 8 to divide by 256. With a WhiteSmoke background channel (245) and a Black
        ' selector (0): (245*192 + 0) >> 8 = 47040 >> 8 = 183.
        r = CInt((ColorFondo.R * (256 - 64) + m_ColorSelector.R * 64) >> 8)
        v = CInt((ColorFondo.G * (256 - 64) + m_ColorSelector.G * 64) >> 8)
        a = CInt((ColorFondo.B * (256 - 64) + m_ColorSelector.B * 64) >> 8)
        ' Each channel is at most (255*192 + 255*64) >> 8 = 255 and never negative, so the And 255
        ' masks leave the computed values as they are. FromArgb receives a valid 0..255 triple and
        ' sets alpha to 255.
        Return Color.FromArgb(r And 255, v And 255, a And 255)

    End Function

    ''' <summary>
    ''' Same quarter-weight blend, but against a background the caller supplies, for a surface other
    ''' than ColorFondo. For example, a Red selector over White gives R = (255*192 + 255*64)
    ''' &gt;&gt; 8 = 255 and G = B = (255*192) &gt;&gt; 8 = 191.
    ''' </summary>
    Public Shared Function GetColorSelectorImpresion(ByVal Fondo As Color) As Color

        Dim r, v, a As Int32
        r = CInt((Fondo.R * (256 - 64) + m_ColorSelector.R * 64) >> 8)
        v = CInt((Fondo.G * (256 - 64) + m_ColorSelector.G * 64) >> 8)
        a = CInt((Fondo.B * (256 - 64) + m_ColorSelector.B * 64) >> 8)
        Return Color.FromArgb(r And 255, v And 255, a And 255)

    End Function

    ''' <summary>
    ''' Keeps the selector's RGB and sets alpha to 64 out of 255, about a quarter opacity, so mixing
    ''' with whatever lies underneath happens at draw time. Unlike the ColorSelector getter, it
    ''' ignores print mode.
    ''' </summary>
    Public Shared Function GetColorSelectorTrasparente() As Color

        Return Color.FromArgb(64, CInt(m_ColorSelector.R), CInt(m_ColorSelector.G), CInt(m_ColorSelector.B))

    End Function

    ''' <summary>
    ''' Background and text colours for the Peligro, Alarma, Falla, Normal and Desconectado states.
    ''' Each getter applies the print-mode rule on its own, so a pair can mix a fixed colour with a
    ''' stored one only if the flag changes between the two reads.
    ''' </summary>
    Private Shared m_ColorFondoPeligro As Color = Color.Red
    Public Shared Property ColorFondoPeligro() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Red
            Else : Return m_ColorFondoPeligro : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorFondoPeligro = Value
        End Set
    End Property
    Private Shared m_ColorFuentePeligro As Color = Color.White
    Public Shared Property ColorFuentePeligro() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.White
            Else : Return m_ColorFuentePeligro : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorFuentePeligro = Value
        End Set
    End Property
    Private Shared m_ColorFondoAlarma As Color = Color.Yellow
    Public Shared Property ColorFondoAlarma() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Yellow
            Else : Return m_ColorFondoAlarma : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorFondoAlarma = Value
        End Set
    End Property
    Private Shared m_ColorFuenteAlarma As Color = Color.Black
    Public Shared Property ColorFuenteAlarma() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Black
            Else : Return m_ColorFuenteAlarma : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorFuenteAlarma = Value
        End Set
    End Property
    Private Shared m_ColorFondoFalla As Color = Color.LightGray
    Public Shared Property ColorFondoFalla() As Color
        Get
            ' Here the print-mode literal differs from the default: print mode yields Gray while
            ' the stored default is LightGray, so this background changes between modes even when
            ' it has never been assigned.
            If m_PreferenciasDeImpresion Then : Return Color.Gray
            Else : Return m_ColorFondoFalla : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorFondoFalla = Value
        End Set
    End Property
    Private Shared m_ColorFuenteFalla As Color = Color.Black
    Public Shared Property ColorFuenteFalla() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Black
            Else : Return m_ColorFuenteFalla : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorFuenteFalla = Value
        End Set
    End Property
    Private Shared m_ColorFondoNormal As Color = Color.LimeGreen
    Public Shared Property ColorFondoNormal() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.LimeGreen
            Else : Return m_ColorFondoNormal : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorFondoNormal = Value
        End Set
    End Property
    Private Shared m_ColorFuenteNormal As Color = Color.Black
    Public Shared Property ColorFuenteNormal() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Black
            Else : Return m_ColorFuenteNormal : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorFuenteNormal = Value
        End Set
    End Property
    Private Shared m_ColorFondoDesconectado As Color = Color.WhiteSmoke
    Public Shared Property ColorFondoDesconectado() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.WhiteSmoke
            Else : Return m_ColorFondoDesconectado : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorFondoDesconectado = Value
        End Set
    End Property
    Private Shared m_ColorFuenteDesconectado As Color = Color.Gray
    Public Shared Property ColorFuenteDesconectado() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Gray
            Else : Return m_ColorFuenteDesconectado : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorFuenteDesconectado = Value
        End Set
    End Property

    ''' <summary>
    ''' ColorBode and ColorCursor follow the same rule, and their print literals match their
    ''' defaults.
    ''' </summary>
    Private Shared m_ColorBode As Color = Color.Blue
    Public Shared Property ColorBode() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Blue
            Else : Return m_ColorBode : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorBode = Value
        End Set
    End Property


    Private Shared m_ColorCursor As Color = Color.Red
    Public Shared Property ColorCursor() As Color


        Get
            If m_PreferenciasDeImpresion Then : Return Color.Red
            Else : Return m_ColorCursor : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorCursor = Value
        End Set
    End Property

    ''' <summary>
    ''' The default of 8 lies inside the setter's range. Field initialisers bypass the clamp, so any
    ''' new default has to be chosen within range by hand.
    ''' </summary>
    Private Shared m_DivisionesRpm As Int32 = 8
    Public Shared Property DivisionesRpm() As Int32
        Get
            Return m_DivisionesRpm
        End Get
        Set(ByVal value As Int32)
            ' Clamps into 2..10 instead of rejecting the value: 15 becomes Min(10, 15) = 10, 0
            ' becomes Max(2, 0) = 2, and negative values also end at 2. Readers therefore never
            ' get fewer than two divisions.
            m_DivisionesRpm = Math.Max(2, Math.Min(10, value))
        End Set
    End Property

    Private Shared m_DivisionesAmp As Int32 = 8
    Public Shared Property DivisionesAmp() As Int32
        Get
            Return m_DivisionesAmp
        End Get
        Set(ByVal value As Int32)
            m_DivisionesAmp = Math.Max(2, Math.Min(10, value))
        End Set
    End Property

    Private Shared m_DivisionesFase As Int32 = 10
    Public Shared Property DivisionesFase() As Int32
        Get
            Return m_DivisionesFase
        End Get
        Set(ByVal value As Int32)
            ' DivisionesFase allows up to 20 instead of 10: 25 becomes 20 and 1 becomes 2.
            m_DivisionesFase = Math.Max(2, Math.Min(20, value))
        End Set
    End Property

    ''' <summary>
    ''' The ColorRefFdo property below is backed by m_ColorFdoRef; the word order differs, so search
    ''' for both names when following uses.
    ''' </summary>
    Private Shared m_ColorFdo As Color = Color.Blue
    Public Shared Property ColorFdo() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Blue
            Else : Return m_ColorFdo : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorFdo = Value
        End Set
    End Property
    Private Shared m_ColorFdoRef As Color = Color.Green
    Public Shared Property ColorRefFdo() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Green
            Else : Return m_ColorFdoRef : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorFdoRef = Value
        End Set
    End Property

    ''' <summary>
    ''' FdoDivisionesX and FdoDivisionesY, like the Esp, Orb, Trd and Cas pairs below, each clamp to
    ''' 2..10 on their own, so the two axes can hold different counts.
    ''' </summary>
    Private Shared m_FdoDivisionesX As Int32 = 8
    Public Shared Property FdoDivisionesX() As Int32
        Get
            Return m_FdoDivisionesX
        End Get
        Set(ByVal value As Int32)
            m_FdoDivisionesX = Math.Max(2, Math.Min(10, value))
        End Set
    End Property
    Private Shared m_FdoDivisionesY As Int32 = 8
    Public Shared Property FdoDivisionesY() As Int32
        Get
            Return m_FdoDivisionesY
        End Get
        Set(ByVal value As Int32)
            m_FdoDivisionesY = Math.Max(2, Math.Min(10, value))
        End Set
    End Property

    Private Shared m_ColorEsp As Color = Color.Blue
    Public Shared Property ColorEsp() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Blue
            Else : Return m_ColorEsp : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorEsp = Value
        End Set
    End Property
    Private Shared m_ColorRef As Color = Color.Green
    Public Shared Property ColorRef() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Green
            Else : Return m_ColorRef : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorRef = Value
        End Set
    End Property

    ''' <summary>
    ''' ColorCursorArm, ColorCursorBandas, ColorCursorPicos and ColorEtiquetas follow the print-mode
    ''' rule with literals equal to their defaults. By default ColorCursorPicos shares Red with
    ''' ColorCursorPpal and ColorCursor.
    ''' </summary>
    Private Shared m_ColorCursorArm As Color = Color.Green
    Public Shared Property ColorCursorArm() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Green
            Else : Return m_ColorCursorArm : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorCursorArm = Value
        End Set
    End Property
    Private Shared m_ColorCursorBandas As Color = Color.Magenta
    Public Shared Property ColorCursorBandas() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Magenta
            Else : Return m_ColorCursorBandas : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorCursorBandas = Value
        End Set
    End Property
    Private Shared m_ColorCursorPicos As Color = Color.Red
    Public Shared Property ColorCursorPicos() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Red
            Else : Return m_ColorCursorPicos : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorCursorPicos = Value
        End Set
    End Property
    Private Shared m_ColorEtiquetas As Color = Color.Green
    Public Shared Property ColorEtiquetas() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Green
            Else : Return m_ColorEtiquetas : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorEtiquetas = Value
        End Set
    End Property

    Private Shared m_EspDivisionesX As Int32 = 8
    Public Shared Property EspDivisionesX() As Int32
        Get
            Return m_EspDivisionesX
        End Get
        Set(ByVal value As Int32)
            m_EspDivisionesX = Math.Max(2, Math.Min(10, value))
        End Set
    End Property
    Private Shared m_EspDivisionesY As Int32 = 8
    Public Shared Property EspDivisionesY() As Int32
        Get
            Return m_EspDivisionesY
        End Get
        Set(ByVal value As Int32)
            m_EspDivisionesY = Math.Max(2, Math.Min(10, value))
        End Set
    End Property

    ''' <summary>
    ''' The declarations are crossed here: this field, initialised Red, backs ColorPeligro further
    ''' down, while the ColorAlarma property just below reads m_ColorAlarma, which is declared after
    ''' it. Shared initialisers run in textual order, but neither field depends on the other, so the
    ''' order has no effect on the values.
    ''' </summary>
    Private Shared m_ColorPeligro As Color = Color.Red
    Public Shared Property ColorAlarma() As Color
        Get
            ' Print mode gives Orange for ColorAlarma, while its stored default is Yellow, so the
            ' two modes differ even without customisation.
            If m_PreferenciasDeImpresion Then : Return Color.Orange
            Else : Return m_ColorAlarma : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorAlarma = Value
        End Set
    End Property
    Private Shared m_ColorAlarma As Color = Color.Yellow
    ''' <summary>
    ''' ColorPeligro returns Red in print mode, which matches its default.
    ''' </summary>
    Public Shared Property ColorPeligro() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Red
            Else : Return m_ColorPeligro : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorPeligro = Value
        End Set
    End Property

    Private Shared m_ColorPol As Color = Color.Blue
    Public Shared Property ColorPol() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Blue
            Else : Return m_ColorPol : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorPol = Value
        End Set
    End Property
    Private Shared m_ColorRpm As Color = Color.Green
    Public Shared Property ColorRpm() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Green
            Else : Return m_ColorRpm : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorRpm = Value
        End Set
    End Property

    ''' <summary>
    ''' The rotation-direction colours for the polar and orbit views both default to Black and stay
    ''' Black in print mode.
    ''' </summary>
    Private Shared m_ColorSentidoDeGiroPolar As Color = Color.Black
    Public Shared Property ColorSentidoDeGiroPolar() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Black
            Else : Return m_ColorSentidoDeGiroPolar : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorSentidoDeGiroPolar = Value
        End Set
    End Property
    ''' <summary>
    ''' DivisionesRadiales clamps to 2..10 and DivisionesAngulares below to 2..12. Their defaults of
    ''' 4 and 3 fall inside those ranges.
    ''' </summary>
    Private Shared m_DivisionesRadiales As Int32 = 4
    Public Shared Property DivisionesRadiales() As Int32
        Get
            Return m_DivisionesRadiales
        End Get
        Set(ByVal value As Int32)
            m_DivisionesRadiales = Math.Max(2, Math.Min(10, value))
        End Set
    End Property
    Private Shared m_DivisionesAngulares As Int32 = 3
    Public Shared Property DivisionesAngulares() As Int32
        Get
            Return m_DivisionesAngulares
        End Get
        Set(ByVal value As Int32)
            m_DivisionesAngulares = Math.Max(2, Math.Min(12, value))
        End Set
    End Property

    Private Shared m_ColorSentidoDeGiroOrbita As Color = Color.Black
    Public Shared Property ColorSentidoDeGiroOrbita() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Black
            Else : Return m_ColorSentidoDeGiroOrbita : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorSentidoDeGiroOrbita = Value
        End Set
    End Property
    Private Shared m_ColorOrbita As Color = Color.Blue
    Public Shared Property ColorOrbita() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Blue
            Else : Return m_ColorOrbita : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorOrbita = Value
        End Set
    End Property
    Private Shared m_ColorOrbitaRef As Color = Color.Green
    Public Shared Property ColorOrbitaRef() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Green
            Else : Return m_ColorOrbitaRef : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorOrbitaRef = Value
        End Set
    End Property
    Private Shared m_ColorSmax As Color = Color.Green
    Public Shared Property ColorSmax() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Green
            Else : Return m_ColorSmax : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorSmax = Value
        End Set
    End Property
    Private Shared m_OrbDivisionesX As Int32 = 4
    Public Shared Property OrbDivisionesX() As Int32
        Get
            Return m_OrbDivisionesX
        End Get
        Set(ByVal value As Int32)
            m_OrbDivisionesX = Math.Max(2, Math.Min(10, value))
        End Set
    End Property
    Private Shared m_OrbDivisionesY As Int32 = 4
    Public Shared Property OrbDivisionesY() As Int32
        Get
            Return m_OrbDivisionesY
        End Get
        Set(ByVal value As Int32)
            m_OrbDivisionesY = Math.Max(2, Math.Min(10, value))
        End Set
    End Property

    ''' <summary>
    ''' Ten-entry default palette. The setter stores whatever array it is given, of any length or
    ''' Nothing, and the getter returns it unchanged outside print mode.
    ''' </summary>
    Private Shared m_ColorCurva As Color() = {Color.Blue, Color.Red, Color.Green, Color.Magenta, Color.FromArgb(0, 176, 176), Color.Orange, Color.BlueViolet, Color.Brown, Color.Violet, Color.Black}
    Public Shared Property ColorCurvas() As Color()
        Get
            ' In print mode a new array with the same ten default colours is built on every call,
            ' so edits to the returned array are discarded and never reach m_ColorCurva.
            If m_PreferenciasDeImpresion Then
                Return New Color() {Color.Blue, Color.Red, Color.Green, Color.Magenta, Color.FromArgb(0, 176, 176), Color.Orange, Color.BlueViolet, Color.Brown, Color.Violet, Color.Black}
            Else
                ' Outside print mode the stored array itself is returned. Arrays are reference
                ' types, so writing an element of the result changes the shared palette for every
                ' later reader.
                Return m_ColorCurva
            End If
        End Get
        Set(ByVal Value As Color())
            ' Stores the caller's array reference without copying it, so later edits the caller
            ' makes to that array also change the palette.
            m_ColorCurva = Value
        End Set
    End Property

    ''' <summary>
    ''' TrdDivisionesX defaults to 10, the top of its clamp range, while TrdDivisionesY defaults to
    ''' 8.
    ''' </summary>
    Private Shared m_TrdDivisionesX As Int32 = 10
    Public Shared Property TrdDivisionesX() As Int32
        Get
            Return m_TrdDivisionesX
        End Get
        Set(ByVal value As Int32)
            m_TrdDivisionesX = Math.Max(2, Math.Min(10, value))
        End Set
    End Property
    Private Shared m_TrdDivisionesY As Int32 = 8
    Public Shared Property TrdDivisionesY() As Int32
        Get
            Return m_TrdDivisionesY
        End Get
        Set(ByVal value As Int32)
            m_TrdDivisionesY = Math.Max(2, Math.Min(10, value))
        End Set
    End Property

    ''' <summary>
    ''' ColorEspectrosCascada and ColorEspectrosCascadaSeleccionado use print literals that match
    ''' their defaults, Blue and Green.
    ''' </summary>
    Private Shared m_ColorEspectrosCascada As Color = Color.Blue
    Public Shared Property ColorEspectrosCascada() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Blue
            Else : Return m_ColorEspectrosCascada : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorEspectrosCascada = Value
        End Set
    End Property
    Private Shared m_ColorEspectrosCascadaSeleccionado As Color = Color.Green
    Public Shared Property ColorEspectrosCascadaSeleccionado() As Color
        Get
            If m_PreferenciasDeImpresion Then : Return Color.Green
            Else : Return m_ColorEspectrosCascadaSeleccionado : End If
        End Get
        Set(ByVal Value As Color)
            m_ColorEspectrosCascadaSeleccionado = Value
        End Set
    End Property

    ''' <summary>
    ''' CasDivisionesX and CasDivisionesY start at 10, the upper limit, so the setter can only lower
    ''' them or leave them as they are.
    ''' </summary>
    Private Shared m_CasDivisionesX As Int32 = 10
    Public Shared Property CasDivisionesX() As Int32
        Get
            Return m_CasDivisionesX
        End Get
        Set(ByVal value As Int32)
            m_CasDivisionesX = Math.Max(2, Math.Min(10, value))
        End Set
    End Property
    Private Shared m_CasDivisionesY As Int32 = 10
    Public Shared Property CasDivisionesY() As Int32
        Get
            Return m_CasDivisionesY
        End Get
        Set(ByVal value As Int32)
            m_CasDivisionesY = Math.Max(2, Math.Min(10, value))
        End Set
    End Property
End Class

''' <summary>
''' Copies the user's display preferences between the shared Preferencias members and one subkey of
''' the current user's registry, with RegData doing every access. Load and Save each open the key,
''' move one value per named entry, then close it. The entry names are the only link between the two
''' methods, so each name Save writes must be spelled the same in Load. Load passes each member's
''' current value as its fallback, so absent or unreadable entries leave that member unchanged, and
''' a missing key leaves all of them untouched.
''' </summary>
Public Class PrefService
    ''' <summary>
    ''' RegData opens this path under HKEY_CURRENT_USER; Load and Save share it, so changing it
    ''' leaves values saved under the old path unread.
    ''' </summary>
    Private Const PREF_SECCION As String = "Software\DALNOLIX\MAINTraq RealTime\Preferencias"

	''' <summary>
	'''	Carga los datos de preferencias de usuario desde el registro de Windows
	''' </summary>
	''' <remarks>
	'''		VELDERIA 045-23/5/2001: Se adaptan los datos a las necesidades de MAINTraq RealTime
	'''		VELDERIA 084-29/6/2001: Se soporta la carga con RegData
	''' </remarks>
	Public Shared Sub Load()
		Dim rg As New RegData
		' Fails when the key does not exist yet, as before the first Save; returning here keeps
		' every Preferencias member as it is, and no Close is needed because no key was opened.
		If Not rg.OpenForRead(PREF_SECCION) Then Exit Sub
		
        ' ColorCursor has no entry of its own: it takes the value stored under ClrCrsPpal, or,
        ' when that is missing, ColorCursorPpal's value as it stands before ColorCursorPpal is
        ' reloaded below. Save writes nothing for ColorCursor.
        Preferencias.ColorCursor = rg.GetColorValue("ClrCrsPpal", Preferencias.ColorCursorPpal)
        ' Each read passes the member itself as the default; for example, with no ClrCrsArm entry,
        ' ColorCursorArm keeps the value it already held.
        Preferencias.ColorCursorArm = rg.GetColorValue("ClrCrsArm", Preferencias.ColorCursorArm)
        Preferencias.ColorSentidoDeGiroOrbita = rg.GetColorValue("GiroOrb", Preferencias.ColorSentidoDeGiroOrbita)
        Preferencias.ColorCursorPerd = rg.GetColorValue("ClrCrsPerd", Preferencias.ColorCursorPerd)
        Preferencias.ColorCursorBandas = rg.GetColorValue("ClrCrsBnd", Preferencias.ColorCursorBandas)
        Preferencias.ColorCursorPicos = rg.GetColorValue("ClrCrsPicos", Preferencias.ColorCursorPicos)
        Preferencias.ColorCursorPpal = rg.GetColorValue("ClrCrsPpal", Preferencias.ColorCursorPpal)
        Preferencias.ColorCursorSecd = rg.GetColorValue("ClrCrsSecd", Preferencias.ColorCursorSecd)
        ' The ten curve colors use one-based entry names over zero-based indexes: index 0 reads
        ' ClrCrv1 and index 9 reads ClrCrv10.
        Preferencias.ColorCurvas(0) = rg.GetColorValue("ClrCrv1", Preferencias.ColorCurvas(0))
        Preferencias.ColorCurvas(1) = rg.GetColorValue("ClrCrv2", Preferencias.ColorCurvas(1))
        Preferencias.ColorCurvas(2) = rg.GetColorValue("ClrCrv3", Preferencias.ColorCurvas(2))
        Preferencias.ColorCurvas(3) = rg.GetColorValue("ClrCrv4", Preferencias.ColorCurvas(3))
        Preferencias.ColorCurvas(4) = rg.GetColorValue("ClrCrv5", Preferencias.ColorCurvas(4))
        Preferencias.ColorCurvas(5) = rg.GetColorValue("ClrCrv6", Preferencias.ColorCurvas(5))
        Preferencias.ColorCurvas(6) = rg.GetColorValue("ClrCrv7", Preferencias.ColorCurvas(6))
        Preferencias.ColorCurvas(7) = rg.GetColorValue("ClrCrv8", Preferencias.ColorCurvas(7))
        Preferencias.ColorCurvas(8) = rg.GetColorValue("ClrCrv9", Preferencias.ColorCurvas(8))
        Preferencias.ColorCurvas(9) = rg.GetColorValue("ClrCrv10", Preferencias.ColorCurvas(9))
        Preferencias.ColorDivisiones = rg.GetColorValue("ClrDiv", Preferencias.ColorDivisiones)
        Preferencias.ColorEjesDeMedicion = rg.GetColorValue("ClrEjesMed", Preferencias.ColorEjesDeMedicion)
        Preferencias.ColorEjes = rg.GetColorValue("ClrEjes", Preferencias.ColorEjes)
        Preferencias.ColorEsp = rg.GetColorValue("ClrEsp", Preferencias.ColorEsp)
        Preferencias.ColorFdo = rg.GetColorValue("ClrFdo", Preferencias.ColorFdo)
        Preferencias.ColorRefFdo = rg.GetColorValue("ClrRefFdo", Preferencias.ColorRefFdo)
        Preferencias.ColorEspectrosCascadaSeleccionado = rg.GetColorValue("ClrCasSel", Preferencias.ColorEspectrosCascadaSeleccionado)
        Preferencias.ColorEspectrosCascada = rg.GetColorValue("ClrCas", Preferencias.ColorEspectrosCascada)
        Preferencias.ColorFondo = rg.GetColorValue("ClrFondo", Preferencias.ColorFondo)
        Preferencias.ColorFuente = rg.GetColorValue("ClrFuente", Preferencias.ColorFuente)
        ' This entry name has a lowercase f after Clr, unlike its neighbours; Save writes the same
        ' spelling, and the two must stay matched.
        Preferencias.ColorGrafico = rg.GetColorValue("ClrfondoGraf", Preferencias.ColorGrafico)
        Preferencias.ColorOrbita = rg.GetColorValue("ClrOrb", Preferencias.ColorOrbita)
        Preferencias.ColorOrbitaRef = rg.GetColorValue("ClrOrbRef", Preferencias.ColorOrbitaRef)
        Preferencias.ColorRpm = rg.GetColorValue("ClrRpm", Preferencias.ColorRpm)
        Preferencias.ColorSelector = rg.GetColorValue("ClrSelec", Preferencias.ColorSelector)
        Preferencias.ColorSmax = rg.GetColorValue("ClrSmax", Preferencias.ColorSmax)
        Preferencias.ColorTrg = rg.GetColorValue("ClrTrg", Preferencias.ColorTrg)
        Preferencias.ColorFondoAlarma = rg.GetColorValue("ClrFondoAlarma", Preferencias.ColorFondoAlarma)
        Preferencias.ColorFondoFalla = rg.GetColorValue("ClrFondoFalla", Preferencias.ColorFondoFalla)
        Preferencias.ColorFondoNormal = rg.GetColorValue("ClrFondoNormal", Preferencias.ColorFondoNormal)
        Preferencias.ColorFondoPeligro = rg.GetColorValue("ClrFondoPeligro", Preferencias.ColorFondoPeligro)
        Preferencias.ColorFuenteAlarma = rg.GetColorValue("ClrLetraAlarma", Preferencias.ColorFuenteAlarma)
        Preferencias.ColorFuenteFalla = rg.GetColorValue("ClrLetraFalla", Preferencias.ColorFuenteFalla)
        Preferencias.ColorFuenteNormal = rg.GetColorValue("ClrLetraNormal", Preferencias.ColorFuenteNormal)
        Preferencias.ColorFuentePeligro = rg.GetColorValue("ClrLetraPeligro", Preferencias.ColorFuentePeligro)
        ' GetIntValue returns the current value when the entry is absent or its data cannot be
        ' converted to Integer.
        Preferencias.EspDivisionesX = rg.GetIntValue("DivEspX", Preferencias.EspDivisionesX)
        Preferencias.EspDivisionesY = rg.GetIntValue("DivEspY", Preferencias.EspDivisionesY)
        ' Styles are stored as text; only the names for Dash, Dot and Solid are recognised, so any
        ' other stored text keeps the current style.
        Preferencias.EstiloCursor = rg.GetStyleValue("EstCrs", Preferencias.EstiloCursor)
        Preferencias.EstiloCursorAux = rg.GetStyleValue("EstCrsAux", Preferencias.EstiloCursorAux)
        Preferencias.EstiloDivisiones = rg.GetStyleValue("EstDiv", Preferencias.EstiloDivisiones)
        Preferencias.FdoDivisionesX = rg.GetIntValue("DivFdoX", Preferencias.FdoDivisionesX)
        Preferencias.FdoDivisionesY = rg.GetIntValue("DivFdoY", Preferencias.FdoDivisionesY)
        Preferencias.OrbDivisionesX = rg.GetIntValue("DivOrbX", Preferencias.OrbDivisionesX)
        Preferencias.OrbDivisionesY = rg.GetIntValue("DivOrbY", Preferencias.OrbDivisionesY)
        Preferencias.TrdDivisionesX = rg.GetIntValue("DivTendX", Preferencias.TrdDivisionesX)
        Preferencias.TrdDivisionesY = rg.GetIntValue("DivTendY", Preferencias.TrdDivisionesY)
        Preferencias.CasDivisionesX = rg.GetIntValue("DivCasX", Preferencias.CasDivisionesX)
        Preferencias.CasDivisionesY = rg.GetIntValue("DivCasY", Preferencias.CasDivisionesY)
        ' Releases the key handle opened above.
        rg.Close()
	End Sub
	''' <summary>
	'''	Guarda los datos de preferencias en el registro de Windows
	''' </summary>
	''' <remarks>
	'''		VELDERIA 045-23/5/2001: Se eliminan parámetros (varios) que no existen en tiempo real.
	'''		VELDERIA 084-29/6/2001: Se soporta el guardado con RegData
	''' </remarks>
	Public Shared Sub Save()
		' Mirrors Load entry by entry: a member added to only one method is never saved or never
		' restored.
		Dim rg As New RegData
		' OpenForWrite creates the key when absent, so this exits only when the key cannot be
		' created or opened for writing; nothing is saved and the caller is not told.
		If Not rg.OpenForWrite(PREF_SECCION) Then Exit Sub
		
		' The SaveReg overload follows each member's type: colors go in as their ARGB integer,
		' integers as they are and line styles as text. Each call swallows its own errors, so one
		' failed write skips that entry and the rest still run.
		rg.SaveReg("ClrCrsPerd", Preferencias.ColorCursorPerd)
        rg.SaveReg("ClrCrsArm", Preferencias.ColorCursorArm)
        rg.SaveReg("ClrCrsBnd", Preferencias.ColorCursorBandas)
        rg.SaveReg("ClrCrsPicos", Preferencias.ColorCursorPicos)
        rg.SaveReg("ClrCrsPpal", Preferencias.ColorCursorPpal)
        rg.SaveReg("ClrCrsSecd", Preferencias.ColorCursorSecd)
        rg.SaveReg("GiroOrb", Preferencias.ColorSentidoDeGiroOrbita)
        ' Index 0 goes to ClrCrv1, matching the one-based names Load reads.
        rg.SaveReg("ClrCrv1", Preferencias.ColorCurvas(0))
        rg.SaveReg("ClrCrv2", Preferencias.ColorCurvas(1))
        rg.SaveReg("ClrCrv3", Preferencias.ColorCurvas(2))
        rg.SaveReg("ClrCrv4", Preferencias.ColorCurvas(3))
        rg.SaveReg("ClrCrv5", Preferencias.ColorCurvas(4))
        rg.SaveReg("ClrCrv6", Preferencias.ColorCurvas(5))
        rg.SaveReg("ClrCrv7", Preferencias.ColorCurvas(6))
        rg.SaveReg("ClrCrv8", Preferencias.ColorCurvas(7))
        rg.SaveReg("ClrCrv9", Preferencias.ColorCurvas(8))
        rg.SaveReg("ClrCrv10", Preferencias.ColorCurvas(9))
        rg.SaveReg("ClrDiv", Preferencias.ColorDivisiones)
        rg.SaveReg("ClrEjes", Preferencias.ColorEjes)
        rg.SaveReg("ClrEjesMed", Preferencias.ColorEjesDeMedicion)
        rg.SaveReg("ClrEsp", Preferencias.ColorEsp)
        rg.SaveReg("ClrFdo", Preferencias.ColorFdo)
        rg.SaveReg("ClrRefFdo", Preferencias.ColorRefFdo)
        rg.SaveReg("ClrCas", Preferencias.ColorEspectrosCascada)
        rg.SaveReg("ClrCasSel", Preferencias.ColorEspectrosCascadaSeleccionado)
        rg.SaveReg("ClrFondo", Preferencias.ColorFondo)
        rg.SaveReg("ClrFuente", Preferencias.ColorFuente)
        rg.SaveReg("ClrfondoGraf", Preferencias.ColorGrafico)
        rg.SaveReg("ClrOrb", Preferencias.ColorOrbita)
        rg.SaveReg("ClrOrbRef", Preferencias.ColorOrbitaRef)
        rg.SaveReg("ClrRpm", Preferencias.ColorRpm)
        rg.SaveReg("ClrSelec", Preferencias.ColorSelector)
        rg.SaveReg("ClrSmax", Preferencias.ColorSmax)
        rg.SaveReg("ClrTrg", Preferencias.ColorTrg)
        rg.SaveReg("ClrFondoAlarma", Preferencias.ColorFondoAlarma)
        rg.SaveReg("ClrFondoFalla", Preferencias.ColorFondoFalla)
        rg.SaveReg("ClrFondoNormal", Preferencias.ColorFondoNormal)
        rg.SaveReg("ClrFondoPeligro", Preferencias.ColorFondoPeligro)
        rg.SaveReg("ClrLetraAlarma", Preferencias.ColorFuenteAlarma)
        rg.SaveReg("ClrLetraFalla", Preferencias.ColorFuenteFalla)
        rg.SaveReg("ClrLetraNormal", Preferencias.ColorFuenteNormal)
        rg.SaveReg("ClrLetraPeligro", Preferencias.ColorFuentePeligro)
        rg.SaveReg("DivEspX", Preferencias.EspDivisionesX)
        rg.SaveReg("DivEspY", Preferencias.EspDivisionesY)
        ' A style other than Dash, Dot or Solid, such as DashDot, is written as an empty string;
        ' Load then keeps whatever value the member already holds.
        rg.SaveReg("EstCrs", Preferencias.EstiloCursor)
        rg.SaveReg("EstCrsAux", Preferencias.EstiloCursorAux)
        rg.SaveReg("EstDiv", Preferencias.EstiloDivisiones)
        rg.SaveReg("DivFdoX", Preferencias.FdoDivisionesX)
        rg.SaveReg("DivFdoY", Preferencias.FdoDivisionesY)
        rg.SaveReg("DivOrbX", Preferencias.OrbDivisionesX)
        rg.SaveReg("DivOrbY", Preferencias.OrbDivisionesY)
        rg.SaveReg("DivTendX", Preferencias.TrdDivisionesX)
        rg.SaveReg("DivTendY", Preferencias.TrdDivisionesY)
        rg.SaveReg("DivCasX", Preferencias.CasDivisionesX)
        rg.SaveReg("DivCasY", Preferencias.CasDivisionesY)
        ' The values set above stay in the registry after the handle is released.
        rg.Close()
    End Sub
End Class

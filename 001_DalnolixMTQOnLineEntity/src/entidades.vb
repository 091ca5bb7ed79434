''' <summary>
''' Defines serializable data holders for a monitoring model: events, machine and instrument alarms,
''' parameters, analog, digital and RPM inputs, and measurement points with their dynamic variables.
''' TimeT converts a Date to and from a count of seconds since 1970-01-01. Each entity is a property
''' bag over private fields. Nested AlrConfig, VarStatus and collection objects are created with
''' their owner and exposed through read-only properties, so callers change them in place and cannot
''' replace them. Each Coleccion* class derives from CollectionBase and forwards its typed members
''' to the inner List, while its OnInsert, OnRemove, OnSet and OnValidate overrides throw
''' ArgumentException for any object that is not the element type.
''' </summary>
Public Class TimeT

  ''' <summary>
  ''' Reference instant shared by both TimeT conversions. The field has no As clause, so it is typed
  ''' Object and the AddSeconds call in GetDateFormTimeT is bound late. The Date is built without a
  ''' Kind, so each conversion decides how to read it.
  ''' </summary>
  Private Shared FechayHoraInicial = New Date(1970, 1, 1, 0, 0, 0)

  ''' <summary>
  ''' Returns the signed number of seconds from the 1970 reference to Value. Value is first moved to
  ''' UTC, and ToUniversalTime treats a Date of Unspecified kind as local time. The reference itself
  ''' is not converted, so it acts as UTC midnight. Example: a local time that equals 1970-01-01
  ''' 00:01:40 UTC gives 100, and any instant before 1970 gives a negative count.
  ''' </summary>
  Public Shared Function GetTimeTFormDate(ByVal Value As Date) As Long
    ' The FirstDayOfWeek and FirstWeekOfYear arguments only affect week intervals, so they have no
    ' effect on a Second difference.
    Return DateDiff(DateInterval.Second, FechayHoraInicial, Value.ToUniversalTime, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
  End Function

  ''' <summary>
  ''' Inverse of GetTimeTFormDate: adds Value seconds to the reference and converts the result to
  ''' the machine's local zone.
  ''' </summary>
  Public Shared Function GetDateFormTimeT(ByVal Value As Long) As Date
    ' ToLocalTime treats the Unspecified reference plus the offset as UTC, which is what lets a
    ' round trip through both methods return the same instant. Example: 100 gives 1970-01-01
    ' 00:01:40 UTC, shown in a UTC-3 zone as 1969-12-31 21:01:40.
    Return FechayHoraInicial.AddSeconds(Value).ToLocalTime()
  End Function

End Class

#Region "Clases de Eventos"

''' <summary>
''' A single event record: when it happened, its kind, a title, the user who logged it and the
''' machine object it belongs to. All fields are written and read directly, with no checks.
''' </summary>
<Serializable()> Public Class RegEvento
  ''' <summary>
  ''' Type of the event, stored in one byte. The second group of names are aliases that share
  ''' numbers with the first group, so they cannot be told apart by value.
  ''' </summary>
  Public Enum EvtTipo As Byte
    Comentario = 1
    Diagnostico = 2
    Mantenimiento = 3
    Todos = 0
    ''' <summary>
    ''' SinResolver is the same value as Comentario (1), so a comparison against either name matches
    ''' the same events.
    ''' </summary>
    SinResolver = Comentario
    Resuelto = Diagnostico
    Reciclado = Mantenimiento
    Todas = Todos
  End Enum

  Private m_Fecha As Date
  Private m_Tipo As EvtTipo
  Private m_Titulo As String
  Private m_Usuario As String
  ''' <summary>
  ''' Holds a reference to a Maquina object, which is Nothing until assigned; nothing here creates
  ''' or copies it.
  ''' </summary>
  Private m_Maquina As Maquina

  Public Property Fecha() As Date
    Get
      Return Me.m_Fecha
    End Get
    Set(ByVal Value As Date)
      Me.m_Fecha = Value
    End Set
  End Property

  Public Property Tipo() As EvtTipo
    Get
      Return Me.m_Tipo
    End Get
    Set(ByVal Value As EvtTipo)
      Me.m_Tipo = Value
    End Set
  End Property

  Public Property Titulo() As String
    Get
      Return Me.m_Titulo
    End Get
    Set(ByVal Value As String)
      Me.m_Titulo = Value
    End Set
  End Property

  Public Property Usuario() As String
    Get
      Return Me.m_Usuario
    End Get
    Set(ByVal Value As String)
      Me.m_Usuario = Value
    End Set
  End Property

  Public Property Maquina() As Maquina
    Get
      Return Me.m_Maquina
    End Get
    Set(ByVal Value As Maquina)
      Me.m_Maquina = Value
    End Set
  End Property
End Class

''' <summary>
''' Strongly typed list of RegEvento objects built on CollectionBase. The typed members only forward
''' to the inherited List, and the On* overrides below keep any other type out.
''' </summary>
<Serializable()> Public Class ColeccionDeEventos
  Inherits System.Collections.CollectionBase

  ' Declarar la propieda Item para poder trabajar con la coleccion
  ' como un array.
  Default Public Property Item(ByVal index As Integer) As Entity.RegEvento
    Get
      ' The cast cannot fail for stored items, because OnValidate lets only RegEvento objects in.
      ' An index outside 0 to Count-1 throws ArgumentOutOfRangeException from the inner list.
      Return DirectCast(List(index), Entity.RegEvento)
    End Get
    Set(ByVal value As Entity.RegEvento)
      ' Assigning through List runs OnValidate and then OnSet before the slot is replaced, so a
      ' wrong type leaves the old item in place.
      List(index) = value
    End Set
  End Property

  ' Añadir un nuevo elemento a la coleccion
  Public Function Add(ByVal value As Entity.RegEvento) As Integer
    ' Returns the zero-based position of the new item, which is Count-1 after the call. OnValidate
    ' and OnInsert both run first.
    Return (List.Add(value))
  End Function

  ' Busca el indice del elemento dentro de la coleccion
  Public Function IndexOf(ByVal value As Entity.RegEvento) As Integer
    ' RegEvento does not override Equals, so the search compares references and returns -1 for an
    ' equal-looking copy.
    Return (List.IndexOf(value))
  End Function

  ' Insertar un elemento en la coleccion
  Public Sub Insert(ByVal index As Integer, ByVal value As Entity.RegEvento)
    List.Insert(index, value)
  End Sub

  ' Eliminar un elemento de la coleccion
  Public Sub Remove(ByVal value As Entity.RegEvento)
    ' CollectionBase throws ArgumentException when the item is not in the list, so callers that
    ' are not sure should call Contains first.
    List.Remove(value)
  End Sub

  ' Comprobar si el elemento Existe en la coleccion
  Public Function Contains(ByVal value As Entity.RegEvento) As Boolean
    Return (List.Contains(value))
  End Function

  ' Metodos personalizados

  '////////////////////////////////////////////////////////////////
  '// Eventos desencadenados por el modo en que se deben guardar /
  '// los elementos con respecto a otros elementos existentes    /
  '////////////////////////////////////////////////////////////////

  Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
    ' Runs after OnValidate on Add and Insert. TypeOf Nothing Is RegEvento is False, so a Nothing
    ' entry is rejected as well.
    If (Not TypeOf value Is Entity.RegEvento) Then _
      Throw New ArgumentException _
       ("Insert: El Valor debe ser del Tipo RegEvento", "value")
  End Sub

  Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
    ' Uses the unqualified RegEvento name, which points to the same class as Entity.RegEvento
    ' elsewhere in this class.
    If (Not TypeOf value Is RegEvento) Then _
      Throw New ArgumentException _
       ("Remove: El Valor debe ser del Tipo RegEvento", "value")
  End Sub

  Protected Overrides Sub OnSet(ByVal index As Integer, _
             ByVal oldValue As Object, ByVal newValue As Object)
    ' Checks only the incoming item; oldValue is not examined.
    If (Not TypeOf newValue Is RegEvento) Then _
      Throw New ArgumentException _
       ("Set: El Valor debe ser del Tipo RegEvento", "value")
  End Sub

  ''' <summary>
  ''' CollectionBase calls this before Add, Insert, Remove and indexed Set, but not before IndexOf
  ''' or Contains. It therefore blocks Nothing and foreign types on every path that changes the
  ''' list.
  ''' </summary>
  Protected Overrides Sub OnValidate(ByVal value As Object)
    If (Not TypeOf value Is Entity.RegEvento) Then _
      Throw New ArgumentException _
       ("Validate: El Valor debe ser del Tipo RegEvento", "value")
  End Sub

End Class

#End Region

#Region "Clases de Alarmas"

''' <summary>
''' Typed list of alarms with the same forwarding and type checks as ColeccionDeEventos. Because
''' RegAlarma is MustInherit, every stored item is a subclass such as RegAlarmaMaquina or
''' RegAlarmaInstrumento, and the TypeOf checks accept any subclass.
''' </summary>
<Serializable()> Public Class ColeccionDeAlarmas
  Inherits System.Collections.CollectionBase

  ' Declarar la propieda Item para poder trabajar con la coleccion
  ' como un array.
  Default Public Property Item(ByVal index As Integer) As Entity.RegAlarma
    Get
      ' Returns the base type. Callers must test TypeOf and cast to reach the machine-only or
      ' instrument-only fields.
      Return DirectCast(List(index), Entity.RegAlarma)
    End Get
    Set(ByVal value As Entity.RegAlarma)
      List(index) = value
    End Set
  End Property

  ' Añadir un nuevo elemento a la coleccion
  Public Function Add(ByVal value As Entity.RegAlarma) As Integer
    ' Machine and instrument alarms can be mixed in the same list; the position returned does not
    ' depend on the subclass.
    Return (List.Add(value))
  End Function

  ' Busca el indice del elemento dentro de la coleccion
  Public Function IndexOf(ByVal value As Entity.RegAlarma) As Integer
    Return (List.IndexOf(value))
  End Function

  ' Insertar un elemento en la coleccion
  Public Sub Insert(ByVal index As Integer, ByVal value As Entity.RegAlarma)
    List.Insert(index, value)
  End Sub

  ' Eliminar un elemento de la coleccion
  Public Sub Remove(ByVal value As Entity.RegAlarma)
    ' Matches by reference, so the exact object that was added must be passed, or
    ' ArgumentException is thrown.
    List.Remove(value)
  End Sub

  ' Comprobar si el elemento Existe en la coleccion
  Public Function Contains(ByVal value As Entity.RegAlarma) As Boolean
    Return (List.Contains(value))
  End Function

  ' Metodos personalizados

  '////////////////////////////////////////////////////////////////
  '// Eventos desencadenados por el modo en que se deben guardar /
  '// los elementos con respecto a otros elementos existentes    /
  '////////////////////////////////////////////////////////////////

  Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
    ' Rejects Nothing and any object that does not derive from RegAlarma.
    If (Not TypeOf value Is Entity.RegAlarma) Then _
      Throw New ArgumentException _
       ("Insert: El Valor debe ser del Tipo RegAlarma", "value")
  End Sub

  Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
    If (Not TypeOf value Is Entity.RegAlarma) Then _
      Throw New ArgumentException _
       ("Remove: El Valor debe ser del Tipo RegAlarma", "value")
  End Sub

  Protected Overrides Sub OnSet(ByVal index As Integer, _
             ByVal oldValue As Object, ByVal newValue As Object)
    If (Not TypeOf newValue Is Entity.RegAlarma) Then _
      Throw New ArgumentException _
       ("Set: El Valor debe ser del Tipo RegAlarma", "value")
  End Sub

  ''' <summary>
  ''' The guard that every changing path goes through, so the Item getter's DirectCast never meets a
  ''' foreign object.
  ''' </summary>
  Protected Overrides Sub OnValidate(ByVal value As Object)
    If (Not TypeOf value Is Entity.RegAlarma) Then _
      Throw New ArgumentException _
       ("Validate: El Valor debe ser del Tipo RegAlarma", "value")
  End Sub

End Class


''' <summary>
''' Common acknowledgement data shared by every alarm kind. It cannot be created directly, so an
''' alarm always comes as one of the subclasses below.
''' </summary>
<Serializable()> Public MustInherit Class RegAlarma
  ''' <summary>
  ''' Defaults to False in a new instance; nothing in this class sets it automatically.
  ''' </summary>
  Private m_Reconocida As Boolean
  Private m_Usuario As String
  Private m_Comentario As String
  ''' <summary>
  ''' Plain Date with no time-zone handling. TimeT is the converter shown for seconds-since-1970
  ''' values.
  ''' </summary>
  Private m_Fecha As Date

  Public Property Reconocida() As Boolean
    Get
      Return Me.m_Reconocida
    End Get
    Set(ByVal Value As Boolean)
      Me.m_Reconocida = Value
    End Set
  End Property

  Public Property Usuario() As String
    Get
      Return Me.m_Usuario
    End Get
    Set(ByVal Value As String)
      Me.m_Usuario = Value
    End Set
  End Property

  Public Property Comentario() As String
    Get
      Return Me.m_Comentario
    End Get
    Set(ByVal Value As String)
      Me.m_Comentario = Value
    End Set
  End Property

  Public Property Fecha() As Date
    Get
      Return Me.m_Fecha
    End Get
    Set(ByVal Value As Date)
      Me.m_Fecha = Value
    End Set
  End Property
End Class

''' <summary>
''' Alarm raised on a machine variable. It adds the machine name, variable id and name, alarm kind,
''' state, and the value and unit at the moment of the alarm.
''' </summary>
<Serializable()> Public Class RegAlarmaMaquina
  Inherits RegAlarma

  ''' <summary>
  ''' Alarm kind in one byte. The aliases reuse the six base numbers, so a new instance starts as 0
  ''' and reads as Vibraciones, SinDefinir and AlarmaEnAnalogica at once.
  ''' </summary>
  Public Enum ETipoAlrMaq As Byte
    Vibraciones = 0
    Espectral = 1
    Variable = 2
    Rpm = 3
    Digital = 4
    Parametro = 5
    SinDefinir = Vibraciones
    AlarmaEnAnalogica = Vibraciones
    Espectro = Espectral
    AlarmaEnEspectro = Espectral
    ''' <summary>
    ''' SinSignificado and AlarmaEnPunto are both 2, the same as Variable.
    ''' </summary>
    SinSignificado = Variable
    AlarmaEnPunto = Variable
    AlarmaEnRPM = Rpm
    AlarmaEnDigital = Digital
    AlarmaEnParametro = Parametro
  End Enum
  ''' <summary>
  ''' Alarm state in one byte. The AH_ and AP_ names are aliases with the same numbers as the base
  ''' names; a new instance starts as Normal (0).
  ''' </summary>
  Public Enum EEstadoAlrMaq As Byte
    Normal = 0
    High = 1
    HighHigh = 2
    Low = 3
    LowLow = 4
    InstAlr = 5
    InstTrp = 6
    AH_Normal = Normal
    AH_High = High
    AH_HighHigh = HighHigh
    AH_Low = Low
    AH_LowLow = LowLow
    AP_AlrInst = InstAlr
    AP_AlrTrp = InstTrp
  End Enum

  ''' <summary>
  ''' The machine is kept here as text, unlike RegEvento, which holds a Maquina object.
  ''' </summary>
  Private m_Maquina As String
  Private m_VarId As Integer
  Private m_Tipo As ETipoAlrMaq
  Private m_Variable As String
  Private m_Estado As EEstadoAlrMaq
  ''' <summary>
  ''' Single precision value with its unit text in m_Unidad. The two are stored separately and
  ''' nothing here checks that they belong together.
  ''' </summary>
  Private m_Valor As Single
  Private m_Unidad As String

  Public Property Maquina() As String
    Get
      Return Me.m_Maquina
    End Get
    Set(ByVal Value As String)
      Me.m_Maquina = Value
    End Set
  End Property

  Public Property VarId() As Integer
    Get
      Return Me.m_VarId
    End Get
    Set(ByVal Value As Integer)
      Me.m_VarId = Value
    End Set
  End Property

  Public Property Tipo() As ETipoAlrMaq
    Get
      Return Me.m_Tipo
    End Get
    Set(ByVal Value As ETipoAlrMaq)
      Me.m_Tipo = Value
    End Set
  End Property

  Public Property Variable() As String
    Get
      Return Me.m_Variable
    End Get
    Set(ByVal Value As String)
      Me.m_Variable = Value
    End Set
  End Property

  Public Property Estado() As EEstadoAlrMaq
    Get
      Return Me.m_Estado
    End Get
    Set(ByVal Value As EEstadoAlrMaq)
      Me.m_Estado = Value
    End Set
  End Property

  Public Property Valor() As Single
    Get
      Return Me.m_Valor
    End Get
    Set(ByVal Value As Single)
      Me.m_Valor = Value
    End Set
  End Property

  Public Property Unidad() As String
    Get
      Return Me.m_Unidad
    End Get
    Set(ByVal Value As String)
      Me.m_Unidad = Value
    End Set
  End Property
End Class

''' <summary>
''' Alarm raised on an instrument input. It adds the instrument name, input id, input kind, sensor
''' name and fault state.
''' </summary>
<Serializable()> Public Class RegAlarmaInstrumento
  Inherits RegAlarma

  ''' <summary>
  ''' Input kind in one byte. The Entrada* aliases repeat the values 0 to 3, and Instrumento (4) has
  ''' no alias.
  ''' </summary>
  Public Enum ETipoAlrIst As Byte
    Dinamica = 0
    Analogica = 1
    Digital = 2
    Rpm = 3
    Instrumento = 4
    EntradaDinamica = Dinamica
    EntradaAnalogica = Analogica
    EntradaDigital = Digital
    EntradaRpm = Rpm
  End Enum
  ''' <summary>
  ''' Fault state in one byte. Several aliases share each base value, so names such as Shutdown,
  ''' SensorDesconectado and FallaDeSensor are all 1 and cannot be told apart once stored.
  ''' </summary>
  Public Enum EEstadoAlrIst As Byte
    FueraDeRango = 0
    SensorAbierto = 1
    SensorCorto = 2
    Desconexion = 3
    CheckSum = 4
    TimeOut = 5
    ProblemasDeRed = 6
    AlimentacionBaja = 7
    AlimentacionMuyBaja = 8
    ErrorDeConfiguracion = 9
    ValorFueraDeRango = FueraDeRango
    EstadoVariableFueraDeRango = FueraDeRango
    SensorDesconectado = SensorAbierto
    FallaDeSensor = SensorAbierto
    Shutdown = SensorAbierto
    SensorConIndefinidos = SensorCorto
    ''' <summary>
    ''' Hardware and Warning are both 2, the same value as SensorCorto.
    ''' </summary>
    Hardware = SensorCorto
    Warning = SensorCorto
    EsperandoConexion = Desconexion
    ErrorDeCheckSum = CheckSum
    TiempoDeRefrescoAlr = TimeOut
    ProblemasDeTimeOut = TimeOut
    SensorMalConfigurado = ErrorDeConfiguracion
    ''' <summary>
    ''' Both spellings map to ErrorDeConfiguracion (9), so either one can be used in code that
    ''' compares values.
    ''' </summary>
    SensorMalCofigurado = ErrorDeConfiguracion
  End Enum

  Private m_Instrumento As String
  Private m_EntId As Integer
  Private m_Tipo As ETipoAlrIst
  Private m_Sensor As String
  ''' <summary>
  ''' Starts at 0 (FueraDeRango) in a new instance, because that is the enum's zero member.
  ''' </summary>
  Private m_Estado As EEstadoAlrIst

  Public Property Instrumento() As String
    Get
      Return Me.m_Instrumento
    End Get
    Set(ByVal Value As String)
      Me.m_Instrumento = Value
    End Set
  End Property

  Public Property EntId() As Integer
    Get
      Return Me.m_EntId
    End Get
    Set(ByVal Value As Integer)
      Me.m_EntId = Value
    End Set
  End Property

  Public Property Tipo() As ETipoAlrIst
    Get
      Return Me.m_Tipo
    End Get
    Set(ByVal Value As ETipoAlrIst)
      Me.m_Tipo = Value
    End Set
  End Property

  Public Property Sensor() As String
    Get
      Return Me.m_Sensor
    End Get
    Set(ByVal Value As String)
      Me.m_Sensor = Value
    End Set
  End Property

  Public Property Estado() As EEstadoAlrIst
    Get
      Return Me.m_Estado
    End Get
    Set(ByVal Value As EEstadoAlrIst)
      Me.m_Estado = Value
    End Set
  End Property
End Class

#End Region

#Region "Parametros"

''' <summary>
''' Computed parameter linked to a dynamic variable. It has its own id, name, optional unit, alarm
''' configuration, current value and status.
''' </summary>
<Serializable()> Public Class Parametro

  Private m_Id As Integer
  Private m_Nombre As String
  Private m_Unidad As String
  ''' <summary>
  ''' Reference to the linked variable, Nothing until assigned. The Unidad getter reads it when no
  ''' unit of its own is set.
  ''' </summary>
  Private m_Variable As Entity.MEntradaPunto.MVariableDinamica
  ''' <summary>
  ''' Created with each Parametro and exposed read-only, so callers edit this instance and cannot
  ''' swap it for another.
  ''' </summary>
  Private m_AlrCfg As New Entity.AlrConfig
  Private m_Valor As Single
  Private m_Estado As New Entity.VarStatus

  ''' <summary>
  ''' Returns the parameter's own unit when it is non-empty, or else the linked variable's unit.
  ''' Example: m_Unidad "" with Variable.Unidad "mm/s" gives "mm/s", while m_Unidad "g" gives "g".
  ''' When no unit of its own is set, Variable must be assigned before this getter is read.
  ''' </summary>
  Public Property Unidad() As String
    Get
      If m_Unidad IsNot Nothing AndAlso m_Unidad.Length > 0 Then
        Return m_Unidad
      End If
      Return Variable.Unidad
    End Get
    Set(ByVal Value As String)
      ' Stored as given; assigning Nothing or "" brings back the fallback to the variable's unit.
      Me.m_Unidad = Value
    End Set
  End Property

  Public Property Id() As Integer
    Get
      Return Me.m_Id
    End Get
    Set(ByVal Value As Integer)
      Me.m_Id = Value
    End Set
  End Property

  Public Property Nombre() As String
    Get
      Return Me.m_Nombre
    End Get
    Set(ByVal Value As String)
      Me.m_Nombre = Value
    End Set
  End Property

  Public Property Variable() As Entity.MEntradaPunto.MVariableDinamica
    Get
      Return Me.m_Variable
    End Get
    Set(ByVal Value As Entity.MEntradaPunto.MVariableDinamica)
      Me.m_Variable = Value
    End Set
  End Property

  Public ReadOnly Property AlrCfg() As Entity.AlrConfig
    Get
      Return Me.m_AlrCfg
    End Get
  End Property

  Public Property Valor() As Single
    Get
      Return Me.m_Valor
    End Get
    Set(ByVal Value As Single)
      Me.m_Valor = Value
    End Set
  End Property

  ''' <summary>
  ''' Created with the parameter, like AlrCfg, and shared by reference with anyone who reads it.
  ''' </summary>
  Public ReadOnly Property Estado() As Entity.VarStatus
    Get
      Return Me.m_Estado
    End Get
  End Property
End Class

''' <summary>
''' Typed list of Parametro objects with the same forwarding and type checks as ColeccionDeEventos.
''' Each MEntradaPunto owns one of these.
''' </summary>
<Serializable()> Public Class ColeccionParametros
  Inherits System.Collections.CollectionBase

  ' Declarar la propieda Item para poder trabajar con la coleccion
  ' como un array.
  Default Public Property Item(ByVal index As Integer) As Entity.Parametro
    Get
      Return DirectCast(List(index), Entity.Parametro)
    End Get
    Set(ByVal value As Entity.Parametro)
      List(index) = value
    End Set
  End Property

  ' Añadir un nuevo elemento a la coleccion
  Public Function Add(ByVal value As Entity.Parametro) As Integer
    Return (List.Add(value))
  End Function

  ' Busca el indice del elemento dentro de la coleccion
  Public Function IndexOf(ByVal value As Entity.Parametro) As Integer
    ' Reference comparison, because Parametro does not override Equals.
    Return (List.IndexOf(value))
  End Function

  ' Insertar un elemento en la coleccion
  Public Sub Insert(ByVal index As Integer, ByVal value As Entity.Parametro)
    List.Insert(index, value)
  End Sub

  ' Eliminar un elemento de la coleccion
  Public Sub Remove(ByVal value As Entity.Parametro)
    List.Remove(value)
  End Sub

  ' Comprobar si el elemento Existe en la coleccion
  Public Function Contains(ByVal value As Entity.Parametro) As Boolean
    Return (List.Contains(value))
  End Function

  ' Metodos personalizados

  '////////////////////////////////////////////////////////////////
  '// Eventos desencadenados por el modo en que se deben guardar /
  '// los elementos con respecto a otros elementos existentes    /
  '////////////////////////////////////////////////////////////////

  Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
    ' Rejects Nothing and non-Parametro objects before anything is inserted.
    If (Not TypeOf value Is Entity.Parametro) Then _
      Throw New ArgumentException _
       ("Insert: El Valor debe ser del Tipo Parametro", "value")
  End Sub

  Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
    If (Not TypeOf value Is Entity.Parametro) Then _
      Throw New ArgumentException _
       ("Remove: El Valor debe ser del Tipo Parametro", "value")
  End Sub

  Protected Overrides Sub OnSet(ByVal index As Integer, _
             ByVal oldValue As Object, ByVal newValue As Object)
    If (Not TypeOf newValue Is Entity.Parametro) Then _
      Throw New ArgumentException _
       ("Set: El Valor debe ser del Tipo Parametro", "value")
  End Sub

  Protected Overrides Sub OnValidate(ByVal value As Object)
    If (Not TypeOf value Is Entity.Parametro) Then _
      Throw New ArgumentException _
       ("Validate: El Valor debe ser del Tipo Parametro", "value")
  End Sub

End Class


#End Region

''' <summary>
''' Declares no members. It serves as the common base type of the analog, digital, RPM and point
''' input classes.
''' </summary>
<Serializable()> Public MustInherit Class MEntrada



End Class

#Region "Clases de Entradas Analogicas"

''' <summary>
''' Analog input with an id, name, unit, drawing position, instrument and input numbers, alarm
''' configuration, current value and status.
''' </summary>
<Serializable()> Public Class MEntradaAnalogica
  Inherits MEntrada

  Private m_Id As Integer
  Private m_Nombre As String
  Private m_Unidad As String
  Private m_PosicionX As Single
  Private m_PosicionY As Single
  ''' <summary>
  ''' Instrument and input are kept as plain integers; no lookup of the matching objects happens
  ''' here.
  ''' </summary>
  Private m_Instrumento As Integer
  Private m_Entrada As Integer
  ''' <summary>
  ''' A fresh AlrConfig and VarStatus are created per input and exposed only through read-only
  ''' properties.
  ''' </summary>
  Private m_AlrCfg As New Entity.AlrConfig
  Private m_Valor As Single
  Private m_Estado As New Entity.VarStatus

  Public Property Id() As Integer
    Get
      Return Me.m_Id
    End Get
    Set(ByVal Value As Integer)
      Me.m_Id = Value
    End Set
  End Property

  Public Property Nombre() As String
    Get
      Return Me.m_Nombre
    End Get
    Set(ByVal Value As String)
      Me.m_Nombre = Value
    End Set
  End Property

  Public Property Unidad() As String
    Get
      Return Me.m_Unidad
    End Get
    Set(ByVal Value As String)
      Me.m_Unidad = Value
    End Set
  End Property

  Public Property PosicionX() As Single
    Get
      Return Me.m_PosicionX
    End Get
    Set(ByVal Value As Single)
      Me.m_PosicionX = Value
    End Set
  End Property

  Public Property PosicionY() As Single
    Get
      Return Me.m_PosicionY
    End Get
    Set(ByVal Value As Single)
      Me.m_PosicionY = Value
    End Set
  End Property

  Public Property Instrumento() As Integer
    Get
      Return Me.m_Instrumento
    End Get
    Set(ByVal Value As Integer)
      Me.m_Instrumento = Value
    End Set
  End Property

  Public Property Entrada() As Integer
    Get
      Return Me.m_Entrada
    End Get
    Set(ByVal Value As Integer)
      Me.m_Entrada = Value
    End Set
  End Property

  Public ReadOnly Property AlrCfg() As Entity.AlrConfig
    Get
      Return Me.m_AlrCfg
    End Get
  End Property

  Public Property Valor() As Single
    Get
      Return Me.m_Valor
    End Get
    Set(ByVal Value As Single)
      Me.m_Valor = Value
    End Set
  End Property

  Public ReadOnly Property Estado() As Entity.VarStatus
    Get
      Return Me.m_Estado
    End Get
  End Property
End Class

''' <summary>
''' Typed list of MEntradaAnalogica objects with the same forwarding and type checks as
''' ColeccionDeEventos.
''' </summary>
<Serializable()> Public Class ColeccionMEntradasAnalogicas
  Inherits System.Collections.CollectionBase

  ' Declarar la propieda Item para poder trabajar con la coleccion
  ' como un array.
  Default Public Property Item(ByVal index As Integer) As Entity.MEntradaAnalogica
    Get
      Return DirectCast(List(index), Entity.MEntradaAnalogica)
    End Get
    Set(ByVal value As Entity.MEntradaAnalogica)
      List(index) = value
    End Set
  End Property

  ' Añadir un nuevo elemento a la coleccion
  Public Function Add(ByVal value As Entity.MEntradaAnalogica) As Integer
    Return (List.Add(value))
  End Function

  ' Busca el indice del elemento dentro de la coleccion
  Public Function IndexOf(ByVal value As Entity.MEntradaAnalogica) As Integer
    Return (List.IndexOf(value))
  End Function

  ' Insertar un elemento en la coleccion
  Public Sub Insert(ByVal index As Integer, ByVal value As Entity.MEntradaAnalogica)
    List.Insert(index, value)
  End Sub

  ' Eliminar un elemento de la coleccion
  Public Sub Remove(ByVal value As Entity.MEntradaAnalogica)
    List.Remove(value)
  End Sub

  ' Comprobar si el elemento Existe en la coleccion
  Public Function Contains(ByVal value As Entity.MEntradaAnalogica) As Boolean
    Return (List.Contains(value))
  End Function

  ' Metodos personalizados

  '////////////////////////////////////////////////////////////////
  '// Eventos desencadenados por el modo en que se deben guardar /
  '// los elementos con respecto a otros elementos existentes    /
  '////////////////////////////////////////////////////////////////

  Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
    ' Rejects other MEntrada subclasses as well, even though they share a base class.
    If (Not TypeOf value Is Entity.MEntradaAnalogica) Then _
      Throw New ArgumentException _
       ("Insert: El Valor debe ser del Tipo MEntradaAnalogica", "value")
  End Sub

  Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
    If (Not TypeOf value Is Entity.MEntradaAnalogica) Then _
      Throw New ArgumentException _
       ("Remove: El Valor debe ser del Tipo MEntradaAnalogica", "value")
  End Sub

  Protected Overrides Sub OnSet(ByVal index As Integer, _
             ByVal oldValue As Object, ByVal newValue As Object)
    If (Not TypeOf newValue Is Entity.MEntradaAnalogica) Then _
      Throw New ArgumentException _
       ("Set: El Valor debe ser del Tipo MEntradaAnalogica", "value")
  End Sub

  Protected Overrides Sub OnValidate(ByVal value As Object)
    If (Not TypeOf value Is Entity.MEntradaAnalogica) Then _
      Throw New ArgumentException _
       ("Validate: El Valor debe ser del Tipo MEntradaAnalogica", "value")
  End Sub

End Class

#End Region

#Region "Clases de Entradas Digitales"

''' <summary>
''' Digital input. Unlike the analog and RPM inputs, it has no AlrConfig and keeps a Boolean value,
''' plus two texts stored for its true and false states.
''' </summary>
<Serializable()> Public Class MEntradaDigital
  Inherits MEntrada

  Private m_Id As Integer
  Private m_Nombre As String
  ''' <summary>
  ''' Label stored for the True state; the class never chooses between this and TextoFalso itself.
  ''' </summary>
  Private m_TextoVerdadero As String
  Private m_TextoFalso As String
  Private m_PosicionX As Single
  Private m_PosicionY As Single
  Private m_Instrumento As Integer
  Private m_Entrada As Integer
  ''' <summary>
  ''' False in a new instance.
  ''' </summary>
  Private m_Valor As Boolean
  Private m_Estado As New Entity.VarStatus

  Public Property Id() As Integer
    Get
      Return Me.m_Id
    End Get
    Set(ByVal Value As Integer)
      Me.m_Id = Value
    End Set
  End Property

  Public Property Nombre() As String
    Get
      Return Me.m_Nombre
    End Get
    Set(ByVal Value As String)
      Me.m_Nombre = Value
    End Set
  End Property

  Public Property TextoVerdadero() As String
    Get
      Return Me.m_TextoVerdadero
    End Get
    Set(ByVal Value As String)
      Me.m_TextoVerdadero = Value
    End Set
  End Property

  Public Property TextoFalso() As String
    Get
      Return Me.m_TextoFalso
    End Get
    Set(ByVal Value As String)
      Me.m_TextoFalso = Value
    End Set
  End Property

  Public Property PosicionX() As Single
    Get
      Return Me.m_PosicionX
    End Get
    Set(ByVal Value As Single)
      Me.m_PosicionX = Value
    End Set
  End Property

  Public Property PosicionY() As Single
    Get
      Return Me.m_PosicionY
    End Get
    Set(ByVal Value As Single)
      Me.m_PosicionY = Value
    End Set
  End Property

  Public Property Instrumento() As Integer
    Get
      Return Me.m_Instrumento
    End Get
    Set(ByVal Value As Integer)
      Me.m_Instrumento = Value
    End Set
  End Property

  Public Property Entrada() As Integer
    Get
      Return Me.m_Entrada
    End Get
    Set(ByVal Value As Integer)
      Me.m_Entrada = Value
    End Set
  End Property

  Public Property Valor() As Boolean
    Get
      Return Me.m_Valor
    End Get
    Set(ByVal Value As Boolean)
      Me.m_Valor = Value
    End Set
  End Property

  Public ReadOnly Property Estado() As Entity.VarStatus
    Get
      Return Me.m_Estado
    End Get
  End Property
End Class

''' <summary>
''' Typed list of MEntradaDigital objects with the same forwarding and type checks as
''' ColeccionDeEventos.
''' </summary>
<Serializable()> Public Class ColeccionMEntradasDigitales
  Inherits System.Collections.CollectionBase

  ' Declarar la propieda Item para poder trabajar con la coleccion
  ' como un array.
  Default Public Property Item(ByVal index As Integer) As Entity.MEntradaDigital
    Get
      Return DirectCast(List(index), Entity.MEntradaDigital)
    End Get
    Set(ByVal value As Entity.MEntradaDigital)
      List(index) = value
    End Set
  End Property

  ' Añadir un nuevo elemento a la coleccion
  Public Function Add(ByVal value As Entity.MEntradaDigital) As Integer
    Return (List.Add(value))
  End Function

  ' Busca el indice del elemento dentro de la coleccion
  Public Function IndexOf(ByVal value As Entity.MEntradaDigital) As Integer
    Return (List.IndexOf(value))
  End Function

  ' Insertar un elemento en la coleccion
  Public Sub Insert(ByVal index As Integer, ByVal value As Entity.MEntradaDigital)
    List.Insert(index, value)
  End Sub

  ' Eliminar un elemento de la coleccion
  Public Sub Remove(ByVal value As Entity.MEntradaDigital)
    List.Remove(value)
  End Sub

  ' Comprobar si el elemento Existe en la coleccion
  Public Function Contains(ByVal value As Entity.MEntradaDigital) As Boolean
    Return (List.Contains(value))
  End Function

  ' Metodos personalizados

  '////////////////////////////////////////////////////////////////
  '// Eventos desencadenados por el modo en que se deben guardar /
  '// los elementos con respecto a otros elementos existentes    /
  '////////////////////////////////////////////////////////////////

  Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
    ' Nothing and other input types are refused here and again in OnValidate.
    If (Not TypeOf value Is Entity.MEntradaDigital) Then _
      Throw New ArgumentException _
       ("Insert: El Valor debe ser del Tipo MEntradaDigital", "value")
  End Sub

  Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
    If (Not TypeOf value Is Entity.MEntradaDigital) Then _
      Throw New ArgumentException _
       ("Remove: El Valor debe ser del Tipo MEntradaDigital", "value")
  End Sub

  Protected Overrides Sub OnSet(ByVal index As Integer, _
             ByVal oldValue As Object, ByVal newValue As Object)
    If (Not TypeOf newValue Is Entity.MEntradaDigital) Then _
      Throw New ArgumentException _
       ("Set: El Valor debe ser del Tipo MEntradaDigital", "value")
  End Sub

  Protected Overrides Sub OnValidate(ByVal value As Object)
    If (Not TypeOf value Is Entity.MEntradaDigital) Then _
      Throw New ArgumentException _
       ("Validate: El Valor debe ser del Tipo MEntradaDigital", "value")
  End Sub

End Class

#End Region

#Region "Clases de Entradas RPM"

''' <summary>
''' RPM input with an id, name, position, instrument and input numbers, alarm configuration, speed
''' value and status. A MEntradaPunto can refer to one through EntradaDeRPM.
''' </summary>
<Serializable()> Public Class MEntradaRpm
  Inherits MEntrada

  Private m_Id As Integer
  Private m_Nombre As String
  Private m_PosicionX As Single
  Private m_PosicionY As Single
  Private m_Instrumento As Integer
  Private m_Entrada As Integer
  Private m_AlrCfg As New Entity.AlrConfig
  ''' <summary>
  ''' Single value with no unit field, unlike MEntradaAnalogica.
  ''' </summary>
  Private m_Valor As Single
  Private m_Estado As New Entity.VarStatus

  Public Property Id() As Integer
    Get
      Return Me.m_Id
    End Get
    Set(ByVal Value As Integer)
      Me.m_Id = Value
    End Set
  End Property

  Public Property Nombre() As String
    Get
      Return Me.m_Nombre
    End Get
    Set(ByVal Value As String)
      Me.m_Nombre = Value
    End Set
  End Property

  Public Property PosicionX() As Single
    Get
      Return Me.m_PosicionX
    End Get
    Set(ByVal Value As Single)
      Me.m_PosicionX = Value
    End Set
  End Property

  Public Property PosicionY() As Single
    Get
      Return Me.m_PosicionY
    End Get
    Set(ByVal Value As Single)
      Me.m_PosicionY = Value
    End Set
  End Property

  Public Property Instrumento() As Integer
    Get
      Return Me.m_Instrumento
    End Get
    Set(ByVal Value As Integer)
      Me.m_Instrumento = Value
    End Set
  End Property

  Public Property Entrada() As Integer
    Get
      Return Me.m_Entrada
    End Get
    Set(ByVal Value As Integer)
      Me.m_Entrada = Value
    End Set
  End Property

  Public ReadOnly Property AlrCfg() As Entity.AlrConfig
    Get
      Return Me.m_AlrCfg
    End Get
  End Property

  Public Property Valor() As Single
    Get
      Return Me.m_Valor
    End Get
    Set(ByVal Value As Single)
      Me.m_Valor = Value
    End Set
  End Property

  Public ReadOnly Property Estado() As Entity.VarStatus
    Get
      Return Me.m_Estado
    End Get
  End Property
End Class

''' <summary>
''' Typed list of RPM inputs. It spells the element type MEntradaRPM, which VB resolves to
''' MEntradaRpm because names are not case-sensitive.
''' </summary>
<Serializable()> Public Class ColeccionMEntradasRpms
  Inherits System.Collections.CollectionBase

  ' Declarar la propieda Item para poder trabajar con la coleccion
  ' como un array.
  Default Public Property Item(ByVal index As Integer) As Entity.MEntradaRPM
    Get
      ' Safe cast for stored items, since OnValidate admits only MEntradaRpm objects.
      Return DirectCast(List(index), Entity.MEntradaRPM)
    End Get
    Set(ByVal value As Entity.MEntradaRPM)
      List(index) = value
    End Set
  End Property

  ' Añadir un nuevo elemento a la coleccion
  Public Function Add(ByVal value As Entity.MEntradaRPM) As Integer
    Return (List.Add(value))
  End Function

  ' Busca el indice del elemento dentro de la coleccion
  Public Function IndexOf(ByVal value As Entity.MEntradaRPM) As Integer
    Return (List.IndexOf(value))
  End Function

  ' Insertar un elemento en la coleccion
  Public Sub Insert(ByVal index As Integer, ByVal value As Entity.MEntradaRPM)
    List.Insert(index, value)
  End Sub

  ' Eliminar un elemento de la coleccion
  Public Sub Remove(ByVal value As Entity.MEntradaRPM)
    List.Remove(value)
  End Sub

  ' Comprobar si el elemento Existe en la coleccion
  Public Function Contains(ByVal value As Entity.MEntradaRPM) As Boolean
    Return (List.Contains(value))
  End Function

  ' Metodos personalizados

  '////////////////////////////////////////////////////////////////
  '// Eventos desencadenados por el modo en que se deben guardar /
  '// los elementos con respecto a otros elementos existentes    /
  '////////////////////////////////////////////////////////////////

  Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
    ' The error text uses the class's own spelling, while the TypeOf test resolves to the same
    ' type regardless of case.
    If (Not TypeOf value Is Entity.MEntradaRPM) Then _
      Throw New ArgumentException _
       ("Insert: El Valor debe ser del Tipo MEntradaRpm", "value")
  End Sub

  Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
    If (Not TypeOf value Is Entity.MEntradaRPM) Then _
      Throw New ArgumentException _
       ("Remove: El Valor debe ser del Tipo MEntradaRpm", "value")
  End Sub

  Protected Overrides Sub OnSet(ByVal index As Integer, _
             ByVal oldValue As Object, ByVal newValue As Object)
    If (Not TypeOf newValue Is Entity.MEntradaRPM) Then _
      Throw New ArgumentException _
       ("Set: El Valor debe ser del Tipo MEntradaRpm", "value")
  End Sub

  Protected Overrides Sub OnValidate(ByVal value As Object)
    If (Not TypeOf value Is Entity.MEntradaRPM) Then _
      Throw New ArgumentException _
       ("Validate: El Valor debe ser del Tipo MEntradaRpm", "value")
  End Sub

End Class

#End Region

#Region "Clases de Puntos"

''' <summary>How a point's dynamic variable is processed (MVariableDinamica.Procesamiento).</summary>
Public Enum EProcesamiento As Short
  ''' <summary>
  ''' Stored as a Short in MVariableDinamica.Procesamiento, not as this enum, so any Short value is
  ''' accepted there.
  ''' </summary>
  Normal = 0
  VariableFase = 1
End Enum

''' <summary>
''' Measurement point: a numbered position with an orientation, a linked RPM input, speed and two
''' scaling factors, and collections of dynamic variables, analyses, parameters and named
''' frequencies. Its system name is built from number plus orientation letter.
''' </summary>
<Serializable()> Public Class MEntradaPunto
  Inherits MEntrada

  ''' <summary>
  ''' Each orientation is the ASCII code of its letter (Asc("V") = 86, Asc("H") = 72, Asc("A") =
  ''' 65), so a byte read from a character code maps straight onto a member. The default 0 matches
  ''' none of them.
  ''' </summary>
  Public Enum Orientacion As Byte
    Vertical = Asc("V")
    Horizontal = Asc("H")
    Axial = Asc("A")
  End Enum

  ''' <summary>
  ''' Named frequency attached to a point. FrecEnOrdenes is a flag stored next to Frecuencia, and no
  ''' conversion based on it happens here.
  ''' </summary>
  <Serializable()> Public Class PFrecCt
    Private m_Nombre As String
    Private m_Frecuencia As Single
    Private m_FrecEnOrdenes As Boolean

    Public Property Nombre() As String
      Get
        Return Me.m_Nombre
      End Get
      Set(ByVal Value As String)
        Me.m_Nombre = Value
      End Set
    End Property

    Public Property Frecuencia() As Single
      Get
        Return Me.m_Frecuencia
      End Get
      Set(ByVal Value As Single)
        Me.m_Frecuencia = Value
      End Set
    End Property

    Public Property FrecEnOrdenes() As Boolean
      Get
        Return Me.m_FrecEnOrdenes
      End Get
      Set(ByVal Value As Boolean)
        Me.m_FrecEnOrdenes = Value
      End Set
    End Property
  End Class

#Region "Clases de Variables Dinamicas"

  ''' <summary>
  ''' Dynamic variable measured at a point. It has an id, name, unit, processing mode, its own
  ''' analysis collection, alarm configuration, value and status.
  ''' </summary>
  <Serializable()> Public Class MVariableDinamica
    ''' <summary>
    ''' The values of Procesamiento as the history chart names them: Invertida is a phase variable,
    ''' whose values wrap at 360.
    ''' </summary>
    Public Enum Tipo As Short
      Normal = EProcesamiento.Normal
      Invertida = EProcesamiento.VariableFase
    End Enum
    Private m_Id As Integer
    Private m_Nombre As String
    Private m_Unidad As String
    ''' <summary>
    ''' Typed Short and not an enum, so nothing stops values outside the defined 0 and 1.
    ''' </summary>
    Private m_Procesamiento As Short
    ''' <summary>
    ''' Each variable gets its own analysis collection, separate from the point-level m_Analisis.
    ''' </summary>
    Private m_Analisis As New ColeccionMAnalisis
    Private m_AlrCfg As New Entity.AlrConfig
    Private m_Valor As Single
    Private m_Estado As New Entity.VarStatus

    Public Property Id() As Integer
      Get
        Return Me.m_Id
      End Get
      Set(ByVal Value As Integer)
        Me.m_Id = Value
      End Set
    End Property

    Public Property Nombre() As String
      Get
        Return Me.m_Nombre
      End Get
      Set(ByVal Value As String)
        Me.m_Nombre = Value
      End Set
    End Property

    Public Property Unidad() As String
      Get
        Return Me.m_Unidad
      End Get
      Set(ByVal Value As String)
        Me.m_Unidad = Value
      End Set
    End Property

    Public Property Procesamiento() As Short
      Get
        Return Me.m_Procesamiento
      End Get
      Set(ByVal Value As Short)
        Me.m_Procesamiento = Value
      End Set
    End Property

    Public ReadOnly Property Analisis() As ColeccionMAnalisis
      Get
        Return Me.m_Analisis
      End Get
    End Property

    Public ReadOnly Property AlrCfg() As Entity.AlrConfig
      Get
        Return Me.m_AlrCfg
      End Get
    End Property

    Public Property Valor() As Single
      Get
        Return Me.m_Valor
      End Get
      Set(ByVal Value As Single)
        Me.m_Valor = Value
      End Set
    End Property

    Public ReadOnly Property Estado() As Entity.VarStatus
      Get
        Return Me.m_Estado
      End Get
    End Property
  End Class

#End Region

#Region "Clases de Colecciones"

  ''' <summary>
  ''' Typed list of PFrecCt items, nested in MEntradaPunto and used as the type of its FrecCt
  ''' property. It keeps the same type checks as ColeccionDeEventos.
  ''' </summary>
  <Serializable()> Public Class ColeccionPFrecCt
    Inherits System.Collections.CollectionBase

    ' Declarar la propieda Item para poder trabajar con la coleccion
    ' como un array.
    Default Public Property Item(ByVal index As Integer) As MEntradaPunto.PFrecCt
      Get
        ' Safe cast for stored items, because the overrides below admit only PFrecCt objects.
        Return DirectCast(List(index), MEntradaPunto.PFrecCt)
      End Get
      Set(ByVal value As MEntradaPunto.PFrecCt)
        List(index) = value
      End Set
    End Property

    ' Añadir un nuevo elemento a la coleccion
    Public Function Add(ByVal value As MEntradaPunto.PFrecCt) As Integer
      Return (List.Add(value))
    End Function

    ' Busca el indice del elemento dentro de la coleccion
    Public Function IndexOf(ByVal value As MEntradaPunto.PFrecCt) As Integer
      Return (List.IndexOf(value))
    End Function

    ' Insertar un nuevo elemento en la coleccion
    Public Sub Insert(ByVal index As Integer, ByVal value As MEntradaPunto.PFrecCt)
      List.Insert(index, value)
    End Sub

    ' Eliminar un elemento de la coleccion
    Public Sub Remove(ByVal value As MEntradaPunto.PFrecCt)
      List.Remove(value)
    End Sub

    ' Comprobar si el elemento Existe en la coleccion
    Public Function Contains(ByVal value As MEntradaPunto.PFrecCt) As Boolean
      Return (List.Contains(value))
    End Function

    ' Metodos personalizados

    '////////////////////////////////////////////////////////////////
    '// Eventos desencadenados por el modo en que se deben guardar /
    '// los elementos con respecto a otros elementos existentes    /
    '////////////////////////////////////////////////////////////////

    Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
      ' Rejects Nothing and any other type before insertion.
      If (Not TypeOf value Is MEntradaPunto.PFrecCt) Then _
        Throw New ArgumentException _
         ("Insert: El Valor debe ser del Tipo PFrecCt", "value")
    End Sub

    Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
      If (Not TypeOf value Is MEntradaPunto.PFrecCt) Then _
        Throw New ArgumentException _
         ("Remove: El Valor debe ser del Tipo PFrecCt", "value")
    End Sub

    Protected Overrides Sub OnSet(ByVal index As Integer, _
               ByVal oldValue As Object, ByVal newValue As Object)
      If (Not TypeOf newValue Is MEntradaPunto.PFrecCt) Then _
        Throw New ArgumentException _
         ("Set: El Valor debe ser del Tipo PFrecCt", "value")
    End Sub

    Protected Overrides Sub OnValidate(ByVal value As Object)
      If (Not TypeOf value Is MEntradaPunto.PFrecCt) Then _
        Throw New ArgumentException _
         ("Validate: El Valor debe ser del Tipo PFrecCt", "value")
    End Sub

  End Class

  ''' <summary>
  ''' Typed list of MVariableDinamica items, nested in MEntradaPunto and used for its Variables
  ''' property.
  ''' </summary>
  <Serializable()> Public Class ColeccionMVariablesDinamicas
    Inherits System.Collections.CollectionBase

    ' Declarar la propieda Item para poder trabajar con la coleccion
    ' como un array.
    Default Public Property Item(ByVal index As Integer) As MEntradaPunto.MVariableDinamica
      Get
        ' Safe cast for stored items, because the overrides below admit only MVariableDinamica
        ' objects.
        Return DirectCast(List(index), MEntradaPunto.MVariableDinamica)
      End Get
      Set(ByVal value As MEntradaPunto.MVariableDinamica)
        List(index) = value
      End Set
    End Property

    ' Añadir un nuevo elemento a la coleccion
    Public Function Add(ByVal value As MEntradaPunto.MVariableDinamica) As Integer
      Return (List.Add(value))
    End Function

    ' Busca el indice del elemento dentro de la coleccion
    Public Function IndexOf(ByVal value As MEntradaPunto.MVariableDinamica) As Integer
      Return (List.IndexOf(value))
    End Function

    ' Insertar un nuevo elemento en la coleccion
    Public Sub Insert(ByVal index As Integer, ByVal value As MEntradaPunto.MVariableDinamica)
      List.Insert(index, value)
    End Sub

    ' Eliminar un elemento de la coleccion
    Public Sub Remove(ByVal value As MEntradaPunto.MVariableDinamica)
      List.Remove(value)
    End Sub

    ' Comprobar si el elemento Existe en la coleccion
    Public Function Contains(ByVal value As MEntradaPunto.MVariableDinamica) As Boolean
      Return (List.Contains(value))
    End Function

    ' Metodos personalizados

    '////////////////////////////////////////////////////////////////
    '// Eventos desencadenados por el modo en que se deben guardar /
    '// los elementos con respecto a otros elementos existentes    /
    '////////////////////////////////////////////////////////////////

    Protected Overrides Sub OnInsert(ByVal index As Integer, ByVal value As Object)
      ' Rejects Nothing and any other type, including Parametro, which also refers to variables.
      If (Not TypeOf value Is MEntradaPunto.MVariableDinamica) Then _
        Throw New ArgumentException _
         ("Insert: El Valor debe ser del Tipo MVariableDinamica", "value")
    End Sub

    Protected Overrides Sub OnRemove(ByVal index As Integer, ByVal value As Object)
      If (Not TypeOf value Is MEntradaPunto.MVariableDinamica) Then _
        Throw New ArgumentException _
         ("Remove: El Valor debe ser del Tipo MVariableDinamica", "value")
    End Sub

    Protected Overrides Sub OnSet(ByVal index As Integer, _
               ByVal oldValue As Object, ByVal newValue As Object)
      If (Not TypeOf newValue Is MEntradaPunto.MVariableDinamica) Then _
        Throw New ArgumentException _
         ("Set: El Valor debe ser del Tipo MVariableDinamica", "value")
    End Sub

    Protected Overrides Sub OnValidate(ByVal value As Object)
      If (Not TypeOf value Is MEntradaPunto.MVariableDinamica) Then _
        Throw New ArgumentException _
         ("Validate: El Valor debe ser del Tipo MVariableDinamica", "value")
    End Sub

  End Class

#End Region

  ''' <summary>
  ''' Starts at 0, which is none of the Orientacion members, until Direccion is set.
  ''' </summary>
  Private _
    m_Direccion As Orientacion
  Private _
    m_Numero As Integer
  Private _
    m_Nombre As String
  Private _
    m_PosicionX As Single
  Private _
    m_PosicionY As Single
  Private _
    m_Instrumento As Integer
  Private _
    m_Entrada As Integer
  ''' <summary>
  ''' Reference to an RPM input held outside this point, Nothing until assigned; the point does not
  ''' own or copy it.
  ''' </summary>
  Private _
    m_EntradaRPM As MEntradaRpm
  Private _
    m_Rpm As Single
  ''' <summary>
  ''' Numerator and denominator are stored as given. Nothing in this class divides by them or
  ''' combines them with m_Rpm.
  ''' </summary>
  Private _
    m_FactorRPMNum As Single
  Private _
    m_FactorRPMDen As Single
  ''' <summary>
  ''' The four collections are created with each point and exposed read-only, so they are never
  ''' Nothing and are filled in place.
  ''' </summary>
  Private _
    m_Variables As New ColeccionMVariablesDinamicas
  Private _
    m_Analisis As New ColeccionMAnalisis
  Private _
    m_Parametros As New ColeccionParametros
  Private _
    m_FrecCt As New ColeccionPFrecCt

  Public Property Direccion() As Orientacion
    Get
      Return Me.m_Direccion
    End Get
    Set(ByVal Value As Orientacion)
      Me.m_Direccion = Value
    End Set
  End Property

  Public Property Numero() As Integer
    Get
      Return Me.m_Numero
    End Get
    Set(ByVal Value As Integer)
      Me.m_Numero = Value
    End Set
  End Property

  Public Property PosicionX() As Single
    Get
      Return Me.m_PosicionX
    End Get
    Set(ByVal Value As Single)
      Me.m_PosicionX = Value
    End Set
  End Property

  Public Property PosicionY() As Single
    Get
      Return Me.m_PosicionY
    End Get
    Set(ByVal Value As Single)
      Me.m_PosicionY = Value
    End Set
  End Property

  Public Property Instrumento() As Integer
    Get
      Return Me.m_Instrumento
    End Get
    Set(ByVal Value As Integer)
      Me.m_Instrumento = Value
    End Set
  End Property

  Public Property Entrada() As Integer
    Get
      Return Me.m_Entrada
    End Get
    Set(ByVal Value As Integer)
      Me.m_Entrada = Value
    End Set
  End Property

  Public Property EntradaDeRPM() As Entity.MEntradaRPM
    Get
      Return Me.m_EntradaRPM
    End Get
    Set(ByVal Value As Entity.MEntradaRPM)
      Me.m_EntradaRPM = Value
    End Set
  End Property

  Public Property Rpm() As Single
    Get
      Return Me.m_Rpm
    End Get
    Set(ByVal Value As Single)
      Me.m_Rpm = Value
    End Set
  End Property

  Public Property FactorRPMNum() As Single
    Get
      Return Me.m_FactorRPMNum
    End Get
    Set(ByVal Value As Single)
      Me.m_FactorRPMNum = Value
    End Set
  End Property

  Public Property FactorRPMDen() As Single
    Get
      Return Me.m_FactorRPMDen
    End Get
    Set(ByVal Value As Single)
      Me.m_FactorRPMDen = Value
    End Set
  End Property

  Public ReadOnly Property Variables() As ColeccionMVariablesDinamicas
    Get
      Return Me.m_Variables
    End Get
  End Property

  Public ReadOnly Property Analisis() As Entity.ColeccionMAnalisis
    Get
      Return Me.m_Analisis
    End Get
  End Property

  Public ReadOnly Property Parametros() As Entity.ColeccionParametros
    Get
      Return Me.m_Parametros
    End Get
  End Property

  Public ReadOnly Property FrecCt() As ColeccionPFrecCt
    Get
      Return Me.m_FrecCt
    End Get
  End Property

  Public Property Nombre() As String
    Get
      ' Returns the raw field, which may be Nothing or "". NombreUsr is the property that applies
      ' the fallback.
      Return m_Nombre
    End Get
    Set(ByVal Value As String)
      Me.m_Nombre = Value
    End Set
  End Property

  ''' <summary>
  ''' Always built from number and orientation and never uses Nombre. Example: Numero 3 with
  ''' Horizontal gives "3H".
  ''' </summary>
  Public ReadOnly Property _
    NombreSys() As String
    Get
      Return GetNombre(m_Numero, m_Direccion)

    End Get
  End Property

  ''' <summary>
  ''' Returns the user-set name when it has text, or else the system name. Example: Nombre Nothing
  ''' or "" with Numero 3 Axial gives "3A", while Nombre "Bomba" gives "Bomba".
  ''' </summary>
  Public ReadOnly Property _
    NombreUsr() As String
    Get
      If m_Nombre Is Nothing OrElse m_Nombre.Length = 0 Then
        Return GetNombre(m_Numero, m_Direccion)
      Else
        Return m_Nombre
      End If

    End Get
  End Property

  ''' <summary>
  ''' Shared, so it can build a name without a point object. CStr keeps the sign, so -2 with Axial
  ''' gives "-2A".
  ''' </summary>
  Public Overloads Shared Function GetNombre(ByVal Numero As Integer, ByVal Direccion As Orientacion) As String
    Return CStr(Numero) & DireccionToChar(Direccion)
  End Function

  ''' <summary>
  ''' Maps each member to its letter. Any other byte, such as the default 0, matches no Case and the
  ''' function returns Nothing, so GetNombre then yields just the number, for example "5".
  ''' </summary>
  Public Overloads Shared Function DireccionToChar(ByVal Direccion As Orientacion) As String
    Select Case Direccion
      Case Orientacion.Axial
        Return "A"
      Case Orientacion.Horizontal
        Return "H"
      Case Orientacion.Vertical
        Return "V"
    End Select
  End Function

End Class

#End Region

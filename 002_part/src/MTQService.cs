/*
 * MTQService: the client's link to the monitoring server.
 *
 * WIRE FORMAT (TCP; every number little-endian)
 * ------------------------------------------------------------------------------------------
 * Every message, either way, is a 14-byte header and then `length` bytes of payload:
 *     uint32 code | int16 nComando | int32 length | int32 nIdx
 * A payload is at most 262,240 bytes. The client puts the caller's Id in nIdx and, where a
 * request is about one machine, the machine's Indice in nComando (0 otherwise). A reply is
 * sent with the code of its request and carries back the request's nComando and nIdx.
 * Types:  u8, i16, i32, f32 (IEEE single);  bool = u8 0/1;
 *         str  = u16 byte count + that many bytes of UTF-8 (no terminator; "" has count 0);
 *         time = i32 time_t (seconds since 1970-01-01 UTC; TimeT in the entity library);
 *         cfg  = alarm limits, 25 bytes: u8 enables (1 HighHigh, 2 High, 4 Low, 8 LowLow,
 *                16 AlarmaDeFase), f32 HighHigh, High, Low, LowLow, RangoMax, RangoMin.
 * Enums travel as their numeric value (u8 unless said otherwise).
 *
 * code        request payload (client -> server)          reply payload (server -> client)
 * 720711150 LOGIN     str Usuario, str Password              u8 LIResultado, i32 UserPermisos
 *                     (first message; the reply is read before anything else; OK = 0)
 * 720711151 LOGOUT    (none)                                 (none: the server closes)
 * 720711153 Load      (none)                                 one reply per group, see PLANT
 * 720711154 GetVariableList  nComando = MIndex, nIdx = 0:    u8 Tipo, i16 VarIndex, i16 VarSubIndex,
 *                     u8 VarTipo, i16 VarIndex, i16 VarSubIndex,  time Desde, time Hasta, i32 n,
 *                     time Desde, time Hasta, i32 MaxRegistros    n x (time Fecha, f32 Valor)
 * 720711156 GetAlarmas  u8 AlrTipo, str Maquina ("" = all),  header of 65 bytes: i32 n, u8 AlrTipo,
 *                     u8 AlrRec, time Desde, time Hasta,     u8 AlrRec, time Desde, time Hasta,
 *                     i32 CantRegistros                      i32 CantRegistros, 47 zero bytes;
 *                                                            then n x ALARM
 * 720711157 AckAlarmaMaquina  str Usr, str Psw, time Fecha,  bool Resultado
 *                     str Maquina, i32 VarId, str Variable, u8 ETipoAlrMaq, u8 EEstadoAlrMaq,
 *                     str Comentarios
 * 720711159 AckAlarmaInstrumento  str Usr, str Psw,          bool Resultado
 *                     time Fecha, str Instrumento, i32 EntId, str Sensor, u8 ETipoAlrIst,
 *                     u8 EEstadoAlrIst, str Comentarios
 * 720711160 SetAlarmas  nComando = MIndex: str User,         u8 SetResult (0 = OK)
 *                     str Pass, u8 VarTipo, i16 VarIndex, i16 n, n x cfg
 *                     (VarIndex: position in the machine's list of that kind; for EntradaPunto
 *                     one cfg per variable of the point, for Parametro the machine's Parametros)
 * 720711162 GetImagen  nComando = Index (group or machine    u8 ImgFuente, i32 Offset, i32 Total,
 *                     Indice): u8 ImgFuente, i32 Offset,     then the bytes from Offset on
 *                     i32 Len (Len <= 262,231)               (Len of them, fewer at the end)
 * 720711163 GetEventos  nComando = MIndex: u8 EvtTipo        u8 EvtTipo, time Desde, time Hasta,
 *                     (0 = all), time Desde, time Hasta,     i32 n, n x (time Fecha, u8 EvtTipo,
 *                     i32 Cant                               str Titulo, str Usuario)
 * 720711164 GetEventoDesc  nComando = MIndex: time Fecha     time Fecha, str Descripcion
 * 720711165 SetEventoNuevo  nComando = MIndex: str Usr,      bool Result, time Fecha (as stored)
 *                     str Psw, u8 EvtTipo, str Titulo, str Descripcion
 * 720711166 SetEventoUpdate  nComando = MIndex: str Usr,     bool Result
 *                     str Psw, time Fecha, u8 EvtTipo, str Titulo, str Descripcion
 * 720711167 GetEstadoDeMaquinas  (none)                      i16 n, n x (i16 MIndex, u8 MaqStatus)
 * 720711169 GetMediciones  nComando = MIndex: (none)         VALUES (below)
 * 720711170 GetUsrPermiso  str UserName, str PassWord        i32 UserPermisos (0 = none/invalid)
 * 720711171 GetServerTime  (none)                            time Ahora
 * Sent by the server unasked (this client has no request for them):
 * 720711168 EstadoDeVariables  i16 MIndex, i16 n, n x u8 VarStatus in VALUES order
 *                     (analog, digital, rpm, then per point its variables and parameters).
 * 720711155 Analisis, 720711158 MascaraEspectral, 720711161 SetMascaraEspectral: accepted and
 *                     skipped (the screens show no spectra).
 *
 * PLANT (reply to Load): per group one message: i16 GroupCount, i16 GroupNumber (0-based),
 *   GROUP. An empty plant is one message "i16 0, i16 -1". OnLoadFinish follows the last group.
 * GROUP:   i16 Indice, str Nombre, i32 ImagenSize (bytes of its picture, 0 = none), i16 n, n x MACHINE
 * MACHINE: i16 Indice (unique in the plant), str Nombre, i32 PeriodoDeMedicion (s, > 0),
 *   i32 PeriodoDeGrabacionDeMediciones, i32 PeriodoDeAnalisis, i32 PeriodoDeGrabacionDeAnalisis,
 *   i32 PeriodoDeGrabacionDeAnalisisEnAlarma, i32 TiempoEnAlarma, u8 TipoDeProceso (0 And, 1 Or),
 *   str TextoProcesoPresente, str TextoProcesoAusente, i32 ImagenSize, f32 PosicionX, f32 PosicionY,
 *   i16 n, n x ANALOG:  i32 Id, str Nombre, str Unidad, f32 PosX, f32 PosY, i32 Instrumento, i32 Entrada, cfg
 *   i16 n, n x DIGITAL: i32 Id, str Nombre, str TextoVerdadero, str TextoFalso, f32 PosX, f32 PosY,
 *                       i32 Instrumento, i32 Entrada
 *   i16 n, n x RPM:     i32 Id, str Nombre, f32 PosX, f32 PosY, i32 Instrumento, i32 Entrada, cfg
 *   i16 n, n x POINT:   i16 Numero, u8 Direccion ('V' 'H' 'A'), str Nombre, f32 PosX, f32 PosY,
 *                       i32 Instrumento, i32 Entrada, i16 RpmIndex (in this machine's RPM list, -1 none),
 *                       f32 FactorRPMNum, f32 FactorRPMDen,
 *                       i16 n, n x VARIABLE: i32 Id, str Nombre, str Unidad (e.g. "mm/s", "g", "gE", "um"),
 *                                            i16 Procesamiento, cfg
 *                       i16 n, n x PARAMETER: i32 Id, str Nombre, str Unidad ("" = its variable's),
 *                                             i16 VarIndex (variable of this point, -1 none), cfg
 *                       i16 n, n x (str Nombre, f32 Frecuencia, bool FrecEnOrdenes)
 *   i16 n, n x CONDITION: u8 Clase (0 Booleana, 1 Entre, 2 Estable, 3 Mayor, 4 Menor),
 *                       u8 VarTipo (Anl/Rpm/Dig: an input; Dinamica: a point variable), i16 Index,
 *                       i16 SubIndex (the variable within the point), then by Clase: bool Valor |
 *                       f32 Inferior, f32 Superior | i32 Mediciones, f32 Variacion | f32 Inferior | f32 Superior
 *   A point's parameters are also the machine's Parametros, in the order they arrive.
 * VALUES (reply to GetMediciones): i16 n, n x (f32 Valor, u8 VarStatus) analog;
 *   i16 n, n x (bool Valor, u8 VarStatus) digital; i16 n, n x (f32, u8) rpm;
 *   i16 n, n x (f32 Rpm, i16 m, m x (f32, u8) variables, i16 k, k x (f32, u8) parameters) points.
 * ALARM: u8 Clase (0 machine, 1 instrument), time Fecha, bool Reconocida, str Usuario, str Comentario,
 *   machine:    str Maquina, i32 VarId, u8 ETipoAlrMaq, str Variable, u8 EEstadoAlrMaq, f32 Valor, str Unidad
 *   instrument: str Instrumento, i32 EntId, u8 ETipoAlrIst, str Sensor, u8 EEstadoAlrIst
 * Byte states: MaqStatus (bits 0-1 alarm, 2 instrument failure, 3-4 process) and VarStatus as the
 * entity classes decode them.
 * A reply that does not parse ends the receive loop, and so the session (OnLoggOut ConnectionLost).
 * ------------------------------------------------------------------------------------------
 * Threads: LoggIn returns at once (and does nothing while a session runs); a session thread
 * connects, logs in, raises OnLoggIn and then runs Module.ReceiveLoop. Every event is raised on
 * that thread. A refused or failed login raises OnLoggIn(result) and OnLoggOut(result); a lost
 * connection OnLoggIn(ConnectionLost) and OnLoggOut(ConnectionLost); LoggOut OnLoggOut(OK).
 */
using System;
using System.Diagnostics;
using System.Text;
using System.Threading;
using Dalnolix.MTQOnLine.Entity;
using Grupo = Dalnolix.MTQOnLine.Entity.GrupoDeMaquinas;

namespace Dalnolix.MTQOnLine
{
	public partial class MTQService
	{
		public enum LIResultado
		{
			OK = 0, TimeOut = 1, BaseDeDatosInvalida = 2, NoPuedeConectar = 3,
			NoPuedeEnviarRecibirDatos = 4, UsuarioInvalido = 5, ConnectionLost = 6
		}

		[Flags]
		public enum UserPermisos
		{
			Ninguno = 0, Alarma = 1, EventoComentarioNuevo = 2, EventoDiagnosticoNuevo = 4,
			MTQAddAlarma = 8, ModificarEventos = 16
		}

		/// <summary>Activas: present alarms of the machine; FallaInst: its instrument faults.</summary>
		public enum AlrTipo : byte
		{
			Maquina = 0, AlrMaquina = Maquina, Instrumentacion = 1, AlrTecnica = Instrumentacion,
			Activas = 2, FallaInst = 3, _Todos = 255
		}

		public enum AlrRec : byte
		{
			N = 0, AlrPendiente = N, S = 1, AlrReconocida = S, Todas = 2, _Todas = Todas
		}

		public enum SetResult : byte
		{
			OK = 0, UsuarioInvalido = 1, SinPermiso = 2, ConfiguracionInvalida = 4, ErrorDeBaseDeDatos = 6
		}

		public enum ImgFuente : byte
		{
			Maquina = 0, GrupoDeMaquinas = 1, Grupo = GrupoDeMaquinas
		}

		/// <summary>The kind of a variable: a point's dynamic variable, an analog, rpm or digital input,
		/// a parameter. The SetAlarmas names are the same kinds. Variables marks a curve of any kind.</summary>
		public enum VarTipo : byte
		{
			Dinamica = 0, EntradaPunto = Dinamica, Anl = 1, EntradaAnalogica = Anl,
			Rpm = 2, EntradaRpm = Rpm, Dig = 3, Par = 4, Parametro = Par, Variables = 5
		}

		public delegate void LoggInHandler(LIResultado Resultado, UserPermisos Permisos);
		public delegate void LoggOutHandler(LIResultado Resultado);
		public delegate void ServerTimeHandler(int Id, DateTime Fecha);
		public delegate void GetMedicionesHandler(int Id, short MIndex);
		public delegate void GetEstadoDeMaquinasHandler(int Id);
		public delegate void LoadFinishHandler();
		public delegate void GetImagenHandler(int Id, ImgFuente Fuente, short Index, byte[] Imagen, int Offset);
		public delegate void UsrPermisosHandler(int Id, UserPermisos Permisos);
		public delegate void AlarmasListHandler(int Id, ColeccionDeAlarmas Alarmas);
		public delegate void AckAlarmaHandler(int Id, bool Resultado);
		public delegate void SetAlarmasHandler(int Id, short MIndex, SetResult Resultado);
		public delegate void HistorialEventosHandler(int Id, short MIndex, ColeccionDeEventos Eventos);
		public delegate void EventoDescHandler(int Id, short MIndex, DateTime Fecha, string Descripcion);
		public delegate void EventoNuevoHandler(int Id, short MIndex, bool Result, DateTime Fecha);
		public delegate void EventoUpdateHandler(int Id, short MIndex, bool Result);
		public delegate void VariableListHandler(float[] Valores, DateTime[] Tiempos, short MIndex, VarTipo Tipo, short VarIndex, short VarSubIndex, DateTime Desde, DateTime Hasta);

		public event LoggInHandler OnLoggIn;
		public event LoggOutHandler OnLoggOut;
		public event ServerTimeHandler OnServerTime;
		public event GetMedicionesHandler OnGetMediciones;
		public event GetEstadoDeMaquinasHandler OnGetEstadoDeMaquinas;
		public event LoadFinishHandler OnLoadFinish;
		public event GetImagenHandler OnGetImagen;
		public event UsrPermisosHandler OnUsrPermisos;
		public event AlarmasListHandler OnAlarmasList;
		public event AckAlarmaHandler OnAckAlarma;
		public event SetAlarmasHandler OnSetAlarmas;
		public event HistorialEventosHandler OnHistorialEventos;
		public event EventoDescHandler OnEventoDesc;
		public event EventoNuevoHandler OnEventoNuevo;
		public event EventoUpdateHandler OnEventoUpdate;
		public event VariableListHandler OnVariableList;

		internal const uint LOGIN = 720711150, LOGOUT = 720711151, PLANTA = 720711153, VARLIST = 720711154,
			ALARMAS = 720711156, ACK_MAQ = 720711157, ACK_INST = 720711159, SET_ALARMAS = 720711160,
			IMAGEN = 720711162, EVENTOS = 720711163, EVENTO_DESC = 720711164, EVENTO_NUEVO = 720711165,
			EVENTO_UPDATE = 720711166, ESTADOS = 720711167, MEDICIONES = 720711169, PERMISOS = 720711170,
			HORA = 720711171;
		internal const int MaxPayload = 262240;
		private const ushort Libre = 0, Conectando = 1, Conectado = 2;

		/// <summary>How long connecting and the login reply may take, in ms.</summary>
		internal int LoginTimeout { get; set; } = 10000;

		private readonly object m_Lock = new object();
		private unsafe MTQUMService* m_Svc;      // the session's unmanaged block, null between sessions
		private Thread m_Thread;
		private bool m_LogoutPedido, m_TimedOut;

		private ColeccionDeMaquinas m_Maquinas = new ColeccionDeMaquinas();
		private ColeccionDeGrupoDeMaquinas m_Grupos = new ColeccionDeGrupoDeMaquinas();
		private ColeccionDeMaquinas m_CargaMaquinas;          // the plant being loaded
		private ColeccionDeGrupoDeMaquinas m_CargaGrupos;

		/// <summary>Every machine of the plant; replaced as a whole when a load ends.</summary>
		public ColeccionDeMaquinas Maquinas { get { return m_Maquinas; } }
		public ColeccionDeGrupoDeMaquinas GrupoDeMaquinas { get { return m_Grupos; } }

		#region Session

		public void LoggIn(string Usuario, string Password, string HostName, short HostPort)
		{
			lock (m_Lock)
			{
				if (m_Thread != null) return;   // a session is already running
				m_LogoutPedido = false;
				m_TimedOut = false;
				m_Thread = new Thread(() => Sesion(Usuario ?? "", Password ?? "", HostName ?? "", (ushort)HostPort));
				m_Thread.IsBackground = true;
				m_Thread.Name = "MTQService " + HostName;
				m_Thread.Start();
			}
		}

		/// <summary>Ends the session; OnLoggOut follows from the session thread (at once when there is none).</summary>
		public unsafe void LoggOut()
		{
			lock (m_Lock)
			{
				if (m_Thread != null)
				{
					m_LogoutPedido = true;
					if (m_Svc != null && m_Svc->Socket != -1)
					{
						if (m_Svc->Status == Conectado) SendRaw(m_Svc, Mensaje(LOGOUT, 0, 0, null));
						Module.shutdown((uint)m_Svc->Socket, 2);   // wakes the receive loop
					}
					return;
				}
			}
			Raise(() => OnLoggOut?.Invoke(LIResultado.OK));
		}

		private unsafe void Sesion(string usuario, string password, string host, ushort port)
		{
			MTQUMService* svc = (MTQUMService*)Module.@new((uint)sizeof(MTQUMService));
			svc->Socket = -1;
			svc->Status = Conectando;
			Module.InitializeCriticalSection(&svc->Section);
			Module.SetRootTarget(Module.InitRoot(&svc->Root), this);
			lock (m_Lock) m_Svc = svc;

			UserPermisos permisos = UserPermisos.Ninguno;
			LIResultado res;
			using (new Timer(_ => Vencido(svc), null, LoginTimeout, Timeout.Infinite))
				res = Conectar(svc, usuario, password, host, port, ref permisos);
			bool abierta, pedido;
			lock (m_Lock)
			{
				pedido = m_LogoutPedido;
				abierta = res == LIResultado.OK && !pedido;
				if (abierta) svc->Status = Conectado;
			}
			if (pedido) res = LIResultado.OK;   // LoggOut came first: no login to report
			else Raise(() => OnLoggIn?.Invoke(res, permisos));
			if (abierta) Module.ReceiveLoop(svc);

			lock (m_Lock)
			{
				pedido = m_LogoutPedido;
				svc->Status = Libre;
				m_Svc = null;
				m_Thread = null;
				Module.DeletingDestructor(svc, 1);
			}
			if (!abierta) Raise(() => OnLoggOut?.Invoke(res));
			else if (pedido) Raise(() => OnLoggOut?.Invoke(LIResultado.OK));
			else
			{
				// The standing of the login is lost too, so a later look at it tells why.
				Raise(() => OnLoggIn?.Invoke(LIResultado.ConnectionLost, UserPermisos.Ninguno));
				Raise(() => OnLoggOut?.Invoke(LIResultado.ConnectionLost));
			}
		}

		private unsafe void Vencido(MTQUMService* svc)
		{
			lock (m_Lock)
			{
				if (m_Svc != svc || svc->Status != Conectando) return;
				m_TimedOut = true;
				if (svc->Socket != -1) Module.shutdown((uint)svc->Socket, 2);
			}
		}

		private static bool s_WsaIniciado;

		private unsafe LIResultado Conectar(MTQUMService* svc, string usuario, string password, string host, ushort port, ref UserPermisos permisos)
		{
			lock (typeof(MTQService))
			{
				WSAData wsa;
				if (!s_WsaIniciado && Module.WSAStartup(0x0202, &wsa) != 0) return LIResultado.NoPuedeConectar;
				s_WsaIniciado = true;
			}
			sockaddr sa = default(sockaddr);
			byte[] nombre = Encoding.ASCII.GetBytes(host + "\0");
			fixed (byte* pn = nombre)
			{
				hostent* he = Module.gethostbyname((sbyte*)pn);
				if (he == null || he->h_length != 4 || he->h_addr_list == null || he->h_addr_list[0] == null)
					return LIResultado.NoPuedeConectar;
				sa.sa_family = 2;   // AF_INET; sa_data: port (network order), IPv4 address
				*(ushort*)sa.sa_data = Module.htons(port);
				*(int*)(sa.sa_data + 2) = *(int*)he->h_addr_list[0];
			}
			lock (m_Lock)
			{
				if (m_LogoutPedido) return LIResultado.NoPuedeConectar;
				svc->Socket = (int)Module.socket(2, 1, 6);   // AF_INET, SOCK_STREAM, IPPROTO_TCP
			}
			if (svc->Socket == -1 || Module.connect((uint)svc->Socket, &sa, sizeof(sockaddr)) != 0)
				return m_TimedOut ? LIResultado.TimeOut : LIResultado.NoPuedeConectar;

			if (!SendRaw(svc, Mensaje(LOGIN, 0, 0, new WireWriter().Str(usuario).Str(password))))
				return LIResultado.NoPuedeEnviarRecibirDatos;
			sbyte* header = svc->Header, data = svc->Data;
			int len = 0;
			if (Module.ReceiveAll(svc, header, 14) == 14)
			{
				len = *(int*)(header + 6);
				if (*(uint*)header != LOGIN || len < 5 || len > MaxPayload || Module.ReceiveAll(svc, data, len) != len)
					len = -1;
			}
			else len = -1;
			if (len < 0) return m_TimedOut ? LIResultado.TimeOut : LIResultado.NoPuedeEnviarRecibirDatos;
			var r = new WireReader(data, len);
			var res = (LIResultado)r.U8();
			permisos = (UserPermisos)r.I32();
			return Enum.IsDefined(typeof(LIResultado), res) && res != LIResultado.ConnectionLost
				? res : LIResultado.NoPuedeEnviarRecibirDatos;
		}

		#endregion

		#region Sending

		private static byte[] Mensaje(uint code, short nComando, int nIdx, WireWriter payload)
		{
			byte[] body = payload == null ? new byte[0] : payload.ToArray();
			var m = new WireWriter().I32((int)code).I16(nComando).I32(body.Length).I32(nIdx).Bytes(body);
			return m.ToArray();
		}

		private static unsafe bool SendRaw(MTQUMService* svc, byte[] msg)
		{
			fixed (byte* p = msg)
			{
				for (int sent = 0; sent < msg.Length;)
				{
					int n = Module.send((uint)svc->Socket, (sbyte*)(p + sent), msg.Length - sent, 0);
					if (n <= 0) return false;
					sent += n;
				}
			}
			return true;
		}

		/// <summary>Sends one request while logged in; without a session a request is dropped
		/// (MTQServidor asks only while connected). A failed send shuts the socket, so the loop ends.</summary>
		private unsafe void Enviar(uint code, short nComando, int nIdx, WireWriter payload)
		{
			lock (m_Lock)
			{
				if (m_Svc == null || Module.GetStatusWord(m_Svc) != Conectado) return;
				if (!SendRaw(m_Svc, Mensaje(code, nComando, nIdx, payload)))
					Module.shutdown((uint)m_Svc->Socket, 2);
			}
		}

		/// <summary>Asks for the plant; AddMaquinas builds it and OnLoadFinish tells it is in.</summary>
		public void Load() { Enviar(PLANTA, 0, 0, null); }

		public void GetServerTime(int Id) { Enviar(HORA, 0, Id, null); }

		public void GetMediciones(int Id, short MIndex) { Enviar(MEDICIONES, MIndex, Id, null); }

		public void GetEstadoDeMaquinas(int Id) { Enviar(ESTADOS, 0, Id, null); }

		public void GetAlarmas(int Id, AlrTipo Tipo, string Maquina, AlrRec Reconocida, DateTime Desde, DateTime Hasta, int CantRegistros)
		{
			Enviar(ALARMAS, 0, Id, new WireWriter().U8((byte)Tipo).Str(Maquina).U8((byte)Reconocida)
				.Time(Desde).Time(Hasta).I32(CantRegistros));
		}

		public void GetImagen(int Id, ImgFuente Fuente, short Index, int Offset, int Len)
		{
			Enviar(IMAGEN, Index, Id, new WireWriter().U8((byte)Fuente).I32(Offset).I32(Math.Min(Len, MaxPayload - 9)));
		}

		public void AckAlarmaInstrumento(int Id, string Usr, string Psw, DateTime Fecha, string Instrumento, int EntId, string Sensor, RegAlarmaInstrumento.ETipoAlrIst Tipo, RegAlarmaInstrumento.EEstadoAlrIst Estado, string Comentarios)
		{
			Enviar(ACK_INST, 0, Id, new WireWriter().Str(Usr).Str(Psw).Time(Fecha).Str(Instrumento).I32(EntId)
				.Str(Sensor).U8((byte)Tipo).U8((byte)Estado).Str(Comentarios));
		}

		public void AckAlarmaMaquina(int Id, string Usr, string Psw, DateTime Fecha, string Maquina, int VarId, string Variable, RegAlarmaMaquina.ETipoAlrMaq Tipo, RegAlarmaMaquina.EEstadoAlrMaq Estado, string Comentarios)
		{
			Enviar(ACK_MAQ, 0, Id, new WireWriter().Str(Usr).Str(Psw).Time(Fecha).Str(Maquina).I32(VarId)
				.Str(Variable).U8((byte)Tipo).U8((byte)Estado).Str(Comentarios));
		}

		public void GetUsrPermiso(int Id, string UserName, string PassWord)
		{
			Enviar(PERMISOS, 0, Id, new WireWriter().Str(UserName).Str(PassWord));
		}

		public void SetAlarmas(int Id, string User, string Pass, short MIndex, VarTipo Tipo, short VarIndex, ColeccionAlrConfig AlrConfigs)
		{
			var w = new WireWriter().Str(User).Str(Pass).U8((byte)Tipo).I16(VarIndex).I16((short)AlrConfigs.Count);
			foreach (AlrConfig c in AlrConfigs) w.Cfg(c);
			Enviar(SET_ALARMAS, MIndex, Id, w);
		}

		public void GetEventos(int Id, short MIndex, RegEvento.EvtTipo EvtTipo, DateTime Desde, DateTime Hasta, int Cant)
		{
			Enviar(EVENTOS, MIndex, Id, new WireWriter().U8((byte)EvtTipo).Time(Desde).Time(Hasta).I32(Cant));
		}

		public void GetEventoDesc(int Id, short MIndex, DateTime Fecha)
		{
			Enviar(EVENTO_DESC, MIndex, Id, new WireWriter().Time(Fecha));
		}

		public void SetEventoNuevo(int Id, string Usr, string Psw, short MIndex, RegEvento.EvtTipo EvtTipo, string Titulo, string Descripcion)
		{
			Enviar(EVENTO_NUEVO, MIndex, Id, new WireWriter().Str(Usr).Str(Psw).U8((byte)EvtTipo).Str(Titulo).Str(Descripcion));
		}

		public void SetEventoUpdate(int Id, string Usr, string Psw, short MIndex, DateTime Fecha, RegEvento.EvtTipo EvtTipo, string Titulo, string Descripcion)
		{
			Enviar(EVENTO_UPDATE, MIndex, Id, new WireWriter().Str(Usr).Str(Psw).Time(Fecha).U8((byte)EvtTipo)
				.Str(Titulo).Str(Descripcion));
		}

		public void GetVariableList(short MIndex, VarTipo Tipo, short VarIndex, short VarSubIndex, DateTime Desde, DateTime Hasta, int MaxRegistros)
		{
			Enviar(VARLIST, MIndex, 0, new WireWriter().U8((byte)Tipo).I16(VarIndex).I16(VarSubIndex)
				.Time(Desde).Time(Hasta).I32(MaxRegistros));
		}

		#endregion

		#region Replies (called by Module.ReceiveLoop under the critical section)

		/// <summary>Parses one reply: a payload that does not fit its layout ends the loop (false);
		/// an exception thrown by an event handler is traced and the session goes on.</summary>
		private static unsafe bool Leer(sbyte* data, int len, Action<WireReader> cuerpo)
		{
			var r = new WireReader(data, len);
			try
			{
				cuerpo(r);
				return true;
			}
			catch (WireException)
			{
				return false;
			}
			catch (Exception ex)
			{
				Trace.WriteLine("MTQService: " + ex);
				return true;
			}
		}

		private static void Raise(Action evento)
		{
			try { evento(); }
			catch (Exception ex) { Trace.WriteLine("MTQService: " + ex); }
		}

		internal unsafe bool AddMaquinas(sbyte* data, int len)
		{
			return Leer(data, len, r =>
			{
				short total = r.I16(), numero = r.I16();
				if (numero <= 0 || m_CargaGrupos == null) { m_CargaGrupos = new ColeccionDeGrupoDeMaquinas(); m_CargaMaquinas = new ColeccionDeMaquinas(); }
				if (total > 0)
				{
					var g = new Grupo { Indice = r.I16(), Nombre = r.Str(), ImagenSize = r.I32() };
					for (int n = r.Count(); n > 0; n--)
					{
						Maquina m = LeerMaquina(r);
						g.Maquinas.Add(m);
						m_CargaMaquinas.Add(m);
					}
					m_CargaGrupos.Add(g);
				}
				if (total <= 0 || numero >= total - 1)
				{
					m_Maquinas = m_CargaMaquinas;
					m_Grupos = m_CargaGrupos;
					m_CargaMaquinas = null;
					m_CargaGrupos = null;
					OnLoadFinish?.Invoke();
				}
			});
		}

		private static Maquina LeerMaquina(WireReader r)
		{
			var m = new Maquina
			{
				Indice = r.I16(), Nombre = r.Str(), PeriodoDeMedicion = r.I32(), PeriodoDeGrabacionDeMediciones = r.I32(),
				PeriodoDeAnalisis = r.I32(), PeriodoDeGrabacionDeAnalisis = r.I32(),
				PeriodoDeGrabacionDeAnalisisEnAlarma = r.I32(), TiempoEnAlarma = r.I32(),
				TipoDeProceso = (Maquina.ProcesoTipo)r.U8(), TextoProcesoPresente = r.Str(), TextoProcesoAusente = r.Str(),
				ImagenSize = r.I32(), PosicionX = r.F32(), PosicionY = r.F32()
			};
			for (int n = r.Count(); n > 0; n--)
			{
				var e = new MEntradaAnalogica { Id = r.I32(), Nombre = r.Str(), Unidad = r.Str(), PosicionX = r.F32(),
					PosicionY = r.F32(), Instrumento = r.I32(), Entrada = r.I32() };
				r.Cfg(e.AlrCfg);
				m.EntradasAnalogicas.Add(e);
			}
			for (int n = r.Count(); n > 0; n--)
				m.EntradasDigitales.Add(new MEntradaDigital { Id = r.I32(), Nombre = r.Str(), TextoVerdadero = r.Str(),
					TextoFalso = r.Str(), PosicionX = r.F32(), PosicionY = r.F32(), Instrumento = r.I32(), Entrada = r.I32() });
			for (int n = r.Count(); n > 0; n--)
			{
				var e = new MEntradaRpm { Id = r.I32(), Nombre = r.Str(), PosicionX = r.F32(), PosicionY = r.F32(),
					Instrumento = r.I32(), Entrada = r.I32() };
				r.Cfg(e.AlrCfg);
				m.EntradasRpms.Add(e);
			}
			for (int n = r.Count(); n > 0; n--) m.EntradasPuntos.Add(LeerPunto(r, m));
			for (int n = r.Count(); n > 0; n--) m.CondicionesDeProceso.Add(LeerCondicion(r, m));
			return m;
		}

		private static MEntradaPunto LeerPunto(WireReader r, Maquina m)
		{
			var p = new MEntradaPunto { Numero = r.I16(), Direccion = (MEntradaPunto.Orientacion)r.U8(), Nombre = r.Str(),
				PosicionX = r.F32(), PosicionY = r.F32(), Instrumento = r.I32(), Entrada = r.I32() };
			p.EntradaDeRPM = Elemento<MEntradaRpm>(m.EntradasRpms, r.I16());
			p.FactorRPMNum = r.F32();
			p.FactorRPMDen = r.F32();
			for (int n = r.Count(); n > 0; n--)
			{
				var v = new MEntradaPunto.MVariableDinamica { Id = r.I32(), Nombre = r.Str(), Unidad = r.Str(), Procesamiento = r.I16() };
				r.Cfg(v.AlrCfg);
				p.Variables.Add(v);
			}
			for (int n = r.Count(); n > 0; n--)
			{
				var par = new Parametro { Id = r.I32(), Nombre = r.Str(), Unidad = r.Str() };
				par.Variable = Elemento<MEntradaPunto.MVariableDinamica>(p.Variables, r.I16());
				r.Cfg(par.AlrCfg);
				p.Parametros.Add(par);
				m.Parametros.Add(par);
			}
			for (int n = r.Count(); n > 0; n--)
				p.FrecCt.Add(new MEntradaPunto.PFrecCt { Nombre = r.Str(), Frecuencia = r.F32(), FrecEnOrdenes = r.Bool() });
			return p;
		}

		private static CondicionDeProceso LeerCondicion(WireReader r, Maquina m)
		{
			byte clase = r.U8(), fuente = r.U8();
			short index = r.I16(), sub = r.I16();
			CondicionDeProceso c;
			switch (clase)
			{
				case 0: c = new CdPBooleana { ValorDeComparacion = r.Bool() }; break;
				case 1: c = new CdPEntre { LimiteInferior = r.F32(), LimiteSuperior = r.F32() }; break;
				case 2: c = new CdPEstable { CantidadDeMediciones = r.I32(), VariacionAdmisible = r.F32() }; break;
				case 3: c = new CdPMayor { LimiteInferior = r.F32() }; break;
				case 4: c = new CdPMenor { LimiteSuperior = r.F32() }; break;
				default: throw new WireException();
			}
			switch ((VarTipo)fuente)
			{
				case VarTipo.Anl: c.Entrada = Elemento<MEntrada>(m.EntradasAnalogicas, index); break;
				case VarTipo.Rpm: c.Entrada = Elemento<MEntrada>(m.EntradasRpms, index); break;
				case VarTipo.Dig: c.Entrada = Elemento<MEntrada>(m.EntradasDigitales, index); break;
				case VarTipo.Dinamica:
					MEntradaPunto p = Elemento<MEntradaPunto>(m.EntradasPuntos, index);
					c.Entrada = p;
					c.Variable = p == null ? null : Elemento<MEntradaPunto.MVariableDinamica>(p.Variables, sub);
					break;
			}
			return c;
		}

		/// <summary>The item at a position of an entity list, or null when the position is not in it.</summary>
		private static T Elemento<T>(System.Collections.IList lista, int i) where T : class
		{
			return i >= 0 && i < lista.Count ? (T)lista[i] : null;
		}

		private Maquina BuscarMaquina(int indice)
		{
			foreach (Maquina m in m_Maquinas)
				if (m.Indice == indice) return m;
			return null;
		}

		internal unsafe bool MedicionesArrive(int nIdx, short nComando, sbyte* data, int len)
		{
			return Leer(data, len, r =>
			{
				Maquina m = BuscarMaquina(nComando);
				if (m == null) return;   // not of this plant (any more)
				int n = r.Count();
				for (int i = 0; i < n; i++) { float v = r.F32(); byte s = r.U8(); if (i < m.EntradasAnalogicas.Count) { m.EntradasAnalogicas[i].Valor = v; m.EntradasAnalogicas[i].Estado.SetEstado(s); } }
				n = r.Count();
				for (int i = 0; i < n; i++) { bool v = r.Bool(); byte s = r.U8(); if (i < m.EntradasDigitales.Count) { m.EntradasDigitales[i].Valor = v; m.EntradasDigitales[i].Estado.SetEstado(s); } }
				n = r.Count();
				for (int i = 0; i < n; i++) { float v = r.F32(); byte s = r.U8(); if (i < m.EntradasRpms.Count) { m.EntradasRpms[i].Valor = v; m.EntradasRpms[i].Estado.SetEstado(s); } }
				n = r.Count();
				for (int i = 0; i < n; i++)
				{
					MEntradaPunto p = Elemento<MEntradaPunto>(m.EntradasPuntos, i);
					float rpm = r.F32();
					if (p != null) p.Rpm = rpm;
					int k = r.Count();
					for (int j = 0; j < k; j++) { float v = r.F32(); byte s = r.U8(); if (p != null && j < p.Variables.Count) { p.Variables[j].Valor = v; p.Variables[j].Estado.SetEstado(s); } }
					k = r.Count();
					for (int j = 0; j < k; j++) { float v = r.F32(); byte s = r.U8(); if (p != null && j < p.Parametros.Count) { p.Parametros[j].Valor = v; p.Parametros[j].Estado.SetEstado(s); } }
				}
				OnGetMediciones?.Invoke(nIdx, nComando);
			});
		}

		internal unsafe bool EstadoDeMaquinasArrive(int nIdx, sbyte* data, int len)
		{
			return Leer(data, len, r =>
			{
				for (int n = r.Count(); n > 0; n--)
				{
					short indice = r.I16();
					byte estado = r.U8();
					Maquina m = BuscarMaquina(indice);
					if (m != null) m.Estado.SetEstado(estado);
				}
				OnGetEstadoDeMaquinas?.Invoke(nIdx);
			});
		}

		internal unsafe bool EstadoDeVariablesArrive(int nIdx, sbyte* data, int len)
		{
			return Leer(data, len, r =>
			{
				Maquina m = BuscarMaquina(r.I16());
				int n = r.Count();
				var estados = new System.Collections.Generic.List<VarStatus>();
				if (m != null)
				{
					foreach (MEntradaAnalogica e in m.EntradasAnalogicas) estados.Add(e.Estado);
					foreach (MEntradaDigital e in m.EntradasDigitales) estados.Add(e.Estado);
					foreach (MEntradaRpm e in m.EntradasRpms) estados.Add(e.Estado);
					foreach (MEntradaPunto p in m.EntradasPuntos)
					{
						foreach (MEntradaPunto.MVariableDinamica v in p.Variables) estados.Add(v.Estado);
						foreach (Parametro par in p.Parametros) estados.Add(par.Estado);
					}
				}
				for (int i = 0; i < n; i++)
				{
					byte s = r.U8();
					if (i < estados.Count) estados[i].SetEstado(s);
				}
			});
		}

		internal unsafe bool VariableListArrive(short nComando, sbyte* data, int len)
		{
			return Leer(data, len, r =>
			{
				var tipo = (VarTipo)r.U8();
				short varIndex = r.I16(), varSub = r.I16();
				DateTime desde = r.Time(), hasta = r.Time();
				int n = r.I32();
				if (n < 0 || n > r.Left / 8) throw new WireException();
				var valores = new float[n];
				var tiempos = new DateTime[n];
				for (int i = 0; i < n; i++) { tiempos[i] = r.Time(); valores[i] = r.F32(); }
				OnVariableList?.Invoke(valores, tiempos, nComando, tipo, varIndex, varSub, desde, hasta);
			});
		}

		internal unsafe bool AlarmasArrive(int nIdx, sbyte* data, int len)
		{
			return Leer(data, len, r =>
			{
				int n = r.I32();
				r.Skip(61);   // the request's filter, echoed, and padding
				var alarmas = new ColeccionDeAlarmas();
				for (; n > 0; n--)
				{
					byte clase = r.U8();
					DateTime fecha = r.Time();
					bool reconocida = r.Bool();
					string usuario = r.Str(), comentario = r.Str();
					RegAlarma a;
					if (clase == 0)
						a = new RegAlarmaMaquina { Maquina = r.Str(), VarId = r.I32(), Tipo = (RegAlarmaMaquina.ETipoAlrMaq)r.U8(),
							Variable = r.Str(), Estado = (RegAlarmaMaquina.EEstadoAlrMaq)r.U8(), Valor = r.F32(), Unidad = r.Str() };
					else if (clase == 1)
						a = new RegAlarmaInstrumento { Instrumento = r.Str(), EntId = r.I32(), Tipo = (RegAlarmaInstrumento.ETipoAlrIst)r.U8(),
							Sensor = r.Str(), Estado = (RegAlarmaInstrumento.EEstadoAlrIst)r.U8() };
					else throw new WireException();
					a.Fecha = fecha;
					a.Reconocida = reconocida;
					a.Usuario = usuario;
					a.Comentario = comentario;
					alarmas.Add(a);
				}
				OnAlarmasList?.Invoke(nIdx, alarmas);
			});
		}

		internal unsafe bool AckAlarmasArrive(int nIdx, sbyte* data, int len)
		{
			return Leer(data, len, r => { bool ok = r.Bool(); OnAckAlarma?.Invoke(nIdx, ok); });
		}

		internal unsafe bool AckAlrmInstArrive(int nIdx, sbyte* data, int len)
		{
			return Leer(data, len, r => { bool ok = r.Bool(); OnAckAlarma?.Invoke(nIdx, ok); });
		}

		internal unsafe bool SetAlarmasArrive(int nIdx, short nComando, sbyte* data, int len)
		{
			return Leer(data, len, r => { var res = (SetResult)r.U8(); OnSetAlarmas?.Invoke(nIdx, nComando, res); });
		}

		internal unsafe bool GetImagenArrive(int nIdx, short nComando, sbyte* data, int len)
		{
			return Leer(data, len, r =>
			{
				var fuente = (ImgFuente)r.U8();
				int offset = r.I32();
				r.I32();   // the picture's whole size
				byte[] trozo = r.Bytes(r.Left);
				OnGetImagen?.Invoke(nIdx, fuente, nComando, trozo, offset);
			});
		}

		internal unsafe bool GetEventosArrive(int nIdx, short nComando, sbyte* data, int len)
		{
			return Leer(data, len, r =>
			{
				r.Skip(9);   // the request's EvtTipo, Desde and Hasta, echoed
				Maquina m = BuscarMaquina(nComando);
				var eventos = new ColeccionDeEventos();
				for (int n = r.I32(); n > 0; n--)
					eventos.Add(new RegEvento { Fecha = r.Time(), Tipo = (RegEvento.EvtTipo)r.U8(), Titulo = r.Str(), Usuario = r.Str(), Maquina = m });
				OnHistorialEventos?.Invoke(nIdx, nComando, eventos);
			});
		}

		internal unsafe bool GetEventoDescArrive(int nIdx, short nComando, sbyte* data, int len)
		{
			return Leer(data, len, r => { DateTime f = r.Time(); string d = r.Str(); OnEventoDesc?.Invoke(nIdx, nComando, f, d); });
		}

		internal unsafe bool SetEventoNuevoArrive(int nIdx, short nComando, sbyte* data, int len)
		{
			return Leer(data, len, r => { bool ok = r.Bool(); DateTime f = r.Time(); OnEventoNuevo?.Invoke(nIdx, nComando, ok, f); });
		}

		internal unsafe bool SetEventoUpdateArrive(int nIdx, short nComando, sbyte* data, int len)
		{
			return Leer(data, len, r => { bool ok = r.Bool(); OnEventoUpdate?.Invoke(nIdx, nComando, ok); });
		}

		internal unsafe bool GetUsrPermisoArrive(int nIdx, sbyte* data, int len)
		{
			return Leer(data, len, r => { var p = (UserPermisos)r.I32(); OnUsrPermisos?.Invoke(nIdx, p); });
		}

		internal unsafe bool GetServerTimeArrive(int nIdx, sbyte* data, int len)
		{
			return Leer(data, len, r => { DateTime f = r.Time(); OnServerTime?.Invoke(nIdx, f); });
		}

		// Spectra and spectral masks are not shown by this client, which never asks for them.
		internal unsafe bool AnalisisArrive(int nIdx, short nComando, sbyte* data, int len) { return true; }
		internal unsafe bool MascaraEspectralArrive(int nIdx, short nComando, sbyte* data, int len) { return true; }
		internal unsafe bool SetMascaraEspectralArrive(int nIdx, short nComando, sbyte* data, int len) { return true; }

		#endregion
	}
}

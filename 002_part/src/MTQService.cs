using System;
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
			OK = 0, UsuarioInvalido = 1, SinPermiso = 2, VariableInexistente = 3,
			ConfiguracionInvalida = 4, MaquinaInexistente = 5, ErrorDeBaseDeDatos = 6
		}

		public enum ImgFuente : byte
		{
			Maquina = 0, GrupoDeMaquinas = 1, Grupo = GrupoDeMaquinas
		}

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

		private ColeccionDeMaquinas m_Maquinas = new ColeccionDeMaquinas();
		private ColeccionDeGrupoDeMaquinas m_Grupos = new ColeccionDeGrupoDeMaquinas();

		public ColeccionDeMaquinas Maquinas { get { return m_Maquinas; } }
		public ColeccionDeGrupoDeMaquinas GrupoDeMaquinas { get { return m_Grupos; } }

		public void LoggIn(string Usuario, string Password, string HostName, short HostPort) { throw new NotImplementedException(); }
		public void LoggOut() { throw new NotImplementedException(); }
		public void Load() { throw new NotImplementedException(); }
		public void GetServerTime(int Id) { throw new NotImplementedException(); }
		public void GetMediciones(int Id, short MIndex) { throw new NotImplementedException(); }
		public void GetEstadoDeMaquinas(int Id) { throw new NotImplementedException(); }
		public void GetAlarmas(int Id, AlrTipo Tipo, string Maquina, AlrRec Reconocida, DateTime Desde, DateTime Hasta, int CantRegistros) { throw new NotImplementedException(); }
		public void GetImagen(int Id, ImgFuente Fuente, short Index, int Offset, int Len) { throw new NotImplementedException(); }
		public void AckAlarmaInstrumento(int Id, string Usr, string Psw, DateTime Fecha, string Instrumento, int EntId, string Sensor, RegAlarmaInstrumento.ETipoAlrIst Tipo, RegAlarmaInstrumento.EEstadoAlrIst Estado, string Comentarios) { throw new NotImplementedException(); }
		public void AckAlarmaMaquina(int Id, string Usr, string Psw, DateTime Fecha, string Maquina, int VarId, string Variable, RegAlarmaMaquina.ETipoAlrMaq Tipo, RegAlarmaMaquina.EEstadoAlrMaq Estado, string Comentarios) { throw new NotImplementedException(); }
		public void GetUsrPermiso(int Id, string UserName, string PassWord) { throw new NotImplementedException(); }
		public void SetAlarmas(int Id, string User, string Pass, short MIndex, VarTipo Tipo, short VarIndex, ColeccionAlrConfig AlrConfigs) { throw new NotImplementedException(); }
		public void GetEventos(int Id, short MIndex, RegEvento.EvtTipo EvtTipo, DateTime Desde, DateTime Hasta, int Cant) { throw new NotImplementedException(); }
		public void GetEventoDesc(int Id, short MIndex, DateTime Fecha) { throw new NotImplementedException(); }
		public void SetEventoNuevo(int Id, string Usr, string Psw, short MIndex, RegEvento.EvtTipo EvtTipo, string Titulo, string Descripcion) { throw new NotImplementedException(); }
		public void SetEventoUpdate(int Id, string Usr, string Psw, short MIndex, DateTime Fecha, RegEvento.EvtTipo EvtTipo, string Titulo, string Descripcion) { throw new NotImplementedException(); }
		public void GetVariableList(short MIndex, VarTipo Tipo, short VarIndex, short VarSubIndex, DateTime Desde, DateTime Hasta, int MaxRegistros) { throw new NotImplementedException(); }

		internal unsafe bool AddMaquinas(sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool VariableListArrive(short nComando, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool AnalisisArrive(int nIdx, short nComando, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool MascaraEspectralArrive(int nIdx, short nComando, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool SetAlarmasArrive(int nIdx, short nComando, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool SetMascaraEspectralArrive(int nIdx, short nComando, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool GetImagenArrive(int nIdx, short nComando, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool GetEventosArrive(int nIdx, short nComando, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool GetEventoDescArrive(int nIdx, short nComando, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool SetEventoNuevoArrive(int nIdx, short nComando, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool SetEventoUpdateArrive(int nIdx, short nComando, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool MedicionesArrive(int nIdx, short nComando, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool AlarmasArrive(int nIdx, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool AckAlarmasArrive(int nIdx, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool AckAlrmInstArrive(int nIdx, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool EstadoDeMaquinasArrive(int nIdx, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool EstadoDeVariablesArrive(int nIdx, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool GetUsrPermisoArrive(int nIdx, sbyte* data, int len) { throw new NotImplementedException(); }
		internal unsafe bool GetServerTimeArrive(int nIdx, sbyte* data, int len) { throw new NotImplementedException(); }
	}
}

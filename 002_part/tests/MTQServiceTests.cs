/*
 * Drives a real MTQService against a Peer that plays the server on a loopback port. Each test
 * triggers a request, reads the framed message the client sent and checks its fields. It then
 * writes a scripted reply and waits on Log for the event that reply should raise. Events must
 * arrive in exactly the order named, because Log.Next fails on any other. Every test gets a fresh
 * service, log and peer, and Dispose logs out before closing the peer.
 */
using System;
using System.IO;
using System.Linq;
using Dalnolix.MTQOnLine;
using Dalnolix.MTQOnLine.Entity;
using Xunit;
using static DalnolixMTQOnLine.Tests.Wire;

namespace DalnolixMTQOnLine.Tests
{
	public class MTQServiceTests : IDisposable
	{
		readonly MTQService m_S = new MTQService();
		readonly Log m_Log;
		readonly Peer m_P = new Peer();
		static readonly DateTime Ahora = new DateTime(2024, 5, 6, 7, 8, 9, DateTimeKind.Local);

		public MTQServiceTests() { m_Log = new Log(m_S); }

		public void Dispose()
		{
			m_S.LoggOut();
			m_P.Dispose();
		}

		/// <summary>Logs in against the peer with the given reply byte.</summary>
		void Login(byte resultado, int permisos = 9)
		{
			// LoggIn starts the connection, and then the peer accepts it and reads the LOGIN
			// payload. The payload's first two strings are the user name and the password.
			m_S.LoggIn("ana", "clave", "localhost", m_P.Port);
			m_P.Accept();
			Msg m = m_P.Read(LOGIN);
			Assert.Equal("ana", m.R.Str());
			Assert.Equal("clave", m.R.Str());
			// The reply payload is the result byte followed by the permissions as an int. Planta
			// expects byte 0 to give LIResultado.OK and 9 to arrive as UserPermisos 9.
			m_P.Send(LOGIN, 0, 0, w => { w.Write(resultado); w.Write(permisos); });
		}

		/// <summary>A logged-in session with a plant of two groups: "Sala A" (machine 7, "Bomba", with
		/// one input of each kind and a point) and "Sala B" (machine 8, "Motor", empty).</summary>
		void Planta()
		{
			Login(0);
			Assert.Equal(new object[] { "OnLoggIn", MTQService.LIResultado.OK, (MTQService.UserPermisos)9 }, m_Log.Next("OnLoggIn"));
			m_S.Load();
			m_P.Read(PLANTA);
			m_P.Send(PLANTA, 0, 0, w =>
			{
				// The plant arrives as one PLANTA message per group. This message opens with 2
				// then 0, the second with 2 then 1, and OnLoadFinish is awaited only after both.
				w.Write((short)2); w.Write((short)0);
				w.Write((short)1); w.Str("Sala A"); w.Write(20000); w.Write((short)1);
				// These are six machine timing ints. The test checks only the first, 5, as
				// PeriodoDeMedicion and the last, 10, as TiempoEnAlarma.
				w.Write((short)7); w.Str("Bomba"); foreach (int p in new[] { 5, 60, 30, 600, 60, 10 }) w.Write(p);
				// Process byte 1 reads back as ProcesoTipo.Or, and 0.25f lands in PosicionX.
				w.Write((byte)1); w.Str("En marcha"); w.Str("Parada"); w.Write(0); w.Write(0.25f); w.Write(0.5f);
				// The second of the input's two trailing ints, 2, becomes Entrada. Flags 3 enable
				// HighHigh and High but not Low, with HighHigh 9 and RangoMax 10.
				w.Write((short)1); w.Write(11); w.Str("Presión"); w.Str("bar"); w.Write(0.1f); w.Write(0.2f); w.Write(1); w.Write(2);
				w.Cfg(3, 9, 8, 0, 0, 10, 0);
				w.Write((short)1); w.Write(12); w.Str("Marcha"); w.Str("Sí"); w.Str("No"); w.Write(0.3f); w.Write(0.4f); w.Write(1); w.Write(3);
				w.Write((short)1); w.Write(13); w.Str("Eje"); w.Write(0.5f); w.Write(0.6f); w.Write(1); w.Write(4); w.Cfg(0, 0, 0, 0, 0, 3600, 0);
				w.Write((short)1);
				// A point numbered 2 with direction byte 'H' and an empty name is shown by the
				// client as NombreUsr "2H".
				w.Write((short)2); w.Write((byte)'H'); w.Str(""); w.Write(0.7f); w.Write(0.8f); w.Write(2); w.Write(1);
				// Short 0 links the point to the first rpm input, so EntradaDeRPM is the same
				// object as EntradasRpms[0].
				w.Write((short)0); w.Write(1f); w.Write(2f);
				w.Write((short)2);
				// Flags 15 enable all four limits, so the first dynamic variable carries HighHigh
				// 11 and an enabled LowLow of 0.5.
				w.Write(21); w.Str("Velocidad"); w.Str("mm/s"); w.Write((short)0); w.Cfg(15, 11, 7, 1, 0.5f, 20, 0);
				w.Write(22); w.Str("Aceleracion"); w.Str("g"); w.Write((short)0); w.Cfg(0, 0, 0, 0, 0, 5, 0);
				w.Write((short)1); w.Write(31); w.Str("1X"); w.Str(""); w.Write((short)0); w.Cfg(2, 0, 4, 0, 0, 20, 0);
				// One characteristic frequency, where the trailing byte 1 marks it as given in
				// orders.
				w.Write((short)1); w.Str("BPFO"); w.Write(3.2f); w.Write((byte)1);
				// One process condition. Its class byte 1 yields a CdPEntre, the two zero shorts
				// select point 0 and that point's variable 0, and 1f and 50f are its limits.
				w.Write((short)1); w.Write((byte)1); w.Write((byte)0); w.Write((short)0); w.Write((short)0); w.Write(1f); w.Write(50f);
			});
			m_P.Send(PLANTA, 0, 0, w =>
			{
				w.Write((short)2); w.Write((short)1);
				w.Write((short)2); w.Str("Sala B"); w.Write(0); w.Write((short)1);
				w.Write((short)8); w.Str("Motor"); foreach (int p in new[] { 1, 1, 1, 1, 1, 1 }) w.Write(p);
				w.Write((byte)0); w.Str(""); w.Str(""); w.Write(0); w.Write(0f); w.Write(0f);
				// Five zero element counts leave machine 8 with no inputs and no points.
				for (int k = 0; k < 5; k++) w.Write((short)0);
			});
			m_Log.Next("OnLoadFinish");
		}

		[Fact]
		public void LoginAccepted_PlantLoadedIntoEntities()
		{
			Planta();
			Assert.Equal(new[] { "Sala A", "Sala B" }, m_S.GrupoDeMaquinas.Cast<GrupoDeMaquinas>().Select(g => g.Nombre));
			Assert.Equal(new[] { 7, 8 }, m_S.Maquinas.Cast<Maquina>().Select(x => x.Indice));
			GrupoDeMaquinas ga = m_S.GrupoDeMaquinas[0];
			Maquina m = m_S.Maquinas[0];
			// The flat machine list and each group's list hold the same objects, not copies.
			Assert.Same(m, ga.Maquinas[0]);
			Assert.Equal(20000, ga.ImagenSize);
			Assert.Equal(("Bomba", 5, 10, Maquina.ProcesoTipo.Or, "En marcha", 0.25f), (m.Nombre, m.PeriodoDeMedicion, m.TiempoEnAlarma, m.TipoDeProceso, m.TextoProcesoPresente, m.PosicionX));
			MEntradaAnalogica ea = m.EntradasAnalogicas[0];
			Assert.Equal(("Presión", "bar", 2, true, true, false, 9f, 10f), (ea.Nombre, ea.Unidad, ea.Entrada, ea.AlrCfg.HighHighEnable, ea.AlrCfg.HighEnable, ea.AlrCfg.LowEnable, ea.AlrCfg.HighHigh, ea.AlrCfg.RangoMax));
			Assert.Equal(("Marcha", "Sí", "No"), (m.EntradasDigitales[0].Nombre, m.EntradasDigitales[0].TextoVerdadero, m.EntradasDigitales[0].TextoFalso));
			Assert.Equal(3600f, m.EntradasRpms[0].AlrCfg.RangoMax);
			MEntradaPunto p = m.EntradasPuntos[0];
			Assert.Equal("2H", p.NombreUsr);
			Assert.Same(m.EntradasRpms[0], p.EntradaDeRPM);
			Assert.Equal(new[] { "Velocidad", "Aceleracion" }, p.Variables.Cast<MEntradaPunto.MVariableDinamica>().Select(v => v.Nombre));
			Assert.Equal((11f, 0.5f, true), (p.Variables[0].AlrCfg.HighHigh, p.Variables[0].AlrCfg.LowLow, p.Variables[0].AlrCfg.LowLowEnable));
			Parametro par = p.Parametros[0];
			// A parameter is one object reachable both from its point and from its machine, and it
			// is bound to the variable it measures.
			Assert.Same(par, m.Parametros[0]);
			Assert.Same(p.Variables[0], par.Variable);
			Assert.Equal("mm/s", par.Unidad);
			Assert.Equal(("BPFO", 3.2f, true), (p.FrecCt[0].Nombre, p.FrecCt[0].Frecuencia, p.FrecCt[0].FrecEnOrdenes));
			var c = Assert.IsType<CdPEntre>(m.CondicionesDeProceso[0]);
			Assert.Equal((1f, 50f), (c.LimiteInferior, c.LimiteSuperior));
			Assert.Same(p, c.Entrada);
			Assert.Same(p.Variables[0], c.Variable);
			Assert.Empty(m_S.Maquinas[1].EntradasPuntos);
		}

		[Fact]
		public void LoginRefused_UnreachableAndSilentServers()
		{
			Login(5, 0);
			// A refused login raises OnLoggIn and then OnLoggOut, both with the same result. Reply
			// byte 5 maps to UsuarioInvalido.
			Assert.Equal(MTQService.LIResultado.UsuarioInvalido, m_Log.Next("OnLoggIn")[1]);
			Assert.Equal(MTQService.LIResultado.UsuarioInvalido, m_Log.Next("OnLoggOut")[1]);

			short cerrado;
			// Disposing the peer stops its listener and leaves a port where nothing accepts, so
			// the connect fails with NoPuedeConectar.
			using (var p = new Peer()) cerrado = p.Port;
			m_S.LoggIn("ana", "clave", "localhost", cerrado);
			Assert.Equal(MTQService.LIResultado.NoPuedeConectar, m_Log.Next("OnLoggIn")[1]);
			m_Log.Next("OnLoggOut");

			// The peer reads the request but never replies. The session gives up after
			// LoginTimeout and reports TimeOut on both events.
			m_S.LoginTimeout = 300;
			m_S.LoggIn("ana", "clave", "localhost", m_P.Port);
			m_P.Accept();
			m_P.Read(LOGIN);
			Assert.Equal(MTQService.LIResultado.TimeOut, m_Log.Next("OnLoggIn")[1]);
			Assert.Equal(MTQService.LIResultado.TimeOut, m_Log.Next("OnLoggOut")[1]);
		}

		[Fact]
		public void MedicionesAndStates_UpdateTheMachinesInPlace()
		{
			Planta();
			Maquina m = m_S.Maquinas[0];
			MEntradaPunto p = m.EntradasPuntos[0];
			m_S.GetMediciones(3, 7);
			Msg q = m_P.Read(MEDICIONES);
			// The request carries the machine in Cmd and the request number in Idx, and the reply
			// echoes both.
			Assert.Equal((7, 3), (q.Cmd, q.Idx));
			m_P.Send(MEDICIONES, 7, 3, w =>
			{
				// The sections come in this order: analog, digital and rpm inputs, then the
				// point's rpm, its variables and its parameters. Every value except the point's
				// rpm is followed by a status byte. Status 65, which is 64 plus 1, is expected as
				// a valid AlarmaHigh reading, and the parameter's status 98 must set StsTrp.
				w.Write((short)1); w.Write(4.5f); w.Write((byte)65);
				w.Write((short)1); w.Write((byte)1); w.Write((byte)64);
				w.Write((short)1); w.Write(1480f); w.Write((byte)64);
				w.Write((short)1); w.Write(1479f);
				w.Write((short)2); w.Write(7.5f); w.Write((byte)65); w.Write(0.3f); w.Write((byte)64);
				w.Write((short)1); w.Write(6.1f); w.Write((byte)98);
			});
			Assert.Equal(new object[] { "OnGetMediciones", 3, (short)7 }, m_Log.Next("OnGetMediciones"));
			Assert.Equal((4.5f, VarStatus.EVarEdAlarma.AlarmaHigh, true), (m.EntradasAnalogicas[0].Valor, m.EntradasAnalogicas[0].Estado.Alarma, m.EntradasAnalogicas[0].Estado.ValorValido));
			Assert.True(m.EntradasDigitales[0].Valor);
			Assert.Equal((1480f, 1479f, 7.5f, 0.3f), (m.EntradasRpms[0].Valor, p.Rpm, p.Variables[0].Valor, p.Variables[1].Valor));
			Assert.True(p.Parametros[0].Estado.StsTrp);

			m_S.GetEstadoDeMaquinas(3);
			m_P.Read(ESTADOS);
			// Two machine states follow. Byte 21 is expected as instrument failure, alarm 1 and
			// process 2 for machine 7, and byte 8 as process 1 for machine 8.
			m_P.Send(ESTADOS, 0, 3, w => { w.Write((short)2); w.Write((short)7); w.Write((byte)21); w.Write((short)8); w.Write((byte)8); });
			m_Log.Next("OnGetEstadoDeMaquinas");
			Assert.True(m.Estado.FallaInst);
			Assert.Equal((1, 2), ((int)m.Estado.Alarma, (int)m.Estado.Proceso));
			Assert.Equal(1, (int)m_S.Maquinas[1].Estado.Proceso);
			new System.Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(Stream.Null, m);   // a machine, state and inputs, can be sent or kept

			// Unasked variable states, then a server time to know they were taken.
			m_P.Send(EST_VARIABLES, 0, 0, w => { w.Write((short)7); w.Write((short)2); w.Write((byte)128); w.Write((byte)0); });
			// Replies are handled in arrival order, so when OnServerTime arrives the unasked
			// states for machine 7 have already been applied. Status 128 marks the analog input as
			// failed, and 0 leaves the digital value invalid.
			m_S.GetServerTime(4);
			m_P.Read(HORA);
			m_P.Send(HORA, 0, 4, w => w.Write(T(Ahora)));
			Assert.Equal(new object[] { "OnServerTime", 4, Ahora }, m_Log.Next("OnServerTime"));
			Assert.True(m.EntradasAnalogicas[0].Estado.FallaInst);
			Assert.False(m.EntradasDigitales[0].Estado.ValorValido);
		}

		[Fact]
		public void AlarmRepliesReachTheirEvents()
		{
			Planta();
			// The id 2000000100 only has to come back unchanged in OnAlarmasList. _Todos goes out
			// as 255, the null filter as an empty string and AlrRec.N as 0.
			m_S.GetAlarmas(2000000100, MTQService.AlrTipo._Todos, null, MTQService.AlrRec.N, Ahora.AddMonths(-1), Ahora, 50);
			Msg q = m_P.Read(ALARMAS);
			Assert.Equal((255, "", 0, T(Ahora.AddMonths(-1)), T(Ahora), 50), (q.R.ReadByte(), q.R.Str(), q.R.ReadByte(), q.R.ReadInt32(), q.R.ReadInt32(), q.R.ReadInt32()));
			m_P.Send(ALARMAS, 0, q.Idx, w =>
			{
				// The reply starts with the record count, 2, and the bytes that precede the first
				// record. Each record then begins with a kind byte: 0 for a machine alarm and 1
				// for an instrument alarm.
				w.Write(2); w.Write((byte)255); w.Write((byte)0); w.Write(0); w.Write(0); w.Write(50); w.Write(new byte[47]);
				w.Write((byte)0); w.Write(T(Ahora)); w.Write((byte)0); w.Str(""); w.Str("");
				// State byte 2 is expected as HighHigh. The byte after each record's time, 0 here
				// and 1 in the next record, sets Reconocida.
				w.Str("Bomba"); w.Write(21); w.Write((byte)0); w.Str("Velocidad"); w.Write((byte)2); w.Write(12.5f); w.Str("mm/s");
				w.Write((byte)1); w.Write(T(Ahora)); w.Write((byte)1); w.Str("luis"); w.Str("visto");
				// Instrument type byte 3 is expected as ETipoAlrIst.Rpm.
				w.Str("MTQ-1"); w.Write(4); w.Write((byte)3); w.Str("Eje"); w.Write((byte)1);
			});
			var e = m_Log.Next("OnAlarmasList");
			Assert.Equal(2000000100, e[1]);
			var alarmas = (ColeccionDeAlarmas)e[2];
			var am = Assert.IsType<RegAlarmaMaquina>(alarmas[0]);
			Assert.Equal(("Bomba", "Velocidad", RegAlarmaMaquina.EEstadoAlrMaq.HighHigh, 12.5f, Ahora, false), (am.Maquina, am.Variable, am.Estado, am.Valor, am.Fecha, am.Reconocida));
			var ai = Assert.IsType<RegAlarmaInstrumento>(alarmas[1]);
			Assert.Equal(("MTQ-1", 4, RegAlarmaInstrumento.ETipoAlrIst.Rpm, "Eje", "luis", true), (ai.Instrumento, ai.EntId, ai.Tipo, ai.Sensor, ai.Usuario, ai.Reconocida));

			m_S.AckAlarmaMaquina(5, "jefe", "x", Ahora, "Bomba", 21, "Velocidad", RegAlarmaMaquina.ETipoAlrMaq.Vibraciones, RegAlarmaMaquina.EEstadoAlrMaq.High, "ok");
			q = m_P.Read(ACK_MAQ);
			Assert.Equal(("jefe", "x", T(Ahora), "Bomba", 21), (q.R.Str(), q.R.Str(), q.R.ReadInt32(), q.R.Str(), q.R.ReadInt32()));
			// An acknowledgement reply is a single byte, where nonzero means the alarm was
			// acknowledged.
			m_P.Send(ACK_MAQ, 0, 5, w => w.Write((byte)1));
			Assert.Equal(new object[] { "OnAckAlarma", 5, true }, m_Log.Next("OnAckAlarma"));
			m_S.AckAlarmaInstrumento(6, "jefe", "x", Ahora, "MTQ-1", 4, "Eje", RegAlarmaInstrumento.ETipoAlrIst.Rpm, RegAlarmaInstrumento.EEstadoAlrIst.SensorAbierto, "");
			m_P.Read(ACK_INST);
			m_P.Send(ACK_INST, 0, 6, w => w.Write((byte)0));
			Assert.Equal(new object[] { "OnAckAlarma", 6, false }, m_Log.Next("OnAckAlarma"));

			var cfgs = new ColeccionAlrConfig();
			foreach (MEntradaPunto.MVariableDinamica v in m_S.Maquinas[0].EntradasPuntos[0].Variables) cfgs.Add(v.AlrCfg);
			m_S.SetAlarmas(8, "jefe", "x", 7, MTQService.VarTipo.EntradaPunto, 0, cfgs);
			q = m_P.Read(SET_ALARMAS);
			// EntradaPunto goes out as 0, followed by the input index and the config count, 2.
			// Each config follows in WireWriter.Cfg order, so the first one reads flags 15 and
			// HighHigh 11 as loaded by Planta.
			Assert.Equal(("jefe", "x", 0, 0, 2, 15, 11f), (q.R.Str(), q.R.Str(), q.R.ReadByte(), q.R.ReadInt16(), q.R.ReadInt16(), q.R.ReadByte(), q.R.ReadSingle()));
			m_P.Send(SET_ALARMAS, 7, 8, w => w.Write((byte)4));
			// The reply's Cmd 7 comes back as the machine argument, and byte 4 as SetResult 4.
			Assert.Equal(new object[] { "OnSetAlarmas", 8, (short)7, (MTQService.SetResult)4 }, m_Log.Next("OnSetAlarmas"));

			m_S.GetUsrPermiso(9, "luis", "y");
			m_P.Read(PERMISOS);
			m_P.Send(PERMISOS, 0, 9, w => w.Write(24));
			// The permissions word 24 is expected to split into MTQAddAlarma and ModificarEventos.
			Assert.Equal(new object[] { "OnUsrPermisos", 9, MTQService.UserPermisos.MTQAddAlarma | MTQService.UserPermisos.ModificarEventos }, m_Log.Next("OnUsrPermisos"));
		}

		[Fact]
		public void EventImageAndHistoryRepliesReachTheirEvents()
		{
			Planta();
			m_S.GetEventos(3, 7, RegEvento.EvtTipo.Todos, Ahora.AddDays(-1), Ahora, 100);
			Msg q = m_P.Read(EVENTOS);
			Assert.Equal(7, q.Cmd);
			m_P.Send(EVENTOS, 7, 3, w =>
			{
				// After three leading fields comes the record count, 1. Each record then holds its
				// time, type byte 3 (read as Mantenimiento), title and user.
				w.Write((byte)0); w.Write(0); w.Write(0); w.Write(1);
				w.Write(T(Ahora)); w.Write((byte)3); w.Str("Cambio de rodamiento"); w.Str("luis");
			});
			var e = m_Log.Next("OnHistorialEventos");
			RegEvento ev = ((ColeccionDeEventos)e[3])[0];
			Assert.Equal((Ahora, RegEvento.EvtTipo.Mantenimiento, "Cambio de rodamiento", "luis"), (ev.Fecha, ev.Tipo, ev.Titulo, ev.Usuario));
			// The record's machine is resolved from Cmd 7 to the loaded Maquina object itself.
			Assert.Same(m_S.Maquinas[0], ev.Maquina);

			m_S.GetEventoDesc(3, 7, Ahora);
			m_P.Read(EVENTO_DESC);
			m_P.Send(EVENTO_DESC, 7, 3, w => { w.Write(T(Ahora)); w.Str("Rodamiento lado acople"); });
			Assert.Equal(new object[] { "OnEventoDesc", 3, (short)7, Ahora, "Rodamiento lado acople" }, m_Log.Next("OnEventoDesc"));
			m_S.SetEventoNuevo(3, "luis", "y", 7, RegEvento.EvtTipo.Comentario, "Ruido", "Se oye");
			q = m_P.Read(EVENTO_NUEVO);
			Assert.Equal(("luis", "y", 1, "Ruido", "Se oye"), (q.R.Str(), q.R.Str(), q.R.ReadByte(), q.R.Str(), q.R.Str()));
			m_P.Send(EVENTO_NUEVO, 7, 3, w => { w.Write((byte)1); w.Write(T(Ahora)); });
			Assert.Equal(new object[] { "OnEventoNuevo", 3, (short)7, true, Ahora }, m_Log.Next("OnEventoNuevo"));
			m_S.SetEventoUpdate(3, "luis", "y", 7, Ahora, RegEvento.EvtTipo.Comentario, "Ruido", "Ya no");
			m_P.Read(EVENTO_UPDATE);
			m_P.Send(EVENTO_UPDATE, 7, 3, w => w.Write((byte)0));
			Assert.Equal(new object[] { "OnEventoUpdate", 3, (short)7, false }, m_Log.Next("OnEventoUpdate"));

			// Asks for 8192 bytes of group 1's picture. The request carries the group in Cmd, then
			// source byte 1 and the two ints.
			m_S.GetImagen(5, MTQService.ImgFuente.GrupoDeMaquinas, 1, 8192, 8192);
			q = m_P.Read(IMAGEN);
			Assert.Equal((1, 1, 8192, 8192), (q.Cmd, q.R.ReadByte(), q.R.ReadInt32(), q.R.ReadInt32()));
			byte[] trozo = Enumerable.Range(0, 8192).Select(i => (byte)i).ToArray();
			// The reply's 8192 is reported as the last event argument. Its chunk must arrive byte
			// for byte, with the source reported as Grupo.
			m_P.Send(IMAGEN, 1, 5, w => { w.Write((byte)1); w.Write(8192); w.Write(20000); w.Write(trozo); });
			e = m_Log.Next("OnGetImagen");
			Assert.Equal(new object[] { 5, MTQService.ImgFuente.Grupo, (short)1, 8192 }, new[] { e[1], e[2], e[3], e[5] });
			Assert.Equal(trozo, (byte[])e[4]);

			m_S.GetVariableList(7, MTQService.VarTipo.Dinamica, 0, 1, Ahora.AddHours(-1), Ahora, 500);
			q = m_P.Read(VARLIST);
			Assert.Equal((7, 0, 0, 0, 1), (q.Cmd, q.Idx, q.R.ReadByte(), q.R.ReadInt16(), q.R.ReadInt16()));
			// Two samples, each a time followed by a value. OnVariableList delivers values and
			// times as parallel arrays, followed by the request's machine, type, indexes and time
			// window.
			m_P.Send(VARLIST, 7, 0, w =>
			{
				w.Write((byte)0); w.Write((short)0); w.Write((short)1); w.Write(T(Ahora.AddHours(-1))); w.Write(T(Ahora)); w.Write(2);
				w.Write(T(Ahora.AddMinutes(-2))); w.Write(0.25f); w.Write(T(Ahora.AddMinutes(-1))); w.Write(0.5f);
			});
			e = m_Log.Next("OnVariableList");
			Assert.Equal(new[] { 0.25f, 0.5f }, (float[])e[1]);
			Assert.Equal(new[] { Ahora.AddMinutes(-2), Ahora.AddMinutes(-1) }, (DateTime[])e[2]);
			Assert.Equal(new object[] { (short)7, MTQService.VarTipo.Dinamica, (short)0, (short)1, Ahora.AddHours(-1), Ahora }, e.Skip(3).ToArray());
		}

		[Fact]
		public void DroppedOrBrokenConnection_RaisesOnLoggOut()
		{
			Planta();
			// Closing the socket under a live session is reported as ConnectionLost, through
			// OnLoggIn and then OnLoggOut.
			m_P.Close();
			Assert.Equal(MTQService.LIResultado.ConnectionLost, m_Log.Next("OnLoggIn")[1]);
			Assert.Equal(MTQService.LIResultado.ConnectionLost, m_Log.Next("OnLoggOut")[1]);

			Login(0);
			m_Log.Next("OnLoggIn");
			// An unrecognised code ends the session the same way a dropped socket does.
			m_P.Send(720711199, 0, 0, null);   // no such reply
			Assert.Equal(MTQService.LIResultado.ConnectionLost, m_Log.Next("OnLoggIn")[1]);
			m_Log.Next("OnLoggOut");

			Login(0);
			m_Log.Next("OnLoggIn");
			// A logout started by the client sends LOGOUT and reports OK.
			m_S.LoggOut();
			m_P.Read(LOGOUT);
			Assert.Equal(MTQService.LIResultado.OK, m_Log.Next("OnLoggOut")[1]);
		}
	}
}

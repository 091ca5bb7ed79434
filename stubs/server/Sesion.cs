// Stand-in for the monitoring server (not the product's server): one client's session. The first
// message must be LOGIN; then every request is answered with its own code, nComando and nIdx, in
// the layouts of 002_part/src/MTQService.cs, until LOGOUT or the connection ends.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net.Sockets;

namespace MonitorStandIn
{
	sealed class Sesion
	{
		const uint LOGIN = 720711150, LOGOUT = 720711151, PLANTA = 720711153, VARLIST = 720711154,
			ALARMAS = 720711156, ACK_MAQ = 720711157, ACK_INST = 720711159, SET_ALARMAS = 720711160,
			IMAGEN = 720711162, EVENTOS = 720711163, EVENTO_DESC = 720711164, EVENTO_NUEVO = 720711165,
			EVENTO_UPDATE = 720711166, ESTADOS = 720711167, MEDICIONES = 720711169, PERMISOS = 720711170,
			HORA = 720711171;
		const int MaxPayload = 262240;
		// MTQService.UserPermisos
		const int PermAlarma = 1, PermComentario = 2, PermDiagnostico = 4, PermAddAlarma = 8, PermModificarEventos = 16;
		// MTQService.SetResult
		const byte SetOK = 0, SetUsuarioInvalido = 1, SetSinPermiso = 2, SetVariableInexistente = 3,
			SetConfiguracionInvalida = 4, SetMaquinaInexistente = 5;

		readonly Servidor m_S;
		readonly Planta m_P;
		readonly TcpClient m_C;
		readonly NetworkStream m_N;
		readonly string m_Quien;

		public Sesion(Servidor s, TcpClient c)
		{
			m_S = s;
			m_P = s.Planta;
			m_C = c;
			m_C.NoDelay = true;
			m_N = c.GetStream();
			m_Quien = c.Client.RemoteEndPoint.ToString();
		}

		public void Atender()
		{
			Servidor.Log(m_Quien + ": conectado");
			try
			{
				uint code; short nc; int idx; byte[] data;
				if (!Leer(out code, out nc, out idx, out data) || code != LOGIN) return;
				var r = new Lector(data);
				string nombre = r.Str(), clave = r.Str();
				Usuario u = m_P.Validar(nombre, clave);
				// LIResultado: 0 OK, 5 UsuarioInvalido
				Responder(LOGIN, nc, idx, new Escritor().U8(u == null ? 5 : 0).I32(u == null ? 0 : u.Permisos));
				Servidor.Log(m_Quien + ": login " + nombre + (u == null ? " rechazado" : " aceptado"));
				if (u == null) return;
				while (Leer(out code, out nc, out idx, out data) && code != LOGOUT)
				{
					List<Escritor> respuestas;
					lock (m_S) respuestas = Respuestas(code, nc, new Lector(data));
					foreach (Escritor w in respuestas) Responder(code, nc, idx, w);
				}
			}
			catch (Exception ex) when (ex is IOException || ex is FormatoInvalido || ex is ObjectDisposedException)
			{
				Servidor.Log(m_Quien + ": " + (ex is FormatoInvalido ? "pedido mal formado" : ex.Message));
			}
			finally
			{
				m_C.Close();
				Servidor.Log(m_Quien + ": desconectado");
			}
		}

		#region Messages

		bool LeerTodo(byte[] b)
		{
			for (int n = 0; n < b.Length;)
			{
				int k = m_N.Read(b, n, b.Length - n);
				if (k <= 0) return false;
				n += k;
			}
			return true;
		}

		/// <summary>Header uint32 code | int16 nComando | int32 length | int32 nIdx, then the payload.</summary>
		bool Leer(out uint code, out short nc, out int idx, out byte[] data)
		{
			var h = new byte[14];
			code = 0; nc = 0; idx = 0; data = null;
			if (!LeerTodo(h)) return false;
			code = BitConverter.ToUInt32(h, 0);
			nc = BitConverter.ToInt16(h, 4);
			int len = BitConverter.ToInt32(h, 6);
			idx = BitConverter.ToInt32(h, 10);
			if (len < 0 || len > MaxPayload) return false;
			data = new byte[len];
			return LeerTodo(data);
		}

		/// <summary>One write per message, its header and body together.</summary>
		void Responder(uint code, short nc, int idx, Escritor payload)
		{
			byte[] body = payload.ToArray();
			byte[] m = new Escritor().I32((int)code).I16(nc).I32(body.Length).I32(idx).Bytes(body).ToArray();
			m_N.Write(m, 0, m.Length);
		}

		#endregion

		/// <summary>The replies to one request (none for a code this server does not serve).</summary>
		List<Escritor> Respuestas(uint code, short nc, Lector r)
		{
			var una = new List<Escritor>();
			Escritor w = new Escritor();
			una.Add(w);
			Maquina m = m_P.Maquina(nc);
			switch (code)
			{
				case PLANTA: return Plantas();
				case HORA: w.Time(Servidor.Ahora); break;
				case MEDICIONES: Mediciones(w, m); break;
				case ESTADOS:
					w.I16(m_P.Maquinas.Count());
					foreach (Maquina x in m_P.Maquinas) w.I16(x.Indice).U8(x.Estado(x.Medicion(Servidor.Ahora)));
					break;
				case ALARMAS: GetAlarmas(w, r); break;
				case ACK_MAQ: case ACK_INST: w.Bool(Reconocer(r, code == ACK_INST)); break;
				case SET_ALARMAS: w.U8(SetAlarmas(r, m)); break;
				case IMAGEN: GetImagen(w, r, nc); break;
				case EVENTOS: GetEventos(w, r, m); break;
				case EVENTO_DESC:
					long f = r.Time();
					Evento e = m_P.Eventos.FirstOrDefault(x => x.Maquina == m && x.Fecha == f);
					w.Time(f).Str(e == null ? "" : e.Descripcion);
					break;
				case EVENTO_NUEVO: EventoNuevo(w, r, m); break;
				case EVENTO_UPDATE: w.Bool(EventoUpdate(r, m)); break;
				case PERMISOS:
					Usuario u = m_P.Validar(r.Str(), r.Str());
					w.I32(u == null ? 0 : u.Permisos);
					break;
				case VARLIST: VariableList(w, r, m); break;
				default: una.Clear(); break;
			}
			return una;
		}

		/// <summary>PLANT: one message per group (i16 GroupCount, i16 GroupNumber, GROUP).</summary>
		List<Escritor> Plantas()
		{
			var r = new List<Escritor>();
			if (m_P.Grupos.Count == 0) r.Add(new Escritor().I16(0).I16(-1));
			for (int i = 0; i < m_P.Grupos.Count; i++)
			{
				Grupo g = m_P.Grupos[i];
				var w = new Escritor().I16(m_P.Grupos.Count).I16(i).I16(g.Indice).Str(g.Nombre).I32(Largo(g.Imagen)).I16(g.Maquinas.Count);
				foreach (Maquina m in g.Maquinas) EscribirMaquina(w, m);
				r.Add(w);
			}
			return r;
		}

		static int Largo(byte[] b) { return b == null ? 0 : b.Length; }

		static void EscribirMaquina(Escritor w, Maquina m)
		{
			w.I16(m.Indice).Str(m.Nombre).I32(m.Periodo).I32(m.Grabacion).I32(m.Analisis).I32(m.GrabacionAnalisis)
				.I32(m.GrabacionAnalisisAlarma).I32(m.TiempoEnAlarma).U8(m.TipoProceso).Str(m.Presente).Str(m.Ausente)
				.I32(Largo(m.Imagen)).F32(m.X).F32(m.Y);
			w.I16(m.Analogicas.Count);
			foreach (Senal s in m.Analogicas) w.I32(s.Id).Str(s.Nombre).Str(s.Unidad).F32(s.X).F32(s.Y).I32(s.Inst).I32(s.Ent).Cfg(s.Lim);
			w.I16(m.Digitales.Count);
			foreach (Senal s in m.Digitales) w.I32(s.Id).Str(s.Nombre).Str(s.Si).Str(s.No).F32(s.X).F32(s.Y).I32(s.Inst).I32(s.Ent);
			w.I16(m.Rpms.Count);
			foreach (Senal s in m.Rpms) w.I32(s.Id).Str(s.Nombre).F32(s.X).F32(s.Y).I32(s.Inst).I32(s.Ent).Cfg(s.Lim);
			w.I16(m.Puntos.Count);
			foreach (Punto p in m.Puntos)
			{
				w.I16(p.Numero).U8(p.Dir).Str(p.Nombre).F32(p.X).F32(p.Y).I32(p.Inst).I32(p.Ent).I16(p.RpmIndex).F32(p.Num).F32(p.Den);
				w.I16(p.Variables.Count);
				foreach (Senal s in p.Variables) w.I32(s.Id).Str(s.Nombre).Str(s.Unidad).I16(s.Proc).Cfg(s.Lim);
				w.I16(p.Parametros.Count);
				foreach (Senal s in p.Parametros) w.I32(s.Id).Str(s.Nombre).Str(s.Unidad).I16(s.VarIndex).Cfg(s.Lim);
				w.I16(p.Frecuencias.Count);
				foreach (var f in p.Frecuencias) w.Str(f.Item1).F32(f.Item2).Bool(f.Item3);
			}
			w.I16(m.Condiciones.Count);
			foreach (Condicion c in m.Condiciones)
			{
				w.U8(c.Clase).U8(c.Fuente).I16(c.Index).I16(c.Sub);
				switch (c.Clase)
				{
					case 0: w.Bool(c.Valor); break;
					case 1: w.F32(c.Inferior).F32(c.Superior); break;
					case 2: w.I32(c.Mediciones).F32(c.Variacion); break;
					case 3: w.F32(c.Inferior); break;
					default: w.F32(c.Superior); break;
				}
			}
		}

		/// <summary>VALUES: the machine's latest measurement, with each value's state against the current limits.</summary>
		static void Mediciones(Escritor w, Maquina m)
		{
			if (m == null) { w.I16(0).I16(0).I16(0).I16(0); return; }
			long t = m.Medicion(Servidor.Ahora);
			foreach (List<Senal> lista in new[] { m.Analogicas, m.Digitales, m.Rpms })
			{
				w.I16(lista.Count);
				foreach (Senal s in lista)
				{
					float v = s.Valor(t);
					if (s.Clase == Clase.Digital) w.Bool(v != 0).U8(64); else w.F32(v).U8(s.Estado(v));
				}
			}
			w.I16(m.Puntos.Count);
			foreach (Punto p in m.Puntos)
			{
				w.F32(m.Rpm(p, t));
				foreach (List<Senal> lista in new[] { p.Variables, p.Parametros })
				{
					w.I16(lista.Count);
					foreach (Senal s in lista) { float v = s.Valor(t); w.F32(v).U8(s.Estado(v)); }
				}
			}
		}

		void GetAlarmas(Escritor w, Lector r)
		{
			int tipo = r.U8();
			string maquina = r.Str();
			int rec = r.U8();
			long desde = r.Time(), hasta = r.Time();
			int cant = r.I32();
			var cuerpo = new Escritor();
			int n = 0;
			foreach (Alarma a in m_S.Buscar(tipo, maquina, rec, desde, hasta, cant))
			{
				var uno = new Escritor();
				a.Escribir(uno);
				if (65 + cuerpo.Largo + uno.Largo > MaxPayload) break;
				cuerpo.Bytes(uno.ToArray());
				n++;
			}
			w.I32(n).U8(tipo).U8(rec).Time(desde).Time(hasta).I32(cant).Bytes(new byte[47]).Bytes(cuerpo.ToArray());
		}

		/// <summary>Acknowledges the alarm that fits the request, for a user with the Alarma permission.</summary>
		bool Reconocer(Lector r, bool instrumento)
		{
			Usuario u = m_P.Validar(r.Str(), r.Str());
			long fecha = r.Time();
			string nombre = r.Str();
			int id = r.I32();
			r.Str();   // the variable's or sensor's name: the id tells it
			byte tipo = r.U8(), estado = r.U8();
			string comentario = r.Str();
			if (u == null || (u.Permisos & PermAlarma) == 0) return false;
			Alarma a = m_S.Alarmas.FirstOrDefault(x => x.Instrumento == instrumento && x.Fecha == fecha && x.Senal.Id == id
				&& x.Tipo == tipo && x.Estado == estado
				&& string.Equals(instrumento ? x.NombreInstrumento : x.Maquina.Nombre, nombre, StringComparison.OrdinalIgnoreCase));
			if (a == null) return false;
			if (!a.Reconocida)
			{
				a.Reconocida = true;
				a.Usuario = u.Nombre;
				a.Comentario = comentario;
				Servidor.Log(m_Quien + ": " + u.Nombre + " reconoce " + a.Maquina.Nombre + " / " + a.Senal.NombreAlarma);
			}
			return true;
		}

		/// <summary>New limits for an input, a point's variables or a parameter (VarTipo 1, 2, 0, 4).</summary>
		byte SetAlarmas(Lector r, Maquina m)
		{
			Usuario u = m_P.Validar(r.Str(), r.Str());
			int tipo = r.U8(), i = r.I16(), n = r.I16();
			var cfgs = new List<Limites>();
			for (int k = 0; k < n; k++) cfgs.Add(r.Cfg());
			if (u == null) return SetUsuarioInvalido;
			if ((u.Permisos & PermAddAlarma) == 0) return SetSinPermiso;
			if (m == null) return SetMaquinaInexistente;
			List<Senal> senales = null;
			if (tipo == 0) { if (i >= 0 && i < m.Puntos.Count) senales = m.Puntos[i].Variables; }
			else
			{
				List<Senal> lista = tipo == 1 ? m.Analogicas : tipo == 2 ? m.Rpms : tipo == 4 ? m.Parametros : null;
				if (lista != null && i >= 0 && i < lista.Count) senales = lista.GetRange(i, 1);
			}
			if (senales == null || senales.Count == 0) return SetVariableInexistente;
			if (cfgs.Count != senales.Count || cfgs.Any(c => !c.Valida())) return SetConfiguracionInvalida;
			for (int k = 0; k < cfgs.Count; k++)
			{
				cfgs[k].Fase = senales[k].Lim.Fase;   // the kind of alarm is the plant's
				senales[k].Lim = cfgs[k];
			}
			Servidor.Log(m_Quien + ": " + u.Nombre + " cambia los límites de " + m.Nombre + " / " + string.Join(", ", senales.Select(s => s.NombreAlarma)));
			return SetOK;
		}

		void GetImagen(Escritor w, Lector r, short indice)
		{
			int fuente = r.U8(), offset = r.I32(), len = r.I32();
			byte[] img = fuente == 1 ? m_P.Grupos.Where(g => g.Indice == indice).Select(g => g.Imagen).FirstOrDefault()
				: m_P.Maquinas.Where(x => x.Indice == indice).Select(x => x.Imagen).FirstOrDefault();
			int total = Largo(img);
			int n = offset < 0 || offset >= total ? 0 : Math.Max(0, Math.Min(Math.Min(len, total - offset), MaxPayload - 9));
			w.U8(fuente).I32(offset).I32(total);
			if (n > 0) w.Bytes(img, offset, n);
		}

		void GetEventos(Escritor w, Lector r, Maquina m)
		{
			int tipo = r.U8();
			long desde = r.Time(), hasta = r.Time();
			int cant = r.I32();
			List<Evento> lista = m_P.Eventos.Where(e => e.Maquina == m && (tipo == 0 || e.Tipo == tipo) && e.Fecha >= desde && e.Fecha <= hasta)
				.OrderByDescending(e => e.Fecha).Take(cant <= 0 ? int.MaxValue : cant).ToList();
			var cuerpo = new Escritor();
			int n = 0;
			foreach (Evento e in lista)
			{
				var uno = new Escritor().Time(e.Fecha).U8(e.Tipo).Str(e.Titulo).Str(e.Usuario);
				if (13 + cuerpo.Largo + uno.Largo > MaxPayload) break;
				cuerpo.Bytes(uno.ToArray());
				n++;
			}
			w.U8(tipo).Time(desde).Time(hasta).I32(n).Bytes(cuerpo.ToArray());
		}

		/// <summary>A comment needs EventoComentarioNuevo; a diagnostic or a maintenance EventoDiagnosticoNuevo.</summary>
		void EventoNuevo(Escritor w, Lector r, Maquina m)
		{
			Usuario u = m_P.Validar(r.Str(), r.Str());
			byte tipo = r.U8();
			string titulo = r.Str(), desc = r.Str();
			long fecha = Servidor.Ahora;
			bool ok = u != null && m != null && tipo >= 1 && tipo <= 3 && titulo.Trim() != ""
				&& (u.Permisos & (tipo == 1 ? PermComentario : PermDiagnostico)) != 0;
			if (ok)
			{
				while (m_P.Eventos.Any(e => e.Maquina == m && e.Fecha == fecha)) fecha++;   // (machine, date) names an event
				m_P.Eventos.Add(new Evento { Fecha = fecha, Maquina = m, Tipo = tipo, Titulo = titulo, Usuario = u.Nombre, Descripcion = desc });
				Servidor.Log(m_Quien + ": " + u.Nombre + " agrega un evento a " + m.Nombre + ": " + titulo);
			}
			w.Bool(ok).Time(ok ? fecha : 0);
		}

		/// <summary>Only the event's author may change it, and only with ModificarEventos.</summary>
		bool EventoUpdate(Lector r, Maquina m)
		{
			Usuario u = m_P.Validar(r.Str(), r.Str());
			long fecha = r.Time();
			byte tipo = r.U8();
			string titulo = r.Str(), desc = r.Str();
			Evento e = m_P.Eventos.FirstOrDefault(x => x.Maquina == m && x.Fecha == fecha);
			if (u == null || e == null || (u.Permisos & PermModificarEventos) == 0 || tipo < 1 || tipo > 3 || titulo.Trim() == ""
				|| !string.Equals(e.Usuario, u.Nombre, StringComparison.OrdinalIgnoreCase)) return false;
			e.Tipo = tipo;
			e.Titulo = titulo;
			e.Descripcion = desc;
			Servidor.Log(m_Quien + ": " + u.Nombre + " modifica un evento de " + m.Nombre + ": " + titulo);
			return true;
		}

		/// <summary>History of one value: evenly spaced samples of its rule between the dates (not past now),
		/// at most one per measurement period and at most the count asked.</summary>
		static void VariableList(Escritor w, Lector r, Maquina m)
		{
			int tipo = r.U8();
			short vi = r.I16(), vs = r.I16();
			long desde = r.Time(), hasta = r.Time();
			int max = r.I32();
			Senal s = null;
			if (m != null)
			{
				List<Senal> lista = tipo == 0 ? (vi >= 0 && vi < m.Puntos.Count ? m.Puntos[vi].Variables : null)
					: tipo == 1 ? m.Analogicas : tipo == 2 ? m.Rpms : tipo == 3 ? m.Digitales : tipo == 4 ? m.Parametros : null;
				int k = tipo == 0 ? vs : vi;
				if (lista != null && k >= 0 && k < lista.Count) s = lista[k];
			}
			long fin = Math.Min(hasta, Servidor.Ahora);
			long n = s == null || fin < desde ? 0 : Math.Min(Math.Min(max, (fin - desde) / m.Periodo + 1), (MaxPayload - 17) / 8);
			w.U8(tipo).I16(vi).I16(vs).Time(desde).Time(hasta).I32((int)Math.Max(0, n));
			for (long i = 0; i < n; i++)
			{
				long t = n == 1 ? fin : desde + (fin - desde) * i / (n - 1);
				w.Time(t).F32(s.Valor(t));
			}
		}
	}
}

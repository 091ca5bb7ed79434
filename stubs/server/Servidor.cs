// Stand-in for the monitoring server (not the product's server): the server's records. A scan
// evaluates every machine's rules once per measurement period (and, at start, over the last hours)
// and keeps an alarm record whenever a value stays past one of its current limits, or out of its
// measuring range (an instrument failure), for the machine's TiempoEnAlarma.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading;

namespace MonitorStandIn
{
	sealed class Alarma
	{
		public long Fecha;
		public bool Instrumento, Reconocida, Activa = true;
		public string Usuario = "", Comentario = "";
		public Maquina Maquina;
		public Senal Senal;
		public byte Estado;   // EEstadoAlrMaq (1 High, 2 HighHigh, 3 Low, 4 LowLow) or EEstadoAlrIst (0 FueraDeRango)
		public float Valor;

		// RegAlarmaMaquina.ETipoAlrMaq and RegAlarmaInstrumento.ETipoAlrIst, by Clase
		static readonly byte[] TiposMaq = { 0, 4, 3, 2, 5 }, TiposInst = { 1, 2, 3, 0, 0 };

		public byte Tipo { get { return (Instrumento ? TiposInst : TiposMaq)[(int)Senal.Clase]; } }
		public string NombreInstrumento { get { return "Instrumento " + (Senal.Punto == null ? Senal.Inst : Senal.Punto.Inst); } }

		/// <summary>The wire's ALARM layout.</summary>
		public void Escribir(Escritor w)
		{
			w.U8(Instrumento ? 1 : 0).Time(Fecha).Bool(Reconocida).Str(Usuario).Str(Comentario);
			if (Instrumento) w.Str(NombreInstrumento).I32(Senal.Id).U8(Tipo).Str(Senal.NombreAlarma).U8(Estado);
			else w.Str(Maquina.Nombre).I32(Senal.Id).U8(Tipo).Str(Senal.NombreAlarma).U8(Estado).F32(Valor).Str(Senal.Unidad);
		}
	}

	sealed class Servidor
	{
		public readonly Planta Planta;
		public readonly List<Alarma> Alarmas = new List<Alarma>();   // oldest first
		const int MaxAlarmas = 20000;
		bool m_EnVivo;

		public Servidor(Planta p) { Planta = p; }

		public static long Ahora { get { return DateTimeOffset.UtcNow.ToUnixTimeSeconds(); } }

		public static void Log(string s) { Console.WriteLine(DateTime.Now.ToString("HH:mm:ss ") + s); }

		/// <summary>Scans the last hours at once (so the history has alarms), then goes on live.</summary>
		public void IniciarBarrido()
		{
			long desde = Ahora - Planta.HorasDeHistoria * 3600L;
			foreach (Maquina m in Planta.Maquinas) m.UltimoBarrido = m.Medicion(desde) - m.Periodo;
			Barrer();
			Log(Alarmas.Count + " alarmas en las últimas " + Planta.HorasDeHistoria + " h");
			m_EnVivo = true;
			new Thread(() => { while (true) { Thread.Sleep(250); Barrer(); } }) { IsBackground = true, Name = "Barrido" }.Start();
		}

		void Barrer()
		{
			long ahora = Ahora;
			lock (this)
				foreach (Maquina m in Planta.Maquinas)
					for (long t = m.UltimoBarrido + m.Periodo; t <= m.Medicion(ahora); t += m.Periodo)
					{
						Revisar(m, t);
						m.UltimoBarrido = t;
					}
		}

		void Revisar(Maquina m, long t)
		{
			foreach (Senal s in m.Todas)
			{
				if (s.Lim == null) continue;   // digital inputs have no limits
				float v = s.Valor(t);
				int n = s.FueraDeRango(v) ? -1 : s.NivelDe(v);   // -1: instrument failure
				if (n != s.Nivel)
				{
					foreach (Alarma a in Alarmas.Where(x => x.Activa && x.Senal == s)) a.Activa = false;
					s.Nivel = n;
					s.NivelDesde = t;
					s.Registrada = false;
				}
				if (n != 0 && !s.Registrada && t - s.NivelDesde >= m.TiempoEnAlarma)
				{
					s.Registrada = true;
					Registrar(new Alarma { Fecha = t, Instrumento = n < 0, Maquina = m, Senal = s, Estado = (byte)Math.Max(0, n), Valor = v });
				}
			}
		}

		void Registrar(Alarma a)
		{
			int i = Alarmas.Count;   // kept in date order (the first scan goes machine by machine)
			while (i > 0 && Alarmas[i - 1].Fecha > a.Fecha) i--;
			Alarmas.Insert(i, a);
			if (Alarmas.Count > MaxAlarmas) Alarmas.RemoveRange(0, Alarmas.Count - MaxAlarmas);
			if (m_EnVivo)
				Log((a.Instrumento ? "falla de instrumento: " : "alarma: ") + a.Maquina.Nombre + " / " + a.Senal.NombreAlarma +
					" estado " + a.Estado + " valor " + a.Valor.ToString("0.###"));
		}

		/// <summary>Alarms by AlrTipo (0 machine, 1 instrument, 2 present machine alarms, 3 present
		/// instrument failures, other: all), machine name ("" all), AlrRec (0 pending, 1 acknowledged,
		/// 2 all) and dates, newest first, at most cant (0: no limit).</summary>
		public List<Alarma> Buscar(int tipo, string maquina, int rec, long desde, long hasta, int cant)
		{
			var r = new List<Alarma>();
			for (int i = Alarmas.Count - 1; i >= 0 && (cant <= 0 || r.Count < cant); i--)
			{
				Alarma a = Alarmas[i];
				bool pasa = tipo == 0 ? !a.Instrumento : tipo == 1 ? a.Instrumento : tipo == 2 ? !a.Instrumento && a.Activa
					: tipo == 3 ? a.Instrumento && a.Activa : true;
				if (pasa && (maquina == "" || string.Equals(maquina, a.Maquina.Nombre, StringComparison.OrdinalIgnoreCase))
					&& (rec == 2 || a.Reconocida == (rec == 1)) && a.Fecha >= desde && a.Fecha <= hasta)
					r.Add(a);
			}
			return r;
		}
	}
}

// Stand-in for the monitoring server (not the product's server): the plant, its users and the rules
// that stand in for the acquisition hardware, read from the data file (planta.xml). Every value is
// computed from its rule at a given time, so live values, states, alarms and history all agree.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.Serialization;
using System.Runtime.Serialization.Formatters.Binary;
using System.Xml.Linq;

namespace MonitorStandIn
{
	/// <summary>Alarm limits (the wire's cfg). With Fase, L..H is the allowed phase zone (degrees).</summary>
	sealed class Limites
	{
		public bool HHOn, HOn, LOn, LLOn, Fase;
		public float HH, H, L, LL, Max, Min;

		/// <summary>Enabled limits must keep LowLow &lt; Low &lt; High &lt; HighHigh inside the range.</summary>
		public bool Valida()
		{
			if (Fase) return true;
			if (Max <= Min) return false;
			var on = new List<float>();
			if (LLOn) on.Add(LL);
			if (LOn) on.Add(L);
			if (HOn) on.Add(H);
			if (HHOn) on.Add(HH);
			for (int i = 0; i < on.Count; i++)
				if (on[i] < Min || on[i] > Max || (i > 0 && on[i] <= on[i - 1])) return false;
			return true;
		}
	}

	enum Clase { Analogica, Digital, Rpm, Variable, Parametro }

	/// <summary>One value of a machine: an input, a point's dynamic variable or a parameter.</summary>
	sealed class Senal
	{
		public Clase Clase;
		public int Id, Inst, Ent, Proc;
		public string Nombre, Unidad = "", Si = "", No = "";
		public float X = -1, Y = -1;
		public Limites Lim;          // null for digital inputs
		public Punto Punto;          // for variables and parameters
		public short VarIndex = -1;  // a parameter's variable in its point
		// The rule: Base + Amp * sin(2 pi t / Per + Desfase) + Ruido * noise(t), t in seconds
		public double Base, Amp, Per = 60, Desfase, Ruido;
		public bool Cuadrada;        // a square wave instead: sin replaced by its sign
		// What the alarm scan last saw
		public int Nivel;            // -1 out of range, else NivelDe
		public long NivelDesde;
		public bool Registrada;

		/// <summary>The name an alarm record carries: a point's values are named with their point.</summary>
		public string NombreAlarma { get { return Punto == null ? Nombre : Punto.Nombre + " " + Nombre; } }

		public float Valor(long t)
		{
			double onda = Math.Sin(2 * Math.PI * t / Per + Desfase * Math.PI / 180);
			if (Cuadrada) onda = onda >= 0 ? 1 : -1;
			double v = Base + Amp * onda + Ruido * Ruido01(Id, t);
			switch (Clase)
			{
				case Clase.Digital: return v >= 0.5 ? 1 : 0;
				case Clase.Analogica: return (float)v;
				default:
					if (Proc == 1 || (Lim != null && Lim.Fase)) return (float)((v % 360 + 360) % 360);
					return (float)Math.Max(0, v);   // speeds and amplitudes are not negative
			}
		}

		/// <summary>Noise in -1..1, the same for the same value and second (history repeats itself).</summary>
		static double Ruido01(int id, long t)
		{
			ulong x = (ulong)t * 0x9E3779B97F4A7C15UL ^ (ulong)id * 0xBF58476D1CE4E5B9UL;
			x ^= x >> 31; x *= 0x94D049BB133111EBUL; x ^= x >> 29;
			return x % 20001 / 10000.0 - 1;
		}

		/// <summary>Outside the measuring range: an instrument failure, and the value is not valid.</summary>
		public bool FueraDeRango(float v)
		{
			return Lim != null && !Lim.Fase && Lim.Max > Lim.Min && (v > Lim.Max || v < Lim.Min);
		}

		/// <summary>Alarm code against the current limits: 0 Normal, 1 High, 2 HighHigh, 3 Low, 4 LowLow.</summary>
		public int NivelDe(float v)
		{
			var c = Lim;
			if (c == null) return 0;
			if (c.Fase)
			{
				if (!c.HOn || !c.LOn) return 0;
				bool dentro = c.L <= c.H ? v >= c.L && v <= c.H : v >= c.L || v <= c.H;
				return dentro ? 0 : 1;
			}
			if (c.HHOn && v > c.HH) return 2;
			if (c.HOn && v > c.H) return 1;
			if (c.LLOn && v < c.LL) return 4;
			if (c.LOn && v < c.L) return 3;
			return 0;
		}

		/// <summary>VarStatus byte: alarm code | 64 valid value, or 128 instrument failure.</summary>
		public byte Estado(float v)
		{
			return FueraDeRango(v) ? (byte)128 : (byte)(64 | NivelDe(v));
		}
	}

	sealed class Punto
	{
		public short Numero, RpmIndex = -1;
		public byte Dir = (byte)'H';
		public string Nombre;
		public float X = -1, Y = -1, Num = 1, Den = 1;
		public int Inst, Ent;
		public List<Senal> Variables = new List<Senal>(), Parametros = new List<Senal>();
		public List<Tuple<string, float, bool>> Frecuencias = new List<Tuple<string, float, bool>>();
	}

	/// <summary>A process condition: Clase 0 Booleana, 1 Entre, 2 Estable, 3 Mayor, 4 Menor.</summary>
	sealed class Condicion
	{
		public byte Clase, Fuente;   // Fuente: the wire's VarTipo (0 point variable, 1 analog, 2 rpm, 3 digital)
		public short Index, Sub;
		public Senal Senal;
		public bool Valor;
		public float Inferior, Superior, Variacion;
		public int Mediciones;

		public bool Cumple(long t, int periodo)
		{
			float v = Senal.Valor(t);
			switch (Clase)
			{
				case 0: return v >= 0.5 == Valor;
				case 1: return v >= Inferior && v <= Superior;
				case 2:
					float lo = v, hi = v;
					for (int k = 1; k < Mediciones; k++) { float w = Senal.Valor(t - k * periodo); lo = Math.Min(lo, w); hi = Math.Max(hi, w); }
					return hi - lo <= Variacion;
				case 3: return v > Inferior;
				default: return v < Superior;
			}
		}
	}

	sealed class Maquina
	{
		public short Indice;
		public string Nombre, Presente = "", Ausente = "";
		public int Periodo = 1, Grabacion = 60, Analisis = 600, GrabacionAnalisis = 3600, GrabacionAnalisisAlarma = 600, TiempoEnAlarma = 5;
		public byte TipoProceso;     // 0 And, 1 Or
		public float X = -1, Y = -1;
		public byte[] Imagen;
		public List<Senal> Analogicas = new List<Senal>(), Digitales = new List<Senal>(), Rpms = new List<Senal>();
		public List<Punto> Puntos = new List<Punto>();
		public List<Senal> Parametros = new List<Senal>();   // every point's, in order
		public List<Condicion> Condiciones = new List<Condicion>();
		public long UltimoBarrido;

		/// <summary>Every value in VALUES order: analog, digital, rpm, then per point its variables and parameters.</summary>
		public IEnumerable<Senal> Todas
		{
			get { return Analogicas.Concat(Digitales).Concat(Rpms).Concat(Puntos.SelectMany(p => p.Variables.Concat(p.Parametros))); }
		}

		/// <summary>The time of the latest measurement: measurements are taken once per period.</summary>
		public long Medicion(long ahora) { return ahora - ahora % Periodo; }

		public float Rpm(Punto p, long t)
		{
			return p.RpmIndex < 0 ? 0 : Rpms[p.RpmIndex].Valor(t) * p.Num / (p.Den == 0 ? 1 : p.Den);
		}

		/// <summary>MaqStatus byte: bits 0-1 worst alarm (1 Alarma, 2 Peligro), bit 2 instrument
		/// failure, bits 3-4 process (1 Parada, 2 Funcionando; 0 without conditions).</summary>
		public byte Estado(long t)
		{
			int alarma = 0;
			bool falla = false;
			foreach (Senal s in Todas)
			{
				float v = s.Valor(t);
				if (s.FueraDeRango(v)) { falla = true; continue; }
				int n = s.NivelDe(v);
				alarma = Math.Max(alarma, n == 0 ? 0 : n == 2 || n == 4 ? 2 : 1);
			}
			int proceso = 0;
			if (Condiciones.Count > 0)
			{
				bool presente = TipoProceso == 0 ? Condiciones.All(c => c.Cumple(t, Periodo)) : Condiciones.Any(c => c.Cumple(t, Periodo));
				proceso = presente ? 2 : 1;
			}
			return (byte)(alarma | (falla ? 4 : 0) | proceso << 3);
		}
	}

	sealed class Grupo
	{
		public short Indice;
		public string Nombre;
		public byte[] Imagen;
		public List<Maquina> Maquinas = new List<Maquina>();
	}

	sealed class Usuario
	{
		public string Nombre, Clave;
		public int Permisos;
	}

	sealed class Evento
	{
		public long Fecha;
		public Maquina Maquina;
		public byte Tipo;   // 1 Comentario, 2 Diagnostico, 3 Mantenimiento
		public string Titulo, Usuario, Descripcion;
	}

	/// <summary>A picture as the client expects it: a BinaryFormatter stream of a System.Drawing.Bitmap,
	/// whose serialized form is its encoded picture under "Data".</summary>
	[Serializable]
	sealed class BitmapSerializado : ISerializable
	{
		readonly byte[] m_Png;
		public BitmapSerializado(byte[] png) { m_Png = png; }

		public void GetObjectData(SerializationInfo info, StreamingContext context)
		{
			info.FullTypeName = "System.Drawing.Bitmap";
			info.AssemblyName = "System.Drawing, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a";
			info.AddValue("Data", m_Png, typeof(byte[]));
		}

		public static byte[] Serializar(byte[] png)
		{
			var ms = new MemoryStream();
			new BinaryFormatter().Serialize(ms, new BitmapSerializado(png));
			return ms.ToArray();
		}
	}

	sealed class Planta
	{
		public int Puerto = 2500, HorasDeHistoria = 2;
		public List<Usuario> Usuarios = new List<Usuario>();
		public List<Grupo> Grupos = new List<Grupo>();
		public List<Evento> Eventos = new List<Evento>();
		public IEnumerable<Maquina> Maquinas { get { return Grupos.SelectMany(g => g.Maquinas); } }

		public Maquina Maquina(int indice) { return Maquinas.FirstOrDefault(m => m.Indice == indice); }

		/// <summary>The user with that name and password, or null.</summary>
		public Usuario Validar(string nombre, string clave)
		{
			return Usuarios.FirstOrDefault(u => string.Equals(u.Nombre, nombre, StringComparison.OrdinalIgnoreCase) && u.Clave == clave);
		}

		#region Reading the data file

		static readonly string[] NombresDePermisos = { "Alarma", "EventoComentarioNuevo", "EventoDiagnosticoNuevo", "MTQAddAlarma", "ModificarEventos" };
		static readonly string[] NombresDeCondiciones = { "Booleana", "Entre", "Estable", "Mayor", "Menor" };
		static readonly string[] NombresDeEventos = { "", "Comentario", "Diagnostico", "Mantenimiento" };

		static string A(XElement e, string n, string def = "") { var a = e.Attribute(n); return a == null ? def : a.Value; }
		static float F(XElement e, string n, float def = 0) { var a = e.Attribute(n); return a == null ? def : float.Parse(a.Value, CultureInfo.InvariantCulture); }
		static int I(XElement e, string n, int def = 0) { var a = e.Attribute(n); return a == null ? def : int.Parse(a.Value, CultureInfo.InvariantCulture); }

		static int Nombre(string[] nombres, string valor, string que)
		{
			int i = Array.FindIndex(nombres, n => string.Equals(n, valor.Trim(), StringComparison.OrdinalIgnoreCase));
			if (i < 0) throw new FormatException(que + " desconocido: " + valor);
			return i;
		}

		public static Planta Cargar(string archivo)
		{
			string dir = Path.GetDirectoryName(Path.GetFullPath(archivo));
			XElement raiz = XDocument.Load(archivo).Root;
			var p = new Planta { Puerto = I(raiz, "puerto", 2500), HorasDeHistoria = I(raiz, "historia", 2) };
			foreach (XElement u in raiz.Elements("usuario"))
			{
				int permisos = 0;
				foreach (string n in A(u, "permisos").Split(new[] { ',', ' ' }, StringSplitOptions.RemoveEmptyEntries))
					permisos |= 1 << Nombre(NombresDePermisos, n, "permiso");
				p.Usuarios.Add(new Usuario { Nombre = A(u, "nombre"), Clave = A(u, "clave"), Permisos = permisos });
			}
			int id = 1;
			short indiceMaq = 1;
			foreach (XElement ge in raiz.Elements("grupo"))
			{
				var g = new Grupo { Indice = (short)I(ge, "indice", p.Grupos.Count), Nombre = A(ge, "nombre"), Imagen = Imagen(dir, A(ge, "imagen")) };
				foreach (XElement me in ge.Elements("maquina"))
					g.Maquinas.Add(LeerMaquina(me, dir, (short)I(me, "indice", indiceMaq++), ref id));
				p.Grupos.Add(g);
			}
			foreach (XElement ev in raiz.Elements("evento"))
			{
				Maquina m = p.Maquinas.FirstOrDefault(x => x.Nombre == A(ev, "maquina"));
				if (m == null) throw new FormatException("evento de una máquina desconocida: " + A(ev, "maquina"));
				p.Eventos.Add(new Evento
				{
					Fecha = DateTimeOffset.UtcNow.ToUnixTimeSeconds() - (long)(F(ev, "hace") * 3600), Maquina = m,
					Tipo = (byte)Nombre(NombresDeEventos, A(ev, "tipo"), "tipo de evento"), Titulo = A(ev, "titulo"),
					Usuario = A(ev, "usuario"), Descripcion = ev.Value.Trim()
				});
			}
			return p;
		}

		static byte[] Imagen(string dir, string archivo)
		{
			return archivo == "" ? null : BitmapSerializado.Serializar(File.ReadAllBytes(Path.Combine(dir, archivo)));
		}

		static Maquina LeerMaquina(XElement e, string dir, short indice, ref int id)
		{
			var m = new Maquina
			{
				Indice = indice, Nombre = A(e, "nombre"), Periodo = Math.Max(1, I(e, "medicion", 1)), Grabacion = I(e, "grabacion", 60),
				Analisis = I(e, "analisis", 600), GrabacionAnalisis = I(e, "grabacionAnalisis", 3600),
				GrabacionAnalisisAlarma = I(e, "grabacionAnalisisAlarma", 600), TiempoEnAlarma = I(e, "tiempoEnAlarma", 5),
				TipoProceso = (byte)(A(e, "proceso", "And").Equals("Or", StringComparison.OrdinalIgnoreCase) ? 1 : 0),
				Presente = A(e, "presente"), Ausente = A(e, "ausente"), X = F(e, "x", -1), Y = F(e, "y", -1), Imagen = Imagen(dir, A(e, "imagen"))
			};
			foreach (XElement x in e.Elements("analogica")) m.Analogicas.Add(LeerSenal(x, Clase.Analogica, id++));
			foreach (XElement x in e.Elements("digital")) m.Digitales.Add(LeerSenal(x, Clase.Digital, id++));
			foreach (XElement x in e.Elements("rpm")) m.Rpms.Add(LeerSenal(x, Clase.Rpm, id++));
			foreach (XElement pe in e.Elements("punto"))
			{
				var p = new Punto
				{
					Numero = (short)I(pe, "numero", m.Puntos.Count + 1), Dir = (byte)A(pe, "dir", "H")[0], Nombre = A(pe, "nombre"),
					X = F(pe, "x", -1), Y = F(pe, "y", -1), Inst = I(pe, "inst"), Ent = I(pe, "ent"), Num = F(pe, "num", 1), Den = F(pe, "den", 1),
					RpmIndex = (short)m.Rpms.FindIndex(r => r.Nombre == A(pe, "rpm"))
				};
				foreach (XElement x in pe.Elements("variable")) { var s = LeerSenal(x, Clase.Variable, id++); s.Punto = p; p.Variables.Add(s); }
				foreach (XElement x in pe.Elements("parametro"))
				{
					var s = LeerSenal(x, Clase.Parametro, id++);
					s.Punto = p;
					s.VarIndex = (short)p.Variables.FindIndex(v => v.Nombre == A(x, "variable"));
					if (s.Unidad == "" && s.VarIndex >= 0) s.Unidad = p.Variables[s.VarIndex].Unidad;
					p.Parametros.Add(s);
					m.Parametros.Add(s);
				}
				foreach (XElement x in pe.Elements("frecuencia"))
					p.Frecuencias.Add(Tuple.Create(A(x, "nombre"), F(x, "frecuencia"), I(x, "ordenes") != 0));
				m.Puntos.Add(p);
			}
			foreach (XElement x in e.Elements("condicion")) m.Condiciones.Add(LeerCondicion(x, m));
			return m;
		}

		static Senal LeerSenal(XElement e, Clase clase, int id)
		{
			var s = new Senal
			{
				Clase = clase, Id = I(e, "id", id), Nombre = A(e, "nombre"), Unidad = A(e, "unidad", clase == Clase.Rpm ? "rpm" : ""),
				X = F(e, "x", -1), Y = F(e, "y", -1), Inst = I(e, "inst"), Ent = I(e, "ent"), Proc = I(e, "proc"),
				Si = A(e, "si"), No = A(e, "no"),
				Base = F(e, "base"), Amp = F(e, "amp"), Per = Math.Max(1, F(e, "per", 60)), Desfase = F(e, "desfase"), Ruido = F(e, "ruido"),
				Cuadrada = A(e, "onda") == "cuadrada"
			};
			if (clase != Clase.Digital)
			{
				// A limit is enabled when its attribute is there; alarmaFase makes l..h the allowed phase zone.
				s.Lim = new Limites
				{
					HHOn = e.Attribute("hh") != null, HOn = e.Attribute("h") != null, LOn = e.Attribute("l") != null, LLOn = e.Attribute("ll") != null,
					HH = F(e, "hh"), H = F(e, "h"), L = F(e, "l"), LL = F(e, "ll"), Min = F(e, "min"), Max = F(e, "max"), Fase = I(e, "alarmaFase") != 0
				};
				if (!s.Lim.Valida()) throw new FormatException("límites inválidos: " + s.Nombre);
			}
			return s;
		}

		/// <summary>senal names an input of the machine, or "point/variable" for a point's dynamic variable.</summary>
		static Condicion LeerCondicion(XElement e, Maquina m)
		{
			var c = new Condicion
			{
				Clase = (byte)Nombre(NombresDeCondiciones, A(e, "clase"), "clase de condición"), Valor = A(e, "valor", "1") != "0",
				Inferior = F(e, "inferior"), Superior = F(e, "superior"), Mediciones = I(e, "mediciones", 5), Variacion = F(e, "variacion")
			};
			string n = A(e, "senal");
			string[] pv = n.Split('/');
			int i;
			if ((i = m.Analogicas.FindIndex(s => s.Nombre == n)) >= 0) { c.Fuente = 1; c.Index = (short)i; c.Senal = m.Analogicas[i]; }
			else if ((i = m.Rpms.FindIndex(s => s.Nombre == n)) >= 0) { c.Fuente = 2; c.Index = (short)i; c.Senal = m.Rpms[i]; }
			else if ((i = m.Digitales.FindIndex(s => s.Nombre == n)) >= 0) { c.Fuente = 3; c.Index = (short)i; c.Senal = m.Digitales[i]; }
			else if (pv.Length == 2 && (i = m.Puntos.FindIndex(p => p.Nombre == pv[0])) >= 0 &&
				(c.Sub = (short)m.Puntos[i].Variables.FindIndex(v => v.Nombre == pv[1])) >= 0)
			{ c.Fuente = 0; c.Index = (short)i; c.Senal = m.Puntos[i].Variables[c.Sub]; }
			else throw new FormatException("condición de " + m.Nombre + ": señal desconocida " + n);
			return c;
		}

		#endregion
	}
}

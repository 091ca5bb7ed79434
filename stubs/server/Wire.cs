// Stand-in for the monitoring server (not the product's server): reads and writes the payloads of
// the wire format that 002_part/src/MTQService.cs documents (little-endian; str = u16 byte count +
// UTF-8; time = i32 time_t; cfg = u8 enables + six f32).
using System;
using System.IO;
using System.Text;

namespace MonitorStandIn
{
	/// <summary>A request whose payload does not fit its layout: the session ends.</summary>
	sealed class FormatoInvalido : Exception { }

	sealed class Lector
	{
		readonly byte[] m_B;
		int m_P;

		public Lector(byte[] b) { m_B = b; }

		byte[] Tomar(int n)
		{
			if (n < 0 || m_P + n > m_B.Length) throw new FormatoInvalido();
			var r = new byte[n];
			Array.Copy(m_B, m_P, r, 0, n);
			m_P += n;
			return r;
		}

		public byte U8() { return Tomar(1)[0]; }
		public short I16() { return BitConverter.ToInt16(Tomar(2), 0); }
		public int I32() { return BitConverter.ToInt32(Tomar(4), 0); }
		public float F32() { return BitConverter.ToSingle(Tomar(4), 0); }
		public long Time() { return I32(); }
		public string Str() { int n = (ushort)I16(); return Encoding.UTF8.GetString(Tomar(n)); }

		public Limites Cfg()
		{
			byte f = U8();
			return new Limites
			{
				HHOn = (f & 1) != 0, HOn = (f & 2) != 0, LOn = (f & 4) != 0, LLOn = (f & 8) != 0, Fase = (f & 16) != 0,
				HH = F32(), H = F32(), L = F32(), LL = F32(), Max = F32(), Min = F32()
			};
		}
	}

	sealed class Escritor
	{
		readonly MemoryStream m_S = new MemoryStream();

		public int Largo { get { return (int)m_S.Length; } }
		public byte[] ToArray() { return m_S.ToArray(); }

		public Escritor Bytes(byte[] b) { m_S.Write(b, 0, b.Length); return this; }
		public Escritor Bytes(byte[] b, int desde, int n) { m_S.Write(b, desde, n); return this; }
		public Escritor U8(int v) { m_S.WriteByte((byte)v); return this; }
		public Escritor Bool(bool v) { return U8(v ? 1 : 0); }
		public Escritor I16(int v) { return Bytes(BitConverter.GetBytes((short)v)); }
		public Escritor I32(int v) { return Bytes(BitConverter.GetBytes(v)); }
		public Escritor F32(float v) { return Bytes(BitConverter.GetBytes(v)); }
		public Escritor Time(long v) { return I32((int)v); }

		public Escritor Str(string s)
		{
			byte[] b = Encoding.UTF8.GetBytes(s ?? "");
			return I16(b.Length).Bytes(b);
		}

		public Escritor Cfg(Limites c)
		{
			c = c ?? new Limites();
			int f = (c.HHOn ? 1 : 0) | (c.HOn ? 2 : 0) | (c.LOn ? 4 : 0) | (c.LLOn ? 8 : 0) | (c.Fase ? 16 : 0);
			return U8(f).F32(c.HH).F32(c.H).F32(c.L).F32(c.LL).F32(c.Max).F32(c.Min);
		}
	}
}

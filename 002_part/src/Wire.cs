/*
 * Converts payloads between raw bytes and typed values in one fixed layout. Integers are
 * little-endian, and strings are a 16-bit byte length followed by UTF-8. Times are 32-bit time_t
 * values converted through TimeT, and alarm limits are a flag byte followed by six floats.
 * WireReader moves a cursor over a pointer and throws WireException on any read that would pass
 * the end. WireWriter appends to a MemoryStream through chained calls, and their order must mirror
 * the reader's.
 */
using System;
using System.IO;
using System.Text;
using Dalnolix.MTQOnLine.Entity;

namespace Dalnolix.MTQOnLine
{
	/// <summary>A payload that does not fit the layout of its reply.</summary>
	internal sealed class WireException : Exception { }

	/// <summary>Reads a payload in MTQService's wire format (little-endian, UTF-8 strings, time_t).</summary>
	internal sealed unsafe class WireReader
	{
		private readonly byte* m_P;
		private readonly int m_Len;
		/// <summary>
		/// Bytes consumed so far. It only grows, and Take keeps it at or below m_Len, so Left never
		/// goes negative.
		/// </summary>
		private int m_Pos;

		public WireReader(sbyte* data, int len) { m_P = (byte*)data; m_Len = len; }

		public int Left { get { return m_Len - m_Pos; } }

		private byte* Take(int n)
		{
			// With 3 bytes left, an I32 read throws here before m_Pos moves, so a short payload
			// can never be read past its end.
			if (n < 0 || n > Left) throw new WireException();
			byte* q = m_P + m_Pos;
			m_Pos += n;
			return q;
		}

		public void Skip(int n) { Take(n); }
		public byte U8() { return *Take(1); }
		public bool Bool() { return U8() != 0; }
		public short I16() { byte* q = Take(2); return (short)(q[0] | q[1] << 8); }
		public int I32() { byte* q = Take(4); return q[0] | q[1] << 8 | q[2] << 16 | q[3] << 24; }
		public float F32() { int v = I32(); return *(float*)&v; }
		public DateTime Time() { return TimeT.GetDateFormTimeT(I32()); }

		/// <summary>An element count (i16, not negative).</summary>
		public int Count()
		{
			int n = I16();
			if (n < 0) throw new WireException();
			return n;
		}

		public string Str()
		{
			// The prefix is read as unsigned, so 0xFFFF means 65535 bytes, not -1. A zero length
			// skips Take and returns an empty string.
			int n = (ushort)I16();
			return n == 0 ? "" : Encoding.UTF8.GetString(Take(n), n);
		}

		public byte[] Bytes(int n)
		{
			byte* q = Take(n);
			var b = new byte[n];
			for (int i = 0; i < n; i++) b[i] = q[i];
			return b;
		}

		public void Cfg(AlrConfig c)
		{
			byte f = U8();
			c.HighHighEnable = (f & 1) != 0;
			c.HighEnable = (f & 2) != 0;
			c.LowEnable = (f & 4) != 0;
			c.LowLowEnable = (f & 8) != 0;
			c.AlarmaDeFase = (f & 16) != 0;
			c.HighHigh = F32();
			c.High = F32();
			c.Low = F32();
			c.LowLow = F32();
			c.RangoMax = F32();
			c.RangoMin = F32();
		}
	}

	/// <summary>Writes a payload in MTQService's wire format.</summary>
	internal sealed class WireWriter
	{
		private readonly MemoryStream m_S = new MemoryStream();

		public byte[] ToArray() { return m_S.ToArray(); }

		public WireWriter Bytes(byte[] b) { m_S.Write(b, 0, b.Length); return this; }
		public WireWriter U8(byte v) { m_S.WriteByte(v); return this; }
		public WireWriter I16(short v) { return U8((byte)v).U8((byte)(v >> 8)); }
		/// <summary>
		/// The low half is written first, so 0x01020304 goes out as the bytes 04 03 02 01, matching
		/// the shifts in WireReader.I32.
		/// </summary>
		public WireWriter I32(int v) { return I16((short)v).I16((short)(v >> 16)); }
		public unsafe WireWriter F32(float v) { return I32(*(int*)&v); }
		public WireWriter Time(DateTime v) { return I32((int)TimeT.GetTimeTFormDate(v)); }

		public WireWriter Str(string s)
		{
			byte[] b = Encoding.UTF8.GetBytes(s ?? "");
			// The length goes out through a short cast. For example, 40000 becomes -25536, whose
			// two bytes read back as 40000 because WireReader.Str reads them as ushort.
			if (b.Length > ushort.MaxValue) Array.Resize(ref b, ushort.MaxValue);
			return I16((short)b.Length).Bytes(b);
		}

		public WireWriter Cfg(AlrConfig c)
		{
			int f = (c.HighHighEnable ? 1 : 0) | (c.HighEnable ? 2 : 0) | (c.LowEnable ? 4 : 0) |
				(c.LowLowEnable ? 8 : 0) | (c.AlarmaDeFase ? 16 : 0);
			return U8((byte)f).F32(c.HighHigh).F32(c.High).F32(c.Low).F32(c.LowLow).F32(c.RangoMax).F32(c.RangoMin);
		}
	}
}

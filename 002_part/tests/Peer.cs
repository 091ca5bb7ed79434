/*
 * Test support for the session tests. Peer listens on a loopback port chosen by the system,
 * accepts one client per Accept call and exchanges framed messages with it. Wire holds the message
 * codes and the string, limits and time encodings the client uses. Log queues every MTQService
 * event so a test can await them in order. Test parallelization is switched off for the whole
 * assembly.
 */
using System;
using System.Collections.Concurrent;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using Dalnolix.MTQOnLine;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace DalnolixMTQOnLine.Tests
{
	/// <summary>One message read by the peer: header fields and a reader over the payload.</summary>
	sealed class Msg
	{
		public uint Code; public short Cmd; public int Idx; public BinaryReader R;
	}

	/// <summary>Plays the server's side of the wire on a loopback port.</summary>
	sealed class Peer : IDisposable
	{
		/// <summary>
		/// Port 0 lets the system pick a free port, which the Port property reads back.
		/// </summary>
		readonly TcpListener m_L = new TcpListener(IPAddress.Loopback, 0);
		TcpClient m_C;
		BinaryReader m_R;
		BinaryWriter m_W;

		public Peer() { m_L.Start(); }
		public short Port { get { return (short)((IPEndPoint)m_L.LocalEndpoint).Port; } }

		public void Accept()
		{
			var t = m_L.AcceptTcpClientAsync();
			Assert.True(t.Wait(5000), "the client did not connect");
			m_C = t.Result;
			// Reads that wait longer than 5 s fail instead of blocking the test forever.
			m_C.ReceiveTimeout = 5000;
			m_R = new BinaryReader(m_C.GetStream());
			m_W = new BinaryWriter(m_C.GetStream());
		}

		public Msg Read(uint code)
		{
			// The frame header is a uint code, a short command, an int payload length and an int
			// request index, 14 bytes in all, followed by the payload.
			var m = new Msg { Code = m_R.ReadUInt32(), Cmd = m_R.ReadInt16() };
			int len = m_R.ReadInt32();
			m.Idx = m_R.ReadInt32();
			// The whole payload is read into memory so the test can parse its fields afterwards
			// without touching the socket.
			m.R = new BinaryReader(new MemoryStream(m_R.ReadBytes(len)));
			// The code is checked only after the whole frame has been consumed.
			Assert.Equal(code, m.Code);
			return m;
		}

		public void Send(uint code, short cmd, int idx, Action<BinaryWriter> body)
		{
			var ms = new MemoryStream();
			// A null body produces an empty payload, sent with length 0.
			body?.Invoke(new BinaryWriter(ms));
			byte[] b = ms.ToArray();
			var m = new BinaryWriter(new MemoryStream());
			m.Write(code); m.Write(cmd); m.Write(b.Length); m.Write(idx); m.Write(b);
			m_W.Write(((MemoryStream)m.BaseStream).ToArray());   // one write per message, as a server does
		}

		public void Close() { m_C?.Close(); }
		public void Dispose() { Close(); m_L.Stop(); }
	}

	static class Wire
	{
		public const uint LOGIN = 720711150, LOGOUT = 720711151, PLANTA = 720711153, VARLIST = 720711154,
			ALARMAS = 720711156, ACK_MAQ = 720711157, ACK_INST = 720711159, SET_ALARMAS = 720711160,
			IMAGEN = 720711162, EVENTOS = 720711163, EVENTO_DESC = 720711164, EVENTO_NUEVO = 720711165,
			EVENTO_UPDATE = 720711166, ESTADOS = 720711167, EST_VARIABLES = 720711168, MEDICIONES = 720711169,
			PERMISOS = 720711170, HORA = 720711171;

		/// <summary>
		/// BinaryWriter.Write(string) would prefix a 7-bit encoded length. Strings are written here
		/// with a 16-bit length instead, to match WireReader.Str.
		/// </summary>
		public static void Str(this BinaryWriter w, string s)
		{
			byte[] b = Encoding.UTF8.GetBytes(s);
			w.Write((ushort)b.Length); w.Write(b);
		}

		public static string Str(this BinaryReader r) { return Encoding.UTF8.GetString(r.ReadBytes(r.ReadUInt16())); }

		/// <summary>Alarm limits: enable bits, then HighHigh, High, Low, LowLow, RangoMax, RangoMin.</summary>
		public static void Cfg(this BinaryWriter w, byte flags, float hh, float h, float l, float ll, float max, float min)
		{
			// Field order matches WireReader.Cfg: flags, then HighHigh, High, Low, LowLow,
			// RangoMax and RangoMin.
			w.Write(flags); w.Write(hh); w.Write(h); w.Write(l); w.Write(ll); w.Write(max); w.Write(min);
		}

		/// <summary>
		/// Uses the same conversion as WireWriter.Time, so a test can compare sent timestamps as
		/// plain ints.
		/// </summary>
		public static int T(DateTime d) { return (int)Dalnolix.MTQOnLine.Entity.TimeT.GetTimeTFormDate(d); }
	}

	/// <summary>Every event of an MTQService, in the order raised, as (name, arguments...).</summary>
	sealed class Log
	{
		/// <summary>
		/// Events are queued from whichever thread raises them and taken off by the test thread.
		/// </summary>
		readonly BlockingCollection<object[]> m_Q = new BlockingCollection<object[]>();

		public Log(MTQService s)
		{
			s.OnLoggIn += (r, p) => Add("OnLoggIn", r, p);
			s.OnLoggOut += r => Add("OnLoggOut", r);
			s.OnLoadFinish += () => Add("OnLoadFinish");
			s.OnServerTime += (i, f) => Add("OnServerTime", i, f);
			s.OnGetMediciones += (i, m) => Add("OnGetMediciones", i, m);
			s.OnGetEstadoDeMaquinas += i => Add("OnGetEstadoDeMaquinas", i);
			s.OnGetImagen += (i, f, x, b, o) => Add("OnGetImagen", i, f, x, b, o);
			s.OnUsrPermisos += (i, p) => Add("OnUsrPermisos", i, p);
			s.OnAlarmasList += (i, a) => Add("OnAlarmasList", i, a);
			s.OnAckAlarma += (i, r) => Add("OnAckAlarma", i, r);
			s.OnSetAlarmas += (i, m, r) => Add("OnSetAlarmas", i, m, r);
			s.OnHistorialEventos += (i, m, e) => Add("OnHistorialEventos", i, m, e);
			s.OnEventoDesc += (i, m, f, d) => Add("OnEventoDesc", i, m, f, d);
			s.OnEventoNuevo += (i, m, r, f) => Add("OnEventoNuevo", i, m, r, f);
			s.OnEventoUpdate += (i, m, r) => Add("OnEventoUpdate", i, m, r);
			s.OnVariableList += (v, t, m, k, x, y, d, h) => Add("OnVariableList", v, t, m, k, x, y, d, h);
		}

		void Add(params object[] e) { m_Q.Add(e); }

		/// <summary>The next event, which must be the one named.</summary>
		public object[] Next(string name)
		{
			object[] e;
			// Waits up to 5 s. A missing event, or one with a different name, fails the test and
			// prints what arrived.
			Assert.True(m_Q.TryTake(out e, 5000), "no event, expected " + name);
			Assert.True(name == (string)e[0], "expected " + name + ", got " + string.Join(" ", e));
			return e;
		}
	}
}

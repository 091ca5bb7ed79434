// Stand-in for the monitoring server (not the product's server) that TelraTo.exe connects to.
// Usage: mono MonitorStandIn.exe [port] [data file]   (defaults: the data file's puerto, else 2500;
// planta.xml beside the program). Listens on every address; one thread per client.
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace MonitorStandIn
{
	static class Program
	{
		static int Main(string[] args)
		{
			string archivo = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "planta.xml");
			int puerto = 0;
			foreach (string a in args)
				if (int.TryParse(a, out int n)) puerto = n; else archivo = a;
			Planta planta;
			try { planta = Planta.Cargar(archivo); }
			catch (Exception ex) { Console.Error.WriteLine(archivo + ": " + ex.Message); return 1; }
			if (puerto <= 0) puerto = planta.Puerto;

			var srv = new Servidor(planta);
			var l = new TcpListener(IPAddress.Any, puerto);
			try { l.Start(); }
			catch (SocketException ex) { Console.Error.WriteLine("puerto " + puerto + ": " + ex.Message); return 1; }
			Servidor.Log("MonitorStandIn en el puerto " + puerto + " con " + archivo);
			srv.IniciarBarrido();
			while (true)
			{
				TcpClient c = l.AcceptTcpClient();
				new Thread(() => new Sesion(srv, c).Atender()) { IsBackground = true }.Start();
			}
		}
	}
}

// Stand-in for the SQL Server host that TempoMonitoreo (007), TalviVan (008) and
// TempoMantenimiento (009) reach through System.Data.SqlClient as "127.0.0.1\SQLEXPRESS" with a SQL
// login: a loopback TDS endpoint over SQLite files (one per database), and the SQL Server Browser
// answer on UDP 1434 that gives the instance's TCP port. Listens on 127.0.0.1 only.
//
//   mono SqlServer.exe [--data <folder>] [--port 14330] [--instance SQLEXPRESS]
//                      [--user sa] [--password TalviVan] [--browser-port 1434] [--trace]
using System;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace SqlServer
{
    internal sealed class Opciones
    {
        internal string Datos = "data";
        internal int Puerto = 14330, PuertoNavegador = 1434;
        internal string Instancia = "SQLEXPRESS", Usuario = "sa", Contrasena = "TalviVan";
        internal bool Traza;
    }

    internal static class Servidor
    {
        private static int Main(string[] args)
        {
            var o = new Opciones();
            for (int i = 0; i < args.Length; i++)
            {
                string Siguiente() => i + 1 < args.Length ? args[++i] : throw new ArgumentException("missing value after " + args[i]);
                switch (args[i])
                {
                    case "--data": o.Datos = Siguiente(); break;
                    case "--port": o.Puerto = int.Parse(Siguiente()); break;
                    case "--browser-port": o.PuertoNavegador = int.Parse(Siguiente()); break;
                    case "--instance": o.Instancia = Siguiente(); break;
                    case "--user": o.Usuario = Siguiente(); break;
                    case "--password": o.Contrasena = Siguiente(); break;
                    case "--trace": o.Traza = true; break;
                    default: Console.Error.WriteLine("unknown option " + args[i]); return 2;
                }
            }

            var vCatalogo = new Catalogo(o.Datos);
            var vEscucha = new TcpListener(IPAddress.Loopback, o.Puerto);
            vEscucha.Start();
            new Thread(() => Navegador(o)) { IsBackground = true }.Start();
            Console.WriteLine("SQL Server stand-in: 127.0.0.1\\" + o.Instancia + " on TCP " + o.Puerto + " (browser UDP " + o.PuertoNavegador + "), data in " + vCatalogo.Carpeta);

            int vSpid = 50;
            while (true)
            {
                TcpClient vCliente = vEscucha.AcceptTcpClient();
                vCliente.NoDelay = true;
                int vId = Interlocked.Increment(ref vSpid);
                new Thread(() =>
                {
                    using (var s = new Sesion(vCatalogo, o, vCliente, vId))
                    {
                        try { s.Atender(); }
                        catch (Exception ex) when (ex is System.IO.IOException || ex is SocketException || ex is ObjectDisposedException) { }
                        catch (Exception ex) { Console.Error.WriteLine("[sqlsrv] session " + vId + ": " + ex); }
                    }
                }) { IsBackground = true }.Start();
            }
        }

        /// <summary>
        /// SQL Server Browser (SSRP): a request for the instance (CLNT_UCAST_INST) or for all of
        /// them (CLNT_BCAST_EX, CLNT_UCAST_EX) gets SVR_RESP with the instance's TCP port.
        /// </summary>
        private static void Navegador(Opciones o)
        {
            UdpClient vUdp;
            try { vUdp = new UdpClient(new IPEndPoint(IPAddress.Loopback, o.PuertoNavegador)); }
            catch (SocketException ex)
            {
                Console.Error.WriteLine("[sqlsrv] browser port " + o.PuertoNavegador + " unavailable (" + ex.Message + "); connect with 127.0.0.1," + o.Puerto);
                return;
            }
            // The reply always gives version 15.0.2000.5 and only the TCP protocol, whereas the
            // SQL Server Browser reports the instance's real version and its enabled protocols.
            string vRespuesta = "ServerName;" + Environment.MachineName + ";InstanceName;" + o.Instancia +
                                ";IsClustered;No;Version;15.0.2000.5;tcp;" + o.Puerto + ";;";
            while (true)
            {
                var vOrigen = new IPEndPoint(IPAddress.Any, 0);
                byte[] vPedido = vUdp.Receive(ref vOrigen);
                if (vPedido.Length == 0) continue;
                // Requests 0x02 and 0x03 always get an answer, and 0x04 gets one only for this
                // instance's name. Other request types, such as the dedicated admin connection
                // request that the Browser answers, are dropped.
                bool vResponder = vPedido[0] == 0x02 || vPedido[0] == 0x03;
                if (vPedido[0] == 0x04)
                {
                    string vInstancia = Encoding.ASCII.GetString(vPedido, 1, vPedido.Length - 1).TrimEnd('\0');
                    vResponder = string.Equals(vInstancia, o.Instancia, StringComparison.OrdinalIgnoreCase);
                }
                if (!vResponder) continue;
                byte[] vTexto = Encoding.ASCII.GetBytes(vRespuesta);
                var vPaquete = new byte[vTexto.Length + 3];
                vPaquete[0] = 0x05;
                vPaquete[1] = (byte)vTexto.Length;
                vPaquete[2] = (byte)(vTexto.Length >> 8);
                Buffer.BlockCopy(vTexto, 0, vPaquete, 3, vTexto.Length);
                vUdp.Send(vPaquete, vPaquete.Length, vOrigen);
            }
        }
    }
}

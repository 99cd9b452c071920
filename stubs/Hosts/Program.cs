// Starts one of the loopback stand-ins of the web hosts and keeps it running until the process is
// ended:
//   Hosts.exe nube      <seed.json> [ports, default 82,84,5081,5082,5084]
//   Hosts.exe nomina    <seed.json> [port, default 5086]
//   Hosts.exe licencias [port, default 5083]
//   Hosts.exe correo    <mailbox folder> [certificate .pfx] [port, default 2525]
using System;
using System.IO;
using System.Linq;
using System.Security.Cryptography.X509Certificates;
using System.Threading;

namespace Hosts
{
    static class Program
    {
        static int Main(string[] args)
        {
            string cual = args.Length > 0 ? args[0].ToLowerInvariant() : string.Empty;
            switch (cual)
            {
                case "nube" when args.Length >= 2:
                    new Nube(File.ReadAllText(args[1])).Iniciar(args.Length > 2 ? args[2].Split(',').Select(int.Parse).ToArray() : Nube.Puertos);
                    break;
                case "nomina" when args.Length >= 2:
                    new Nomina(File.ReadAllText(args[1])).Iniciar(args.Length > 2 ? int.Parse(args[2]) : Nomina.Puerto);
                    break;
                case "licencias":
                    new Licencias().Iniciar(args.Length > 1 ? int.Parse(args[1]) : Licencias.Puerto);
                    break;
                case "correo" when args.Length >= 2:
                    X509Certificate2 certificado = args.Length > 2 && args[2].Length > 0 ? new X509Certificate2(args[2], string.Empty, X509KeyStorageFlags.Exportable) : null;
                    new Correo(args[1], certificado).Iniciar(args.Length > 3 ? int.Parse(args[3]) : Correo.Puerto);
                    break;
                default:
                    Console.Error.WriteLine("Hosts.exe nube <seed.json> [ports] | nomina <seed.json> [port] | licencias [port] | correo <mailbox> [cert.pfx] [port]");
                    return 2;
            }
            Console.WriteLine(cual + " listo");
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}

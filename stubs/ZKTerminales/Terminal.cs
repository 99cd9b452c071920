// Stand-in state for the ZK time clocks (no device here): the clocks that the zkemkeeper.CZKEM and
// ZKBYN / ZKTFT / ZKIFA stand-ins reach. Each clock keeps its users, punches and clock offset, so a
// run (ZKTerminales.xml beside the program) or a test (Terminales.Lista) sets them and reads back
// what the program did. A change made through a clock call is written back to the file.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Xml.Serialization;

namespace ZKTerminales
{
    public class Usuario
    {
        public const int Administrador = 3;

        public string Id = "";
        public string Nombre = "";
        public string Clave = "";
        public int Privilegio;
        public bool Habilitado = true;
        public List<int> Huellas = new List<int>();
        // The fingerprint templates held, by finger (0-9).
        public List<Plantilla> Plantillas = new List<Plantilla>();
    }

    public class Plantilla
    {
        public int Dedo;
        public int Bandera;
        public string Texto = "";
    }

    public class Registro
    {
        public int Id;
        public string IdUsuario = "";
        public DateTime Fecha;
        public int Verificacion;
    }

    public class Terminal
    {
        public string IP = "";
        public int Puerto = 4370;
        public int Numero = 1;
        // The serial link (Connect_Com): COM port number and baud rate.
        public int PuertoSerie = 1;
        public int Velocidad = 115200;
        public string Modelo = "";
        public string NumeroSerie = "";
        public string Nombre = "";
        public string MAC = "";
        public string Firmware = "";
        public int ZKFPVersion = 10;
        public string Licencias = "";
        public string HashId = "";
        public string Cliente = "";
        // What ConectarDispositivo answers; blank answers the model.
        public string RespuestaConexion = "";
        public bool CreacionDeRegistros = true;
        // The clock of the terminal minus the clock of this machine.
        public double DesfaseSegundos;
        // The date format set through SetDeviceInfo 34.
        public int FormatoFecha;
        public List<string> Opciones = new List<string>();
        public List<string> CodigosDeTrabajo = new List<string>();
        public List<Usuario> Usuarios = new List<Usuario>();
        public List<Registro> Registros = new List<Registro>();

        // Raised for each punch made on the clock (Checar); a connected CZKEM that registered its
        // events passes it on.
        public event Action<Terminal, Registro> Checada;

        // A punch made on the clock: kept in its log and announced to the links listening.
        public void Checar(string idUsuario, DateTime fecha, int verificacion)
        {
            var registro = new Registro { Id = Registros.Count == 0 ? 1 : Registros.Max(r => r.Id) + 1, IdUsuario = idUsuario, Fecha = fecha, Verificacion = verificacion };
            Registros.Add(registro);
            Terminales.Guardar();
            Checada?.Invoke(this, registro);
        }

        [XmlIgnore]
        public DateTime Reloj
        {
            get { return DateTime.Now.AddSeconds(DesfaseSegundos); }
            set { DesfaseSegundos = (value - DateTime.Now).TotalSeconds; }
        }
    }

    public static class Terminales
    {
        public static string Archivo = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ZKTerminales.xml");
        private static readonly XmlSerializer Serializador = new XmlSerializer(typeof(List<Terminal>), new XmlRootAttribute("Terminales"));
        private static List<Terminal> lista;

        public static List<Terminal> Lista
        {
            get
            {
                if (lista == null)
                {
                    lista = new List<Terminal>();
                    if (File.Exists(Archivo))
                        using (var archivo = File.OpenRead(Archivo))
                            lista = (List<Terminal>)Serializador.Deserialize(archivo);
                }
                return lista;
            }
            set { lista = value; }
        }

        public static void Guardar()
        {
            if (Archivo != null)
                using (var archivo = File.Create(Archivo))
                    Serializador.Serialize(archivo, Lista);
        }

        // The address may carry the port ("ip:puerto"); a blank port or number matches any.
        public static Terminal Buscar(object ip, object puerto, object numero)
        {
            string direccion = Texto(ip), puertoTexto = Texto(puerto);
            int separador = direccion.IndexOf(':');
            if (separador >= 0)
            {
                puertoTexto = direccion.Substring(separador + 1);
                direccion = direccion.Substring(0, separador);
            }
            return Lista.FirstOrDefault(t => t.IP == direccion
                && (puertoTexto == "" || EsNumero(puertoTexto, t.Puerto))
                && (Texto(numero) == "" || EsNumero(numero, t.Numero)));
        }

        internal static bool EsNumero(object valor, int numero)
        {
            return int.TryParse(Texto(valor), out int leido) && leido == numero;
        }

        internal static string Texto(object valor)
        {
            return valor == null || valor is DBNull ? "" : Convert.ToString(valor).Trim();
        }
    }
}

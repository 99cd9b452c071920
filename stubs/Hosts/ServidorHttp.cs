// Base of the loopback HTTP stand-ins (cloud API, payroll API, licence server): an HttpListener on
// 127.0.0.1 only, one request handled at a time (the state of each stand-in lives in memory), JSON
// in and out. A body that is not JSON is answered 400, any other fault 500.
using System;
using System.Collections.Specialized;
using System.IO;
using System.Net;
using System.Text;
using System.Threading;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace Hosts
{
    public abstract class ServidorHttp : IDisposable
    {
        readonly HttpListener oyente = new HttpListener();
        readonly object candado = new object();

        public void Iniciar(params int[] puertos)
        {
            foreach (int puerto in puertos)
                oyente.Prefixes.Add("http://127.0.0.1:" + puerto + "/");
            oyente.Start();
            new Thread(Escuchar) { IsBackground = true }.Start();
        }

        void Escuchar()
        {
            while (oyente.IsListening)
            {
                HttpListenerContext contexto;
                try { contexto = oyente.GetContext(); }
                catch (Exception) { return; }
                ThreadPool.QueueUserWorkItem(_ => Responder(contexto));
            }
        }

        void Responder(HttpListenerContext contexto)
        {
            Respuesta respuesta;
            try
            {
                Peticion peticion = new Peticion(contexto.Request);
                lock (candado)
                    respuesta = Atender(peticion);
            }
            catch (JsonException ex)
            {
                respuesta = Respuesta.Json(400, new JObject { ["title"] = "Bad Request", ["status"] = 400, ["detail"] = ex.Message });
            }
            catch (Exception ex)
            {
                respuesta = Respuesta.Json(500, new JObject { ["title"] = "Internal Server Error", ["status"] = 500, ["detail"] = ex.Message });
            }
            try
            {
                HttpListenerResponse salida = contexto.Response;
                salida.StatusCode = respuesta.Estado;
                byte[] datos = Encoding.UTF8.GetBytes(respuesta.Cuerpo ?? string.Empty);
                if (datos.Length > 0)
                    salida.ContentType = "application/json; charset=utf-8";
                salida.ContentLength64 = datos.Length;
                salida.OutputStream.Write(datos, 0, datos.Length);
                salida.Close();
            }
            catch (Exception) { }
        }

        protected abstract Respuesta Atender(Peticion peticion);

        public void Dispose()
        {
            oyente.Close();
        }
    }

    public class Peticion
    {
        public string Metodo;
        /// <summary>Path without the trailing "/", as sent (its case kept).</summary>
        public string Ruta;
        public NameValueCollection Consulta;
        public string Cuerpo;
        public NameValueCollection Encabezados;
        /// <summary>The local port the request came in on.</summary>
        public int Puerto;

        public Peticion(HttpListenerRequest peticion)
        {
            Metodo = peticion.HttpMethod.ToUpperInvariant();
            Ruta = Uri.UnescapeDataString(peticion.Url.AbsolutePath).TrimEnd('/');
            Consulta = peticion.QueryString;
            Encabezados = peticion.Headers;
            Puerto = peticion.LocalEndPoint.Port;
            using (StreamReader lector = new StreamReader(peticion.InputStream, Encoding.UTF8))
                Cuerpo = lector.ReadToEnd();
        }

        /// <summary>The token of an "Authorization: Bearer ..." header, else null.</summary>
        public string Bearer
        {
            get
            {
                string valor = Encabezados["Authorization"];
                if (valor == null || !valor.StartsWith("Bearer ", StringComparison.OrdinalIgnoreCase))
                    return null;
                return valor.Substring(7).Trim();
            }
        }

        public JToken Json()
        {
            return JToken.Parse(string.IsNullOrWhiteSpace(Cuerpo) ? "null" : Cuerpo);
        }

        public bool Es(string metodo, string ruta)
        {
            return Metodo == metodo && string.Equals(Ruta, ruta, StringComparison.OrdinalIgnoreCase);
        }
    }

    public class Respuesta
    {
        public int Estado;
        public string Cuerpo;

        public static Respuesta Json(int estado, JToken cuerpo)
        {
            return new Respuesta { Estado = estado, Cuerpo = cuerpo == null ? string.Empty : cuerpo.ToString(Formatting.None) };
        }

        public static Respuesta Vacia(int estado)
        {
            return new Respuesta { Estado = estado, Cuerpo = string.Empty };
        }
    }

    /// <summary>Records kept as JSON objects, their fields looked up whatever the case.</summary>
    public static class Registros
    {
        public static JToken Campo(JObject registro, string nombre)
        {
            JToken valor = registro.GetValue(nombre, StringComparison.OrdinalIgnoreCase);
            return valor == null || valor.Type == JTokenType.Null ? null : valor;
        }

        public static string Texto(JObject registro, string nombre)
        {
            JToken valor = Campo(registro, nombre);
            return valor == null ? null : valor.Type == JTokenType.Date ? ((DateTime)valor).ToString("s") : valor.ToString();
        }

        public static int Entero(JObject registro, string nombre)
        {
            int numero;
            return int.TryParse(Texto(registro, nombre), out numero) ? numero : 0;
        }

        public static DateTime? Fecha(JObject registro, string nombre)
        {
            JToken valor = Campo(registro, nombre);
            if (valor == null)
                return null;
            if (valor.Type == JTokenType.Date)
                return (DateTime)valor;
            DateTime fecha;
            return DateTime.TryParse(valor.ToString(), System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, out fecha) ? fecha : (DateTime?)null;
        }

        /// <summary>Sets a field, replacing one of the same name in another case.</summary>
        public static void Poner(JObject registro, string nombre, JToken valor)
        {
            JProperty propiedad = null;
            foreach (JProperty p in registro.Properties())
                if (string.Equals(p.Name, nombre, StringComparison.OrdinalIgnoreCase)) { propiedad = p; break; }
            if (propiedad != null)
                propiedad.Value = valor ?? JValue.CreateNull();
            else
                registro[nombre] = valor ?? JValue.CreateNull();
        }

        public static System.Collections.Generic.List<JObject> Lista(JObject semilla, string nombre)
        {
            JToken lista = semilla == null ? null : Campo(semilla, nombre);
            System.Collections.Generic.List<JObject> registros = new System.Collections.Generic.List<JObject>();
            if (lista != null)
                foreach (JToken t in lista)
                    registros.Add((JObject)t);
            return registros;
        }

        public static int SiguienteId(System.Collections.Generic.IEnumerable<JObject> registros)
        {
            int mayor = 0;
            foreach (JObject r in registros)
                mayor = Math.Max(mayor, Entero(r, "Id"));
            return mayor + 1;
        }
    }
}

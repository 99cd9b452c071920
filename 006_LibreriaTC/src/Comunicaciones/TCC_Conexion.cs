using System;
using System.Collections.Generic;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Threading.Tasks;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

using LibreriaTC.LibTC;
using LibreriaTC.Models.LibTC;
using LibreriaTC.Models.TCAccMovil;
using LibreriaTC.Models.TCCloud;
using LibreriaTC.Tools;
using LibreriaTC.ViewModels;

namespace LibreriaTC.Comunicaciones
{
    /// <summary>
    /// The cloud calls with the route given by the caller. Clients, terminals and employees go
    /// through LibTC's own calls; users, mobile accesses and the paged employee list are sent from
    /// here.
    /// </summary>
    public class TCC_Conexion
    {
        public Task<string> GetTokenCliente(TCC_Ruta ruta)
        {
            return new Clientes().GetTokenCliente(ruta);
        }

        public Task<IEnumerable<TCTerminales>> GetTerminalesCliente(TCC_Ruta ruta)
        {
            return new Clientes().GetTerminalesCliente(ruta);
        }

        public Task<IEnumerable<TCClientes>> GetClientes(TCC_Ruta ruta)
        {
            return new Clientes().GetClientes(ruta);
        }

        public Task<TCTerminales> GetTerminal(TCC_RutaTerminal ruta)
        {
            ruta.Contenido = new PetTerminal { NS = ruta.Nombre, Modo = ruta.Modo };
            return new Terminales().GetTerminal(ruta);
        }

        public Task<string> GetTerminalToken(TCC_RutaTerminal ruta)
        {
            ruta.Contenido = new PetTerminal { NS = ruta.Nombre, Modo = ruta.Modo };
            return new Terminales().GetTerminalToken(ruta);
        }

        /// <summary>
        /// Sends the credentials in ruta.Contenido (an AppLogin); unless the reply is 200 the
        /// AuthUsuario comes back empty (no JwtToken).
        /// </summary>
        public async Task<AuthUsuario> Login(TCC_Ruta ruta)
        {
            TCRespuesta respuesta = await Enviar(HttpMethod.Post, ruta.Url, ruta, ruta.Contenido);
            if (respuesta.Respuesta == 200)
                return JsonConvert.DeserializeObject<AuthUsuario>(respuesta.Tipo);
            return new AuthUsuario();
        }

        public async Task<int> RegistrarUsuario(TCC_Ruta ruta, AppLogin usuario)
        {
            return CodigoUsuario(await Enviar(HttpMethod.Post, ruta.Url, ruta, usuario));
        }

        public async Task<int> AcInUsuario(TCC_Ruta ruta, AppLogin usuario)
        {
            return CodigoUsuario(await Enviar(HttpMethod.Post, ruta.Url, ruta, usuario));
        }

        /// <summary>
        /// Users with status active (estatus True) or inactive; Tipo holds the JSON list.
        /// </summary>
        public Task<TCRespuesta> GetUsuarios(TCC_Ruta ruta, bool estatus)
        {
            return Enviar(HttpMethod.Get, Consulta(ruta.Url, "estatus=" + Estatus(estatus)), ruta, null);
        }

        public Task<TCRespuesta> PutUsuarios(TCC_Ruta ruta, UsuarioViewModel usuario)
        {
            return Enviar(HttpMethod.Put, ruta.Url, ruta, usuario);
        }

        public Task<TCRespuesta> GetAccMoviles(TCC_Ruta ruta, bool estatus)
        {
            return Enviar(HttpMethod.Get, Consulta(ruta.Url, "estatus=" + Estatus(estatus)), ruta, null);
        }

        public Task<TCRespuesta> PutAccMovil(TCC_Ruta ruta, TCMAccMovil accMovil)
        {
            return Enviar(HttpMethod.Put, Consulta(ruta.Url, Constantes.QUERY_ACC_MOVIL + "=" + accMovil.Id), ruta, accMovil);
        }

        /// <summary>
        /// One page (from 1) of limitePagina employees with the given status; Tipo holds the JSON
        /// list and Registros its length.
        /// </summary>
        public Task<TCRespuesta> GetEmpleados(TCC_Ruta ruta, int paginacion, int limitePagina, bool estatus)
        {
            string url = Consulta(ruta.Url, "paginacion=" + paginacion + "&limitePagina=" + limitePagina + "&estatus=" + Estatus(estatus));
            return Enviar(HttpMethod.Get, url, ruta, null);
        }

        public Task<TCRespuesta> PostEmpleado(TCC_Ruta ruta, TCEmpleados empleado)
        {
            return new Empleados().PostEmpleado(ruta, empleado);
        }

        public Task<TCRespuesta> PutEmpleado(TCC_Ruta ruta, TCEmpleados empleado)
        {
            return new Empleados().PutEmpleado(ruta, empleado);
        }

        static string Estatus(bool estatus)
        {
            return estatus ? Constantes.ACTIVO : Constantes.INACTIVO;
        }

        static string Consulta(string url, string campos)
        {
            return url + (url.Contains("?") ? "&" : "?") + campos;
        }

        /// <summary>
        /// Maps the reply of a user call to Constantes.USUARIO_*: any 2xx is OK, 401 a missing
        /// token, another 4xx a bad request, and the rest (5xx, no reply) a server error.
        /// </summary>
        static int CodigoUsuario(TCRespuesta respuesta)
        {
            if (respuesta.Respuesta >= 200 && respuesta.Respuesta < 300)
                return Constantes.USUARIO_OK;
            if (respuesta.Respuesta == 401)
                return Constantes.USUARIO_FALTA_TOKEN;
            if (respuesta.Respuesta >= 400 && respuesta.Respuesta < 500)
                return Constantes.USUARIO_BAD_REQUEST;
            return Constantes.USUARIO_ERROR_SERVIDOR;
        }

        /// <summary>
        /// Sends one request, with ruta.Token as bearer when there is one, and returns the HTTP
        /// status in Respuesta and the reply's text (or its reason phrase when empty) in Tipo.
        /// Registros is the length of a JSON list reply, else 1. With no reply, Respuesta holds
        /// the error's HResult and Tipo its message.
        /// </summary>
        static async Task<TCRespuesta> Enviar(HttpMethod metodo, string url, TCC_Ruta ruta, object contenido)
        {
            TCRespuesta respuesta = new TCRespuesta();
            try
            {
                using (HttpClient cliente = new HttpClient())
                using (HttpRequestMessage peticion = new HttpRequestMessage(metodo, url))
                {
                    if (!string.IsNullOrEmpty(ruta.Token))
                        peticion.Headers.Authorization = new AuthenticationHeaderValue("Bearer", ruta.Token);
                    if (contenido != null)
                        peticion.Content = new JsonContent(contenido);

                    HttpResponseMessage response = await cliente.SendAsync(peticion);
                    string texto = await response.Content.ReadAsStringAsync();

                    respuesta.Respuesta = (int)response.StatusCode;
                    respuesta.Registros = response.IsSuccessStatusCode && texto.TrimStart().StartsWith("[") ? JArray.Parse(texto).Count : 1;
                    respuesta.Tipo = string.IsNullOrEmpty(texto) ? response.ReasonPhrase : texto;
                }
            }
            catch (Exception ex)
            {
                respuesta.Respuesta = ex.HResult;
                respuesta.Registros = 1;
                respuesta.Tipo = ex.Message;
            }
            return respuesta;
        }
    }
}

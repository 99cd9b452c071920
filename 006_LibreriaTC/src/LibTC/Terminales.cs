namespace LibreriaTC.LibTC
{
    using LibTC;
    using Models.TCCloud;
    using Models.LibTC;
    using System;
    using System.Collections.Generic;
    using System.Collections.ObjectModel;
    using System.Net.Http;
    using System.Threading.Tasks;
    using Tools;
    using Newtonsoft.Json;
    using Comunicaciones;

    /// <summary>
    /// Metodos para realizar las acciones en la tabla Terminales
    /// </summary>
    public class Terminales
    {
        /// <summary>
        /// Holds the envelope parsed by the most recent GetTerminal or GetTerminalToken call; both
        /// methods overwrite it, so concurrent calls on one instance share this field.
        /// </summary>
        TCRespuesta _respuesta;

        /// <summary>
        /// The terminal routes, on the host of Constantes.SERVIDOR_TERMINALES.
        /// </summary>
        static readonly string RUTA_TERMINALES = "http://" + Constantes.SERVIDOR_TERMINALES + ":82/TC/api/Terminales";

        /// <summary>
        /// Construictor de la libreria
        /// </summary>
        public Terminales()
        {
            _respuesta = new TCRespuesta();
        }

        /// <summary>
        /// Obtiene la terminal
        /// </summary>
        /// <param name="Parametros">Parámetros de la terminal</param>
        /// <returns>Terminal encontrada</returns>
        public Task<TCTerminales> GetTerminal(PetTerminal Parametros)
        {
            return GetTerminal(new TCC_Ruta { Url = RUTA_TERMINALES + "/NS", Contenido = Parametros });
        }

        internal async Task<TCTerminales> GetTerminal(TCC_Ruta ruta)
        {
            TCTerminales obtTerminal = new TCTerminales();
            HttpClient clienteHttp = new HttpClient();
            // Network, non-success status and JSON errors are passed on to the caller, so a
            // failure is not mistaken for a terminal that was not found.
            HttpResponseMessage _response = await clienteHttp.PostAsync(ruta.Url, new JsonContent(ruta.Contenido));
            _response.EnsureSuccessStatusCode();
            string tJson = await _response.Content.ReadAsStringAsync();

            _respuesta = JsonConvert.DeserializeObject<TCRespuesta>(tJson);
            // Only a success flag of 1 with exactly one record counts as found; zero or
            // several matches fall through and return an empty TCTerminales instead of null.
            if (_respuesta.Respuesta == Constantes.RESPUESTA_OK && _respuesta.Registros == 1)
            {
                // The envelope's Tipo field carries the terminal as a nested JSON string, so
                // it is deserialized a second time into TCTerminales.
                obtTerminal = JsonConvert.DeserializeObject<TCTerminales>(_respuesta.Tipo);
                return obtTerminal;
            }
            return obtTerminal;
        }

        /// <summary>
        /// Obtiene un token de BrileRix 
        /// </summary>
        /// <param name="Parametros">Parámetros de configuración de la tabla</param>
        /// <returns>Token de la tabla</returns>
        public Task<string> GetTerminalToken(PetTerminal Parametros)
        {
            return GetTerminalToken(new TCC_Ruta { Url = RUTA_TERMINALES + "/NS", Contenido = Parametros });
        }

        internal async Task<string> GetTerminalToken(TCC_Ruta ruta)
        {
            string tRespuesta = string.Empty;
            HttpClient clienteHttp = new HttpClient();
            HttpResponseMessage _response = await clienteHttp.PostAsync(ruta.Url, new JsonContent(ruta.Contenido));
            _response.EnsureSuccessStatusCode();
            string tJson = await _response.Content.ReadAsStringAsync();
            _respuesta = JsonConvert.DeserializeObject<TCRespuesta>(tJson);
            // Same found rule as GetTerminal; any other answer yields string.Empty rather than
            // null, and an exception is passed on to the caller.
            if (_respuesta.Respuesta == Constantes.RESPUESTA_OK && _respuesta.Registros == 1)
            {
                // Tipo is returned as-is, so whatever text the service puts there becomes the
                // token.
                tRespuesta = _respuesta.Tipo;
                return tRespuesta;
            }
            return tRespuesta;
        }

        /// <summary>
        /// Obtienes las terminales por tipo de ID
        /// </summary>
        /// <param name="Tipo">Tipo de ID</param>
        /// <returns>Lista de terminales que coinciden con el tipo</returns>
        public async Task<IEnumerable<TCTerminales>> GetTerminalesTipo(int Tipo)
        {
            Collection<TCTerminales> tRespuesta = new Collection<TCTerminales>();
            HttpClient clienteHttp = new HttpClient();
            UriBuilder tUri = new UriBuilder(RUTA_TERMINALES);
            // Replaces any existing query; for Tipo 3 the request is
            // ".../Terminales?tipoTerminal=3".
            tUri.Query = "tipoTerminal=" + Tipo.ToString();
            HttpResponseMessage _response = await clienteHttp.GetAsync(tUri.Uri);
            _response.EnsureSuccessStatusCode();
            string tJson = await _response.Content.ReadAsStringAsync();
            // A JSON body of null would make this null, so callers should not assume a
            // non-null result; an exception is passed on to the caller.
            tRespuesta = JsonConvert.DeserializeObject<Collection<TCTerminales>>(tJson);
            return tRespuesta;
        }

        /// <summary>
        /// Actualiza la terminal dado el id del mismo
        /// </summary>
        /// <param name="id">Id de la terminal</param>
        /// <param name="terminal">Terminal con la información</param>
        /// <returns>Objeto de respuesta de la operación</returns>
        public async Task<TCRespuesta> PutTerminal(int id, TCTerminales terminal)
        {
            HttpClient clienteHttp = new HttpClient();
            string tUri = RUTA_TERMINALES;
            TCRespuesta tRespuesta = new TCRespuesta();
            // Rejects before any request when the route id and the body id differ, reporting 400
            // with Registros 1 in the response object.
            if (id != terminal.Id)
            {
                tRespuesta.Respuesta = 400;
                tRespuesta.Registros = 1;
                tRespuesta.Tipo = "El requerimiento no es correcto.";
                return tRespuesta;
            }
            tUri += "/" + id.ToString();

            try
            {
                HttpResponseMessage _response = await clienteHttp.PutAsync(tUri, new JsonContent(terminal));
                _response.EnsureSuccessStatusCode();
                string tJson = await _response.Content.ReadAsStringAsync();
                // EnsureSuccessStatusCode has already thrown for non-2xx, so the code below only
                // runs for other 2xx codes such as 204.
                if (_response.StatusCode == System.Net.HttpStatusCode.OK)
                {
                    tRespuesta.Respuesta = (int)System.Net.HttpStatusCode.OK;
                    tRespuesta.Registros = 1;
                    tRespuesta.Tipo = "Terminal actualizada correctamente.";
                    return tRespuesta;
                }
                tRespuesta.Respuesta = (int)_response.StatusCode;
                tRespuesta.Registros = 1;
                tRespuesta.Tipo = "La actualización no se pudo realizar.";
                return tRespuesta;
            }
            catch (Exception ex)
            {
                string msg = ex.Message;
                // On failure the response object is returned with its default values, so Respuesta
                // is neither 200 nor 400.
                return tRespuesta;
            }
        }

        /// <summary>
        /// Attendance records of the terminal (or of every terminal of the client when NS_Terminal
        /// is empty) between the dates; the same call as Asistencias.GetAsistencias.
        /// </summary>
        public Task<ResAsistencias> GetAsistencias(PetAsistencias Parametros)
        {
            return new Asistencias().GetAsistencias(Parametros);
        }

        /// <summary>
        /// Deletes the terminal's attendance records between the dates; the same call as
        /// Asistencias.DeleteAsistencias.
        /// </summary>
        public Task<TCRespuesta> DeleteAsistencias(PetAsistencias Parametros)
        {
            return new Asistencias().DeleteAsistencias(Parametros);
        }
    }
}

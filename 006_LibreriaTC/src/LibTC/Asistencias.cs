/*
 * Wraps HTTP calls for attendance records. Each method creates its own HttpClient, posts its
 * parameters as JSON to an endpoint taken from Constantes, and reads the reply. GetAsistencias and
 * DeleteAsistencias expect the server to answer with a TCRespuesta envelope: Respuesta is a status
 * code, Registros a count, and Tipo either a message or an embedded JSON payload.
 * PostAsistenciasEvidencias sends a bearer token and builds that envelope itself from a bare JSON
 * list. Exceptions are caught and folded into the returned objects rather than thrown, so callers
 * must inspect the status fields.
 */
using System;
using System.Collections.Generic;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Threading.Tasks;
using Newtonsoft.Json;

using LibreriaTC.Models.TCCloud;
using LibreriaTC.Models.LibTC;
using LibreriaTC.ViewModels.Asistencias;
using LibreriaTC.Tools;

namespace LibreriaTC.LibTC
{
    public class Asistencias
    {
        /// <summary>
        /// Envelope from the last server reply. GetAsistencias and DeleteAsistencias overwrite it,
        /// and DeleteAsistencias returns this same instance, so one object's results are shared
        /// across calls.
        /// </summary>
        TCRespuesta _respuesta;

        public Asistencias()
        {
            // Created up front so that DeleteAsistencias' catch block has an object to write into
            // even if its first request fails before any reply is parsed.
            this._respuesta = new TCRespuesta();
        }

        /// <summary>
        /// Obtiene la lista de asistencias segun los parametros definidos
        /// </summary>
        /// <param name="Parametros">Parametros para el filtrado de las asistencias</param>
        /// <returns>ResAsistencias</returns>
        public async Task<ResAsistencias> GetAsistencias(PetAsistencias Parametros)
        {
            ResAsistencias resultado = new ResAsistencias();
            HttpClient objCliente = new HttpClient();

            try
            {
                HttpResponseMessage _Response = await objCliente.PostAsync(Constantes.API_ENTRADAS_CLIENTETERMINAL, new JsonContent(Parametros));
                _Response.EnsureSuccessStatusCode();
                string _Result = await _Response.Content.ReadAsStringAsync();

                this._respuesta = JsonConvert.DeserializeObject<TCRespuesta>(_Result);

                // For any status other than RESPUESTA_OK, the envelope's three fields are copied
                // into resultado.Error and ListaAsistencias is left as constructed.
                if (this._respuesta.Respuesta != Constantes.RESPUESTA_OK)
                {
                    resultado.Error.Respuesta = this._respuesta.Respuesta;
                    resultado.Error.Registros = this._respuesta.Registros;
                    resultado.Error.Tipo = this._respuesta.Tipo;
                }
                else if (this._respuesta.Respuesta == Constantes.RESPUESTA_OK && this._respuesta.Registros > 0)
                {
                    // Tipo carries the records as a JSON string, so it is parsed a second time
                    // into the list. An OK reply with Registros 0 matches neither branch, and
                    // resultado comes back with neither list nor error set.
                    resultado.ListaAsistencias = JsonConvert
                        .DeserializeObject<ICollection<RegAsistencias>>(this._respuesta.Tipo);

                    return resultado;
                }
            }
            catch (Exception e)
            {
                string Error = e.Message;

                // The exception's HResult goes into Respuesta and its message into Tipo. Registros
                // is not touched on this path.
                resultado.Error.Respuesta = e.HResult;
                resultado.Error.Tipo = e.Message;
            }
            return resultado;
        }

 
        /// <summary>
        /// Obtiene la lista de asistencias y evidencias segun los parametros definidos
        /// </summary>
        /// <param name="token">Token de seguridad</param>
        /// <param name="Filtro">Parametros para el filtrado de las asistencias</param>
        /// <returns>TCRespuesta</returns>
        public async Task<TCRespuesta> PostAsistenciasEvidencias(string token, TerminalFechasViewModel Filtro)
        {
            TCRespuesta Respuesta = new TCRespuesta();
            List<AsistenciaEvidenciaViewModel> ListaAsistenciasEvidencias = new List<AsistenciaEvidenciaViewModel>();

            HttpClient objCliente = new HttpClient();

            string ruta = Constantes.API_ASISTENCIAS_EVIDENCIAS;

            // A null or empty token returns at once without any request: Respuesta 400, Registros
            // 1 and a message in Tipo.
            if (String.IsNullOrEmpty(token))
            {
                Respuesta.Respuesta = 400;
                Respuesta.Registros = 1;
                Respuesta.Tipo = "Se debe especificar el token de seguridad.";

                return Respuesta;
            }

            //Se establece el toquen de seguridad
            objCliente.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", token);

            try
            {
                HttpResponseMessage response = await objCliente.PostAsync(ruta, new JsonContent(Filtro));
                    
                // Throws for any non-2xx status, so those replies end in the catch block with the
                // exception's HResult and message.
                response.EnsureSuccessStatusCode();

                string sJson = await response.Content.ReadAsStringAsync();

                if (response.StatusCode == System.Net.HttpStatusCode.OK)
                {
                    // The reply is a bare JSON array. It is parsed here only to count entries, and
                    // the raw JSON is passed on in Tipo for the caller to parse. For example, an
                    // array of 3 items gives Respuesta 200, Registros 3.
                    ListaAsistenciasEvidencias = JsonConvert.DeserializeObject<List<AsistenciaEvidenciaViewModel>>(sJson);
                    Respuesta.Respuesta = 200;
                    Respuesta.Registros = ListaAsistenciasEvidencias.Count;
                    Respuesta.Tipo = sJson;
                }
                else if (response.StatusCode == System.Net.HttpStatusCode.Unauthorized)
                {
                    Respuesta.Respuesta = 401;
                    Respuesta.Registros = 1;
                    Respuesta.Tipo = response.ReasonPhrase;
                }
                else if (response.StatusCode == System.Net.HttpStatusCode.NotFound)
                {
                    Respuesta.Respuesta = 404;
                    Respuesta.Registros = 1;
                    Respuesta.Tipo = response.ReasonPhrase;
                }
            }
            catch (Exception ex)
            {
                string strError = ex.Message;
                // Registros is set to 1 on this error path, matching the token check above.
                Respuesta.Respuesta = ex.HResult;
                Respuesta.Registros = 1;
                Respuesta.Tipo = ex.Message;
            }

            return Respuesta;
        }

        /// <summary>
        /// Elimina las asistencias segun los parametros definidos
        /// </summary>
        /// <param name="Parametros">Parametros para el filtrado de las asistencias</param>
        /// <returns>TCRespuesta</returns>
        public async Task<TCRespuesta> DeleteAsistencias(PetAsistencias Parametros)
        {
            HttpClient objCliente = new HttpClient();

            try
            {
                // Deletion is requested with a POST to its own endpoint, and the server's envelope
                // is returned unchanged.
                HttpResponseMessage _Response = await objCliente.PostAsync(Constantes.API_ENTRADAS_ELIMINARASISTENCIAS, new JsonContent(Parametros));
                _Response.EnsureSuccessStatusCode();
                string _Result = await _Response.Content.ReadAsStringAsync();

                this._respuesta = JsonConvert.DeserializeObject<TCRespuesta>(_Result);
            }
            catch (Exception e)
            {
                string Error = e.Message;

                // On failure, RESPUESTA_NOK, Registros 0 and the exception message are written
                // into the shared field, which is then returned.
                this._respuesta.Respuesta = Constantes.RESPUESTA_NOK;
                this._respuesta.Registros = 0;
                this._respuesta.Tipo = Error;
            }
            return this._respuesta;
        }
    }
}

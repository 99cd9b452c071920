/*
 * Wraps the employee REST endpoint in four calls: list, fetch one, create and update. Each sends
 * the caller's token as a Bearer header and folds the outcome into a TCRespuesta, catching
 * exceptions raised during the request. Respuesta holds a status-like code, Registros a count, and
 * Tipo either the raw JSON body or an error text. The public overloads build a TCC_Ruta from
 * Constantes.API_EMPLEADOS and the token, then delegate to internal overloads that take the route
 * directly. Updating depends on fetching: PutEmpleado first calls GetEmpleado, parses its JSON,
 * copies selected fields onto it and sends that merged record back.
 */
using LibreriaTC.Comunicaciones;
using LibreriaTC.Models.TCCloud;
using LibreriaTC.Tools;
using LibreriaTC.ViewModels;
using Newtonsoft.Json;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Threading.Tasks;

namespace LibreriaTC.LibTC
{
    public class Empleados
    {
        /// <summary>
        /// Fetches the employee list, optionally filtered; on success Registros is the number of
        /// deserialized items, while Tipo keeps the raw JSON for callers to deserialize themselves.
        /// </summary>
        public async Task<TCRespuesta> GetEmpleados(string token, int idCliente, int accmovil)
        {
            TCRespuesta respuesta = new TCRespuesta();
            Collection<TCEmpleados> _empleados = new Collection<TCEmpleados>();

            HttpClient client = new HttpClient();
            string uri = Constantes.API_EMPLEADOS;

            // A null or empty token returns a 400-coded response before any request is made.
            if (string.IsNullOrEmpty(token))
            {
                respuesta.Respuesta = 400;
                respuesta.Registros = 1;
                respuesta.Tipo = "Se debe especificar el token de sedguridad.";
                return respuesta;
            }

            client.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", token);

            // Filters are added only for positive values; zero or negative means no filter.
            // Example: idCliente 5 and accmovil 1 give ?idCliente=5&accesoMovil=1, while idCliente
            // 0 and accmovil 1 give ?accesoMovil=1.
            if (idCliente > 0)
            {
                uri = uri + "?idCliente=" + idCliente.ToString();
            }
            if (accmovil > 0)
            {
                // The separator depends on whether idCliente already opened the query string.
                uri = uri + (idCliente > 0 ? "&" : "?") + "accesoMovil=" + accmovil.ToString();
            }

            try
            {
                HttpResponseMessage response = await client.GetAsync(uri);
                // Non-2xx statuses throw here and are reported through the catch block, using the
                // exception's HResult and message.
                response.EnsureSuccessStatusCode();

                string content = await response.Content.ReadAsStringAsync();

                // A 2xx status other than 200 leaves respuesta's fields unset here.
                if (response.StatusCode == HttpStatusCode.OK)
                {
                    _empleados = JsonConvert.DeserializeObject<Collection<TCEmpleados>>(content);
                    respuesta.Respuesta = 200;
                    respuesta.Registros = _empleados.Count();
                    respuesta.Tipo = content;
                }
                else if (response.StatusCode == HttpStatusCode.Unauthorized)
                {
                    respuesta.Respuesta = 401;
                    respuesta.Registros = 1;
                    respuesta.Tipo = response.ReasonPhrase;
                }
                else if (response.StatusCode == HttpStatusCode.NotFound)
                {
                    respuesta.Respuesta = 404;
                    respuesta.Registros = 1;
                    respuesta.Tipo = response.ReasonPhrase;
                }
            }
            catch (Exception ex)
            {
                string error = ex.Message;

                // The code comes from the exception's HResult, so in this path Respuesta is not an
                // HTTP status.
                respuesta.Respuesta = ex.HResult;
                respuesta.Registros = 1;
                respuesta.Tipo = ex.Message;
                return respuesta;
            }

            return respuesta;
        }

        /// <summary>
        /// Wraps the default employee URL and the token in a route for the internal overload.
        /// </summary>
        public Task<TCRespuesta> GetEmpleado(string token, int id)
        {
            return GetEmpleado(new TCC_Ruta { Url = Constantes.API_EMPLEADOS, Token = token }, id);
        }

        /// <summary>
        /// Fetches one employee, with the id appended as a path segment; on success Tipo receives
        /// the JSON body, which PutEmpleado later parses.
        /// </summary>
        internal async Task<TCRespuesta> GetEmpleado(TCC_Ruta ruta, int id)
        {
            TCRespuesta respuesta = new TCRespuesta();
            TCEmpleados _empleados = new TCEmpleados();

            HttpClient client = new HttpClient();
            string uri = ruta.Url;
            string token = ruta.Token;

            if (string.IsNullOrEmpty(token))
            {
                respuesta.Respuesta = 400;
                respuesta.Registros = 1;
                respuesta.Tipo = "Se debe especificar el token de sedguridad.";
                return respuesta;
            }

            client.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", token);

            // Ids of zero or below are rejected before any request.
            if (id <= 0)
            {
                respuesta.Respuesta = 400;
                respuesta.Registros = 1;
                respuesta.Tipo = "Se debe especificar el id del Empleado que se está solicitando";
                return respuesta;
            }

            uri = uri + "/" + id.ToString();

            try
            {
                HttpResponseMessage response = await client.GetAsync(uri);

                string content = await response.Content.ReadAsStringAsync();

                // Failures are not thrown here: the error body is parsed as HttpErrorViewModel,
                // and its status field becomes the code while Tipo keeps the raw body. A body that
                // cannot be parsed into that model ends in the catch block.
                if (!response.IsSuccessStatusCode)
                {
                    var _error = new HttpErrorViewModel();
                    _error = JsonConvert.DeserializeObject<HttpErrorViewModel>(content);
                    respuesta.Respuesta = _error.status;
                    respuesta.Registros = 1;
                    respuesta.Tipo = content;
                    _error = null;
                }
                else
                {
                    // Other 2xx statuses return respuesta with its fields unset.
                    if (response.StatusCode == HttpStatusCode.OK)
                    {
                        _empleados = JsonConvert.DeserializeObject<TCEmpleados>(content);
                        respuesta.Respuesta = 200;
                        respuesta.Registros = 1;
                        respuesta.Tipo = content;
                    }
                }

                return respuesta;
            }
            catch (Exception ex)
            {
                string error = ex.Message;

                // Any exception here, including network failures, is reported as code 401 with the
                // exception message.
                respuesta.Respuesta = 401;
                respuesta.Registros = 1;
                respuesta.Tipo = ex.Message;
                return respuesta;
            }
        }

        public Task<TCRespuesta> PostEmpleado(string token, TCEmpleados _empleado)
        {
            return PostEmpleado(new TCC_Ruta { Url = Constantes.API_EMPLEADOS, Token = token }, _empleado);
        }

        /// <summary>
        /// Posts the employee as JSON to the route URL; only a positive IdCliente is checked, and
        /// the other fields are sent as given.
        /// </summary>
        internal async Task<TCRespuesta> PostEmpleado(TCC_Ruta ruta, TCEmpleados _empleado)
        {
            TCRespuesta respuesta = new TCRespuesta();

            HttpClient client = new HttpClient();
            string uri = ruta.Url;
            string token = ruta.Token;

            if (string.IsNullOrEmpty(token))
            {
                respuesta.Respuesta = 400;
                respuesta.Registros = 1;
                respuesta.Tipo = "Se debe especificar el token de sedguridad.";
                return respuesta;
            }

            client.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", token);

            // A non-null employee is required, since it is read outside the try block.
            if (_empleado.IdCliente <= 0)
            {
                respuesta.Respuesta = 400;
                respuesta.Registros = 1;
                respuesta.Tipo = "Se debe especificar el Empleado a registrar.";
                return respuesta;
            }

            try
            {
                HttpResponseMessage response = await client.PostAsync(uri, new JsonContent(_empleado));
                response.EnsureSuccessStatusCode();

                string content = await response.Content.ReadAsStringAsync();

                // Only 201 Created fills respuesta with the response body; other successful
                // statuses leave it unset.
                if (response.StatusCode == HttpStatusCode.Created)
                {
                    respuesta.Respuesta = 201;
                    respuesta.Registros = 1;
                    respuesta.Tipo = content;
                }
                else if (response.StatusCode == HttpStatusCode.Unauthorized)
                {
                    respuesta.Respuesta = 401;
                    respuesta.Registros = 1;
                    respuesta.Tipo = response.ReasonPhrase;
                }
                else if (response.StatusCode == HttpStatusCode.NotFound)
                {
                    respuesta.Respuesta = 404;
                    respuesta.Registros = 1;
                    respuesta.Tipo = response.ReasonPhrase;
                }
            }
            catch (Exception ex)
            {
                string error = ex.Message;

                // Exceptions, including the one EnsureSuccessStatusCode raises for non-2xx
                // replies, are reported as code 401 with the exception message.
                respuesta.Respuesta = 401;
                respuesta.Registros = 1;
                respuesta.Tipo = ex.Message;
                return respuesta;
            }

            return respuesta;
        }

        public Task<TCRespuesta> PutEmpleado(string token, TCEmpleados _empleado)
        {
            return PutEmpleado(new TCC_Ruta { Url = Constantes.API_EMPLEADOS, Token = token }, _empleado);
        }

        /// <summary>
        /// Updates by read-modify-write: the stored record is fetched first, so fields not copied
        /// below keep their server values.
        /// </summary>
        internal async Task<TCRespuesta> PutEmpleado(TCC_Ruta ruta, TCEmpleados _empleado)
        {
            TCRespuesta respuesta = new TCRespuesta();

            HttpClient client = new HttpClient();
            string uri = ruta.Url;
            string token = ruta.Token;

            if (string.IsNullOrEmpty(token))
            {
                respuesta.Respuesta = 400;
                respuesta.Registros = 1;
                respuesta.Tipo = "Se debe especificar el token de sedguridad.";
                return respuesta;
            }

            client.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", token);

            if (_empleado.Id <= 0)
            {
                respuesta.Respuesta = 400;
                respuesta.Registros = 1;
                respuesta.Tipo = "Se debe especificar el Empleado a Modificar.";
                return respuesta;
            }

            try
            {
                // Reuses respuesta. Any non-200 result from the fetch, such as the server's error
                // status or the 401 that the fetch's catch produces, is returned unchanged.
                respuesta = await GetEmpleado(ruta, _empleado.Id);
                if (respuesta.Respuesta != 200)
                {
                    return respuesta;
                }

                TCEmpleados empleado = new TCEmpleados();

                // Tipo holds the fetched JSON, which becomes the base record to update.
                empleado = JsonConvert.DeserializeObject<TCEmpleados>(respuesta.Tipo);

                // Only these seven fields are taken from the caller's object. For example,
                // IdCliente on _empleado is ignored and the stored value is sent instead.
                empleado.Pin = _empleado.Pin;
                empleado.Nsterminal = _empleado.Nsterminal;
                empleado.Nombre = _empleado.Nombre;
                empleado.AccesoMovil = _empleado.AccesoMovil;
                empleado.Amusuario = _empleado.Amusuario;
                empleado.Ampassword = _empleado.Ampassword;
                empleado.IdAccMovil = _empleado.IdAccMovil;

                // The URL uses the fetched record's Id, which is the record returned for the
                // requested _empleado.Id.
                uri = uri + "/" + empleado.Id.ToString();

                HttpResponseMessage response = await client.PutAsync(uri, new JsonContent(empleado));
                response.EnsureSuccessStatusCode();

                string content = await response.Content.ReadAsStringAsync();

                // Only 204 No Content overwrites respuesta. Any other 2xx status returns it still
                // holding the fetch's 200 code and JSON.
                if (response.StatusCode == HttpStatusCode.NoContent)
                {
                    respuesta.Respuesta = 204;
                    respuesta.Registros = 1;
                    respuesta.Tipo = content;
                }
                else if (response.StatusCode == HttpStatusCode.Unauthorized)
                {
                    respuesta.Respuesta = 401;
                    respuesta.Registros = 1;
                    respuesta.Tipo = response.ReasonPhrase;
                }
                else if (response.StatusCode == HttpStatusCode.NotFound)
                {
                    respuesta.Respuesta = 404;
                    respuesta.Registros = 1;
                    respuesta.Tipo = response.ReasonPhrase;
                }
            }
            catch (Exception ex)
            {
                string error = ex.Message;

                // Exceptions from the fetch's parsing, the PUT or EnsureSuccessStatusCode are all
                // reported as code 401 with the exception message.
                respuesta.Respuesta = 401;
                respuesta.Registros = 1;
                respuesta.Tipo = ex.Message;
                return respuesta;
            }

            return respuesta;
        }
    }
}

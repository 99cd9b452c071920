/*
 * Queries client data over HTTP. Each public method builds a TCC_Ruta holding the URL and request
 * body and passes it to an internal overload that does the HTTP work, so code inside the library
 * can target other routes. The token and terminal lookups POST JSON and unwrap a TCRespuesta
 * envelope whose Tipo carries the payload. The client list is a plain GET returning a JSON array.
 * Exceptions are swallowed, so an empty string or empty collection can mean either no data or a
 * failed call.
 */
using System;
using System.Collections.Generic;
using System.Net.Http;
using System.Threading.Tasks;
using Newtonsoft.Json;

using LibreriaTC.Models.TCCloud;
using LibreriaTC.Models.LibTC;
using LibreriaTC.Tools;
using LibreriaTC.Comunicaciones;
using System.Collections.ObjectModel;
using System.Linq;

namespace LibreriaTC.LibTC
{
    public class Clientes
    {
        /// <summary>
        /// Holds the envelope of the last token or terminal lookup. Each such call overwrites it.
        /// </summary>
        TCRespuesta _respuesta;

        public Clientes()
        {
            this._respuesta = new TCRespuesta();
        }

        /// <summary>
        /// Obtiene el token de un cliente segun su numero de serie
        /// </summary>
        /// <param name="NSTC">Numero de serie del cliente</param>
        /// <returns>string</returns>
        public Task<string> GetTokenCliente(string NSTC)
        {
            // The serial number is appended to the URL and is also sent as the JSON body.
            return GetTokenCliente(new TCC_Ruta { Url = Constantes.API_CLIENTES_NS + NSTC, Contenido = NSTC });
        }

        internal async Task<string> GetTokenCliente(TCC_Ruta ruta)
        {
                string _token = string.Empty;

            HttpClient objCliente = new HttpClient();

            try
            {
                HttpResponseMessage _Response = await objCliente.PostAsync(ruta.Url, new JsonContent(ruta.Contenido));

                _Response.EnsureSuccessStatusCode();
                    
                string _Result = await _Response.Content.ReadAsStringAsync();

                this._respuesta = JsonConvert.DeserializeObject<TCRespuesta>(_Result);

                // A token is returned only when the envelope is OK and reports exactly one record.
                // It is taken verbatim from Tipo; otherwise the empty string is returned.
                if (this._respuesta.Respuesta == Constantes.RESPUESTA_OK && this._respuesta.Registros == 1)
                {
                    _token = this._respuesta.Tipo;
                    return _token;
                }
            }
            catch (Exception e)
            {
                string Error = e.Message;
            }
            return _token;
        }

        /// <summary>
        /// Obtiene la lista de terminales de un cliente definido
        /// </summary>
        /// <param name="Parametros">Parametros para el filtrado de las terminales</param>
        /// <returns>IEnumerable<TCTerminales></returns>
        public Task<IEnumerable<TCTerminales>> GetTerminalesCliente(PetTerminalesCliente Parametros)
        {
            return GetTerminalesCliente(new TCC_Ruta { Url = Constantes.API_TERMINALES_CLIENTE, Contenido = Parametros });
        }

        internal async Task<IEnumerable<TCTerminales>> GetTerminalesCliente(TCC_Ruta ruta)
        {
            // Starts empty so that a failed request or a non-OK reply returns an empty collection.
            Collection<TCTerminales> _terminales = new Collection<TCTerminales>();

            HttpClient objCliente = new HttpClient();

            try
            {
                HttpResponseMessage _Response = await objCliente.PostAsync(ruta.Url, new JsonContent(ruta.Contenido));
                _Response.EnsureSuccessStatusCode();
                string _Result = await _Response.Content.ReadAsStringAsync();

                this._respuesta = JsonConvert.DeserializeObject<TCRespuesta>(_Result);

                if (this._respuesta.Respuesta == Constantes.RESPUESTA_OK && this._respuesta.Registros > 0)
                {
                    // Tipo holds the terminal list as a JSON string, so it is parsed a second
                    // time.
                    _terminales = JsonConvert.DeserializeObject<Collection<TCTerminales>>(this._respuesta.Tipo);
                    return _terminales;
                }
            }
            catch (Exception e)
            {
                string Error = e.Message;
            }
            return _terminales;
        }

        /// <summary>
        /// Obtiene la lista de clientes
        /// </summary>
        /// <returns>IEnumerable<TCClientes></returns>
        public Task<IEnumerable<TCClientes>> GetClientes()
        {
            return GetClientes(new TCC_Ruta { Url = Constantes.API_CLIENTES });
        }

        internal async Task<IEnumerable<TCClientes>> GetClientes(TCC_Ruta ruta)
        {
            // Starts as an empty set so that a request that throws returns an empty sequence.
            IEnumerable<TCClientes> _clientes = new HashSet<TCClientes>();

            HttpClient objCliente = new HttpClient();

            try
            {
                // The client list is fetched with a GET and no body or authorization header.
                HttpResponseMessage response = await objCliente.GetAsync(ruta.Url);

                response.EnsureSuccessStatusCode();

                string sJson = await response.Content.ReadAsStringAsync();

                // The body is the array itself, with no TCRespuesta envelope around it.
                _clientes = JsonConvert.DeserializeObject<IEnumerable<TCClientes>>(sJson);

                if (_clientes.Count() > 0)
                {
                    return _clientes;
                }
            }
            catch (Exception e)
            {
                string error = e.Message;
            }
            return _clientes;
        }       
    }
}

using System;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Text;
using System.Threading.Tasks;

namespace Tempo_API_Contpaq.Norrivo
{
    /// <summary>
    /// One request to the payroll web API: the route is joined to the base address the caller
    /// gives, the signed-in token goes as bearer and the subscription key in its own header.
    /// The reply's text is returned whatever its status, so callers can read the API's error
    /// body; with no reply at all (no connection, timeout) the text is empty.
    /// </summary>
    internal static class Peticion
    {
        internal const string HEADER_SUSCRIPCION = "Ocp-Apim-Subscription-Key";

        internal static string Ruta(string baseURL, string ruta)
        {
            return (baseURL ?? string.Empty).TrimEnd('/') + "/" + ruta;
        }

        internal static string RutaInstancia(string baseURL, string instanceID, string recurso)
        {
            return Ruta(baseURL, "instances/" + Uri.EscapeDataString(instanceID ?? string.Empty) + "/" + recurso);
        }

        internal static async Task<string> EnviarAsync(HttpMethod metodo, string url, string tokenAut, string keySuscription, string json = null)
        {
            try
            {
                using (HttpClient cliente = new HttpClient())
                using (HttpRequestMessage peticion = new HttpRequestMessage(metodo, url))
                {
                    peticion.Headers.Authorization = new AuthenticationHeaderValue("Bearer", tokenAut);
                    peticion.Headers.TryAddWithoutValidation(HEADER_SUSCRIPCION, keySuscription);
                    if (json != null)
                        peticion.Content = new StringContent(json, Encoding.UTF8, "application/json");

                    using (HttpResponseMessage respuesta = await cliente.SendAsync(peticion).ConfigureAwait(false))
                    {
                        return await respuesta.Content.ReadAsStringAsync().ConfigureAwait(false);
                    }
                }
            }
            catch (HttpRequestException)
            {
                return string.Empty;
            }
            catch (TaskCanceledException)
            {
                return string.Empty;
            }
        }

        internal static Task<string> ObtenerAsync(string tokenAut, string instanceID, string baseURL, string keySuscription, string recurso)
        {
            return EnviarAsync(HttpMethod.Get, RutaInstancia(baseURL, instanceID, recurso), tokenAut, keySuscription);
        }
    }
}

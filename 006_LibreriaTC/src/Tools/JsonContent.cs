using Newtonsoft.Json;
using System.Net.Http;
using System.Text;

namespace LibreriaTC.Tools
{
    /// <summary>
    /// Request body that serializes any object to JSON with Newtonsoft, sent as UTF-8
    /// application/json.
    /// </summary>
    class JsonContent : StringContent
    {
        /// <summary>
        /// Serialization happens once, when the body is built; later changes to contenido are not sent.
        /// </summary>
        internal JsonContent(object contenido) : base(JsonConvert.SerializeObject(contenido), Encoding.UTF8, "application/json") { }
    }
}

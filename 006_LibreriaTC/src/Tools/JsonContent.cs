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
        /// Serialization happens once, when the body is built; later changes to obj are not sent.
        /// </summary>
        internal JsonContent(object obj) : base(JsonConvert.SerializeObject(obj), Encoding.UTF8, "application/json") { }
    }
}

/*
 * The lowercase members type, title, status and traceId match lowercase JSON keys of an HTTP error
 * body.
 */
namespace LibreriaTC.ViewModels
{
    public class HttpErrorViewModel
    {
        public string type { get; set; }
        public string title { get; set; }
        public int status { get; set; }
        public string traceId { get; set; }
    }
}

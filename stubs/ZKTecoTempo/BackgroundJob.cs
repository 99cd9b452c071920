// Stand-in for the outside ZKTecoTempo.ZKBioTempo library, whose employee sync job 008 runs from
// FrmIntegracionEmpleados.Menus.vb (New BackgroundJob With {.SyncResult = ...}, RunSyncAsync). The
// service it syncs with is not here: a plain stand-in, the job ends at once and changes nothing.
using System.Threading.Tasks;

namespace ZKTecoTempo.ZKBioTempo
{
    public class BackgroundJob
    {
        public string SyncResult { get; set; }

        public Task RunSyncAsync()
        {
            return Task.CompletedTask;
        }
    }
}

// Stand-in for the ZKTeco SDK COM class zkemkeeper.CZKEM (Interop.zkemkeeper), used by 008
// (FrmZKRegistrarInformacionBiometrica.vb) and 007 (modVariables.vb). Only the members called.
// It acts on the clock in Terminal, which a run or a test attaches; with none attached every call
// fails as the SDK does without a connection (GetLastError -1).
using System.Linq;
using ZKTerminales;

namespace zkemkeeper
{
    public class CZKEM
    {
        public Terminal Terminal;
        private int ultimoError;

        // Enrolling a finger for a user the clock does not hold yet adds the user.
        public bool StartEnrollEx(string UserID, int FingerID, int Flag)
        {
            if (!Conectado())
                return false;
            var usuario = Terminal.Usuarios.FirstOrDefault(u => u.Id == UserID);
            if (usuario == null)
                Terminal.Usuarios.Add(usuario = new Usuario { Id = UserID });
            if (!usuario.Huellas.Contains(FingerID))
                usuario.Huellas.Add(FingerID);
            Terminales.Guardar();
            return true;
        }

        public bool StartIdentify()
        {
            return Conectado();
        }

        public bool CancelOperation()
        {
            return Conectado();
        }

        public void Disconnect()
        {
            Terminal = null;
        }

        public bool GetLastError(ref int dwErrorCode)
        {
            dwErrorCode = ultimoError;
            return true;
        }

        private bool Conectado()
        {
            ultimoError = Terminal == null ? -1 : 1;
            return Terminal != null;
        }
    }
}

// Stand-in for the ZKTeco SDK COM class zkemkeeper.CZKEM (Interop.zkemkeeper), used by 008
// (FrmZKRegistrarInformacionBiometrica.vb) and 007 (modVariables.vb, FrmTempoMonitoreo.vb). Only
// the members called. It acts on the clock in Terminal, which a run or a test attaches or
// Connect_Com picks from Terminales.Lista; with none attached every call fails as the SDK does
// without a connection (GetLastError -1). After RegEvent, each punch made on that clock
// (Terminal.Checar) raises OnAttTransactionEx.
using System.Linq;
using ZKTerminales;

namespace zkemkeeper
{
    public delegate void _IZKEMEvents_OnAttTransactionExEventHandler(string EnrollNumber, int IsInValid, int AttState, int VerifyMethod,
        int Year, int Month, int Day, int Hour, int Minute, int Second, int WorkCode);

    public class CZKEM
    {
        // Event mask bit of the attendance punches (OnAttTransaction / OnAttTransactionEx).
        private const int EF_ATTLOG = 1;

        public Terminal Terminal;
        private int ultimoError;
        private Terminal registrada;
        private int mascara;

        public event _IZKEMEvents_OnAttTransactionExEventHandler OnAttTransactionEx;

        // The clock on that serial port with that device number and baud rate.
        public bool Connect_Com(int ComPort, int MachineNumber, int BaudRate)
        {
            Terminal = Terminales.Lista.FirstOrDefault(t => t.PuertoSerie == ComPort && t.Numero == MachineNumber && t.Velocidad == BaudRate);
            return Conectado();
        }

        public bool RegEvent(int dwMachineNumber, int EventMask)
        {
            if (!Conectado() || Terminal.Numero != dwMachineNumber)
                return false;
            if (registrada != null)
                registrada.Checada -= Checada;
            registrada = Terminal;
            registrada.Checada += Checada;
            mascara = EventMask;
            return true;
        }

        // Passed on while the link to that clock lasts. The clock keeps no punch state or work
        // code: both go as 0, and a punch it logged is valid.
        private void Checada(Terminal terminal, Registro registro)
        {
            if (terminal != Terminal || (mascara & EF_ATTLOG) == 0)
                return;
            var f = registro.Fecha;
            OnAttTransactionEx?.Invoke(registro.IdUsuario, 0, 0, registro.Verificacion, f.Year, f.Month, f.Day, f.Hour, f.Minute, f.Second, 0);
        }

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

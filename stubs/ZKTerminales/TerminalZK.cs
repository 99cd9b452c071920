// Stand-in for the ZK terminal wrapper libraries ZKBYN, ZKTFT and ZKIFA (no device here). 008 holds
// one object of each in ZK_BYN / ZK_TFT / ZK_IFA (modZK_Funciones.Terminales.vb) and calls them,
// mostly late-bound, in FrmZKAdmonTerminales(.3/.4/.5/.6), FrmZKAdmonTerminalesComedor(.3/.4/.5),
// FrmZKExtraccionDeRegistrosDesdeTerminales(.4/.7), FrmZKSincronizaEmpleadosTerminales.2,
// FrmZKSincronizaHoraFechaTerminales.2, FrmZKExtraccionHuellasDigitales and modZK_Funciones; 007
// creates a ZKTFT.csTFT.
// The three share these members, which are only the ones called. A connecting call picks the
// clock of Terminales.Lista at that address and number; the calls that give only a device number
// act on the clock of the last connection when the number is its own. The replies are the texts
// the callers compare.
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;

namespace ZKTerminales
{
    public abstract class TerminalZK
    {
        private Terminal actual;

        private Terminal Conectar(object ip, object puerto, object numero)
        {
            return actual = Terminales.Buscar(ip, puerto, numero);
        }

        private Terminal Conectada(object numero)
        {
            return actual != null && Terminales.EsNumero(numero, actual.Numero) ? actual : null;
        }

        // The values, padded with blanks to the length the callers read.
        private static object[] Valores(int largo, params object[] valores)
        {
            return valores.Concat(Enumerable.Repeat((object)"", Math.Max(0, largo - valores.Length))).ToArray();
        }

        // --- called on ZK_BYN (early-bound) ---

        public string ConectarDispositivo(string tipo, string ip, string puerto, int numero)
        {
            var terminal = Conectar(ip, puerto, numero);
            if (terminal == null)
                throw new InvalidOperationException("No es posible conectar con el dispositivo " + ip + ":" + puerto);
            return terminal.RespuestaConexion != "" ? terminal.RespuestaConexion : terminal.Modelo;
        }

        public string EsCorrectoNumeroDispositivo(int numero)
        {
            return Conectada(numero) != null ? "" : "BT_CD_NC";
        }

        public string ModeloDispositivo(int numero)
        {
            return Conectada(numero)?.Modelo ?? "";
        }

        public string NumeroSerieDispositivo(int numero)
        {
            return Conectada(numero)?.NumeroSerie ?? "";
        }

        public void ObtenerZKFPVersion(int numero, ref int version)
        {
            var terminal = Conectada(numero);
            if (terminal != null)
                version = terminal.ZKFPVersion;
        }

        // --- connection (late-bound) ---

        public string IniciarTerminal(object tipo, object ip, object puerto, object numero)
        {
            return Conectar(ip, puerto, numero) != null ? "TERMINAL CONECTADA" : "ERROR DE CONEXION.";
        }

        public string Connect_Net(object tipo, object ip, object puerto, object numero)
        {
            return Conectar(ip, puerto, numero) != null ? "True" : "False";
        }

        public string Disconnect(object tipo, object ip, object puerto, object numero)
        {
            bool habia = actual != null;
            actual = null;
            return habia ? "True" : "False";
        }

        public string EstadoDeDisponibilidadDelDispositivo(object numero)
        {
            return Conectada(numero) != null ? "DISPONIBLE" : "NO DISPONIBLE";
        }

        // --- device information (late-bound) ---

        public string ObtenerLicenciasDisponibles(object algoritmo)
        {
            return actual?.Licencias ?? "";
        }

        public string ObtenerMACAddress(object numero)
        {
            return Conectada(numero)?.MAC ?? "";
        }

        public string GetDeviceInfo(object numero)
        {
            return Conectada(numero)?.Modelo ?? "";
        }

        public string GetSerialNumber(object numero)
        {
            return Conectada(numero)?.NumeroSerie ?? "";
        }

        public string ObtenerNombreTerminal(object numero)
        {
            return Conectada(numero)?.Nombre ?? "";
        }

        public string ObtenerNumeroSerieTerminal(object numero)
        {
            return Conectada(numero)?.NumeroSerie ?? "";
        }

        public object ObtenerFechayHora(object numero)
        {
            return Conectada(numero)?.Reloj.ToString("yyyy-MM-dd HH:mm:ss") ?? "";
        }

        public object[] ObtenerInformacionDispositivo(object numero)
        {
            var t = Conectada(numero);
            return t == null ? Valores(7) : Valores(7, t.Modelo, t.Firmware, t.NumeroSerie, t.MAC, t.ZKFPVersion, t.Nombre, t.IP);
        }

        // Users, administrators, fingerprints and punches held.
        public object[] ObtenerInformacionEspecificaDeAcceso(object numero)
        {
            var t = Conectada(numero);
            return t == null ? Valores(35) : Valores(35, t.Usuarios.Count, t.Usuarios.Count(u => u.Privilegio == Usuario.Administrador),
                t.Usuarios.Sum(u => u.Huellas.Count), t.Registros.Count);
        }

        public bool SetDeviceTime2(object numero, object anio, object mes, object dia, object hora, object minuto, object segundo)
        {
            var terminal = Conectada(numero);
            if (terminal == null)
                return false;
            terminal.Reloj = new DateTime(Convert.ToInt32(anio), Convert.ToInt32(mes), Convert.ToInt32(dia),
                Convert.ToInt32(hora), Convert.ToInt32(minuto), Convert.ToInt32(segundo));
            Terminales.Guardar();
            return true;
        }

        // Info 34 is the date format, the only one the program sets.
        public bool SetDeviceInfo(object numero, object info, object valor)
        {
            var terminal = Conectada(numero);
            if (terminal == null || Convert.ToInt32(info) != 34)
                return false;
            terminal.FormatoFecha = Convert.ToInt32(valor);
            Terminales.Guardar();
            return true;
        }

        public string ObtenerOpcion(object numero)
        {
            var t = Conectada(numero);
            return t == null ? "" : string.Join(", ", t.Opciones);
        }

        public object[] ObtenerOpcionGeneral_Mas_TramaHorario(object numero)
        {
            var t = Conectada(numero);
            return t == null ? Valores(6) : Valores(6, t.Opciones.ToArray<object>());
        }

        public object[] ObtenerWorkCode(object numero)
        {
            var t = Conectada(numero);
            return t == null ? Valores(35) : Valores(35, t.CodigosDeTrabajo.ToArray<object>());
        }

        public Configuracion ConsultaConfiguracion(object numero)
        {
            var t = Conectada(numero);
            return new Configuracion { GeneralHashId = t?.HashId ?? "", Cliente = t?.Cliente ?? "" };
        }

        public string ModificarConfiguracion(object opcion, object nombrePc, object ip, object numero)
        {
            var terminal = Conectar(ip, null, numero);
            if (terminal == null)
                return "ERROR DE CONEXION.";
            if (Terminales.Texto(opcion) == "DesactivarCreacionDeRegistros")
                terminal.CreacionDeRegistros = false;
            Terminales.Guardar();
            return "";
        }

        // --- administrators (late-bound) ---

        // Authorised when the clock holds that user as administrator with that password.
        public string ESC51_SubeRespaldo(object usuario, object nombreUsuario, object clave, object permiso)
        {
            var administrador = actual?.Usuarios.FirstOrDefault(u => u.Id == Terminales.Texto(usuario));
            return administrador != null && administrador.Privilegio == Usuario.Administrador && administrador.Clave == Terminales.Texto(clave)
                ? "ESC50-AUTORIZADO" : "ESC50_NO_AUTORIZADO";
        }

        public string ESC52_EliminaAdministradores(object usuario, object clave, object nombreUsuario, object permiso)
        {
            return QuitarAdministradores(actual);
        }

        public string Obtener_Empleado_Administrador(object tipo, object numero, object usuario, object clave)
        {
            return Conectada(numero) != null ? "TODO_NORMAL" : "ERROR_DE_CONEXION";
        }

        public string Eliminar_Empleado_Administrador(object numero)
        {
            return QuitarAdministradores(Conectada(numero));
        }

        private static string QuitarAdministradores(Terminal terminal)
        {
            if (terminal == null)
                return "ERROR_DE_CONEXION";
            if (terminal.Usuarios.RemoveAll(u => u.Privilegio == Usuario.Administrador) == 0)
                return "NO_HAY_ADMINISTRADORES";
            Terminales.Guardar();
            return "ADMINISTRADOR_ELIMINADO";
        }

        // --- users (late-bound, from modZK_Funciones) ---

        // ReadAllUserID loads the user list that SSR_GetAllUserInfo then hands out one by one.
        private Queue<Usuario> usuariosLeidos = new Queue<Usuario>();

        public bool ReadAllUserID(object numero)
        {
            var terminal = Conectada(numero);
            usuariosLeidos = new Queue<Usuario>(terminal?.Usuarios ?? new List<Usuario>());
            return terminal != null;
        }

        public bool SSR_GetAllUserInfo(object numero, ref string id, ref string nombre, ref string clave, ref int privilegio, ref bool habilitado)
        {
            if (usuariosLeidos.Count == 0)
                return false;
            var usuario = usuariosLeidos.Dequeue();
            id = usuario.Id;
            nombre = usuario.Nombre;
            clave = usuario.Clave;
            privilegio = usuario.Privilegio;
            habilitado = usuario.Habilitado;
            return true;
        }

        public bool SSR_SetUserInfo(object numero, object id, object nombre, object clave, object privilegio, object habilitado)
        {
            var terminal = Conectada(numero);
            if (terminal == null)
                return false;
            var usuario = terminal.Usuarios.FirstOrDefault(u => u.Id == Terminales.Texto(id));
            if (usuario == null)
                terminal.Usuarios.Add(usuario = new Usuario { Id = Terminales.Texto(id) });
            usuario.Nombre = Terminales.Texto(nombre);
            usuario.Clave = Terminales.Texto(clave);
            usuario.Privilegio = Convert.ToInt32(privilegio);
            usuario.Habilitado = Convert.ToBoolean(habilitado);
            Terminales.Guardar();
            return true;
        }

        // Backup number 12 removes the user with its fingerprints, 11 all its fingerprints; 0-9
        // remove that fingerprint only.
        public bool SSR_DeleteEnrollData(object numero, object id, object respaldo)
        {
            var usuario = Conectada(numero)?.Usuarios.FirstOrDefault(u => u.Id == Terminales.Texto(id));
            if (usuario == null)
                return false;
            int dedo = Convert.ToInt32(respaldo);
            if (dedo == 12)
                Conectada(numero).Usuarios.Remove(usuario);
            else if (dedo == 11)
            {
                usuario.Huellas.Clear();
                usuario.Plantillas.Clear();
            }
            else if (!usuario.Huellas.Remove(dedo))
                return false;
            else
                usuario.Plantillas.RemoveAll(p => p.Dedo == dedo);
            Terminales.Guardar();
            return true;
        }

        // --- fingerprint templates (late-bound) ---

        public bool GetUserTmpExStr(object numero, object id, object dedo, ref int bandera, ref string plantilla, ref int longitud)
        {
            var usuario = Conectada(numero)?.Usuarios.FirstOrDefault(u => u.Id == Terminales.Texto(id));
            var huella = usuario?.Plantillas.FirstOrDefault(p => p.Dedo == Convert.ToInt32(dedo));
            if (huella == null)
                return false;
            bandera = huella.Bandera;
            plantilla = huella.Texto;
            longitud = huella.Texto.Length;
            return true;
        }

        // The user must be on the clock already (SSR_SetUserInfo).
        public bool SetUserTmpExStr(object numero, object id, object dedo, object bandera, object plantilla)
        {
            var usuario = Conectada(numero)?.Usuarios.FirstOrDefault(u => u.Id == Terminales.Texto(id));
            if (usuario == null)
                return false;
            int indice = Convert.ToInt32(dedo);
            usuario.Plantillas.RemoveAll(p => p.Dedo == indice);
            usuario.Plantillas.Add(new Plantilla { Dedo = indice, Bandera = Convert.ToInt32(bandera), Texto = Terminales.Texto(plantilla) });
            if (!usuario.Huellas.Contains(indice))
                usuario.Huellas.Add(indice);
            Terminales.Guardar();
            return true;
        }

        // --- punches (late-bound) ---

        public string DescargarRegistrosDeLaTerminal1(object tipo, object nombrePc, object ip, object numero)
        {
            return Conectar(ip, null, numero) != null ? "EL PROCESO SE REALIZO CORRECTAMENTE" : "NO SE PUDO EXTRAER LOS REGISTROS";
        }

        // TIPO carries the address asked for; TERMINAL and TERMINAL_NOMBRE are left for the caller.
        public DataTable ExtraerRegistrosDesdeTerminalDt(object ip, object numero)
        {
            var terminal = Conectar(ip, null, numero);
            var tabla = new DataTable("Registros");
            tabla.Columns.Add("ZK_IdRegistro", typeof(int));
            tabla.Columns.Add("Clave", typeof(string));
            tabla.Columns.Add("Nombre", typeof(string));
            tabla.Columns.Add("DateTime", typeof(DateTime));
            tabla.Columns.Add("Verificacion", typeof(int));
            tabla.Columns.Add("TIPO", typeof(string));
            tabla.Columns.Add("TERMINAL", typeof(string));
            tabla.Columns.Add("TERMINAL_NOMBRE", typeof(string));
            if (terminal != null)
                foreach (var r in terminal.Registros)
                    tabla.Rows.Add(r.Id, r.IdUsuario, terminal.Usuarios.FirstOrDefault(u => u.Id == r.IdUsuario)?.Nombre ?? "",
                        r.Fecha, r.Verificacion, Terminales.Texto(ip), "", "");
            return tabla;
        }

        public string EliminarRegistroDeLaTerminalV2(object tipo, object idRegistro, object nombre, object nombrePc)
        {
            if (actual == null)
                return "Medio de comunicación no disponible";
            if (actual.Registros.RemoveAll(r => Terminales.EsNumero(idRegistro, r.Id)) == 0)
                return "No existe el registro";
            Terminales.Guardar();
            return "Eliminación exitosa";
        }

        public string Leer_Registro_EmpleadoV2(object idRegistro)
        {
            if (actual == null)
                return "Medio de comunicación no disponible";
            return actual.Registros.Any(r => Terminales.EsNumero(idRegistro, r.Id)) ? "Ok" : "No Verify Code";
        }
    }

    // ConsultaConfiguracion's answer: GeneralHashId is read from it, and the caller takes the
    // whole answer as text (the client), which VB's late binding allows only through IConvertible.
    public class Configuracion : IConvertible
    {
        public string GeneralHashId { get; set; }
        public string Cliente { get; set; }

        public override string ToString() => Cliente;
        public TypeCode GetTypeCode() => TypeCode.String;
        public string ToString(IFormatProvider provider) => Cliente;
        public object ToType(Type conversionType, IFormatProvider provider) => Convert.ChangeType(Cliente, conversionType, provider);
        bool IConvertible.ToBoolean(IFormatProvider provider) => Convert.ToBoolean(Cliente, provider);
        byte IConvertible.ToByte(IFormatProvider provider) => Convert.ToByte(Cliente, provider);
        char IConvertible.ToChar(IFormatProvider provider) => Convert.ToChar(Cliente, provider);
        DateTime IConvertible.ToDateTime(IFormatProvider provider) => Convert.ToDateTime(Cliente, provider);
        decimal IConvertible.ToDecimal(IFormatProvider provider) => Convert.ToDecimal(Cliente, provider);
        double IConvertible.ToDouble(IFormatProvider provider) => Convert.ToDouble(Cliente, provider);
        short IConvertible.ToInt16(IFormatProvider provider) => Convert.ToInt16(Cliente, provider);
        int IConvertible.ToInt32(IFormatProvider provider) => Convert.ToInt32(Cliente, provider);
        long IConvertible.ToInt64(IFormatProvider provider) => Convert.ToInt64(Cliente, provider);
        sbyte IConvertible.ToSByte(IFormatProvider provider) => Convert.ToSByte(Cliente, provider);
        float IConvertible.ToSingle(IFormatProvider provider) => Convert.ToSingle(Cliente, provider);
        ushort IConvertible.ToUInt16(IFormatProvider provider) => Convert.ToUInt16(Cliente, provider);
        uint IConvertible.ToUInt32(IFormatProvider provider) => Convert.ToUInt32(Cliente, provider);
        ulong IConvertible.ToUInt64(IFormatProvider provider) => Convert.ToUInt64(Cliente, provider);
    }
}

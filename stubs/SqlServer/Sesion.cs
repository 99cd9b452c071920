// Stand-in for the SQL Server host: one client connection. PRELOGIN (no encryption), LOGIN7 with
// the configured SQL login, then SQL batches, RPC sp_executesql, transaction requests and
// attention, each answered with its result tokens; the connection-reset flag of pooled
// connections brings back the login's database.
using System;
using System.Collections.Generic;
using System.Net.Sockets;
using System.Text;

namespace SqlServer
{
    internal sealed class Sesion : IDisposable
    {
        internal readonly Catalogo Catalogo;
        internal BaseSqlite Base;
        internal bool SinCuenta, SoloEsquema, Navegacion;
        internal readonly bool Traza;
        internal int Transacciones => _transacciones;

        private readonly Opciones _opciones;
        private readonly TcpClient _cliente;
        private readonly CanalTds _canal;
        private readonly int _spid;
        private string _baseInicial = "master";
        private int _transacciones;
        private long _descriptor;
        private static long _ultimoDescriptor;

        internal Sesion(Catalogo pCatalogo, Opciones pOpciones, TcpClient pCliente, int pSpid)
        {
            Catalogo = pCatalogo;
            _opciones = pOpciones;
            Traza = pOpciones.Traza;
            _cliente = pCliente;
            _canal = new CanalTds(pCliente.GetStream());
            _spid = pSpid;
        }

        public void Dispose()
        {
            Base?.Dispose();
            _cliente.Close();
        }

        internal void Atender()
        {
            while (true)
            {
                Mensaje m = _canal.Leer();
                if (m == null) return;
                // Only the transaction, the three flags below and the login's database are
                // restored here, whereas SQL Server's connection reset also clears the rest of the
                // session state, such as other SET options and temporary tables.
                if ((m.Estado & (Tds.EstadoReiniciar | Tds.EstadoReiniciarSinTran)) != 0) Reiniciar((m.Estado & Tds.EstadoReiniciarSinTran) != 0);
                var e = new EscritorTds { NombreServidor = _opciones.Instancia };
                switch (m.Tipo)
                {
                    case Tds.PaquetePrelogin:
                        _canal.Escribir(Tds.PaqueteRespuesta, Prelogin(), _spid);
                        continue;
                    case Tds.PaqueteLogin7:
                        bool vAceptado = Login(m.Datos, e);
                        _canal.Escribir(Tds.PaqueteRespuesta, e.ToArray(), _spid);
                        if (!vAceptado) return;
                        continue;
                    case Tds.PaqueteLote:
                    {
                        var r = new LectorTds(m.Datos);
                        r.SaltarEncabezados();
                        string vSql = Encoding.Unicode.GetString(m.Datos, r.Posicion, m.Datos.Length - r.Posicion);
                        if (Traza) Console.Error.WriteLine("[sqlsrv] batch: " + vSql);
                        Ejecutor.Lote(this, vSql, null, e, false);
                        break;
                    }
                    case Tds.PaqueteRpc:
                        Rpc(m.Datos, e);
                        break;
                    case Tds.PaqueteTransaccion:
                        Transaccion(m.Datos, e);
                        break;
                    case Tds.PaqueteAtencion:
                        e.Done(0xFD, Tds.DoneAtencion, 0, 0);
                        break;
                    default:
                        return;
                }
                _canal.Escribir(Tds.PaqueteRespuesta, e.ToArray(), _spid);
            }
        }

        /// <summary>PRELOGIN reply: version 15.0, encryption not supported, instance accepted, no MARS.</summary>
        private static byte[] Prelogin()
        {
            var vOpciones = new List<KeyValuePair<byte, byte[]>>
            {
                new KeyValuePair<byte, byte[]>(0, new byte[] { 15, 0, 0x07, 0xD0, 0, 0 }),
                new KeyValuePair<byte, byte[]>(1, new byte[] { 2 }),
                new KeyValuePair<byte, byte[]>(2, new byte[] { 0 }),
                new KeyValuePair<byte, byte[]>(3, new byte[0]),
                new KeyValuePair<byte, byte[]>(4, new byte[] { 0 }),
            };
            var r = new List<byte>();
            int vDesplazamiento = vOpciones.Count * 5 + 1;
            var vDatos = new List<byte>();
            foreach (var o in vOpciones)
            {
                r.Add(o.Key);
                r.Add((byte)(vDesplazamiento >> 8)); r.Add((byte)vDesplazamiento);
                r.Add((byte)(o.Value.Length >> 8)); r.Add((byte)o.Value.Length);
                vDesplazamiento += o.Value.Length;
                vDatos.AddRange(o.Value);
            }
            r.Add(0xFF);
            r.AddRange(vDatos);
            return r.ToArray();
        }

        /// <summary>LOGIN7: the configured login and password open the requested database (master when none is named).</summary>
        private bool Login(byte[] d, EscritorTds e)
        {
            var r = new LectorTds(d);
            r.Posicion = 8;
            int vPaquete = r.Int();
            string Campo(int pPosicion)
            {
                int vInicio = BitConverter.ToUInt16(d, pPosicion), vLargo = BitConverter.ToUInt16(d, pPosicion + 2);
                return Encoding.Unicode.GetString(d, vInicio, vLargo * 2);
            }
            string vUsuario = Campo(40);
            int vInicioClave = BitConverter.ToUInt16(d, 44), vLargoClave = BitConverter.ToUInt16(d, 46);
            var vClave = new byte[vLargoClave * 2];
            for (int i = 0; i < vClave.Length; i++)
            {
                byte b = (byte)(d[vInicioClave + i] ^ 0xA5);
                vClave[i] = (byte)((b << 4) | (b >> 4));
            }
            string vContrasena = Encoding.Unicode.GetString(vClave);
            string vBase = Campo(68);
            if (vBase.Length == 0) vBase = "master";
            if (Traza) Console.Error.WriteLine("[sqlsrv] login: " + vUsuario + " database " + vBase);

            if (!string.Equals(vUsuario, _opciones.Usuario, StringComparison.OrdinalIgnoreCase) || vContrasena != _opciones.Contrasena)
            {
                e.Error(18456, 14, "Login failed for user '" + vUsuario + "'.");
                e.Done(0xFD, Tds.DoneError, 0, 0);
                return false;
            }
            Base = Catalogo.Abrir(vBase);
            if (Base == null)
            {
                e.Error(4060, 11, "Cannot open database \"" + vBase + "\" requested by the login. The login failed.");
                e.Error(18456, 14, "Login failed for user '" + vUsuario + "'.");
                e.Done(0xFD, Tds.DoneError, 0, 0);
                return false;
            }
            _baseInicial = Base.Nombre;
            if (vPaquete >= 512 && vPaquete <= 32767) _canal.TamanoPaquete = vPaquete;
            e.CambioEntorno(1, Base.Nombre, "master");
            e.Info(5701, "Changed database context to '" + Base.Nombre + "'.");
            e.CambioEntornoBinario(7, Tds.Intercalacion, new byte[0]);
            e.CambioEntorno(2, "us_english", "");
            e.LoginAck();
            e.CambioEntorno(4, _canal.TamanoPaquete.ToString(), _canal.TamanoPaquete.ToString());
            e.Done(0xFD, 0, 0, 0);
            return true;
        }

        /// <summary>RPC: sp_executesql (by name or by its id 10) with its parameters; any other procedure is not found.</summary>
        private void Rpc(byte[] d, EscritorTds e)
        {
            var r = new LectorTds(d);
            r.SaltarEncabezados();
            int vLargo = r.UShort();
            // Of the procedure ids, only 10 is recognised, as sp_executesql; any other id ends in
            // error 2812 here, while SQL Server runs its other built-in procedures.
            string vNombre = vLargo == 0xFFFF ? (r.UShort() == 10 ? "sp_executesql" : "?") : r.Unicode(vLargo);
            r.UShort();
            var vValores = new List<KeyValuePair<string, object>>();
            try
            {
                // The loop stops at the batch separator, so only the first RPC of a message is
                // run; SQL Server runs each RPC of a batched message in turn.
                while (!r.Fin && d[r.Posicion] != 0x80 && d[r.Posicion] != 0xFF)
                {
                    string vParametro = r.Unicode(r.Byte());
                    // The parameter's status flags are read and dropped, so output parameters get
                    // no returned value, unlike SQL Server.
                    r.Byte();
                    vValores.Add(new KeyValuePair<string, object>(vParametro, TipoTds.LeerValor(r)));
                }
            }
            catch (ErrorSql ex)
            {
                e.Error(ex.Numero, ex.Clase, ex.Message);
                e.Done(0xFE, Tds.DoneError, 0, 0);
                return;
            }
            string vProc = vNombre.Split('.')[vNombre.Split('.').Length - 1].Trim('[', ']');
            if (!string.Equals(vProc, "sp_executesql", StringComparison.OrdinalIgnoreCase) || vValores.Count == 0)
            {
                e.Error(2812, 16, "Could not find stored procedure '" + vNombre + "'.");
                e.Done(0xFE, Tds.DoneError, 0, 0);
                return;
            }
            var vParametros = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
            for (int i = 2; i < vValores.Count; i++) vParametros[vValores[i].Key] = vValores[i].Value;
            string vSql = TipoTds.ATexto(vValores[0].Value);
            if (Traza) Console.Error.WriteLine("[sqlsrv] sp_executesql: " + vSql + " | " + string.Join(", ", vParametros));
            Ejecutor.Lote(this, vSql, vParametros, e, true);
        }

        /// <summary>Transaction manager request: begin, commit or roll back (SqlConnection.BeginTransaction and SqlTransaction).</summary>
        private void Transaccion(byte[] d, EscritorTds e)
        {
            var r = new LectorTds(d);
            r.SaltarEncabezados();
            int vPedido = r.UShort();
            try
            {
                // Request types other than these three, such as save points, do nothing here and
                // still get a success DONE; the isolation level and name sent with a begin are
                // ignored too, whereas SQL Server acts on them.
                if (vPedido == 5) Comenzar(e);
                else if (vPedido == 7) Confirmar(e);
                else if (vPedido == 8) Deshacer(e);
                e.Done(0xFD, 0, 0, 0);
            }
            catch (ErrorSql ex)
            {
                e.Error(ex.Numero, ex.Clase, ex.Message);
                e.Done(0xFD, Tds.DoneError, 0, 0);
            }
        }

        internal void Comenzar(EscritorTds e)
        {
            if (_transacciones++ > 0) return;
            Base.Ejecutar("BEGIN IMMEDIATE", null, false);
            _descriptor = System.Threading.Interlocked.Increment(ref _ultimoDescriptor);
            e.CambioEntornoBinario(8, BitConverter.GetBytes(_descriptor), new byte[0]);
        }

        internal void Confirmar(EscritorTds e)
        {
            if (_transacciones == 0) throw new ErrorSql(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.");
            if (--_transacciones > 0) return;
            Base.Ejecutar("COMMIT", null, false);
            e?.CambioEntornoBinario(9, new byte[0], BitConverter.GetBytes(_descriptor));
        }

        internal void Deshacer(EscritorTds e)
        {
            if (_transacciones == 0) throw new ErrorSql(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.");
            _transacciones = 0;
            Base.Ejecutar("ROLLBACK", null, false);
            e?.CambioEntornoBinario(10, new byte[0], BitConverter.GetBytes(_descriptor));
        }

        /// <summary>USE: the session moves to another database (ENVCHANGE tells the client).</summary>
        internal void Usar(string pNombre, EscritorTds e)
        {
            // SQL Server allows USE inside a transaction, but this stub refuses it with error
            // 40000.
            if (_transacciones > 0) throw new ErrorSql(40000, "USE inside a transaction is not supported by this server.", 15);
            BaseSqlite vNueva = Catalogo.Abrir(pNombre);
            if (vNueva == null) throw new ErrorSql(911, "Database '" + pNombre + "' does not exist. Make sure that the name is entered correctly.");
            string vAnterior = Base.Nombre;
            Base.Dispose();
            Base = vNueva;
            e.CambioEntorno(1, Base.Nombre, vAnterior);
            e.Info(5701, "Changed database context to '" + Base.Nombre + "'.");
        }

        /// <summary>A pooled connection taken again: the transaction (unless kept), the options and the login's database come back.</summary>
        private void Reiniciar(bool pConservarTransaccion)
        {
            if (_transacciones > 0 && !pConservarTransaccion) Deshacer(null);
            SinCuenta = SoloEsquema = Navegacion = false;
            if (_transacciones == 0 && !string.Equals(Base?.Nombre, _baseInicial, StringComparison.OrdinalIgnoreCase))
            {
                BaseSqlite vInicial = Catalogo.Abrir(_baseInicial);
                if (vInicial != null) { Base?.Dispose(); Base = vInicial; }
            }
        }
    }
}

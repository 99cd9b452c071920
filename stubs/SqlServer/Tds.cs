// Stand-in for the SQL Server host: the TDS wire format (packets and response tokens) as
// System.Data.SqlClient speaks it to SQL Server 2019 over TCP (TDS 7.4, no encryption).
using System;
using System.Collections.Generic;
using System.IO;
using System.Net.Sockets;
using System.Text;

namespace SqlServer
{
    /// <summary>Packet types and tokens of the protocol that this host reads or writes.</summary>
    internal static class Tds
    {
        internal const byte PaqueteLote = 0x01, PaqueteRpc = 0x03, PaqueteRespuesta = 0x04, PaqueteAtencion = 0x06,
                            PaqueteTransaccion = 0x0E, PaqueteLogin7 = 0x10, PaquetePrelogin = 0x12;
        internal const byte EstadoFin = 0x01, EstadoReiniciar = 0x08, EstadoReiniciarSinTran = 0x10;

        internal const ushort DoneMas = 0x0001, DoneError = 0x0002, DoneCuenta = 0x0010, DoneAtencion = 0x0020;
        internal const ushort CmdSelect = 0xC1, CmdInsert = 0xC3, CmdDelete = 0xC4, CmdUpdate = 0xC5, CmdExecute = 0xE0;

        /// <summary>SQL_Latin1_General_CP1_CI_AS, the collation SQL Server Express installs with.</summary>
        internal static readonly byte[] Intercalacion = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
    }

    /// <summary>Reads whole messages (packets up to the end-of-message flag) and writes replies split into packets.</summary>
    internal sealed class CanalTds
    {
        private readonly NetworkStream _flujo;
        internal int TamanoPaquete = 4096;

        internal CanalTds(NetworkStream pFlujo) { _flujo = pFlujo; }

        /// <summary>The next message: its type, the status of its first packet and its payload; null when the client has gone.</summary>
        internal Mensaje Leer()
        {
            var vDatos = new MemoryStream();
            byte vTipo = 0, vEstado = 0;
            bool vPrimero = true;
            var vCabecera = new byte[8];
            while (true)
            {
                if (!LeerExacto(vCabecera, 8)) return null;
                int vLargo = (vCabecera[2] << 8) | vCabecera[3];
                var vCarga = new byte[vLargo - 8];
                if (!LeerExacto(vCarga, vCarga.Length)) return null;
                if (vPrimero) { vTipo = vCabecera[0]; vEstado = vCabecera[1]; vPrimero = false; }
                vDatos.Write(vCarga, 0, vCarga.Length);
                if ((vCabecera[1] & Tds.EstadoFin) != 0) break;
            }
            return new Mensaje { Tipo = vTipo, Estado = vEstado, Datos = vDatos.ToArray() };
        }

        private bool LeerExacto(byte[] pBuffer, int pCuantos)
        {
            int vLeidos = 0;
            while (vLeidos < pCuantos)
            {
                int n = _flujo.Read(pBuffer, vLeidos, pCuantos - vLeidos);
                if (n <= 0) return false;
                vLeidos += n;
            }
            return true;
        }

        internal void Escribir(byte pTipo, byte[] pDatos, int pSpid)
        {
            int vMaximo = TamanoPaquete - 8, vPosicion = 0;
            byte vNumero = 1;
            do
            {
                int vCuantos = Math.Min(vMaximo, pDatos.Length - vPosicion);
                bool vUltimo = vPosicion + vCuantos >= pDatos.Length;
                var vPaquete = new byte[vCuantos + 8];
                vPaquete[0] = pTipo;
                vPaquete[1] = vUltimo ? Tds.EstadoFin : (byte)0;
                vPaquete[2] = (byte)((vCuantos + 8) >> 8);
                vPaquete[3] = (byte)(vCuantos + 8);
                vPaquete[4] = (byte)(pSpid >> 8);
                vPaquete[5] = (byte)pSpid;
                vPaquete[6] = vNumero++;
                Buffer.BlockCopy(pDatos, vPosicion, vPaquete, 8, vCuantos);
                _flujo.Write(vPaquete, 0, vPaquete.Length);
                vPosicion += vCuantos;
            } while (vPosicion < pDatos.Length);
            _flujo.Flush();
        }
    }

    internal sealed class Mensaje
    {
        internal byte Tipo, Estado;
        internal byte[] Datos;
    }

    /// <summary>Little-endian reader over a message payload.</summary>
    internal sealed class LectorTds
    {
        private readonly byte[] _datos;
        internal int Posicion;

        internal LectorTds(byte[] pDatos, int pPosicion = 0) { _datos = pDatos; Posicion = pPosicion; }

        internal bool Fin => Posicion >= _datos.Length;
        internal byte Byte() => _datos[Posicion++];
        internal ushort UShort() { ushort v = BitConverter.ToUInt16(_datos, Posicion); Posicion += 2; return v; }
        internal int Int() { int v = BitConverter.ToInt32(_datos, Posicion); Posicion += 4; return v; }
        internal uint UInt() { uint v = BitConverter.ToUInt32(_datos, Posicion); Posicion += 4; return v; }
        internal long Long() { long v = BitConverter.ToInt64(_datos, Posicion); Posicion += 8; return v; }
        internal byte[] Bytes(int n) { var v = new byte[n]; Buffer.BlockCopy(_datos, Posicion, v, 0, n); Posicion += n; return v; }
        internal string Unicode(int pCaracteres) { string v = Encoding.Unicode.GetString(_datos, Posicion, pCaracteres * 2); Posicion += pCaracteres * 2; return v; }

        /// <summary>Skips the ALL_HEADERS block that opens batches, RPCs and transaction requests.</summary>
        internal void SaltarEncabezados()
        {
            int vTotal = BitConverter.ToInt32(_datos, Posicion);
            Posicion += vTotal;
        }
    }

    /// <summary>Writes the response tokens of one reply.</summary>
    internal sealed class EscritorTds
    {
        private readonly MemoryStream _m = new MemoryStream();
        internal string NombreServidor = "SQLEXPRESS";

        internal byte[] ToArray() => _m.ToArray();
        internal void Byte(byte b) => _m.WriteByte(b);
        internal void UShort(int v) { _m.WriteByte((byte)v); _m.WriteByte((byte)(v >> 8)); }
        internal void Int(int v) => Bytes(BitConverter.GetBytes(v));
        internal void Long(long v) => Bytes(BitConverter.GetBytes(v));
        internal void Bytes(byte[] b) => _m.Write(b, 0, b.Length);
        internal void BVarchar(string s) { Byte((byte)s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }
        internal void UsVarchar(string s) { UShort(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }

        /// <summary>A token whose body is prefixed by its USHORT length.</summary>
        private void ConLargo(byte pToken, Action<EscritorTds> pCuerpo)
        {
            var vCuerpo = new EscritorTds();
            pCuerpo(vCuerpo);
            byte[] b = vCuerpo.ToArray();
            Byte(pToken);
            UShort(b.Length);
            Bytes(b);
        }

        internal void CambioEntorno(byte pTipo, string pNuevo, string pAnterior) =>
            ConLargo(0xE3, e => { e.Byte(pTipo); e.BVarchar(pNuevo); e.BVarchar(pAnterior); });

        internal void CambioEntornoBinario(byte pTipo, byte[] pNuevo, byte[] pAnterior) =>
            ConLargo(0xE3, e => { e.Byte(pTipo); e.Byte((byte)pNuevo.Length); e.Bytes(pNuevo); e.Byte((byte)pAnterior.Length); e.Bytes(pAnterior); });

        internal void LoginAck() =>
            ConLargo(0xAD, e =>
            {
                e.Byte(1);
                e.Bytes(new byte[] { 0x74, 0x00, 0x00, 0x04 });
                e.BVarchar("Microsoft SQL Server");
                e.Bytes(new byte[] { 15, 0, 0x07, 0xD0 });
            });

        internal void Error(int pNumero, byte pClase, string pMensaje) => Mensaje(0xAA, pNumero, pClase, pMensaje);
        internal void Info(int pNumero, string pMensaje) => Mensaje(0xAB, pNumero, 0, pMensaje);

        private void Mensaje(byte pToken, int pNumero, byte pClase, string pMensaje) =>
            ConLargo(pToken, e =>
            {
                e.Int(pNumero);
                // State and line number are always 1 and the procedure name is empty, whereas SQL
                // Server reports the real state and the line of the failing statement.
                e.Byte(1);
                e.Byte(pClase);
                e.UsVarchar(pMensaje);
                e.BVarchar(NombreServidor);
                e.BVarchar("");
                e.Int(1);
            });

        internal void Done(byte pToken, ushort pEstado, ushort pComando, long pFilas)
        {
            Byte(pToken);
            UShort(pEstado);
            UShort(pComando);
            Long(pFilas);
        }

        internal void EstadoRetorno(int pValor) { Byte(0x79); Int(pValor); }

        /// <summary>COLMETADATA, and in browse mode (NO_BROWSETABLE ON) the TABNAME and COLINFO that name each column's base table.</summary>
        internal void Columnas(List<Columna> pColumnas, bool pModoNavegacion)
        {
            Byte(0x81);
            UShort(pColumnas.Count);
            foreach (Columna c in pColumnas)
            {
                Int(0);
                // Every column is flagged nullable, whereas SQL Server sets this flag from the
                // column's definition.
                int vBanderas = 0x0001;
                if (c.EsIdentidad) vBanderas |= 0x0010;
                else if (c.Tabla != null) vBanderas |= 0x0008;
                UShort(vBanderas);
                c.Tipo.EscribirInfo(this);
                BVarchar(c.Nombre);
            }
            if (!pModoNavegacion) return;

            var vTablas = new List<string>();
            foreach (Columna c in pColumnas)
                if (c.Tabla != null && !vTablas.Contains(c.Tabla)) vTablas.Add(c.Tabla);
            ConLargo(0xA4, e =>
            {
                foreach (string t in vTablas) { e.Byte(1); e.UsVarchar(t); }
            });
            ConLargo(0xA5, e =>
            {
                for (int i = 0; i < pColumnas.Count; i++)
                {
                    Columna c = pColumnas[i];
                    e.Byte((byte)(i + 1));
                    e.Byte((byte)(c.Tabla == null ? 0 : vTablas.IndexOf(c.Tabla) + 1));
                    bool vOtroNombre = c.Tabla != null && !string.Equals(c.ColumnaBase, c.Nombre, StringComparison.Ordinal);
                    e.Byte((byte)((c.Tabla == null ? 0x04 : 0) | (c.EsClave ? 0x08 : 0) | (vOtroNombre ? 0x20 : 0)));
                    if (vOtroNombre) e.BVarchar(c.ColumnaBase);
                }
            });
        }

        internal void Fila(List<Columna> pColumnas, object[] pValores)
        {
            Byte(0xD1);
            for (int i = 0; i < pColumnas.Count; i++)
                pColumnas[i].Tipo.EscribirValor(this, pValores[i]);
        }
    }
}

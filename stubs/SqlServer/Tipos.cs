// Stand-in for the SQL Server host: the column and parameter types it carries (int, bigint, bit,
// decimal, float, datetime, nvarchar, varbinary) between TDS and the SQLite values that hold them.
using System;
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;

namespace SqlServer
{
    internal enum Clase { Entero, EnteroLargo, Bit, Decimal, Flotante, FechaHora, Texto, Binario }

    /// <summary>One result column: its name, type and, for a table column, where it comes from.</summary>
    internal sealed class Columna
    {
        internal string Nombre;
        internal TipoTds Tipo;
        internal string Tabla, ColumnaBase;
        internal bool EsClave, EsIdentidad;
    }

    internal sealed class TipoTds
    {
        internal Clase Clase;
        internal int Longitud;          // characters or bytes; -1 = MAX
        internal byte Precision = 18, Escala;

        /// <summary>Dates travel as text in SQLite, in this form (it sorts like the dates).</summary>
        internal const string FormatoFecha = "yyyy-MM-dd HH:mm:ss.fff";
        private static readonly Regex _fechaCanonica = new Regex(@"^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}\.\d{3}$");
        private static readonly string[] _formatosFecha =
        {
            FormatoFecha, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.fff",
            "yyyyMMdd", "yyyyMMdd HH:mm:ss", "yyyyMMdd HH:mm", "dd/MM/yyyy", "dd/MM/yyyy HH:mm:ss", "dd/MM/yyyy HH:mm",
        };

        internal TipoTds(Clase pClase, int pLongitud = 0) { Clase = pClase; Longitud = pLongitud; }

        /// <summary>The type that a column declared as pDeclarado (CREATE TABLE's text) is sent as; null when unknown.</summary>
        internal static TipoTds DeDeclarado(string pDeclarado)
        {
            if (string.IsNullOrEmpty(pDeclarado)) return null;
            Match m = Regex.Match(pDeclarado.ToUpperInvariant(), @"^\s*([A-Z0-9_]+)\s*(?:\(\s*(-?\d+)\s*(?:,\s*(\d+)\s*)?\))?");
            if (!m.Success) return null;
            string vNombre = m.Groups[1].Value;
            int? a = m.Groups[2].Success ? int.Parse(m.Groups[2].Value) : (int?)null;
            int? b = m.Groups[3].Success ? int.Parse(m.Groups[3].Value) : (int?)null;
            switch (vNombre)
            {
                case "BIGINT": return new TipoTds(Clase.EnteroLargo);
                // SMALLINT and TINYINT travel as 4-byte int here, where SQL Server sends each with
                // its own smaller width.
                case "INT": case "INTEGER": case "SMALLINT": case "TINYINT": return new TipoTds(Clase.Entero);
                case "BIT": return new TipoTds(Clase.Bit);
                case "DECIMAL": case "NUMERIC": return new TipoTds(Clase.Decimal) { Precision = (byte)(a ?? 18), Escala = (byte)(b ?? 0) };
                // MONEY and SMALLMONEY are sent as decimal(19,4), not as SQL Server's money types.
                case "MONEY": case "SMALLMONEY": return new TipoTds(Clase.Decimal) { Precision = 19, Escala = 4 };
                case "FLOAT": case "REAL": case "DOUBLE": return new TipoTds(Clase.Flotante);
                // These all travel as datetime, so they take its range and 1/300-second precision,
                // unlike SQL Server, which sends each as its own type.
                case "DATETIME": case "DATE": case "SMALLDATETIME": case "DATETIME2": return new TipoTds(Clase.FechaHora);
                // CHAR and VARCHAR go out as nvarchar, and any length over 4000 becomes MAX; SQL
                // Server keeps varchar single-byte, with lengths up to 8000.
                case "CHAR": case "VARCHAR": case "NCHAR": case "NVARCHAR":
                    return new TipoTds(Clase.Texto, a == null ? 1 : (a < 0 || a > 4000 ? -1 : a.Value));
                case "TEXT": case "NTEXT": case "XML": return new TipoTds(Clase.Texto, -1);
                // UNIQUEIDENTIFIER and TIME columns reach the client as text, not as SQL Server's
                // own types for them.
                case "UNIQUEIDENTIFIER": return new TipoTds(Clase.Texto, 36);
                case "TIME": case "SYSNAME": return new TipoTds(Clase.Texto, 128);
                case "BINARY": case "VARBINARY":
                    return new TipoTds(Clase.Binario, a == null ? 1 : (a < 0 || a > 8000 ? -1 : a.Value));
                case "IMAGE": case "BLOB": return new TipoTds(Clase.Binario, -1);
                default: return null;
            }
        }

        /// <summary>The type of a computed column, from the values it holds (an int when all are NULL).</summary>
        internal static TipoTds DeValores(System.Collections.Generic.IEnumerable<object> pValores)
        {
            bool vTexto = false, vFecha = true, vReal = false, vLargo = false, vBinario = false;
            int vMayor = 0;
            foreach (object v in pValores)
            {
                if (v == null) continue;
                if (v is byte[]) vBinario = true;
                else if (v is string s) { vTexto = true; vMayor = Math.Max(vMayor, s.Length); vFecha &= _fechaCanonica.IsMatch(s); }
                else if (v is double) vReal = true;
                else if (v is long l && (l > int.MaxValue || l < int.MinValue)) vLargo = true;
            }
            if (vBinario) return new TipoTds(Clase.Binario, -1);
            // Text values that all match FormatoFecha make the column datetime here, whereas SQL
            // Server types a computed column from its expression, not from the values it yields.
            if (vTexto) return vFecha ? new TipoTds(Clase.FechaHora) : new TipoTds(Clase.Texto, vMayor > 4000 ? -1 : 4000);
            if (vReal) return new TipoTds(Clase.Flotante);
            return new TipoTds(vLargo ? Clase.EnteroLargo : Clase.Entero);
        }

        /// <summary>Widens a text or binary column to MAX when a value is longer than the declared length.</summary>
        internal void Ajustar(object pValor)
        {
            if (Longitud < 0) return;
            if (Clase == Clase.Texto && pValor is string s && s.Length > Longitud) Longitud = s.Length > 4000 ? -1 : 4000;
            if (Clase == Clase.Binario && pValor is byte[] b && b.Length > Longitud) Longitud = b.Length > 8000 ? -1 : 8000;
            if (Clase == Clase.Texto && pValor != null && !(pValor is string) && Longitud < 40) Longitud = 40;
        }

        internal void EscribirInfo(EscritorTds e)
        {
            switch (Clase)
            {
                case Clase.Entero: e.Byte(0x26); e.Byte(4); break;
                case Clase.EnteroLargo: e.Byte(0x26); e.Byte(8); break;
                case Clase.Bit: e.Byte(0x68); e.Byte(1); break;
                case Clase.Flotante: e.Byte(0x6D); e.Byte(8); break;
                case Clase.FechaHora: e.Byte(0x6F); e.Byte(8); break;
                case Clase.Decimal: e.Byte(0x6A); e.Byte(LargoDecimal(Precision)); e.Byte(Precision); e.Byte(Escala); break;
                case Clase.Texto: e.Byte(0xE7); e.UShort(Longitud < 0 ? 0xFFFF : Math.Max(1, Longitud) * 2); e.Bytes(Tds.Intercalacion); break;
                case Clase.Binario: e.Byte(0xA5); e.UShort(Longitud < 0 ? 0xFFFF : Math.Max(1, Longitud)); break;
            }
        }

        private static byte LargoDecimal(int p) => (byte)(p <= 9 ? 5 : p <= 19 ? 9 : p <= 28 ? 13 : 17);

        /// <summary>The value in the form EscribirValor sends (long, double, decimal, DateTime, string, byte[] or null); ErrorSql when it does not convert.</summary>
        internal object Normalizar(object v)
        {
            if (v == null) return null;
            switch (Clase)
            {
                case Clase.Entero:
                    long l = AEntero(v);
                    if (l > int.MaxValue || l < int.MinValue) throw new ErrorSql(8115, "Arithmetic overflow error converting expression to data type int.");
                    return l;
                case Clase.EnteroLargo: case Clase.Bit: return AEntero(v);
                case Clase.Flotante: return ADoble(v);
                case Clase.FechaHora: return AFecha(v);
                case Clase.Decimal: return Math.Round(ADecimal(v), Escala, MidpointRounding.AwayFromZero);
                case Clase.Texto: return ATexto(v);
                default: return v as byte[] ?? Encoding.UTF8.GetBytes(ATexto(v));
            }
        }

        internal void EscribirValor(EscritorTds e, object v)
        {
            switch (Clase)
            {
                case Clase.Entero:
                    if (v == null) e.Byte(0); else { e.Byte(4); e.Int((int)(long)v); }
                    break;
                case Clase.EnteroLargo:
                    if (v == null) e.Byte(0); else { e.Byte(8); e.Long((long)v); }
                    break;
                case Clase.Bit:
                    if (v == null) e.Byte(0); else { e.Byte(1); e.Byte((byte)((long)v != 0 ? 1 : 0)); }
                    break;
                case Clase.Flotante:
                    if (v == null) e.Byte(0); else { e.Byte(8); e.Bytes(BitConverter.GetBytes((double)v)); }
                    break;
                case Clase.FechaHora:
                    if (v == null) { e.Byte(0); break; }
                    var f = (DateTime)v;
                    e.Byte(8);
                    e.Int((int)(f.Date - new DateTime(1900, 1, 1)).TotalDays);
                    e.Int((int)Math.Round((f - f.Date).TotalMilliseconds * 0.3));
                    break;
                case Clase.Decimal:
                    if (v == null) { e.Byte(0); break; }
                    var d = (decimal)v;
                    byte[] vEntero = new System.Numerics.BigInteger(Math.Abs(d) * (decimal)Math.Pow(10, Escala)).ToByteArray();
                    byte vLargo = LargoDecimal(Precision);
                    var vMagnitud = new byte[vLargo - 1];
                    Buffer.BlockCopy(vEntero, 0, vMagnitud, 0, Math.Min(vMagnitud.Length, vEntero.Length));
                    e.Byte(vLargo);
                    e.Byte((byte)(d < 0 ? 0 : 1));
                    e.Bytes(vMagnitud);
                    break;
                case Clase.Texto:
                    EscribirVariable(e, v == null ? null : Encoding.Unicode.GetBytes((string)v));
                    break;
                case Clase.Binario:
                    EscribirVariable(e, (byte[])v);
                    break;
            }
        }

        private void EscribirVariable(EscritorTds e, byte[] b)
        {
            if (Longitud >= 0)
            {
                if (b == null) e.UShort(0xFFFF); else { e.UShort(b.Length); e.Bytes(b); }
                return;
            }
            if (b == null) { e.Long(-1); return; }
            e.Long(b.Length);
            if (b.Length > 0) { e.Int(b.Length); e.Bytes(b); }
            e.Int(0);
        }

        internal static long AEntero(object v)
        {
            switch (v)
            {
                case long l: return l;
                case double d: return (long)d;
                case string s:
                    if (long.TryParse(s.Trim(), NumberStyles.Integer, CultureInfo.InvariantCulture, out long r)) return r;
                    // The message always names varchar and int, even when the target is bigint or
                    // bit, whereas SQL Server names the actual types.
                    throw new ErrorSql(245, "Conversion failed when converting the varchar value '" + s + "' to data type int.");
                default: throw new ErrorSql(245, "Conversion failed when converting a value to data type int.");
            }
        }

        internal static double ADoble(object v)
        {
            switch (v)
            {
                case long l: return l;
                case double d: return d;
                case string s:
                    if (double.TryParse(s.Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, out double r)) return r;
                    throw new ErrorSql(8114, "Error converting data type varchar to float.");
                default: throw new ErrorSql(8114, "Error converting data type to float.");
            }
        }

        private static decimal ADecimal(object v)
        {
            if (v is string s)
            {
                if (decimal.TryParse(s.Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, out decimal r)) return r;
                throw new ErrorSql(8114, "Error converting data type varchar to numeric.");
            }
            return v is long l ? l : (decimal)ADoble(v);
        }

        internal static DateTime AFecha(object v)
        {
            // A number is turned into text and parsed with the formats above, while SQL Server
            // converts an int to datetime as a count of days from its base date.
            if (v is long l) v = l.ToString(CultureInfo.InvariantCulture);
            if (v is string s && DateTime.TryParseExact(s.Trim(), _formatosFecha, CultureInfo.InvariantCulture, DateTimeStyles.None, out DateTime f))
                return f;
            throw new ErrorSql(241, "Conversion failed when converting date and/or time from character string.");
        }

        internal static string ATexto(object v)
        {
            switch (v)
            {
                case string s: return s;
                case long l: return l.ToString(CultureInfo.InvariantCulture);
                case double d: return d.ToString("R", CultureInfo.InvariantCulture);
                case byte[] b: return Encoding.UTF8.GetString(b);
                default: return Convert.ToString(v, CultureInfo.InvariantCulture);
            }
        }

        /// <summary>
        /// Reads one RPC parameter's TYPE_INFO and value, giving the value as SQLite holds it
        /// (long, double, string, byte[] or null; dates as text in FormatoFecha).
        /// </summary>
        internal static object LeerValor(LectorTds r)
        {
            byte vTipo = r.Byte();
            switch (vTipo)
            {
                case 0x1F: return null;
                case 0x30: return (long)r.Byte();
                case 0x32: return (long)r.Byte();
                case 0x34: return (long)(short)r.UShort();
                case 0x38: return (long)r.Int();
                case 0x7F: return r.Long();
                case 0x3B: return (double)BitConverter.ToSingle(r.Bytes(4), 0);
                case 0x3E: return BitConverter.ToDouble(r.Bytes(8), 0);
                case 0x3D: return FechaDeTds(r.Int(), r.UInt());
                case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: case 0x24:
                {
                    r.Byte();
                    int n = r.Byte();
                    if (n == 0) return null;
                    byte[] b = r.Bytes(n);
                    switch (vTipo)
                    {
                        case 0x26: return n == 1 ? b[0] : n == 2 ? BitConverter.ToInt16(b, 0) : n == 4 ? BitConverter.ToInt32(b, 0) : BitConverter.ToInt64(b, 0);
                        case 0x68: return (long)b[0];
                        case 0x6D: return n == 4 ? BitConverter.ToSingle(b, 0) : BitConverter.ToDouble(b, 0);
                        case 0x6E:
                            long vDinero = n == 4 ? BitConverter.ToInt32(b, 0) : ((long)BitConverter.ToInt32(b, 0) << 32) | BitConverter.ToUInt32(b, 4);
                            // Money parameters become a double here, so they can lose exactness
                            // that SQL Server's money type keeps.
                            return vDinero / 10000.0;
                        case 0x6F:
                            return n == 4 ? FechaDeTds(BitConverter.ToUInt16(b, 0), (uint)(BitConverter.ToUInt16(b, 2) * 60 * 300))
                                          : FechaDeTds(BitConverter.ToInt32(b, 0), BitConverter.ToUInt32(b, 4));
                        default: return new Guid(b).ToString();
                    }
                }
                case 0x6A: case 0x6C:
                {
                    r.Byte(); r.Byte();
                    int vEscala = r.Byte();
                    int n = r.Byte();
                    if (n == 0) return null;
                    bool vPositivo = r.Byte() == 1;
                    byte[] m = r.Bytes(n - 1);
                    var vPartes = new int[4];
                    Buffer.BlockCopy(m, 0, vPartes, 0, Math.Min(12, m.Length));
                    decimal d = new decimal(vPartes[0], vPartes[1], vPartes[2], !vPositivo, (byte)vEscala);
                    // A decimal with a fraction becomes a double, so digits beyond double
                    // precision are lost, whereas SQL Server keeps the exact decimal.
                    return d == decimal.Truncate(d) && Math.Abs(d) < long.MaxValue ? (object)(long)d : (double)d;
                }
                case 0x28:
                {
                    int n = r.Byte();
                    if (n == 0) return null;
                    return Dias(r.Bytes(3)).ToString(FormatoFecha, CultureInfo.InvariantCulture);
                }
                case 0x29: case 0x2A: case 0x2B:
                {
                    int vEscala = r.Byte();
                    int n = r.Byte();
                    if (n == 0) return null;
                    byte[] b = r.Bytes(n);
                    int vLargoHora = vEscala <= 2 ? 3 : vEscala <= 4 ? 4 : 5;
                    var vUnidades = new byte[8];
                    Buffer.BlockCopy(b, 0, vUnidades, 0, vLargoHora);
                    var vHora = TimeSpan.FromTicks(BitConverter.ToInt64(vUnidades, 0) * (long)Math.Pow(10, 7 - vEscala));
                    // The type in this case that carries only a time of day keeps whole seconds
                    // and drops the fraction, whereas SQL Server keeps it to the declared scale.
                    if (vTipo == 0x29) return vHora.ToString(@"hh\:mm\:ss");
                    var vDias = new byte[3];
                    Buffer.BlockCopy(b, vLargoHora, vDias, 0, 3);
                    return (Dias(vDias) + vHora).ToString(FormatoFecha, CultureInfo.InvariantCulture);
                }
                case 0xA7: case 0xAF: case 0xE7: case 0xEF: case 0xA5: case 0xAD:
                {
                    int vMaximo = r.UShort();
                    bool vTexto = vTipo != 0xA5 && vTipo != 0xAD;
                    // The five collation bytes are skipped, and non-Unicode text is decoded as
                    // code page 1252 whatever collation they name, whereas SQL Server follows that
                    // collation.
                    if (vTexto) r.Bytes(5);
                    byte[] b = vMaximo == 0xFFFF ? LeerPlp(r) : LeerCorto(r);
                    if (b == null) return null;
                    if (!vTexto) return b;
                    return vTipo == 0xE7 || vTipo == 0xEF ? Encoding.Unicode.GetString(b) : Encoding.GetEncoding(1252).GetString(b);
                }
                default:
                    throw new ErrorSql(8016, "The incoming TDS RPC protocol stream is incorrect: parameter type 0x" + vTipo.ToString("X2") + " is not supported.");
            }
        }

        private static byte[] LeerCorto(LectorTds r)
        {
            int n = r.UShort();
            return n == 0xFFFF ? null : r.Bytes(n);
        }

        private static byte[] LeerPlp(LectorTds r)
        {
            long vTotal = r.Long();
            if (vTotal == -1) return null;
            var m = new System.IO.MemoryStream();
            for (int n = r.Int(); n > 0; n = r.Int()) { byte[] b = r.Bytes(n); m.Write(b, 0, n); }
            return m.ToArray();
        }

        private static string FechaDeTds(int pDias, uint pTresCientos) =>
            new DateTime(1900, 1, 1).AddDays(pDias).AddMilliseconds(Math.Round(pTresCientos / 0.3))
                                    .ToString(FormatoFecha, CultureInfo.InvariantCulture);

        private static DateTime Dias(byte[] b) => new DateTime(1, 1, 1).AddDays(b[0] | (b[1] << 8) | (b[2] << 16));
    }

    /// <summary>A failed statement, reported to the client as an ERROR token.</summary>
    internal sealed class ErrorSql : Exception
    {
        internal readonly int Numero;
        internal readonly byte Clase;

        internal ErrorSql(int pNumero, string pMensaje, byte pClase = 16) : base(pMensaje)
        {
            Numero = pNumero;
            Clase = pClase;
        }
    }
}

// Stand-in for the SQL Server host: reads the T-SQL that the programs send (batches of statements
// with or without ";", IF/ELSE, BEGIN…END, DECLARE/SET of variables) and translates each plain
// statement to SQLite. Only the T-SQL forms that the programs' code sends are translated.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;

namespace SqlServer
{
    internal enum TipoFicha { Palabra, Identificador, Cadena, Numero, Binario, Variable, Simbolo }

    internal sealed class Ficha
    {
        internal TipoFicha Tipo;
        internal string Texto;      // a word as written; an identifier or a string without its quotes

        internal bool Es(string pPalabra) => Tipo == TipoFicha.Palabra && string.Equals(Texto, pPalabra, StringComparison.OrdinalIgnoreCase);
        internal bool EsSimbolo(string pSimbolo) => Tipo == TipoFicha.Simbolo && Texto == pSimbolo;
        internal bool EsNombre => Tipo == TipoFicha.Palabra || Tipo == TipoFicha.Identificador;
        internal string Mayusculas => Texto.ToUpperInvariant();

        internal string Sql()
        {
            switch (Tipo)
            {
                case TipoFicha.Identificador: return "\"" + Texto.Replace("\"", "\"\"") + "\"";
                case TipoFicha.Cadena: return "'" + Texto.Replace("'", "''") + "'";
                default: return Texto;
            }
        }

        public override string ToString() => Sql();
    }

    /// <summary>One statement of a batch, already split from the others.</summary>
    internal abstract class Sentencia { }

    internal sealed class SentenciaSimple : Sentencia
    {
        internal List<Ficha> Fichas;
        internal string Clave => Fichas[0].Tipo == TipoFicha.Palabra ? Fichas[0].Mayusculas : string.Empty;
    }

    internal sealed class SentenciaSi : Sentencia
    {
        internal List<Ficha> Condicion;
        internal Sentencia Entonces, SiNo;
    }

    internal sealed class Bloque : Sentencia
    {
        internal List<Sentencia> Sentencias = new List<Sentencia>();
    }

    internal static class Lexico
    {
        internal static List<Ficha> Fichas(string pSql)
        {
            var vFichas = new List<Ficha>();
            int i = 0, n = pSql.Length;
            while (i < n)
            {
                char c = pSql[i];
                if (char.IsWhiteSpace(c)) { i++; continue; }
                if (c == '-' && i + 1 < n && pSql[i + 1] == '-') { while (i < n && pSql[i] != '\n') i++; continue; }
                if (c == '/' && i + 1 < n && pSql[i + 1] == '*')
                {
                    int f = pSql.IndexOf("*/", i + 2, StringComparison.Ordinal);
                    i = f < 0 ? n : f + 2;
                    continue;
                }
                if ((c == 'N' || c == 'n') && i + 1 < n && pSql[i + 1] == '\'') { i++; c = '\''; }
                if (c == '\'' || c == '[' || c == '"')
                {
                    char vCierre = c == '[' ? ']' : c;
                    var sb = new StringBuilder();
                    i++;
                    while (true)
                    {
                        if (i >= n) throw new ErrorSql(105, "Unclosed quotation mark after the character string '" + sb + "'.");
                        if (pSql[i] == vCierre)
                        {
                            if (i + 1 < n && pSql[i + 1] == vCierre) { sb.Append(vCierre); i += 2; continue; }
                            i++;
                            break;
                        }
                        sb.Append(pSql[i++]);
                    }
                    vFichas.Add(new Ficha { Tipo = c == '\'' ? TipoFicha.Cadena : TipoFicha.Identificador, Texto = sb.ToString() });
                    continue;
                }
                if (c == '0' && i + 1 < n && (pSql[i + 1] == 'x' || pSql[i + 1] == 'X'))
                {
                    int s = i + 2;
                    i = s;
                    while (i < n && Uri.IsHexDigit(pSql[i])) i++;
                    vFichas.Add(new Ficha { Tipo = TipoFicha.Binario, Texto = "X'" + pSql.Substring(s, i - s) + "'" });
                    continue;
                }
                if (char.IsDigit(c) || (c == '.' && i + 1 < n && char.IsDigit(pSql[i + 1])))
                {
                    int s = i;
                    while (i < n && (char.IsDigit(pSql[i]) || pSql[i] == '.')) i++;
                    if (i < n && (pSql[i] == 'e' || pSql[i] == 'E') && i + 1 < n && (char.IsDigit(pSql[i + 1]) || pSql[i + 1] == '-' || pSql[i + 1] == '+'))
                    {
                        i += 2;
                        while (i < n && char.IsDigit(pSql[i])) i++;
                    }
                    vFichas.Add(new Ficha { Tipo = TipoFicha.Numero, Texto = pSql.Substring(s, i - s) });
                    continue;
                }
                if (char.IsLetter(c) || c == '_' || c == '#' || c == '@')
                {
                    int s = i;
                    i++;
                    while (i < n && (char.IsLetterOrDigit(pSql[i]) || pSql[i] == '_' || pSql[i] == '#' || pSql[i] == '@' || pSql[i] == '$')) i++;
                    string vTexto = pSql.Substring(s, i - s);
                    vFichas.Add(new Ficha { Tipo = c == '@' ? TipoFicha.Variable : TipoFicha.Palabra, Texto = vTexto });
                    continue;
                }
                string vDos = i + 1 < n ? pSql.Substring(i, 2) : string.Empty;
                if (vDos == "<>" || vDos == "!=" || vDos == "<=" || vDos == ">=" || vDos == "||" || vDos == "+=")
                {
                    vFichas.Add(new Ficha { Tipo = TipoFicha.Simbolo, Texto = vDos });
                    i += 2;
                    continue;
                }
                vFichas.Add(new Ficha { Tipo = TipoFicha.Simbolo, Texto = c.ToString() });
                i++;
            }
            return vFichas;
        }
    }

    /// <summary>
    /// Splits a batch into statements. T-SQL needs no ";" between statements, so a statement also
    /// ends where a word that starts a statement stands outside parentheses (SELECT, INSERT, UPDATE,
    /// DELETE, SET, DECLARE, …), except where that word belongs to the statement running (the
    /// SELECT of INSERT … SELECT or of a UNION, the SET of an UPDATE).
    /// </summary>
    internal sealed class Analizador
    {
        private static readonly HashSet<string> _inicios = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        {
            "SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "DROP", "ALTER", "DECLARE", "SET", "USE", "BEGIN", "COMMIT",
            "ROLLBACK", "EXEC", "EXECUTE", "IF", "PRINT", "RETURN", "TRUNCATE", "WHILE", "MERGE", "ELSE", "END",
        };

        private readonly List<Ficha> _f;
        private int _i;

        internal Analizador(List<Ficha> pFichas) { _f = pFichas; }

        internal static List<Sentencia> Lote(string pSql)
        {
            var a = new Analizador(Lexico.Fichas(pSql));
            var vLista = new List<Sentencia>();
            while (true)
            {
                a.SaltarPuntoYComa();
                if (a.Fin) break;
                vLista.Add(a.Sentencia());
            }
            return vLista;
        }

        private bool Fin => _i >= _f.Count;
        private Ficha Actual => _f[_i];
        private bool ActualEs(string p) => !Fin && Actual.Es(p);

        private void SaltarPuntoYComa()
        {
            while (!Fin && Actual.EsSimbolo(";")) _i++;
        }

        private Sentencia Sentencia()
        {
            SaltarPuntoYComa();
            if (Fin) throw new ErrorSql(102, "Incorrect syntax near the end of the batch.", 15);
            if (ActualEs("IF"))
            {
                _i++;
                var s = new SentenciaSi { Condicion = Tramo("IF") };
                s.Entonces = Sentencia();
                SaltarPuntoYComa();
                if (ActualEs("ELSE")) { _i++; s.SiNo = Sentencia(); }
                return s;
            }
            if (ActualEs("BEGIN") && !(_i + 1 < _f.Count && (_f[_i + 1].Es("TRAN") || _f[_i + 1].Es("TRANSACTION"))))
            {
                if (_i + 1 < _f.Count && (_f[_i + 1].Es("TRY") || _f[_i + 1].Es("CATCH")))
                    throw new ErrorSql(156, "TRY…CATCH blocks are not supported by this server.", 15);
                _i++;
                var b = new Bloque();
                while (true)
                {
                    SaltarPuntoYComa();
                    if (Fin) throw new ErrorSql(102, "Incorrect syntax near BEGIN: END is missing.", 15);
                    if (ActualEs("END")) { _i++; break; }
                    b.Sentencias.Add(Sentencia());
                }
                return b;
            }
            if (ActualEs("ELSE") || ActualEs("END")) throw new ErrorSql(156, "Incorrect syntax near the keyword '" + Actual.Mayusculas + "'.", 15);
            return new SentenciaSimple { Fichas = Tramo(Actual.Mayusculas) };
        }

        /// <summary>The tokens up to the start of the next statement; pClave is the word the statement opened with.</summary>
        private List<Ficha> Tramo(string pClave)
        {
            var vFichas = new List<Ficha>();
            int vProfundidad = 0, vCasos = 0;
            bool vSelect = false, vSet = false;
            if (pClave != "IF") { vFichas.Add(Actual); _i++; }
            if (pClave == "BEGIN" || pClave == "COMMIT" || pClave == "ROLLBACK")
            {
                // BEGIN/COMMIT/ROLLBACK [TRAN[SACTION] [name]]
                if (ActualEs("TRAN") || ActualEs("TRANSACTION")) { vFichas.Add(Actual); _i++; }
                if (!Fin && Actual.EsNombre && !_inicios.Contains(Actual.Texto)) { vFichas.Add(Actual); _i++; }
                return vFichas;
            }
            while (!Fin)
            {
                Ficha t = Actual;
                if (vProfundidad == 0 && t.EsSimbolo(";")) break;
                if (t.EsSimbolo("(")) vProfundidad++;
                else if (t.EsSimbolo(")")) vProfundidad--;
                else if (t.Es("CASE")) vCasos++;
                else if (t.Es("END") && vCasos > 0) { vCasos--; vFichas.Add(t); _i++; continue; }
                if (vProfundidad == 0 && vCasos == 0 && t.Tipo == TipoFicha.Palabra && _inicios.Contains(t.Texto) && (vFichas.Count > 0 || pClave == "IF"))
                {
                    string vPalabra = t.Mayusculas;
                    Ficha vPrevia = vFichas.Count > 0 ? vFichas[vFichas.Count - 1] : null;
                    bool vSigue = false;
                    if (pClave == "MERGE") vSigue = vPalabra != "ELSE" && vPalabra != "END";
                    else if (vPalabra == "SELECT")
                        vSigue = vPrevia != null && (vPrevia.Es("UNION") || vPrevia.Es("ALL") || vPrevia.Es("EXCEPT") || vPrevia.Es("INTERSECT") || vPrevia.Es("AS") || vPrevia.Es("FOR"))
                                 || ((pClave == "INSERT" || pClave == "WITH") && !vSelect);
                    else if (vPalabra == "SET")
                        vSigue = (pClave == "UPDATE" && !vSet) || (vPrevia != null && (vPrevia.Es("DELETE") || vPrevia.Es("UPDATE")));
                    else if (vPalabra == "UPDATE" || vPalabra == "DELETE")
                        vSigue = vPrevia != null && (vPrevia.Es("ON") || vPrevia.Es("FOR"));
                    else if (vPalabra == "EXEC" || vPalabra == "EXECUTE")
                        vSigue = pClave == "INSERT" && !vSelect;
                    if (!vSigue) break;
                    if (vPalabra == "SELECT" || vPalabra == "EXEC" || vPalabra == "EXECUTE") vSelect = true;
                    if (vPalabra == "SET") vSet = true;
                }
                if (vProfundidad == 0 && t.Es("VALUES")) vSelect = true;
                vFichas.Add(t);
                _i++;
            }
            if (vFichas.Count == 0) throw new ErrorSql(102, "Incorrect syntax near '" + (Fin ? "" : Actual.Texto) + "'.", 15);
            return vFichas;
        }
    }

    /// <summary>Translates one plain T-SQL statement (its tokens) into the SQLite statement that does the same.</summary>
    internal static class Traductor
    {
        private static readonly HashSet<string> _sugerencias = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        { "NOLOCK", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "READPAST", "TABLOCK", "TABLOCKX", "XLOCK", "PAGLOCK", "READUNCOMMITTED", "READCOMMITTED", "SERIALIZABLE" };

        private static readonly HashSet<string> _tiposTexto = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        { "CHAR", "VARCHAR", "NCHAR", "NVARCHAR", "TEXT", "NTEXT", "SYSNAME" };

        /// <summary>
        /// LEN becomes LENGTH, but SQL Server's LEN ignores trailing spaces and SQLite's LENGTH
        /// counts them, so 'ab  ' gives 2 on SQL Server and 4 here. SCOPE_IDENTITY becomes
        /// LAST_INSERT_ROWID, which is not limited to the current scope, so a row inserted by a
        /// trigger can change the value here where SQL Server would not.
        /// </summary>
        private static readonly Dictionary<string, string> _funciones = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase)
        { { "ISNULL", "IFNULL" }, { "LEN", "LENGTH" }, { "SUBSTRING", "SUBSTR" }, { "SCOPE_IDENTITY", "LAST_INSERT_ROWID" } };

        /// <summary>
        /// On SQL Server, GETDATE, SYSDATETIME and CURRENT_TIMESTAMP return date and time values.
        /// Here they give local time as text with fractional seconds, so comparisons and date
        /// arithmetic work on text.
        /// </summary>
        private const string Ahora = "(STRFTIME('%Y-%m-%d %H:%M:%f','now','localtime'))";

        internal static string Traducir(List<Ficha> pFichas, string pBaseActual)
        {
            List<Ficha> f = QuitarEsquemas(pFichas, pBaseActual);
            if (f[0].Es("TRUNCATE") && f.Count > 1 && f[1].Es("TABLE"))
                f = new[] { P("DELETE"), P("FROM") }.Concat(f.Skip(2)).ToList();
            if (f[0].Es("CREATE") && f.Count > 2 && f[1].Es("TABLE"))
                f = CrearTabla(f);

            var sb = new StringBuilder();
            var vLimites = new Stack<KeyValuePair<int, string>>();   // depth at which a TOP's LIMIT closes
            int vProfundidad = 0;
            for (int i = 0; i < f.Count; i++)
            {
                Ficha t = f[i];
                Ficha vSiguiente = i + 1 < f.Count ? f[i + 1] : null;
                if (t.EsSimbolo("(")) vProfundidad++;
                if (t.EsSimbolo(")"))
                {
                    while (vLimites.Count > 0 && vLimites.Peek().Key == vProfundidad) sb.Append(" LIMIT " + vLimites.Pop().Value);
                    vProfundidad--;
                }

                // Table hints: WITH (NOLOCK) or (NOLOCK) after a table name.
                int vDesde = t.Es("WITH") ? i + 1 : i;
                if (vDesde + 2 < f.Count && f[vDesde].EsSimbolo("(") && f[vDesde + 1].Tipo == TipoFicha.Palabra && _sugerencias.Contains(f[vDesde + 1].Texto))
                {
                    int j = vDesde + 1;
                    while (j < f.Count && !f[j].EsSimbolo(")")) j++;
                    if (t.EsSimbolo("(")) vProfundidad--;
                    i = j;
                    continue;
                }

                if (t.Es("SELECT") && vSiguiente != null)
                {
                    sb.Append(" SELECT");
                    int j = i + 1;
                    if (f[j].Es("DISTINCT") || f[j].Es("ALL")) { sb.Append(" " + f[j].Texto); j++; }
                    if (j < f.Count && f[j].Es("TOP"))
                    {
                        string vCuantos;
                        if (j + 1 < f.Count && f[j + 1].EsSimbolo("("))
                        {
                            int k = j + 2, vNivel = 1;
                            var vExpr = new List<Ficha>();
                            for (; k < f.Count; k++)
                            {
                                if (f[k].EsSimbolo("(")) vNivel++;
                                if (f[k].EsSimbolo(")") && --vNivel == 0) break;
                                vExpr.Add(f[k]);
                            }
                            vCuantos = "(" + string.Join(" ", vExpr.Select(x => x.Sql())) + ")";
                            j = k + 1;
                        }
                        else { vCuantos = f[j + 1].Texto; j += 2; }
                        if (j < f.Count && f[j].Es("PERCENT")) throw new ErrorSql(102, "TOP … PERCENT is not supported by this server.", 15);
                        // WITH TIES is skipped, so the LIMIT stops at exactly the TOP count. SQL
                        // Server would also return any further rows that tie with the last row on
                        // the ORDER BY.
                        if (j < f.Count && f[j].Es("WITH")) j += 2;
                        vLimites.Push(new KeyValuePair<int, string>(vProfundidad, vCuantos));
                    }
                    i = j - 1;
                    continue;
                }

                if ((t.Es("UPDATE") || t.Es("DELETE")) && vSiguiente != null && vSiguiente.Es("TOP"))
                    throw new ErrorSql(102, t.Mayusculas + " TOP is not supported by this server.", 15);

                if (t.Tipo == TipoFicha.Palabra && vSiguiente != null && vSiguiente.EsSimbolo("("))
                {
                    if (t.Es("GETDATE") || t.Es("SYSDATETIME"))
                    {
                        sb.Append(" " + Ahora);
                        i += 2;
                        continue;
                    }
                    if (_funciones.TryGetValue(t.Texto, out string vFuncion)) { sb.Append(" " + vFuncion); continue; }
                }
                if (t.Es("CURRENT_TIMESTAMP")) { sb.Append(" " + Ahora); continue; }
                if (t.Tipo == TipoFicha.Variable && t.Texto.StartsWith("@@"))
                {
                    switch (t.Mayusculas)
                    {
                        case "@@IDENTITY": sb.Append(" LAST_INSERT_ROWID()"); continue;
                        // CHANGES() counts only the rows changed by the last INSERT, UPDATE or
                        // DELETE. SQL Server's @@ROWCOUNT is also set by a SELECT, so a SELECT
                        // followed by @@ROWCOUNT gives the earlier change count here instead of
                        // the rows selected.
                        case "@@ROWCOUNT": sb.Append(" CHANGES()"); continue;
                        // SQL Server gives the error number of the last statement, or 0 if it
                        // succeeded; here it is always 0.
                        case "@@ERROR": sb.Append(" 0"); continue;
                        // Any other @@ name, such as @@TRANCOUNT or @@VERSION, throws here,
                        // although SQL Server defines these.
                        default: throw new ErrorSql(137, "Must declare the scalar variable \"" + t.Texto + "\".", 15);
                    }
                }
                // "text" + x joins strings in T-SQL.
                if (t.EsSimbolo("+") && ((i > 0 && f[i - 1].Tipo == TipoFicha.Cadena) || (vSiguiente != null && vSiguiente.Tipo == TipoFicha.Cadena)))
                {
                    sb.Append(" ||");
                    continue;
                }
                // VARCHAR(MAX), VARBINARY(MAX): -1 stands for MAX in SQLite's declared type.
                if (t.Es("MAX") && i > 0 && f[i - 1].EsSimbolo("(") && vSiguiente != null && vSiguiente.EsSimbolo(")"))
                {
                    sb.Append("-1");
                    continue;
                }
                if (t.Tipo == TipoFicha.Palabra && t.Texto.StartsWith("#"))
                    throw new ErrorSql(208, "Invalid object name '" + t.Texto + "' (temporary tables are not supported by this server).");

                bool vPegado = t.EsSimbolo(",") || t.EsSimbolo(")") || t.EsSimbolo(".") || (i > 0 && (f[i - 1].EsSimbolo("(") || f[i - 1].EsSimbolo(".")));
                if (!vPegado) sb.Append(' ');
                sb.Append(t.Sql());
            }
            while (vLimites.Count > 0) sb.Append(" LIMIT " + vLimites.Pop().Value);
            return sb.ToString().Trim();
        }

        /// <summary>INFORMATION_SCHEMA.TABLES and .COLUMNS over SQLite's catalog (names compare without regard to case).</summary>
        private static readonly Dictionary<string, string> _vistasEsquema = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase)
        {
            { "TABLES", "(SELECT 'dbo' AS TABLE_SCHEMA, name COLLATE NOCASE AS TABLE_NAME, CASE type WHEN 'view' THEN 'VIEW' ELSE 'BASE TABLE' END AS TABLE_TYPE " +
                        "FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite%')" },
            { "COLUMNS", "(SELECT 'dbo' AS TABLE_SCHEMA, m.name COLLATE NOCASE AS TABLE_NAME, p.name COLLATE NOCASE AS COLUMN_NAME, p.cid + 1 AS ORDINAL_POSITION, " +
                         "p.type AS DATA_TYPE, CASE p.\"notnull\" WHEN 0 THEN 'YES' ELSE 'NO' END AS IS_NULLABLE " +
                         "FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type IN ('table','view') AND m.name NOT LIKE 'sqlite%')" },
        };

        /// <summary>
        /// Drops the schema of dbo.Tabla and [dbo].[Tabla], and the current database of
        /// Base.dbo.Tabla; INFORMATION_SCHEMA.TABLES/COLUMNS become queries of SQLite's catalog.
        /// </summary>
        private static List<Ficha> QuitarEsquemas(List<Ficha> f, string pBaseActual)
        {
            var r = new List<Ficha>();
            for (int i = 0; i < f.Count; i++)
            {
                if (f[i].EsNombre && i + 2 < f.Count && f[i + 1].EsSimbolo(".") && string.Equals(f[i].Texto, "INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase)
                    && _vistasEsquema.TryGetValue(f[i + 2].Texto, out string vVista))
                {
                    r.Add(P(vVista));
                    i += 2;
                    continue;
                }
                if (f[i].EsNombre && i + 2 < f.Count && f[i + 1].EsSimbolo(".") && string.Equals(f[i].Texto, "dbo", StringComparison.OrdinalIgnoreCase) && f[i + 2].EsNombre)
                {
                    i++;
                    continue;
                }
                if (f[i].EsNombre && i + 3 < f.Count && f[i + 1].EsSimbolo(".") && string.Equals(f[i].Texto, pBaseActual, StringComparison.OrdinalIgnoreCase)
                    && (f[i + 2].EsSimbolo(".") || (f[i + 2].EsNombre && f[i + 3].EsSimbolo("."))))
                {
                    i += f[i + 2].EsSimbolo(".") ? 2 : 3;
                    continue;
                }
                r.Add(f[i]);
            }
            return r;
        }

        /// <summary>
        /// CREATE TABLE: an IDENTITY column becomes SQLite's INTEGER PRIMARY KEY AUTOINCREMENT
        /// (a table PRIMARY KEY on that column alone is then dropped); text columns compare
        /// without regard to case, as the server's default collation does; CLUSTERED, ON [PRIMARY]
        /// and WITH (…) options are dropped.
        /// </summary>
        private static List<Ficha> CrearTabla(List<Ficha> f)
        {
            int vAbre = f.FindIndex(x => x.EsSimbolo("("));
            if (vAbre < 0) return f;
            int vCierra = vAbre, vNivel = 0;
            for (; vCierra < f.Count; vCierra++)
            {
                if (f[vCierra].EsSimbolo("(")) vNivel++;
                if (f[vCierra].EsSimbolo(")") && --vNivel == 0) break;
            }
            var vPartes = new List<List<Ficha>> { new List<Ficha>() };
            vNivel = 0;
            for (int i = vAbre + 1; i < vCierra; i++)
            {
                if (f[i].EsSimbolo("(")) vNivel++;
                if (f[i].EsSimbolo(")")) vNivel--;
                if (vNivel == 0 && f[i].EsSimbolo(",")) { vPartes.Add(new List<Ficha>()); continue; }
                if (f[i].Es("CLUSTERED") || f[i].Es("NONCLUSTERED")) continue;
                vPartes[vPartes.Count - 1].Add(f[i]);
            }

            string vIdentidad = null;
            var vSalida = new List<List<Ficha>>();
            foreach (List<Ficha> p in vPartes)
            {
                if (p.Count == 0) continue;
                if (p[0].Es("CONSTRAINT") || p[0].Es("PRIMARY") || p[0].Es("UNIQUE") || p[0].Es("FOREIGN") || p[0].Es("CHECK"))
                {
                    vSalida.Add(p);
                    continue;
                }
                var c = new List<Ficha>(p);
                if (c.Count > 1 && c[1].Tipo == TipoFicha.Identificador) c[1] = P(c[1].Texto);
                int vId = c.FindIndex(x => x.Es("IDENTITY"));
                if (vId >= 0)
                {
                    int vFin = vId + 1;
                    if (vFin < c.Count && c[vFin].EsSimbolo("(")) vFin = c.FindIndex(vFin, x => x.EsSimbolo(")")) + 1;
                    c.RemoveRange(vId, vFin - vId);
                    int vTipoFin = 2;
                    if (c.Count > 2 && c[2].EsSimbolo("(")) vTipoFin = c.FindIndex(2, x => x.EsSimbolo(")")) + 1;
                    c.RemoveRange(1, vTipoFin - 1);
                    c.Insert(1, P("INTEGER"));
                    int vClave = c.FindIndex(x => x.Es("PRIMARY"));
                    if (vClave < 0) { c.Add(P("PRIMARY")); c.Add(P("KEY")); vClave = c.Count - 2; }
                    c.Insert(vClave + 2, P("AUTOINCREMENT"));
                    vIdentidad = c[0].Texto;
                }
                else if (c.Count > 1 && c[1].Tipo == TipoFicha.Palabra && _tiposTexto.Contains(c[1].Texto))
                {
                    int vCotejo = c.FindIndex(x => x.Es("COLLATE"));
                    if (vCotejo >= 0) c.RemoveRange(vCotejo, 2);
                    // SQLite's NOCASE folds only ASCII letters, so 'é' and 'É' compare as
                    // different here, while SQL Server's case-insensitive collations treat them as
                    // equal.
                    c.Add(P("COLLATE"));
                    c.Add(P("NOCASE"));
                }
                vSalida.Add(c);
            }
            if (vIdentidad != null)
                vSalida.RemoveAll(p => (p[0].Es("PRIMARY") || p[0].Es("CONSTRAINT")) && ClavePrimaria(p).SequenceEqual(new[] { vIdentidad.ToUpperInvariant() }));

            var r = new List<Ficha>(f.Take(vAbre + 1));
            for (int i = 0; i < vSalida.Count; i++)
            {
                if (i > 0) r.Add(new Ficha { Tipo = TipoFicha.Simbolo, Texto = "," });
                r.AddRange(vSalida[i]);
            }
            r.Add(new Ficha { Tipo = TipoFicha.Simbolo, Texto = ")" });
            return r;
        }

        /// <summary>The columns of a table constraint PRIMARY KEY (…), upper-cased; empty for any other constraint.</summary>
        private static List<string> ClavePrimaria(List<Ficha> p)
        {
            int k = p.FindIndex(x => x.Es("PRIMARY"));
            int a = k < 0 ? -1 : p.FindIndex(k, x => x.EsSimbolo("("));
            if (a < 0) return new List<string>();
            return p.Skip(a + 1).TakeWhile(x => !x.EsSimbolo(")")).Where(x => x.EsNombre && !x.Es("ASC") && !x.Es("DESC"))
                    .Select(x => x.Texto.ToUpperInvariant()).ToList();
        }

        private static Ficha P(string pPalabra) => new Ficha { Tipo = TipoFicha.Palabra, Texto = pPalabra };

        internal static string Literal(object v)
        {
            switch (v)
            {
                case null: return "NULL";
                case string s: return "'" + s.Replace("'", "''") + "'";
                case double d: return d.ToString("R", CultureInfo.InvariantCulture);
                case byte[] b: return "X'" + BitConverter.ToString(b).Replace("-", "") + "'";
                default: return Convert.ToString(v, CultureInfo.InvariantCulture);
            }
        }
    }
}

// Stand-in for the SQL Server host: its databases. Each database is one SQLite file
// (<name>.db) in the data folder; master always exists. Statements run here after translation.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using SQLitePCL;

namespace SqlServer
{
    /// <summary>The databases of the server: the .db files of the data folder.</summary>
    internal sealed class Catalogo
    {
        private static readonly string[] _sistema = { "master", "tempdb", "model", "msdb" };
        internal readonly string Carpeta;
        private readonly object _cerrojo = new object();

        internal Catalogo(string pCarpeta)
        {
            Carpeta = Path.GetFullPath(pCarpeta);
            Directory.CreateDirectory(Carpeta);
            raw.SetProvider(new SQLite3Provider_e_sqlite3());
            if (Ruta("master") == null) new BaseSqlite(this, "master", Path.Combine(Carpeta, "master.db")).Dispose();
        }

        internal List<string> Nombres() =>
            Directory.GetFiles(Carpeta, "*.db").Select(Path.GetFileNameWithoutExtension).OrderBy(n => n, StringComparer.OrdinalIgnoreCase).ToList();

        /// <summary>The file of a database (its name in any case), null when there is none.</summary>
        internal string Ruta(string pNombre)
        {
            string vNombre = Nombres().FirstOrDefault(n => string.Equals(n, pNombre, StringComparison.OrdinalIgnoreCase));
            return vNombre == null ? null : Path.Combine(Carpeta, vNombre + ".db");
        }

        /// <summary>DB_ID: 1 to 4 for the system databases, 5 on for the others in name order; null when missing.</summary>
        internal long? Id(string pNombre)
        {
            // Only master gets a file of its own, yet tempdb, model and msdb still give ids 1 to 4
            // as in SQL Server. Other databases are numbered from 5 by name order on each call, so
            // creating one whose name sorts earlier shifts the ids of those after it; SQL Server
            // keeps the id a database got at creation.
            int s = Array.FindIndex(_sistema, n => string.Equals(n, pNombre, StringComparison.OrdinalIgnoreCase));
            if (s >= 0) return s + 1;
            List<string> vOtras = Nombres().Where(n => !string.Equals(n, "master", StringComparison.OrdinalIgnoreCase)).ToList();
            int i = vOtras.FindIndex(n => string.Equals(n, pNombre, StringComparison.OrdinalIgnoreCase));
            return i < 0 ? (long?)null : i + 5;
        }

        internal BaseSqlite Abrir(string pNombre)
        {
            string vRuta = Ruta(pNombre);
            return vRuta == null ? null : new BaseSqlite(this, Path.GetFileNameWithoutExtension(vRuta), vRuta);
        }

        internal void Crear(string pNombre)
        {
            lock (_cerrojo)
            {
                if (Id(pNombre) != null) throw new ErrorSql(1801, "Database '" + pNombre + "' already exists. Choose a different database name.");
                // Names may use only letters, digits, underscore, space, hyphen and dollar, from 1
                // to 123 characters, and anything else gives error 102; SQL Server accepts wider
                // delimited names.
                if (!Regex.IsMatch(pNombre, @"^[A-Za-z0-9_ \-\$]{1,123}$")) throw new ErrorSql(102, "Incorrect syntax near '" + pNombre + "'.", 15);
                new BaseSqlite(this, pNombre, Path.Combine(Carpeta, pNombre + ".db")).Dispose();
            }
        }
    }

    /// <summary>What one statement gave: its columns and rows (a query), or the rows it changed.</summary>
    internal sealed class Resultado
    {
        internal List<Columna> Columnas = new List<Columna>();
        internal List<string> Declarados = new List<string>();
        internal List<object[]> Filas = new List<object[]>();
        internal int Cambios;
        internal bool EsConsulta => Columnas.Count > 0;
    }

    /// <summary>One open database of a session.</summary>
    internal sealed class BaseSqlite : IDisposable
    {
        internal readonly string Nombre;
        private readonly sqlite3 _db;

        internal BaseSqlite(Catalogo pCatalogo, string pNombre, string pRuta)
        {
            Nombre = pNombre;
            int rc = raw.sqlite3_open_v2(pRuta, out _db, raw.SQLITE_OPEN_READWRITE | raw.SQLITE_OPEN_CREATE | raw.SQLITE_OPEN_FULLMUTEX, null);
            if (rc != raw.SQLITE_OK) throw new ErrorSql(4060, "Cannot open database \"" + pNombre + "\".", 11);
            raw.sqlite3_busy_timeout(_db, 30000);
            raw.sqlite3_create_function(_db, "DB_ID", 1, raw.SQLITE_UTF8, pCatalogo, (ctx, est, a) =>
            {
                long? vId = raw.sqlite3_value_type(a[0]) == raw.SQLITE_NULL ? null : ((Catalogo)est).Id(raw.sqlite3_value_text(a[0]).utf8_to_string());
                if (vId == null) raw.sqlite3_result_null(ctx); else raw.sqlite3_result_int64(ctx, vId.Value);
            });
            // The second argument, which is the object type that filters the match in SQL Server,
            // is ignored here. Only the last dot-separated part of the name is looked up, so a
            // database or schema prefix never changes the result.
            for (int n = 1; n <= 2; n++)
                raw.sqlite3_create_function(_db, "OBJECT_ID", n, raw.SQLITE_UTF8, this, (ctx, est, a) =>
                {
                    long? vId = ((BaseSqlite)est).IdObjeto(raw.sqlite3_value_text(a[0]).utf8_to_string());
                    if (vId == null) raw.sqlite3_result_null(ctx); else raw.sqlite3_result_int64(ctx, vId.Value);
                });
            foreach (string vParte in new[] { "YEAR", "MONTH", "DAY" })
                raw.sqlite3_create_function(_db, vParte, 1, raw.SQLITE_UTF8 | raw.SQLITE_DETERMINISTIC, vParte, (ctx, est, a) =>
                {
                    if (raw.sqlite3_value_type(a[0]) == raw.SQLITE_NULL) { raw.sqlite3_result_null(ctx); return; }
                    try
                    {
                        DateTime f = TipoTds.AFecha(raw.sqlite3_value_text(a[0]).utf8_to_string());
                        raw.sqlite3_result_int64(ctx, (string)est == "YEAR" ? f.Year : (string)est == "MONTH" ? f.Month : f.Day);
                    }
                    catch (ErrorSql ex) { raw.sqlite3_result_error(ctx, ex.Message); }
                });
        }

        public void Dispose() => _db.Dispose();

        /// <summary>OBJECT_ID('[dbo].[Tabla]'): the table's or view's rowid in sqlite_master.</summary>
        private long? IdObjeto(string pNombre)
        {
            string vNombre = pNombre.Split('.').Last().Trim().Trim('[', ']', '"');
            var r = Ejecutar("SELECT rowid FROM sqlite_master WHERE name = @n COLLATE NOCASE AND type IN ('table','view')",
                             n => vNombre, false);
            return r.Filas.Count == 0 ? (long?)null : (long)r.Filas[0][0];
        }

        /// <summary>
        /// Runs one SQLite statement. pParametro gives the value of each @name it uses (ErrorSql 137
        /// when a name is not declared). pSoloEsquema prepares the statement and gives its columns
        /// without running it (SET FMTONLY ON).
        /// </summary>
        internal Resultado Ejecutar(string pSql, Func<string, object> pParametro, bool pSoloEsquema)
        {
            int rc = raw.sqlite3_prepare_v2(_db, pSql, out sqlite3_stmt vSentencia, out string _);
            if (rc != raw.SQLITE_OK) throw Error();
            using (vSentencia)
            {
                if (vSentencia == null || vSentencia.IsInvalid) return new Resultado();
                int vParametros = raw.sqlite3_bind_parameter_count(vSentencia);
                for (int i = 1; i <= vParametros; i++)
                {
                    string vNombre = raw.sqlite3_bind_parameter_name(vSentencia, i).utf8_to_string();
                    Enlazar(vSentencia, i, pParametro(vNombre));
                }
                var r = new Resultado();
                int vColumnas = raw.sqlite3_column_count(vSentencia);
                for (int i = 0; i < vColumnas; i++)
                {
                    string vTabla = raw.sqlite3_column_table_name(vSentencia, i).utf8_to_string();
                    r.Columnas.Add(new Columna
                    {
                        Nombre = raw.sqlite3_column_name(vSentencia, i).utf8_to_string() ?? string.Empty,
                        Tabla = vTabla,
                        ColumnaBase = vTabla == null ? null : raw.sqlite3_column_origin_name(vSentencia, i).utf8_to_string(),
                    });
                    r.Declarados.Add(raw.sqlite3_column_decltype(vSentencia, i).utf8_to_string());
                }
                if (pSoloEsquema) return r;
                while (true)
                {
                    rc = raw.sqlite3_step(vSentencia);
                    if (rc == raw.SQLITE_DONE) break;
                    if (rc != raw.SQLITE_ROW) throw Error();
                    var vFila = new object[vColumnas];
                    for (int i = 0; i < vColumnas; i++)
                    {
                        switch (raw.sqlite3_column_type(vSentencia, i))
                        {
                            case raw.SQLITE_INTEGER: vFila[i] = raw.sqlite3_column_int64(vSentencia, i); break;
                            case raw.SQLITE_FLOAT: vFila[i] = raw.sqlite3_column_double(vSentencia, i); break;
                            case raw.SQLITE_TEXT: vFila[i] = raw.sqlite3_column_text(vSentencia, i).utf8_to_string(); break;
                            case raw.SQLITE_BLOB: vFila[i] = raw.sqlite3_column_blob(vSentencia, i).ToArray(); break;
                        }
                    }
                    r.Filas.Add(vFila);
                }
                r.Cambios = raw.sqlite3_changes(_db);
                return r;
            }
        }

        /// <summary>The key columns of a table and its identity (AUTOINCREMENT) column, for browse-mode metadata.</summary>
        internal void Claves(string pTabla, out HashSet<string> pClaves, out string pIdentidad)
        {
            pClaves = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            pIdentidad = null;
            var vInfo = Ejecutar("SELECT name, type, pk FROM pragma_table_info(@t)", n => pTabla, false);
            foreach (object[] c in vInfo.Filas)
                if ((long)c[2] > 0) pClaves.Add((string)c[0]);
            var vSql = Ejecutar("SELECT sql FROM sqlite_master WHERE type = 'table' AND name = @t COLLATE NOCASE", n => pTabla, false);
            if (pClaves.Count == 1 && vSql.Filas.Count == 1 && ((string)vSql.Filas[0][0]).IndexOf("AUTOINCREMENT", StringComparison.OrdinalIgnoreCase) >= 0)
                pIdentidad = pClaves.First();
        }

        private static void Enlazar(sqlite3_stmt s, int i, object v)
        {
            switch (v)
            {
                case null: raw.sqlite3_bind_null(s, i); break;
                case long l: raw.sqlite3_bind_int64(s, i, l); break;
                case int n: raw.sqlite3_bind_int64(s, i, n); break;
                case double d: raw.sqlite3_bind_double(s, i, d); break;
                case byte[] b: raw.sqlite3_bind_blob(s, i, b); break;
                default: raw.sqlite3_bind_text(s, i, TipoTds.ATexto(v)); break;
            }
        }

        /// <summary>The SQLite error as the SQL Server error that the same fault gives.</summary>
        private ErrorSql Error()
        {
            string m = raw.sqlite3_errmsg(_db).utf8_to_string() ?? "SQLite error";
            Match x;
            if ((x = Regex.Match(m, @"^no such table: (?:main\.)?(.+)$")).Success) return new ErrorSql(208, "Invalid object name '" + x.Groups[1].Value + "'.");
            if ((x = Regex.Match(m, @"^no such column: (.+)$")).Success) return new ErrorSql(207, "Invalid column name '" + x.Groups[1].Value + "'.");
            if ((x = Regex.Match(m, @"^(?:table|index|view) ""?(.+?)""? already exists$")).Success)
                return new ErrorSql(2714, "There is already an object named '" + x.Groups[1].Value + "' in the database.");
            // Every UNIQUE failure, whether from a primary key, a unique constraint or a unique
            // index, is reported as error 2627 on a primary key named PK_ plus the table. SQL
            // Server names the actual constraint and gives 2601 for a unique index.
            if ((x = Regex.Match(m, @"^UNIQUE constraint failed: (\w+)\.")).Success)
                return new ErrorSql(2627, "Violation of PRIMARY KEY constraint 'PK_" + x.Groups[1].Value + "'. Cannot insert duplicate key in object 'dbo." + x.Groups[1].Value + "'.", 14);
            if ((x = Regex.Match(m, @"^NOT NULL constraint failed: (\w+)\.(\w+)$")).Success)
                return new ErrorSql(515, "Cannot insert the value NULL into column '" + x.Groups[2].Value + "', table '" + Nombre + ".dbo." + x.Groups[1].Value + "'; column does not allow nulls. INSERT fails.");
            if ((x = Regex.Match(m, @"^near ""(.+)"": syntax error$")).Success) return new ErrorSql(102, "Incorrect syntax near '" + x.Groups[1].Value + "'.", 15);
            if ((x = Regex.Match(m, @"^no such function: (.+)$")).Success) return new ErrorSql(195, "'" + x.Groups[1].Value + "' is not a recognized built-in function name.", 15);
            if (m.StartsWith("FOREIGN KEY constraint failed")) return new ErrorSql(547, "The statement conflicted with a FOREIGN KEY constraint.");
            // SQLite messages with no mapping above are sent unchanged as error 50000, the number
            // SQL Server uses for user-raised errors.
            return new ErrorSql(50000, m);
        }
    }
}

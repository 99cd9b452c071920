// Stand-in for the SQL Server host: runs a T-SQL batch (a SQL batch or the statement of
// sp_executesql) statement by statement against the session's SQLite database and writes the
// result tokens: one result set per query, the rows changed by INSERT/UPDATE/DELETE, ENVCHANGE
// for USE and transactions, and an ERROR token where a statement fails (the batch stops there).
using System;
using System.Collections.Generic;
using System.Linq;

namespace SqlServer
{
    internal sealed class Ejecutor
    {
        private readonly Sesion _s;
        private readonly EscritorTds _e;
        private readonly byte _fichaDone;
        private readonly Dictionary<string, object> _variables;
        private readonly Dictionary<string, TipoTds> _tipos = new Dictionary<string, TipoTds>(StringComparer.OrdinalIgnoreCase);

        private sealed class Retorno : Exception { }

        private Ejecutor(Sesion pSesion, EscritorTds pEscritor, bool pEnProcedimiento, Dictionary<string, object> pParametros)
        {
            _s = pSesion;
            _e = pEscritor;
            _fichaDone = pEnProcedimiento ? (byte)0xFF : (byte)0xFD;
            _variables = new Dictionary<string, object>(pParametros ?? new Dictionary<string, object>(), StringComparer.OrdinalIgnoreCase);
        }

        /// <summary>Runs the batch and ends the reply (final DONE, or RETURNSTATUS and DONEPROC for sp_executesql).</summary>
        internal static void Lote(Sesion pSesion, string pSql, Dictionary<string, object> pParametros, EscritorTds pEscritor, bool pEnProcedimiento)
        {
            var x = new Ejecutor(pSesion, pEscritor, pEnProcedimiento, pParametros);
            bool vError = false;
            // Every error stops the whole batch here, key and constraint violations included,
            // while SQL Server ends only the failing statement for many of them and runs the rest.
            try
            {
                foreach (Sentencia s in Analizador.Lote(pSql)) x.Correr(s);
            }
            catch (Retorno) { }
            catch (ErrorSql ex) { vError = true; pEscritor.Error(ex.Numero, ex.Clase, ex.Message); }
            catch (Exception ex) { vError = true; pEscritor.Error(50000, 16, "Internal error of the SQL stand-in: " + ex.Message); }
            if (pSesion.Traza && vError) Console.Error.WriteLine("[sqlsrv] error in: " + pSql);
            if (pEnProcedimiento)
            {
                if (vError) pEscritor.Done(0xFF, Tds.DoneError | Tds.DoneMas, 0, 0);
                pEscritor.EstadoRetorno(vError ? -6 : 0);
                pEscritor.Done(0xFE, vError ? Tds.DoneError : (ushort)0, Tds.CmdExecute, 0);
            }
            else pEscritor.Done(0xFD, vError ? Tds.DoneError : (ushort)0, 0, 0);
        }

        private void Correr(Sentencia pSentencia)
        {
            switch (pSentencia)
            {
                case SentenciaSi si:
                    var vCondicion = new List<Ficha> { P("CASE"), P("WHEN") };
                    vCondicion.AddRange(si.Condicion);
                    vCondicion.AddRange(new[] { P("THEN"), N("1"), P("ELSE"), N("0"), P("END") });
                    if (TipoTds.AEntero(Evaluar(vCondicion)) == 1) Correr(si.Entonces);
                    else if (si.SiNo != null) Correr(si.SiNo);
                    break;
                case Bloque b:
                    foreach (Sentencia s in b.Sentencias) Correr(s);
                    break;
                default:
                    Simple((SentenciaSimple)pSentencia);
                    break;
            }
        }

        private void Simple(SentenciaSimple s)
        {
            List<Ficha> f = s.Fichas;
            Ficha vSegunda = f.Count > 1 ? f[1] : null;
            switch (s.Clave)
            {
                case "USE":
                    if (vSegunda == null) throw Sintaxis("USE");
                    _s.Usar(vSegunda.Texto, _e);
                    return;
                case "CREATE" when vSegunda != null && vSegunda.Es("DATABASE"):
                    if (f.Count < 3) throw Sintaxis("DATABASE");
                    if (!_s.SoloEsquema) _s.Catalogo.Crear(f[2].Texto);
                    return;
                // DROP DATABASE, WHILE and MERGE, which SQL Server runs, end the batch here with
                // error 40000.
                case "DROP" when vSegunda != null && vSegunda.Es("DATABASE"):
                case "WHILE":
                case "MERGE":
                    throw new ErrorSql(40000, s.Clave + " statements are not supported by this server.", 15);
                case "DECLARE":
                    Declarar(f);
                    return;
                case "SET":
                    Asignar(f);
                    return;
                case "BEGIN":
                    _s.Comenzar(_e);
                    return;
                case "COMMIT":
                    _s.Confirmar(_e);
                    return;
                case "ROLLBACK":
                    _s.Deshacer(_e);
                    return;
                // No stored procedures exist here: every EXEC or EXECUTE gives error 2812, as SQL
                // Server does for a procedure it cannot find.
                case "EXEC":
                case "EXECUTE":
                    string vProcedimiento = vSegunda == null ? string.Empty : vSegunda.Texto;
                    throw new ErrorSql(2812, "Could not find stored procedure '" + vProcedimiento + "'.");
                // PRINT sends nothing to the client, whereas SQL Server sends its text as an
                // informational message.
                case "PRINT":
                    return;
                case "RETURN":
                    throw new Retorno();
                case "SELECT" when vSegunda != null && vSegunda.Tipo == TipoFicha.Variable && f.Count > 2 && f[2].EsSimbolo("="):
                    SeleccionarEnVariables(f);
                    return;
            }

            string vClave = s.Clave;
            bool vConsulta = vClave == "SELECT" || vClave == "WITH";
            if (_s.SoloEsquema && !vConsulta) return;
            Resultado r = _s.Base.Ejecutar(Traducir(f), Valor, _s.SoloEsquema);
            if (r.EsConsulta)
            {
                EnviarResultado(r);
                return;
            }
            ushort vComando = vClave == "INSERT" ? Tds.CmdInsert : vClave == "UPDATE" ? Tds.CmdUpdate : vClave == "DELETE" || vClave == "TRUNCATE" ? Tds.CmdDelete : (ushort)0;
            if (vComando != 0)
                _e.Done(_fichaDone, (ushort)(Tds.DoneMas | (_s.SinCuenta ? 0 : Tds.DoneCuenta)), vComando, r.Cambios);
        }

        /// <summary>COLMETADATA, the rows and their DONE. Types come from the declared column types, else from the values.</summary>
        private void EnviarResultado(Resultado r)
        {
            var vClaves = new Dictionary<string, KeyValuePair<HashSet<string>, string>>(StringComparer.OrdinalIgnoreCase);
            for (int i = 0; i < r.Columnas.Count; i++)
            {
                Columna c = r.Columnas[i];
                c.Tipo = TipoTds.DeDeclarado(r.Declarados[i]) ?? TipoTds.DeValores(r.Filas.Select(x => x[i]));
                foreach (object[] vFila in r.Filas)
                {
                    c.Tipo.Ajustar(vFila[i]);
                    vFila[i] = c.Tipo.Normalizar(vFila[i]);
                }
                if (_s.Navegacion && c.Tabla != null)
                {
                    if (!vClaves.TryGetValue(c.Tabla, out var vInfo))
                    {
                        _s.Base.Claves(c.Tabla, out HashSet<string> vLista, out string vIdentidad);
                        vClaves[c.Tabla] = vInfo = new KeyValuePair<HashSet<string>, string>(vLista, vIdentidad);
                    }
                    c.EsClave = vInfo.Key.Contains(c.ColumnaBase);
                    c.EsIdentidad = string.Equals(vInfo.Value, c.ColumnaBase, StringComparison.OrdinalIgnoreCase);
                }
            }
            _e.Columnas(r.Columnas, _s.Navegacion);
            foreach (object[] vFila in r.Filas) _e.Fila(r.Columnas, vFila);
            _e.Done(_fichaDone, (ushort)(Tds.DoneMas | (_s.SinCuenta ? 0 : Tds.DoneCuenta)), Tds.CmdSelect, r.Filas.Count);
        }

        /// <summary>The SQLite text of a statement; @@TRANCOUNT is the session's open transaction count.</summary>
        private string Traducir(List<Ficha> f) =>
            Traductor.Traducir(f.Select(x => x.Tipo == TipoFicha.Variable && x.Mayusculas == "@@TRANCOUNT" ? N(_s.Transacciones.ToString()) : x).ToList(), _s.Base.Nombre);

        private object Valor(string pNombre)
        {
            if (_variables.TryGetValue(pNombre, out object v)) return v;
            throw new ErrorSql(137, "Must declare the scalar variable \"" + pNombre + "\".", 15);
        }

        /// <summary>The value of an expression: SELECT expr through SQLite, first column of the first row.</summary>
        private object Evaluar(List<Ficha> pExpresion)
        {
            var f = new List<Ficha> { P("SELECT") };
            f.AddRange(pExpresion);
            Resultado r = _s.Base.Ejecutar(Traducir(f), Valor, false);
            return r.Filas.Count == 0 ? null : r.Filas[0][0];
        }

        /// <summary>DECLARE @a INT [= expr] [, @b VARCHAR(10) [= expr]]</summary>
        private void Declarar(List<Ficha> f)
        {
            foreach (List<Ficha> p in PartirEnComas(f, 1, f.Count))
            {
                if (p.Count < 2 || p[0].Tipo != TipoFicha.Variable) throw Sintaxis("DECLARE");
                // Table variables and cursors, which SQL Server supports, give error 40000 here.
                if (p[1].Es("TABLE") || p[1].Es("CURSOR")) throw new ErrorSql(40000, "Table variables and cursors are not supported by this server.", 15);
                int vIgual = p.FindIndex(x => x.EsSimbolo("="));
                string vTipo = string.Join(" ", p.Skip(1).Take((vIgual < 0 ? p.Count : vIgual) - 1).Where(x => !x.Es("AS")).Select(x => x.Texto))
                                     .Replace(" (", "(").Replace("( ", "(").Replace(" )", ")").Replace(" ,", ",");
                _tipos[p[0].Texto] = TipoTds.DeDeclarado(vTipo);
                _variables[p[0].Texto] = vIgual < 0 ? null : Convertir(p[0].Texto, Evaluar(p.Skip(vIgual + 1).ToList()));
            }
        }

        /// <summary>SET @v = expr, SET @v += expr, or a session option (NOCOUNT, FMTONLY, NO_BROWSETABLE; the others change nothing here).</summary>
        private void Asignar(List<Ficha> f)
        {
            if (f.Count > 1 && f[1].Tipo == TipoFicha.Variable)
            {
                if (f.Count < 4 || !(f[2].EsSimbolo("=") || f[2].EsSimbolo("+="))) throw Sintaxis("SET");
                string vNombre = f[1].Texto;
                Valor(vNombre);
                var vExpresion = f.Skip(3).ToList();
                if (f[2].EsSimbolo("+="))
                {
                    vExpresion.Insert(0, new Ficha { Tipo = TipoFicha.Simbolo, Texto = "(" });
                    vExpresion.Add(new Ficha { Tipo = TipoFicha.Simbolo, Texto = ")" });
                    vExpresion.Insert(0, new Ficha { Tipo = TipoFicha.Simbolo, Texto = "+" });
                    vExpresion.Insert(0, f[1]);
                }
                _variables[vNombre] = Convertir(vNombre, Evaluar(vExpresion));
                return;
            }
            bool vEncendido = f.Count > 2 && f[f.Count - 1].Es("ON");
            string vOpcion = f.Count > 1 ? f[1].Mayusculas : string.Empty;
            if (vOpcion == "NOCOUNT") _s.SinCuenta = vEncendido;
            else if (vOpcion == "FMTONLY") _s.SoloEsquema = vEncendido;
            else if (vOpcion == "NO_BROWSETABLE") _s.Navegacion = vEncendido;
        }

        /// <summary>SELECT @a = expr, @b = expr [FROM …]: the variables take the values of the last row.</summary>
        private void SeleccionarEnVariables(List<Ficha> f)
        {
            int vDesde = f.Count, vNivel = 0;
            for (int i = 1; i < f.Count; i++)
            {
                if (f[i].EsSimbolo("(")) vNivel++;
                if (f[i].EsSimbolo(")")) vNivel--;
                if (vNivel == 0 && f[i].Es("FROM")) { vDesde = i; break; }
            }
            var vNombres = new List<string>();
            var vConsulta = new List<Ficha> { P("SELECT") };
            foreach (List<Ficha> p in PartirEnComas(f, 1, vDesde))
            {
                if (p.Count < 3 || p[0].Tipo != TipoFicha.Variable || !p[1].EsSimbolo("=")) throw Sintaxis("SELECT");
                Valor(p[0].Texto);
                if (vNombres.Count > 0) vConsulta.Add(new Ficha { Tipo = TipoFicha.Simbolo, Texto = "," });
                vConsulta.AddRange(p.Skip(2));
                vNombres.Add(p[0].Texto);
            }
            vConsulta.AddRange(f.Skip(vDesde));
            if (_s.SoloEsquema) return;
            Resultado r = _s.Base.Ejecutar(Traducir(vConsulta), Valor, false);
            if (r.Filas.Count == 0) return;
            object[] vUltima = r.Filas[r.Filas.Count - 1];
            for (int i = 0; i < vNombres.Count; i++) _variables[vNombres[i]] = Convertir(vNombres[i], vUltima[i]);
        }

        /// <summary>A value in the declared type of the variable it goes into.</summary>
        private object Convertir(string pVariable, object v)
        {
            if (v == null || !_tipos.TryGetValue(pVariable, out TipoTds t) || t == null) return v;
            switch (t.Clase)
            {
                case Clase.Entero: case Clase.EnteroLargo: case Clase.Bit: return TipoTds.AEntero(v);
                // Decimal variables hold a double here, so they lose the exact fixed-point value
                // and scale that SQL Server keeps.
                case Clase.Flotante: case Clase.Decimal: return TipoTds.ADoble(v);
                case Clase.Texto: return TipoTds.ATexto(v);
                default: return v;
            }
        }

        private static List<List<Ficha>> PartirEnComas(List<Ficha> f, int pDesde, int pHasta)
        {
            var r = new List<List<Ficha>> { new List<Ficha>() };
            int vNivel = 0;
            for (int i = pDesde; i < pHasta; i++)
            {
                if (f[i].EsSimbolo("(")) vNivel++;
                if (f[i].EsSimbolo(")")) vNivel--;
                if (vNivel == 0 && f[i].EsSimbolo(",")) { r.Add(new List<Ficha>()); continue; }
                r[r.Count - 1].Add(f[i]);
            }
            return r;
        }

        private static ErrorSql Sintaxis(string pCerca) => new ErrorSql(102, "Incorrect syntax near '" + pCerca + "'.", 15);
        private static Ficha P(string p) => new Ficha { Tipo = TipoFicha.Palabra, Texto = p };
        private static Ficha N(string p) => new Ficha { Tipo = TipoFicha.Numero, Texto = p };
    }
}

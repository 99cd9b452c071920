// Stand-in for Microsoft Excel driven through Microsoft.Office.Interop.Excel (Excel is a host
// program that is not here). 008 creates it with New Excel.Application (GenerarExcel.vb,
// FrmCambioHorarioAutomatizado_usoExcelImage.vb, FrmInterfazIncidencias.ExportacionExcel.vb,
// FrmZKAdmonTerminalesComedor.ValidacionYControles.vb). Only the members called: the sheets keep the cell values
// they are given, and Workbook.SaveAs writes them as an XML Spreadsheet 2003 file, which Excel
// opens. Formatting (fonts, alignment, number formats, column widths) is accepted and dropped.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Xml.Linq;

namespace Microsoft.Office.Interop.Excel
{
    // The interop assembly has the members on _Application; C# lets no member share its class's name.
    public abstract class _Application
    {
        public Application Application => (Application)this;
    }

    public class Application : _Application
    {
        internal Workbook Activo;

        public Application()
        {
            Workbooks = new Workbooks(this);
        }

        public Workbooks Workbooks { get; }
        public Sheets Worksheets => (Activo ?? Workbooks.Add()).Worksheets;
        public bool Visible { get; set; }

        public void Quit()
        {
        }
    }

    public class Workbooks
    {
        private readonly Application aplicacion;

        internal Workbooks(Application aplicacion)
        {
            this.aplicacion = aplicacion;
        }

        public Workbook Add(object Template = null)
        {
            return aplicacion.Activo = new Workbook();
        }
    }

    public class Workbook
    {
        public Sheets Worksheets { get; } = new Sheets();

        internal Workbook()
        {
            Worksheets.Add();
        }

        public void SaveAs(object Filename)
        {
            XNamespace ss = "urn:schemas-microsoft-com:office:spreadsheet";
            var libro = new XElement(ss + "Workbook", new XAttribute(XNamespace.Xmlns + "ss", ss),
                Worksheets.Hojas.Select(h => new XElement(ss + "Worksheet", new XAttribute(ss + "Name", h.Name),
                    new XElement(ss + "Table",
                        h.Celdas.GroupBy(c => c.Key.Item1).OrderBy(f => f.Key).Select(f =>
                            new XElement(ss + "Row", new XAttribute(ss + "Index", f.Key),
                                f.OrderBy(c => c.Key.Item2).Select(c =>
                                    new XElement(ss + "Cell", new XAttribute(ss + "Index", c.Key.Item2),
                                        new XElement(ss + "Data", new XAttribute(ss + "Type", EsNumero(c.Value) ? "Number" : "String"),
                                            Convert.ToString(c.Value, CultureInfo.InvariantCulture))))))))));
            new XDocument(new XProcessingInstruction("mso-application", "progid=\"Excel.Sheet\""), libro).Save(Convert.ToString(Filename));
        }

        // Nothing is held open: the sheets live in memory until the workbook is dropped.
        public void Close(object SaveChanges = null)
        {
        }

        private static bool EsNumero(object valor)
        {
            return valor is sbyte || valor is byte || valor is short || valor is ushort || valor is int || valor is uint
                || valor is long || valor is ulong || valor is float || valor is double || valor is decimal;
        }
    }

    public class Sheets : IEnumerable
    {
        internal readonly List<Worksheet> Hojas = new List<Worksheet>();

        // By position (1-based) or by name.
        public object this[object Index]
        {
            get { return Index is string nombre ? Hojas.First(h => h.Name == nombre) : Hojas[Convert.ToInt32(Index) - 1]; }
        }

        // A new sheet goes first, as Excel puts it before the active one.
        public object Add()
        {
            var hoja = new Worksheet(this) { Name = "Hoja" + (Hojas.Count + 1) };
            Hojas.Insert(0, hoja);
            return hoja;
        }

        // A copy, so a sheet can be deleted while the sheets are walked.
        public IEnumerator GetEnumerator()
        {
            return Hojas.ToArray().GetEnumerator();
        }
    }

    public class Worksheet
    {
        private readonly Sheets hojas;
        internal readonly Dictionary<Tuple<int, int>, object> Celdas = new Dictionary<Tuple<int, int>, object>();

        internal Worksheet(Sheets hojas)
        {
            this.hojas = hojas;
        }

        public string Name { get; set; }
        public Range Cells => new Range(this, 1, 1, Area.Celdas);
        public Range Rows => new Range(this, 1, 1, Area.Filas);
        public Range Columns => new Range(this, 1, 1, Area.Columnas);

        public Range Range(object Cell1, object Cell2 = null)
        {
            return new Range(this, 0, 0, Area.Direccion);
        }

        public void Delete()
        {
            hojas.Hojas.Remove(this);
        }
    }

    internal enum Area { Celdas, Filas, Columnas, Direccion }

    public class Range
    {
        private readonly Worksheet hoja;
        private readonly int fila, columna;
        private readonly Area area;

        internal Range(Worksheet hoja, int fila, int columna, Area area)
        {
            this.hoja = hoja;
            this.fila = fila;
            this.columna = columna;
            this.area = area;
        }

        // Cells(row, column) is one cell; Rows(n) is a row and Columns(n) a column.
        public object this[object RowIndex, object ColumnIndex = null]
        {
            get
            {
                int n = Convert.ToInt32(RowIndex);
                if (ColumnIndex == null)
                    return area == Area.Columnas ? new Range(hoja, 1, columna + n - 1, Area.Columnas) : new Range(hoja, fila + n - 1, 1, Area.Filas);
                return new Range(hoja, fila + n - 1, columna + Convert.ToInt32(ColumnIndex) - 1, Area.Celdas);
            }
            set
            {
                var celda = Tuple.Create(fila + Convert.ToInt32(RowIndex) - 1, columna + Convert.ToInt32(ColumnIndex ?? 1) - 1);
                if (value == null)
                    hoja.Celdas.Remove(celda);
                else
                    hoja.Celdas[celda] = value;
            }
        }

        public Range Columns => new Range(hoja, fila, columna, Area.Columnas);
        public Font Font { get; } = new Font();
        public object HorizontalAlignment { get; set; }
        public object NumberFormat { get; set; }

        public object AutoFit()
        {
            return true;
        }
    }

    public class Font
    {
        public object Bold { get; set; }
    }
}

// Stand-in for the NuGet package ExcelDataReader.DataSet, which is not served here: AsDataSet over
// the served ExcelDataReader's IExcelDataReader, with only the settings 008 uses
// (FrmImportarExcel.vb, FrmCambioHorarioAutomatizado.vb): one table per sheet, row 1 as column
// names when UseHeaderRow is set.
using System;
using System.Data;

namespace ExcelDataReader
{
    public class ExcelDataSetConfiguration
    {
        public Func<IExcelDataReader, ExcelDataTableConfiguration> ConfigureDataTable { get; set; }
    }

    public class ExcelDataTableConfiguration
    {
        public bool UseHeaderRow { get; set; }
    }

    public static class ExcelDataReaderExtensions
    {
        public static DataSet AsDataSet(this IExcelDataReader self, ExcelDataSetConfiguration configuration = null)
        {
            self.Reset();
            var resultado = new DataSet();
            do
            {
                var tablaConfiguracion = configuration?.ConfigureDataTable?.Invoke(self) ?? new ExcelDataTableConfiguration();
                var tabla = new DataTable(self.Name);
                bool encabezado = tablaConfiguracion.UseHeaderRow;
                while (self.Read())
                {
                    if (encabezado)
                    {
                        for (int i = 0; i < self.FieldCount; i++)
                            AgregarColumna(tabla, Convert.ToString(self.GetValue(i)), i);
                        encabezado = false;
                        continue;
                    }
                    while (tabla.Columns.Count < self.FieldCount)
                        AgregarColumna(tabla, null, tabla.Columns.Count);
                    var fila = tabla.NewRow();
                    for (int i = 0; i < self.FieldCount; i++)
                        fila[i] = self.GetValue(i) ?? DBNull.Value;
                    tabla.Rows.Add(fila);
                }
                resultado.Tables.Add(tabla);
            } while (self.NextResult());
            return resultado;
        }

        // A blank name becomes "Column<n>"; a repeated one gets "_<n>" added, as in the package.
        private static void AgregarColumna(DataTable tabla, string nombre, int indice)
        {
            if (string.IsNullOrWhiteSpace(nombre))
                nombre = "Column" + indice;
            string unico = nombre;
            for (int n = 1; tabla.Columns.Contains(unico); n++)
                unico = nombre + "_" + n;
            tabla.Columns.Add(unico, typeof(object));
        }
    }
}

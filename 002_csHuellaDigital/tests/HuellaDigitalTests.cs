/*
 * Tests each public operation of csHuellaDigital: device lookup, presence detection, text and
 * binary enrolment, and search of an employee by finger over a string table or a DataView. Lector
 * sets the reader state before each call. Enrolar produces real templates for the tables, so a
 * search matches only when the finger given to Lector equals the one used to enrol that row.
 */
using System.Data;
using NITGEN.SDK.NBioBSP;
using Xunit;

namespace csHuellaDigital.Tests
{
    // The reader is the NBioBSP stand-in: LectorSimulado says whether a reader is plugged in
    // and which finger is on it. All tests are in one class, so they never run at once.
    public class HuellaDigitalTests
    {
        /// <summary>
        /// Expected from AutoDeteccion, EjecutaENROLL_Texto and ProcesoDeVerificacionBinario when
        /// no reader is connected.
        /// </summary>
        const string NoEncontrado = "Dispositivo lector de huella no encontrado";

        static void Lector(bool conectado, string dedo)
        {
            LectorSimulado.Conectado = conectado;
            LectorSimulado.Dedo = dedo;
        }

        /// <summary>
        /// Removes the "TEXTFIR: " prefix that EjecutaENROLL_Texto adds, leaving only the template
        /// text that the search tables store.
        /// </summary>
        static string Enrolar(string dedo)
        {
            Lector(true, dedo);
            return new csHuellaDigital().EjecutaENROLL_Texto().Substring("TEXTFIR: ".Length);
        }

        [Fact]
        public void ObtenerIdDispositivo_da_255_con_lector_y_menos_uno_sin_el()
        {
            Lector(true, null);
            // The finger does not matter here: only whether a reader is connected decides 255 or
            // -1.
            Assert.Equal(255, new csHuellaDigital().ObtenerIdDispositivo());
            Lector(false, null);
            Assert.Equal(-1, new csHuellaDigital().ObtenerIdDispositivo());
        }

        [Fact]
        public void AutoDeteccion_pide_lector_y_dedo()
        {
            var huella = new csHuellaDigital();
            Lector(false, "pulgar");
            Assert.Equal(NoEncontrado, huella.AutoDeteccion());
            Lector(true, null);
            // A connected reader with no finger gives a message of its own, not NoEncontrado.
            Assert.Equal("No hay solicitud de huella", huella.AutoDeteccion());
            Lector(true, "pulgar");
            Assert.Equal("TRUE", huella.AutoDeteccion());
        }

        [Fact]
        public void EjecutaENROLL_Texto_da_la_plantilla_o_vacio()
        {
            Lector(true, "indice");
            string texto = new csHuellaDigital().EjecutaENROLL_Texto();
            Assert.StartsWith("TEXTFIR: ", texto);
            Assert.True(texto.Length > "TEXTFIR: ".Length);

            Lector(true, null);
            // With no finger, text enrolment gives an empty string rather than an error message.
            Assert.Equal("", new csHuellaDigital().EjecutaENROLL_Texto());
            Lector(false, "indice");
            Assert.Equal(NoEncontrado, new csHuellaDigital().EjecutaENROLL_Texto());
        }

        [Fact]
        public void EjecutaENROLL_Binario_da_los_bytes_o_null()
        {
            Lector(true, "indice");
            Assert.NotEmpty(new csHuellaDigital().EjecutaENROLL_Binario());
            Lector(true, null);
            Assert.Null(new csHuellaDigital().EjecutaENROLL_Binario());
            Lector(false, "indice");
            // The binary form returns null both when there is no finger and when there is no
            // reader, so those two cases cannot be told apart.
            Assert.Null(new csHuellaDigital().EjecutaENROLL_Binario());
        }

        [Fact]
        public void ProcesoDeVerificacionTexto_encuentra_al_empleado_del_dedo()
        {
            // Row 0 is never read; an empty template is skipped.
            string[,] huellas = {
                { "x", "x" },
                { "7", Enrolar("ana-pulgar") },
                { "8", "" },
                { "9", Enrolar("luis-indice") } };

            Lector(true, "luis-indice");
            // A count of 3 reads rows 1 to 3. Row 2 is empty and skipped, and "luis-indice"
            // matches row 3, so the result is that row's code: "ID: 9".
            Assert.Equal("ID: 9", new csHuellaDigital().ProcesoDeVerificacionTexto(huellas, 3, "SI"));
            Lector(true, "otro-dedo");
            // A connected finger that matches no row gives this text, not an error.
            Assert.Equal("EMPLEADO NO ENCONTRADO", new csHuellaDigital().ProcesoDeVerificacionTexto(huellas, 3, "SI"));
            Lector(true, null);
            Assert.Equal("No hay solicitud de huella", new csHuellaDigital().ProcesoDeVerificacionTexto(huellas, 3, "SI"));
        }

        [Fact]
        public void ProcesoDeVerificacionTexto_sin_autodeteccion_usa_la_ultima_huella_leida()
        {
            string[,] huellas = { { "", "" }, { "5", Enrolar("ana-pulgar") } };
            var huella = new csHuellaDigital();
            Lector(true, "ana-pulgar");
            // Reading a finger here leaves it stored in this instance, which the "NO" call below
            // compares against.
            huella.EjecutaENROLL_Texto();
            Lector(false, null);
            Assert.Equal("ID: 5", huella.ProcesoDeVerificacionTexto(huellas, 1, "NO"));
            // A new instance has read nothing yet.
            Assert.StartsWith("Error en la verificación de la huella entrante", new csHuellaDigital().ProcesoDeVerificacionTexto(huellas, 1, "NO"));
        }

        [Fact]
        public void ProcesoDeVerificacionTexto_para_en_una_plantilla_que_no_es_huella()
        {
            // A missing fingerprint is stored by the program as the text "Null".
            string[,] huellas = { { "", "" }, { "3", "Null" }, { "5", Enrolar("ana-pulgar") } };
            Lector(true, "ana-pulgar");
            // Row 1 ("Null") is read before row 2, and the expected result is the error, not "ID:
            // 5" from row 2, which matches the finger.
            Assert.StartsWith("Error en la verificación de la huella entrante", new csHuellaDigital().ProcesoDeVerificacionTexto(huellas, 2, "SI"));
        }

        [Fact]
        public void ProcesoDeVerificacionBinario_encuentra_al_empleado_del_dedo()
        {
            var tabla = new DataTable();
            tabla.Columns.Add("idEmpleadoRegistrado", typeof(int));
            tabla.Columns.Add("TEXTFIR_HAMSTERII", typeof(string));
            tabla.Rows.Add(11, Enrolar("ana-pulgar"));
            tabla.Rows.Add(12, Enrolar("luis-indice"));
            // The view's filter is not applied: every row of the table is searched.
            var vista = new DataView(tabla, "idEmpleadoRegistrado = 11", "", DataViewRowState.CurrentRows);

            Lector(true, "luis-indice");
            Assert.Equal("ID: 12", new csHuellaDigital().ProcesoDeVerificacionBinario(vista));
            Lector(true, "otro-dedo");
            Assert.Equal("EMPLEADO NO ENCONTRADO", new csHuellaDigital().ProcesoDeVerificacionBinario(vista));
            Lector(false, "luis-indice");
            // Without a reader, the binary search gives the same NoEncontrado text as the other
            // calls.
            Assert.Equal(NoEncontrado, new csHuellaDigital().ProcesoDeVerificacionBinario(vista));
        }
    }
}

/*
 * Tests each result RegistrarEmpleado can give and the rule that VaciarLasHuellasEn_objNSearch
 * needs at least one usable template. Lector sets whether a reader is connected and which finger
 * is on it, and is called before each read.
 */
using System;
using NITGEN.SDK.NBioBSP;
using Xunit;

namespace csHamsterII.Tests
{
    // The reader is the NBioBSP stand-in (LectorSimulado). One class, so the tests never run at once.
    public class HamsterIITests
    {
        static void Lector(bool conectado, string dedo)
        {
            LectorSimulado.Conectado = conectado;
            LectorSimulado.Dedo = dedo;
        }

        [Fact]
        public void RegistrarEmpleado_da_la_plantilla_TimeOut_o_HamsterError()
        {
            Lector(true, "ana-pulgar");
            string plantilla = new csHamsterII().RegistrarEmpleado("TalviVan");
            Assert.StartsWith("<XmlData>", plantilla);
            // Enrolling the same finger again on a new instance is expected to give exactly the
            // same text.
            Assert.Equal(plantilla, new csHamsterII().RegistrarEmpleado("TalviVan"));

            Lector(true, null);
            Assert.Equal("TimeOut", new csHamsterII().RegistrarEmpleado("TalviVan"));
            Lector(false, "ana-pulgar");
            Assert.StartsWith("HamsterError", new csHamsterII().RegistrarEmpleado("TalviVan"));
        }

        [Fact]
        public void VaciarLasHuellasEn_objNSearch_pide_al_menos_una_huella()
        {
            Lector(true, "ana-pulgar");
            string plantilla = new csHamsterII().RegistrarEmpleado("TalviVan");
            var hamster = new csHamsterII();
            // Row 0 is not read; "Null" and "" mean no fingerprint.
            string[,] sinHuellas = { { "1", plantilla }, { "2", "Null" }, { "3", "" } };
            // With a count of 2, only rows 1 and 2 are read, and they hold "Null" and "". Row 0's
            // real template does not count, so the call throws.
            var ex = Assert.Throws<Exception>(() => hamster.VaciarLasHuellasEn_objNSearch(sinHuellas, 2));
            Assert.Equal("No hay huellas para la busqueda", ex.Message);

            string[,] conHuella = { { "", "" }, { "2", "Null" }, { "3", plantilla } };
            hamster.VaciarLasHuellasEn_objNSearch(conHuella, 2);
        }
    }
}

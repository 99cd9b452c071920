/*
 * Tests LibreriaTC with no cloud server. It checks that every API_ route in Constantes points to
 * this machine by default, that configuration settings change the hosts, and that some calls are
 * refused or mapped to an error code before or without a reply. The settings test runs in a new
 * AppDomain that has its own configuration file, so Constantes loads there with those settings.
 */
using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading.Tasks;
using LibreriaTC.Comunicaciones;
using LibreriaTC.LibTC;
using LibreriaTC.Models.TCAccMovil;
using LibreriaTC.Models.TCCloud;
using LibreriaTC.Tools;
using Xunit;

namespace LibreriaTC.Tests
{
    public class RutasTests
    {
        static string[] Rutas()
        {
            // Reflection collects every public static field whose name starts with API_, so a new
            // route field is included in the check automatically.
            return typeof(Constantes).GetFields(BindingFlags.Public | BindingFlags.Static)
                .Where(f => f.Name.StartsWith("API_")).Select(f => (string)f.GetValue(null)).ToArray();
        }

        [Fact]
        public void Without_setting_every_route_goes_to_this_machine()
        {
            string[] rutas = Rutas();
            // There are 18 such routes; adding or removing one changes this count.
            Assert.Equal(18, rutas.Length);
            Assert.All(rutas, r => Assert.StartsWith("http://127.0.0.1:8", r, StringComparison.OrdinalIgnoreCase));
            Assert.Equal("http://127.0.0.1:82/TC/api/Clientes/NS?NS_TalviVan=", Constantes.API_CLIENTES_NS);
            Assert.Equal("http://127.0.0.1:84/api/Recursos/v100/Empleados", Constantes.API_EMPLEADOS);
        }

        static void LeerServidores()
        {
            AppDomain d = AppDomain.CurrentDomain;
            // Runs inside the other domain. DoCallBack takes a void delegate, so the values come
            // back through SetData and GetData.
            d.SetData("servidor", Constantes.SERVIDOR);
            d.SetData("terminales", Constantes.SERVIDOR_TERMINALES);
            d.SetData("usuarios", Constantes.API_USUARIOS);
        }

        [Fact]
        public void The_program_settings_choose_each_host()
        {
            string dir = Path.GetDirectoryName(typeof(Constantes).Assembly.Location);
            string config = Path.Combine(dir, "rutas-prueba.config");
            // One host is padded with spaces and the other is empty. The expectations show the
            // padded host is trimmed and the empty terminal host falls back to 127.0.0.1.
            File.WriteAllText(config, "<?xml version=\"1.0\"?><configuration><appSettings>" +
                "<add key=\"LibreriaTC.Servidor\" value=\" 127.0.0.2 \"/>" +
                "<add key=\"LibreriaTC.ServidorTerminales\" value=\"\"/>" +
                "</appSettings></configuration>");
            AppDomain d = AppDomain.CreateDomain("rutas", null, new AppDomainSetup { ApplicationBase = dir, ConfigurationFile = config });
            try
            {
                d.DoCallBack(LeerServidores);
                Assert.Equal("127.0.0.2", d.GetData("servidor"));
                Assert.Equal("127.0.0.1", d.GetData("terminales"));
                // Routes built on the server setting carry the trimmed host, with the "Http"
                // casing the expectation spells out.
                Assert.Equal("Http://127.0.0.2:84/api/Seguridad/v100/Usuarios", d.GetData("usuarios"));
            }
            finally
            {
                // The domain is unloaded and the file deleted even when an assertion fails.
                AppDomain.Unload(d);
                File.Delete(config);
            }
        }
    }

    public class SinServidorTests
    {
        [Fact]
        public async Task PutTerminal_refuses_an_id_other_than_the_terminals()
        {
            // Id 5 does not match the terminal's Id 6, so the call is expected to return 400 with
            // Registros 1.
            TCRespuesta r = await new Terminales().PutTerminal(5, new TCTerminales { Id = 6 });
            Assert.Equal(400, r.Respuesta);
            Assert.Equal(1, r.Registros);
        }

        [Fact]
        public async Task Employee_route_without_token_is_refused_before_any_request()
        {
            // Nothing listens on port 1, and the route has no Token, so the call is expected to
            // return a 400 that mentions the token rather than fail to connect.
            var ruta = new TCC_Ruta { Url = "http://127.0.0.1:1/api/Recursos/v100/Empleados" };
            TCRespuesta r = await new TCC_Conexion().PostEmpleado(ruta, new TCEmpleados { IdCliente = 1 });
            Assert.Equal(400, r.Respuesta);
            Assert.Contains("token", r.Tipo);
        }

        [Fact]
        public async Task User_calls_with_no_reply_report_a_server_error()
        {
            var ruta = new TCC_Ruta { Url = "http://127.0.0.1:1/api/Seguridad/v100/Usuarios/registrousuario", Token = "t" };
            var conexion = new TCC_Conexion();
            // Port 1 gives no reply, so Enviar stores the exception's HResult and CodigoUsuario
            // maps it to USUARIO_ERROR_SERVIDOR. Login does not get a 200, so it returns an
            // AuthUsuario without a JwtToken.
            Assert.Equal(Constantes.USUARIO_ERROR_SERVIDOR, await conexion.RegistrarUsuario(ruta, new AppLogin { Email = "a@b.c", Password = "p" }));
            Assert.Null((await conexion.Login(ruta)).JwtToken);
        }
    }
}

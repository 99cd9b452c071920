using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Xml.Linq;

namespace TempoMantenimiento
{
    /// <summary>
    /// The programs' settings files as they are read at start: plain INI files ("[seccion]"
    /// headers, "clave=valor" lines, ";" or "#" comments; names compared without regard to case)
    /// and ini.xml, whose &lt;variable nombre="..." valor="..."/&gt; entries take precedence over the
    /// keys of conexion.ini.
    /// </summary>
    internal static class ArchivoIni
    {
        /// <summary>The keys of one section; a missing file or section gives an empty dictionary.</summary>
        internal static Dictionary<string, string> LeerSeccion(string pRuta, string pSeccion)
        {
            var vValores = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            if (!File.Exists(pRuta)) return vValores;

            bool vEnSeccion = false;
            foreach (string vLinea in File.ReadAllLines(pRuta))
            {
                string vTexto = vLinea.Trim();
                if (vTexto.StartsWith("["))
                    vEnSeccion = string.Equals(vTexto.Trim('[', ']').Trim(), pSeccion, StringComparison.OrdinalIgnoreCase);
                else if (vEnSeccion && EsClave(vTexto))
                    vValores[Clave(vTexto)] = vTexto.Substring(vTexto.IndexOf('=') + 1).Trim();
            }
            return vValores;
        }

        /// <summary>
        /// Replaces the value of each key in the section, adds the keys it lacks at the end of the
        /// section and the section when the file has none. Other lines stay as they are.
        /// </summary>
        internal static void EscribirSeccion(string pRuta, string pSeccion, IDictionary<string, string> pValores)
        {
            var vLineas = new List<string>();
            if (File.Exists(pRuta)) vLineas.AddRange(File.ReadAllLines(pRuta));

            int vInicio = vLineas.FindIndex(l => l.Trim().StartsWith("[") &&
                string.Equals(l.Trim().Trim('[', ']').Trim(), pSeccion, StringComparison.OrdinalIgnoreCase));
            if (vInicio < 0)
            {
                vLineas.Add("[" + pSeccion + "]");
                vInicio = vLineas.Count - 1;
            }
            int vFin = vLineas.FindIndex(vInicio + 1, l => l.Trim().StartsWith("["));
            if (vFin < 0) vFin = vLineas.Count;
            // New keys go after the last non-blank line of the section.
            int vInsertar = vFin;
            while (vInsertar > vInicio + 1 && vLineas[vInsertar - 1].Trim().Length == 0) vInsertar--;

            foreach (KeyValuePair<string, string> vPar in pValores)
            {
                string vLinea = vPar.Key + "=" + (vPar.Value ?? string.Empty);
                int vIndice = -1;
                for (int i = vInicio + 1; i < vFin; i++)
                {
                    string vTexto = vLineas[i].Trim();
                    if (EsClave(vTexto) && string.Equals(Clave(vTexto), vPar.Key, StringComparison.OrdinalIgnoreCase))
                    {
                        vIndice = i;
                        break;
                    }
                }
                if (vIndice >= 0)
                {
                    vLineas[vIndice] = vLinea;
                }
                else
                {
                    vLineas.Insert(vInsertar, vLinea);
                    vInsertar++;
                    vFin++;
                }
            }

            File.WriteAllLines(pRuta, vLineas, new UTF8Encoding(false));
        }

        /// <summary>The value ini.xml holds for a key, or null when it holds none.</summary>
        internal static string LeerXml(string pRuta, string pNombre)
        {
            XElement vVariable = BuscarEnXml(CargarXml(pRuta), pNombre);
            return vVariable == null ? null : (string)vVariable.Attribute("valor") ?? string.Empty;
        }

        /// <summary>
        /// Sets the keys ini.xml already holds to the new values, so that they do not hide the
        /// values just written to conexion.ini. Keys it lacks are not added.
        /// </summary>
        internal static void ActualizarXml(string pRuta, IDictionary<string, string> pValores)
        {
            if (!File.Exists(pRuta)) return;
            XDocument vXml = CargarXml(pRuta);
            bool vCambio = false;
            foreach (KeyValuePair<string, string> vPar in pValores)
            {
                XElement vVariable = BuscarEnXml(vXml, vPar.Key);
                if (vVariable == null) continue;
                vVariable.SetAttributeValue("valor", vPar.Value ?? string.Empty);
                vCambio = true;
            }
            if (vCambio) vXml.Save(pRuta);
        }

        private static bool EsClave(string pTexto)
        {
            return pTexto.Contains("=") && !pTexto.StartsWith(";") && !pTexto.StartsWith("#");
        }

        private static string Clave(string pTexto)
        {
            return pTexto.Substring(0, pTexto.IndexOf('=')).Trim();
        }

        private static XDocument CargarXml(string pRuta)
        {
            return File.Exists(pRuta) ? XDocument.Load(pRuta) : new XDocument(new XElement("conexion"));
        }

        private static XElement BuscarEnXml(XDocument pXml, string pNombre)
        {
            return pXml.Root.Elements("variable").FirstOrDefault(v =>
                string.Equals((string)v.Attribute("nombre"), pNombre, StringComparison.OrdinalIgnoreCase));
        }
    }
}

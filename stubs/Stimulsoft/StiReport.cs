// Stand-in for StiReport of the Stimulsoft report engine, which the report viewer and editor
// use to load, save and render report files. Plain: a report file is XML; rendering lists the
// text of every element or attribute named "Text", with {Variable} replaced by the value set
// through the indexer. No data sources, layout, printing or export.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Xml.Linq;

namespace Stimulsoft.Report
{
    public class StiReport
    {
        XDocument plantilla;
        readonly Dictionary<string, object> variables = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);

        public string ReportName { get; set; }

        public bool IsRendered { get; private set; }

        /// <summary>The rendered report, one line per text.</summary>
        public string RenderedText { get; private set; }

        public object this[string name]
        {
            get { object valor; return variables.TryGetValue(name, out valor) ? valor : null; }
            set { variables[name] = value; }
        }

        public StiReport Load(string path)
        {
            LoadFromString(File.ReadAllText(path));
            if (string.IsNullOrEmpty(ReportName))
                ReportName = Path.GetFileNameWithoutExtension(path);
            return this;
        }

        public StiReport LoadFromString(string reportText)
        {
            plantilla = XDocument.Parse(reportText);
            XElement raiz = plantilla.Root;
            XElement nombre = raiz.Element("ReportName");
            ReportName = nombre != null ? nombre.Value : (string)raiz.Attribute("ReportName");
            IsRendered = false;
            RenderedText = null;
            return this;
        }

        public string SaveToString()
        {
            return Cargada().ToString();
        }

        public void Save(string path)
        {
            Cargada().Save(path);
        }

        public StiReport Render()
        {
            var lineas = new List<string>();
            foreach (XElement e in Cargada().Root.DescendantsAndSelf())
            {
                if (e.Name.LocalName == "Text" && !e.HasElements)
                    lineas.Add(Sustituir(e.Value));
                foreach (XAttribute a in e.Attributes().Where(a => a.Name.LocalName == "Text"))
                    lineas.Add(Sustituir(a.Value));
            }
            RenderedText = string.Join(Environment.NewLine, lineas);
            IsRendered = true;
            return this;
        }

        XDocument Cargada()
        {
            if (plantilla == null)
                throw new InvalidOperationException("No report loaded.");
            return plantilla;
        }

        string Sustituir(string texto)
        {
            return Regex.Replace(texto, @"\{(\w+)\}", m =>
            {
                object valor;
                return variables.TryGetValue(m.Groups[1].Value, out valor) ? Convert.ToString(valor) : m.Value;
            });
        }
    }
}

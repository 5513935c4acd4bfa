// Stands in for Microsoft.Reporting.WinForms (the ReportViewer WinForms control and its LocalReport),
// which is not available here. It is a plain renderer: RefreshReport reads the report definition
// (.rdlc, embedded in the calling assembly) for its title text and its data sets with their fields,
// and shows each data source handed in through LocalReport.DataSources as a grid of those fields.
// Only the members the suite calls are here.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml.Linq;

namespace Microsoft.Reporting.WinForms
{
    /// <summary>A named data source of the report: a DataTable, DataView or any list.</summary>
    public class ReportDataSource
    {
        public ReportDataSource() { }
        public ReportDataSource(string name) { Name = name; }
        public ReportDataSource(string name, object dataSourceValue) { Name = name; Value = dataSourceValue; }
        public string Name { get; set; }
        public object Value { get; set; }
    }

    public class ReportDataSourceCollection : Collection<ReportDataSource>
    {
        public ReportDataSource this[string name]
        {
            get { return this.FirstOrDefault(d => string.Equals(d.Name, name, StringComparison.OrdinalIgnoreCase)); }
        }
    }

    /// <summary>A report parameter: its name and values (the first value is the one shown).</summary>
    public class ReportParameter
    {
        public ReportParameter() { Values = new List<string>(); }
        public ReportParameter(string name) : this() { Name = name; }
        public ReportParameter(string name, string value) : this(name) { Values.Add(value); }
        public ReportParameter(string name, string[] values) : this(name) { Values.AddRange(values); }
        public string Name { get; set; }
        public List<string> Values { get; private set; }
        public bool Visible { get; set; } = true;
    }

    /// <summary>Page settings of the report (A4 portrait, 1 cm margins, unless the .rdlc says more).</summary>
    public class ReportPageSettings
    {
        internal ReportPageSettings(System.Drawing.Printing.PaperSize paper, System.Drawing.Printing.Margins margins, bool landscape)
        {
            PaperSize = paper; Margins = margins; IsLandscape = landscape;
        }
        public System.Drawing.Printing.PaperSize PaperSize { get; private set; }
        public System.Drawing.Printing.Margins Margins { get; private set; }
        public bool IsLandscape { get; private set; }
    }

    /// <summary>The report definition and data that the viewer renders.</summary>
    public class LocalReport
    {
        private string m_EmbeddedResource = "";
        private Assembly m_ResourceAssembly;
        internal readonly Dictionary<string, ReportParameter> Parameters = new Dictionary<string, ReportParameter>(StringComparer.OrdinalIgnoreCase);

        public LocalReport() { DataSources = new ReportDataSourceCollection(); }

        public ReportDataSourceCollection DataSources { get; private set; }

        /// <summary>Path of a report definition file (used when no embedded resource is named).</summary>
        public string ReportPath { get; set; }

        /// <summary>Name of the .rdlc embedded in the assembly that sets it (RootNamespace.File.rdlc).</summary>
        public string ReportEmbeddedResource
        {
            get { return m_EmbeddedResource; }
            [MethodImpl(MethodImplOptions.NoInlining)]
            set
            {
                m_EmbeddedResource = value ?? "";
                m_ResourceAssembly = Assembly.GetCallingAssembly();
            }
        }

        public void SetParameters(IEnumerable<ReportParameter> parameters)
        {
            foreach (var p in parameters) Parameters[p.Name] = p;
        }

        public void SetParameters(ReportParameter parameter) { SetParameters(new[] { parameter }); }

        public ReportPageSettings GetDefaultPageSettings()
        {
            var def = LoadDefinition();
            bool landscape = false;
            if (def != null)
            {
                var w = def.Descendants().FirstOrDefault(e => e.Name.LocalName == "PageWidth");
                var h = def.Descendants().FirstOrDefault(e => e.Name.LocalName == "PageHeight");
                if (w != null && h != null) landscape = ToHundredths(w.Value) > ToHundredths(h.Value);
            }
            // Paper size and margins are fixed at A4 (827 x 1169 hundredths of an inch) with 39 on
            // every side, whatever the .rdlc says, while the real LocalReport takes them from the
            // definition. Only the orientation comes from the file: a width greater than the
            // height, in cm, mm or in, means landscape. Any other unit gives 0 for both, so the
            // page is portrait.
            return new ReportPageSettings(new System.Drawing.Printing.PaperSize("A4", 827, 1169),
                                          new System.Drawing.Printing.Margins(39, 39, 39, 39), landscape);
        }

        private static int ToHundredths(string size)
        {
            size = (size ?? "").Trim();
            double v;
            if (size.EndsWith("cm") && double.TryParse(size.Substring(0, size.Length - 2), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out v)) return (int)(v / 2.54 * 100);
            if (size.EndsWith("mm") && double.TryParse(size.Substring(0, size.Length - 2), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out v)) return (int)(v / 25.4 * 100);
            if (size.EndsWith("in") && double.TryParse(size.Substring(0, size.Length - 2), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out v)) return (int)(v * 100);
            return 0;
        }

        internal void Reset()
        {
            m_EmbeddedResource = ""; m_ResourceAssembly = null; ReportPath = null;
            DataSources.Clear(); Parameters.Clear();
        }

        /// <summary>Reads the report definition, or Nothing when none is named.</summary>
        internal XDocument LoadDefinition()
        {
            if (!string.IsNullOrEmpty(m_EmbeddedResource))
            {
                var candidates = new List<Assembly>();
                if (m_ResourceAssembly != null) candidates.Add(m_ResourceAssembly);
                candidates.AddRange(AppDomain.CurrentDomain.GetAssemblies());
                foreach (var asm in candidates)
                {
                    Stream s;
                    try { s = asm.GetManifestResourceStream(m_EmbeddedResource); } catch (Exception) { continue; }
                    if (s != null) using (s) return XDocument.Load(s);
                }
                throw new InvalidOperationException("The report definition '" + m_EmbeddedResource + "' has not been specified or is not an embedded resource.");
            }
            if (!string.IsNullOrEmpty(ReportPath)) return XDocument.Load(ReportPath);
            return null;
        }

        /// <summary>The text of a report expression: a literal, or =Parameters!Name.Value.</summary>
        internal string Evaluate(string expression)
        {
            if (expression == null) return "";
            if (!expression.StartsWith("=")) return expression;
            // The real report engine evaluates full expressions, but this stub understands only a
            // bare parameter reference or a quoted literal. Any other expression gives an empty
            // string, and so does a parameter that is unset or has no values.
            var m = System.Text.RegularExpressions.Regex.Match(expression, @"^=\s*Parameters!(\w+)\.Value\s*$");
            if (m.Success)
            {
                ReportParameter p;
                return Parameters.TryGetValue(m.Groups[1].Value, out p) && p.Values.Count > 0 ? p.Values[0] : "";
            }
            var lit = System.Text.RegularExpressions.Regex.Match(expression, "^=\\s*\"(.*)\"\\s*$");
            return lit.Success ? lit.Groups[1].Value : "";
        }
    }

    /// <summary>Base of the errors the viewer reports (RpwMateriel catches it).</summary>
    public class ReportViewerException : Exception
    {
        public ReportViewerException(string message) : base(message) { }
        public ReportViewerException(string message, Exception inner) : base(message, inner) { }
    }

    /// <summary>A report parameter that has no value (RpwMateriel catches it).</summary>
    public class MissingParameterException : ReportViewerException
    {
        public MissingParameterException(string message) : base(message) { }
    }

    public class ReportErrorEventArgs : EventArgs
    {
        public ReportErrorEventArgs(Exception exception) { Exception = exception; }
        public Exception Exception { get; private set; }
        public bool Handled { get; set; }
    }

    public delegate void ReportErrorEventHandler(object sender, ReportErrorEventArgs e);

    /// <summary>
    /// The viewer control: a title line and, for each data set of the report that has a data source,
    /// a read-only grid of the data set's fields.
    /// </summary>
    public class ReportViewer : UserControl
    {
        private readonly Label m_Title = new Label();
        private readonly TableLayoutPanel m_Body = new TableLayoutPanel();

        public ReportViewer()
        {
            LocalReport = new LocalReport();
            m_Title.Dock = DockStyle.Top;
            m_Title.Height = 28;
            m_Title.Font = new Font(Font.FontFamily, 12f, FontStyle.Bold);
            m_Title.Name = "ReportTitle";
            m_Body.Dock = DockStyle.Fill;
            m_Body.ColumnCount = 1;
            m_Body.Name = "ReportBody";
            Controls.Add(m_Body);
            Controls.Add(m_Title);
        }

        public LocalReport LocalReport { get; private set; }

        public event ReportErrorEventHandler ReportError;

        /// <summary>Clears the report definition, its data sources and the rendered page.</summary>
        public void Reset()
        {
            LocalReport.Reset();
            m_Title.Text = "";
            m_Body.Controls.Clear();
        }

        /// <summary>Renders the report: title, then one grid per data set that has data.</summary>
        public void RefreshReport()
        {
            m_Body.SuspendLayout();
            m_Body.Controls.Clear();
            m_Body.RowStyles.Clear();
            try
            {
                var def = LocalReport.LoadDefinition();
                var dataSets = new List<KeyValuePair<string, List<KeyValuePair<string, string>>>>();
                string title = "";
                if (def != null)
                {
                    foreach (var ds in def.Descendants().Where(e => e.Name.LocalName == "DataSet"))
                    {
                        var fields = ds.Descendants().Where(e => e.Name.LocalName == "Field")
                            .Select(f => new KeyValuePair<string, string>((string)f.Attribute("Name"),
                                (string)f.Elements().FirstOrDefault(c => c.Name.LocalName == "DataField") ?? (string)f.Attribute("Name")))
                            .ToList();
                        dataSets.Add(new KeyValuePair<string, List<KeyValuePair<string, string>>>((string)ds.Attribute("Name"), fields));
                    }
                    // Only the first Textbox in the definition is drawn, as the title, by joining
                    // the evaluated text of its Value elements, where the real viewer lays out
                    // every report item.
                    var firstText = def.Descendants().FirstOrDefault(e => e.Name.LocalName == "Textbox");
                    if (firstText != null)
                        title = string.Concat(firstText.Descendants().Where(e => e.Name.LocalName == "Value").Select(v => LocalReport.Evaluate(v.Value)));
                }
                else
                {
                    // Without a definition this stub shows each data source as a grid with
                    // generated columns, where the real viewer reports that no report definition
                    // was specified.
                    foreach (var src in LocalReport.DataSources)
                        dataSets.Add(new KeyValuePair<string, List<KeyValuePair<string, string>>>(src.Name, null));
                }
                m_Title.Text = title;

                // A data set with no matching source is skipped without a message, where the real
                // viewer fails because no data source instance was supplied. A source that no data
                // set names is not shown.
                var shown = dataSets.Where(d => LocalReport.DataSources[d.Key] != null).ToList();
                foreach (var d in shown)
                {
                    var grid = new DataGridView
                    {
                        Name = "Grid_" + d.Key,
                        Dock = DockStyle.Fill,
                        ReadOnly = true,
                        AllowUserToAddRows = false,
                        AllowUserToDeleteRows = false,
                        RowHeadersVisible = false,
                        AutoGenerateColumns = d.Value == null || d.Value.Count == 0,
                        AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells,
                    };
                    if (!grid.AutoGenerateColumns)
                        foreach (var f in d.Value)
                            grid.Columns.Add(new DataGridViewTextBoxColumn { Name = f.Key, HeaderText = f.Key, DataPropertyName = f.Value });
                    grid.DataSource = LocalReport.DataSources[d.Key].Value;
                    m_Body.RowStyles.Add(new RowStyle(SizeType.Percent, 100f / shown.Count));
                    m_Body.Controls.Add(grid);
                }
            }
            catch (Exception ex)
            {
                var e = new ReportErrorEventArgs(ex);
                ReportError?.Invoke(this, e);
                if (!e.Handled)
                {
                    m_Body.Controls.Clear();
                    m_Body.Controls.Add(new Label { Dock = DockStyle.Fill, Text = ex.Message, Name = "ReportErrorText" });
                }
            }
            finally
            {
                m_Body.ResumeLayout();
            }
        }
    }
}

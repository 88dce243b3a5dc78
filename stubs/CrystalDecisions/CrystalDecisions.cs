// Stand-in for SAP Crystal Reports for .NET (CrystalDecisions.CrystalReports.Engine, .Shared,
// .ReportSource, .Windows.Forms), which can't be had here and whose .rpt layouts don't ship.
// A report holds what the code gives it: the data per table and subreport, the parameter values
// and the text put into named report objects. Sections and report objects answer for any name.
// The viewer shows that content plainly, PrintToPrinter prints it and ExportToDisk writes it as
// a PDF (iTextSharp.LGPLv2.Core).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Shared;

namespace CrystalDecisions.Shared
{
    /// <summary>
    /// Imitates the report engine with in-memory collections. Each ReportDocument owns a
    /// definition, parameters, a database and subreports, and their NamedItems collections make an
    /// entry the first time a name or index is asked for. SetDataSource and SetParameterValue fill
    /// those entries, and TextLines and WithSubreports walk them. The viewer, the PDF export and
    /// printing all build their output from that same walk, so nothing that was not set through
    /// these calls appears.
    /// </summary>
    public interface IParameterField
    {
        string Name { get; }
    }

    public enum ExportFormatType
    {
        NoFormat = 0,
        CrystalReport = 1,
        RichText = 2,
        WordForWindows = 3,
        Excel = 4,
        PortableDocFormat = 5,
    }

    public enum LineStyle
    {
        NoLine = 0,
        SingleLine = 1,
        DoubleLine = 2,
        DashLine = 3,
        DotLine = 4,
    }

    public class ExportOptions
    {
    }

    public class RequestContext
    {
    }

    public interface IConnectionInfo
    {
        bool IntegratedSecurity { get; set; }
    }

    public class ConnectionInfo : IConnectionInfo
    {
        public bool IntegratedSecurity { get; set; }
    }
}

namespace CrystalDecisions.ReportSource
{
    public interface ICachedReport
    {
        bool IsCacheable { get; set; }
        bool ShareDBLogonInfo { get; set; }
        TimeSpan CacheTimeOut { get; set; }
        ReportDocument CreateReport();
        string GetCustomizedCacheKey(RequestContext request);
    }

    public static class CachedReportConstants
    {
        public static readonly TimeSpan DEFAULT_TIMEOUT = TimeSpan.FromHours(6);
    }
}

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument : Component
    {
        readonly ReportDefinition definition = new ReportDefinition();
        readonly DataDefinition dataDefinition = new DataDefinition();
        readonly Database database = new Database();
        readonly Subreports subreports = new Subreports();
        readonly List<IConnectionInfo> connections = new List<IConnectionInfo> { new ConnectionInfo() };

        public ReportDocument()
        {
            PrintOptions = new PrintOptions();
        }

        public ReportDefinition ReportDefinition => definition;
        public DataDefinition DataDefinition => dataDefinition;
        public Database Database => database;
        public Subreports Subreports => subreports;
        public List<IConnectionInfo> DataSourceConnections => connections;
        public PrintOptions PrintOptions { get; }

        public virtual string Name => GetType().Name;

        public void SetDataSource(object source)
        {
            if (source is DataSet ds)
            {
                foreach (DataTable t in ds.Tables) database.Tables[t.TableName].SetDataSource(t);
            }
            else if (source is DataView dv)
            {
                SetDataSource(dv.ToTable());
            }
            else if (source is DataTable dt)
            {
                if (database.Tables.Count == 0) database.Tables[dt.TableName].SetDataSource(dt);
                else database.Tables[0].SetDataSource(dt);
            }
        }

        /// <summary>
        /// An unknown parameter name makes a new parameter in this stub, where the engine throws.
        /// Nothing checks that the name belongs to the report.
        /// </summary>
        public void SetParameterValue(string name, object val)
        {
            dataDefinition.ParameterFields[name].CurrentValue = val;
        }

        /// <summary>
        /// Does nothing in this stub. The engine's Close releases the loaded report, which this
        /// stub never holds.
        /// </summary>
        public void Close()
        {
        }

        // The report's content as lines: title, texts, parameters; the tables are added by callers.
        internal IEnumerable<string> TextLines()
        {
            yield return Name;
            foreach (var o in definition.ReportObjects.All().Where(o => !string.IsNullOrEmpty(o.Text) && !o.ObjectFormat.EnableSuppress))
                yield return o.Text;
            foreach (var p in dataDefinition.ParameterFields.All())
                yield return p.Name + " = " + Convert.ToString(p.CurrentValue);
        }

        // This report and its subreports, each with its tables, in order.
        internal IEnumerable<ReportDocument> WithSubreports()
        {
            yield return this;
            foreach (var s in subreports.All())
                foreach (var r in s.WithSubreports()) yield return r;
        }

        static IEnumerable<string> RowLines(DataTable t)
        {
            yield return string.Join(" | ", t.Columns.Cast<DataColumn>().Select(c => c.ColumnName));
            foreach (DataRow r in t.Rows)
                yield return string.Join(" | ", r.ItemArray.Select(v => Convert.ToString(v)));
        }

        IEnumerable<string> AllLines()
        {
            foreach (var r in WithSubreports())
            {
                foreach (var l in r.TextLines()) yield return l;
                foreach (var t in r.Database.Tables.All().Where(t => t.Data != null))
                {
                    yield return "[" + t.Name + "]";
                    foreach (var l in RowLines(t.Data)) yield return l;
                }
                yield return "";
            }
        }

        /// <summary>
        /// The format argument is ignored, so Excel, Word or rich-text requests all give the same
        /// PDF. The engine writes the format asked for.
        /// </summary>
        public void ExportToDisk(ExportFormatType formatType, string fileName)
        {
            using (var fs = new FileStream(fileName, FileMode.Create, FileAccess.Write))
            {
                var doc = new iTextSharp.text.Document(iTextSharp.text.PageSize.A4.Rotate(), 20, 20, 20, 20);
                iTextSharp.text.pdf.PdfWriter.GetInstance(doc, fs);
                doc.Open();
                var font = iTextSharp.text.FontFactory.GetFont(iTextSharp.text.FontFactory.HELVETICA, 8);
                foreach (var r in WithSubreports())
                {
                    foreach (var l in r.TextLines()) doc.Add(new iTextSharp.text.Paragraph(l, font));
                    foreach (var t in r.Database.Tables.All().Where(t => t.Data != null && t.Data.Columns.Count > 0))
                    {
                        doc.Add(new iTextSharp.text.Paragraph(t.Name, font));
                        var grid = new iTextSharp.text.pdf.PdfPTable(t.Data.Columns.Count) { WidthPercentage = 100, HeaderRows = 1 };
                        foreach (DataColumn c in t.Data.Columns) grid.AddCell(new iTextSharp.text.Phrase(c.ColumnName, font));
                        foreach (DataRow row in t.Data.Rows)
                            foreach (var v in row.ItemArray) grid.AddCell(new iTextSharp.text.Phrase(v is byte[] ? "" : Convert.ToString(v), font));
                        doc.Add(grid);
                    }
                }
                doc.Close();
            }
        }

        /// <summary>
        /// startPageN and endPageN are ignored and every page is printed. The engine prints only
        /// the given range and treats zero for both as all pages.
        /// </summary>
        public void PrintToPrinter(int nCopies, bool collated, int startPageN, int endPageN)
        {
            var ps = new PrinterSettings { Copies = (short)Math.Max(1, nCopies), Collate = collated };
            if (!string.IsNullOrEmpty(PrintOptions.PrinterName)) ps.PrinterName = PrintOptions.PrinterName;
            PrintToPrinter(ps, ps.DefaultPageSettings, false);
        }

        /// <summary>
        /// reformatReportPageSettings is ignored. Pages break where the lines stop fitting between
        /// the margins, not by the report's own page layout.
        /// </summary>
        public void PrintToPrinter(PrinterSettings printerSettings, PageSettings pageSettings, bool reformatReportPageSettings)
        {
            if (!string.IsNullOrEmpty(PrintOptions.PrinterName)) printerSettings.PrinterName = PrintOptions.PrinterName;
            var lines = AllLines().ToList();
            int next = 0;
            using (var pd = new PrintDocument { PrinterSettings = printerSettings, DefaultPageSettings = pageSettings })
            using (var font = new Font(FontFamily.GenericMonospace, 8))
            {
                pd.PrintPage += (s, e) =>
                {
                    float y = e.MarginBounds.Top;
                    while (next < lines.Count && y + font.GetHeight(e.Graphics) <= e.MarginBounds.Bottom)
                    {
                        e.Graphics.DrawString(lines[next++], font, Brushes.Black, e.MarginBounds.Left, y);
                        y += font.GetHeight(e.Graphics);
                    }
                    e.HasMorePages = next < lines.Count;
                };
                pd.Print();
            }
        }
    }

    public class ReportClass : ReportDocument
    {
        public ReportClass()
        {
        }

        // The tables of a report whose callers walk Database.Tables, in the layout's order.
        protected ReportClass(string[] tableNames)
        {
            foreach (var n in tableNames) _ = Database.Tables[n];
        }

        public virtual string ResourceName { get; set; }
        public virtual bool NewGenerator { get; set; }
        public virtual string FullResourceName { get; set; }
    }

    public class PrintOptions
    {
        public string PrinterName { get; set; }
    }

    // A collection that answers for any name by making the item, keeping the order of first use.
    public abstract class NamedItems<T> : IEnumerable where T : class
    {
        readonly List<T> items = new List<T>();

        protected abstract T Make(string name);
        protected virtual string Prefix => typeof(T).Name;
        protected abstract string NameOf(T item);

        public T this[string name]
        {
            get
            {
                var found = items.FirstOrDefault(i => string.Equals(NameOf(i), name, StringComparison.OrdinalIgnoreCase));
                if (found == null) { found = Make(name); items.Add(found); }
                return found;
            }
        }

        public T this[int index]
        {
            get
            {
                while (items.Count <= index) items.Add(Make(Prefix + items.Count));
                return items[index];
            }
        }

        public int Count => items.Count;

        internal IEnumerable<T> All() => items;

        public IEnumerator GetEnumerator() => items.GetEnumerator();
    }

    public class ReportDefinition
    {
        public Sections Sections { get; } = new Sections();
        public ReportObjects ReportObjects { get; } = new ReportObjects();
    }

    public class Sections : NamedItems<Section>
    {
        protected override Section Make(string name) => new Section(name);
        protected override string NameOf(Section item) => item.Name;
    }

    public class Section
    {
        internal Section(string name) { Name = name; }
        public string Name { get; }
        /// <summary>
        /// Height is only stored in this stub. Nothing here lays out or hides a section by it, as
        /// the engine does.
        /// </summary>
        public int Height { get; set; }
    }

    public class ReportObjects : NamedItems<ReportObject>
    {
        protected override ReportObject Make(string name) => new ReportObject(name);
        protected override string NameOf(ReportObject item) => item.Name;
    }

    public class ObjectFormat
    {
        public bool EnableSuppress { get; set; }
    }

    // Any named object of the layout; it converts to the kind the caller takes it as.
    public class ReportObject
    {
        internal ReportObject(string name) { Name = name; }
        public string Name { get; }
        public string Text { get; set; }
        public int Left { get; set; }
        public Color Color { get; set; }
        public Font Font { get; private set; }
        public LineStyle LineStyle { get; set; } = LineStyle.SingleLine;
        public ObjectFormat ObjectFormat { get; } = new ObjectFormat();
        public void ApplyFont(Font font) { Font = font; }

        /// <summary>
        /// These casts never fail, whatever kind the object is. The engine throws
        /// InvalidCastException when an object is cast to the wrong kind.
        /// </summary>
        public static explicit operator TextObject(ReportObject o) => o == null ? null : new TextObject(o);
        public static explicit operator FieldObject(ReportObject o) => o == null ? null : new FieldObject(o);
        public static explicit operator BoxObject(ReportObject o) => o == null ? null : new BoxObject(o);
        public static explicit operator LineObject(ReportObject o) => o == null ? null : new LineObject(o);
        public static explicit operator PictureObject(ReportObject o) => o == null ? null : new PictureObject(o);
    }

    public abstract class ReportObjectView
    {
        protected readonly ReportObject obj;
        internal ReportObjectView(ReportObject o) { obj = o; }
        public string Name => obj.Name;
        public int Left { get => obj.Left; set => obj.Left = value; }
        public ObjectFormat ObjectFormat => obj.ObjectFormat;
    }

    public class TextObject : ReportObjectView
    {
        internal TextObject(ReportObject o) : base(o) { }
        public string Text { get => obj.Text; set => obj.Text = value; }
        public Color Color { get => obj.Color; set => obj.Color = value; }
        public void ApplyFont(Font font) => obj.ApplyFont(font);
    }

    public class FieldObject : ReportObjectView
    {
        internal FieldObject(ReportObject o) : base(o) { }
        public Color Color { get => obj.Color; set => obj.Color = value; }
        public void ApplyFont(Font font) => obj.ApplyFont(font);
    }

    public class BoxObject : ReportObjectView
    {
        internal BoxObject(ReportObject o) : base(o) { }
        public LineStyle LineStyle { get => obj.LineStyle; set => obj.LineStyle = value; }
    }

    public class LineObject : ReportObjectView
    {
        internal LineObject(ReportObject o) : base(o) { }
        public LineStyle LineStyle { get => obj.LineStyle; set => obj.LineStyle = value; }
    }

    public class PictureObject : ReportObjectView
    {
        internal PictureObject(ReportObject o) : base(o) { }
    }

    public class DataDefinition
    {
        public ParameterFieldDefinitions ParameterFields { get; } = new ParameterFieldDefinitions();
    }

    public class ParameterFieldDefinitions : NamedItems<ParameterFieldDefinition>
    {
        protected override ParameterFieldDefinition Make(string name) => new ParameterFieldDefinition(name);
        protected override string NameOf(ParameterFieldDefinition item) => item.Name;
    }

    public class ParameterFieldDefinition : IParameterField
    {
        internal ParameterFieldDefinition(string name) { Name = name; }
        public string Name { get; }
        public object CurrentValue { get; set; }
    }

    public class Database
    {
        public Tables Tables { get; } = new Tables();
    }

    public class Tables : NamedItems<Table>
    {
        protected override Table Make(string name) => new Table(name);
        protected override string NameOf(Table item) => item.Name;
    }

    public class Table
    {
        internal Table(string name) { Name = name; }
        public string Name { get; }
        public DataTable Data { get; private set; }

        public void SetDataSource(object source)
        {
            // A copy, as the engine reads the rows when they are given: callers refill their table.
            if (source is DataTable dt) Data = dt.Copy();
            else if (source is DataView dv) Data = dv.ToTable();
            else if (source is DataSet ds && ds.Tables.Count > 0) Data = ds.Tables[0].Copy();
        }
    }

    public class Subreports : NamedItems<ReportDocument>
    {
        protected override ReportDocument Make(string name) => new SubreportDocument(name);
        protected override string Prefix => "Subreport";
        protected override string NameOf(ReportDocument item) => item.Name;
    }

    public class SubreportDocument : ReportDocument
    {
        readonly string name;
        internal SubreportDocument(string name) { this.name = name; }
        public override string Name => name;
    }
}

namespace CrystalDecisions.Windows.Forms
{
    public enum ToolPanelViewType
    {
        None = 0,
        GroupTree = 1,
        ParameterPanel = 2,
    }

    // Shows the report's texts and parameters, then each table of it and its subreports in a grid.
    public class CrystalReportViewer : UserControl
    {
        object source;
        readonly FlowLayoutPanel page = new FlowLayoutPanel { Dock = DockStyle.Fill, FlowDirection = FlowDirection.TopDown, WrapContents = false, AutoScroll = true };

        public CrystalReportViewer()
        {
            Controls.Add(page);
        }

        /// <summary>
        /// These viewer settings are only stored in this stub. It has no toolbar, status bar, group
        /// tree or parameter panel for them to show or hide.
        /// </summary>
        public int ActiveViewIndex { get; set; }
        public bool DisplayStatusBar { get; set; }
        public bool EnableDrillDown { get; set; }
        public bool ShowCloseButton { get; set; }
        public bool ShowCopyButton { get; set; }
        public bool ShowExportButton { get; set; }
        public bool ShowGroupTreeButton { get; set; }
        public bool ShowLogo { get; set; }
        public bool ShowParameterPanelButton { get; set; }
        public ToolPanelViewType ToolPanelView { get; set; }

        public object ReportSource
        {
            get => source;
            set
            {
                source = value;
                page.Controls.Clear();
                var report = value is ReportSource.ICachedReport cached ? cached.CreateReport() : value as ReportDocument;
                if (report == null) return;
                foreach (var r in report.WithSubreports())
                {
                    page.Controls.Add(new Label { AutoSize = true, Text = string.Join(Environment.NewLine, r.TextLines()) });
                    foreach (var t in r.Database.Tables.All().Where(t => t.Data != null))
                    {
                        page.Controls.Add(new Label { AutoSize = true, Text = t.Name });
                        var grid = new DataGridView
                        {
                            ReadOnly = true,
                            AllowUserToAddRows = false,
                            AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells,
                            Width = Math.Max(200, ClientSize.Width - 30),
                            Height = Math.Min(600, 40 + 22 * t.Data.Rows.Count),
                            DataSource = t.Data,
                        };
                        grid.DataError += (s, e) => e.ThrowException = false;
                        page.Controls.Add(grid);
                    }
                }
            }
        }
    }
}

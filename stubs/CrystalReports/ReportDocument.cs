// Stand-in for Crystal Reports' engine (CrystalDecisions.CrystalReports.Engine / .Shared / .ReportSource, a report
// renderer not to be had here): a report keeps what the code hands it (text objects with their texts and
// suppression, sections, subreports, the data source, print options) and gives that content as plain text, which
// the viewer shows, PrintToPrinter prints and ExportToDisk writes (a PDF through PDFsharp, else a text file).
// The .rpt layout itself is not read: objects and sections come into being under the names the code asks for.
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
using CrystalDecisions.Shared;

namespace CrystalDecisions.Shared
{
    public enum OpenReportMethod { OpenReportByDefault, OpenReportByTempCopy }
    public enum ExportFormatType { NoFormat, CrystalReport, RichText, WordForWindows, Excel, PortableDocFormat, HTML32, HTML40, ExcelRecord, Text, CharacterSeparatedValues, TabSeperatedText, EditableRTF, Xml, ExcelWorkbook }
    public enum ExportDestinationType { NoDestination, DiskFile, ExchangeFolder, MicrosoftMail }
    public enum PaperSize { DefaultPaperSize, PaperLetter, PaperLegal, PaperA3, PaperA4, PaperA5, PaperFanfoldUS }
    public enum PaperOrientation { DefaultPaperOrientation, Portrait, Landscape }
    public enum PrinterDuplex { Default, Simplex, Horizontal, Vertical }

    /// <summary>Page margins in twips.</summary>
    public struct PageMargins
    {
        public int leftMargin, topMargin, rightMargin, bottomMargin;
        public PageMargins(int leftMargin, int topMargin, int rightMargin, int bottomMargin)
        { this.leftMargin = leftMargin; this.topMargin = topMargin; this.rightMargin = rightMargin; this.bottomMargin = bottomMargin; }
    }

    public class DiskFileDestinationOptions { public string DiskFileName { get; set; } }
    public class PdfRtfWordFormatOptions { public int FirstPageNumber { get; set; } public int LastPageNumber { get; set; } public bool UsePageRange { get; set; } }
    public class ExportOptions
    {
        public ExportFormatType ExportFormatType { get; set; }
        public ExportDestinationType ExportDestinationType { get; set; }
        public object ExportDestinationOptions { get; set; }
        public object DestinationOptions { get => ExportDestinationOptions; set => ExportDestinationOptions = value; }
        public object ExportFormatOptions { get; set; }
        public object FormatOptions { get => ExportFormatOptions; set => ExportFormatOptions = value; }
        public static DiskFileDestinationOptions CreateDiskFileDestinationOptions() => new DiskFileDestinationOptions();
        public static PdfRtfWordFormatOptions CreatePdfRtfWordFormatOptions() => new PdfRtfWordFormatOptions();
    }
    public class RequestContext { }
}

namespace CrystalDecisions.ReportSource
{
    using CrystalDecisions.CrystalReports.Engine;
    public interface ICachedReport
    {
        bool IsCacheable { get; set; }
        bool ShareDBLogonInfo { get; set; }
        TimeSpan CacheTimeOut { get; set; }
        ReportDocument CreateReport();
        string GetCustomizedCacheKey(RequestContext request);
    }
    public static class CachedReportConstants { public static readonly TimeSpan DEFAULT_TIMEOUT = TimeSpan.FromHours(48); }
}

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ObjectFormat { public bool EnableSuppress { get; set; } }
    public class SectionFormat { public bool EnableSuppress { get; set; } public bool EnableNewPageBefore { get; set; } }

    public class ReportObject
    {
        internal ReportObject(string name, Section section) { Name = name; Section = section; }
        public string Name { get; }
        internal Section Section;
        public ObjectFormat ObjectFormat { get; } = new ObjectFormat();
    }
    public class TextObject : ReportObject
    {
        internal TextObject(string name, Section section) : base(name, section) { }
        public string Text { get; set; } = "";
    }

    /// <summary>The report objects of a report or of one section, by name (made on first use) or by index.</summary>
    public class ReportObjects : IEnumerable
    {
        readonly ReportDocument report; readonly Section section;
        internal ReportObjects(ReportDocument r, Section s) { report = r; section = s; }
        IEnumerable<ReportObject> Items => report.Objects.Where(o => section == null || o.Section == section);
        public ReportObject this[string name]
        {
            get
            {
                var o = report.Objects.FirstOrDefault(x => string.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase));
                if (o == null) report.Objects.Add(o = new TextObject(name, section ?? report.ReportDefinition.Sections[0]));
                return o;
            }
        }
        public ReportObject this[int index] => Items.ElementAt(index);
        public int Count => Items.Count();
        public IEnumerator GetEnumerator() => Items.GetEnumerator();
    }

    public class Section
    {
        readonly ReportDocument report;
        internal Section(ReportDocument r, string name) { report = r; Name = name; }
        public string Name { get; }
        public SectionFormat SectionFormat { get; } = new SectionFormat();
        public ReportObjects ReportObjects => new ReportObjects(report, this);
    }

    public class Sections : IEnumerable
    {
        readonly ReportDocument report;
        internal Sections(ReportDocument r) { report = r; }
        public Section this[string name]
        {
            get
            {
                var s = report.SectionList.FirstOrDefault(x => string.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase));
                if (s == null) report.SectionList.Add(s = new Section(report, name));
                return s;
            }
        }
        public Section this[int index] { get { while (report.SectionList.Count <= index) report.SectionList.Add(new Section(report, "Section" + (report.SectionList.Count + 1))); return report.SectionList[index]; } }
        public int Count => report.SectionList.Count;
        public IEnumerator GetEnumerator() => report.SectionList.GetEnumerator();
    }

    public class ReportDefinition
    {
        readonly ReportDocument report;
        internal ReportDefinition(ReportDocument r) { report = r; }
        public Sections Sections => new Sections(report);
        public ReportObjects ReportObjects => new ReportObjects(report, null);
    }

    public class PrintOptions
    {
        public CrystalDecisions.Shared.PaperSize PaperSize { get; set; }
        public PaperOrientation PaperOrientation { get; set; }
        public PrinterDuplex PrinterDuplex { get; set; }
        public string PrinterName { get; set; } = "";
        public PageMargins PageMargins { get; private set; }
        public void ApplyPageMargins(PageMargins margins) => PageMargins = margins;
    }

    public class Subreports : IEnumerable
    {
        readonly ReportDocument report;
        internal Subreports(ReportDocument r) { report = r; }
        public ReportDocument this[string name]
        {
            get
            {
                if (!report.SubreportList.TryGetValue(name, out var s)) report.SubreportList[name] = s = new ReportDocument { Name = name };
                return s;
            }
        }
        public ReportDocument this[int index] => report.SubreportList.Values.ElementAt(index);
        public int Count => report.SubreportList.Count;
        public IEnumerator GetEnumerator() => report.SubreportList.Values.GetEnumerator();
    }

    public class ReportDocument : Component
    {
        internal readonly List<ReportObject> Objects = new List<ReportObject>();
        internal readonly List<Section> SectionList = new List<Section>();
        internal readonly Dictionary<string, ReportDocument> SubreportList = new Dictionary<string, ReportDocument>(StringComparer.OrdinalIgnoreCase);
        readonly Dictionary<string, object> parameters = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        object dataSource;

        public string Name { get; set; } = "";
        public string FileName { get; set; } = "";
        public bool IsLoaded { get; private set; }
        public ReportDefinition ReportDefinition => new ReportDefinition(this);
        public Subreports Subreports => new Subreports(this);
        public ReportDocument OpenSubreport(string subreportName) => Subreports[subreportName];
        public PrintOptions PrintOptions { get; } = new PrintOptions();
        public ExportOptions ExportOptions { get; } = new ExportOptions();

        /// <summary>Takes the .rpt path (its file must exist); the layout is not read, see the top of this file.</summary>
        public void Load(string filename) => Load(filename, OpenReportMethod.OpenReportByDefault);
        /// <summary>
        /// The open method is not used in this stub, while Crystal Reports opens a temporary copy
        /// of the .rpt file when it is given OpenReportByTempCopy.
        /// </summary>
        public void Load(string filename, OpenReportMethod openMethod)
        {
            // A missing file gives FileNotFoundException in this stub, where Crystal Reports
            // reports a failed load with its own LoadSaveReportException.
            if (!File.Exists(filename)) throw new FileNotFoundException("Load report failed.", filename);
            FileName = filename; IsLoaded = true;
            if (Name == "") Name = Path.GetFileNameWithoutExtension(filename);
        }
        public void SetDataSource(object dataSource) => this.dataSource = dataSource;
        public void SetParameterValue(string name, object value) => parameters[name] = value;
        /// <summary>
        /// Refresh does nothing in this stub, while Crystal Reports discards the saved data and
        /// reads the report's data again.
        /// </summary>
        public void Refresh() { }
        /// <summary>
        /// Close does nothing in this stub, while Crystal Reports closes the report and frees the
        /// resources it holds.
        /// </summary>
        public void Close() { }

        /// <summary>The report as plain text: its visible text objects, parameters, data rows, then its subreports.</summary>
        public string ToText()
        {
            var sb = new StringBuilder();
            if (Name != "") sb.AppendLine("[" + Name + "]");
            foreach (var o in Objects.OfType<TextObject>().Where(o => !o.ObjectFormat.EnableSuppress && !o.Section.SectionFormat.EnableSuppress && o.Text != ""))
                sb.AppendLine(o.Text);
            foreach (var p in parameters) sb.AppendLine(p.Key + ": " + p.Value);
            foreach (DataTable t in Tables(dataSource))
            {
                sb.AppendLine();
                sb.AppendLine(string.Join("\t", t.Columns.Cast<DataColumn>().Select(c => c.ColumnName)));
                foreach (DataRow r in t.Rows) sb.AppendLine(string.Join("\t", r.ItemArray.Select(v => Convert.ToString(v))));
            }
            foreach (var s in SubreportList.Values) { sb.AppendLine(); sb.Append(s.ToText()); }
            return sb.ToString();
        }
        /// <summary>
        /// A source that is none of the four types below, such as a collection of objects, which
        /// Crystal Reports also accepts as data, adds no rows to the text here.
        /// </summary>
        static IEnumerable<DataTable> Tables(object source)
        {
            if (source is DataTable dt) return new[] { dt };
            if (source is DataSet ds) return ds.Tables.Cast<DataTable>();
            if (source is DataView dv) return new[] { dv.ToTable() };
            if (source is IDataReader rd) { var t = new DataTable(); t.Load(rd); return new[] { t }; }
            return new DataTable[0];
        }

        public void ExportToDisk(ExportFormatType formatType, string fileName)
        {
            if (formatType == ExportFormatType.PortableDocFormat) TextPdf.Write(ToText(), fileName);
            else File.WriteAllText(fileName, ToText(), Encoding.UTF8);
        }
        public void Export() => Export(ExportOptions);
        /// <summary>
        /// The format options, such as a PDF page range set through PdfRtfWordFormatOptions, are
        /// not used in this stub, while Crystal Reports keeps to them on export.
        /// </summary>
        public void Export(ExportOptions options) =>
            ExportToDisk(options.ExportFormatType, (options.ExportDestinationOptions as DiskFileDestinationOptions)?.DiskFileName
                ?? throw new InvalidOperationException("No disk file is named for the export."));

        /// <summary>Prints the report's text on the printer the print options name (or the default one).</summary>
        public void PrintToPrinter(int nCopies, bool collated, int startPageN, int endPageN)
        {
            if (PrinterSettings.InstalledPrinters.Count == 0) throw new InvalidOperationException("No printer is installed.");
            // startPageN and endPageN are not used in this stub, so the whole text is printed,
            // while Crystal Reports prints only that page range.
            var lines = ToText().Split('\n'); int next = 0;
            using (var pd = new PrintDocument())
            using (var font = new Font("Courier New", 9))
            {
                // Only the printer name is taken from PrintOptions; the paper size, orientation,
                // duplex and margins it keeps are not applied, though Crystal Reports prints with
                // them.
                if (PrintOptions.PrinterName != "") pd.PrinterSettings.PrinterName = PrintOptions.PrinterName;
                pd.PrinterSettings.Copies = (short)Math.Max(1, nCopies); pd.PrinterSettings.Collate = collated;
                pd.PrintPage += (s, e) =>
                {
                    float y = e.MarginBounds.Top;
                    while (next < lines.Length && y + font.Height <= e.MarginBounds.Bottom) { e.Graphics.DrawString(lines[next++].TrimEnd('\r'), font, Brushes.Black, e.MarginBounds.Left, y); y += font.Height; }
                    e.HasMorePages = next < lines.Length;
                };
                pd.Print();
            }
        }
    }

    /// <summary>A report class generated from an .rpt; the generated code names its resource.</summary>
    public class ReportClass : ReportDocument
    {
        public virtual string ResourceName { get; set; } = "";
        public virtual bool NewGenerator { get; set; }
        public virtual string FullResourceName { get; set; } = "";
    }
}

// Stand-in for Microsoft.Office.Interop.Excel (Excel, a host program; no COM here): workbooks are really opened
// (.xlsx through ClosedXML, .xls and .csv through ExcelDataReader), edited cell by cell and saved (.xlsx, tab-separated
// text, CSV or XML Spreadsheet 2003). Nothing is shown. CreateObject("Excel.Application") finds Application
// through its ProgId.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text;
using ClosedXML.Excel;
using ExcelDataReader;
using XRange = Microsoft.Office.Interop.Excel.Range;

namespace Microsoft.Office.Interop.Excel
{
    public enum XlFileFormat { xlCSV = 6, xlTextWindows = 20, xlXMLSpreadsheet = 46, xlOpenXMLWorkbook = 51, xlWorkbookDefault = 51, xlExcel8 = 56, xlUnicodeText = 42, xlCurrentPlatformText = -4158, xlText = -4158, xlWorkbookNormal = -4143 }
    public enum XlSaveAsAccessMode { xlExclusive = 3, xlNoChange = 1, xlShared = 2 }
    public enum XlCellType { xlCellTypeLastCell = 11, xlCellTypeConstants = 2, xlCellTypeBlanks = 4 }
    public enum XlHAlign { xlHAlignCenter = -4108, xlHAlignLeft = -4131, xlHAlignRight = -4152, xlHAlignGeneral = 1 }

    [ComVisible(true), ProgId("Excel.Application")]
    public class Application
    {
        public Application() { Workbooks = new Workbooks(this); }
        public Workbooks Workbooks { get; }
        public Workbook ActiveWorkbook { get; internal set; }
        public object ActiveSheet => ActiveWorkbook?.ActiveSheet;
        public Sheets Sheets => ActiveWorkbook?.Sheets;
        public Sheets Worksheets => ActiveWorkbook?.Sheets;
        public bool Visible { get; set; }
        public bool DisplayAlerts { get; set; } = true;
        public bool ScreenUpdating { get; set; } = true;
        public void Quit() { foreach (var w in Workbooks.List.ToList()) w.Close(false); }
    }

    public class ApplicationClass : Application { }

    public class Workbooks : IEnumerable
    {
        readonly Application app; internal readonly List<Workbook> List = new List<Workbook>();
        internal Workbooks(Application a) { app = a; }
        public int Count => List.Count;
        public Workbook this[object index] => List[Convert.ToInt32(index) - 1];
        public IEnumerator GetEnumerator() => List.GetEnumerator();

        public Workbook Open(string Filename, object UpdateLinks = null, object ReadOnly = null, object Format = null, object Password = null,
            object WriteResPassword = null, object IgnoreReadOnlyRecommended = null, object Origin = null, object Delimiter = null, object Editable = null,
            object Notify = null, object Converter = null, object AddToMru = null, object Local = null, object CorruptLoad = null)
            => Add(new Workbook(app, Filename, Load(Filename)));
        /// <summary>
        /// The Template argument is ignored here and a blank workbook is made, whereas Excel would
        /// base the new workbook on the template file.
        /// </summary>
        public Workbook Add(object Template = null) => Add(new Workbook(app, "", new XLWorkbook()) { });
        Workbook Add(Workbook w) { if (w.X.Worksheets.Count == 0) w.X.AddWorksheet("Sheet1"); List.Add(w); app.ActiveWorkbook = w; return w; }

        /// <summary>An .xlsx (a zip) through ClosedXML; .xls or .csv through ExcelDataReader, copied cell by cell.</summary>
        static XLWorkbook Load(string file)
        {
            var bytes = File.ReadAllBytes(file);
            if (bytes.Length > 1 && bytes[0] == 'P' && bytes[1] == 'K') return new XLWorkbook(new MemoryStream(bytes));
            var wb = new XLWorkbook();
            var html = Encoding.UTF8.GetString(bytes);
            if (html.TrimStart('\uFEFF', ' ', '\r', '\n', '\t').StartsWith("<") && html.IndexOf("<table", StringComparison.OrdinalIgnoreCase) >= 0)
            {   // an HTML table saved under an .xls name, as Excel opens it: one row per <tr>, one cell per <td>/<th>
                var ws = wb.AddWorksheet(Path.GetFileNameWithoutExtension(file)); int r = 0;
                foreach (System.Text.RegularExpressions.Match tr in System.Text.RegularExpressions.Regex.Matches(html, "<tr[^>]*>(.*?)</tr>", System.Text.RegularExpressions.RegexOptions.Singleline | System.Text.RegularExpressions.RegexOptions.IgnoreCase))
                {
                    r++; int c = 0;
                    foreach (System.Text.RegularExpressions.Match td in System.Text.RegularExpressions.Regex.Matches(tr.Groups[1].Value, "<t[dh][^>]*>(.*?)</t[dh]>", System.Text.RegularExpressions.RegexOptions.Singleline | System.Text.RegularExpressions.RegexOptions.IgnoreCase))
                    {
                        c++;
                        var t = System.Net.WebUtility.HtmlDecode(System.Text.RegularExpressions.Regex.Replace(td.Groups[1].Value, "<[^>]+>", ""));
                        if (double.TryParse(t, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out var n)) ws.Cell(r, c).Value = n;
                        else if (t != "") ws.Cell(r, c).Value = t;
                    }
                }
                return wb;
            }
            using (var ms = new MemoryStream(bytes))
            using (var rd = file.EndsWith(".csv", StringComparison.OrdinalIgnoreCase) || file.EndsWith(".txt", StringComparison.OrdinalIgnoreCase) ? ExcelReaderFactory.CreateCsvReader(ms) : ExcelReaderFactory.CreateReader(ms))
                do
                {
                    var ws = wb.AddWorksheet(string.IsNullOrEmpty(rd.Name) ? Path.GetFileNameWithoutExtension(file) : rd.Name); int r = 0;
                    while (rd.Read())
                    {
                        r++;
                        for (int c = 0; c < rd.FieldCount; c++)
                        {
                            var v = rd.GetValue(c);
                            if (v is double d) ws.Cell(r, c + 1).Value = d;
                            else if (v is DateTime dt) ws.Cell(r, c + 1).Value = dt;
                            else if (v is bool b) ws.Cell(r, c + 1).Value = b;
                            else if (v is string t && double.TryParse(t, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out var n)) ws.Cell(r, c + 1).Value = n; // as Excel reads a CSV
                            else if (v != null) ws.Cell(r, c + 1).Value = Convert.ToString(v);
                        }
                    }
                } while (rd.NextResult());
            return wb;
        }
    }

    public class Workbook
    {
        internal XLWorkbook X; string path; object active;
        internal Workbook(Application app, string file, XLWorkbook x) { Application = app; path = file; X = x; }
        public Application Application { get; }
        public Sheets Sheets => new Sheets(this);
        public Sheets Worksheets => Sheets;
        public object ActiveSheet => active ?? Sheets[1];
        internal void SetActive(Worksheet ws) => active = ws;
        public string FullName => path;
        public string Name => Path.GetFileName(path);
        public void Activate() => Application.ActiveWorkbook = this;

        public void Save() => SaveAs(path);
        /// <summary>Saves as .xlsx, or, by the format asked for, the active sheet as tab-separated text or CSV, or
        /// every sheet as XML Spreadsheet 2003.</summary>
        public void SaveAs(object Filename = null, object FileFormat = null, object Password = null, object WriteResPassword = null,
            object ReadOnlyRecommended = null, object CreateBackup = null, object AccessMode = null, object ConflictResolution = null,
            object AddToMru = null, object TextCodepage = null, object TextVisualLayout = null, object Local = null)
        {
            // Unlike Excel, FullName moves to the new file only on the .xlsx branch. Another
            // extension with the default format, xlExcel8 included, gets XML Spreadsheet 2003 text
            // instead of Excel's binary format. Password and AccessMode are ignored.
            var file = Filename == null ? path : Convert.ToString(Filename);
            var fmt = FileFormat == null ? XlFileFormat.xlOpenXMLWorkbook : (XlFileFormat)Convert.ToInt32(FileFormat);
            var ws = ((Worksheet)ActiveSheet).X;
            if (fmt == XlFileFormat.xlCurrentPlatformText || fmt == XlFileFormat.xlTextWindows || fmt == XlFileFormat.xlUnicodeText)
                File.WriteAllText(file, Text(ws, '\t'), fmt == XlFileFormat.xlUnicodeText ? Encoding.Unicode : Encoding.Default);
            else if (fmt == XlFileFormat.xlCSV) File.WriteAllText(file, Text(ws, ','), Encoding.Default);
            else if (fmt == XlFileFormat.xlXMLSpreadsheet) File.WriteAllText(file, Xml(X), Encoding.UTF8);
            else if (!System.Text.RegularExpressions.Regex.IsMatch(Path.GetExtension(file), @"^\.xl[st][xm]$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)) File.WriteAllText(file, Xml(X), Encoding.UTF8); // an .xls keeps a format Excel opens under that name
            else { X.SaveAs(file); path = file; }
        }
        static string Text(IXLWorksheet ws, char sep)
        {
            var sb = new StringBuilder(); var used = ws.RangeUsed();
            if (used == null) return "";
            for (int r = 1; r <= used.LastRow().RowNumber(); r++)
            {
                var cells = Enumerable.Range(1, used.LastColumn().ColumnNumber()).Select(c => ws.Cell(r, c).GetFormattedString());
                sb.Append(string.Join(sep.ToString(), cells.Select(v => sep == ',' && (v.Contains(",") || v.Contains("\"")) ? "\"" + v.Replace("\"", "\"\"") + "\"" : v))).Append("\r\n");
            }
            return sb.ToString();
        }
        static string Xml(XLWorkbook wb)
        {
            var sb = new StringBuilder("<?xml version=\"1.0\"?>\r\n<Workbook xmlns=\"urn:schemas-microsoft-com:office:spreadsheet\" xmlns:ss=\"urn:schemas-microsoft-com:office:spreadsheet\">\r\n");
            foreach (var ws in wb.Worksheets)
            {
                sb.Append("<Worksheet ss:Name=\"").Append(System.Security.SecurityElement.Escape(ws.Name)).Append("\"><Table>\r\n");
                var used = ws.RangeUsed();
                if (used != null)
                    for (int r = 1; r <= used.LastRow().RowNumber(); r++)
                    {
                        sb.Append("<Row>");
                        for (int c = 1; c <= used.LastColumn().ColumnNumber(); c++)
                        {
                            var cell = ws.Cell(r, c); bool num = cell.DataType == XLDataType.Number;
                            sb.Append("<Cell><Data ss:Type=\"").Append(num ? "Number" : "String").Append("\">").Append(System.Security.SecurityElement.Escape(num ? cell.GetDouble().ToString(System.Globalization.CultureInfo.InvariantCulture) : cell.GetFormattedString())).Append("</Data></Cell>");
                        }
                        sb.Append("</Row>\r\n");
                    }
                sb.Append("</Table></Worksheet>\r\n");
            }
            return sb.Append("</Workbook>\r\n").ToString();
        }

        /// <summary>Closes the workbook, saving it first when SaveChanges is true.</summary>
        public void Close(object SaveChanges = null, object Filename = null, object RouteWorkbook = null)
        {
            if (SaveChanges is bool b && b) { if (Filename != null) path = Convert.ToString(Filename); Save(); }
            Application.Workbooks.List.Remove(this);
            if (Application.ActiveWorkbook == this) Application.ActiveWorkbook = Application.Workbooks.List.LastOrDefault();
        }
    }

    public class Sheets : IEnumerable
    {
        readonly Workbook wb;
        internal Sheets(Workbook w) { wb = w; }
        public int Count => wb.X.Worksheets.Count;
        /// <summary>A sheet by its 1-based position or its name.</summary>
        public object this[object index] => new Worksheet(wb, index is string s ? wb.X.Worksheet(s) : wb.X.Worksheet(Convert.ToInt32(index)));
        /// <summary>
        /// Before, After and Count are ignored and one sheet is appended last, whereas Excel
        /// inserts the new sheet before the active sheet and activates it.
        /// </summary>
        public object Add(object Before = null, object After = null, object Count = null, object Type = null)
            => new Worksheet(wb, wb.X.AddWorksheet("Sheet" + (wb.X.Worksheets.Count + 1)));
        public IEnumerator GetEnumerator() => wb.X.Worksheets.Select(w => new Worksheet(wb, w)).GetEnumerator();
    }

    public class Worksheet
    {
        internal readonly Workbook Book; internal readonly IXLWorksheet X;
        internal Worksheet(Workbook b, IXLWorksheet x) { Book = b; X = x; }
        public string Name { get => X.Name; set => X.Name = value; }
        public XRange Cells => new XRange(this, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, XRange.Kind.Cells);
        public XRange Rows => new XRange(this, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, XRange.Kind.Rows);
        public XRange Columns => new XRange(this, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, XRange.Kind.Columns);
        public XRange UsedRange { get { var u = X.RangeUsed(); return u == null ? XRange.Of(this, X.Cell(1, 1)) : new XRange(this, u.FirstRow().RowNumber(), u.FirstColumn().ColumnNumber(), u.LastRow().RowNumber(), u.LastColumn().ColumnNumber(), XRange.Kind.Cells); } }
        /// <summary>Range("A1"), Range("A1:C3") or Range("A2", "I2").</summary>
        public XRange Range(object Cell1, object Cell2 = null)
        {
            var a = Cell1 is XRange r1 ? r1 : XRange.Of(this, X.Range(Convert.ToString(Cell1)));
            if (Cell2 == null) return a;
            var b = Cell2 is XRange r2 ? r2 : XRange.Of(this, X.Range(Convert.ToString(Cell2)));
            return new XRange(this, Math.Min(a.R1, b.R1), Math.Min(a.C1, b.C1), Math.Max(a.R2, b.R2), Math.Max(a.C2, b.C2), XRange.Kind.Cells);
        }
        public void Activate() { Book.SetActive(this); Book.Activate(); }
        public void Delete() => X.Delete();
        /// <summary>Copies the sheet into this or another workbook, before or after the given sheet.</summary>
        public void Copy(object Before = null, object After = null)
        {
            var at = (Worksheet)(Before ?? After);
            var target = at?.Book ?? Book;
            var name = X.Name; int n = 2;
            while (target.X.Worksheets.Any(w => w.Name.Equals(name, StringComparison.OrdinalIgnoreCase))) name = X.Name.Substring(0, Math.Min(X.Name.Length, 26)) + " (" + n++ + ")";
            X.CopyTo(target.X, name, at == null ? target.X.Worksheets.Count + 1 : at.X.Position + (After != null ? 1 : 0));
        }
    }

    public class Font
    {
        readonly Range r;
        internal Font(Range range) { r = range; }
        public object Bold { get => r.Style.Font.Bold; set => r.Style.Font.Bold = Convert.ToBoolean(value); }
        public object Italic { get => r.Style.Font.Italic; set => r.Style.Font.Italic = Convert.ToBoolean(value); }
        public object Size { get => r.Style.Font.FontSize; set => r.Style.Font.FontSize = Convert.ToDouble(value); }
        public object Name { get => r.Style.Font.FontName; set => r.Style.Font.FontName = Convert.ToString(value); }
    }

    /// <summary>A block of cells (or whole rows / columns) of a sheet; Item indexes from its top left, 1-based.</summary>
    public class Range : IEnumerable
    {
        internal enum Kind { Cells, Rows, Columns }
        readonly Worksheet ws; internal readonly int R1, C1, R2, C2; readonly Kind kind;
        internal Range(Worksheet w, int r1, int c1, int r2, int c2, Kind k) { ws = w; R1 = r1; C1 = c1; R2 = r2; C2 = c2; kind = k; }
        internal static Range Of(Worksheet w, IXLCell c) => new Range(w, c.Address.RowNumber, c.Address.ColumnNumber, c.Address.RowNumber, c.Address.ColumnNumber, Kind.Cells);
        internal static Range Of(Worksheet w, IXLRange r) => new Range(w, r.FirstRow().RowNumber(), r.FirstColumn().ColumnNumber(), r.LastRow().RowNumber(), r.LastColumn().ColumnNumber(), Kind.Cells);
        bool WholeRows => C1 == 1 && C2 == XLHelper.MaxColumnNumber;
        bool WholeColumns => R1 == 1 && R2 == XLHelper.MaxRowNumber;
        IXLCell First => ws.X.Cell(R1, C1);
        internal IXLStyle Style => WholeRows && WholeColumns ? ws.X.Style : WholeRows ? ws.X.Rows(R1, R2).Style : WholeColumns ? ws.X.Columns(C1, C2).Style : ws.X.Range(R1, C1, R2, C2).Style;
        IEnumerable<IXLCell> CellsUsed => ws.X.Range(R1, C1, Math.Min(R2, ws.X.LastRowUsed()?.RowNumber() ?? R1), Math.Min(C2, ws.X.LastColumnUsed()?.ColumnNumber() ?? C1)).Cells();

        public Range this[object RowIndex, object ColumnIndex = null]
        {
            get
            {
                if (kind == Kind.Rows) { int r = R1 + Convert.ToInt32(RowIndex) - 1; return new Range(ws, r, C1, r, C2, Kind.Cells); }
                if (kind == Kind.Columns) { int c = C1 + (RowIndex is string s ? XLHelper.GetColumnNumberFromLetter(s) : Convert.ToInt32(RowIndex)) - 1; return new Range(ws, R1, c, R2, c, Kind.Cells); }
                int rr = R1 + Convert.ToInt32(RowIndex) - 1, cc = C1 + (ColumnIndex == null ? 0 : ColumnIndex is string l ? XLHelper.GetColumnNumberFromLetter(l) : Convert.ToInt32(ColumnIndex)) - 1;
                return new Range(ws, rr, cc, rr, cc, Kind.Cells);
            }
        }

        public int Row => R1;
        public int Column => C1;
        public int Count => kind == Kind.Rows ? R2 - R1 + 1 : kind == Kind.Columns ? C2 - C1 + 1 : (R2 - R1 + 1) * (C2 - C1 + 1);
        public Range Rows => new Range(ws, R1, C1, R2, C2, Kind.Rows);
        public Range Columns => new Range(ws, R1, C1, R2, C2, Kind.Columns);
        public Range Cells => new Range(ws, R1, C1, R2, C2, Kind.Cells);
        public Range EntireRow => new Range(ws, R1, 1, R2, XLHelper.MaxColumnNumber, Kind.Rows);
        public Range EntireColumn => new Range(ws, 1, C1, XLHelper.MaxRowNumber, C2, Kind.Columns);
        public Worksheet Worksheet => ws;
        public Font Font => new Font(this);

        /// <summary>The first cell's value; setting it sets every cell (a text starting with "=" is a formula).</summary>
        public object Value
        {
            // For a block of several cells, Excel returns a 2-D array; this stub gives only the
            // first cell's value.
            get { var c = First; return c.IsEmpty() ? null : c.DataType == XLDataType.Number ? (object)c.GetDouble() : c.DataType == XLDataType.DateTime ? c.GetDateTime() : c.DataType == XLDataType.Boolean ? (object)c.GetBoolean() : c.GetString(); }
            // Excel spreads an array over the cells; here the value goes whole to each cell
            // through Set.
            set { foreach (var c in ws.X.Range(R1, C1, R2, C2).Cells()) Set(c, value, false); }
        }
        public object Value2 { get => Value; set => Value = value; }
        public string Text => First.GetFormattedString();
        public object Formula { get => First.HasFormula ? "=" + First.FormulaA1 : Value; set { foreach (var c in ws.X.Range(R1, C1, R2, C2).Cells()) Set(c, value, false); } }
        public object FormulaR1C1 { get => First.HasFormula ? "=" + First.FormulaR1C1 : Value; set { foreach (var c in ws.X.Range(R1, C1, R2, C2).Cells()) Set(c, value, true); } }
        static void Set(IXLCell c, object v, bool r1c1)
        {
            if (v == null) c.Clear(XLClearOptions.Contents);
            else if (v is string s && s.StartsWith("=")) { if (r1c1) c.FormulaR1C1 = s.Substring(1); else c.FormulaA1 = s.Substring(1); }
            else if (v is string t) c.Value = t;
            else if (v is DateTime d) c.Value = d;
            else if (v is bool b) c.Value = b;
            else c.Value = Convert.ToDouble(v);
        }
        public object HorizontalAlignment
        {
            // Gives the ClosedXML alignment value, not Excel's XlHAlign number.
            get => Style.Alignment.Horizontal;
            set
            {
                int v = Convert.ToInt32(value);
                Style.Alignment.Horizontal = v == -4108 || v == 3 ? XLAlignmentHorizontalValues.Center : v == -4152 || v == 4 ? XLAlignmentHorizontalValues.Right : v == -4131 || v == 2 ? XLAlignmentHorizontalValues.Left : XLAlignmentHorizontalValues.General;
            }
        }
        public object NumberFormat { get => Style.NumberFormat.Format; set => Style.NumberFormat.Format = Convert.ToString(value); }
        public object WrapText { get => Style.Alignment.WrapText; set => Style.Alignment.WrapText = Convert.ToBoolean(value); }
        /// <summary>
        /// Only columns up to 200 get the width, unlike Excel, which sets every column of the
        /// range.
        /// </summary>
        public object ColumnWidth { get => ws.X.Column(C1).Width; set { for (int c = C1; c <= Math.Min(C2, 200); c++) ws.X.Column(c).Width = Convert.ToDouble(value); } }

        public void Merge(object Across = null) => ws.X.Range(R1, C1, R2, C2).Merge();
        /// <summary>
        /// Does nothing here, whereas Excel would select the range.
        /// </summary>
        public void Select() { }
        public void Clear() { foreach (var c in CellsUsed) c.Clear(); }
        public void ClearContents() { foreach (var c in CellsUsed) c.Clear(XLClearOptions.Contents); }
        /// <summary>Inserts rows above these rows (or cells above the block, shifting down).</summary>
        public void Insert(object Shift = null, object CopyOrigin = null)
        {
            // Shift is ignored, so a block of cells always shifts down, whereas Excel can shift it
            // right.
            if (WholeRows || kind == Kind.Rows) ws.X.Row(R1).InsertRowsAbove(R2 - R1 + 1);
            else if (WholeColumns || kind == Kind.Columns) ws.X.Column(C1).InsertColumnsBefore(C2 - C1 + 1);
            else ws.X.Range(R1, C1, R2, C2).InsertRowsAbove(R2 - R1 + 1);
        }
        public void Delete(object Shift = null)
        {
            // Shift is ignored, so a block of cells always shifts up, whereas Excel can shift it
            // left.
            if (WholeRows || kind == Kind.Rows) ws.X.Rows(R1, R2).Delete();
            else if (WholeColumns || kind == Kind.Columns) ws.X.Columns(C1, C2).Delete();
            else ws.X.Range(R1, C1, R2, C2).Delete(XLShiftDeletedCells.ShiftCellsUp);
        }
        public void AutoFit()
        {
            var lastCol = Math.Min(C2, ws.X.LastColumnUsed()?.ColumnNumber() ?? C1);
            try { ws.X.Columns(C1, Math.Max(C1, lastCol)).AdjustToContents(); } catch (Exception) { } // no font metrics here: widths stay
        }
        /// <summary>xlCellTypeLastCell: the last used cell of the sheet.</summary>
        public Range SpecialCells(XlCellType Type, object Value = null)
        {
            // Type is ignored and every kind gives the last used cell, whereas Excel gives the
            // blank or constant cells for those types.
            var last = ws.X.LastCellUsed();
            return last == null ? Of(ws, ws.X.Cell(1, 1)) : new Range(ws, ws.X.LastRowUsed().RowNumber(), ws.X.LastColumnUsed().ColumnNumber(), ws.X.LastRowUsed().RowNumber(), ws.X.LastColumnUsed().ColumnNumber(), Kind.Cells);
        }
        public IEnumerator GetEnumerator() => CellsUsed.Select(c => Of(ws, c)).GetEnumerator();
    }
}

// Stand-in for Syncfusion DocIO (Syncfusion.DocIO / Syncfusion.DocIO.DLS, not to be had here): a Word document
// opened from a .docx template, walked by sections, tables, rows, cells, paragraphs and text ranges, filled at its
// bookmarks and saved again as .docx. Every object is a view on the document's DocumentFormat.OpenXml tree.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using DocumentFormat.OpenXml;
using DocumentFormat.OpenXml.Packaging;
using W = DocumentFormat.OpenXml.Wordprocessing;

[assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Microsoft.Office.Interop")] // its Word stand-in finds and replaces here

namespace Syncfusion.DocIO
{
    public enum FormatType { Automatic, Doc, Dot, Docx, Word2007, Word2010, Word2013, Word2003, Dotx, Rtf, Txt, Html }
}

namespace Syncfusion.DocIO.DLS
{
    using Syncfusion.DocIO;

    public enum HorizontalAlignment { Left, Center, Right, Justify, Distribute }
    public enum VerticalAlignment { Top, Middle, Bottom }
    public enum UnderlineStyle { None, Single, Double, Words, Dotted, Thick }
    public enum BorderStyle { None, Single, Thick, Double, Dot, Hairline, Cleared }
    public enum ImportOptions { UseDestinationStyles, KeepSourceFormatting, MergeFormatting, KeepTextOnly, ListContinueNumbering, ListRestartNumbering }
    public enum BreakType { PageBreak, ColumnBreak, LineBreak }

    public interface IWordDocument
    {
        WSectionCollection Sections { get; }
        IWSection AddSection();
        void Save(string fileName);
        void Save(string fileName, FormatType formatType);
        void Close();
    }

    /// <summary>A Word document: its package lives in memory until Save writes it out.</summary>
    public class WordDocument : IWordDocument, IDisposable
    {
        MemoryStream stream;
        internal WordprocessingDocument Package;
        internal W.Body XBody => Package.MainDocumentPart.Document.Body;

        public WordDocument()
        {
            stream = new MemoryStream();
            Package = WordprocessingDocument.Create(stream, WordprocessingDocumentType.Document);
            Package.AddMainDocumentPart().Document = new W.Document(new W.Body(new W.SectionProperties()));
        }
        public WordDocument(string fileName) : this(fileName, FormatType.Automatic) { }
        public WordDocument(string fileName, FormatType formatType) { Open(fileName, formatType); }
        public WordDocument(Stream stream, FormatType formatType) { Open(stream, formatType); }

        public void Open(string fileName, FormatType formatType)
        {
            using (var fs = File.OpenRead(fileName)) Open(fs, formatType);
        }
        /// <summary>
        /// The format argument is ignored and the input is always opened as an Open XML package, so
        /// .doc, .rtf or text files fail here, whereas DocIO reads those formats.
        /// </summary>
        public void Open(Stream input, FormatType formatType)
        {
            Close();
            stream = new MemoryStream();
            input.CopyTo(stream);
            stream.Position = 0;
            Package = WordprocessingDocument.Open(stream, true);
            if (Package.DocumentType == WordprocessingDocumentType.Template)
                Package.ChangeDocumentType(WordprocessingDocumentType.Document);
        }

        /// <summary>The sections, each the run of body elements that a paragraph's (or the body's) sectPr closes.</summary>
        public WSectionCollection Sections
        {
            get
            {
                var list = new List<WSection>(); var cur = new List<OpenXmlElement>();
                foreach (var e in XBody.ChildElements)
                {
                    if (e is W.SectionProperties) continue;
                    cur.Add(e);
                    if (e is W.Paragraph p && p.ParagraphProperties?.SectionProperties != null) { list.Add(new WSection(this, cur)); cur = new List<OpenXmlElement>(); }
                }
                if (cur.Count > 0 || list.Count == 0) list.Add(new WSection(this, cur));
                return new WSectionCollection(list);
            }
        }
        public WSection LastSection => Sections[Sections.Count - 1];

        public IWSection AddSection()
        {
            // the current last section is closed by a paragraph that carries a copy of the body's sectPr
            var sp = XBody.GetFirstChild<W.SectionProperties>();
            var p = new W.Paragraph(new W.ParagraphProperties(sp != null ? (W.SectionProperties)sp.CloneNode(true) : new W.SectionProperties()));
            if (sp != null) XBody.InsertBefore(p, sp); else XBody.Append(p);
            return new WSection(this, new List<OpenXmlElement>());
        }

        /// <summary>
        /// ZoomPercent is only kept in memory here and is never written when saving, unlike DocIO,
        /// which stores the zoom in the saved document.
        /// </summary>
        public WViewSetup ViewSetup { get; } = new WViewSetup();

        /// <summary>Replaces each occurrence of a text in all paragraphs; returns the number replaced.</summary>
        public int Replace(string given, string replace, bool caseSensitive, bool wholeWord)
        {
            int n = 0;
            foreach (var p in AllParagraphs()) n += new WParagraph(this, p).ReplaceText(given, replace ?? "", caseSensitive, wholeWord);
            return n;
        }
        public int Replace(System.Text.RegularExpressions.Regex pattern, string replace)
        {
            int n = 0;
            foreach (var p in AllParagraphs()) n += new WParagraph(this, p).ReplaceText(pattern, replace ?? "");
            return n;
        }

        internal IEnumerable<W.Paragraph> AllParagraphs()
        {
            var main = Package.MainDocumentPart;
            IEnumerable<OpenXmlPartRootElement> roots = new OpenXmlPartRootElement[] { main.Document };
            roots = roots.Concat(main.HeaderParts.Select(h => (OpenXmlPartRootElement)h.Header)).Concat(main.FooterParts.Select(f => (OpenXmlPartRootElement)f.Footer));
            return roots.Where(r => r != null).SelectMany(r => r.Descendants<W.Paragraph>()).ToList();
        }

        /// <summary>Appends the body of another document (its tables and paragraphs) to the end of this one.</summary>
        public void ImportContent(IWordDocument doc, ImportOptions options)
        {
            // The options are ignored, and only the source body's tables and paragraphs are cloned
            // into this document's last section; the source's sections, styles, lists and the
            // parts its pictures point to are not brought along, unlike DocIO, which imports the
            // sections with their formatting as the options ask.
            var src = (WordDocument)doc; var sp = XBody.GetFirstChild<W.SectionProperties>();
            foreach (var e in src.XBody.ChildElements.Where(e => !(e is W.SectionProperties)))
            {
                var c = e.CloneNode(true);
                if (sp != null) XBody.InsertBefore(c, sp); else XBody.Append(c);
            }
        }
        public void ImportContent(IWordDocument doc) => ImportContent(doc, ImportOptions.KeepSourceFormatting);

        public void Save(string fileName) => Save(fileName, FormatType.Docx);
        public void Save(string fileName, FormatType formatType)
        {
            using (var fs = new FileStream(fileName, FileMode.Create, FileAccess.ReadWrite)) Save(fs, formatType);
        }
        /// <summary>Writes the document as .docx (the only format written here, whatever the format asked for).</summary>
        public void Save(Stream output, FormatType formatType)
        {
            Package.MainDocumentPart.Document.Save();
            using (var copy = Package.Clone(output)) { }
        }

        public void Close()
        {
            Package?.Dispose(); Package = null;
            stream?.Dispose(); stream = null;
        }
        public void Dispose() => Close();
    }

    public class WViewSetup { public int ZoomPercent { get; set; } = 100; }

    public interface IWSection
    {
        WTextBody Body { get; }
        WTableCollection Tables { get; }
        WParagraphCollection Paragraphs { get; }
        IWParagraph AddParagraph();
        IWTable AddTable();
    }

    public class WSection : IWSection
    {
        internal readonly WordDocument Doc; internal readonly List<OpenXmlElement> Items;
        internal WSection(WordDocument doc, List<OpenXmlElement> items) { Doc = doc; Items = items; }
        public WTextBody Body => new WTextBody(Doc, Doc.XBody, this);
        public WTableCollection Tables => new WTableCollection(Items.OfType<W.Table>().Select(t => (IWTable)new WTable(Doc, t)).ToList());
        public WParagraphCollection Paragraphs => new WParagraphCollection(Items.OfType<W.Paragraph>().Select(p => (IWParagraph)new WParagraph(Doc, p)).ToList());
        public IWParagraph AddParagraph() => Body.AddParagraph();
        public IWTable AddTable() => Body.AddTable();
    }

    public class WSectionCollection : IEnumerable
    {
        readonly List<WSection> list;
        internal WSectionCollection(List<WSection> l) { list = l; }
        public WSection this[int index] => list[index];
        public int Count => list.Count;
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }

    public class WTableCollection : IEnumerable
    {
        readonly List<IWTable> list;
        internal WTableCollection(List<IWTable> l) { list = l; }
        public IWTable this[int index] => list[index];
        public int Count => list.Count;
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }

    public class WParagraphCollection : IEnumerable
    {
        readonly List<IWParagraph> list;
        internal WParagraphCollection(List<IWParagraph> l) { list = l; }
        public IWParagraph this[int index] => list[index];
        public int Count => list.Count;
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }

    /// <summary>The child entities of a text body (paragraphs and tables), removable.</summary>
    public class EntityCollection : IEnumerable
    {
        readonly WTextBody owner;
        internal EntityCollection(WTextBody o) { owner = o; }
        List<OpenXmlElement> Items => owner.Elements().ToList();
        public int Count => Items.Count;
        public object this[int index] => owner.Wrap(Items[index]);
        public void Remove(object entity) { Node(entity)?.Remove(); owner.Section?.Items.Remove(Node(entity)); }
        public void RemoveAt(int index) => Remove(this[index]);
        public void Clear() { foreach (var e in Items) e.Remove(); }
        static OpenXmlElement Node(object o) => o is WParagraph p ? p.X : o is WTable t ? (OpenXmlElement)t.X : null;
        public IEnumerator GetEnumerator() => Items.Select(owner.Wrap).GetEnumerator();
    }

    public interface IWTextBody
    {
        IWParagraph AddParagraph();
        IWTable AddTable();
        WParagraphCollection Paragraphs { get; }
        WTableCollection Tables { get; }
        EntityCollection ChildEntities { get; }
    }

    /// <summary>A text body: a table cell, or the body of a section (then limited to that section's elements).</summary>
    public class WTextBody : IWTextBody
    {
        internal readonly WordDocument Doc; internal readonly OpenXmlCompositeElement X; internal readonly WSection Section;
        internal WTextBody(WordDocument doc, OpenXmlCompositeElement x, WSection section = null) { Doc = doc; X = x; Section = section; }
        internal IEnumerable<OpenXmlElement> Elements() => Section != null ? Section.Items.Where(e => e.Parent != null) : X.ChildElements.Where(e => e is W.Paragraph || e is W.Table);
        internal object Wrap(OpenXmlElement e) => e is W.Table t ? (object)new WTable(Doc, t) : new WParagraph(Doc, (W.Paragraph)e);

        void Add(OpenXmlElement e)
        {
            var last = Section != null ? Section.Items.LastOrDefault(i => i.Parent != null) : null;
            if (last != null) last.InsertAfterSelf(e);
            else if (X is W.Body b && b.GetFirstChild<W.SectionProperties>() is W.SectionProperties sp) b.InsertBefore(e, sp);
            else X.Append(e);
            Section?.Items.Add(e);
        }
        public IWParagraph AddParagraph() { var p = new W.Paragraph(); Add(p); return new WParagraph(Doc, p); }
        public IWTable AddTable()
        {
            var t = new W.Table(new W.TableProperties(new W.TableWidth { Type = W.TableWidthUnitValues.Pct, Width = "5000" },
                new W.TableBorders(new W.TopBorder { Val = W.BorderValues.Single, Size = 4 }, new W.LeftBorder { Val = W.BorderValues.Single, Size = 4 },
                    new W.BottomBorder { Val = W.BorderValues.Single, Size = 4 }, new W.RightBorder { Val = W.BorderValues.Single, Size = 4 },
                    new W.InsideHorizontalBorder { Val = W.BorderValues.Single, Size = 4 }, new W.InsideVerticalBorder { Val = W.BorderValues.Single, Size = 4 })),
                new W.TableGrid());
            Add(t);
            if (X is W.TableCell) X.Append(new W.Paragraph()); // a cell ends with a paragraph
            return new WTable(Doc, t);
        }
        public WParagraphCollection Paragraphs => new WParagraphCollection(Elements().OfType<W.Paragraph>().Select(p => (IWParagraph)new WParagraph(Doc, p)).ToList());
        public WTableCollection Tables => new WTableCollection(Elements().OfType<W.Table>().Select(t => (IWTable)new WTable(Doc, t)).ToList());
        public EntityCollection ChildEntities => new EntityCollection(this);
    }

    public interface IWTable
    {
        WTableCell this[int row, int column] { get; }
        WRowCollection Rows { get; }
        WTableRow AddRow();
        WTableRow AddRow(bool isCopyFormat);
        WTableRow AddRow(bool isCopyFormat, bool autoMerge);
        void ResetCells(int rowsNum, int columnsNum);
        RowFormat TableFormat { get; }
        bool ApplyStyleForHeaderRow { get; set; }
        void Dispose();
    }

    public class WTable : IWTable
    {
        internal readonly WordDocument Doc; internal readonly W.Table X;
        internal WTable(WordDocument doc, W.Table x) { Doc = doc; X = x; }
        public WTableCell this[int row, int column] => Rows[row].Cells[column];
        public WRowCollection Rows => new WRowCollection(this);
        public RowFormat TableFormat => new RowFormat(X.GetFirstChild<W.TableProperties>() ?? X.PrependChild(new W.TableProperties()));
        /// <summary>
        /// Kept only as a value here and never written to the table, where DocIO applies it to the
        /// table's look.
        /// </summary>
        public bool ApplyStyleForHeaderRow { get; set; }

        public WTableRow AddRow() => AddRow(true, true);
        public WTableRow AddRow(bool isCopyFormat) => AddRow(isCopyFormat, true);
        /// <summary>Adds a row after the last one, with the last row's cells and formats, emptied of text.</summary>
        public WTableRow AddRow(bool isCopyFormat, bool autoMerge)
        {
            var last = X.Elements<W.TableRow>().LastOrDefault();
            W.TableRow row;
            if (last == null) row = new W.TableRow(new W.TableCell(new W.Paragraph()));
            else
            {
                row = (W.TableRow)last.CloneNode(true);
                foreach (var c in row.Elements<W.TableCell>())
                {
                    var first = c.Elements<W.Paragraph>().FirstOrDefault();
                    foreach (var e in c.ChildElements.Where(e => !(e is W.TableCellProperties)).ToList()) e.Remove();
                    var p = new W.Paragraph();
                    if (isCopyFormat && first?.ParagraphProperties != null) p.ParagraphProperties = (W.ParagraphProperties)first.ParagraphProperties.CloneNode(true);
                    c.Append(p);
                }
                foreach (var b in row.Descendants<W.BookmarkStart>().Cast<OpenXmlElement>().Concat(row.Descendants<W.BookmarkEnd>()).ToList()) b.Remove();
            }
            X.Append(row);
            return new WTableRow(Doc, row);
        }

        /// <summary>Makes the table a grid of empty cells of the given size.</summary>
        public void ResetCells(int rowsNum, int columnsNum)
        {
            foreach (var r in X.Elements<W.TableRow>().ToList()) r.Remove();
            var grid = X.GetFirstChild<W.TableGrid>() ?? X.AppendChild(new W.TableGrid());
            grid.RemoveAllChildren();
            for (int c = 0; c < columnsNum; c++) grid.Append(new W.GridColumn { Width = (9000 / Math.Max(1, columnsNum)).ToString() });
            for (int r = 0; r < rowsNum; r++)
                X.Append(new W.TableRow(Enumerable.Range(0, columnsNum).Select(_ => new W.TableCell(new W.Paragraph()))));
        }
        public void Dispose() { }
    }

    public class WRowCollection : IEnumerable
    {
        readonly WTable table;
        internal WRowCollection(WTable t) { table = t; }
        List<W.TableRow> Items => table.X.Elements<W.TableRow>().ToList();
        public int Count => Items.Count;
        public WTableRow this[int index] => new WTableRow(table.Doc, Items[index]);
        public void RemoveAt(int index) => Items[index].Remove();
        public void Remove(WTableRow row) => row.X.Remove();
        public IEnumerator GetEnumerator() => Items.Select(r => new WTableRow(table.Doc, r)).GetEnumerator();
    }

    public class WTableRow
    {
        internal readonly WordDocument Doc; internal readonly W.TableRow X;
        internal WTableRow(WordDocument doc, W.TableRow x) { Doc = doc; X = x; }
        public WCellCollection Cells => new WCellCollection(this);
        public WTableCell this[int index] => Cells[index];
    }

    public class WCellCollection : IEnumerable
    {
        readonly WTableRow row;
        internal WCellCollection(WTableRow r) { row = r; }
        List<W.TableCell> Items => row.X.Elements<W.TableCell>().ToList();
        public int Count => Items.Count;
        public WTableCell this[int index] => new WTableCell(row.Doc, Items[index]);
        public IEnumerator GetEnumerator() => Items.Select(c => new WTableCell(row.Doc, c)).GetEnumerator();
    }

    public class WTableCell : WTextBody
    {
        internal WTableCell(WordDocument doc, W.TableCell x) : base(doc, x) { }
        public CellFormat CellFormat => new CellFormat((W.TableCell)X);
    }

    /// <summary>Cell shading: BackColor is written to the cell's shading.</summary>
    public class CellFormat
    {
        readonly W.TableCell c;
        internal CellFormat(W.TableCell cell) { c = cell; }
        public Color BackColor
        {
            get { var f = c.TableCellProperties?.Shading?.Fill?.Value; return f == null || f == "auto" ? Color.Empty : ColorTranslator.FromHtml("#" + f); }
            // Color.Empty is written as fill 000000 here, a black shading, while in DocIO an empty
            // color means no shading.
            set { var pr = c.TableCellProperties ?? c.PrependChild(new W.TableCellProperties()); pr.Shading = new W.Shading { Val = W.ShadingPatternValues.Clear, Fill = Hex(value) }; }
        }
        internal static string Hex(Color v) => $"{v.R:X2}{v.G:X2}{v.B:X2}";
    }

    /// <summary>Table format: paddings and borders are written to the table's properties.</summary>
    public class RowFormat
    {
        readonly W.TableProperties p;
        internal RowFormat(W.TableProperties pr) { p = pr; }
        public Paddings Paddings => new Paddings(p);
        public Borders Borders => new Borders(p);
    }

    public class Paddings
    {
        readonly W.TableProperties p;
        internal Paddings(W.TableProperties pr) { p = pr; }
        W.TableCellMarginDefault M => p.TableCellMarginDefault ?? (p.TableCellMarginDefault = new W.TableCellMarginDefault());
        public float Left { get => Tw(M.TableCellLeftMargin?.Width); set => M.TableCellLeftMargin = new W.TableCellLeftMargin { Width = (short)(value * 20), Type = W.TableWidthValues.Dxa }; }
        public float Right { get => Tw(M.TableCellRightMargin?.Width); set => M.TableCellRightMargin = new W.TableCellRightMargin { Width = (short)(value * 20), Type = W.TableWidthValues.Dxa }; }
        static float Tw(Int16Value v) => v == null ? 0 : v.Value / 20f;
    }

    /// <summary>Borders of a table or a paragraph; BorderType of all sides or of one side.</summary>
    public class Borders
    {
        readonly OpenXmlCompositeElement owner;
        internal Borders(OpenXmlCompositeElement o) { owner = o; }
        public Border Top => new Border(owner, "top");
        public Border Bottom => new Border(owner, "bottom");
        public Border Left => new Border(owner, "left");
        public Border Right => new Border(owner, "right");
        public BorderStyle BorderType
        {
            get => Top.BorderType;
            set { foreach (var s in new[] { "top", "left", "bottom", "right", "insideH", "insideV" }) new Border(owner, s).BorderType = value; }
        }
    }

    public class Border
    {
        readonly OpenXmlCompositeElement owner; readonly string side;
        internal Border(OpenXmlCompositeElement o, string s) { owner = o; side = s; }
        OpenXmlCompositeElement Box(bool create)
        {
            if (owner is W.TableProperties t) return t.TableBorders ?? (create ? t.TableBorders = new W.TableBorders() : null);
            var pp = (W.ParagraphProperties)owner;
            if (side.StartsWith("inside")) return null;
            return pp.ParagraphBorders ?? (create ? pp.ParagraphBorders = new W.ParagraphBorders() : null);
        }
        public BorderStyle BorderType
        {
            get
            {
                var b = Box(false)?.ChildElements.OfType<W.BorderType>().FirstOrDefault(e => e.LocalName == side);
                // Dot (written as dotted) and Hairline (written as single) both read back as
                // Single here, unlike DocIO, which gives back the style that was set.
                return b?.Val == null || b.Val.Value == W.BorderValues.None || b.Val.Value == W.BorderValues.Nil ? BorderStyle.None
                    : b.Val.Value == W.BorderValues.Double ? BorderStyle.Double : b.Val.Value == W.BorderValues.Thick ? BorderStyle.Thick : BorderStyle.Single;
            }
            set
            {
                var box = Box(true); if (box == null) return;
                foreach (var e in box.ChildElements.Where(e => e.LocalName == side).ToList()) e.Remove();
                var v = value == BorderStyle.None || value == BorderStyle.Cleared ? W.BorderValues.Nil : value == BorderStyle.Double ? W.BorderValues.Double
                    : value == BorderStyle.Thick ? W.BorderValues.Thick : value == BorderStyle.Dot ? W.BorderValues.Dotted : W.BorderValues.Single;
                W.BorderType b;
                switch (side)
                {
                    case "top": b = new W.TopBorder(); break;
                    case "bottom": b = new W.BottomBorder(); break;
                    case "left": b = new W.LeftBorder(); break;
                    case "right": b = new W.RightBorder(); break;
                    case "insideH": b = new W.InsideHorizontalBorder(); break;
                    default: b = new W.InsideVerticalBorder(); break;
                }
                b.Val = v; b.Size = value == BorderStyle.Thick ? 12U : 4U;
                // schema order: top, left, bottom, right, insideH, insideV
                var order = new[] { "top", "left", "bottom", "right", "insideH", "insideV" };
                var next = box.ChildElements.FirstOrDefault(e => Array.IndexOf(order, e.LocalName) > Array.IndexOf(order, side));
                if (next != null) box.InsertBefore(b, next); else box.Append(b);
            }
        }
    }

    public interface IParagraphItem
    {
        WParagraph OwnerParagraph { get; }
    }

    public interface IWParagraph
    {
        IWTextRange AppendText(string text);
        string Text { get; set; }
        WParagraphFormat ParagraphFormat { get; }
        void AppendBreak(BreakType type);
    }

    public class WParagraph : IWParagraph
    {
        internal readonly WordDocument Doc; internal readonly W.Paragraph X;
        public WParagraph(IWordDocument doc) : this((WordDocument)doc, new W.Paragraph()) { }
        internal WParagraph(WordDocument doc, W.Paragraph x) { Doc = doc; X = x; }

        /// <summary>Appends a run holding the text (line breaks become breaks) and returns it.</summary>
        public IWTextRange AppendText(string text)
        {
            var r = new W.Run(); WTextRange.SetText(r, text);
            X.Append(r);
            return new WTextRange(Doc, r);
        }
        public void AppendBreak(BreakType type) =>
            X.Append(new W.Run(new W.Break { Type = type == BreakType.PageBreak ? W.BreakValues.Page : type == BreakType.ColumnBreak ? W.BreakValues.Column : W.BreakValues.TextWrapping }));

        public string Text
        {
            get => string.Concat(X.Descendants<W.Text>().Select(t => t.Text));
            set { foreach (var r in X.Elements<W.Run>().ToList()) r.Remove(); AppendText(value); }
        }
        public WParagraphFormat ParagraphFormat => new WParagraphFormat(X.ParagraphProperties ?? X.PrependChild(new W.ParagraphProperties()));

        internal int ReplaceText(string given, string replace, bool caseSensitive, bool wholeWord)
        {
            var pattern = System.Text.RegularExpressions.Regex.Escape(given);
            if (wholeWord) pattern = @"\b" + pattern + @"\b";
            return ReplaceText(new System.Text.RegularExpressions.Regex(pattern, caseSensitive ? System.Text.RegularExpressions.RegexOptions.None : System.Text.RegularExpressions.RegexOptions.IgnoreCase), replace);
        }
        /// <summary>Replaces matches over the paragraph's text, even where a match spans runs: the replacement goes
        /// into the text node where the match starts, the rest of the match is cut from the nodes after it.</summary>
        internal int ReplaceText(System.Text.RegularExpressions.Regex rx, string replace, int max = int.MaxValue)
        {
            var nodes = X.Descendants<W.Text>().ToList();
            var full = string.Concat(nodes.Select(t => t.Text));
            var matches = rx.Matches(full).Cast<System.Text.RegularExpressions.Match>().Where(m => m.Length > 0).Take(max).ToList();
            for (int k = matches.Count - 1; k >= 0; k--)
            {
                int start = matches[k].Index, end = start + matches[k].Length, pos = 0; bool placed = false;
                foreach (var t in nodes)
                {
                    int len = t.Text.Length, a = Math.Max(start, pos), b = Math.Min(end, pos + len);
                    if (a < b || (a == b && !placed && start == pos + len && len == 0))
                    {
                        var s = t.Text;
                        t.Text = s.Substring(0, a - pos) + (placed ? "" : replace) + s.Substring(b - pos);
                        t.Space = SpaceProcessingModeValues.Preserve; placed = true;
                    }
                    pos += len;
                }
            }
            return matches.Count;
        }
    }

    public class WParagraphFormat
    {
        readonly W.ParagraphProperties p;
        internal WParagraphFormat(W.ParagraphProperties pr) { p = pr; }
        /// <summary>
        /// Distribute is written as justified and so reads back as Justify here, unlike DocIO,
        /// which keeps the two apart.
        /// </summary>
        public HorizontalAlignment HorizontalAlignment
        {
            get
            {
                var j = p.Justification?.Val?.Value;
                return j == W.JustificationValues.Center ? HorizontalAlignment.Center : j == W.JustificationValues.Right || j == W.JustificationValues.End ? HorizontalAlignment.Right
                    : j == W.JustificationValues.Both ? HorizontalAlignment.Justify : HorizontalAlignment.Left;
            }
            set
            {
                p.Justification = new W.Justification
                {
                    Val = value == HorizontalAlignment.Center ? W.JustificationValues.Center : value == HorizontalAlignment.Right ? W.JustificationValues.Right
                        : value == HorizontalAlignment.Justify || value == HorizontalAlignment.Distribute ? W.JustificationValues.Both : W.JustificationValues.Left
                };
            }
        }
        public Borders Borders => new Borders(p);
    }

    public interface IWTextRange : IParagraphItem
    {
        string Text { get; set; }
        WCharacterFormat CharacterFormat { get; }
        IWTextRange ApplyCharacterFormat(WCharacterFormat format);
    }

    public class WTextRange : IWTextRange
    {
        internal readonly WordDocument Doc; internal readonly W.Run X;
        public WTextRange(IWordDocument doc) : this((WordDocument)doc, new W.Run()) { }
        internal WTextRange(WordDocument doc, W.Run x) { Doc = doc; X = x; }
        public string Text
        {
            get => string.Concat(X.ChildElements.Select(e => e is W.Text t ? t.Text : e is W.Break ? "\n" : e is W.TabChar ? "\t" : ""));
            set => SetText(X, value);
        }
        internal static void SetText(W.Run r, string text)
        {
            foreach (var e in r.ChildElements.Where(e => !(e is W.RunProperties)).ToList()) e.Remove();
            var lines = (text ?? "").Replace("\r\n", "\n").Replace('\r', '\n').Replace('\v', '\n').Split('\n');
            for (int i = 0; i < lines.Length; i++)
            {
                if (i > 0) r.Append(new W.Break());
                r.Append(new W.Text(lines[i]) { Space = SpaceProcessingModeValues.Preserve });
            }
        }
        public WCharacterFormat CharacterFormat => new WCharacterFormat(X);
        public WParagraph OwnerParagraph => X.Parent is W.Paragraph p ? new WParagraph(Doc, p) : null;
        /// <summary>Gives the run every property that the format holds.</summary>
        public IWTextRange ApplyCharacterFormat(WCharacterFormat format)
        {
            if (format != null) format.CopyTo(CharacterFormat);
            return this;
        }
    }

    /// <summary>Character format: of a run (written to its properties), or free-standing (kept, then applied to runs).</summary>
    public class WCharacterFormat
    {
        readonly W.Run run;
        bool? bold, italic; float? size; string font; Color? color; UnderlineStyle? underline;
        public WCharacterFormat(IWordDocument doc) { }
        internal WCharacterFormat(W.Run r) { run = r; }
        W.RunProperties P => run.RunProperties ?? run.PrependChild(new W.RunProperties());

        public bool Bold
        {
            get => run != null ? P.Bold != null && (P.Bold.Val == null || P.Bold.Val.Value) : bold ?? false;
            set { if (run != null) { P.Bold = value ? new W.Bold() : new W.Bold { Val = false }; } else bold = value; }
        }
        public bool Italic
        {
            get => run != null ? P.Italic != null && (P.Italic.Val == null || P.Italic.Val.Value) : italic ?? false;
            set { if (run != null) { P.Italic = value ? new W.Italic() : new W.Italic { Val = false }; } else italic = value; }
        }
        public float FontSize
        {
            get => run != null ? (P.FontSize?.Val != null ? float.Parse(P.FontSize.Val.Value, System.Globalization.CultureInfo.InvariantCulture) / 2 : 10) : size ?? 10;
            set { if (run != null) P.FontSize = new W.FontSize { Val = ((int)Math.Round(value * 2)).ToString() }; else size = value; }
        }
        public string FontName
        {
            get => run != null ? P.RunFonts?.Ascii?.Value ?? "Times New Roman" : font ?? "Times New Roman";
            set { if (run != null) P.RunFonts = new W.RunFonts { Ascii = value, HighAnsi = value, ComplexScript = value }; else font = value; }
        }
        public Color TextColor
        {
            get => run != null ? (P.Color?.Val?.Value is string c && c != "auto" ? ColorTranslator.FromHtml("#" + c) : Color.Black) : color ?? Color.Black;
            set { if (run != null) P.Color = new W.Color { Val = CellFormat.Hex(value) }; else color = value; }
        }
        public UnderlineStyle UnderlineStyle
        {
            get => run != null ? (P.Underline?.Val == null || P.Underline.Val.Value == W.UnderlineValues.None ? UnderlineStyle.None
                : P.Underline.Val.Value == W.UnderlineValues.Double ? UnderlineStyle.Double : UnderlineStyle.Single) : underline ?? UnderlineStyle.None;
            set
            {
                if (run == null) { underline = value; return; }
                P.Underline = new W.Underline { Val = value == UnderlineStyle.None ? W.UnderlineValues.None : value == UnderlineStyle.Double ? W.UnderlineValues.Double
                    : value == UnderlineStyle.Words ? W.UnderlineValues.Words : value == UnderlineStyle.Dotted ? W.UnderlineValues.Dotted : value == UnderlineStyle.Thick ? W.UnderlineValues.Thick : W.UnderlineValues.Single };
            }
        }

        internal void CopyTo(WCharacterFormat to)
        {
            if (run != null) { var pr = run.RunProperties; if (pr != null) to.run.RunProperties = (W.RunProperties)pr.CloneNode(true); return; }
            if (bold.HasValue) to.Bold = bold.Value;
            if (italic.HasValue) to.Italic = italic.Value;
            if (size.HasValue) to.FontSize = size.Value;
            if (font != null) to.FontName = font;
            if (color.HasValue) to.TextColor = color.Value;
            if (underline.HasValue) to.UnderlineStyle = underline.Value;
        }
    }

    /// <summary>Moves to a bookmark of the document and inserts text there; each insert goes after the one before.</summary>
    public class BookmarksNavigator
    {
        readonly WordDocument doc; OpenXmlElement cursor;
        public BookmarksNavigator(IWordDocument document) { doc = (WordDocument)document; }

        public void MoveToBookmark(string bookmarkName) => MoveToBookmark(bookmarkName, true, true);
        /// <summary>
        /// isAfter is ignored in this stub, so text always goes after the chosen bookmark start or
        /// end, while DocIO uses it to put the cursor before or after that mark.
        /// </summary>
        public void MoveToBookmark(string bookmarkName, bool isStart, bool isAfter)
        {
            var start = doc.Package.MainDocumentPart.Document.Descendants<W.BookmarkStart>()
                .FirstOrDefault(b => string.Equals(b.Name?.Value, bookmarkName, StringComparison.OrdinalIgnoreCase));
            if (start == null) throw new ArgumentException("Bookmark " + bookmarkName + " does not exist in the document.");
            OpenXmlElement at = start;
            if (!isStart) at = doc.Package.MainDocumentPart.Document.Descendants<W.BookmarkEnd>().FirstOrDefault(e => e.Id?.Value == start.Id?.Value) ?? (OpenXmlElement)start;
            cursor = at;
        }

        public IWTextRange InsertText(string text) => InsertText(text, true);
        public IWTextRange InsertText(string text, bool saveFormatting)
        {
            if (cursor == null) throw new InvalidOperationException("No bookmark is selected: call MoveToBookmark first.");
            var r = new W.Run(); WTextRange.SetText(r, text);
            if (cursor.Parent is W.Paragraph || cursor.Parent is W.Hyperlink || cursor.Parent is W.SimpleField)
            {
                // takes the look of the template's text at the bookmark
                var near = cursor.ElementsAfter().OfType<W.Run>().FirstOrDefault() ?? cursor.ElementsBefore().OfType<W.Run>().LastOrDefault();
                if (saveFormatting && near?.RunProperties != null) r.RunProperties = (W.RunProperties)near.RunProperties.CloneNode(true);
                cursor.InsertAfterSelf(r);
            }
            else
            {
                // a bookmark between paragraphs or cells: the text goes at the start of the next paragraph
                var p = cursor.ElementsAfter().SelectMany(e => e is W.Paragraph wp ? new[] { wp } : e.Descendants<W.Paragraph>()).FirstOrDefault();
                if (p == null) { p = new W.Paragraph(); cursor.InsertAfterSelf(p); }
                var pp = p.ParagraphProperties;
                if (pp != null) pp.InsertAfterSelf(r); else p.PrependChild(r);
            }
            cursor = r;
            return new WTextRange(doc, r);
        }
    }
}

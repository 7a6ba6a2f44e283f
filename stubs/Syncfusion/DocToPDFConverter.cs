// Stand-in for Syncfusion DocToPDFConverter / DocIORenderer (not to be had here): lays out a Word document's
// paragraphs and tables (text, bold/italic, size, alignment, column widths, borders) on A4 pages through PDFsharp.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using DocumentFormat.OpenXml;
using PdfSharp.Drawing;
using Syncfusion.DocIO.DLS;
using Syncfusion.Pdf;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace Syncfusion.DocToPDFConverter
{
    public class DocToPDFConverter : IDisposable
    {
        public PdfDocument ConvertToPDF(WordDocument document) => new DocRenderer().Render(document);
        public PdfDocument ConvertToPDF(string fileName) { using (var d = new WordDocument(fileName)) return ConvertToPDF(d); }
        /// <summary>
        /// Dispose has an empty body in this stub, whereas the Syncfusion converter releases its
        /// rendering resources there.
        /// </summary>
        public void Dispose() { }
    }

    /// <summary>Writes the body top to bottom; a table row or a text line that does not fit starts a new page.</summary>
    internal class DocRenderer
    {
        class Seg { public string Text; public XFont Font; public bool Underline; }
        class Line { public List<Seg> Segs = new List<Seg>(); public double Width, Height = 12; public string Align = "left"; }

        const double M = 50; // page margin in points
        PdfDocument pdf; XGraphics g; double y, pageW, pageH;

        public PdfDocument Render(WordDocument doc)
        {
            pdf = new PdfDocument();
            var sp = doc.XBody.GetFirstChild<W.SectionProperties>();
            var size = sp?.GetFirstChild<W.PageSize>();
            pageW = size?.Width != null ? size.Width.Value / 20.0 : 595; pageH = size?.Height != null ? size.Height.Value / 20.0 : 842;
            NewPage();
            foreach (var e in doc.XBody.ChildElements)
            {
                // Only top-level paragraphs and tables are drawn. Other body elements, such as
                // block content controls, are skipped, whereas the Syncfusion renderer also lays
                // out content controls.
                if (e is W.Paragraph p) DrawLines(Layout(p, pageW - 2 * M), M, pageW - 2 * M);
                else if (e is W.Table t) DrawTable(t, M, pageW - 2 * M);
            }
            g.Dispose();
            return pdf;
        }

        void NewPage()
        {
            g?.Dispose();
            var page = pdf.Doc.AddPage(); page.Width = XUnit.FromPoint(pageW); page.Height = XUnit.FromPoint(pageH);
            g = XGraphics.FromPdfPage(page); y = M;
        }

        /// <summary>
        /// Face, size and weight come only from the run's own properties or the paragraph mark's.
        /// Without them the font falls back to Arial at 10 points. Styles and document defaults are
        /// never consulted, unlike Syncfusion, which resolves formatting through the style
        /// hierarchy.
        /// </summary>
        static XFont Font(W.RunProperties rp, W.ParagraphProperties pp)
        {
            var mark = pp?.ParagraphMarkRunProperties;
            string name = rp?.RunFonts?.Ascii?.Value ?? mark?.GetFirstChild<W.RunFonts>()?.Ascii?.Value ?? "Arial";
            var sz = rp?.FontSize?.Val?.Value ?? mark?.GetFirstChild<W.FontSize>()?.Val?.Value;
            double size = sz != null ? double.Parse(sz, CultureInfo.InvariantCulture) / 2 : 10;
            bool bold = On(rp?.Bold) ?? On(mark?.GetFirstChild<W.Bold>()) ?? false, italic = On(rp?.Italic) ?? false;
            return new XFont(name, size, bold ? italic ? XFontStyleEx.BoldItalic : XFontStyleEx.Bold : italic ? XFontStyleEx.Italic : XFontStyleEx.Regular);
        }
        static bool? On(W.OnOffType b) => b == null ? (bool?)null : b.Val == null || b.Val.Value;

        /// <summary>Breaks a paragraph's runs into lines of at most the given width, word by word.</summary>
        List<Line> Layout(W.Paragraph p, double width)
        {
            var pp = p.ParagraphProperties; var lines = new List<Line>(); var line = new Line();
            var j = pp?.Justification?.Val?.Value;
            string align = j == W.JustificationValues.Center ? "center" : j == W.JustificationValues.Right || j == W.JustificationValues.End ? "right" : "left";
            void Flush() { line.Align = align; lines.Add(line); line = new Line(); }
            var empty = Font(null, pp);
            foreach (var r in p.Descendants<W.Run>())
            {
                var f = Font(r.RunProperties, pp); bool ul = r.RunProperties?.Underline?.Val != null && r.RunProperties.Underline.Val.Value != W.UnderlineValues.None;
                foreach (var c in r.ChildElements)
                {
                    if (c is W.Break br)
                    {
                        if (br.Type?.Value == W.BreakValues.Page) { Flush(); lines.Add(null); } else Flush();
                        continue;
                    }
                    var text = c is W.Text t ? t.Text : c is W.TabChar ? "    " : null;
                    if (text == null) continue;
                    foreach (var word in System.Text.RegularExpressions.Regex.Split(text, @"(?<=\s)"))
                    {
                        if (word.Length == 0) continue;
                        double w = g.MeasureString(word, f).Width;
                        if (line.Width + w > width && line.Segs.Count > 0 && word.Trim().Length > 0) Flush();
                        line.Segs.Add(new Seg { Text = word, Font = f, Underline = ul }); line.Width += w;
                        line.Height = Math.Max(line.Height, f.GetHeight() * 1.15);
                    }
                }
            }
            if (line.Segs.Count == 0) line.Height = Math.Max(empty.GetHeight() * 1.15, 1);
            Flush();
            var after = pp?.SpacingBetweenLines?.After?.Value;
            if (after != null && lines.Count > 0 && lines[lines.Count - 1] != null) lines[lines.Count - 1].Height += int.Parse(after) / 20.0;
            return lines;
        }

        void DrawLines(List<Line> lines, double x, double width)
        {
            foreach (var l in lines)
            {
                if (l == null) { NewPage(); continue; }
                if (y + l.Height > pageH - M) NewPage();
                DrawLine(l, x, y, width); y += l.Height;
            }
        }

        void DrawLine(Line l, double x, double top, double width)
        {
            double cx = x + (l.Align == "center" ? (width - l.Width) / 2 : l.Align == "right" ? width - l.Width : 0);
            foreach (var s in l.Segs)
            {
                var w = g.MeasureString(s.Text, s.Font).Width;
                g.DrawString(s.Text, s.Font, XBrushes.Black, cx, top + s.Font.GetHeight() * 0.85);
                if (s.Underline) g.DrawLine(XPens.Black, cx, top + s.Font.GetHeight() * 0.95, cx + w, top + s.Font.GetHeight() * 0.95);
                cx += w;
            }
        }

        /// <summary>Column widths from the table grid (scaled down to the page), each row as high as its fullest cell.</summary>
        void DrawTable(W.Table t, double x, double width)
        {
            var grid = t.GetFirstChild<W.TableGrid>()?.Elements<W.GridColumn>().Select(c => c.Width != null ? double.Parse(c.Width.Value, CultureInfo.InvariantCulture) / 20 : 0).ToList() ?? new List<double>();
            int cols = Math.Max(grid.Count, t.Elements<W.TableRow>().Select(r => r.Elements<W.TableCell>().Sum(c => c.TableCellProperties?.GridSpan?.Val?.Value ?? 1)).DefaultIfEmpty(1).Max());
            while (grid.Count < cols) grid.Add(0);
            double known = grid.Sum(); int unknown = grid.Count(w => w <= 0);
            if (unknown > 0) { double rest = Math.Max(width - known, unknown * 30) / unknown; for (int i = 0; i < grid.Count; i++) if (grid[i] <= 0) grid[i] = rest; }
            double scale = Math.Min(1, width / grid.Sum());
            var borders = t.GetFirstChild<W.TableProperties>()?.TableBorders;
            // Borders are all or nothing. A full 0.5-point black rectangle goes round every cell
            // when the table has no border settings, or when any of its borders is not none or
            // nil. Cell borders, colours and widths are ignored, whereas Syncfusion draws each
            // border as set.
            bool lined = borders == null || borders.ChildElements.OfType<W.BorderType>().Any(b => b.Val == null || (b.Val.Value != W.BorderValues.None && b.Val.Value != W.BorderValues.Nil));
            const double pad = 3;
            foreach (var row in t.Elements<W.TableRow>())
            {
                var cells = new List<(double x, double w, List<Line> lines)>(); int col = 0; double cx = x;
                foreach (var c in row.Elements<W.TableCell>())
                {
                    int span = c.TableCellProperties?.GridSpan?.Val?.Value ?? 1;
                    double w = grid.Skip(col).Take(span).Sum() * scale; col += span;
                    var lines = c.Descendants<W.Paragraph>().SelectMany(p => Layout(p, Math.Max(w - 2 * pad, 10))).Where(l => l != null).ToList();
                    cells.Add((cx, w, lines)); cx += w;
                }
                double h = Math.Max(cells.Select(c => c.lines.Sum(l => l.Height)).DefaultIfEmpty(0).Max() + 2 * pad, 14);
                var rh = row.TableRowProperties?.GetFirstChild<W.TableRowHeight>()?.Val?.Value;
                if (rh != null) h = Math.Max(h, rh.Value / 20.0);
                if (y + h > pageH - M && y > M) NewPage();
                foreach (var c in cells)
                {
                    double ly = y + pad;
                    foreach (var l in c.lines) { DrawLine(l, c.x + pad, ly, c.w - 2 * pad); ly += l.Height; }
                    if (lined) g.DrawRectangle(new XPen(XColors.Black, 0.5), c.x, y, c.w, h);
                }
                y += h;
            }
        }
    }
}

namespace Syncfusion.DocIORenderer
{
    /// <summary>The newer name of the same converter.</summary>
    public class DocIORenderer : IDisposable
    {
        public PdfDocument ConvertToPDF(WordDocument document) => new DocToPDFConverter.DocToPDFConverter().ConvertToPDF(document);
        public void Dispose() { }
    }
}

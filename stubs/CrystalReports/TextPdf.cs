// Stand-in part of Crystal Reports' export (the renderer is not to be had here): writes a report's plain text to
// A4 PDF pages through PDFsharp, in a monospaced font so that the tab-separated rows stay readable.
using System;
using System.IO;
using PdfSharp.Drawing;
using PdfSharp.Fonts;

namespace CrystalDecisions.CrystalReports.Engine
{
    internal class TextPdf : IFontResolver
    {
        internal static void Write(string text, string fileName)
        {
            lock (typeof(TextPdf))
                if (GlobalFontSettings.FontResolver == null && Environment.OSVersion.Platform == PlatformID.Unix) GlobalFontSettings.FontResolver = new TextPdf();
            using (var doc = new PdfSharp.Pdf.PdfDocument())
            {
                var font = new XFont("Courier New", 8, XFontStyleEx.Regular); XGraphics g = null; double y = 0;
                foreach (var raw in text.Replace("\r", "").Split('\n'))
                {
                    var line = raw.Replace("\t", " | ");
                    do
                    {
                        if (g == null || y > 800) { g?.Dispose(); g = XGraphics.FromPdfPage(doc.AddPage()); y = 40; }
                        var part = line.Length > 110 ? line.Substring(0, 110) : line; line = line.Substring(part.Length);
                        g.DrawString(part, font, XBrushes.Black, 30, y); y += 10;
                    } while (line.Length > 0);
                }
                g?.Dispose();
                doc.Save(fileName);
            }
        }
        public FontResolverInfo ResolveTypeface(string familyName, bool isBold, bool isItalic) => new FontResolverInfo("DejaVuSansMono");
        public byte[] GetFont(string faceName) =>
            File.ReadAllBytes(File.Exists("/usr/share/fonts/truetype/dejavu/DejaVuSansMono.ttf") ? "/usr/share/fonts/truetype/dejavu/DejaVuSansMono.ttf" : "/usr/share/fonts/truetype/liberation/LiberationMono-Regular.ttf");
    }
}

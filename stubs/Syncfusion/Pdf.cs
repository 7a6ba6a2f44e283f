// Stand-in for Syncfusion.Pdf (PdfDocument, PdfLoadedDocument and its security, not to be had here): a PDF is
// made, opened (with its password), re-secured and saved through PDFsharp.
using System;
using System.IO;
using PdfSharp.Fonts;
using PdfSharp.Pdf.IO;
using Sharp = PdfSharp.Pdf;

namespace Syncfusion.Pdf
{
    /// <summary>A PDF made here (by the DocToPDFConverter stand-in).</summary>
    public class PdfDocument : IDisposable
    {
        internal Sharp.PdfDocument Doc;
        public PdfDocument() { PdfFonts.Register(); Doc = new Sharp.PdfDocument(); }
        internal PdfDocument(Sharp.PdfDocument doc) { Doc = doc; }
        public int PageCount => Doc.PageCount;
        public void Save(string fileName) => Doc.Save(fileName);
        public void Save(Stream stream) => Doc.Save(stream, false);
        public void Close(bool completely) => Close();
        public void Close() { Doc?.Dispose(); Doc = null; }
        public void Dispose() => Close();
    }

    /// <summary>Finds the fonts a document names among this machine's TrueType fonts: DejaVu (Debian's
    /// fonts-dejavu-core, which also has the rupee sign), sans, serif or mono by the family's name.</summary>
    internal class PdfFonts : IFontResolver
    {
        static readonly object gate = new object();
        internal static void Register()
        {
            lock (gate)
                if (GlobalFontSettings.FontResolver == null && Environment.OSVersion.Platform == PlatformID.Unix)
                    GlobalFontSettings.FontResolver = new PdfFonts();
        }
        const string Dir = "/usr/share/fonts/truetype/dejavu/";
        public FontResolverInfo ResolveTypeface(string familyName, bool isBold, bool isItalic)
        {
            var f = (familyName ?? "").ToLowerInvariant();
            bool mono = f.Contains("courier") || f.Contains("mono") || f.Contains("consol");
            bool serif = !mono && (f.Contains("times") || f.Contains("serif") && !f.Contains("sans") || f.Contains("cambria") || f.Contains("georgia") || f.Contains("garamond") || f.Contains("book"));
            var slant = serif ? "Italic" : "Oblique";
            var face = (mono ? "DejaVuSansMono" : serif ? "DejaVuSerif" : "DejaVuSans") + (isBold || isItalic ? "-" : "") + (isBold ? "Bold" : "") + (isItalic ? slant : "");
            return new FontResolverInfo(face);
        }
        public byte[] GetFont(string faceName)
        {
            var p = Dir + faceName + ".ttf";
            if (!File.Exists(p)) p = Dir + "DejaVuSans.ttf";
            if (!File.Exists(p)) p = Directory.GetFiles("/usr/share/fonts", "*.ttf", SearchOption.AllDirectories)[0];
            return File.ReadAllBytes(p);
        }
    }
}

namespace Syncfusion.Pdf.Security
{
    [Flags] public enum PdfPermissionsFlags { Default = 0, Print = 4, EditContent = 8, CopyContent = 16, EditAnnotations = 32, FillFields = 256, AccessibilityCopyContent = 512, AssembleDocument = 1024, FullQualityPrint = 2048 }

    /// <summary>The passwords and permissions a loaded PDF is saved with; empty passwords save it unencrypted.</summary>
    public class PdfSecurity
    {
        public PdfPermissionsFlags Permissions { get; set; }
        public string UserPassword { get; set; } = "";
        public string OwnerPassword { get; set; } = "";
    }
}

namespace Syncfusion.Pdf.Parsing
{
    using Syncfusion.Pdf.Security;

    /// <summary>An existing PDF, opened (decrypted with its password) for saving again.</summary>
    public class PdfLoadedDocument : IDisposable
    {
        Sharp.PdfDocument doc;
        public PdfLoadedDocument(string file) : this(file, null) { }
        public PdfLoadedDocument(string file, string password)
        {
            PdfFonts.Register();
            if (string.IsNullOrEmpty(password)) doc = PdfReader.Open(file, PdfDocumentOpenMode.Modify);
            else
                try { doc = PdfReader.Open(file, password, PdfDocumentOpenMode.Modify); }
                catch (PdfReaderException)
                {
                    // the user password opens the pages only: they are copied into a new, unprotected document
                    doc = new Sharp.PdfDocument();
                    using (var src = PdfReader.Open(file, password, PdfDocumentOpenMode.Import))
                        foreach (var page in src.Pages) doc.AddPage(page);
                }
            Security = new PdfSecurity { UserPassword = password ?? "", OwnerPassword = password ?? "" };
        }
        public PdfSecurity Security { get; }
        public int PageCount => doc.PageCount;

        void Secure()
        {
            if (string.IsNullOrEmpty(Security.UserPassword) && string.IsNullOrEmpty(Security.OwnerPassword))
                doc.SecurityHandler.SetEncryptionToNoneAndResetPasswords();
            else { doc.SecuritySettings.UserPassword = Security.UserPassword; doc.SecuritySettings.OwnerPassword = Security.OwnerPassword; }
        }
        public void Save(string fileName) { Secure(); doc.Save(fileName); }
        public void Save(Stream stream) { Secure(); doc.Save(stream, false); }
        public void Close(bool completely) => Close();
        public void Close() { doc?.Dispose(); doc = null; }
        public void Dispose() => Close();
    }
}

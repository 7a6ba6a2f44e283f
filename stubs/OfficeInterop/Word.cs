// Stand-in for Microsoft.Office.Interop.Word (Word, a host program; no COM here): documents are opened, searched
// and replaced, saved as .docx or as PDF through the Syncfusion stand-in (DocumentFormat.OpenXml, PDFsharp).
// Windows, selection and view settings are kept as plain values; nothing is shown. CreateObject("Word.Application")
// finds Application through its ProgId.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;

namespace Microsoft.Office.Interop.Word
{
    public enum WdFindWrap { wdFindStop = 0, wdFindContinue = 1, wdFindAsk = 2 }
    public enum WdGoToItem { wdGoToBookmark = -1, wdGoToSection = 0, wdGoToPage = 1, wdGoToTable = 2, wdGoToLine = 3 }
    public enum WdGoToDirection { wdGoToLast = -1, wdGoToFirst = 1, wdGoToAbsolute = 1, wdGoToNext = 2, wdGoToRelative = 2, wdGoToPrevious = 3 }
    public enum WdReplace { wdReplaceNone = 0, wdReplaceOne = 1, wdReplaceAll = 2 }
    public enum WdSaveFormat { wdFormatDocument = 0, wdFormatTemplate = 1, wdFormatText = 2, wdFormatRTF = 6, wdFormatDocumentDefault = 16, wdFormatPDF = 17, wdFormatXMLDocument = 12 }
    public enum WdUnits { wdCharacter = 1, wdWord = 2, wdSentence = 3, wdParagraph = 4, wdLine = 5, wdStory = 6 }
    public enum WdParagraphAlignment { wdAlignParagraphLeft = 0, wdAlignParagraphCenter = 1, wdAlignParagraphRight = 2, wdAlignParagraphJustify = 3 }
    public enum WdLineSpacing { wdLineSpaceSingle = 0, wdLineSpace1pt5 = 1, wdLineSpaceDouble = 2 }

    public class Options { public bool CheckSpellingAsYouType { get; set; } public bool CheckGrammarAsYouType { get; set; } }
    public class Font { public int Bold { get; set; } public float Size { get; set; } public string Name { get; set; } = ""; }
    public class FormField { public string Name { get; set; } = ""; public string Result { get; set; } = ""; }

    [ComVisible(true), ProgId("Word.Application")]
    public class Application
    {
        public Application() { Documents = new Documents(this); }
        public Documents Documents { get; }
        public Document ActiveDocument { get; internal set; }
        public Window ActiveWindow => ActiveDocument?.ActiveWindow;
        public Selection Selection => ActiveWindow?.Selection;
        public Options Options { get; } = new Options();
        /// <summary>
        /// Activate does nothing in this stub, while Word brings its window to the front.
        /// </summary>
        public bool Visible { get; set; }
        public bool ScreenUpdating { get; set; } = true;
        public object DisplayAlerts { get; set; }
        public void Activate() { }
        public void Quit(object SaveChanges = null, object OriginalFormat = null, object RouteDocument = null)
        {
            // Only the open documents are closed here, each with the same SaveChanges value, and
            // nothing else ends, whereas Word's Quit also shuts Word itself down.
            foreach (var d in new List<Document>(Documents.List)) d.Close(SaveChanges);
        }
    }

    public class ApplicationClass : Application { }

    public class Documents : IEnumerable
    {
        readonly Application app; internal readonly List<Document> List = new List<Document>();
        internal Documents(Application a) { app = a; }
        public int Count => List.Count;
        /// <summary>
        /// Only a 1-based number is accepted as the index here, while Word's Documents also takes a
        /// document's name.
        /// </summary>
        public Document this[object index] => List[Convert.ToInt32(index) - 1];
        public IEnumerator GetEnumerator() => List.GetEnumerator();

        /// <summary>Opens a Word document (.docx content, whatever the extension) for editing.</summary>
        public Document Open(object FileName, object ConfirmConversions = null, object ReadOnly = null, object AddToRecentFiles = null,
            object PasswordDocument = null, object PasswordTemplate = null, object Revert = null, object WritePasswordDocument = null,
            object WritePasswordTemplate = null, object Format = null, object Encoding = null, object Visible = null,
            object OpenAndRepair = null, object DocumentDirection = null, object NoEncodingDialog = null, object XMLTransform = null)
            => Add(new Document(app, Convert.ToString(FileName), new WordDocument(Convert.ToString(FileName), FormatType.Automatic)));

        /// <summary>A new document, from a template when one is named.</summary>
        public Document Add(object Template = null, object NewTemplate = null, object DocumentType = null, object Visible = null)
        {
            var t = Convert.ToString(Template);
            return Add(new Document(app, "", string.IsNullOrEmpty(t) ? new WordDocument() : new WordDocument(t, FormatType.Automatic)));
        }
        Document Add(Document d) { List.Add(d); app.ActiveDocument = d; return d; }
    }

    public class Document
    {
        internal WordDocument Doc; string path;
        internal Document(Application app, string fileName, WordDocument doc) { Application = app; path = fileName; Doc = doc; ActiveWindow = new Window(this); }
        public Document() : this(new Application(), "", new WordDocument()) { }
        public Application Application { get; }
        public Window ActiveWindow { get; }
        public Document Words => this; // Words.Application: the one member the callers take from it
        public string FullName => path;
        public string Name => Path.GetFileName(path);
        public void Activate() => Application.ActiveDocument = this;

        /// <summary>
        /// With no file name yet this stub throws, where Word would show its Save As dialog, and it
        /// always writes .docx, where Word keeps the document's own format.
        /// </summary>
        public void Save() { if (path == "") throw new InvalidOperationException("The document has no file name yet: use SaveAs."); Doc.Save(path, FormatType.Docx); }
        public void SaveAs(object FileName = null, object FileFormat = null, object LockComments = null, object Password = null, object AddToRecentFiles = null,
            object WritePassword = null, object ReadOnlyRecommended = null, object EmbedTrueTypeFonts = null, object SaveNativePictureFormat = null,
            object SaveFormsData = null, object SaveAsAOCELetter = null, object Encoding = null, object InsertLineBreaks = null,
            object AllowSubstitutions = null, object LineEnding = null, object AddBiDiMarks = null)
            => SaveAs2(FileName, FileFormat);
        /// <summary>Saves as .docx, or as PDF for wdFormatPDF.</summary>
        public void SaveAs2(object FileName = null, object FileFormat = null, object LockComments = null, object Password = null, object AddToRecentFiles = null,
            object WritePassword = null, object ReadOnlyRecommended = null, object EmbedTrueTypeFonts = null, object SaveNativePictureFormat = null,
            object SaveFormsData = null, object SaveAsAOCELetter = null, object Encoding = null, object InsertLineBreaks = null,
            object AllowSubstitutions = null, object LineEnding = null, object AddBiDiMarks = null, object CompatibilityMode = null)
        {
            var file = FileName == null ? path : Convert.ToString(FileName);
            // Every format other than wdFormatPDF, text and RTF included, is written as .docx
            // here, unlike Word, and the remaining arguments are ignored.
            if (FileFormat != null && Convert.ToInt32(FileFormat) == (int)WdSaveFormat.wdFormatPDF)
            {
                using (var pdf = new Syncfusion.DocToPDFConverter.DocToPDFConverter().ConvertToPDF(Doc)) pdf.Save(file);
                return;
            }
            Doc.Save(file, FormatType.Docx); path = file;
        }
        public void Close(object SaveChanges = null, object OriginalFormat = null, object RouteDocument = null)
        {
            // Here null or wdPromptToSaveChanges (-2) closes without saving, where Word would ask
            // the user first.
            if (SaveChanges != null && (SaveChanges is bool b ? b : Convert.ToInt32(SaveChanges) == -1) && path != "") Save();
            Doc.Close(); Application.Documents.List.Remove(this);
            if (Application.ActiveDocument == this) Application.ActiveDocument = null;
        }
    }

    public class Window
    {
        internal Window(Document d) { Selection = new Selection(d); }
        public bool DocumentMap { get; set; }
        public bool Visible { get; set; }
        public Selection Selection { get; }
    }

    /// <summary>The insertion point: GoTo keeps where it was sent; Find searches the whole document.</summary>
    public class Selection
    {
        internal Selection(Document d) { Find = new Find(d); }
        public Find Find { get; }
        /// <summary>
        /// GoTo moves nothing in this stub and hands back the Selection itself, where Word moves
        /// the selection and returns a Range.
        /// </summary>
        public object GoTo(object What = null, object Which = null, object Count = null, object Name = null) => this;
    }

    public class Replacement
    {
        public string Text { get; set; } = "";
        public void ClearFormatting() { }
    }

    /// <summary>Find and replace over the document's text (WordDocument.Replace of the Syncfusion stand-in).</summary>
    public class Find
    {
        readonly Document doc;
        internal Find(Document d) { doc = d; }
        public string Text { get; set; } = "";
        public Replacement Replacement { get; } = new Replacement();
        public bool Forward { get; set; } = true;
        public WdFindWrap Wrap { get; set; }
        public bool Format { get; set; }
        public bool MatchCase { get; set; }
        public bool MatchWholeWord { get; set; }
        public bool MatchWildcards { get; set; }
        public bool MatchSoundsLike { get; set; }
        public bool MatchAllWordForms { get; set; }
        public void ClearFormatting() { }

        /// <summary>True when the text is found; with Replace one or all, it is replaced too.</summary>
        public bool Execute(object FindText = null, object MatchCase = null, object MatchWholeWord = null, object MatchWildcards = null,
            object MatchSoundsLike = null, object MatchAllWordForms = null, object Forward = null, object Wrap = null, object Format = null,
            object ReplaceWith = null, object Replace = null, object MatchKashida = null, object MatchDiacritics = null,
            object MatchAlefHamza = null, object MatchControl = null)
        {
            var text = FindText != null ? Convert.ToString(FindText) : Text;
            bool mc = MatchCase != null ? Convert.ToBoolean(MatchCase) : this.MatchCase, ww = MatchWholeWord != null ? Convert.ToBoolean(MatchWholeWord) : this.MatchWholeWord;
            // Wildcards, sounds-like, word forms, Forward, Wrap and Format are ignored, and every
            // paragraph of the body, headers and footers is searched, while Word searches from the
            // selection and moves the selection onto the match.
            var rx = new System.Text.RegularExpressions.Regex((ww ? @"\b" : "") + System.Text.RegularExpressions.Regex.Escape(text) + (ww ? @"\b" : ""), mc ? 0 : System.Text.RegularExpressions.RegexOptions.IgnoreCase);
            var mode = Replace == null ? WdReplace.wdReplaceNone : (WdReplace)Convert.ToInt32(Replace);
            var with = ReplaceWith != null ? Convert.ToString(ReplaceWith) : Replacement.Text;
            int left = mode == WdReplace.wdReplaceAll ? int.MaxValue : 1, done = 0;
            foreach (var p in doc.Doc.AllParagraphs())
            {
                var para = new WParagraph(doc.Doc, p);
                if (mode == WdReplace.wdReplaceNone) { if (rx.IsMatch(para.Text)) return true; continue; }
                done += para.ReplaceText(rx, with, left - done);
                if (done >= left) break;
            }
            return done > 0;
        }
    }
}

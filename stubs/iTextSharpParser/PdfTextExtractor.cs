// Stand-in for iTextSharp's PdfTextExtractor (iTextSharp.text.pdf.parser): it copies the page out of
// the iTextSharp reader into a one-page PDF and hands it to PdfPig, which reads the text line by line
// in the order the page draws it.
using System.IO;
using UglyToad.PdfPig.DocumentLayoutAnalysis.TextExtractor;

namespace iTextSharp.text.pdf.parser
{
    public static class PdfTextExtractor
    {
        public static string GetTextFromPage(PdfReader reader, int pageNumber, SimpleTextExtractionStrategy strategy)
        {
            byte[] onePage;
            using (var ms = new MemoryStream())
            {
                var document = new Document(reader.GetPageSizeWithRotation(pageNumber));
                var copy = new PdfCopy(document, ms);
                document.Open();
                copy.AddPage(copy.GetImportedPage(reader, pageNumber));
                document.Close();
                onePage = ms.ToArray();
            }

            using (var pdf = UglyToad.PdfPig.PdfDocument.Open(onePage))
            {
                strategy.AppendPage(ContentOrderTextExtractor.GetText(pdf.GetPage(1)));
            }
            return strategy.GetResultantText();
        }
    }
}

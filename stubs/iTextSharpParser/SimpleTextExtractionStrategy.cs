// Stand-in for iTextSharp's SimpleTextExtractionStrategy (iTextSharp.text.pdf.parser): it keeps the
// text of every page read through it, in the order read, as the callers expect of one instance.
using System.Text;

namespace iTextSharp.text.pdf.parser
{
    public class SimpleTextExtractionStrategy
    {
        private readonly StringBuilder result = new StringBuilder();

        internal void AppendPage(string text)
        {
            if (result.Length > 0 && text.Length > 0)
                result.Append('\n');
            result.Append(text);
        }

        public virtual string GetResultantText()
        {
            return result.ToString();
        }
    }
}

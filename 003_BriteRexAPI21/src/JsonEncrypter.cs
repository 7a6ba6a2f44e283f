// Reads an AIS JSON file downloaded from the income-tax portal. Written from its callers (the
// main program's AIS import and capital-gain screens). A file that is plain JSON is returned as
// it is; the portal's password-protected file is not decrypted by this build.
using System;
using System.IO;

namespace BriteRex.API21
{
    public class JsonEncrypter
    {
        /// <summary>
        /// Returns the JSON text of the file. The password is the one the portal protects the
        /// file with; a file that is not plain JSON raises an exception, which the callers report.
        /// </summary>
        public string GetDecryptedJsonData(string filePath, string password)
        {
            string text = File.ReadAllText(filePath).Trim();
            if (text.StartsWith("{") || text.StartsWith("["))
                return text;
            throw new NotSupportedException("The file " + Path.GetFileName(filePath) +
                " is the income-tax portal's encrypted AIS file, which this build cannot read. Use the AIS JSON in plain form.");
        }
    }
}

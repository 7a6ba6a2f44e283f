using System;

namespace BriteRex.API21
{
    /// <summary>
    /// Checks shared by the return classes (their ShouldSerialize methods) and by the return forms
    /// of the other parts.
    /// </summary>
    public static class Shared
    {
        /// <summary>
        /// Address and name text fit for a return: at least one letter or digit, and otherwise
        /// only spaces and the punctuation an address carries (/ - , . ( ) &amp; # ' : ; _ +).
        /// Null, empty or blank text is not valid, so such a field is left out of the JSON.
        /// </summary>
        public static bool IsValidText(string text)
        {
            if (string.IsNullOrWhiteSpace(text))
                return false;
            bool hasLetterOrDigit = false;
            foreach (char c in text)
            {
                if (char.IsLetterOrDigit(c))
                    hasLetterOrDigit = true;
                else if (c != ' ' && "/-,.()&#':;_+".IndexOf(c) < 0)
                    return false;
            }
            return hasLetterOrDigit;
        }
    }
}

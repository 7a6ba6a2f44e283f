/*
 * Holds a business name, a CodeADA string and an optional Description that is dropped from the
 * JSON when it has no text, while NameOfBusiness and CodeADA are always written.
 */
namespace BriteRex.API21
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PARTA_PLJson
                {

                    public class NatOfBus44ADAJSon
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeADA { get; set; }
                        public string Description { get; set; }
                        /// <summary>
                        /// Json.NET calls this method by name before writing Description. It
                        /// returns false for null or "", so the key is left out. A value of " " or
                        /// any other text is written.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description))
                                return false;
                            else
                                return true;
                        }
                    }
                }
            }
        }
    }
}

/*
 * Holds a business name, a CodeAE string and an optional Description that Json.NET leaves out when
 * it is null or empty. The other two strings are always written, as null when unset.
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
                    public class NatOfBus44AEJson
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeAE { get; set; }
                        public string Description { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so Description is omitted. A string of
                        /// spaces, or any other text, makes it appear.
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

/*
 * Holds a business name, a CodeAD string and an optional Description. Description is omitted from
 * the JSON when it is empty, while the other two strings are always written, as null when unset.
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
                    public class NatOfBus44ADJSon
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeAD { get; set; }
                        public string Description { get; set; }
                        /// <summary>
                        /// Because string.IsNullOrEmpty treats null and "" alike, both leave
                        /// Description out of the output. Whitespace such as " " still counts as
                        /// text and is written.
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

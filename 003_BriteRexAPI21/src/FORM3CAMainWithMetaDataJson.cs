/*
 * Pairs a form data payload with a metadata block for JSON exchange; the metadata presets
 * filingType, refYearType, financialQtr and formName, while refYear stays 0 until the caller sets
 * it.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public class FORM3CAMainWithMetaDataJson
    {
        public class MetadataJson
        {
            public string filingType { get; set; } = "O";
            public string refYearType { get; set; } = "AY";
            public int refYear { get; set; }
            public int financialQtr { get; set; } = 0;
            public string formName { get; set; } = "F3CA-3CD";
        }

        public MetadataJson metadata { get; set; }
        public FORM3CAMainJson data { get; set; }
    }
}

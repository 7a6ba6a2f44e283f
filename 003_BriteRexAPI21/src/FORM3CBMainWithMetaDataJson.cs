/*
 * Wraps a FORM3CBMainJson payload with a metadata header, whose nested type gives defaults to
 * every field except refYear.
 */
using System;

namespace BriteRex.API21
{
    public class FORM3CBMainWithMetaDataJson
    {
        public MetadataJson metadata { get; set; }
        public FORM3CBMainJson data { get; set; }

        public class MetadataJson
        {
            /// <summary>
            /// Has no initializer, so it stays 0 unless set.
            /// </summary>
            public int refYear { get; set; }
            public String filingType { get; set; } = "O";
            public String refYearType { get; set; } = "AY";
            public int financialQtr { get; set; } = 0;
            public string formName { get; set; } = "F3CB-3CD";
        }
    }
}

/*
 * Defines the JSON shape of the VDA schedule: an optional list of transaction rows and two long
 * totals split by head of income. The totals are stored as set and are not summed from the rows
 * here.
 */
using System.Collections.Generic;
using System.Xml.Schema;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Specialized;using System.Reflection;

namespace BriteRex.API21
{   
    public partial class ITR5_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public class ScheduleVDAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                    public long TotIncCapGain { get; set; }//Num_VDA_DtlsTotCapGain
                    public long TotIncBusiness { get; set; }//Num_VDA_DtlsTotBusInc


                    public class ScheduleVDADtlsJson
                    {
                        /// <summary>
                        /// The two dates and HeadUndIncTaxed are plain strings, so no date parsing
                        /// or allowed-value check happens on read or write.
                        /// </summary>
                        public string DateofAcquisition { get; set; }//Val_VDA_Dt_Acctn
                        public string DateofTransfer { get; set; }//Val_VDA_Dt_Trfr
                        public string HeadUndIncTaxed { get; set; }//Enum_VDA_HdUndInc
                        public long AcquisitionCost { get; set; }//Num_VDA_Cstacctn
                        public long ConsidReceived { get; set; }//Num_VDA_CnsdrRcvd
                        public long IncomeFromVDA { get; set; }//Num_VDA_IncFrVDA
                    }
                }
            }

        }
    }
}

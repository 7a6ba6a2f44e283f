/*
 * Defines the JSON shape of the 112A schedule: a list of detail rows and eight long totals beside
 * it. Nothing here computes the totals or checks them against the rows. Json.NET writes whatever
 * values the caller set, so keeping each total in step with its row column is up to the code that
 * fills these objects.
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
                public class Schedule112AJson
                {
                    /// <summary>
                    /// When the list is null the property is left out of the JSON, and a JSON null
                    /// on read is skipped. An empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                    /// <summary>
                    /// The totals are longs with no null handling, so each one is always emitted
                    /// and reads 0 when it was never set.
                    /// </summary>
                    public long SaleValue112A { get; set; }//Sum_11_TotSaleVal_112
                    public long CostAcqWithoutIndx112A { get; set; }//Sum_11_CostAcqWtIndx_112
                    public long AcquisitionCost112A { get; set; }//Sum_11_CostOfAcq_112
                    public long LTCGBeforelowerB1B2112A { get; set; }//Sum_11_LtcgUs112_112
                    public long FairMktValueCapAst112A { get; set; }//Sum_11_FairMktVal_112
                    public long ExpExclCnctTransfer112A { get; set; }//Sum_11_ExpLtCg_112
                    public long Deductions112A { get; set; }//Sum_11_DedUs88_112
                    public long Balance112A { get; set; }//Sum_11_Balance_112


                    public class Schedule112ADtlsJson
                    {
                        /// <summary>
                        /// ShareOnOrBefore is free text, and no format or allowed values are
                        /// enforced here.
                        /// </summary>
                        public string ShareOnOrBefore { get; set; }
                        public string ISINCode { get; set; }//Val_11_ISINCode_112
                        public string ShareUnitName { get; set; }//Val_11_Shuname_112
                        /// <summary>
                        /// The quantity and per-unit prices are double, so fractional units
                        /// survive. AcquisitionCost and ExpExclCnctTransfer are also double, while
                        /// the neighbouring value columns are long. Combining them in arithmetic
                        /// and storing the result in a long field needs an explicit conversion.
                        /// </summary>
                        public double NumSharesUnits { get; set; }//Val_11_TransferQty_112
                        public double SalePricePerShareUnit { get; set; }//Val_11_SalePrPerShare_112
                        public long TotSaleValue { get; set; }//Val_11_TotSaleVal_112
                        public long CostAcqWithoutIndx { get; set; }//Val_11_CostAcqWtIndx_112
                        public double AcquisitionCost { get; set; }//Val_11_CostOfAcq_112
                        public long LTCGBeforelower6and11 { get; set; }//Val_11_LtcgUs112_112
                        public double FairMktValuePerShareunit { get; set; }//Val_11_FairMktPrPerShare_112
                        public long TotFairMktValueCapAst { get; set; }//Val_11_FairMktVal_112
                        public double ExpExclCnctTransfer { get; set; }//Val_11_ExpLtCg_112
                        public long TotalDeductions { get; set; }//Val_11_DedUs88_112
                        public long Balance { get; set; }//Val_11_Balance_112
                    }

                }
            }
        }
    }
}

/*
 * Defines the JSON shape of the 115AD schedule with the same layout as 112A: a list of detail rows
 * and eight long totals. The only logic is a Json.NET ShouldSerialize hook on the row quantity.
 * Json.NET finds it by naming convention and consults it only while writing, so a zero quantity is
 * dropped from output. Reading JSON is unaffected and still fills NumSharesUnits normally.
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
                public class Schedule115ADJson
                {
                    /// <summary>
                    /// A null list is omitted on write and a JSON null is skipped on read. An empty
                    /// list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }
                    /// <summary>
                    /// These totals are plain longs, so they are always written, 0 when unset, and
                    /// are not derived from the rows.
                    /// </summary>
                    public long SaleValue115AD { get; set; }//Sum_11_TotSaleVal_115
                    public long CostAcqWithoutIndx115AD { get; set; }//Sum_11_CostAcqWtIndx_115
                    public long AcquisitionCost115AD { get; set; }//Sum_11_CostOfAcq_115
                    public long LTCGBeforelowerB1B2115AD { get; set; }//Sum_11_LtcgUs112_115
                    public long FairMktValueCapAst115AD { get; set; }//Sum_11_FairMktVal_115
                    public long ExpExclCnctTransfer115AD { get; set; }//Sum_11_ExpLtCg_115
                    public long Deductions115AD { get; set; }//Sum_11_DedUs88_115
                    public long Balance115AD { get; set; }//Sum_11_Balance_115

                    public class Schedule115ADDtlsJson
                    {
                        public string ShareOnOrBefore { get; set; }
                        public string ISINCode { get; set; }//Val_11_ISINCode_115
                        public string ShareUnitName { get; set; }//Val_11_Shuname_115
                        public double NumSharesUnits { get; set; }//Val_11_TransferQty_115
                        /// <summary>
                        /// Json.NET matches this method to NumSharesUnits by its
                        /// ShouldSerialize-plus-name pattern. It returns false only when the value
                        /// is exactly 0.0, so 0 leaves the property out and 0.5 writes it. Because
                        /// a double is compared with !=, a tiny nonzero residue such as 1e-12 left
                        /// by arithmetic is still written, and so is NaN.
                        /// </summary>
                        public bool ShouldSerializeNumSharesUnits() {
                            if (NumSharesUnits != 0) { return true; } else { return false; }
                        }
                        public double SalePricePerShareUnit { get; set; }//Val_11_SalePrPerShare_115
                        public long TotSaleValue { get; set; }//Val_11_TotSaleVal_115
                        public long CostAcqWithoutIndx { get; set; }//Val_11_CostAcqWtIndx_115
                        /// <summary>
                        /// AcquisitionCost and ExpExclCnctTransfer are double while the other value
                        /// columns are long, so fractional amounts are kept only in these two
                        /// fields.
                        /// </summary>
                        public double AcquisitionCost { get; set; }//Val_11_CostOfAcq_115
                        public long LTCGBeforelower6and11 { get; set; }//Val_11_LtcgUs112_115
                        public double FairMktValuePerShareunit { get; set; }//Val_11_FairMktPrPerShare_115
                        public long TotFairMktValueCapAst { get; set; }//Val_11_FairMktVal_115
                        public double ExpExclCnctTransfer { get; set; }//Val_11_ExpLtCg_115
                        public long TotalDeductions { get; set; }//Val_11_DedUs88_115
                        public long Balance { get; set; }//Val_11_Balance_115
                    }
                }
            }

        }
    }
}

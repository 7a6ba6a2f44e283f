/*
 * Adds data classes to the partial PARTA_OIJSon and declares PARTA_QDJson, the quantity details
 * for trading and manufacturing concerns, all for Json.NET serialization. The two 43B amount
 * holders have identical fields in separate nested types, and PARTA_QDJson reuses one
 * QuantitDetJson item type for all three of its lists. Output is trimmed by
 * NullValueHandling.Ignore on the two concern objects and by ShouldSerialize methods that drop
 * four quantity fields when they are 0.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PARTA_OIJSon
                {
                    /// <summary>
                    /// AmtUs43BNowAllJson here and AmtUs43BJson below have the same nine members
                    /// but are distinct types, so converting one to the other means copying each
                    /// field; in both, TotAmtUs43b is stored, not summed from the other eight.
                    /// </summary>
                    public class AmtDisallUs43BPyNowAllJson
                    {
                        public AmtUs43BNowAllJson AmtUs43B { get; set; }
                        public class AmtUs43BNowAllJson
                        {
                            public long TaxDutyCesAmt { get; set; }
                            public long ContToEmpPFSFGF { get; set; }
                            public long EmpBonusComm { get; set; }
                            public long IntPayaleToFI { get; set; }
                            public long SumPayaleLoanBrToFinComp { get; set; }
                            public long IntPayaleToFISchBank { get; set; }
                            public long LeaveEncashPayable { get; set; }
                            public long RailwayAsstsPyble { get; set; }
                            public long TotAmtUs43b { get; set; }
                        }
                    }

                    public class AmtDisall43BJson
                    {
                        public AmtUs43BJson AmtUs43B { get; set; }
                        public class AmtUs43BJson
                        {

                            public long TaxDutyCesAmt { get; set; }
                            public long ContToEmpPFSFGF { get; set; }
                            public long EmpBonusComm { get; set; }
                            public long IntPayaleToFI { get; set; }
                            public long SumPayaleLoanBrToFinComp { get; set; }
                            public long IntPayaleToFISchBank { get; set; }
                            public long LeaveEncashPayable { get; set; }
                            public long RailwayAsstsPyble { get; set; }
                            public long TotAmtUs43b { get; set; }
                        }
                    }

                    /// <summary>
                    /// Holds a single ExciseCustomsVAT object, so the JSON gains one extra level of
                    /// nesting around it.
                    /// </summary>
                    public class AmtExciseCustomsVATOutstandingJson
                    {
                        public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                    }
                }


                public class PARTA_QDJson
                {
                    /// <summary>
                    /// Each concern object is omitted when null, so data with only TradingConcern
                    /// set emits no ManfactrConcern key at all.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TradingconcernJSon TradingConcern { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ManfactrconcernJSon ManfactrConcern { get; set; }
                    public class TradingconcernJSon
                    {
                        /// <summary>
                        /// The QuantitDet lists have no null rule of their own, so a null list is
                        /// written as null under default settings, while an empty list is written
                        /// as [].
                        /// </summary>
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }

                    public class ManfactrconcernJSon
                    {
                        public RawmaterialJSon RawMaterial { get; set; }
                        public FinishrbyprodJSon FinishrByProd { get; set; }

                        public class RawmaterialJSon
                        {
                            public List<QuantitDetJson> QuantitDet { get; set; }
                        }
                        public class FinishrbyprodJSon
                        {
                            public List<QuantitDetJson> QuantitDet { get; set; }
                        }
                    }

                    /// <summary>
                    /// Shared by the trading, raw-material and finished-product lists; the four
                    /// ShouldSerialize methods let one type leave out fields that are 0, but they
                    /// test only for 0, so any nonzero value is written whichever list the item
                    /// sits in.
                    /// </summary>
                    public class QuantitDetJson
                    {
                        public string ItemName { get; set; }
                        public string UnitOfMeasure { get; set; }
                        public long OpeningStock { get; set; }
                        public long PurchaseQty { get; set; }
                        public long PrevYrConsum { get; set; }

                        /// <summary>
                        /// Json.NET calls this by naming convention before writing PrevYrConsum; 0
                        /// omits the key, and any other value, negative included, keeps it.
                        /// </summary>
                        public bool ShouldSerializePrevYrConsum()
                        {
                            if (this.PrevYrConsum == 0)
                                return false;
                            else
                                return true;
                        }

                        public long PrevyrManfact { get; set; }

                        public bool ShouldSerializePrevyrManfact()
                        {
                            if (this.PrevyrManfact == 0)
                                return false;
                            else
                                return true;
                        }

                        public long SaleQty { get; set; }
                        public long ClgStock { get; set; }

                        public long yldFinisProd { get; set; }
                        public bool ShouldSerializeyldFinisProd()
                        {
                            if (this.yldFinisProd == 0)
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// PercentYld is a long, so it holds whole numbers only: a yield of 87.5
                        /// cannot be stored and has to be rounded to 87 or 88 before it is
                        /// assigned.
                        /// </summary>
                        public long PercentYld { get; set; }
                        public bool ShouldSerializePercentYld()
                        {
                            if (this.PercentYld == 0)
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// AnyShortExces, like OpeningStock, PurchaseQty, SaleQty and ClgStock, has
                        /// no ShouldSerialize method and is always written, 0 included; nothing
                        /// here checks any balance among these quantities.
                        /// </summary>
                        public long AnyShortExces { get; set; }
                    }
                }
            }
        }
    }
}

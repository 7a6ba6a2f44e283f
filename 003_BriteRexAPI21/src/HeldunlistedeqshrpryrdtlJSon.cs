/*
 * A data object serialized with Newtonsoft.Json that holds share counts, a subscription or
 * purchase date, per-share face, issue and purchase prices, transfer count and sale consideration,
 * and a closing balance. Json.NET calls each ShouldSerialize method, matched to its property by
 * name, before writing that property, so zero numbers and empty strings drop out of the output.
 * Only the two closing-balance amounts lack such a method and are written even when 0.
 */
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3U_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class HeldunlistedeqshrpryrdtlJSon
            {
                public long ShrAcqDurYrNumberOfShares { get; set; }
                /// <summary>
                /// Returns false only for exactly 0, so the key is left out when unset. A negative
                /// count still passes and is written. The method name must match the property name
                /// exactly, or Json.NET no longer finds it and the property is written
                /// unconditionally.
                /// </summary>
                public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                {
                    if (ShrAcqDurYrNumberOfShares == 0)
                        return false;
                    else
                        return true;
                }


                public string DateOfSubscrPurchase { get; set; }
                /// <summary>
                /// IsNullOrEmpty drops null and "" but not whitespace, so a date of " " is still
                /// written. The string is not parsed or checked as a date.
                /// </summary>
                public bool ShouldSerializeDateOfSubscrPurchase()
                {
                    if (string.IsNullOrEmpty(DateOfSubscrPurchase))
                        return false;
                    else
                        return true;
                }


                public long FaceValuePerShare { get; set; }
                public bool ShouldSerializeFaceValuePerShare()
                {
                    if (FaceValuePerShare == 0)
                        return false;
                    else
                        return true;
                }


                public long IssuePricePerShare { get; set; }
                public bool ShouldSerializeIssuePricePerShare()
                {
                    if (IssuePricePerShare == 0)
                        return false;
                    else
                        return true;
                }


                public long PurchasePricePerShare { get; set; }
                public bool ShouldSerializePurchasePricePerShare()
                {
                    if (PurchasePricePerShare == 0)
                        return false;
                    else
                        return true;
                }


                public long ShrTrnfNumberOfShares { get; set; }
                public bool ShouldSerializeShrTrnfNumberOfShares()
                {
                    if (ShrTrnfNumberOfShares == 0)
                        return false;
                    else
                        return true;
                }


                public long ShrTrnfSaleConsideration { get; set; }
                public bool ShouldSerializeShrTrnfSaleConsideration()
                {
                    if (ShrTrnfSaleConsideration == 0)
                        return false;
                    else
                        return true;
                }


                /// <summary>
                /// No ShouldSerialize method here, so a fresh object writes ClsngBalNumberOfShares
                /// and ClsngBalCostOfAcquisition as 0 even when every filtered field above has
                /// dropped out.
                /// </summary>
                public long ClsngBalNumberOfShares { get; set; }

                public long ClsngBalCostOfAcquisition { get; set; }
            }
        }
    }
}

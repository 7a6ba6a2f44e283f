/*
 * Nested data classes whose property names and nesting define the JSON shape for TDS and TCS
 * schedule rows, a Part B block with income heads and tax payment schedules, and a verification
 * block. Output is controlled only through Newtonsoft.Json. Null lists and schedules marked with
 * NullValueHandling.Ignore are dropped. ShouldSerialize methods, which the serializer finds by the
 * property name they follow, drop zero amounts or empty strings. There is no shared state or
 * logic: callers fill the properties and pass the object to the serializer.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7U_22MainJson
    {
        public partial class ScheduleTDS3Json
        {
            public partial class TDS3onOthThanSalDtlsJson
            {
                public partial class Taxdeductcreditdtls1
                {
                    /// <summary>
                    /// Null and "" are treated alike, so either one leaves the SpouseOthPrsnAadhaar
                    /// key out of the output rather than writing null or an empty value.
                    /// </summary>
                    public bool ShouldSerializeSpouseOthPrsnAadhaar()
                    {
                        if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                            return false;
                        else
                            return true;
                    }
                }
            }
        }

        public class ScheduleTCSJson
        {
            /// <summary>
            /// A null list removes the TCSDetails key entirely, but an empty list is still written
            /// as [].
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public List<TCSDetailsJson> TCSDetails { get; set; }
            /// <summary>
            /// TotalSchTCS has no ShouldSerialize method, so it is written even when it is 0.
            /// </summary>
            public long TotalSchTCS { get; set; }

            public class TCSDetailsJson
            {
                public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                public long BroughtFwdTCSAmt { get; set; }

                /// <summary>
                /// The check is only against zero. For example, 0 omits BroughtFwdTCSAmt, while 500
                /// or -500 are both written.
                /// </summary>
                public bool ShouldSerializeBroughtFwdTCSAmt()
                {
                    if(BroughtFwdTCSAmt!=0)
                        return true;
                    else
                        return false;
                }
                public long TotalTCS { get; set; }

                public bool ShouldSerializeTotalTCS()
                {
                    if (TotalTCS != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// These two amounts have no ShouldSerialize method and appear in the output even
                /// when they are zero.
                /// </summary>
                public long AmtTCSClaimedThisYear { get; set; }
                public long AmtCarriedFwd { get; set; }

                public class EmployerordeductororcollectdetlJson
                {
                    public string TAN { get; set; }
                    public string EmployerOrDeductorOrCollecterName { get; set; }
                    public long TDSFinYr { get; set; }
                    /// <summary>
                    /// A TDSFinYr of 0 is treated as unset and omitted, while TAN and the name are
                    /// written even when null.
                    /// </summary>
                    public bool ShouldSerializeTDSFinYr()
                    {
                        if (TDSFinYr != 0)
                            return true;
                        else
                            return false;

                    }
                }
            }
        }
        /// <summary>
        /// Every long field defaults to 0 and is always written. Only ScheduleIT1 and ScheduleIT2
        /// can drop out, and only when null.
        /// </summary>
        public class PartB_ATIJson
        {
            public HeadOfIncJson HeadOfInc { get; set; }

            public long LatestTotInc { get; set; }

            public long UpdatedTotInc { get; set; }

            public long AmtPayable { get; set; }

            public long AmtRefundable { get; set; }

            public long LastAmtPayable { get; set; }

            public long Refund { get; set; }

            public long TotRefund { get; set; }

            public long FeeIncUS234F { get; set; }

            public long RegAssessementTAX { get; set; }

            public long AggrLiabilityRefund { get; set; }

            public long AggrLiabilityNoRefund { get; set; }

            public long AddtnlIncTax { get; set; }

            public long NetPayable { get; set; }

            public long TaxUS140B { get; set; }
            
            public long TaxDue10_11 { get; set; }
            
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleIT1Json ScheduleIT1 { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleIT2Json ScheduleIT2 { get; set; }

            /// <summary>
            /// Total is not derived from the payment list here, so the caller must set it to match
            /// the rows.
            /// </summary>
            public class ScheduleIT1Json
            {
                public TaxPayment1Json TaxPayment1 { get; set; }
                public long Total { get; set; }
                public class TaxPayment1Json
                {
                    public List<TaxPaymentsJson> TaxPayments { get; set; }
                }
            }
            /// <summary>
            /// It has the same shape as ScheduleIT1Json, but the separate wrapper gives the JSON
            /// path ScheduleIT2.TaxPayment2.TaxPayments.
            /// </summary>
            public class ScheduleIT2Json
            {
                public TaxPayment2Json TaxPayment2 { get; set; }
                public long Total { get; set; }
                public class TaxPayment2Json
                {
                    public List<TaxPaymentsJson> TaxPayments { get; set; }
                }
            }
            /// <summary>
            /// Both schedules share this row type. DateDep is a plain string, so its format is
            /// whatever the caller supplies.
            /// </summary>
            public class TaxPaymentsJson
            {
                public long slno { get; set; }
                public string BSRCode { get; set; }
                public string DateDep { get; set; }
                public long SrlNoOfChaln { get; set; }
                public long Amt { get; set; }
            }

            /// <summary>
            /// Total is set independently of the four income heads and is not summed here.
            /// </summary>
            public class HeadOfIncJson
            {
                public long IncomeFromHP { get; set; }
                public long IncomeFromBP { get; set; }
                public long IncomeFromCG { get; set; }
                public long IncomeFromOS { get; set; }
                public long Total { get; set; }
            }
        }

        /// <summary>
        /// There are no omission rules here, so a null Declaration, Date or Place is written as
        /// null unless the serializer settings say otherwise.
        /// </summary>
        public class VerificationJson
        {
            public DeclarationJSon Declaration { get; set; }
            public string Date { get; set; }
            public string Place { get; set; }
            public class DeclarationJSon
            {
                public string AssesseeVerName { get; set; }
                public string FatherName { get; set; }
                public string AssesseeVerPAN { get; set; }
                public string Capacity { get; set; }
            }
        }
    }
}

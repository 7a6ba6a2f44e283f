/*
 * Declares nested Json.NET data classes for part of one large JSON document: deduction claim
 * detail records, a grid of current-year loss set-off figures, date-range holders, per-share
 * schedules with their totals, and a record of other-source income figures. The classes hold
 * property storage only. Their only behaviour comes from Json.NET conventions: public bool
 * ShouldSerializeName() methods and JsonProperty attributes decide, at write time, whether a
 * property appears in the output. Guarded strings are left out when null or empty, one double is
 * left out when exactly zero, and members marked NullValueHandling.Ignore are left out only when
 * null. Unguarded Int64 amounts are written even when they are 0 under default settings.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_26MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleCGJson
                {
                    public partial class DeducClaimInfoJson
                    {
                        /// <summary>
                        /// A null list is omitted from the output, but an empty list is still
                        /// written as []. Leave the list null, not empty, when no 115F rows should
                        /// appear. On reading, a JSON null leaves the property unset instead of
                        /// assigning null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs115FJson> DeducClaimDtlsUs115F { get; set; }
                        /// <summary>
                        /// Plain stored total. Nothing here sums the detail rows into it, so
                        /// whatever fills this object must keep it consistent with them.
                        /// </summary>
                        public Int64 TotDeductClaim { get; set; }
                        /// <summary>
                        /// Written only when its ShouldSerialize method below returns true.
                        /// </summary>
                        public string DeductPAN { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by name (ShouldSerialize plus the property
                        /// name) and calls it before writing DeductPAN. If the property is renamed,
                        /// this method must be renamed to match, or the guard silently stops
                        /// applying.
                        /// </summary>
                        public bool ShouldSerializeDeductPAN()
                        {
                            // Null and "" both give false, so the key is dropped. A string of only
                            // spaces is not empty, so it would be written as is.
                            if (String.IsNullOrEmpty(DeductPAN))
                                return false;
                            else return true;
                        }

                        /// <summary>
                        /// Dates are kept as strings, so Json.NET writes them exactly as stored. No
                        /// format is parsed or checked here.
                        /// </summary>
                        public class DeducClaimDtlsUs54Json
                        {
                            public string DateofTransfer { get; set; }
                            public Int64 CostofNewResHouse { get; set; }
                            public string DateofPurchase { get; set; }
                            public Int64 AmtDeposited { get; set; }
                            public Int64 AmtDeducted { get; set; }
                        }

                        /// <summary>
                        /// Unlike the 54 and 54F rows, this row has three optional string fields.
                        /// Each one is omitted when null or empty, so a row without deposit details
                        /// serializes with only its dates and amounts.
                        /// </summary>
                        public class DeducClaimDtlsUs54BJson
                        {
                            public string DateofTransfer { get; set; }
                            public Int64 CostofNewAgriLand { get; set; }
                            public string DateofPurchase { get; set; }
                            public Int64 AmtDeposited { get; set; }
                            public string DepositDate { get; set; }
                            /// <summary>
                            /// Returns true only for a non-empty value. For example, DepositDate =
                            /// "" gives false and the key is absent, while null also gives false.
                            /// </summary>
                            public bool ShouldSerializeDepositDate()
                            {
                                if (!String.IsNullOrEmpty(DepositDate))
                                    return true;
                                else
                                    return false;
                            }
                            public string AccountNo { get; set; }
                            /// <summary>
                            /// Same name-based convention as the other guards: this method applies
                            /// to AccountNo only while both names match.
                            /// </summary>
                            public bool ShouldSerializeAccountNo()
                            {
                                if (!String.IsNullOrEmpty(AccountNo))
                                    return true;
                                else
                                    return false;
                            }
                            public string IFSC { get; set; }
                            /// <summary>
                            /// Omits IFSC for null or "". Any other value, even whitespace, is
                            /// written.
                            /// </summary>
                            public bool ShouldSerializeIFSC()
                            {
                                if (!String.IsNullOrEmpty(IFSC))
                                    return true;
                                else
                                    return false;
                            }
                            /// <summary>
                            /// Declared after the optional fields, and written unconditionally as a
                            /// number, including 0.
                            /// </summary>
                            public Int64 AmtDeducted { get; set; }
                        }

                        /// <summary>
                        /// Holds the same optional deposit fields as the 54B row, but its first
                        /// date is DateofAcquisition rather than DateofTransfer.
                        /// </summary>
                        public class DeducClaimDtlsUs54DJson
                        {
                            public string DateofAcquisition { get; set; }
                            public Int64 CostofNewLandBuilding { get; set; }
                            public string DateofPurchase { get; set; }
                            public Int64 AmtDeposited { get; set; }
                            public Int64 AmtDeducted { get; set; }
                            public string DepositDate { get; set; }
                            /// <summary>
                            /// The guards on this class work independently. A row may carry an
                            /// AccountNo with no DepositDate, and each key appears only when its
                            /// own string is non-empty.
                            /// </summary>
                            public bool ShouldSerializeDepositDate()
                            {
                                if (!String.IsNullOrEmpty(DepositDate))
                                    return true;
                                else
                                    return false;
                            }
                            public string AccountNo { get; set; }
                            public bool ShouldSerializeAccountNo()
                            {
                                if (!String.IsNullOrEmpty(AccountNo))
                                    return true;
                                else
                                    return false;
                            }
                            public string IFSC { get; set; }
                            public bool ShouldSerializeIFSC()
                            {
                                if (!String.IsNullOrEmpty(IFSC))
                                    return true;
                                else
                                    return false;
                            }
                        }

                        /// <summary>
                        /// This row has no optional fields, so all four properties are always
                        /// written, with null strings appearing as JSON null under default
                        /// settings.
                        /// </summary>
                        public class DeducClaimDtlsUs54ECJson
                        {
                            public string DateofTransfer { get; set; }
                            public Int64 AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public Int64 AmtDeducted { get; set; }
                        }

                        /// <summary>
                        /// Same shape as the 54 row, with no serialization guards.
                        /// </summary>
                        public class DeducClaimDtlsUs54FJson
                        {
                            public string DateofTransfer { get; set; }
                            public Int64 CostofNewResHouse { get; set; }
                            public string DateofPurchase { get; set; }
                            public Int64 AmtDeposited { get; set; }
                            public Int64 AmtDeducted { get; set; }
                        }

                        /// <summary>
                        /// Same guarded shape as the 54B row, but the cost field is named
                        /// CostofNewAsset.
                        /// </summary>
                        public class DeducClaimDtlsUs54GJson
                        {
                            public string DateofTransfer { get; set; }
                            public Int64 CostofNewAsset { get; set; }
                            public string DateofPurchase { get; set; }
                            public Int64 AmtDeposited { get; set; }
                            public string DepositDate { get; set; }
                            /// <summary>
                            /// Returns false for null or "", which keeps DepositDate out of the
                            /// JSON.
                            /// </summary>
                            public bool ShouldSerializeDepositDate()
                            {
                                if (!String.IsNullOrEmpty(DepositDate))
                                    return true;
                                else
                                    return false;
                            }
                            public string AccountNo { get; set; }
                            /// <summary>
                            /// Guard for AccountNo, tied to it by name.
                            /// </summary>
                            public bool ShouldSerializeAccountNo()
                            {
                                if (!String.IsNullOrEmpty(AccountNo))
                                    return true;
                                else
                                    return false;
                            }
                            public string IFSC { get; set; }
                            /// <summary>
                            /// Guard for IFSC, tied to it by name.
                            /// </summary>
                            public bool ShouldSerializeIFSC()
                            {
                                if (!String.IsNullOrEmpty(IFSC))
                                    return true;
                                else
                                    return false;
                            }
                            public Int64 AmtDeducted { get; set; }
                        }

                        /// <summary>
                        /// Identical in layout and guards to the 54G row. The two are kept as
                        /// separate types, so a value of one cannot be assigned to a property typed
                        /// as the other.
                        /// </summary>
                        public class DeducClaimDtlsUs54GAJson
                        {
                            public string DateofTransfer { get; set; }
                            public Int64 CostofNewAsset { get; set; }
                            public string DateofPurchase { get; set; }
                            public Int64 AmtDeposited { get; set; }
                            public string DepositDate { get; set; }
                            /// <summary>
                            /// Omits DepositDate when null or empty.
                            /// </summary>
                            public bool ShouldSerializeDepositDate()
                            {
                                if (!String.IsNullOrEmpty(DepositDate))
                                    return true;
                                else
                                    return false;
                            }
                            public string AccountNo { get; set; }
                            public bool ShouldSerializeAccountNo()
                            {
                                if (!String.IsNullOrEmpty(AccountNo))
                                    return true;
                                else
                                    return false;
                            }
                            public string IFSC { get; set; }
                            public bool ShouldSerializeIFSC()
                            {
                                if (!String.IsNullOrEmpty(IFSC))
                                    return true;
                                else
                                    return false;
                            }
                            public Int64 AmtDeducted { get; set; }
                        }

                        /// <summary>
                        /// Same four fields as the 54EC row. It is the element type of the
                        /// DeducClaimDtlsUs115F list above.
                        /// </summary>
                        public class DeducClaimDtlsUs115FJson
                        {
                            public string DateofTransfer { get; set; }
                            public Int64 AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public Int64 AmtDeducted { get; set; }
                        }
                    }

                    /// <summary>
                    /// Groups the set-off figures into rows, each row being one nested object. None
                    /// of these object properties has NullValueHandling.Ignore, so a null row is
                    /// written as JSON null rather than omitted.
                    /// </summary>
                    public class CurrYrLossesJson
                    {
                        /// <summary>
                        /// Row of set-off amounts for the six loss buckets, using the same six
                        /// column names as TotLossSetOff and LossRemainSetOff.
                        /// </summary>
                        public InLossSetOffJson InLossSetOff { get; set; }
                        public InStcg20PerJson InStcg20Per { get; set; }
                        public InStcg30PerJson InStcg30Per { get; set; }
                        public InStcgAppRateJson InStcgAppRate { get; set; }
                        public InStcgDTAARateJson InStcgDTAARate { get; set; }
                        public InLtcg12_5PerJson InLtcg12_5Per { get; set; }
                        public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                        public TotLossSetOffJson TotLossSetOff { get; set; }
                        public LossRemainSetOffJson LossRemainSetOff { get; set; }

                        /// <summary>
                        /// Six Int64 columns: four short-term buckets and two long-term buckets.
                        /// The same column set appears in the total and remaining rows.
                        /// </summary>
                        public class InLossSetOffJson
                        {
                            public Int64 StclSetoff20Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 LtclSetOff12_5Per { get; set; }
                            public Int64 LtclSetOffDTAARate { get; set; }
                        }

                        /// <summary>
                        /// The row for one bucket lists CurrYearIncome, set-offs taken from the
                        /// other three short-term buckets, and CurrYrCapGain. It has no
                        /// StclSetoff20Per column of its own.
                        /// </summary>
                        public class InStcg20PerJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            /// <summary>
                            /// A stored figure. Nothing in the class derives it from CurrYearIncome
                            /// and the set-off columns.
                            /// </summary>
                            public Int64 CurrYrCapGain { get; set; }
                        }

                        /// <summary>
                        /// Mirrors the 20Per row, but omits its own StclSetoff30Per column and
                        /// includes StclSetoff20Per.
                        /// </summary>
                        public class InStcg30PerJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff20Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 CurrYrCapGain { get; set; }
                        }

                        /// <summary>
                        /// Excludes only StclSetoffAppRate; the other three short-term set-off
                        /// columns are present.
                        /// </summary>
                        public class InStcgAppRateJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff20Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 CurrYrCapGain { get; set; }
                        }

                        /// <summary>
                        /// Excludes only StclSetoffDTAARate among the short-term columns.
                        /// </summary>
                        public class InStcgDTAARateJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff20Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 CurrYrCapGain { get; set; }
                        }

                        /// <summary>
                        /// Long-term row: it carries all four short-term set-off columns plus the
                        /// other long-term bucket's column, LtclSetOffDTAARate, but not
                        /// LtclSetOff12_5Per.
                        /// </summary>
                        public class InLtcg12_5PerJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff20Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            /// <summary>
                            /// The only long-term set-off column in this row, taken from the
                            /// DTAA-rate bucket.
                            /// </summary>
                            public Int64 LtclSetOffDTAARate { get; set; }
                            public Int64 CurrYrCapGain { get; set; }
                        }

                        /// <summary>
                        /// Mirror of the 12_5Per row: all four short-term columns plus
                        /// LtclSetOff12_5Per, and no LtclSetOffDTAARate.
                        /// </summary>
                        public class InLtcgDTAARateJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff20Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            /// <summary>
                            /// Cross-bucket column from the 12_5Per long-term bucket.
                            /// </summary>
                            public Int64 LtclSetOff12_5Per { get; set; }
                            public Int64 CurrYrCapGain { get; set; }
                        }

                        /// <summary>
                        /// Same six columns as InLossSetOff. These are stored values with no
                        /// aggregation logic in the class.
                        /// </summary>
                        public class TotLossSetOffJson
                        {
                            public Int64 StclSetoff20Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 LtclSetOff12_5Per { get; set; }
                            public Int64 LtclSetOffDTAARate { get; set; }
                        }

                        /// <summary>
                        /// Same six columns again. Any relation between this row, the totals and
                        /// the inputs is not enforced here.
                        /// </summary>
                        public class LossRemainSetOffJson
                        {
                            public Int64 StclSetoff20Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 LtclSetOff12_5Per { get; set; }
                            public Int64 LtclSetOffDTAARate { get; set; }

                        }
                    }

                    /// <summary>
                    /// Each property wraps one DateRangeJson for one gain category. The wrappers
                    /// are distinct classes with identical bodies, so each category keeps its own
                    /// JSON key and nested object.
                    /// </summary>
                    public class AccruOrRecOfCGJson
                    {
                        /// <summary>
                        /// No NullValueHandling on these wrappers, so an unset category is written
                        /// as null rather than left out.
                        /// </summary>
                        public ShortTermUnder20PerJson ShortTermUnder20Per { get; set; }
                        public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }
                        public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }
                        public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }
                        public LongTermUnder12_5PerJson LongTermUnder12_5Per { get; set; }
                        public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }
                        public VDATrnsfGainsUnder30PerJson VDATrnsfGainsUnder30Per { get; set; }

                        /// <summary>
                        /// Single-property wrapper. The JSON shape is {"DateRange": {...}} under
                        /// the category key.
                        /// </summary>
                        public class ShortTermUnder20PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }

                        /// <summary>
                        /// Same wrapper shape for the long-term 12_5Per category.
                        /// </summary>
                        public class LongTermUnder12_5PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }

                        /// <summary>
                        /// Same wrapper shape for the short-term 30Per category.
                        /// </summary>
                        public class ShortTermUnder30PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }

                        /// <summary>
                        /// Same wrapper shape for the short-term AppRate category.
                        /// </summary>
                        public class ShortTermUnderAppRateJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }

                        /// <summary>
                        /// Same wrapper shape for the short-term DTAARate category.
                        /// </summary>
                        public class ShortTermUnderDTAARateJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }

                        /// <summary>
                        /// Same wrapper shape for the long-term DTAARate category.
                        /// </summary>
                        public class LongTermUnderDTAARateJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }

                        /// <summary>
                        /// Same wrapper shape for the VDA transfer category.
                        /// </summary>
                        public class VDATrnsfGainsUnder30PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                    }
                }

                /// <summary>
                /// A list of coded amounts plus a grand total, declared directly under the ITR5Json
                /// level rather than inside ScheduleCGJson.
                /// </summary>
                public class ExemptionOrDednUs54JSon
                {
                    /// <summary>
                    /// A null list is dropped from the output, while an empty list is written as
                    /// [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                    /// <summary>
                    /// Not computed from the detail rows. With rows of 100 and 250, this stays
                    /// whatever was assigned until a caller sets it to 350.
                    /// </summary>
                    public Int64 ExemptionGrandTotal { get; set; }
                    /// <summary>
                    /// One row pairs a string code with an Int64 amount. Duplicate codes are not
                    /// prevented.
                    /// </summary>
                    public class ExemptionOrDednUs54DtlsJson
                    {
                        public string ExemptionSecCode { get; set; }
                        public Int64 ExemptionAmount { get; set; }
                    }
                }

                /// <summary>
                /// Per-share rows plus eight schedule-level totals. Each total corresponds to a row
                /// field (for example SaleValue112A and TotSaleValue), but nothing here sums them.
                /// </summary>
                public class Schedule112AJson
                {
                    /// <summary>
                    /// Omitted when null. An empty list still serializes as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                    public Int64 SaleValue112A { get; set; }
                    public Int64 CostAcqWithoutIndx112A { get; set; }
                    public Int64 AcquisitionCost112A { get; set; }
                    public Int64 LTCGBeforelowerB1B2112A { get; set; }
                    public Int64 FairMktValueCapAst112A { get; set; }
                    public Int64 ExpExclCnctTransfer112A { get; set; }
                    public Int64 Deductions112A { get; set; }
                    public Int64 Balance112A { get; set; }
                    /// <summary>
                    /// Mixes double fields (counts, prices, per-unit values) with Int64 totals.
                    /// Fractional share counts and prices fit, and the totals hold whole amounts.
                    /// </summary>
                    public class Schedule112ADtlsJson
                    {
                        public string ShareOnOrBefore { get; set; }
                        public string ISINCode { get; set; }
                        public string ShareUnitName { get; set; }
                        /// <summary>
                        /// Has no ShouldSerialize guard in this class, so 0 is written here, unlike
                        /// the matching field in the 115AD row.
                        /// </summary>
                        public double NumSharesUnits { get; set; }
                        public double SalePricePerShareUnit { get; set; }
                        public Int64 TotSaleValue { get; set; }
                        public Int64 CostAcqWithoutIndx { get; set; }
                        public double AcquisitionCost { get; set; }
                        /// <summary>
                        /// Int64 figure held per row. Its relation to the sale and cost fields is
                        /// kept by the code that fills it, not by this class.
                        /// </summary>
                        public Int64 LTCGBeforelower6and11 { get; set; }
                        public double FairMktValuePerShareunit { get; set; }
                        public Int64 TotFairMktValueCapAst { get; set; }
                        public double ExpExclCnctTransfer { get; set; }
                        public Int64 TotalDeductions { get; set; }
                        public Int64 Balance { get; set; }
                    }
                }

                /// <summary>
                /// Same layout as Schedule112AJson, with totals suffixed 115AD. The only
                /// behavioural difference is the zero guard on NumSharesUnits in its rows.
                /// </summary>
                public class Schedule115ADJson
                {
                    /// <summary>
                    /// Omitted when null. An empty list is still written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }
                    public Int64 SaleValue115AD { get; set; }
                    public Int64 CostAcqWithoutIndx115AD { get; set; }
                    public Int64 AcquisitionCost115AD { get; set; }
                    public Int64 LTCGBeforelowerB1B2115AD { get; set; }
                    public Int64 FairMktValueCapAst115AD { get; set; }
                    public Int64 ExpExclCnctTransfer115AD { get; set; }
                    public Int64 Deductions115AD { get; set; }
                    public Int64 Balance115AD { get; set; }
                    /// <summary>
                    /// Row type for the 115AD list. Its field order and types match the 112A row.
                    /// </summary>
                    public class Schedule115ADDtlsJson
                    {
                        public string ShareOnOrBefore { get; set; }
                        public string ISINCode { get; set; }
                        public string ShareUnitName { get; set; }
                        public double NumSharesUnits { get; set; }
                        /// <summary>
                        /// Json.NET calls this before writing NumSharesUnits. A value of exactly 0
                        /// drops the key, so a reader of the JSON sees no count rather than 0.
                        /// </summary>
                        public bool ShouldSerializeNumSharesUnits()
                        {
                            // Exact comparison on a double. 0.0 and -0.0 both compare equal to 0
                            // and are omitted, while a tiny value such as 1e-9 is not zero and is
                            // written.
                            if (NumSharesUnits != 0)
                                return true;
                            else
                                return false;
                        }
                        public double SalePricePerShareUnit { get; set; }
                        public Int64 TotSaleValue { get; set; }
                        public Int64 CostAcqWithoutIndx { get; set; }
                        public double AcquisitionCost { get; set; }
                        public Int64 LTCGBeforelower6and11 { get; set; }
                        public double FairMktValuePerShareunit { get; set; }
                        public Int64 TotFairMktValueCapAst { get; set; }
                        public double ExpExclCnctTransfer { get; set; }
                        public Int64 TotalDeductions { get; set; }
                        public Int64 Balance { get; set; }
                    }
                }

                /// <summary>
                /// Row list with two schedule-level totals. Each row records which income head it
                /// falls under as a free string.
                /// </summary>
                public class ScheduleVDAJson
                {
                    /// <summary>
                    /// Null list omitted, empty list written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                    public Int64 TotIncCapGain { get; set; }
                    public Int64 TotIncBusiness { get; set; }
                    /// <summary>
                    /// Two date strings, a head string and three Int64 amounts, none of them
                    /// guarded.
                    /// </summary>
                    public class ScheduleVDADtlsJson
                    {
                        public string DateofAcquisition { get; set; }
                        public string DateofTransfer { get; set; }
                        /// <summary>
                        /// Stored as given. The class does not restrict it to particular values or
                        /// link it to the totals above.
                        /// </summary>
                        public string HeadUndIncTaxed { get; set; }
                        public Int64 AcquisitionCost { get; set; }
                        public Int64 ConsidReceived { get; set; }
                        public Int64 IncomeFromVDA { get; set; }
                    }
                }

                public partial class ScheduleOSJson
                {
                    /// <summary>
                    /// Omitted when null. Most object members of this class follow this rule, but
                    /// IncFrmLottery does not.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                    /// <summary>
                    /// Written as a number even when 0; no guard applies to Int64 here.
                    /// </summary>
                    public Int64 TotOthSrcNoRaceHorse { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                    public Int64 IncChargeableFrmOthSrc { get; set; }
                    /// <summary>
                    /// No NullValueHandling attribute, so when this is null Json.NET writes
                    /// "IncFrmLottery": null under default settings instead of omitting the key.
                    /// </summary>
                    public IncFrmLotteryJson IncFrmLottery { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFrmOnGamesJson IncFrmOnGames { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115BBDAaiiiJson DividendIncUs115BBDAaiii { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendDTAAJSon DividendDTAA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115A1aAJson DividendIncUs115A1aA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115ACJSon DividendIncUs115AC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115AD1iDivJSon DividendIncUs115AD1iDiv { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115AD1IBdSon DividendIncUs115AD1IBd { get; set; }

                    public partial class IncOthThanOwnRaceHorseJson
                    {
                        /// <summary>
                        /// All Int64 amounts in this class are written unconditionally. Only the
                        /// object and list members marked below are omitted when null.
                        /// </summary>
                        public Int64 GrossIncChrgblTaxAtAppRate { get; set; }
                        public Int64 DividendGross { get; set; }
                        public Int64 DividendOthThan22e { get; set; }
                        public Int64 Dividend22e { get; set; }
                        public Int64 Dividend22f { get; set; }
                        public Int64 InterestGross { get; set; }
                        public Int64 IntrstFrmSavingBank { get; set; }
                        public Int64 IntrstFrmTermDeposit { get; set; }
                        public Int64 IntrstFrmIncmTaxRefund { get; set; }
                        public Int64 NatofPassThrghIncome { get; set; }
                        public Int64 IntrstFrmOthers { get; set; }
                        public Int64 RentFromMachPlantBldgs { get; set; }
                        public Int64 Tot562x { get; set; }
                        public Int64 Aggrtvaluewithoutcons562x { get; set; }
                        public Int64 Immovpropwithoutcons562x { get; set; }
                        public Int64 Immovpropinadeqcons562x { get; set; }
                        public Int64 Anyotherpropwithoutcons562x { get; set; }
                        public Int64 Anyotherpropinadeqcons562x { get; set; }
                        public Int64 SumRecdPrYrBusTRU562xii { get; set; }
                        public Int64 AnyOtherIncome { get; set; }
                        /// <summary>
                        /// Nested object omitted when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OthersIncJson OthersInc { get; set; }
                        public Int64 IncChargeableSpecialRates { get; set; }
                        public Int64 LtryPzzlChrgblUs115BB { get; set; }
                        public Int64 IncChrgblUs115BBE { get; set; }
                        public Int64 IncChrgblUs115BBJ { get; set; }
                        public Int64 CashCreditsUs68 { get; set; }
                        public Int64 UnExplndInvstmntsUs69 { get; set; }
                        public Int64 UnExplndMoneyUs69A { get; set; }
                        public Int64 UnDsclsdInvstmntsUs69B { get; set; }
                        public Int64 UnExplndExpndtrUs69C { get; set; }
                        public Int64 AmtBrwdRepaidOnHundiUs69D { get; set; }
                        /// <summary>
                        /// Omitted when null, like the other optional nested objects in this class.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                        public Int64 OthersGross { get; set; }
                        /// <summary>
                        /// A null list is left out, and an empty list is written as [], so the two
                        /// serialize differently.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                        public Int64 PassThrIncOSChrgblSplRate { get; set; }
                        /// <summary>
                        /// Same null-versus-empty behaviour as OthersGrossDtls.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                        /// <summary>
                        /// Unlike its neighbours, this object has no NullValueHandling attribute,
                        /// so a null value appears as JSON null.
                        /// </summary>
                        public DeductionsJSon Deductions { get; set; }
                        public Int64 AmtNotDeductibleUs58 { get; set; }
                        public Int64 ProfitChargTaxUs59 { get; set; }
                        /// <summary>
                        /// A stored figure. The class does not derive it from the gross amounts,
                        /// deductions or adjustments above it.
                        /// </summary>
                        public Int64 BalanceNoRaceHorse { get; set; }
                    }
                }
            }
        }
    }
}

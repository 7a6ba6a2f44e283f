/*
 * Defines plain data classes that Newtonsoft.Json turns into nested JSON objects and back, for
 * capital-gain deduction claims, current-year loss set-off tables, accrual date ranges, exemption
 * lists, two per-share schedules and an income-from-other-sources block. No property sets a
 * PropertyName, so each JSON key is exactly the C# property name, and renaming or recasing a
 * property changes the document written. Nesting of the classes follows the nesting of the JSON
 * objects they map to. Output size is trimmed in two ways: NullValueHandling.Ignore drops null
 * reference properties, and ShouldSerialize methods drop a value the serializer would otherwise
 * write. None of the totals here are computed from their detail rows, so callers must fill both
 * consistently.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;


namespace BriteRex.API21
{
    public partial class ITR5_22MainJson
    {


        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleCGJson
                {


                    public partial class LongTermCapGainJson
                    {
                        public partial class SaleofLandBuildJson
                        {
                            public partial class SaleofLandBuildDtlsJson
                            {
                                /// <summary>
                                /// Wrapper whose only member is the list of improvement rows, so in
                                /// JSON the rows sit one level below this object under the
                                /// CostOfImprovementsDtls key.
                                /// </summary>
                                public class CostOfImprovementsJson
                                {
                                    /// <summary>
                                    /// Ignore applies only to a null reference: an unset list
                                    /// leaves the key out, while an empty list is still written as
                                    /// an empty JSON array.
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                    public class CostOfImprovementsDtlsJson
                                    {
                                        /// <summary>
                                        /// slno is an int while the amounts are long, so a value
                                        /// above int.MaxValue in incoming JSON fails to deserialize
                                        /// here but not in the amount fields.
                                        /// </summary>
                                        public int slno { get; set; }
                                        public long ImproveCost { get; set; }
                                        /// <summary>
                                        /// The date is kept as a string, so the serializer writes
                                        /// whatever text the caller stored; nothing here checks or
                                        /// reformats it.
                                        /// </summary>
                                        public string ImproveDate { get; set; }
                                        /// <summary>
                                        /// Amounts in this row are whole numbers; a fractional
                                        /// value in incoming JSON would not fit a long field.
                                        /// </summary>
                                        public long CostOfImpIndex { get; set; }

                                    }
                                }

                            }
                        }
                    }

                    /// <summary>
                    /// Groups eight independent optional claim lists plus a total and a PAN; each
                    /// list has its own row type because the JSON keys differ between them.
                    /// </summary>
                    public class DeducClaimInfoJson
                    {
                        /// <summary>
                        /// Each of the eight list properties below carries the same Ignore rule, so
                        /// a claim category the caller never sets produces no key at all rather
                        /// than a null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54Json> DeducClaimDtlsUs54 { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54BJson> DeducClaimDtlsUs54B { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54FJson> DeducClaimDtlsUs54F { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs115FJson> DeducClaimDtlsUs115F { get; set; }


                        /// <summary>
                        /// The total is a plain long with no attribute: it is always written, as 0
                        /// when unset, and nothing in this class sums the AmtDeducted values of the
                        /// lists into it.
                        /// </summary>
                        public long TotDeductClaim { get; set; }

                        /// <summary>
                        /// DeductPAN has no NullValueHandling attribute; whether it is written is
                        /// decided solely by the ShouldSerialize method that follows.
                        /// </summary>
                        public string DeductPAN { get; set; }
                        /// <summary>
                        /// Newtonsoft finds a public bool method named ShouldSerialize plus the
                        /// property name and skips the property when it returns false. A null
                        /// DeductPAN or "" is therefore omitted, while any non-empty text, even a
                        /// single space, is written. The method affects serialization only; reading
                        /// JSON still fills DeductPAN normally.
                        /// </summary>
                        public bool ShouldSerializeDeductPAN()
                        {
                            if (string.IsNullOrEmpty(DeductPAN))
                                return false;

                            else
                                return true;
                        }
                        /// <summary>
                        /// Five-field claim row: a transfer date, the cost of the new asset, a
                        /// purchase date, a deposited amount and the deducted amount, all written
                        /// on every row including zeros.
                        /// </summary>
                        public class DeducClaimDtlsUs54Json
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewResHouse { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Same five-field shape as the previous row type, but the cost key is
                        /// CostofNewAgriLand, so the two types are not interchangeable in JSON.
                        /// </summary>
                        public class DeducClaimDtlsUs54BJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewAgriLand { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Unlike the other five-field rows, the first date key here is
                        /// DateofAcquisition, not DateofTransfer.
                        /// </summary>
                        public class DeducClaimDtlsUs54DJson
                        {
                            public string DateofAcquisition { get; set; }
                            public long CostofNewLandBuilding { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Four-field row: an invested amount and an investment date replace the
                        /// cost, purchase date and deposit of the five-field rows.
                        /// </summary>
                        public class DeducClaimDtlsUs54ECJson
                        {
                            public string DateofTransfer { get; set; }
                            public long AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Field names match DeducClaimDtlsUs54Json exactly; it is kept as a
                        /// separate type so the two lists stay distinct.
                        /// </summary>
                        public class DeducClaimDtlsUs54FJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewResHouse { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// CostofNewAsset is the cost key shared by this type and the next one.
                        /// </summary>
                        public class DeducClaimDtlsUs54GJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewAsset { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Identical in fields to DeducClaimDtlsUs54GJson; only the list it is
                        /// stored in decides which JSON key it appears under.
                        /// </summary>
                        public class DeducClaimDtlsUs54GAJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewAsset { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Same four fields as DeducClaimDtlsUs54ECJson, placed under the
                        /// DeducClaimDtlsUs115F key.
                        /// </summary>
                        public class DeducClaimDtlsUs115FJson
                        {
                            public string DateofTransfer { get; set; }
                            public long AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                    }
                    /// <summary>
                    /// Ten nested row objects form a set-off table. None has a NullValueHandling
                    /// attribute, so an unset row follows the serializer's own null setting; with
                    /// default settings it is written as null rather than left out.
                    /// </summary>
                    public class CurrYrLossesJson
                    {
                        public InLossSetOffJson InLossSetOff { get; set; }
                        public InStcg15PerJson InStcg15Per { get; set; }
                        public InStcg30PerJson InStcg30Per { get; set; }
                        public InStcgAppRateJson InStcgAppRate { get; set; }
                        public InStcgDTAARateJson InStcgDTAARate { get; set; }
                        public InLtcg10PerJson InLtcg10Per { get; set; }
                        public InLtcg20PerJson InLtcg20Per { get; set; }
                        public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                        public TotLossSetOffJson TotLossSetOff { get; set; }
                        public LossRemainSetOffJson LossRemainSetOff { get; set; }

                        /// <summary>
                        /// InLossSetOff, TotLossSetOff and LossRemainSetOff share these seven
                        /// columns. Stcl columns are spelled Setoff and Ltcl columns SetOff; that
                        /// casing is written to the output exactly as declared.
                        /// </summary>
                        public class InLossSetOffJson
                        {
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long LtclSetOff10Per { get; set; }
                            public long LtclSetOff20Per { get; set; }
                            public long LtclSetOffDTAARate { get; set; }
                        }
                        /// <summary>
                        /// Each In row lists income, the set-off columns that may reduce it, and a
                        /// resulting gain. A row never has a column for its own bucket: this 15Per
                        /// row has 30Per, AppRate and DTAARate but no StclSetoff15Per.
                        /// </summary>
                        public class InStcg15PerJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            /// <summary>
                            /// Nothing here derives this value; for example income 100 with
                            /// set-offs 20, 10 and 0 would leave 70 only if the caller stores it.
                            /// </summary>
                            public long CurrYrCapGain { get; set; }

                        }
                        /// <summary>
                        /// Leaves out StclSetoff30Per, the column for its own bucket, and keeps the
                        /// other three Stcl columns.
                        /// </summary>
                        public class InStcg30PerJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }
                        /// <summary>
                        /// Leaves out StclSetoffAppRate and keeps the 15Per, 30Per and DTAARate
                        /// columns.
                        /// </summary>
                        public class InStcgAppRateJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }
                        /// <summary>
                        /// Leaves out StclSetoffDTAARate and keeps the 15Per, 30Per and AppRate
                        /// columns.
                        /// </summary>
                        public class InStcgDTAARateJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }
                        /// <summary>
                        /// Ltcg rows take all four Stcl columns plus the Ltcl columns of the other
                        /// two buckets; this one lacks LtclSetOff10Per.
                        /// </summary>
                        public class InLtcg10PerJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long LtclSetOff20Per { get; set; }
                            public long LtclSetOffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }
                        /// <summary>
                        /// Leaves out LtclSetOff20Per and keeps the 10Per and DTAARate Ltcl
                        /// columns.
                        /// </summary>
                        public class InLtcg20PerJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long LtclSetOff10Per { get; set; }
                            public long LtclSetOffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }
                        /// <summary>
                        /// Keeps StclSetoffDTAARate from the Stcl group but leaves out
                        /// LtclSetOffDTAARate, its own bucket.
                        /// </summary>
                        public class InLtcgDTAARateJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long LtclSetOff10Per { get; set; }
                            public long LtclSetOff20Per { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }
                        /// <summary>
                        /// Column totals across the table, stored by the caller; no code sums the
                        /// In rows into them.
                        /// </summary>
                        public class TotLossSetOffJson
                        {
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long LtclSetOff10Per { get; set; }
                            public long LtclSetOff20Per { get; set; }
                            public long LtclSetOffDTAARate { get; set; }
                        }
                        /// <summary>
                        /// Same seven columns again, holding what is left after set-off; like the
                        /// totals, it is assigned rather than computed.
                        /// </summary>
                        public class LossRemainSetOffJson
                        {
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long LtclSetOff10Per { get; set; }
                            public long LtclSetOff20Per { get; set; }
                            public long LtclSetOffDTAARate { get; set; }
                        }
                    }
                    /// <summary>
                    /// Seven wrappers, one per rate bucket, each holding only a DateRange. The
                    /// extra level makes the JSON read as
                    /// {"ShortTermUnder15Per":{"DateRange":{...}}}, not a bare date range under
                    /// each key.
                    /// </summary>
                    public class AccruOrRecOfCGJson
                    {
                        public ShortTermUnder15PerJson ShortTermUnder15Per { get; set; }
                        public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }
                        public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }
                        public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }
                        public LongTermUnder10PerJson LongTermUnder10Per { get; set; }
                        public LongTermUnder20PerJson LongTermUnder20Per { get; set; }
                        public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }
                        /// <summary>
                        /// The seven wrapper classes below are identical in shape and differ only
                        /// in the key they are stored under.
                        /// </summary>
                        public class ShortTermUnder15PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public class ShortTermUnder30PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public class ShortTermUnderAppRateJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public class ShortTermUnderDTAARateJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public class LongTermUnder10PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public class LongTermUnder20PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public class LongTermUnderDTAARateJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Optional list of code and amount pairs plus a grand total that is always
                /// written, as 0 when unset, and is not computed from the list.
                /// </summary>
                public class ExemptionOrDednUs54JSon
                {
                    public class ExemptionOrDednUs54DtlsJson
                    {
                        /// <summary>
                        /// The section code is free text; no member restricts it to a fixed set.
                        /// </summary>
                        public string ExemptionSecCode { get; set; }
                        public long ExemptionAmount { get; set; }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                    /// <summary>
                    /// Callers keep this equal to the sum of ExemptionAmount themselves, e.g. rows
                    /// of 40 and 60 need 100 stored here.
                    /// </summary>
                    public long ExemptionGrandTotal { get; set; }
                }
                /// <summary>
                /// Per-security detail rows plus eight aggregate fields whose keys end in 112A.
                /// Nothing here sums the rows into the aggregates, so both sides must be filled
                /// together.
                /// </summary>
                public class Schedule112AJson
                {
                    public class Schedule112ADtlsJson
                    {
                        public string ShareOnOrBefore { get; set; }
                        public string ISINCode { get; set; }
                        public string ShareUnitName { get; set; }
                        /// <summary>
                        /// Share counts and per-unit prices are double so fractional units survive,
                        /// while totals are Int64, the same type as long. This count has no
                        /// ShouldSerialize method and is written even when 0.
                        /// </summary>
                        public double NumSharesUnits { get; set; }
                        public double SalePricePerShareUnit { get; set; }
                        public Int64 TotSaleValue { get; set; }
                        public Int64 CostAcqWithoutIndx { get; set; }
                        public double AcquisitionCost { get; set; }
                        /// <summary>
                        /// The row key is LTCGBeforelower6and11 while the aggregate key is
                        /// LTCGBeforelowerB1B2112A; the two spellings must stay distinct to match
                        /// their JSON keys.
                        /// </summary>
                        public Int64 LTCGBeforelower6and11 { get; set; }
                        public double FairMktValuePerShareunit { get; set; }
                        public Int64 TotFairMktValueCapAst { get; set; }
                        public double ExpExclCnctTransfer { get; set; }
                        public Int64 TotalDeductions { get; set; }
                        public Int64 Balance { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                    /// <summary>
                    /// Aggregates carry no attributes and are all written, including zeros, whether
                    /// or not the detail list is present.
                    /// </summary>
                    public long SaleValue112A { get; set; }
                    public long CostAcqWithoutIndx112A { get; set; }
                    public long AcquisitionCost112A { get; set; }
                    public long LTCGBeforelowerB1B2112A { get; set; }
                    public long FairMktValueCapAst112A { get; set; }
                    public long ExpExclCnctTransfer112A { get; set; }
                    public long Deductions112A { get; set; }
                    public long Balance112A { get; set; }



                }
                /// <summary>
                /// Same shape as Schedule112AJson, with key suffix 115AD, except that a zero share
                /// count is left out of each row's JSON.
                /// </summary>
                public class Schedule115ADJson
                {
                    public class Schedule115ADDtlsJson
                    {
                        public string ShareOnOrBefore { get; set; }
                        public string ISINCode { get; set; }
                        public string ShareUnitName { get; set; }
                        public double NumSharesUnits
                        {
                            get; set;
                        }
                        /// <summary>
                        /// Exact double comparison: 0.0 and -0.0 both count as zero and the key is
                        /// omitted, while 0.000001 is non-zero and written. Only serialization is
                        /// affected; a missing key on read leaves the property at its default of 0.
                        /// </summary>
                        public bool ShouldSerializeNumSharesUnits()
                        {
                            if (NumSharesUnits == 0)
                                return false;
                            else
                                return true;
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
                    /// <summary>
                    /// Null detail list is omitted; an empty list still appears as an empty array
                    /// next to the always-written aggregates.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }
                    public long SaleValue115AD { get; set; }
                    public long CostAcqWithoutIndx115AD { get; set; }
                    public long AcquisitionCost115AD { get; set; }
                    public long LTCGBeforelowerB1B2115AD { get; set; }
                    public long FairMktValueCapAst115AD { get; set; }
                    public long ExpExclCnctTransfer115AD { get; set; }
                    public long Deductions115AD { get; set; }
                    public long Balance115AD { get; set; }
                }
                public partial class ScheduleOSJson
                {
                    /// <summary>
                    /// Each nested object marked Ignore is left out when null; the long totals
                    /// between them are always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                    public long TotOthSrcNoRaceHorse { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                    public long IncChargeableFrmOthSrc { get; set; }
                    /// <summary>
                    /// DividendIncUs115BBDA carries no attribute, so when null it follows the
                    /// serializer's null setting instead of being dropped like its neighbours.
                    /// </summary>
                    public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFrmLotteryJson IncFrmLottery { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendDTAAJSon DividendDTAA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115A1aiSon DividendIncUs115A1ai { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115ACJSon DividendIncUs115AC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115AD1iDivJSon DividendIncUs115AD1iDiv { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115AD1IBdSon DividendIncUs115AD1IBd { get; set; }

                    public partial class IncOthThanOwnRaceHorseJson
                    {
                        /// <summary>
                        /// Every long in this block is written on each serialization, with 0 for
                        /// any amount the caller never set.
                        /// </summary>
                        public long GrossIncChrgblTaxAtAppRate { get; set; }
                        public long DividendGross { get; set; }
                        public long DividendOthThan22e { get; set; }
                        public long Dividend22e { get; set; }
                        public long InterestGross { get; set; }
                        public long IntrstFrmSavingBank { get; set; }
                        public long IntrstFrmTermDeposit { get; set; }
                        public long IntrstFrmIncmTaxRefund { get; set; }
                        public long NatofPassThrghIncome { get; set; }
                        public long IntrstFrmOthers { get; set; }
                        public long RentFromMachPlantBldgs { get; set; }
                        /// <summary>
                        /// Tot562x and the five 562x amounts after it are separate fields; nothing
                        /// keeps the total equal to their sum.
                        /// </summary>
                        public long Tot562x { get; set; }
				        public long Aggrtvaluewithoutcons562x { get; set; }
				        public long Immovpropwithoutcons562x  { get; set; }       
				        public long Immovpropinadeqcons562x  { get; set; }
				        public long Anyotherpropwithoutcons562x  { get; set; }       
				        public long Anyotherpropinadeqcons562x  { get; set; }
                        public long AnyOtherIncome { get; set; }
                        /// <summary>
                        /// An unset nested object is dropped here, while the long fields around it
                        /// still appear.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OthersIncJson OthersInc { get; set; }
                        public long IncChargeableSpecialRates { get; set; }
                        public long LtryPzzlChrgblUs115BB { get; set; }
                        public long IncChrgblUs115BBE { get; set; }
                        public long CashCreditsUs68 { get; set; }
                        public long UnExplndInvstmntsUs69 { get; set; }
                        public long UnExplndMoneyUs69A { get; set; }
                        public long UnDsclsdInvstmntsUs69B { get; set; }
                        public long UnExplndExpndtrUs69C { get; set; }
                        public long AmtBrwdRepaidOnHundiUs69D { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                        /// <summary>
                        /// OthersGross is an independent figure, not derived from the
                        /// OthersGrossDtls list that follows.
                        /// </summary>
                        public long OthersGross { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                        public long PassThrIncOSChrgblSplRate { get; set; }
                        /// <summary>
                        /// Both detail lists follow the same rule: null drops the key, empty writes
                        /// [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    }
                }

            }
        }
    }
}

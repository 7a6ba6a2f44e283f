/*
 * Plain data classes that Newtonsoft.Json turns into nested JSON objects and reads back from them,
 * with no logic beyond deciding which properties get written. Each nested class becomes one JSON
 * object, each list becomes a JSON array, and each property name becomes the JSON key as it
 * stands. Reference-typed members marked with NullValueHandling.Ignore are left out of the output
 * when null, and the ShouldSerialize methods leave out zero amounts and null or empty dates.
 * Amounts are long whole numbers and treaty rates are double. The outer classes are partial, so
 * any other declarations of them join these members in the same object.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR2_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleCGFor23Json
            {
                public partial class LongTermCapGain23Json
                {
                    public partial class NRITaxUsDTAALtcgTypeJson
                    {
                        public partial class NRIDTAADtlsJson
                        {
                            /// <summary>
                            /// Each property here is written on every serialization, because none
                            /// has an attribute or a ShouldSerialize method. Null strings become
                            /// explicit JSON nulls under default serializer settings, and the three
                            /// double rates are written even when they are 0.
                            /// </summary>
                            public string ItemNoincl { get; set; }
                            public string CountryName { get; set; }
                            public string CountryCodeExcludingIndia { get; set; }
                            public string DTAAarticle { get; set; }
                            /// <summary>
                            /// The three rates are the only double fields in this file, so
                            /// fractional rates such as 12.5 survive a round trip. All amounts
                            /// elsewhere in the file are long and hold whole numbers only.
                            /// </summary>
                            public double RateAsPerTreaty { get; set; }
                            public string TaxRescertifiedFlag { get; set; }
                            public string SecITAct { get; set; }
                            public double RateAsPerITAct { get; set; }
                            public double ApplicableRate { get; set; }
                        }
                    }
                    /// <summary>
                    /// Holds a list of exemption lines together with a stored total.
                    /// </summary>
                    public class ExemptionOrDednUs54SaleLandTypeJson
                    {
                        /// <summary>
                        /// When the list is null, the property is left out of the output. When a
                        /// JSON null is read, the property keeps its current value instead of being
                        /// set to null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                        /// <summary>
                        /// Nothing in this class computes the total from ExemptionOrDednUs54Dtls,
                        /// so whoever fills the object must keep the two consistent. As a long it
                        /// is always written, including 0.
                        /// </summary>
                        public long ExemptionGrandTotal { get; set; }
                        /// <summary>
                        /// Each line is a section code string and a whole-number amount, both
                        /// written on every serialization.
                        /// </summary>
                        public class ExemptionOrDednUs54DtlsJson
                        {
                            public string ExemptionSecCode { get; set; }
                            public long ExemptionAmount { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Groups the claim lines by section, with each list held in its own property. Any
                /// list left null is dropped from the output, so a filer with only one kind of
                /// claim produces a single array. An empty but non-null list is still written as
                /// [].
                /// </summary>
                public class DeducClaimInfoJson
                {
                    /// <summary>
                    /// The Us54 and Us54F lists share one element type, so a change to
                    /// DeducClaimDtls54n54FJson changes the JSON shape of both.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54BJson> DeducClaimDtlsUs54B { get; set; }
                    /// <summary>
                    /// The element type's name pairs 54EC with 115F, but DeducClaimDtlsUs115F uses
                    /// the separate DeducClaimDtls115FJson. As a result, only the 54EC lines drop
                    /// zero amounts and empty dates.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54F { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54GBJson> DeducClaimDtlsUs54GB { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls115FJson> DeducClaimDtlsUs115F { get; set; }
                    /// <summary>
                    /// This is a stored figure, not a sum of the lists above. Being a long, it is
                    /// always written, including 0.
                    /// </summary>
                    public long TotDeductClaim { get; set; }
                    /// <summary>
                    /// Element type for both DeducClaimDtlsUs54 and DeducClaimDtlsUs54F.
                    /// </summary>
                    public class DeducClaimDtls54n54FJson
                    {
                        /// <summary>
                        /// This has no null handling, so a null date is written as an explicit JSON
                        /// null under default settings, unlike DateofPurchase below.
                        /// </summary>
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json calls a public bool method named ShouldSerialize plus
                        /// the property name before writing that property. For example,
                        /// CostofNewResHouse = 0 omits the key, while 250000 writes
                        /// "CostofNewResHouse": 250000. Negative values are not zero, so they are
                        /// written. Deserialization does not call this method, so a missing key
                        /// simply leaves the default 0.
                        /// </summary>
                        public bool ShouldSerializeCostofNewResHouse()
                        {
                            if (CostofNewResHouse != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// The method below omits this key for both null and "" because it uses
                        /// IsNullOrEmpty. A date of only spaces is still written.
                        /// </summary>
                        public string DateofPurchase { get; set; }
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Same rule as CostofNewResHouse: the key appears only for a non-zero
                        /// deposit.
                        /// </summary>
                        public long AmtDeposited { get; set; }
                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// This has no ShouldSerialize method, so it is always written, even as 0.
                        /// </summary>
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// This has the same shape and omission rules as DeducClaimDtls54n54FJson,
                    /// except that CostofNewAgriLand replaces CostofNewResHouse.
                    /// </summary>
                    public class DeducClaimDtls54BJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAgriLand { get; set; }
                        /// <summary>
                        /// The key is written only when the cost is non-zero, so 0 and an unset
                        /// value look the same in the output.
                        /// </summary>
                        public bool ShouldSerializeCostofNewAgriLand()
                        {
                            if (CostofNewAgriLand != 0)
                                return true;
                            else
                                return false;
                        }
                        public string DateofPurchase { get; set; }
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase))
                                return true;
                            else
                                return false;
                        }
                        public long AmtDeposited { get; set; }
                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// This is always written, like AmtDeducted in the other claim types.
                        /// </summary>
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Element type for DeducClaimDtlsUs54EC only. An invested amount of 0 and an
                    /// empty investment date are both dropped from the output, while DateofTransfer
                    /// and AmtDeducted are always written.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        /// <summary>
                        /// With AmtInvested = 0, the JSON for a line carries only DateofTransfer,
                        /// any non-empty DateofInvestment, and AmtDeducted.
                        /// </summary>
                        public bool ShouldSerializeAmtInvested()
                        {
                            if (AmtInvested != 0)
                                return true;
                            else
                                return false;
                        }
                        public string DateofInvestment { get; set; }
                        public bool ShouldSerializeDateofInvestment()
                        {
                            if (!string.IsNullOrEmpty(DateofInvestment))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// This is always written, whatever its value.
                        /// </summary>
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Adds a company PAN, an equity-share amount and a subscription date. These
                    /// three have no ShouldSerialize methods, so they are always written, while the
                    /// plant-and-machinery cost, purchase date and deposit are dropped when zero or
                    /// empty.
                    /// </summary>
                    public class DeducClaimDtls54GBJson
                    {
                        public string DateofTransfer { get; set; }
                        public string EligibleCompPAN { get; set; }
                        /// <summary>
                        /// Unlike CostofNewPlantMach, this is written even when 0.
                        /// </summary>
                        public long AmtUtlzdEqShares { get; set; }
                        public string DateofSubscription { get; set; }
                        public long CostofNewPlantMach { get; set; }
                        /// <summary>
                        /// The key is written only for a non-zero cost.
                        /// </summary>
                        public bool ShouldSerializeCostofNewPlantMach()
                        {
                            if (CostofNewPlantMach != 0)
                                return true;
                            else
                                return false;
                        }
                        public string DateofPurchase { get; set; }
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase))
                                return true;
                            else
                                return false;
                        }
                        public long AmtDeposited { get; set; }
                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                                return true;
                            else
                                return false;
                        }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Element type for DeducClaimDtlsUs115F. It has no ShouldSerialize methods, so
                    /// all four fields are written on every line, including zero amounts and null
                    /// dates.
                    /// </summary>
                    public class DeducClaimDtls115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                }
                /// <summary>
                /// A grid of set-off amounts keyed by rate bucket, with every row object dropped
                /// from the output when null. InLossSetOff, TotLossSetOff and LossRemainSetOff
                /// carry all seven loss columns. Each In* row carries only the columns that can be
                /// offset against that bucket.
                /// </summary>
                public class CurrYrLossesJson
                {
                    /// <summary>
                    /// This property and every row below it are omitted when null, so a partially
                    /// built grid serializes only the rows that were assigned.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InLossSetOffJson InLossSetOff { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InStcg15PerJson InStcg15Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InStcg30PerJson InStcg30Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InStcgAppRateJson InStcgAppRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InStcgDTAARateJson InStcgDTAARate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InLtcg10PerJson InLtcg10Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InLtcg20PerJson InLtcg20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TotLossSetOffJson TotLossSetOff { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }
                    /// <summary>
                    /// These seven columns hold one value for each short-term and long-term loss
                    /// bucket. TotLossSetOffJson and LossRemainSetOffJson repeat the same seven
                    /// names.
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
                    /// The short-term rows list the three other short-term loss columns and leave
                    /// out their own. Here, StclSetoff15Per is absent. No short-term row has any
                    /// Ltcl column.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InStcg30PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InStcgAppRateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InStcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Each long-term row lists all four short-term loss columns plus the two other
                    /// long-term ones. Here, LtclSetOff10Per is absent, while InLtcg20PerJson omits
                    /// LtclSetOff20Per.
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
                    /// Unlike InStcgDTAARateJson, this row keeps StclSetoffDTAARate and leaves out
                    /// LtclSetOffDTAARate.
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
                    /// This has the same seven columns as InLossSetOffJson. The grid holds these as
                    /// stored values, and nothing in these classes adds up the rows.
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
                    /// This has the same seven columns again. Whoever fills the object supplies
                    /// these values, since no code here derives them from the other rows.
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
                /// Holds one DateRangeTypeJson for each rate bucket, matching the buckets in
                /// CurrYrLossesJson plus VDATrnsfGainsUnder30Per. Any bucket left null is omitted
                /// from the output.
                /// </summary>
                public class AccruOrRecOfCGJson
                {
                    /// <summary>
                    /// All eight properties share the DateRangeTypeJson type, so a change to that
                    /// type changes every bucket's JSON and the ScheduleOSJson members that use it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnder15Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnder30Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnderAppRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnderDTAARate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnder10Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnder20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnderDTAARate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson VDATrnsfGainsUnder30Per { get; set; }
                }
            }
            /// <summary>
            /// The list of lines is followed by eight stored totals. Nothing in this class computes
            /// the totals from Schedule112ADtls, so they must be set separately. As longs, they are
            /// always written.
            /// </summary>
            public class Schedule112AJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112A115ADTypeJson> Schedule112ADtls { get; set; }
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
            /// This mirrors Schedule112AJson, with every total suffixed 115AD instead of 112A. The
            /// list is dropped when null, and the totals are always written.
            /// </summary>
            public class Schedule115ADJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112A115ADTypeJson> Schedule115ADDtls { get; set; }
                public long SaleValue115AD { get; set; }
                public long CostAcqWithoutIndx115AD { get; set; }
                public long AcquisitionCost115AD { get; set; }
                public long LTCGBeforelowerB1B2115AD { get; set; }
                public long FairMktValueCapAst115AD { get; set; }
                public long ExpExclCnctTransfer115AD { get; set; }
                public long Deductions115AD { get; set; }
                public long Balance115AD { get; set; }
            }
            /// <summary>
            /// Lists each transfer line and a stored total TotIncCapGain, which is not computed
            /// here from ScheduleVDADtls.
            /// </summary>
            public class ScheduleVDAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                public long TotIncCapGain { get; set; }
                /// <summary>
                /// Dates are plain strings, and no format is checked or parsed here. All six fields
                /// are always written, with null strings written as JSON null under default
                /// settings.
                /// </summary>
                public class ScheduleVDADtlsJson
                {
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    public string HeadUndIncTaxed { get; set; }
                    public long AcquisitionCost { get; set; }
                    public long ConsidReceived { get; set; }
                    public long IncomeFromVDA { get; set; }
                }
            }
            public partial class ScheduleOSJson
            {
                /// <summary>
                /// The nested objects and date-range members are mostly omitted when null, while
                /// the long totals between them are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                public long TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public long IncChargeable { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115BBDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115A1ai { get; set; }
                /// <summary>
                /// Unlike its neighbours, this member has no NullValueHandling attribute, so under
                /// default serializer settings a null value is written as an explicit JSON null
                /// rather than left out.
                /// </summary>
                public DateRangeTypeJson DividendIncUs115AC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115ACA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115AD1i { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendDTAA { get; set; }
                /// <summary>
                /// This also lacks NullValueHandling, so a null NOT89A appears as "NOT89A": null
                /// under default settings.
                /// </summary>
                public DateRangeTypeJson NOT89A { get; set; }
                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// Every long in this class is written on each serialization, including zeros,
                    /// because none has a ShouldSerialize method. Only the list and object members
                    /// marked Ignore can drop out.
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
                    public long IntrstSec10XIFirstProviso { get; set; }
                    public long IntrstSec10XISecondProviso { get; set; }
                    public long IntrstSec10XIIFirstProviso { get; set; }
                    public long IntrstSec10XIISecondProviso { get; set; }
                    public long IntrstFrmOthers { get; set; }
                    public long RentFromMachPlantBldgs { get; set; }
                    public long Tot562x { get; set; }
                    public long Aggrtvaluewithoutcons562x { get; set; }
                    public long Immovpropwithoutcons562x { get; set; }
                    public long Immovpropinadeqcons562x { get; set; }
                    public long Anyotherpropwithoutcons562x { get; set; }
                    public long Anyotherpropinadeqcons562x { get; set; }
                    public long FamilyPension { get; set; }
                    /// <summary>
                    /// This stored amount sits beside the IncomeNotified89ATypeOS list. No code
                    /// here ties the amount to the list, so both must be filled by the caller.
                    /// </summary>
                    public long IncomeNotified89AOS { get; set; }
                    /// <summary>
                    /// The element type is declared elsewhere in the model. A null list is left
                    /// out, while an empty one is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { get; set; }
                    public long IncomeNotifiedOther89AOS { get; set; }
                    public long IncomeNotifiedPrYr89AOS { get; set; }
                    public long AnyOtherIncome { get; set; }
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
                    /// <summary>
                    /// The object members from here down are each dropped when null, so only the
                    /// sections that were built appear in the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                    public long OthersGross { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public long PassThrIncOSChrgblSplRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductionsJson Deductions { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    public long ProfitChargTaxUs59 { get; set; }
                    public long Increliefus89AOS { get; set; }
                    /// <summary>
                    /// This is a stored balance, not derived in this class from the fields above,
                    /// and it is always written.
                    /// </summary>
                    public long BalanceNoRaceHorse { get; set; }
                    /// <summary>
                    /// A wrapper object around a single list, so the JSON nests the array one level
                    /// deeper under OthersInc.
                    /// </summary>
                    public class OthersIncJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        /// <summary>
                        /// Each line is a free-text nature string and a whole-number amount. Both
                        /// are written on every line, including a null string as JSON null under
                        /// default settings.
                        /// </summary>
                        public class OthersIncDtlsJson
                        {
                            public string OthNatOfInc { get; set; }
                            public long OthAmount { get; set; }
                        }
                    }
                }
            }
        }
    }
}

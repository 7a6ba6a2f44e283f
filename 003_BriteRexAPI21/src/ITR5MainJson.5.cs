/*
 * Declares the nested classes inside ITR5MainJson.ITRJson.ITR5Json that Newtonsoft.Json maps to
 * and from the ScheduleCG, ExemptionOrDednUs54, Schedule112A, Schedule115AD, ScheduleOS and
 * ScheduleCYLA parts of an ITR-5 JSON document. Each public property becomes a JSON key spelled
 * exactly like the property, and each nested class becomes a nested JSON object, so the C# nesting
 * mirrors the document tree. The classes hold no logic: totals sit beside their detail rows, but
 * nothing here computes or checks them, so whatever fills the objects must keep them consistent.
 * Only the NullValueHandling.Ignore attributes and one ShouldSerialize method change what gets
 * written. Under default serializer settings every other property is written even when null or
 * zero.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    #region ITR-5

    public partial class ITR5MainJson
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
                        /// One detail record for the 54F deduction claim; the 54G and 54GA classes
                        /// below share this shape except that this one names its cost
                        /// CostofNewResHouse. Because no JsonProperty renames these members,
                        /// renaming a property here changes the JSON key and breaks round-tripping
                        /// with existing documents.
                        /// </summary>
                        public class DeducClaimDtlsUs54FJson
                        {
                            /// <summary>
                            /// Dates are kept as plain strings and pass through unparsed, so their
                            /// format is whatever the producer wrote; nothing here validates or
                            /// converts them.
                            /// </summary>
                            public String DateofTransfer { get; set; }
                            /// <summary>
                            /// Amounts are whole Int64 values and default to 0. An unset amount is
                            /// therefore written as 0, not left out.
                            /// </summary>
                            public Int64 CostofNewResHouse { get; set; }
                            public String DateofPurchase { get; set; }
                            public Int64 AmtDeposited { get; set; }
                            public Int64 AmtDeducted { get; set; }

                        }
                        /// <summary>
                        /// Same five members as the 54F record, except the cost is named
                        /// CostofNewAsset. Code that copies between these classes must map
                        /// CostofNewResHouse to CostofNewAsset by hand.
                        /// </summary>
                        public class DeducClaimDtlsUs54GJson
                        {
                            public String DateofTransfer { get; set; }
                            public Int64 CostofNewAsset { get; set; }
                            public String DateofPurchase { get; set; }
                            public Int64 AmtDeposited { get; set; }
                            public Int64 AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Identical in shape to DeducClaimDtlsUs54GJson, but it is a separate
                        /// type, so instances of one can't be assigned to the other.
                        /// </summary>
                        public class DeducClaimDtlsUs54GAJson
                        {
                            public String DateofTransfer { get; set; }
                            public Int64 CostofNewAsset { get; set; }
                            public String DateofPurchase { get; set; }
                            public Int64 AmtDeposited { get; set; }
                            public Int64 AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Unlike the three 54-series records, this one has no deposit amount and
                        /// names its figures AmtInvested and DateofInvestment.
                        /// </summary>
                        public class DeducClaimDtlsUs115FJson
                        {
                            public String DateofTransfer { get; set; }
                            public Int64 AmtInvested { get; set; }
                            public String DateofInvestment { get; set; }
                            public Int64 AmtDeducted { get; set; }
                        }
                    }

                    /// <summary>
                    /// A grid of current-year loss set-off. InLossSetOff holds the losses, each In*
                    /// row holds the income of one gain category with the losses set against it,
                    /// and TotLossSetOff and LossRemainSetOff close the grid.
                    /// </summary>
                    public class CurrYrLossesJson
                    {
                        /// <summary>
                        /// None of these object properties has an ignore attribute, so a null one
                        /// is written as an explicit JSON null rather than omitted.
                        /// </summary>
                        public InLossSetOffJson InLossSetOff { get; set; }
                        public InStcg15PerJson InStcg15Per { get; set; }
                        public InStcg30PerJson InStcg30Per { get; set; }
                        public InStcgAppRateJson InStcgAppRate { get; set; }
                        public InStcgDTAARateJson InStcgDTAARate { get; set; }
                        public InLtcg10PerJson InLtcg10Per { get; set; }
                        public InLtcg20PerJson InLtcg20Per { get; set; }
                        public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                        /// <summary>
                        /// Carries the same seven loss columns as InLossSetOff. The relation
                        /// between totals, losses and remainders is not enforced here.
                        /// </summary>
                        public TotLossSetOffJson TotLossSetOff { get; set; }
                        public LossRemainSetOffJson LossRemainSetOff { get; set; }

                        /// <summary>
                        /// Seven loss columns: four short-term ones (15Per, 30Per, AppRate,
                        /// DTAARate) and three long-term ones (10Per, 20Per, DTAARate). The income
                        /// rows below reuse these names as their set-off columns.
                        /// </summary>
                        public class InLossSetOffJson
                        {
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 LtclSetOff10Per { get; set; }
                            public Int64 LtclSetOff20Per { get; set; }
                            public Int64 LtclSetOffDTAARate { get; set; }
                        }

                        /// <summary>
                        /// Each short-term income row lists set-off columns only for the other
                        /// three short-term loss categories, never its own and never a long-term
                        /// one. This row, for example, has 30Per, AppRate and DTAARate but no
                        /// 15Per.
                        /// </summary>
                        public class InStcg15PerJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            /// <summary>
                            /// Stands next to CurrYearIncome and the set-off columns in every row.
                            /// Its value is stored as given and not derived from them.
                            /// </summary>
                            public Int64 CurrYrCapGain { get; set; }
                        }

                        public class InStcg30PerJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 CurrYrCapGain { get; set; }
                        }

                        public class InStcgAppRateJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 CurrYrCapGain { get; set; }
                        }

                        public class InStcgDTAARateJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 CurrYrCapGain { get; set; }
                        }

                        /// <summary>
                        /// Long-term rows take all four short-term set-off columns plus the two
                        /// long-term columns other than their own. This 10Per row therefore has
                        /// 20Per and DTAARate but no LtclSetOff10Per.
                        /// </summary>
                        public class InLtcg10PerJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 LtclSetOff20Per { get; set; }
                            public Int64 LtclSetOffDTAARate { get; set; }
                            public Int64 CurrYrCapGain { get; set; }
                        }

                        public class InLtcg20PerJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 LtclSetOff10Per { get; set; }
                            public Int64 LtclSetOffDTAARate { get; set; }
                            public Int64 CurrYrCapGain { get; set; }
                        }

                        public class InLtcgDTAARateJson
                        {
                            public Int64 CurrYearIncome { get; set; }
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 LtclSetOff10Per { get; set; }
                            public Int64 LtclSetOff20Per { get; set; }
                            public Int64 CurrYrCapGain { get; set; }
                        }

                        /// <summary>
                        /// Same seven columns as InLossSetOff, one per loss category. Adding a
                        /// category means adding a column here, in LossRemainSetOffJson, in
                        /// InLossSetOffJson and in the matching income rows.
                        /// </summary>
                        public class TotLossSetOffJson
                        {
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 LtclSetOff10Per { get; set; }
                            public Int64 LtclSetOff20Per { get; set; }
                            public Int64 LtclSetOffDTAARate { get; set; }
                        }

                        /// <summary>
                        /// Same column set as TotLossSetOffJson. The two types are separate, so
                        /// values must be copied field by field between them.
                        /// </summary>
                        public class LossRemainSetOffJson
                        {
                            public Int64 StclSetoff15Per { get; set; }
                            public Int64 StclSetoff30Per { get; set; }
                            public Int64 StclSetoffAppRate { get; set; }
                            public Int64 StclSetoffDTAARate { get; set; }
                            public Int64 LtclSetOff10Per { get; set; }
                            public Int64 LtclSetOff20Per { get; set; }
                            public Int64 LtclSetOffDTAARate { get; set; }
                        }
                    }

                    /// <summary>
                    /// Seven wrapper classes, one per rate category, matching the categories of the
                    /// loss grid above. Each wraps only a DateRange of the shared
                    /// ITR5Json.DateRangeJson type, so every category serializes as an object
                    /// holding one DateRange key.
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

                        public class ShortTermUnder15PerJson
                        {
                            /// <summary>
                            /// Written fully qualified because it names the type declared on
                            /// ITR5Json. The same pattern repeats in the six wrappers below.
                            /// </summary>
                            public ITR5MainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class ShortTermUnder30PerJson
                        {
                            public ITR5MainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class ShortTermUnderAppRateJson
                        {
                            public ITR5MainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class ShortTermUnderDTAARateJson
                        {
                            public ITR5MainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class LongTermUnder10PerJson
                        {
                            public ITR5MainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class LongTermUnder20PerJson
                        {
                            public ITR5MainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class LongTermUnderDTAARateJson
                        {
                            public ITR5MainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Holds a list of section-code/amount pairs plus a grand total, which is stored
                /// rather than summed from the list.
                /// </summary>
                public class ExemptionOrDednUs54JSon
                {
                    /// <summary>
                    /// With NullValueHandling.Ignore, a null list is left out of the output and a
                    /// JSON null on input leaves the property null. An empty list is not null, so
                    /// it is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                    public Int64 ExemptionGrandTotal { get; set; }


                    public class ExemptionOrDednUs54DtlsJson
                    {
                        /// <summary>
                        /// The section code is free text here; nothing checks it against a fixed
                        /// set of codes.
                        /// </summary>
                        public String ExemptionSecCode { get; set; }
                        public Int64 ExemptionAmount { get; set; }
                    }
                }

                /// <summary>
                /// Schedule 112A holds per-holding detail rows plus schedule-level totals. The
                /// totals are plain properties and are never recomputed from Schedule112ADtls.
                /// </summary>
                public class Schedule112AJson
                {
                    /// <summary>
                    /// Ignored when null, so a schedule with no rows can leave this key out.
                    /// Setting it to an empty list instead produces "[]".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                    /// <summary>
                    /// The totals use a 112A suffix, while the detail rows use unsuffixed names.
                    /// Code that sums rows into totals pairs TotSaleValue with SaleValue112A, and
                    /// so on.
                    /// </summary>
                    public Int64 SaleValue112A { get; set; }
                    public Int64 CostAcqWithoutIndx112A { get; set; }
                    public Int64 AcquisitionCost112A { get; set; }
                    /// <summary>
                    /// The total is named LTCGBeforelowerB1B2112A, while its detail counterpart is
                    /// LTCGBeforelower6and11. The names must stay exactly as written because they
                    /// are the JSON keys.
                    /// </summary>
                    public Int64 LTCGBeforelowerB1B2112A { get; set; }
                    public Int64 FairMktValueCapAst112A { get; set; }
                    public Int64 ExpExclCnctTransfer112A { get; set; }
                    public Int64 Deductions112A { get; set; }
                    public Int64 Balance112A { get; set; }

                    /// <summary>
                    /// Per-unit and quantity figures are double, and the row totals are Int64.
                    /// Nothing here rounds a double product, such as NumSharesUnits ×
                    /// SalePricePerShareUnit, into TotSaleValue.
                    /// </summary>
                    public class Schedule112ADtlsJson
                    {
                        /// <summary>
                        /// Held as a string, so whatever marker the producer uses is passed through
                        /// unchanged.
                        /// </summary>
                        public String ShareOnOrBefore { get; set; }
                        public String ISINCode { get; set; }
                        public String ShareUnitName { get; set; }
                        /// <summary>
                        /// Has no ShouldSerialize method here, unlike the 115AD row, so a zero
                        /// count is always written as 0 in Schedule 112A.
                        /// </summary>
                        public double NumSharesUnits { get; set; }
                        public double SalePricePerShareUnit { get; set; }
                        public Int64 TotSaleValue { get; set; }
                        public Int64 CostAcqWithoutIndx { get; set; }
                        /// <summary>
                        /// AcquisitionCost and ExpExclCnctTransfer are double even though the
                        /// matching schedule totals are Int64. Any fractional part must be dealt
                        /// with by the code that fills the totals.
                        /// </summary>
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
                /// Same layout as Schedule112AJson, with a 115AD suffix on the totals. The one
                /// difference is that its detail rows can drop NumSharesUnits when it is zero.
                /// </summary>
                public class Schedule115ADJson
                {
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
                    /// Same members as Schedule112ADtlsJson, plus the conditional serialization of
                    /// NumSharesUnits.
                    /// </summary>
                    public class Schedule115ADDtlsJson
                    {
                        public String ShareOnOrBefore { get; set; }
                        public String ISINCode { get; set; }
                        public String ShareUnitName { get; set; }
                        public double NumSharesUnits { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json finds this method by its ShouldSerialize prefix plus the
                        /// property name and calls it before writing NumSharesUnits. Renaming
                        /// either the property or the method silently turns the check off.
                        /// </summary>
                        public bool ShouldSerializeNumSharesUnits()
                        {
                            // Returns true only for a nonzero count. For example, 0 omits the key,
                            // while 12.5 writes "NumSharesUnits": 12.5. On reading, a missing key
                            // leaves the property at its default of 0.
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
                /// Object members marked with Ignore are left out when null, but
                /// DividendIncUs115BBDA has no attribute and is written as null when unset.
                /// </summary>
                public class ScheduleOSJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                    /// <summary>
                    /// Total and chargeable amounts sit beside the objects they summarise, and
                    /// nothing here computes them from those objects.
                    /// </summary>
                    public Int64 TotOthSrcNoRaceHorse { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                    public Int64 IncChargeableFrmOthSrc { get; set; }
                    /// <summary>
                    /// Like IncFrmLottery and DividendDTAA, this wraps the shared
                    /// ITR5Json.DateRangeTypeOSJson. The ignore attribute is absent only here, so a
                    /// null value is written as an explicit null.
                    /// </summary>
                    public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFrmLotteryJson IncFrmLottery { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendDTAAJSon DividendDTAA { get; set; }

                    /// <summary>
                    /// A long flat row of Int64 income amounts. Each one defaults to 0 and is
                    /// always written, and only the nested objects and lists can be omitted when
                    /// null.
                    /// </summary>
                    public class IncOthThanOwnRaceHorseJson
                    {
                        public Int64 GrossIncChrgblTaxAtAppRate { get; set; }
                        public Int64 DividendGross { get; set; }
                        public Int64 DividendOthThan22e { get; set; }
                        public Int64 Dividend22e { get; set; }
                        public Int64 InterestGross { get; set; }
                        public Int64 IntrstFrmSavingBank { get; set; }
                        public Int64 IntrstFrmTermDeposit { get; set; }
                        public Int64 IntrstFrmIncmTaxRefund { get; set; }
                        public Int64 NatofPassThrghIncome { get; set; }
                        public Int64 IntrstFrmOthers { get; set; }
                        public Int64 RentFromMachPlantBldgs { get; set; }
                        /// <summary>
                        /// Tot562x stands next to the five 562x component amounts but is stored
                        /// independently of them.
                        /// </summary>
                        public Int64 Tot562x { get; set; }
                        public Int64 Aggrtvaluewithoutcons562x { get; set; }
                        public Int64 Immovpropwithoutcons562x { get; set; }
                        public Int64 Immovpropinadeqcons562x { get; set; }
                        public Int64 Anyotherpropwithoutcons562x { get; set; }
                        public Int64 Anyotherpropinadeqcons562x { get; set; }
                        public Int64 AnyOtherIncome { get; set; }
                        /// <summary>
                        /// OthersInc's type is OthersIncJson, declared on ScheduleOSJson's
                        /// enclosing types rather than inside this class. The attribute leaves it
                        /// out of the output when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OthersIncJson OthersInc { get; set; }
                        public Int64 IncChargeableSpecialRates { get; set; }
                        public Int64 LtryPzzlChrgblUs115BB { get; set; }
                        public Int64 IncChrgblUs115BBE { get; set; }
                        public Int64 CashCreditsUs68 { get; set; }
                        public Int64 UnExplndInvstmntsUs69 { get; set; }
                        public Int64 UnExplndMoneyUs69A { get; set; }
                        public Int64 UnDsclsdInvstmntsUs69B { get; set; }
                        public Int64 UnExplndExpndtrUs69C { get; set; }
                        public Int64 AmtBrwdRepaidOnHundiUs69D { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                        /// <summary>
                        /// OthersGross and OthersGrossDtls are independent. The gross figure is not
                        /// summed from the SourceAmount values of the list.
                        /// </summary>
                        public Int64 OthersGross { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                        public Int64 PassThrIncOSChrgblSplRate { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                        /// <summary>
                        /// Not marked Ignore, so an unset Deductions object is written as null. The
                        /// Int64 members that follow are always written.
                        /// </summary>
                        public DeductionsJSon Deductions { get; set; }
                        public Int64 AmtNotDeductibleUs58 { get; set; }
                        public Int64 ProfitChargTaxUs59 { get; set; }
                        public Int64 BalanceNoRaceHorse { get; set; }

                        /// <summary>
                        /// Pairs a list of per-year benefit rows with two stored totals.
                        /// TotalIncomeBenefit and TotalTaxBenefit are not summed from the list
                        /// here.
                        /// </summary>
                        public class TaxAccumulatedBalRecPFJson
                        {
                            /// <summary>
                            /// This list has no ignore attribute, so a null list is written as an
                            /// explicit JSON null rather than being left out.
                            /// </summary>
                            public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                            public Int64 TotalIncomeBenefit { get; set; }
                            public Int64 TotalTaxBenefit { get; set; }

                            /// <summary>
                            /// AssessmentYear is a free-form string. Duplicate years in the list
                            /// are neither merged nor rejected.
                            /// </summary>
                            public class TaxAccmltdBalRecPFDtlsJson
                            {
                                public String AssessmentYear { get; set; }
                                public Int64 IncomeBenefit { get; set; }
                                public Int64 TaxBenefit { get; set; }
                            }
                        }

                        public class OthersGrossDtlsJson
                        {
                            public String SourceDescription { get; set; }
                            public Int64 SourceAmount { get; set; }
                        }

                        /// <summary>
                        /// Holds a stored total next to the NRIOsDTAA detail list.
                        /// TotalAmtTaxUsDTAASchOs is not derived from the DTAAamt values.
                        /// </summary>
                        public class IncChargblSplRateOSJson
                        {
                            public Int64 TotalAmtTaxUsDTAASchOs { get; set; }
                            public NRIOsDTAAJson NRIOsDTAA { get; set; }

                            public class NRIOsDTAAJson
                            {
                                /// <summary>
                                /// Like TaxAccmltdBalRecPFDtls, this list lacks the ignore
                                /// attribute, so it is written as null when unset.
                                /// </summary>
                                public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                                public class NRIDTAADtlsSchOSJson
                                {
                                    public Int64 DTAAamt { get; set; }
                                    public String NatureOfIncome { get; set; }
                                    public String CountryName { get; set; }
                                    public String CountryCode { get; set; }
                                    /// <summary>
                                    /// DTAAarticle is a whole number, so an article reference with
                                    /// any non-numeric part can't be held here.
                                    /// </summary>
                                    public Int64 DTAAarticle { get; set; }
                                    /// <summary>
                                    /// RateAsPerTreaty is double and can carry a fraction, while
                                    /// RateAsPerITAct and ApplicableRate are Int64 and hold whole
                                    /// values only. Copying one rate into another may need explicit
                                    /// conversion.
                                    /// </summary>
                                    public double RateAsPerTreaty { get; set; }
                                    public String TaxRescertifiedFlag { get; set; }
                                    public String ItemNoincl { get; set; }
                                    public Int64 RateAsPerITAct { get; set; }
                                    public Int64 ApplicableRate { get; set; }
                                }
                            }
                        }

                        /// <summary>
                        /// Same two members as OthersGrossDtlsJson but a distinct type, so lists of
                        /// one can't be assigned to the other without copying.
                        /// </summary>
                        public class PTIOthersGrossDtlsJson
                        {
                            public String SourceDescription { get; set; }
                            public Int64 SourceAmount { get; set; }
                        }
                        /// <summary>
                        /// TotDeductions is stored beside the individual deduction amounts and is
                        /// not computed from them.
                        /// </summary>
                        public class DeductionsJSon
                        {
                            public Int64 Expenses { get; set; }
                            public Int64 UsrIntExp57 { get; set; }
                            public Int64 IntExp57 { get; set; }
                            public Int64 Depreciation { get; set; }
                            public Int64 TotDeductions { get; set; }
                        }
                    }

                    /// <summary>
                    /// Holds a receipts-to-balance sequence for one income line as five stored
                    /// amounts. BalanceOwnRaceHorse is not derived from the others here.
                    /// </summary>
                    public class IncFromOwnHorseJson
                    {
                        public Int64 Receipts { get; set; }
                        public Int64 DeductSec57 { get; set; }
                        public Int64 AmtNotDeductibleUs58 { get; set; }
                        public Int64 ProfitChargTaxUs59 { get; set; }
                        public Int64 BalanceOwnRaceHorse { get; set; }
                    }

                    /// <summary>
                    /// This wrapper and the two below use DateRangeTypeOSJson, not the
                    /// DateRangeJson used by the capital-gains wrappers, so the two date-range
                    /// types are not interchangeable.
                    /// </summary>
                    public class DividendIncUs115BBDAJson
                    {
                        public ITR5MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson DateRange { get; set; }
                    }

                    public class IncFrmLotteryJson
                    {
                        public ITR5MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson DateRange { get; set; }
                    }

                    public class DividendDTAAJSon
                    {
                        public ITR5MainJson.ITRJson.ITR5Json.DateRangeTypeOSJson DateRange { get; set; }
                    }
                }

                public partial class ScheduleCYLAJson
                {
                    /// <summary>
                    /// This part of the partial class carries only the property list. None of these
                    /// members has an ignore attribute, so every unset one is written as null.
                    /// </summary>
                    public HPJSon HP { get; set; }
                    public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }
                    /// <summary>
                    /// The JSON key comes from the property name, not the type name, so this
                    /// serializes as "SpeculationIncome" even though its type is
                    /// SpeculativeIncJSon.
                    /// </summary>
                    public SpeculativeIncJSon SpeculationIncome { get; set; }
                    public SpecifiedIncJSon SpecifiedBusIncome { get; set; }
                    public STCG15PerJson STCG15Per { get; set; }
                    public STCG30PerJson STCG30Per { get; set; }
                    public STCGAppRateJson STCGAppRate { get; set; }
                    public STCGDTAARateJson STCGDTAARate { get; set; }
                    public LTCG10PerJson LTCG10Per { get; set; }
                    public LTCG20PerJson LTCG20Per { get; set; }
                    public LTCGDTAARateJson LTCGDTAARate { get; set; }
                    /// <summary>
                    /// Its key is "OthSrcExclRaceHorseLottery", which differs from the type name
                    /// OthSrcExclRaceHorseJson. ProfitFrmRaceHorse below likewise differs from
                    /// OthSrcRaceHorseJson.
                    /// </summary>
                    public OthSrcExclRaceHorseJson OthSrcExclRaceHorseLottery { get; set; }
                    public OthSrcRaceHorseJson ProfitFrmRaceHorse { get; set; }
                    public IncOSDTAAJson IncOSDTAA { get; set; }
                    /// <summary>
                    /// TotalCurYr is stored like any other member; nothing in this class totals the
                    /// rows above it.
                    /// </summary>
                    public TotalCurYrJson TotalCurYr { get; set; }
                }
            }
        }
    }
    #endregion
}

/*
 * Describes, as nested plain data classes, part of a JSON document that Newtonsoft.Json writes and
 * reads: capital-gain exemption and deduction lists, a current-year loss set-off table, date-range
 * breakdowns, two schedules with detail rows and totals, and an other-sources income block. No
 * class here computes anything, so every total and row is whatever the caller assigns before
 * serialization. The output shape is controlled in two ways. NullValueHandling.Ignore drops a null
 * object or list, and ShouldSerialize methods drop zero amounts and null or empty dates. Amounts
 * are whole Int64 values, and dates and codes are strings with no format checked here.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR2_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleCGFor23Json
            {
                public partial class LongTermCapGain23Json
                {
                    /// <summary>
                    /// Holds a list of exemption rows plus a separate grand total; nothing here
                    /// keeps ExemptionGrandTotal in step with the rows when they change.
                    /// </summary>
                    public class ExemptionOrDednUs54SaleLandTypeJson
                    {

                        /// <summary>
                        /// With NullValueHandling.Ignore a null list is left out of the JSON
                        /// entirely, while an empty list is still written as []; on reading, a
                        /// missing key leaves the property null, so code that loops over it needs a
                        /// null check.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                        /// <summary>
                        /// Has no attribute and no ShouldSerialize method, so it is always written,
                        /// even as 0.
                        /// </summary>
                        public Int64 ExemptionGrandTotal { get; set; }

                        /// <summary>
                        /// One exemption row: a code string and an amount, both always written;
                        /// since no attribute covers the code, a null code is written or skipped
                        /// according to the serializer settings.
                        /// </summary>
                        public class ExemptionOrDednUs54DtlsJson
                        {

                            public string ExemptionSecCode { get; set; }
                            public Int64 ExemptionAmount { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Groups deduction-claim rows into lists named by section, with TotDeductClaim as
                /// a separately set total; each list is omitted when null. Row types are shared:
                /// DeducClaimDtlsUs54 and DeducClaimDtlsUs54F both use DeducClaimDtls54n54FJson, so
                /// a field added to that class appears in both lists.
                /// </summary>
                public class DeducClaimInfoJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54BJson> DeducClaimDtlsUs54B { get; set; }
                    /// <summary>
                    /// This list uses DeducClaimDtls54ECn115FJson, which drops a zero AmtInvested
                    /// and an empty DateofInvestment. The Us115F list below uses
                    /// DeducClaimDtls115FJson, which has the same four fields but writes them all
                    /// unconditionally.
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
                    /// Set independently of the lists above; no code here sums them.
                    /// </summary>
                    public Int64 TotDeductClaim { get; set; }

                    /// <summary>
                    /// Row for the Us54 and Us54F lists. CostofNewResHouse, DateofPurchase and
                    /// AmtDeposited each have a ShouldSerialize companion, so they vanish from the
                    /// output when unset; DateofTransfer and AmtDeducted are always written.
                    /// </summary>
                    public class DeducClaimDtls54n54FJson
                    {

                        public string DateofTransfer { get; set; }

                        public Int64 CostofNewResHouse { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json finds this method by its name, ShouldSerialize plus the
                        /// exact property name, and calls it on every write; renaming the property
                        /// without renaming the method silently turns the check off. For example, 0
                        /// is omitted, while 250000 or -1 is written. On reading, a missing key
                        /// leaves the property at 0, so omitting zero loses nothing.
                        /// </summary>
                        public bool ShouldSerializeCostofNewResHouse()
                        {
                            if (CostofNewResHouse != 0)
                                return true;
                            else
                                return false;

                        }
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// IsNullOrEmpty treats null and "" alike, so both are omitted; a string of
                        /// spaces is still written.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase))
                                return true;
                            else
                                return false;
                        }

                        public Int64 AmtDeposited { get; set; }
                        /// <summary>
                        /// Uses the same zero test as CostofNewResHouse: an AmtDeposited of 0 is
                        /// left out, and any other value, negatives included, is written.
                        /// </summary>
                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Has no companion method, so 0 is written explicitly.
                        /// </summary>
                        public Int64 AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Uses the same layout and rules as DeducClaimDtls54n54FJson except that the
                    /// cost field is CostofNewAgriLand; it is a separate class, so edits to one do
                    /// not reach the other.
                    /// </summary>
                    public class DeducClaimDtls54BJson
                    {

                        public string DateofTransfer { get; set; }

                        public Int64 CostofNewAgriLand { get; set; }
                        /// <summary>
                        /// Omits CostofNewAgriLand when it is 0; it is matched to the property by
                        /// name, like the other ShouldSerialize methods.
                        /// </summary>
                        public bool ShouldSerializeCostofNewAgriLand()
                        {
                            if (CostofNewAgriLand != 0)
                                return true;
                            else
                                return false;

                        }
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// A null or "" purchase date is dropped from the row.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase))
                                return true;
                            else
                                return false;
                        }

                        public Int64 AmtDeposited { get; set; }
                        /// <summary>
                        /// A zero deposit is omitted; a nonzero one is written.
                        /// </summary>
                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Always written, including 0.
                        /// </summary>
                        public Int64 AmtDeducted { get; set; }
                    }


                    /// <summary>
                    /// Row for the Us54EC list. The transfer date and deducted amount are always
                    /// written, while an AmtInvested of 0 and a null or empty DateofInvestment are
                    /// left out.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }

                        public Int64 AmtInvested { get; set; }
                        /// <summary>
                        /// For example, an AmtInvested of 0 gives a row without the AmtInvested
                        /// key, while 100000 writes it.
                        /// </summary>
                        public bool ShouldSerializeAmtInvested()
                        {
                            if (AmtInvested != 0)
                                return true;
                            else
                                return false;

                        }

                        public string DateofInvestment { get; set; }
                        /// <summary>
                        /// Checks only the string itself, not whether it parses as a date, so any
                        /// non-empty text is written.
                        /// </summary>
                        public bool ShouldSerializeDateofInvestment()
                        {
                            if (!string.IsNullOrEmpty(DateofInvestment))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Always written, even as 0.
                        /// </summary>
                        public Int64 AmtDeducted { get; set; }
                    }


                    /// <summary>
                    /// Row for the Us54GB list. The first five properties, including
                    /// EligibleCompPAN and DateofSubscription, have no ShouldSerialize method and
                    /// are always written; only CostofNewPlantMach, DateofPurchase and AmtDeposited
                    /// are dropped when zero or empty.
                    /// </summary>
                    public class DeducClaimDtls54GBJson
                    {
                        public string DateofTransfer { get; set; }
                        public string EligibleCompPAN { get; set; }
                        public Int64 AmtUtlzdEqShares { get; set; }
                        public string DateofSubscription { get; set; }
                        public Int64 CostofNewPlantMach { get; set; }
                        /// <summary>
                        /// A cost of 0 means the key is omitted.
                        /// </summary>
                        public bool ShouldSerializeCostofNewPlantMach()
                        {
                            if (CostofNewPlantMach != 0)
                                return true;
                            else
                                return false;
                        }
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Drops a null or empty DateofPurchase.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase))
                                return true;
                            else
                                return false;
                        }

                        public Int64 AmtDeposited { get; set; }
                        /// <summary>
                        /// A zero deposit is omitted.
                        /// </summary>
                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// Always written.
                        /// </summary>
                        public Int64 AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Row for the Us115F list. It has no ShouldSerialize methods and no
                    /// attributes, so every property is always written: amounts as numbers even
                    /// when 0, and unset strings as null unless the serializer settings ignore
                    /// nulls.
                    /// </summary>
                    public class DeducClaimDtls115FJson
                    {
                        public string DateofTransfer { get; set; }

                        public Int64 AmtInvested { get; set; }

                        public string DateofInvestment { get; set; }

                        public Int64 AmtDeducted { get; set; }
                    }
                }

                /// <summary>
                /// Current-year loss set-off table made of ten optional blocks, each omitted when
                /// null. InLossSetOff, TotLossSetOff and LossRemainSetOff share the same seven
                /// set-off fields. The seven rate-named In blocks each pair CurrYearIncome and
                /// CurrYrCapGain with set-off columns. Nothing here checks that the rows add up to
                /// the totals.
                /// </summary>
                public class CurrYrLossesJson
                {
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
                    /// Has seven set-off columns, all written whenever the block itself is present.
                    /// The property names become the JSON keys exactly, including the mixed
                    /// Stcl...Setoff and Ltcl...SetOff casing repeated across the blocks below.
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
                    /// Each Stcg row lists the short-term set-off columns except the one named for
                    /// its own rate. This one has no StclSetoff15Per, and it carries no Ltcl
                    /// columns at all.
                    /// </summary>
                    public class InStcg15PerJson
                    {

                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Lacks StclSetoff30Per, its own rate, just as the other Stcg rows lack
                    /// theirs.
                    /// </summary>
                    public class InStcg30PerJson
                    {

                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Lacks StclSetoffAppRate, following the same pattern.
                    /// </summary>
                    public class InStcgAppRateJson
                    {

                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffDTAARate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }


                    }

                    /// <summary>
                    /// Lacks StclSetoffDTAARate, following the same pattern.
                    /// </summary>
                    public class InStcgDTAARateJson
                    {

                        public Int64 CurrYearIncome { get; set; }
                        public Int64 StclSetoff15Per { get; set; }
                        public Int64 StclSetoff30Per { get; set; }
                        public Int64 StclSetoffAppRate { get; set; }
                        public Int64 CurrYrCapGain { get; set; }

                    }

                    /// <summary>
                    /// The long-term rows carry all four Stcl columns plus every Ltcl column except
                    /// the one for their own rate; here LtclSetOff10Per is absent.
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

                    /// <summary>
                    /// Has no LtclSetOff20Per, matching the pattern above.
                    /// </summary>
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

                    /// <summary>
                    /// Has no LtclSetOffDTAARate, matching the pattern above.
                    /// </summary>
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
                    /// Uses the same seven columns as InLossSetOff and writes every column, zeros
                    /// included, whenever the object is non-null.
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
                    /// Uses the same columns again; its values are assigned, not derived from the
                    /// rows above.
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
                /// Holds seven optional DateRangeTypeJson blocks, one per rate named in the
                /// property, each omitted when null; the fully qualified type name refers to the
                /// DateRangeTypeJson nested in ITRJson.
                /// </summary>
                public class AccruOrRecOfCGJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2_22MainJson.ITRJson.DateRangeTypeJson ShortTermUnder15Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2_22MainJson.ITRJson.DateRangeTypeJson ShortTermUnder30Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2_22MainJson.ITRJson.DateRangeTypeJson ShortTermUnderAppRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2_22MainJson.ITRJson.DateRangeTypeJson ShortTermUnderDTAARate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2_22MainJson.ITRJson.DateRangeTypeJson LongTermUnder10Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2_22MainJson.ITRJson.DateRangeTypeJson LongTermUnder20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2_22MainJson.ITRJson.DateRangeTypeJson LongTermUnderDTAARate { get; set; }
                }
            }



            /// <summary>
            /// A schedule with detail rows and eight always-written totals. Schedule115ADJson below
            /// has the same shape with 115AD suffixes and the same row type,
            /// Schedule112A115ADTypeJson, so a change to that row class affects both schedules.
            /// </summary>
            public class Schedule112AJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112A115ADTypeJson> Schedule112ADtls { get; set; }
                /// <summary>
                /// These totals are plain fields; none is summed from Schedule112ADtls here.
                /// </summary>
                public Int64 SaleValue112A { get; set; }
                public Int64 CostAcqWithoutIndx112A { get; set; }
                public Int64 AcquisitionCost112A { get; set; }
                public Int64 LTCGBeforelowerB1B2112A { get; set; }
                public Int64 FairMktValueCapAst112A { get; set; }
                public Int64 ExpExclCnctTransfer112A { get; set; }
                public Int64 Deductions112A { get; set; }
                public Int64 Balance112A { get; set; }
            }

            public class Schedule115ADJson
            {
                /// <summary>
                /// Uses the same row type as Schedule112ADtls; a null list is omitted, and an empty
                /// one is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112A115ADTypeJson> Schedule115ADDtls { get; set; }
                public Int64 SaleValue115AD { get; set; }
                public Int64 CostAcqWithoutIndx115AD { get; set; }
                public Int64 AcquisitionCost115AD { get; set; }
                public Int64 LTCGBeforelowerB1B2115AD { get; set; }
                public Int64 FairMktValueCapAst115AD { get; set; }
                public Int64 ExpExclCnctTransfer115AD { get; set; }
                public Int64 Deductions115AD { get; set; }
                public Int64 Balance115AD { get; set; }
            }

            public partial class ScheduleOSJson
            {
                /// <summary>
                /// Other-sources block made of nested income detail, two always-written totals, and
                /// a set of DateRangeTypeJson breakdowns; most of the reference properties are
                /// dropped when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                public Int64 TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public Int64 IncChargeable { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115BBDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115A1ai { get; set; }
                /// <summary>
                /// Unlike its neighbours, this has no NullValueHandling.Ignore, so when null it is
                /// written as a null value unless the serializer settings ignore nulls; the same
                /// holds for NOT89A below.
                /// </summary>
                public DateRangeTypeJson DividendIncUs115AC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115ACA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115AD1i { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendDTAA { get; set; }
                /// <summary>
                /// Also lacks the attribute; see DividendIncUs115AC.
                /// </summary>
                public DateRangeTypeJson NOT89A { get; set; }

                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// None of the Int64 fields in this class has a ShouldSerialize method, so all
                    /// are always written, zeros included; only the nested objects and lists carry
                    /// NullValueHandling.Ignore.
                    /// </summary>
                    public Int64 GrossIncChrgblTaxAtAppRate { get; set; }
                    public Int64 DividendGross { get; set; }
                    public Int64 DividendOthThan22e { get; set; }
                    public Int64 Dividend22e { get; set; }
                    public Int64 InterestGross { get; set; }
                    public Int64 IntrstFrmSavingBank { get; set; }
                    public Int64 IntrstFrmTermDeposit { get; set; }
                    public Int64 IntrstFrmIncmTaxRefund { get; set; }
                    public Int64 NatofPassThrghIncome { get; set; }
                    public Int64 IntrstSec10XIFirstProviso { get; set; }
                    public Int64 IntrstSec10XISecondProviso { get; set; }
                    public Int64 IntrstSec10XIIFirstProviso { get; set; }
                    public Int64 IntrstSec10XIISecondProviso { get; set; }
                    public Int64 IntrstFrmOthers { get; set; }
                    public Int64 RentFromMachPlantBldgs { get; set; }
                    public Int64 Tot562x { get; set; }
                    public Int64 Aggrtvaluewithoutcons562x { get; set; }
                    public Int64 Immovpropwithoutcons562x { get; set; }
                    public Int64 Immovpropinadeqcons562x { get; set; }
                    public Int64 Anyotherpropwithoutcons562x { get; set; }
                    public Int64 Anyotherpropinadeqcons562x { get; set; }
                    public Int64 FamilyPension { get; set; }
                    public Int64 IncomeNotified89AOS { get; set; }
                    /// <summary>
                    /// A null list is omitted. IncomeNotified89AOS above is a separate field, and
                    /// no code here sums this list into it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { get; set; }
                    public Int64 IncomeNotifiedOther89AOS { get; set; }
                    public Int64 AnyOtherIncome { get; set; }
                    /// <summary>
                    /// OthersInc wraps a single list of nature-and-amount rows; both the wrapper
                    /// and its list drop out when null.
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
                    /// OthersGross is set independently of OthersGrossDtls; no code here sums the
                    /// rows.
                    /// </summary>
                    public Int64 OthersGross { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                    public Int64 PassThrIncOSChrgblSplRate { get; set; }
                    /// <summary>
                    /// PTIOthersGrossDtlsJson has the same two fields as OthersGrossDtlsJson but is
                    /// a distinct type, so the two lists cannot hold each other's objects.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                    /// <summary>
                    /// Carries the DTAA total and the NRIOsDTAA object; it is omitted as a whole
                    /// when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductionsJson Deductions { get; set; }
                    public Int64 AmtNotDeductibleUs58 { get; set; }
                    public Int64 ProfitChargTaxUs59 { get; set; }
                    public Int64 Increliefus89AOS { get; set; }
                    /// <summary>
                    /// A plain field; nothing here subtracts deductions from the gross figures to
                    /// produce it.
                    /// </summary>
                    public Int64 BalanceNoRaceHorse { get; set; }
                    public class OthersIncJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {

                            public string OthNatOfInc { get; set; }
                            public Int64 OthAmount { get; set; }
                        }
                    }
                    /// <summary>
                    /// Per-year rows plus two totals. The totals are always written, while the row
                    /// list is written only when non-null.
                    /// </summary>
                    public class TaxAccumulatedBalRecPFJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                        public Int64 TotalIncomeBenefit { get; set; }
                        public Int64 TotalTaxBenefit { get; set; }

                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            /// <summary>
                            /// Free text; no year format is checked here.
                            /// </summary>
                            public string AssessmentYear { get; set; }
                            public Int64 IncomeBenefit { get; set; }
                            public Int64 TaxBenefit { get; set; }
                        }
                    }
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public Int64 SourceAmount { get; set; }
                    }
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public Int64 SourceAmount { get; set; }
                    }
                    public partial class IncChargblSplRateOSJson
                    {
                        /// <summary>
                        /// Always written, even as 0.
                        /// </summary>
                        public Int64 TotalAmtTaxUsDTAASchOs { get; set; }
                        /// <summary>
                        /// Omitted when null; otherwise it is serialized according to
                        /// NRIOsDTAAJson's own attributes and methods.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }
                    }
                }
            }
        }
    }
}

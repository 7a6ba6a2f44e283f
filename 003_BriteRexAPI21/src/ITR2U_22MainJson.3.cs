/*
 * Declares nested data classes that Newtonsoft.Json maps to and from a return document:
 * capital-gain detail rows, deduction claims, a current-year loss set-off grid, accrual date
 * ranges, two share-sale schedules and other-source income. The types have no logic beyond
 * serialization hints. Callers fill the properties and pass the root object to the serializer,
 * which walks the nested properties to build the JSON tree. Two mechanisms decide what appears in
 * the output: JsonProperty attributes with NullValueHandling.Ignore drop reference-typed members
 * that are null, and ShouldSerialize methods drop chosen numbers at zero and chosen strings when
 * null or empty. Under default settings every other long is always written, so an unset amount
 * goes out as 0, and each JSON key is the property name exactly as spelled.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR2U_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleCGFor23Json
            {
                public partial class LongTermCapGain23Json
                {
                    public partial class NRIOnSec112and115Json
                    {
                        public partial class NRIOnSec112and115DtlsJson
                        {

                            /// <summary>
                            /// The attribute still applies to DeductSec48 despite the blank line
                            /// that follows it. With Ignore, a null DeductSec48 produces no key at
                            /// all rather than a JSON null, and on reading, a JSON null leaves the
                            /// property unassigned.
                            /// </summary>
                            [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                            public DeductSec48Json DeductSec48 { get; set; }
                            /// <summary>
                            /// BalanceCG, DeductionUs54F and CapgainonAssets are plain longs with
                            /// no ShouldSerialize companion, so each is emitted even when 0.
                            /// Nothing in this class derives one from another, so callers must
                            /// supply values that agree.
                            /// </summary>
                            public long BalanceCG { get; set; }
                            public long DeductionUs54F { get; set; }
                            public long CapgainonAssets { get; set; }
                        }
                    }
                    /// <summary>
                    /// Six amounts in two groups of sale value, deduction and balance. The balance
                    /// fields are stored, not computed, so the class accepts any combination, and
                    /// all six are written including zeros.
                    /// </summary>
                    public class NRISaleofForeignAssetJson
                    {
                        /// <summary>
                        /// Renaming any of these properties changes the JSON key, because no
                        /// PropertyName is given to fix the key independently of the C# name.
                        /// </summary>
                        public long SaleonSpecAsset { get; set; }
                        public long DednSpecAssetus115 { get; set; }
                        public long BalonSpeciAsset { get; set; }
                        public long SaleOtherSpecAsset { get; set; }
                        public long DednOtherSpecAssetus115 { get; set; }
                        public long BalOtherthanSpecAsset { get; set; }

                    }
                    /// <summary>
                    /// Combines the consideration fields of an equity or unit sale with the same
                    /// DeductSec48, BalanceCG, DeductionUs54F and CapgainonAssets tail used by
                    /// NRIOnSec112and115DtlsJson, so those four line up by name between the two
                    /// types.
                    /// </summary>
                    public class EquityOrUnitSec54TypeJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        /// <summary>
                        /// FullConsideration is held separately from the four consideration fields
                        /// before it, and no total is enforced here.
                        /// </summary>
                        public long FullConsideration { get; set; }
                        /// <summary>
                        /// Uses the same null-omitting rule as DeductSec48 in
                        /// NRIOnSec112and115DtlsJson: leaving it null removes the key from the
                        /// output.
                        /// </summary>
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Wraps a list of prior-year rows. A null list is omitted entirely, while an
                    /// empty list is still written as an empty JSON array, so callers choose
                    /// between the two explicitly.
                    /// </summary>
                    public class UnutilizedCgPrvYrLtcgJson
                    {
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                        /// <summary>
                        /// A single prior-year row. PrvYrInWhichAsstTrnsfrd and SectionClmd carry
                        /// no attribute or ShouldSerialize method, so under default settings a null
                        /// in either is written as JSON null.
                        /// </summary>
                        public class UnutilizedCgPrvYrDtlsJson
                        {
                            public string PrvYrInWhichAsstTrnsfrd { get; set; }
                            public string SectionClmd { get; set; }

                            public string YrInWhichAssetAcq { get; set; }

                            /// <summary>
                            /// Newtonsoft.Json calls this method by naming convention before it
                            /// writes YrInWhichAssetAcq. For a null or empty string it returns
                            /// false and the key is left out. For any other string, whitespace
                            /// included, the key is written.
                            /// </summary>
                            public bool ShouldSerializeYrInWhichAssetAcq()
                            {
                                if (!string.IsNullOrEmpty(YrInWhichAssetAcq))
                                {
                                    return true;
                                }
                                else
                                {
                                    return false;
                                }
                            }

                            public long AmtUtilized { get; set; }
                            /// <summary>
                            /// Suppresses AmtUtilized only when it is exactly 0. For example, a row
                            /// with 0 utilized and 2500 unutilized serializes with AmtUnutilized
                            /// alone, while a negative amount is not zero and is written. Reading
                            /// JSON that lacks the key leaves the long at its default 0, so a round
                            /// trip keeps the value.
                            /// </summary>
                            public bool ShouldSerializeAmtUtilized()
                            {
                                if (AmtUtilized != 0)
                                {
                                    return true;
                                }
                                else
                                {
                                    return false;
                                }
                            }

                            /// <summary>
                            /// AmtUnutilized has no ShouldSerialize method and is always written,
                            /// zero included.
                            /// </summary>
                            public long AmtUnutilized { get; set; }
                        }
                    }
                    /// <summary>
                    /// Holds treaty rows in a list that is dropped when null. Each row mixes a long
                    /// amount, string identifiers and three double rates.
                    /// </summary>
                    public class NRITaxUsDTAALtcgTypeJson
                    {
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                        public class NRIDTAADtlsJson
                        {

                            /// <summary>
                            /// DTAAamt is a whole-number long, whereas the rate fields below are
                            /// doubles and can carry fractions.
                            /// </summary>
                            public long DTAAamt { get; set; }
                            /// <summary>
                            /// The string fields in this row have no attribute, so under default
                            /// settings a null in any of them is written as JSON null rather than
                            /// left out.
                            /// </summary>
                            public string ItemNoincl { get; set; }
                            public string CountryName { get; set; }
                            public string CountryCodeExcludingIndia { get; set; }
                            public string DTAAarticle { get; set; }
                            /// <summary>
                            /// Rates are doubles, so a value such as 12.5 is written with its
                            /// fraction, and an unset rate is written as zero because a double
                            /// cannot be null.
                            /// </summary>
                            public double RateAsPerTreaty { get; set; }
                            /// <summary>
                            /// TaxRescertifiedFlag is a free string, and this class enforces no set
                            /// of allowed values.
                            /// </summary>
                            public string TaxRescertifiedFlag { get; set; }
                            public string SecITAct { get; set; }
                            public double RateAsPerITAct { get; set; }
                            /// <summary>
                            /// ApplicableRate is stored, not derived from RateAsPerTreaty and
                            /// RateAsPerITAct, so whoever fills the row sets it directly.
                            /// </summary>
                            public double ApplicableRate { get; set; }
                        }
                    }

                    /// <summary>
                    /// Pairs an exemption list with ExemptionGrandTotal. The total is a separate
                    /// long that is not recomputed from the list, so the two can disagree unless
                    /// the caller keeps them in step.
                    /// </summary>
                    public class ExemptionOrDednUs54SaleLandTypeJson
                    {
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                        /// <summary>
                        /// ExemptionGrandTotal is always written, so a claim with no rows and a
                        /// null list still sends a total of 0.
                        /// </summary>
                        public long ExemptionGrandTotal { get; set; }

                        public class ExemptionOrDednUs54DtlsJson
                        {
                            /// <summary>
                            /// Each row is a section code string plus an amount, and duplicate
                            /// codes are not prevented.
                            /// </summary>
                            public string ExemptionSecCode { get; set; }
                            public long ExemptionAmount { get; set; }
                        }

                    }
                }
                /// <summary>
                /// Groups deduction-claim lists by section, and each list is omitted when null.
                /// DeducClaimDtlsUs54 and DeducClaimDtlsUs54F share the row type
                /// DeducClaimDtls54n54FJson. DeducClaimDtlsUs54EC and DeducClaimDtlsUs115F use two
                /// distinct types with the same field names.
                /// </summary>
                public class DeducClaimInfoJson
                {
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54 { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54BJson> DeducClaimDtlsUs54B { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54F { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54GBJson> DeducClaimDtlsUs54GB { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtls115FJson> DeducClaimDtlsUs115F { get; set; }
                    /// <summary>
                    /// TotDeductClaim is a plain long that is always written and is not computed
                    /// from the lists above.
                    /// </summary>
                    public long TotDeductClaim { get; set; }
                    /// <summary>
                    /// This row type is shared by two lists, so changing a field or its
                    /// ShouldSerialize rule changes the JSON of both.
                    /// </summary>
                    public class DeducClaimDtls54n54FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        /// <summary>
                        /// Drops CostofNewResHouse from the output when it is 0, so a row that
                        /// records only a deposit writes no cost key.
                        /// </summary>
                        public bool ShouldSerializeCostofNewResHouse()
                        {
                            if (CostofNewResHouse != 0)
                            {
                                return true;
                            }
                            else
                            {
                                return false;
                            }
                        }

                        public string DateofPurchase { get; set; }

                        /// <summary>
                        /// Leaves DateofPurchase out when it is null or empty. DateofTransfer has
                        /// no such method, so a null transfer date is still written, as null.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase))
                            {
                                return true;
                            }
                            else
                            {
                                return false;
                            }
                        }

                        public long AmtDeposited { get; set; }

                        /// <summary>
                        /// Applies the same zero rule as the cost field: an AmtDeposited of 0 is
                        /// omitted and 15000 is written. AmtDeducted below has no rule and is
                        /// always present.
                        /// </summary>
                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                            {
                                return true;
                            }
                            else
                            {
                                return false;
                            }
                        }

                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Has the same shape as DeducClaimDtls54n54FJson, with CostofNewAgriLand in
                    /// place of the house cost, and its three suppression rules match field for
                    /// field.
                    /// </summary>
                    public class DeducClaimDtls54BJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAgriLand { get; set; }
                        public bool ShouldSerializeCostofNewAgriLand()
                        {
                            if (CostofNewAgriLand != 0)
                            {
                                return true;
                            }
                            else
                            {
                                return false;
                            }
                        }

                        public string DateofPurchase { get; set; }

                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase))
                            {
                                return true;
                            }
                            else
                            {
                                return false;
                            }
                        }

                        public long AmtDeposited { get; set; }

                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                            {
                                return true;
                            }
                            else
                            {
                                return false;
                            }
                        }

                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Used by DeducClaimDtlsUs54EC. DeducClaimDtls115FJson has the same four
                    /// fields, but this type omits AmtInvested at 0 and DateofInvestment when null
                    /// or empty, so the two lists serialize identical data differently.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public bool ShouldSerializeAmtInvested()
                        {
                            if (AmtInvested != 0)
                            {
                                return true;
                            }
                            else
                            {
                                return false;
                            }
                        }

                        public string DateofInvestment { get; set; }

                        /// <summary>
                        /// For example, a row with DateofInvestment null and AmtInvested 0 writes
                        /// only DateofTransfer and AmtDeducted.
                        /// </summary>
                        public bool ShouldSerializeDateofInvestment()
                        {
                            if (!string.IsNullOrEmpty(DateofInvestment))
                            {
                                return true;
                            }
                            else
                            {
                                return false;
                            }
                        }

                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Adds company and share-subscription fields to the purchase and deposit
                    /// fields. EligibleCompPAN, AmtUtlzdEqShares and DateofSubscription have no
                    /// ShouldSerialize method, so they are written even when null or 0, unlike
                    /// CostofNewPlantMach, DateofPurchase and AmtDeposited.
                    /// </summary>
                    public class DeducClaimDtls54GBJson
                    {
                        public string DateofTransfer { get; set; }
                        public string EligibleCompPAN { get; set; }
                        public long AmtUtlzdEqShares { get; set; }
                        public string DateofSubscription { get; set; }
                        /// <summary>
                        /// With CostofNewPlantMach 0 and AmtUtlzdEqShares 0, the output keeps
                        /// AmtUtlzdEqShares as 0 but has no CostofNewPlantMach key.
                        /// </summary>
                        public long CostofNewPlantMach { get; set; }
                        public bool ShouldSerializeCostofNewPlantMach()
                        {
                            if (CostofNewPlantMach != 0)
                            {
                                return true;
                            }
                            else
                            {
                                return false;
                            }
                        }

                        public string DateofPurchase { get; set; }

                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (!string.IsNullOrEmpty(DateofPurchase))
                            {
                                return true;
                            }
                            else
                            {
                                return false;
                            }
                        }

                        public long AmtDeposited { get; set; }

                        public bool ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                            {
                                return true;
                            }
                            else
                            {
                                return false;
                            }
                        }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Has no ShouldSerialize methods, so all four fields are written every time: 0
                    /// for unset amounts and, under default settings, null for unset strings.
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
                /// Models a loss set-off grid: one row object per income category, plus opening,
                /// total and remaining rows, each omitted when null. Every row is independent, and
                /// nothing here checks that the totals equal the sum of the rows.
                /// </summary>
                public class CurrYrLossesJson
                {
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public InLossSetOffJson InLossSetOff { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public InStcg15PerJson InStcg15Per { get; set; }

                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public InStcg30PerJson InStcg30Per { get; set; }

                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public InStcgAppRateJson InStcgAppRate { get; set; }

                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public InStcgDTAARateJson InStcgDTAARate { get; set; }

                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public InLtcg10PerJson InLtcg10Per { get; set; }

                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public InLtcg20PerJson InLtcg20Per { get; set; }

                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }

                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public TotLossSetOffJson TotLossSetOff { get; set; }

                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }

                    /// <summary>
                    /// InLossSetOff, TotLossSetOff and LossRemainSetOff each list the same seven
                    /// columns but are separate classes, so values move between them only by
                    /// copying field by field.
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
                    /// Each In...Json row holds CurrYearIncome, the set-off columns for the other
                    /// categories, and CurrYrCapGain. A row has no column for its own category:
                    /// InStcg15PerJson has no StclSetoff15Per.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        /// <summary>
                        /// CurrYrCapGain is stored, not computed from CurrYearIncome minus the
                        /// set-offs.
                        /// </summary>
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Has the same layout as the 15-percent row, with StclSetoff15Per present and
                    /// StclSetoff30Per absent.
                    /// </summary>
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
                    /// The long-term rows carry all four short-term columns plus the long-term
                    /// columns other than their own, so InLtcg10PerJson lacks LtclSetOff10Per.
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
                    /// Mirrors InLtcg10PerJson, with LtclSetOff10Per in place of LtclSetOff20Per.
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
                    /// Carries both LtclSetOff10Per and LtclSetOff20Per and has no DTAA-rate
                    /// long-term column.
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
                    /// The totals row, with the full seven-column layout.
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
                    /// The balance row after set-off, with the same seven columns. Its values are
                    /// supplied directly, not derived from InLossSetOff and TotLossSetOff.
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
                /// Seven rate categories, each a DateRangeTypeJson that is left out of the JSON
                /// when null, so a caller reports only the categories that apply by leaving the
                /// rest unset.
                /// </summary>
                public class AccruOrRecOfCGJson
                {

                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnder15Per { get; set; }

                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnder30Per { get; set; }

                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnderAppRate { get; set; }

                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson ShortTermUnderDTAARate { get; set; }

                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnder10Per { get; set; }

                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnder20Per { get; set; }

                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DateRangeTypeJson LongTermUnderDTAARate { get; set; }
                }
            }

            /// <summary>
            /// Schedule112AJson and Schedule115ADJson share the row type Schedule112A115ADTypeJson
            /// and have parallel totals whose names differ only by suffix. The totals are plain
            /// longs, always written, and not summed from the rows.
            /// </summary>
            public class Schedule112AJson
            {
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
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
            /// The row list is dropped when null, but an empty list is written as an empty array,
            /// and every total below is written even when 0.
            /// </summary>
            public class Schedule115ADJson
            {
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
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

            public partial class ScheduleOSJson
            {
                /// <summary>
                /// The two horse-income objects and most of the date-range members below are
                /// omitted when null.
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                public long TotOthSrcNoRaceHorse { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public long IncChargeable { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DateRangeTypeJson IncFrmLottery { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115BBDA { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115A1ai { get; set; }

                /// <summary>
                /// DividendIncUs115AC has no attribute, unlike its neighbours, so when it is null
                /// it follows the serializer's own setting, which by default writes an explicit
                /// null.
                /// </summary>
                public DateRangeTypeJson DividendIncUs115AC { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115ACA { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115AD1i { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendDTAA { get; set; }
                /// <summary>
                /// NOT89A also lacks the attribute, so under default settings a null value is
                /// written as null.
                /// </summary>
                public DateRangeTypeJson NOT89A { get; set; }

                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// Every amount here is a long that is written even when 0. The set/get
                    /// accessor order makes no difference to serialization.
                    /// </summary>
                    public long GrossIncChrgblTaxAtAppRate { set; get; }
                    public long DividendGross { set; get; }
                    public long DividendOthThan22e { set; get; }
                    public long Dividend22e { set; get; }
                    public long InterestGross { set; get; }
                    public long IntrstFrmSavingBank { set; get; }
                    public long IntrstFrmTermDeposit { set; get; }
                    public long IntrstFrmIncmTaxRefund { set; get; }


                    public long NatofPassThrghIncome { get; set; }
                    public long IntrstSec10XIFirstProviso { set; get; }
                    public long IntrstSec10XISecondProviso { set; get; }
                    public long IntrstSec10XIIFirstProviso { set; get; }
                    public long IntrstSec10XIISecondProviso { set; get; }
                    public long IntrstFrmOthers { set; get; }

                    public long RentFromMachPlantBldgs { set; get; }

                    /// <summary>
                    /// Tot562x and the five fields after it are independent longs, and none is
                    /// computed from the others here.
                    /// </summary>
                    public long Tot562x { set; get; }

                    public long Aggrtvaluewithoutcons562x { set; get; }
                    public long Immovpropwithoutcons562x { get; set; }
                    public long Immovpropinadeqcons562x { set; get; }
                    public long Anyotherpropwithoutcons562x { set; get; }
                    public long Anyotherpropinadeqcons562x { set; get; }

                    public long FamilyPension { set; get; }

                    /// <summary>
                    /// IncomeNotified89AOS is a single amount kept apart from the
                    /// IncomeNotified89ATypeOS list below, which is dropped when null. Neither is
                    /// derived from the other.
                    /// </summary>
                    public long IncomeNotified89AOS { get; set; }
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { get; set; }
                    public long IncomeNotifiedOther89AOS { set; get; }

                    public long AnyOtherIncome { set; get; }

                    /// <summary>
                    /// OthersInc is an object that is omitted when null, while the long fields
                    /// around it are always written.
                    /// </summary>
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    /// <summary>
                    /// These special-rate and unexplained-income amounts are plain longs, so each
                    /// appears in the output with 0 when the caller leaves it unset.
                    /// </summary>
                    public long IncChargeableSpecialRates { get; set; }
                    public long LtryPzzlChrgblUs115BB { get; set; }
                    public long IncChrgblUs115BBE { get; set; }
                    public long CashCreditsUs68 { get; set; }
                    public long UnExplndInvstmntsUs69 { set; get; }
                    public long UnExplndMoneyUs69A { set; get; }
                    public long UnDsclsdInvstmntsUs69B { set; get; }
                    public long UnExplndExpndtrUs69C { set; get; }
                    public long AmtBrwdRepaidOnHundiUs69D { set; get; }

                    /// <summary>
                    /// TaxAccumulatedBalRecPF is dropped when null. OthersGross after it is a plain
                    /// long and, like GrossIncChrgblTaxAtAppRate, is not derived from the other
                    /// amounts in this class.
                    /// </summary>
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                    public long OthersGross { set; get; }
                }
            }
        }
    }
}

/*
 * Declares plain data classes that Json.NET reads from and writes to JSON. Each public property is
 * written under its own name as the key, since no property here sets a different name. The class
 * nesting only scopes type names: the JSON shape follows the properties, so a nested class appears
 * in output only where some property holds an instance of it. Amounts are long, several per-unit
 * figures in the share rows are double, and dates are strings, so nothing here parses, checks or
 * computes values. Output is trimmed in two ways: NullValueHandling.Ignore drops a null property,
 * and a ShouldSerialize method drops an empty string or a zero share count.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5U_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleCGJson
                {
                    public partial class LongTermCapGainJson
                    {
                        public partial class Proviso112ApplicableJson
                        {
                            /// <summary>
                            /// Holds a single object, not a list. It has no NullValueHandling
                            /// attribute, so under the library's default settings an unset value is
                            /// written as a JSON null rather than left out.
                            /// </summary>
                            public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                            /// <summary>
                            /// Stores three amounts side by side. Nothing here derives BalanceCG
                            /// from FullConsideration and DeductSec48; each value is written
                            /// exactly as it was set.
                            /// </summary>
                            public class Proviso112ApplicabledtlsJson
                            {
                                public long FullConsideration { get; set; }
                                /// <summary>
                                /// The type is reached through ITRJson.ITR5Json, so this property
                                /// shares one class with the DeductSec48 properties of
                                /// NRIOnSec112and115DtlsJson and SaleofAssetNAJson below. A change
                                /// to that class changes all three JSON objects.
                                /// </summary>
                                public ITRJson.ITR5Json.DeductSec48Json DeductSec48 { get; set; }
                                /// <summary>
                                /// A long, so it is always written, 0 included, under default
                                /// settings.
                                /// </summary>
                                public long BalanceCG { get; set; }
                            }
                        }
                        /// <summary>
                        /// Carries one amount. NRISaleOfEquityShareUs112AJson below has the same
                        /// single field but is a separate type, so changing one leaves the other's
                        /// JSON as it was.
                        /// </summary>
                        public class SaleOfEquityShareUs112AJson
                        {
                            public long CapgainonAssets { get; set; }
                        }
                        /// <summary>
                        /// A one-field wrapper. Its BalanceCG is unrelated to the BalanceCG in the
                        /// classes around it.
                        /// </summary>
                        public class NRIProvisoSec48Json
                        {
                            public long BalanceCG { get; set; }
                        }
                        public class NRIOnSec112and115Json
                        {
                            /// <summary>
                            /// A list of rows, each tagged by its SectionCode. With no attribute, a
                            /// null list is written as null and an empty list as [].
                            /// </summary>
                            public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                            /// <summary>
                            /// Has the same amount fields as SaleofAssetNAJson up to BalanceCG,
                            /// plus SectionCode, but no exemption or CapgainonAssets field.
                            /// </summary>
                            public class NRIOnSec112and115DtlsJson
                            {
                                /// <summary>
                                /// A free string with no ShouldSerialize method, so null is written
                                /// as null and an empty value as an empty string.
                                /// </summary>
                                public string SectionCode { get; set; }
                                public long FullValueConsdRecvUnqshr { get; set; }
                                public long FairMrktValueUnqshr { get; set; }
                                public long FullValueConsdSec50CA { get; set; }
                                public long FullValueConsdOthUnqshr { get; set; }
                                /// <summary>
                                /// Stored as set. It is not computed from the four consideration
                                /// figures above it.
                                /// </summary>
                                public long FullConsideration { get; set; }
                                public ITRJson.ITR5Json.DeductSec48Json DeductSec48 { get; set; }
                                public long BalanceCG { get; set; }
                            }
                        }
                        /// <summary>
                        /// A separate type from SaleOfEquityShareUs112AJson even though both have
                        /// the same shape.
                        /// </summary>
                        public class NRISaleOfEquityShareUs112AJson
                        {
                            public long CapgainonAssets { get; set; }
                        }
                        /// <summary>
                        /// Unlike SaleofLandBuildDtlsJson, ExemptionOrDednUs54 here has no
                        /// NullValueHandling attribute. When unset, it is written as null here but
                        /// left out there.
                        /// </summary>
                        public class SaleofAssetNAJson
                        {
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public ITRJson.ITR5Json.DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public ITRJson.ITR5Json.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                            /// <summary>
                            /// Stored as given; it is not derived from BalanceCG or from the
                            /// exemption total.
                            /// </summary>
                            public long CapgainonAssets { get; set; }
                        }
                        public class SaleofLandBuildJson
                        {
                            /// <summary>
                            /// The land and building rows. A null list is written as null, because
                            /// only the lists and objects marked with the attribute are dropped.
                            /// </summary>
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                            public class SaleofLandBuildDtlsJson
                            {
                                public string DateofPurchase { get; set; }
                                /// <summary>
                                /// Json.NET finds this method by its name, ShouldSerialize plus the
                                /// property name, and calls it before writing DateofPurchase. Null
                                /// or empty returns false and the key is left out; any other
                                /// string, even a single space, returns true and is written
                                /// unchanged. Renaming the property or the method without the other
                                /// breaks the link with no error.
                                /// </summary>
                                public bool ShouldSerializeDateofPurchase()
                                {
                                    if (string.IsNullOrEmpty(DateofPurchase))
                                        return false;
                                    else
                                        return true;
                                }

                                /// <summary>
                                /// Kept as text, so any format passes through unchanged both on
                                /// reading and on writing.
                                /// </summary>
                                public string DateofSale { get; set; }
                                /// <summary>
                                /// Follows the same rule as for DateofPurchase. The two dates are
                                /// tested separately, so a row can carry one date key without the
                                /// other.
                                /// </summary>
                                public bool ShouldSerializeDateofSale()
                                {
                                    if (string.IsNullOrEmpty(DateofSale))
                                        return false;
                                    else
                                        return true;
                                }
                                public long FullConsideration { get; set; }
                                public long PropertyValuation { get; set; }
                                /// <summary>
                                /// Stored beside FullConsideration and PropertyValuation. Neither
                                /// value is chosen or compared here.
                                /// </summary>
                                public long FullConsideration50C { get; set; }
                                public long Reduction48iii { get; set; }
                                public long AquisitCost { get; set; }
                                /// <summary>
                                /// Not derived from AquisitCost here; both are written as set.
                                /// </summary>
                                public long AquisitCostIndex { get; set; }
                                /// <summary>
                                /// Sits beside the per-row ImproveCost values in
                                /// CostOfImprovements. Nothing here keeps it equal to their sum.
                                /// </summary>
                                public long ImproveCost { get; set; }
                                /// <summary>
                                /// With no attribute, an unset CostOfImprovements is written as
                                /// null instead of being dropped.
                                /// </summary>
                                public CostOfImprovementsJson CostOfImprovements { get; set; }
                                public class CostOfImprovementsJson
                                {
                                    /// <summary>
                                    /// Dropped from output when null, so a CostOfImprovements
                                    /// object with no list serializes as {}.
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                    public class CostOfImprovementsDtlsJson
                                    {
                                        /// <summary>
                                        /// An int, unlike the long amounts. It is written as given,
                                        /// with no check that numbers are unique or in order.
                                        /// </summary>
                                        public int slno { get; set; }
                                        public long ImproveCost { get; set; }
                                        /// <summary>
                                        /// Has no ShouldSerialize method, unlike the two row dates
                                        /// above, so an empty date is written as "" and a null one
                                        /// as null.
                                        /// </summary>
                                        public string ImproveDate { get; set; }
                                        public long CostOfImpIndex { get; set; }
                                    }
                                }
                                public long ExpOnTrans { get; set; }
                                /// <summary>
                                /// TotalDedn and Balance are stored values; nothing here sums or
                                /// subtracts to produce them.
                                /// </summary>
                                public long TotalDedn { get; set; }
                                public long Balance { get; set; }
                                /// <summary>
                                /// Left out when null. On reading, a JSON null for this key leaves
                                /// the property null.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public ITRJson.ITR5Json.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                public long CapgainonAssets { get; set; }
                                /// <summary>
                                /// No attribute is applied, so an unset transfer object is written
                                /// as null.
                                /// </summary>
                                public ITRJson.ITR5Json.TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                            }
                        }
                    }
                    /// <summary>
                    /// Holds eight lists of per-claim rows, each dropped when null, followed by a
                    /// total and a PAN string. With all lists null, TotDeductClaim 0 and DeductPAN
                    /// empty, default settings give {"TotDeductClaim":0}.
                    /// </summary>
                    public class DeducClaimInfoJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54Json> DeducClaimDtlsUs54 { get; set; }
                        /// <summary>
                        /// The rows for 54, 54B, 54D, 54F, 54G and 54GA share a five-field shape:
                        /// two dates, one cost, AmtDeposited and AmtDeducted. They differ in the
                        /// name of the cost field and, for 54D, the name of the first date, so each
                        /// is its own type.
                        /// </summary>
                        public class DeducClaimDtlsUs54Json
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewResHouse { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54BJson> DeducClaimDtlsUs54B { get; set; }
                        public class DeducClaimDtlsUs54BJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewAgriLand { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }
                        /// <summary>
                        /// The first field is DateofAcquisition rather than DateofTransfer as in
                        /// the sibling rows, so its JSON key differs too.
                        /// </summary>
                        public class DeducClaimDtlsUs54DJson
                        {
                            public string DateofAcquisition { get; set; }
                            public long CostofNewLandBuilding { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }
                        /// <summary>
                        /// Has four fields, an invested amount and an investment date, instead of a
                        /// cost and a deposit. DeducClaimDtlsUs115FJson has the same shape.
                        /// </summary>
                        public class DeducClaimDtlsUs54ECJson
                        {
                            public string DateofTransfer { get; set; }
                            public long AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54FJson> DeducClaimDtlsUs54F { get; set; }
                        public class DeducClaimDtlsUs54FJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewResHouse { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }
                        public class DeducClaimDtlsUs54GJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewAsset { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }
                        /// <summary>
                        /// Has the same fields as DeducClaimDtlsUs54GJson but is declared
                        /// separately, so an instance of one cannot be assigned to a list of the
                        /// other.
                        /// </summary>
                        public class DeducClaimDtlsUs54GAJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewAsset { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs115FJson> DeducClaimDtlsUs115F { get; set; }
                        public class DeducClaimDtlsUs115FJson
                        {
                            public string DateofTransfer { get; set; }
                            public long AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Not computed from the AmtDeducted values in the lists. It is written as
                        /// set, 0 included.
                        /// </summary>
                        public long TotDeductClaim { get; set; }
                        public string DeductPAN { get; set; }
                        /// <summary>
                        /// Keeps the key out when DeductPAN is null or empty, so a claim with no
                        /// PAN gives no DeductPAN key rather than an empty string. A value of only
                        /// spaces is still written.
                        /// </summary>
                        public bool ShouldSerializeDeductPAN()
                        {
                            if (string.IsNullOrEmpty(DeductPAN))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// A grid of Setoff amounts. Each In row holds that row's CurrYearIncome, the
                    /// amounts set against it from other columns, and CurrYrCapGain. No row has a
                    /// field named for its own column; for example, InStcg15PerJson has no
                    /// StclSetoff15Per.
                    /// </summary>
                    public class CurrYrLossesJson
                    {
                        /// <summary>
                        /// Carries all seven Setoff columns and no income or CurrYrCapGain field.
                        /// </summary>
                        public InLossSetOffJson InLossSetOff { get; set; }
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
                        /// Has no Ltcl fields. The four Stcg rows carry only Stcl columns, while
                        /// the three Ltcg rows below carry both kinds.
                        /// </summary>
                        public InStcg15PerJson InStcg15Per { get; set; }
                        public class InStcg15PerJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            /// <summary>
                            /// Stored as given; nothing here subtracts the Setoff fields from
                            /// CurrYearIncome. A row with CurrYearIncome 1000 and 300 in Setoff
                            /// fields does not become 700 on its own.
                            /// </summary>
                            public long CurrYrCapGain { get; set; }
                        }
                        public InStcg30PerJson InStcg30Per { get; set; }
                        public class InStcg30PerJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }
                        public InStcgAppRateJson InStcgAppRate { get; set; }
                        public class InStcgAppRateJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }
                        public InStcgDTAARateJson InStcgDTAARate { get; set; }
                        public class InStcgDTAARateJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }
                        /// <summary>
                        /// Holds the four Stcl columns and the two other Ltcl columns, eight fields
                        /// in all with the income and CurrYrCapGain.
                        /// </summary>
                        public InLtcg10PerJson InLtcg10Per { get; set; }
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
                        public InLtcg20PerJson InLtcg20Per { get; set; }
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
                        public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                        /// <summary>
                        /// Lacks only LtclSetOffDTAARate among the seven columns, matching the rule
                        /// that a row has no field for itself.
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
                        /// Has the same seven columns as InLossSetOffJson but is declared as its
                        /// own class. The JSON keys match, but an instance of one cannot be
                        /// assigned to the other's property.
                        /// </summary>
                        public TotLossSetOffJson TotLossSetOff { get; set; }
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
                        /// Repeats the seven-column shape as a third separate type. Nothing here
                        /// derives these amounts from the totals above.
                        /// </summary>
                        public LossRemainSetOffJson LossRemainSetOff { get; set; }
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
                    /// Seven wrappers whose name suffixes match the seven Setoff columns above,
                    /// each holding only a DateRange. With no attribute, a null wrapper or a null
                    /// DateRange is written as JSON null.
                    /// </summary>
                    public class AccruOrRecOfCGJson
                    {
                        public ShortTermUnder15PerJson ShortTermUnder15Per { get; set; }
                        public class ShortTermUnder15PerJson
                        {
                            /// <summary>
                            /// DateRangeJson is the one type all seven wrappers share, so changing
                            /// it changes the JSON of every wrapper.
                            /// </summary>
                            public DateRangeJson DateRange { get; set; }
                        }
                        public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }
                        public class ShortTermUnder30PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }
                        public class ShortTermUnderAppRateJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }
                        public class ShortTermUnderDTAARateJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public LongTermUnder10PerJson LongTermUnder10Per { get; set; }
                        public class LongTermUnder10PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public LongTermUnder20PerJson LongTermUnder20Per { get; set; }
                        public class LongTermUnder20PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }
                        public class LongTermUnderDTAARateJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Reached through ITRJson.ITR5Json by both SaleofAssetNAJson and
                /// SaleofLandBuildDtlsJson, so both write the same exemption shape.
                /// </summary>
                public class ExemptionOrDednUs54JSon
                {
                    /// <summary>
                    /// Dropped when null, but the object still writes its total, for example
                    /// {"ExemptionGrandTotal":0}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                    /// <summary>
                    /// Not summed from the ExemptionAmount values here; it is written as set.
                    /// </summary>
                    public long ExemptionGrandTotal { get; set; }
                    public class ExemptionOrDednUs54DtlsJson
                    {
                        /// <summary>
                        /// A free string; null is written as null, since it has no ShouldSerialize
                        /// method.
                        /// </summary>
                        public string ExemptionSecCode { get; set; }
                        public long ExemptionAmount { get; set; }
                    }
                }
                /// <summary>
                /// Holds detail rows plus eight total fields. The totals are long, while
                /// AcquisitionCost, FairMktValuePerShareunit, ExpExclCnctTransfer and the count and
                /// price in each row are double. Nothing here rounds or sums row values into the
                /// totals.
                /// </summary>
                public class Schedule112AJson
                {
                    /// <summary>
                    /// Left out when null, so a schedule with no rows writes only its eight totals.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                    public long SaleValue112A { get; set; }
                    public long CostAcqWithoutIndx112A { get; set; }
                    public long AcquisitionCost112A { get; set; }
                    /// <summary>
                    /// The total's key ends in B1B2112A while the row field uses 6and11, so the two
                    /// JSON keys do not share a stem.
                    /// </summary>
                    public long LTCGBeforelowerB1B2112A { get; set; }
                    public long FairMktValueCapAst112A { get; set; }
                    public long ExpExclCnctTransfer112A { get; set; }
                    public long Deductions112A { get; set; }
                    public long Balance112A { get; set; }
                    public class Schedule112ADtlsJson
                    {
                        public string ShareOnOrBefore { get; set; }
                        public string ISINCode { get; set; }
                        public string ShareUnitName { get; set; }
                        /// <summary>
                        /// Has no ShouldSerialize method, unlike Schedule115ADDtlsJson, so a zero
                        /// count is written here, as 0.0, since Json.NET writes doubles with a
                        /// decimal part.
                        /// </summary>
                        public double NumSharesUnits { get; set; }
                        public double SalePricePerShareUnit { get; set; }
                        public long TotSaleValue { get; set; }
                        public long CostAcqWithoutIndx { get; set; }
                        /// <summary>
                        /// Json.NET writes a whole double with a decimal part, so 100 appears as
                        /// 100.0, while the long CostAcqWithoutIndx beside it appears as 100.
                        /// </summary>
                        public double AcquisitionCost { get; set; }
                        public long LTCGBeforelower6and11 { get; set; }
                        public double FairMktValuePerShareunit { get; set; }
                        public long TotFairMktValueCapAst { get; set; }
                        public double ExpExclCnctTransfer { get; set; }
                        public long TotalDeductions { get; set; }
                        public long Balance { get; set; }
                    }
                }
                /// <summary>
                /// Has the same fields as Schedule112AJson, with the 115AD suffix on the totals.
                /// The only difference in the rows is that a zero NumSharesUnits is left out.
                /// </summary>
                public class Schedule115ADJson
                {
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
                    public class Schedule115ADDtlsJson
                    {
                        public string ShareOnOrBefore { get; set; }
                        public string ISINCode { get; set; }
                        public string ShareUnitName { get; set; }
                        public double NumSharesUnits { get; set; }
                        /// <summary>
                        /// Called by Json.NET before NumSharesUnits is written. 0 and -0.0 both
                        /// compare equal to 0 and drop the key, while 0.5 or NaN are written. The
                        /// comparison is exact, so a leftover 1e-9 from arithmetic is still
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeNumSharesUnits()
                        {
                            if (NumSharesUnits == 0)
                                return false;
                            else
                                return true;
                        }
                        public double SalePricePerShareUnit { get; set; }
                        public long TotSaleValue { get; set; }
                        public long CostAcqWithoutIndx { get; set; }
                        public double AcquisitionCost { get; set; }
                        public long LTCGBeforelower6and11 { get; set; }
                        public double FairMktValuePerShareunit { get; set; }
                        public long TotFairMktValueCapAst { get; set; }
                        /// <summary>
                        /// A double, while the schedule's ExpExclCnctTransfer115AD total is long.
                        /// </summary>
                        public double ExpExclCnctTransfer { get; set; }
                        public long TotalDeductions { get; set; }
                        public long Balance { get; set; }
                    }
                }
                public partial class ScheduleOSJson
                {
                    /// <summary>
                    /// Left out when null, like IncFromOwnHorse and IncFrmLottery below.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                    /// <summary>
                    /// TotOthSrcNoRaceHorse and IncChargeableFrmOthSrc are longs, written even when
                    /// 0 and not derived from the objects around them.
                    /// </summary>
                    public long TotOthSrcNoRaceHorse { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                    public long IncChargeableFrmOthSrc { get; set; }
                    /// <summary>
                    /// Has no attribute, so unlike the three marked objects in this class it is
                    /// written as null when unset.
                    /// </summary>
                    public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                    /// <summary>
                    /// Dropped when null; on reading, a JSON null for it leaves the property null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFrmLotteryJson IncFrmLottery { get; set; }
                }
            }
        }
    }
}

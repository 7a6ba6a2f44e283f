/*
 * Defines data classes that Newtonsoft.Json maps to and from nested JSON objects. Most classes are
 * nested inside the class whose property holds them, so the C# nesting mostly mirrors the JSON
 * nesting. The only logic is two ShouldSerialize methods and several JsonProperty attributes, and
 * both only decide whether a key is written. Amounts are mostly long, so an amount missing from
 * the input stays 0 and is still written as 0 on output. Under default settings the JSON key is
 * the property name, so renaming a property changes the JSON contract for both reading and
 * writing.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3U_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleCGFor23JSon
            {
                public partial class LongTermCapGain23Json
                {
                    public partial class Proviso112ApplicableJson
                    {
                        /// <summary>
                        /// Detail row for Proviso112ApplicableJson. It carries a consideration
                        /// amount, a DeductSec48 block, a balance, a DeductionUs54F amount and a
                        /// final CapgainonAssets figure. None of these values are computed here;
                        /// callers must fill each one.
                        /// </summary>
                        public class Proviso112ApplicabledtlsJson
                        {
                            public long FullConsideration { get; set; }
                            /// <summary>
                            /// This property has no NullValueHandling attribute, so an unset
                            /// DeductSec48 is written as "DeductSec48": null under default
                            /// serializer settings rather than being left out.
                            /// </summary>
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public long DeductionUs54F { get; set; }
                            public long CapgainonAssets { get; set; }
                        }
                    }
                    /// <summary>
                    /// Holds only the three closing figures, BalanceCG, DeductionUs54F and
                    /// CapgainonAssets. Its field set is identical to
                    /// NRISaleOfEquityShareUs112AJson, but the two are separate types, so a change
                    /// to one does not carry over to the other.
                    /// </summary>
                    public class SaleOfEquityShareUs112AJson
                    {
 
                        public long BalanceCG { get; set; }     
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Three long amounts. Each one defaults to 0 and is written even when it was
                    /// never set.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        public long LTCGWithoutBenefit { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long BalanceCG { get; set; }
                    }
                    /// <summary>
                    /// Wrapper whose only content is a list of detail rows. Each row is keyed by
                    /// SectionCode and carries its own consideration breakdown and DeductSec48
                    /// block.
                    /// </summary>
                    public class NRIOnSec112and115Json
                    {
                        /// <summary>
                        /// Without a null-ignore attribute, a wrapper whose list was never assigned
                        /// is written as "NRIOnSec112and115Dtls": null, not omitted and not written
                        /// as an empty array.
                        /// </summary>
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                        public class NRIOnSec112and115DtlsJson
                        {
                            /// <summary>
                            /// A free-form string. Nothing in this class checks its value or
                            /// requires it to be unique among the rows in the list.
                            /// </summary>
                            public string SectionCode { get; set; }
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public long DeductionUs54F { get; set; }
                            public long CapgainonAssets { get; set; }
                        }
                    }              
                    /// <summary>
                    /// Same three figures as SaleOfEquityShareUs112AJson, kept as a distinct type
                    /// under its own property name.
                    /// </summary>
                    public class NRISaleOfEquityShareUs112AJson
                    {

                        public long BalanceCG { get; set; }     
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Holds two parallel triples: SaleonSpecAsset, DednSpecAssetus115 and
                    /// BalonSpeciAsset, then SaleOtherSpecAsset, DednOtherSpecAssetus115 and
                    /// BalOtherthanSpecAsset. The balance fields are stored as given; no
                    /// subtraction happens here.
                    /// </summary>
                    public class NRISaleofForeignAssetJson
                    {
                        public long SaleonSpecAsset { get; set; }
                        public long DednSpecAssetus115 { get; set; }
                        public long BalonSpeciAsset { get; set; }
                        public long SaleOtherSpecAsset { get; set; }
                        public long DednOtherSpecAssetus115 { get; set; }
                        public long BalOtherthanSpecAsset { get; set; }
                    }
                    /// <summary>
                    /// Carries the same consideration fields as a NRIOnSec112and115 detail row. In
                    /// place of a DeductionUs54F amount, it holds a full ExemptionOrDednUs54 block.
                    /// </summary>
                    public class SaleofAssetNAJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }

                        /// <summary>
                        /// Unlike the same property on SaleofLandBuildDtlsJson, this one has no
                        /// null-ignore attribute. A missing block is therefore written as null
                        /// here, while the land-and-building row omits it.
                        /// </summary>
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// List wrapper for land-and-building rows. The list itself has no null-ignore
                    /// attribute, so a null list is written as null.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        /// <summary>
                        /// One sale row. Dates are plain strings, amounts are long, and the
                        /// improvement history sits in the nested CostOfImprovementsJson, reached
                        /// through the CostOfImprovements property.
                        /// </summary>
                        public class SaleofLandBuildDtlsJson
                        {
                            /// <summary>
                            /// Both dates are stored as plain strings, so no date format is parsed
                            /// or checked by this class; whatever text the caller supplies is
                            /// written back unchanged.
                            /// </summary>
                            public string DateofPurchase { get; set; }
                            public string DateofSale { get; set; }
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            
                            public long AquisitCost { get; set; }
                            /// <summary>
                            /// This single ImproveCost is separate from the per-entry ImproveCost
                            /// values in CostOfImprovements. This class keeps no link or sum
                            /// between them.
                            /// </summary>
                            public long ImproveCost { get; set; }
                            
                            public long AquisitCostIndex { get; set; }

                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            /// <summary>
                            /// A nested type only. Declaring it here adds no key to the row's JSON;
                            /// the key comes from the CostOfImprovements property.
                            /// </summary>
                            public class CostOfImprovementsJson
                            {
                                /// <summary>
                                /// When the list is null the CostOfImprovementsDtls key is left
                                /// out. The CostOfImprovements object itself is still written, as
                                /// {} if it exists or as null if it was never set.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// The JSON key is the lowercase name slno. Nothing here
                                    /// enforces ordering or uniqueness of these numbers across the
                                    /// list.
                                    /// </summary>
                                    public int slno { get; set; }
                                    public long ImproveCost { get; set; }
                                    public string ImproveDate { get; set; }
                                    public long CostOfImpIndex { get; set; }
                                }
                            }

                            /// <summary>
                            /// Accessors are written set-then-get, which has no effect on
                            /// behaviour. This property has no null-ignore attribute, so an unset
                            /// value is written as null.
                            /// </summary>
                            public CostOfImprovementsJson CostOfImprovements { set; get; }
                            public long Balance { get; set; }
                            /// <summary>
                            /// Here a null exemption block drops the ExemptionOrDednUs54 key
                            /// entirely. The attribute applies to this property only, not to
                            /// TrnsfImmblPrprty below.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                            /// <summary>
                            /// Written as null when unset under default settings, since it has no
                            /// null-ignore attribute.
                            /// </summary>
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Groups eight optional lists of claim rows plus a total and a DeductPAN string.
                /// Each list is omitted from output when null, so only the lists a caller fills
                /// appear. TotDeductClaim is always written.
                /// </summary>
                public class DeducClaimInfoJson
                {                    
                    /// <summary>
                    /// The same attribute is repeated on each of the eight lists, so each one is
                    /// independently left out when null. An empty but non-null list is still
                    /// written as [].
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
                    /// A plain long. It is not derived from the lists above, so the caller must
                    /// keep it consistent with them.
                    /// </summary>
                    public long TotDeductClaim { get; set; }

                    public string DeductPAN { get; set; }

                    /// <summary>
                    /// Newtonsoft.Json calls this method by naming convention before writing
                    /// DeductPAN, and this affects output only, not reading. For example, null
                    /// gives false and the key is dropped, "" gives false and the key is dropped,
                    /// and any non-empty value gives true and the key is written.
                    /// </summary>
                    public bool ShouldSerializeDeductPAN()
                    {
                        if (string.IsNullOrEmpty(DeductPAN))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Row shape shared by several claim types: a transfer date, a cost of the new
                    /// asset, a purchase date, an amount deposited and the amount deducted. The
                    /// cost field name differs by type.
                    /// </summary>
                    public class DeducClaimDtlsUs54Json
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    public class DeducClaimDtlsUs54BJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAgriLand { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Differs from the sibling rows by using DateofAcquisition instead of
                    /// DateofTransfer. A caller copying values between row types must map that key
                    /// by hand.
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
                    /// Has no AmtDeposited field. It pairs an invested amount with a
                    /// DateofInvestment instead of a purchase date, matching
                    /// DeducClaimDtlsUs115FJson field for field.
                    /// </summary>
                    public class DeducClaimDtlsUs54ECJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Field for field the same as DeducClaimDtlsUs54Json, but a distinct type, so
                    /// the two cannot be assigned to each other's lists.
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
                    /// Same fields as DeducClaimDtlsUs54GAJson below, apart from its type name.
                    /// </summary>
                    public class DeducClaimDtlsUs54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    public class DeducClaimDtlsUs54GAJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Same field set as DeducClaimDtlsUs54ECJson.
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
                /// Ten child objects, each left null until assigned. With no null-ignore
                /// attributes, any child that was never set is written as null.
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
                    /// Seven amounts, one per bucket: four Stcl buckets (15Per, 30Per, AppRate,
                    /// DTAARate) and three Ltcl buckets (10Per, 20Per, DTAARate). TotLossSetOffJson
                    /// and LossRemainSetOffJson use the same seven names.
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
                    /// Each In* row omits the field for its own bucket. This row has 30Per, AppRate
                    /// and DTAARate but no StclSetoff15Per. The short-term rows carry no Ltcl
                    /// fields at all.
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
                    /// Long-term rows carry all four Stcl fields plus the two Ltcl buckets other
                    /// than their own. This row has LtclSetOff20Per and LtclSetOffDTAARate but no
                    /// LtclSetOff10Per.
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
                    /// Same seven keys as InLossSetOffJson. No totals are computed from the In*
                    /// rows here; a caller must fill every value.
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
                    /// Same seven keys again. Its values are independent of TotLossSetOffJson in
                    /// this class.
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
                /// Eight wrapper objects, each holding only a DateRange. The JSON therefore nests
                /// one extra level, for example {"ShortTermUnder15Per":{"DateRange":{...}}}, and
                /// any unset wrapper is written as null.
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
                    public VDATrnsfGainsUnder30PerJson VDATrnsfGainsUnder30Per { get; set; }

                    /// <summary>
                    /// Each of the eight wrapper classes has this same single-property shape. They
                    /// are kept as separate types only so that each one sits under its own key.
                    /// </summary>
                    public class ShortTermUnder15PerJson
                    {
                        public DaterangeJSon DateRange { get; set; }
                    }
                    public class ShortTermUnder30PerJson
                    {
                        public DaterangeJSon DateRange { get; set; }
                    }
                    public class ShortTermUnderAppRateJson
                    {
                        public DaterangeJSon DateRange { get; set; }
                    }
                    public class ShortTermUnderDTAARateJson
                    {
                        public DaterangeJSon DateRange { get; set; }
                    }
                    public class LongTermUnder10PerJson
                    {
                        public DaterangeJSon DateRange { get; set; }
                    }
                    public class LongTermUnder20PerJson
                    {
                        public DaterangeJSon DateRange { get; set; }
                    }
                    public class LongTermUnderDTAARateJson
                    {
                        public DaterangeJSon DateRange { get; set; }
                    }
                    /// <summary>
                    /// The last wrapper, same shape as the seven above it.
                    /// </summary>
                    public class VDATrnsfGainsUnder30PerJson
                    {
                        public DaterangeJSon DateRange { get; set; }
                    }
                }
            }
            /// <summary>
            /// Declared directly under ITRJSon, not inside ScheduleCGFor23JSon. The deeply nested
            /// classes still reach it by its short name through C# enclosing-scope lookup, so
            /// moving it would break those references.
            /// </summary>
            public class ExemptionOrDednUs54JSon
            {
                /// <summary>
                /// A null list is omitted. ExemptionGrandTotal below is a plain long, so it is
                /// always written, as 0 if unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                /// <summary>
                /// Not summed from the list; the caller sets it.
                /// </summary>
                public long ExemptionGrandTotal { get; set; }
                public class ExemptionOrDednUs54DtlsJson
                {
                    public string ExemptionSecCode { get; set; }

                    public long ExemptionAmount { get; set; }
                }
            }
            /// <summary>
            /// Eight header totals plus a null-ignored detail list. Header values are stored
            /// independently, so nothing here keeps them equal to the sums of the rows.
            /// </summary>
            public class Schedule112AJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                public long SaleValue112A { get; set; }
                public long CostAcqWithoutIndx112A { get; set; }
                public long AcquisitionCost112A { get; set; }
                public long LTCGBeforelowerB1B2112A { get; set; }
                public long FairMktValueCapAst112A { get; set; }
                public long ExpExclCnctTransfer112A { get; set; }
                public long Deductions112A { get; set; }
                public long Balance112A { get; set; }

                /// <summary>
                /// Mixes types within one row. Share counts, per-unit prices, AcquisitionCost and
                /// ExpExclCnctTransfer are double, while totals such as TotSaleValue and Balance
                /// are long. Schedule115ADDtlsJson uses double throughout.
                /// </summary>
                public class Schedule112ADtlsJson
                {
                    public string ShareOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    /// <summary>
                    /// A double, so fractional counts such as 12.5 round-trip. Newtonsoft writes a
                    /// whole-number double with a decimal point, for example 10 becomes 10.0.
                    /// </summary>
                    public double NumSharesUnits { get; set; }
                    public double SalePricePerShareUnit { get; set; }
                    
                    public long TotSaleValue { get; set; }
                    public long CostAcqWithoutIndx { get; set; }
                    public double AcquisitionCost { get; set; }
                    public long LTCGBeforelower6and11 { get; set; }
                    public double FairMktValuePerShareunit { get; set; }
                    public long TotFairMktValueCapAst { get; set; }
                    /// <summary>
                    /// A double here, while the header total ExpExclCnctTransfer112A is a long.
                    /// </summary>
                    public double ExpExclCnctTransfer { get; set; }
                    public long TotalDeductions { get; set; }
                    public long Balance { get; set; }
                }
            }
            /// <summary>
            /// Same header layout as Schedule112AJSon with the 115AD suffix. Its detail rows,
            /// however, hold every amount as double.
            /// </summary>
            public class Schedule115ADJSon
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
                    /// Newtonsoft calls this method by convention when writing, so a count of
                    /// exactly 0 drops the NumSharesUnits key. For example, 0 and -0.0 compare
                    /// equal to 0 and are omitted, while 0.5, or NaN since NaN != 0 is true, are
                    /// written. Reading is not affected.
                    /// </summary>
                    public bool ShouldSerializeNumSharesUnits() { if (NumSharesUnits != 0) return true; else return false; }
                    public double SalePricePerShareUnit { get; set; }
                    /// <summary>
                    /// Unlike the long TotSaleValue in the 112A rows, this is a double, so
                    /// fractions are kept and whole numbers serialize with a trailing .0.
                    /// </summary>
                    public double TotSaleValue { get; set; }
                    public double CostAcqWithoutIndx { get; set; }
                    public double AcquisitionCost { get; set; }
                    public double LTCGBeforelower6and11 { get; set; }
                    public double FairMktValuePerShareunit { get; set; }
                    public double TotFairMktValueCapAst { get; set; }
                    public double ExpExclCnctTransfer { get; set; }
                    public double TotalDeductions { get; set; }
                    public double Balance { get; set; }
                }
            }

            public partial class ScheduleVDAJson
            {
                /// <summary>
                /// A null list is left out of the output. The two totals below are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                /// <summary>
                /// Both totals are stored as given, with no link to the detail rows.
                /// </summary>
                public long TotIncBusiness { get; set; }
                public long TotIncCapGain { get; set; }

                public partial class ScheduleVDADtlsJson
                {
                    /// <summary>
                    /// Dates are free-form strings and HeadUndIncTaxed is an unvalidated string.
                    /// The only amount here is AcquisitionCost, a long.
                    /// </summary>
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    public string HeadUndIncTaxed { get; set; }
                    public long AcquisitionCost { get; set; }
                }
            }
        }
    }
}

/*
 * Defines the Newtonsoft.Json data classes for the ScheduleCG part of ITR7Json, nested inside
 * ITR7U_22MainJson: short-term and long-term gain sections, deduction claim lists, a current-year
 * loss set-off grid and buyer rows for property transfers. The classes hold no logic. Json.NET
 * maps each public property to a JSON member of the same name, nested classes become nested
 * objects, and List<T> becomes an array. Output is controlled in only two ways.
 * NullValueHandling.Ignore on selected properties drops them when null, and ShouldSerialize
 * methods on four string properties drop them when null or empty. Every other property, including
 * every long amount, is written even when 0 or null under default settings, and no total is
 * computed from its parts anywhere here.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7U_22MainJson
    {
        // This file includes partial structures for ITR7Json -> ScheduleCG
        public partial class ITR7Json
        {
            public partial class ScheduleCGJson
            {
                /// <summary>
                /// Adds this property to the partial ScheduleCGJson. It has no NullValueHandling
                /// attribute, so under default serializer settings a null value is written as an
                /// explicit null rather than omitted.
                /// </summary>
                public CurrYrLossesJson CurrYrLosses { get; set; }
                /// <summary>
                /// Groups the short-term section objects and their totals as independent
                /// properties. Nothing here derives TotalSTCG or the DTAA totals from the sections,
                /// so whoever fills the object must keep them consistent before serializing.
                /// </summary>
                public class ShortTermCapGainJson
                {
                    /// <summary>
                    /// With Ignore, the SaleofLandBuild key disappears entirely when null, whereas
                    /// SlumpSaleInStcg and the other unannotated section objects still appear with
                    /// a null value.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }
                    /// <summary>
                    /// A null list is written as null and an empty list as [], so the caller's
                    /// choice between the two changes the output.
                    /// </summary>
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                    /// <summary>
                    /// The JSON key is NRISecur115AD, taken from the property name; its value has
                    /// the shape of EquityOrUnitSec94TypeNewJson.
                    /// </summary>
                    public EquityOrUnitSec94TypeNewJson NRISecur115AD { get; set; }
                    public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }
                    /// <summary>
                    /// The flag string is always emitted, as null if unset under default settings,
                    /// while UnutilizedCg below is dropped when null, so the flag can appear
                    /// without its detail object.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    /// <summary>
                    /// From here on the amounts are long values with no attributes. An unset one
                    /// stays 0 and is still written, so 0 and "not supplied" look identical in the
                    /// output.
                    /// </summary>
                    public long AmtDeemedStcg { get; set; }
                    public long TotalAmtDeemedStcg { get; set; }
                    public long PassThrIncNatureSTCG { get; set; }
                    public long PassThrIncNatureSTCG15Per { get; set; }
                    public long PassThrIncNatureSTCG30Per { get; set; }
                    public long PassThrIncNatureSTCGAppRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                    public long TotalAmtTaxUsDTAAStcg { get; set; }
                    public long TotalSTCG { get; set; }

                    /// <summary>
                    /// Holds the consideration figures, the DeductSec48 breakdown and the resulting
                    /// amounts for one block. No arithmetic links them: FullConsideration 500000
                    /// with deductions of 300000 does not set BalanceCG to 200000, so the caller
                    /// must store that value itself.
                    /// </summary>
                    public class SaleOnOtherAssetsJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        /// <summary>
                        /// This DeductSec48Json is resolved outside this class. The two classes
                        /// below each declare their own nested DeductSec48Json, which has no effect
                        /// on this property.
                        /// </summary>
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long DeemedSTCGDeprAsset { get; set; }
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Two independent amounts, both always written, so whichever does not apply is
                    /// sent as 0.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        public long NRItaxSTTNotPaid { get; set; }
                    }

                    /// <summary>
                    /// Declares its own nested DeductSec48Json. C# name lookup picks the nearest
                    /// enclosing declaration, so DeductSec48 here uses the class below and not any
                    /// same-named type further out.
                    /// </summary>
                    public class OtherAsset111AApplicableJson
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }

                        /// <summary>
                        /// TotalDedn is stored, not summed from AquisitCost, ImproveCost and
                        /// ExpOnTrans. For values 100, 20 and 5, the caller must set 125 itself.
                        /// </summary>
                        public class DeductSec48Json
                        {
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                        }

                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        /// <summary>
                        /// BalCG and BalanceCG are separate fields with separate JSON keys, and
                        /// nothing copies one into the other.
                        /// </summary>
                        public long BalCG { get; set; }
                    }

                    /// <summary>
                    /// Matches SaleOnOtherAssetsJson up to LossSec94of7Or94of8, but ends with
                    /// BalSCG and uses its own nested DeductSec48Json.
                    /// </summary>
                    public class OtherassetJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }

                        /// <summary>
                        /// This is a separate type from the DeductSec48Json in
                        /// OtherAsset111AApplicableJson, despite having identical members. A change
                        /// to one does not reach the other, and instances of one cannot be assigned
                        /// to the other's property.
                        /// </summary>
                        public class DeductSec48Json
                        {
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                        }

                        /// <summary>
                        /// Declared after the nested class, but member order does not affect
                        /// lookup, so this still binds to OtherassetJson.DeductSec48Json.
                        /// </summary>
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long BalSCG { get; set; }
                    }

                    /// <summary>
                    /// One element of the EquityMFonSTT list, pairing a detail object with a
                    /// section code string.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        /// <summary>
                        /// The detail object is dropped when null, while MFSectionCode is always
                        /// written, so an element can serialize as just its code.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        public string MFSectionCode { get; set; }
                    }

                    /// <summary>
                    /// Five independent amounts. CapgainonAssets is not computed here from the fair
                    /// market values, the consideration or the net worth.
                    /// </summary>
                    public class SlumpSaleInStcgJson
                    {
                        public long FMV11UAEii { get; set; }
                        public long FMV11UAEiii { get; set; }
                        public long FullConsideration { get; set; }
                        public long NetWorthOfDivision { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Has the members of SaleOnOtherAssetsJson except DeemedSTCGDeprAsset and
                    /// ExemptionOrDednUs54, and is used above as the type of NRISecur115AD.
                    /// </summary>
                    public class EquityOrUnitSec94TypeNewJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                }

                /// <summary>
                /// The long-term counterpart, with its own section objects. Like the short-term
                /// class, it stores totals such as TotalLTCG without deriving them.
                /// </summary>
                public class LongTermCapGainJson
                {
                    /// <summary>
                    /// This property uses the SaleofLandBuildJson nested just below, because lookup
                    /// checks LongTermCapGainJson's own members first.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public SlumpSaleInLtcgJson SlumpSaleInLtcg { get; set; }
                    public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                    public Proviso112ApplicableJson Proviso112Applicable { get; set; }
                    public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                    public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                    /// <summary>
                    /// SaleofAssetNA is dropped when null, whereas unannotated section objects such
                    /// as SaleofBondsDebntr are written as null when unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofAssetNAJson SaleofAssetNA { get; set; }
                    public string UnutilizedLtcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    public long AmtDeemedLtcg { get; set; }
                    public long TotalAmtDeemedLtcg { get; set; }
                    public long PassThrIncNatureLTCG { get; set; }
                    public long PassThrIncNatureLTCGUs112A { get; set; }
                    public long PassThrIncNatureLTCG10Per { get; set; }
                    public long PassThrIncNatureLTCG20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                    public long TotalAmtTaxUsDTAALtcg { get; set; }
                    public long TotalLTCG { get; set; }

                    public class SaleofLandBuildJson
                    {
                        /// <summary>
                        /// A list, so one section can carry several property sales, each as a
                        /// SaleofLandBuildLtcgTypeJson element.
                        /// </summary>
                        public List<SaleofLandBuildLtcgTypeJson> SaleofLandBuildDtls { get; set; }

                        public class SaleofLandBuildLtcgTypeJson
                        {
                            /// <summary>
                            /// Dates are plain strings. This code applies no format or parsing, so
                            /// whatever text the caller sets is sent unchanged.
                            /// </summary>
                            public string DateofPurchase { get; set; }
                            /// <summary>
                            /// Before writing the property, Json.NET calls the public bool method
                            /// named ShouldSerialize plus the property name. Returning false for
                            /// null or "" drops the DateofPurchase key, which is stricter than
                            /// NullValueHandling.Ignore, since Ignore would keep an empty string.
                            /// </summary>
                            public bool ShouldSerializeDateofPurchase() { if (string.IsNullOrEmpty(DateofPurchase)) return false; else return true; }
                            public string DateofSale { get; set; }
                            /// <summary>
                            /// The same rule applies to DateofSale: a blank date is omitted rather
                            /// than sent as "".
                            /// </summary>
                            public bool ShouldSerializeDateofSale() { if (string.IsNullOrEmpty(DateofSale)) return false; else return true; }
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long AquisitCostIndex { get; set; }
                            public long ImproveCost { get; set; }
                            /// <summary>
                            /// Omitted when null, so a sale without improvement details has no
                            /// CostOfImprovements key, while ImproveCost above is still written as
                            /// a number.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CostOfImprovementsJson CostOfImprovements { get; set; }

                            public class CostOfImprovementsJson
                            {
                                /// <summary>
                                /// Also dropped when null. An empty list is not null and is written
                                /// as [].
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }

                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// slno is an int while the amounts are long. Nothing here
                                    /// numbers the rows, so the caller assigns the values, for
                                    /// example 1, 2 and 3 for three improvements.
                                    /// </summary>
                                    public int slno { get; set; }
                                    public long ImproveCost { get; set; }
                                    public string ImproveDate { get; set; }
                                    public long CostOfImpIndex { get; set; }
                                }
                            }

                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            /// <summary>
                            /// Balance is stored, not derived from FullConsideration and TotalDedn.
                            /// </summary>
                            public long Balance { get; set; }
                            public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                            /// <summary>
                            /// TrnsfImmblPrprtyJson is not nested in this class. It resolves to the
                            /// class declared directly in ScheduleCGJson further down, found by
                            /// walking outward through the enclosing classes.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }

                    /// <summary>
                    /// Like SaleOnOtherAssetsJson without LossSec94of7Or94of8 and
                    /// DeemedSTCGDeprAsset. Here ExemptionOrDednUs54 is dropped when null, whereas
                    /// in SaleOnOtherAssetsJson it is always written.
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
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Wraps one amount in its own class, so the JSON holds a nested object with a
                    /// single key rather than a bare number.
                    /// </summary>
                    public class NRISaleOfEquityShareUs112AJson
                    {
                        public long NRISaleOfEquityShareUs112AAmt { get; set; }
                    }

                    public class NRIOnSec112and115Json
                    {
                        /// <summary>
                        /// Each element carries its own SectionCode, so several codes can be
                        /// listed. Nothing here checks that the codes are unique.
                        /// </summary>
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }

                        public class NRIOnSec112and115DtlsJson
                        {
                            public string SectionCode { get; set; }
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                        }
                    }

                    public class NRIProvisoSec48Json
                    {
                        public long BalanceCG { get; set; }
                    }

                    /// <summary>
                    /// The section code and its detail object are separate properties, and both are
                    /// written, as null when unset, under default settings.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }

                        public class Proviso112ApplicabledtlsJson
                        {
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                        }
                    }

                    public class SaleofBondsDebntrJson
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                    }

                    public class SaleOfEquityShareUs112AJson
                    {
                        public long SaleOfEquityShareUs112AAmt { get; set; }
                    }

                    /// <summary>
                    /// Adds SlumpBalance and DeductionUnderSec54 to the fields of the short-term
                    /// slump-sale class. None of the values is computed from the others here.
                    /// </summary>
                    public class SlumpSaleInLtcgJson
                    {
                        public long FMV11UAEii { get; set; }
                        public long FMV11UAEiii { get; set; }
                        public long FullConsideration { get; set; }
                        public long NetWorthOfDivision { get; set; }
                        public long SlumpBalance { get; set; }
                        public long DeductionUnderSec54 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                }

                /// <summary>
                /// Holds four lists of claim rows plus a stored TotDeductClaim. The total is not
                /// summed from the rows' AmtDeducted values, so for rows of 25000 and 15000 the
                /// caller must set 40000 itself.
                /// </summary>
                public class DeducClaimInfoJson
                {
                    public List<DeducClaimDtls54DJson> DeducClaimDtlsUs54D { get; set; }
                    public class DeducClaimDtls54DJson
                    {
                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// The JSON key is DeducClaimDtlsUs54EC, taken from the property, while each
                    /// row has the shape of DeducClaimDtls54ECn115FJson.
                    /// </summary>
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// DeducClaimDtlsUs54G and DeducClaimDtlsUs54GA share one element class, so
                    /// both arrays have the same row shape and any change to DeducClaimDtls54GJson
                    /// alters both.
                    /// </summary>
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54G { get; set; }
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54GA { get; set; }
                    public class DeducClaimDtls54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    public long TotDeductClaim { get; set; }
                }

                /// <summary>
                /// A grid of set-off amounts: InLossSetOff, seven In* rows, and the two rows
                /// TotLossSetOff and LossRemainSetOff, which share InLossSetOff's seven columns.
                /// Each In* row leaves out the column for its own category. For example,
                /// InStcg15PerJson has no StclSetoff15Per and InLtcg10PerJson has no
                /// LtclSetOff10Per.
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

                    public class InStcg15PerJson
                    {
                        /// <summary>
                        /// CurrYearIncome, the set-off columns and CurrYrCapGain are stored
                        /// independently, and nothing here derives CurrYrCapGain from the others.
                        /// </summary>
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Same pattern as InStcg15PerJson: the three short-term columns other than its
                    /// own, and no long-term columns.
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
                    /// Long-term rows carry all four short-term columns plus the two other
                    /// long-term columns, giving eight longs with the two income fields.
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
                    /// Same seven columns as InLossSetOff. The values are stored, not summed from
                    /// the In* rows above.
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
                    /// Again the same seven columns, filled independently of TotLossSetOff and
                    /// InLossSetOff.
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
                /// Declared at ScheduleCGJson level and referenced from
                /// SaleofLandBuildLtcgTypeJson. It holds a list of buyer rows that is dropped when
                /// null.
                /// </summary>
                public class TrnsfImmblPrprtyJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        public string NameOfBuyer { get; set; }
                        public string PANofBuyer { get; set; }
                        /// <summary>
                        /// Uses the same ShouldSerialize pattern as the dates, written with a
                        /// negated test: it returns true only for non-empty text, so a blank
                        /// PANofBuyer removes the key.
                        /// </summary>
                        public bool ShouldSerializePANofBuyer() { if (!string.IsNullOrEmpty(PANofBuyer)) return true; else return false; }
                        public string AaadhaarOfBuyer { get; set; }
                        /// <summary>
                        /// AaadhaarOfBuyer follows the same rule. Its spelling is the JSON key, so
                        /// renaming the property changes the output.
                        /// </summary>
                        public bool ShouldSerializeAaadhaarOfBuyer() { if (!string.IsNullOrEmpty(AaadhaarOfBuyer)) return true; else return false; }
                        /// <summary>
                        /// The only float in this file; every other amount is a whole long value.
                        /// </summary>
                        public float PercentageShare { get; set; }
                        public long Amount { get; set; }
                        public string AddressOfProperty { get; set; }
                        public string StateCode { get; set; }
                        /// <summary>
                        /// Written as a JSON number, not a string.
                        /// </summary>
                        public long PinCode { get; set; }
                        /// <summary>
                        /// Set by the property initializer on construction, which also runs when
                        /// Json.NET creates the object while deserializing. The value therefore
                        /// stays unless the input supplies its own CountryCode, including null, and
                        /// it is always written.
                        /// </summary>
                        public string CountryCode { get; set; } = "91";
                    }
                }

                public partial class EquityOrUnitSec94TypeMFonSTTJson
                {
                    /// <summary>
                    /// Like the other unannotated long amounts, this is written as 0 when unset.
                    /// </summary>
                    public long FullConsideration { get; set; }
                }
            }
        }
    }
}

/*
 * Defines the object shape that Json.NET maps to and from JSON for a capital-gains schedule.
 * Nested classes mirror nested JSON objects, property names become key names, and List properties
 * become arrays. The classes only hold values: none computes a total or checks one amount against
 * another, so figures such as TotalDedn, BalanceCG or TotalLTCG must be set consistently by
 * whatever fills them. Three things decide whether a key is written: value-type properties always
 * are (0 when unset), reference properties marked NullValueHandling.Ignore are dropped when null,
 * and ShouldSerialize methods drop empty strings. Some type names are declared at more than one
 * nesting depth, and C# binds each use to the nearest enclosing declaration.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7_22MainJson
    {
        public partial class ITR7Json
        {
            public partial class ScheduleCGJson
            {
                public partial class ShortTermCapGainJson
                {
                    public partial class SaleOnOtherAssetsJson
                    {
                        /// <summary>
                        /// This reference property has no NullValueHandling attribute, so when left
                        /// null it is written as an explicit JSON null unless the serializer's own
                        /// settings ignore nulls. The same applies to ExemptionOrDednUs54 below.
                        /// </summary>
                        public DeductSec48Json DeductSec48
                        { get; set; }
                        /// <summary>
                        /// Amounts in this file are long, so they hold whole numbers only. Because
                        /// long is a value type, an amount that is never assigned is still written,
                        /// as 0.
                        /// </summary>
                        public long BalanceCG
                        { get; set; }
                        public long LossSec94of7Or94of8
                        { get; set; }
                        public long DeemedSTCGDeprAsset
                        { get; set; }
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54
                        { get; set; }
                        public long CapgainonAssets
                        { get; set; }
                    }
                    /// <summary>
                    /// Holds two independent amounts. Nothing here adds or compares them.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid
                        { get; set; }
                        public long NRItaxSTTNotPaid
                        { get; set; }
                    }
                    /// <summary>
                    /// This class declares its own nested DeductSec48Json (below), so the
                    /// DeductSec48 property binds to that nested type and not to
                    /// ScheduleCGJson.DeductSec48Json. The two types have identical members but are
                    /// distinct, so an instance of one cannot be assigned to a property of the
                    /// other without copying each member.
                    /// </summary>
                    public class OtherAsset111AApplicableJson
                    {
                        public long FullConsideration
                        { get; set; }
                        public DeductSec48Json DeductSec48
                        { get; set; }
                        public long BalanceCG
                        { get; set; }
                        public long LossSec94of7Or94of8
                        { get; set; }
                        /// <summary>
                        /// BalCG and BalanceCG are separate keys with separate values, and nothing
                        /// keeps them equal.
                        /// </summary>
                        public long BalCG
                        { get; set; }
                        /// <summary>
                        /// This class shadows the schedule-level DeductSec48Json only inside
                        /// OtherAsset111AApplicableJson. Like that type, it stores TotalDedn rather
                        /// than computing it from the three cost fields.
                        /// </summary>
                        public class DeductSec48Json
                        {
                            public long AquisitCost
                            { get; set; }
                            public long ImproveCost
                            { get; set; }
                            public long ExpOnTrans
                            { get; set; }
                            public long TotalDedn
                            { get; set; }
                        }
                    }
                    /// <summary>
                    /// This class has the same shadowing as OtherAsset111AApplicableJson: it
                    /// declares its own DeductSec48Json, and that nested type is the one its
                    /// DeductSec48 property uses.
                    /// </summary>
                    public class OtherassetJson
                    {
                        /// <summary>
                        /// The four consideration components and FullConsideration are stored
                        /// independently. For example, setting FullValueConsdRecvUnqshr to 100 and
                        /// FullValueConsdOthUnqshr to 50 leaves FullConsideration at whatever was
                        /// assigned, not 150.
                        /// </summary>
                        public long FullValueConsdRecvUnqshr
                        { get; set; }
                        public long FairMrktValueUnqshr
                        { get; set; }
                        public long FullValueConsdSec50CA
                        { get; set; }
                        public long FullValueConsdOthUnqshr
                        { get; set; }
                        public long FullConsideration
                        { get; set; }
                        public DeductSec48Json DeductSec48
                        { get; set; }
                        public long BalanceCG
                        { get; set; }
                        public long LossSec94of7Or94of8
                        { get; set; }
                        /// <summary>
                        /// BalSCG is an extra key that only this class has, next to BalanceCG. Each
                        /// is written with its own stored value.
                        /// </summary>
                        public long BalSCG
                        { get; set; }
                        /// <summary>
                        /// This is a second private copy of the deduction shape, scoped to
                        /// OtherassetJson. Changing its members does not affect the other
                        /// DeductSec48Json types.
                        /// </summary>
                        public class DeductSec48Json
                        {
                            public long AquisitCost
                            { get; set; }
                            public long ImproveCost
                            { get; set; }
                            public long ExpOnTrans
                            { get; set; }
                            public long TotalDedn
                            { get; set; }
                        }
                    }
                    public class EquityMFonSTTJson
                    {
                        /// <summary>
                        /// The key is left out of the output when EquityMFonSTTDtls is null. Its
                        /// type, EquityOrUnitSec94TypeMFonSTTJson, is declared at the
                        /// ScheduleCGJson level further down.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls
                        { get; set; }
                        /// <summary>
                        /// MFSectionCode has neither a ShouldSerialize method nor a
                        /// NullValueHandling attribute, so an empty string is written as "" and
                        /// null as null.
                        /// </summary>
                        public string MFSectionCode
                        { get; set; }
                    }
                    /// <summary>
                    /// This class has the same first four amounts as SlumpSaleInLtcgJson. The
                    /// long-term class also carries SlumpBalance and DeductionUnderSec54, which
                    /// this one does not.
                    /// </summary>
                    public class SlumpSaleInStcgJson
                    {
                        public long FMV11UAEii
                        { get; set; }
                        public long FMV11UAEiii
                        { get; set; }
                        public long FullConsideration
                        { get; set; }
                        public long NetWorthOfDivision
                        { get; set; }
                        public long CapgainonAssets
                        { get; set; }
                    }
                    /// <summary>
                    /// This class has the same consideration and deduction members as
                    /// OtherassetJson, but it has CapgainonAssets where OtherassetJson has BalSCG,
                    /// and it declares no nested DeductSec48Json of its own.
                    /// </summary>
                    public class EquityOrUnitSec94TypeNewJson
                    {
                        public long FullValueConsdRecvUnqshr
                        { get; set; }
                        public long FairMrktValueUnqshr
                        { get; set; }
                        public long FullValueConsdSec50CA
                        { get; set; }
                        public long FullValueConsdOthUnqshr
                        { get; set; }
                        public long FullConsideration
                        { get; set; }
                        public DeductSec48Json DeductSec48
                        { get; set; }
                        public long BalanceCG
                        { get; set; }
                        public long LossSec94of7Or94of8
                        { get; set; }
                        public long CapgainonAssets
                        { get; set; }
                    }
                }
                /// <summary>
                /// Groups the long-term sections. Only SaleofLandBuild, SaleofAssetNA, UnutilizedCg
                /// and NRICgDTAA are dropped from the output when null. The other section objects,
                /// if left null, are written as explicit nulls unless the serializer settings say
                /// otherwise.
                /// </summary>
                public class LongTermCapGainJson
                {
                    /// <summary>
                    /// The SaleofLandBuildJson named here is the class nested inside
                    /// LongTermCapGainJson, declared just below. Its rows carry indexed cost,
                    /// improvement details and transfer details. It is not the ScheduleCGJson-level
                    /// class of the same name near the end of the file, because C# looks in the
                    /// nearest enclosing type first.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild
                    { get; set; }
                    public SlumpSaleInLtcgJson SlumpSaleInLtcg
                    { get; set; }
                    public SaleofBondsDebntrJson SaleofBondsDebntr
                    { get; set; }
                    public Proviso112ApplicableJson Proviso112Applicable
                    { get; set; }
                    public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A
                    { get; set; }
                    public NRIProvisoSec48Json NRIProvisoSec48
                    { get; set; }
                    public NRIOnSec112and115Json NRIOnSec112and115
                    { get; set; }
                    public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A
                    { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofAssetNAJson SaleofAssetNA
                    { get; set; }
                    /// <summary>
                    /// This is a free string flag with no format check. It is written even when
                    /// empty, while the matching detail list under UnutilizedCg is omitted when
                    /// null.
                    /// </summary>
                    public string UnutilizedLtcgFlag
                    { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg
                    { get; set; }
                    /// <summary>
                    /// AmtDeemedLtcg and TotalAmtDeemedLtcg are two stored values; the total is not
                    /// derived from the single amount.
                    /// </summary>
                    public long AmtDeemedLtcg
                    { get; set; }
                    public long TotalAmtDeemedLtcg
                    { get; set; }


                    /// <summary>
                    /// Four separate pass-through amounts, each always written. None of them is
                    /// computed from the others.
                    /// </summary>
                    public long PassThrIncNatureLTCG
                    { get; set; }
                    public long PassThrIncNatureLTCGUs112A
                    { get; set; }
                    public long PassThrIncNatureLTCG10Per
                    { get; set; }
                    public long PassThrIncNatureLTCG20Per
                    { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA
                    { get; set; }
                    public long TotalAmtNotTaxUsDTAALtcg
                    { get; set; }
                    public long TotalAmtTaxUsDTAALtcg
                    { get; set; }
                    /// <summary>
                    /// TotalLTCG is a plain stored value, so it changes only when assigned. It does
                    /// not change when any section above changes.
                    /// </summary>
                    public long TotalLTCG
                    { get; set; }

                    /// <summary>
                    /// The details list has no NullValueHandling attribute. A null list is written
                    /// as null, and an empty list as [].
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        public List<SaleofLandBuildLtcgTypeJson> SaleofLandBuildDtls
                        { get; set; }
                        public class SaleofLandBuildLtcgTypeJson
                        {
                            public string DateofPurchase
                            { get; set; }
                            /// <summary>
                            /// Json.NET looks for a public bool method named ShouldSerialize
                            /// followed by the property name and calls it before writing that
                            /// property. Here, null or "" returns false and the DateofPurchase key
                            /// is left out. A string holding only spaces returns true and is
                            /// written, because IsNullOrEmpty does not trim.
                            /// </summary>
                            public bool ShouldSerializeDateofPurchase()
                            {
                                if (string.IsNullOrEmpty(DateofPurchase))
                                    return false;
                                else
                                    return true;
                            }
                            public string DateofSale
                            { get; set; }
                            /// <summary>
                            /// This works the same way as the DateofPurchase check: DateofSale is
                            /// omitted when null or empty and written otherwise. On reading, these
                            /// methods have no effect, and a missing key leaves the property null.
                            /// </summary>
                            public bool ShouldSerializeDateofSale()
                            {
                                if (string.IsNullOrEmpty(DateofSale))
                                    return false;
                                else
                                    return true;
                            }
                            public long FullConsideration
                            { get; set; }
                            /// <summary>
                            /// PropertyValuation and FullConsideration50C are stored beside
                            /// FullConsideration. Nothing here chooses between them or copies one
                            /// into another.
                            /// </summary>
                            public long PropertyValuation
                            { get; set; }
                            public long FullConsideration50C
                            { get; set; }
                            public long AquisitCost
                            { get; set; }
                            /// <summary>
                            /// AquisitCostIndex is held alongside AquisitCost as a separate number;
                            /// neither is computed from the other.
                            /// </summary>
                            public long AquisitCostIndex
                            { get; set; }
                            public long ImproveCost
                            { get; set; }
                            /// <summary>
                            /// CostOfImprovements is an itemised breakdown that sits beside the
                            /// single ImproveCost amount above. It is omitted when null, and
                            /// nothing keeps the sum of its ImproveCost entries equal to that
                            /// total.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CostOfImprovementsJson CostOfImprovements
                            { get; set; }

                            public class CostOfImprovementsJson
                            {
                                /// <summary>
                                /// The inner list is also dropped when null. An empty list is still
                                /// written as [].
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls
                                { get; set; }
                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// slno is an int with no uniqueness or ordering rule. The JSON
                                    /// array order is simply the List order.
                                    /// </summary>
                                    public int slno
                                    { get; set; }
                                    public long ImproveCost
                                    { get; set; }
                                    /// <summary>
                                    /// ImproveDate is a plain string with no ShouldSerialize
                                    /// method, so, unlike DateofPurchase, an empty value is still
                                    /// written.
                                    /// </summary>
                                    public string ImproveDate
                                    { get; set; }
                                    public long CostOfImpIndex
                                    { get; set; }
                                }
                            }
                            public long ExpOnTrans
                            { get; set; }
                            /// <summary>
                            /// TotalDedn and Balance are stored, not computed. For example, with
                            /// FullConsideration 500 and TotalDedn 300, Balance stays whatever was
                            /// assigned; it is not set to 200.
                            /// </summary>
                            public long TotalDedn
                            { get; set; }
                            public long Balance
                            { get; set; }
                            /// <summary>
                            /// In this long-term row ExemptionOrDednUs54 has no NullValueHandling
                            /// attribute, so null is written out. The short-term row type further
                            /// down omits it instead.
                            /// </summary>
                            public ExemptionOrDednUs54Json ExemptionOrDednUs54
                            { get; set; }
                            public long CapgainonAssets
                            { get; set; }
                            /// <summary>
                            /// The key is omitted when TrnsfImmblPrprty is null. The type is the
                            /// ScheduleCGJson-level TrnsfImmblPrprtyJson declared below.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty
                            { get; set; }
                        }
                    }
                    /// <summary>
                    /// This class has the same consideration layout as OtherassetJson. Here,
                    /// though, ExemptionOrDednUs54 is dropped when null, while in
                    /// SaleOnOtherAssetsJson it is not.
                    /// </summary>
                    public class SaleofAssetNAJson
                    {
                        public long FullValueConsdRecvUnqshr
                        { get; set; }
                        public long FairMrktValueUnqshr
                        { get; set; }
                        public long FullValueConsdSec50CA
                        { get; set; }
                        public long FullValueConsdOthUnqshr
                        { get; set; }
                        public long FullConsideration
                        { get; set; }
                        public DeductSec48Json DeductSec48
                        { get; set; }
                        public long BalanceCG
                        { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54
                        { get; set; }
                        public long CapgainonAssets
                        { get; set; }
                    }
                    /// <summary>
                    /// This is a one-member wrapper, so it serializes as an object holding a single
                    /// key rather than as a bare number.
                    /// </summary>
                    public class NRISaleOfEquityShareUs112AJson
                    {
                        public long NRISaleOfEquityShareUs112AAmt
                        { get; set; }
                    }
                    /// <summary>
                    /// Each row carries its own SectionCode string next to its amounts. A null list
                    /// is written as null.
                    /// </summary>
                    public class NRIOnSec112and115Json
                    {
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls
                        { get; set; }
                        public class NRIOnSec112and115DtlsJson
                        {
                            public string SectionCode
                            { get; set; }
                            public long FullValueConsdRecvUnqshr
                            { get; set; }
                            public long FairMrktValueUnqshr
                            { get; set; }
                            public long FullValueConsdSec50CA
                            { get; set; }
                            public long FullValueConsdOthUnqshr
                            { get; set; }
                            public long FullConsideration
                            { get; set; }
                            public DeductSec48Json DeductSec48
                            { get; set; }
                            public long BalanceCG
                            { get; set; }
                        }
                    }
                    public class NRIProvisoSec48Json
                    {
                        public long BalanceCG
                        { get; set; }
                    }
                    /// <summary>
                    /// The section code is written once, together with a single detail object, not
                    /// a list.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode
                        { get; set; }
                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls
                        { get; set; }
                        public class Proviso112ApplicabledtlsJson
                        {
                            public long FullConsideration
                            { get; set; }
                            public DeductSec48Json DeductSec48
                            { get; set; }
                            public long BalanceCG
                            { get; set; }
                        }
                    }
                    /// <summary>
                    /// This class holds only the consideration, the deduction object and the
                    /// balance; it has no per-row details.
                    /// </summary>
                    public class SaleofBondsDebntrJson
                    {
                        public long FullConsideration
                        { get; set; }
                        public DeductSec48Json DeductSec48
                        { get; set; }
                        public long BalanceCG
                        { get; set; }
                    }
                    /// <summary>
                    /// This is a one-key wrapper, shaped like NRISaleOfEquityShareUs112AJson but
                    /// with a differently named amount.
                    /// </summary>
                    public class SaleOfEquityShareUs112AJson
                    {
                        public long SaleOfEquityShareUs112AAmt
                        { get; set; }
                    }
                    /// <summary>
                    /// This is the long-term counterpart of SlumpSaleInStcgJson, with SlumpBalance
                    /// and DeductionUnderSec54 added.
                    /// </summary>
                    public class SlumpSaleInLtcgJson
                    {
                        public long FMV11UAEii
                        { get; set; }
                        public long FMV11UAEiii
                        { get; set; }
                        public long FullConsideration
                        { get; set; }
                        public long NetWorthOfDivision
                        { get; set; }
                        public long SlumpBalance
                        { get; set; }
                        public long DeductionUnderSec54
                        { get; set; }
                        public long CapgainonAssets
                        { get; set; }
                    }
                }
                /// <summary>
                /// Holds four claim lists, none marked to be ignored when null. The 54G and 54GA
                /// lists share the DeducClaimDtls54GJson row type. TotDeductClaim is stored
                /// separately and is not summed from the rows' AmtDeducted values.
                /// </summary>
                public class DeducClaimInfoJson
                {
                    public List<DeducClaimDtls54DJson> DeducClaimDtlsUs54D
                    { get; set; }
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC
                    { get; set; }
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54G
                    { get; set; }
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54GA
                    { get; set; }
                    public long TotDeductClaim
                    { get; set; }

                    /// <summary>
                    /// Dates in these claim rows are plain strings with no ShouldSerialize method,
                    /// so empty values are written as "".
                    /// </summary>
                    public class DeducClaimDtls54DJson
                    {
                        public string DateofAcquisition
                        { get; set; }
                        public long CostofNewLandBuilding
                        { get; set; }
                        public string DateofPurchase
                        { get; set; }
                        public long AmtDeposited
                        { get; set; }
                        public long AmtDeducted
                        { get; set; }
                    }
                    /// <summary>
                    /// This row type is the one used by the DeducClaimDtlsUs54EC list. It records
                    /// invested amounts rather than cost and deposit amounts.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer
                        { get; set; }
                        public long AmtInvested
                        { get; set; }
                        public string DateofInvestment
                        { get; set; }
                        public long AmtDeducted
                        { get; set; }
                    }
                    /// <summary>
                    /// This single row shape serves both the 54G and 54GA lists. Adding a member
                    /// here changes both lists' JSON.
                    /// </summary>
                    public class DeducClaimDtls54GJson
                    {
                        public string DateofTransfer
                        { get; set; }
                        public long CostofNewAsset
                        { get; set; }
                        public string DateofPurchase
                        { get; set; }
                        public long AmtDeposited
                        { get; set; }
                        public long AmtDeducted
                        { get; set; }
                    }
                }
                /// <summary>
                /// Set-off grid of current-year losses against income categories. InLossSetOff,
                /// TotLossSetOff and LossRemainSetOff each carry all seven loss columns. Each
                /// income row carries CurrYearIncome, CurrYrCapGain and only the loss columns of
                /// other categories; for example, InStcg15PerJson has no StclSetoff15Per. The four
                /// Stcg rows carry no Ltcl columns, and no method here fills or checks any cell.
                /// </summary>
                public class CurrYrLossesJson
                {
                    public InLossSetOffJson InLossSetOff
                    { get; set; }
                    public InStcg15PerJson InStcg15Per
                    { get; set; }
                    public InStcg30PerJson InStcg30Per
                    { get; set; }
                    public InStcgAppRateJson InStcgAppRate
                    { get; set; }
                    public InStcgDTAARateJson InStcgDTAARate
                    { get; set; }
                    public InLtcg10PerJson InLtcg10Per
                    { get; set; }
                    public InLtcg20PerJson InLtcg20Per
                    { get; set; }
                    public InLtcgDTAARateJson InLtcgDTAARate
                    { get; set; }
                    public TotLossSetOffJson TotLossSetOff
                    { get; set; }
                    public LossRemainSetOffJson LossRemainSetOff
                    { get; set; }

                    /// <summary>
                    /// This class has seven columns: four short-term categories and three long-term
                    /// categories. TotLossSetOffJson and LossRemainSetOffJson repeat the same
                    /// members, but as unrelated types.
                    /// </summary>
                    public class InLossSetOffJson
                    {
                        public long StclSetoff15Per
                        { get; set; }
                        public long StclSetoff30Per
                        { get; set; }
                        public long StclSetoffAppRate
                        { get; set; }
                        public long StclSetoffDTAARate
                        { get; set; }
                        public long LtclSetOff10Per
                        { get; set; }
                        public long LtclSetOff20Per
                        { get; set; }
                        public long LtclSetOffDTAARate
                        { get; set; }
                    }
                    /// <summary>
                    /// This is the row for the 15Per category. It has three Stcl columns (30Per,
                    /// AppRate and DTAARate) and none for its own category.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        public long CurrYearIncome
                        { get; set; }
                        public long StclSetoff30Per
                        { get; set; }
                        public long StclSetoffAppRate
                        { get; set; }
                        public long StclSetoffDTAARate
                        { get; set; }
                        public long CurrYrCapGain
                        { get; set; }
                    }
                    /// <summary>
                    /// Same pattern as the 15Per row: the row for 30Per omits StclSetoff30Per and
                    /// keeps the other three short-term columns.
                    /// </summary>
                    public class InStcg30PerJson
                    {
                        public long CurrYearIncome
                        { get; set; }
                        public long StclSetoff15Per
                        { get; set; }
                        public long StclSetoffAppRate
                        { get; set; }
                        public long StclSetoffDTAARate
                        { get; set; }
                        public long CurrYrCapGain
                        { get; set; }
                    }
                    /// <summary>
                    /// This row for AppRate omits StclSetoffAppRate.
                    /// </summary>
                    public class InStcgAppRateJson
                    {
                        public long CurrYearIncome
                        { get; set; }
                        public long StclSetoff15Per
                        { get; set; }
                        public long StclSetoff30Per
                        { get; set; }
                        public long StclSetoffDTAARate
                        { get; set; }
                        public long CurrYrCapGain
                        { get; set; }
                    }
                    /// <summary>
                    /// This row for DTAARate omits StclSetoffDTAARate.
                    /// </summary>
                    public class InStcgDTAARateJson
                    {
                        public long CurrYearIncome
                        { get; set; }
                        public long StclSetoff15Per
                        { get; set; }
                        public long StclSetoff30Per
                        { get; set; }
                        public long StclSetoffAppRate
                        { get; set; }
                        public long CurrYrCapGain
                        { get; set; }
                    }
                    /// <summary>
                    /// Long-term rows carry all four Stcl columns plus only the Ltcl columns of
                    /// other categories. Here that means LtclSetOff20Per and LtclSetOffDTAARate,
                    /// with no LtclSetOff10Per.
                    /// </summary>
                    public class InLtcg10PerJson
                    {
                        public long CurrYearIncome
                        { get; set; }
                        public long StclSetoff15Per
                        { get; set; }
                        public long StclSetoff30Per
                        { get; set; }
                        public long StclSetoffAppRate
                        { get; set; }
                        public long StclSetoffDTAARate
                        { get; set; }
                        public long LtclSetOff20Per
                        { get; set; }
                        public long LtclSetOffDTAARate
                        { get; set; }
                        public long CurrYrCapGain
                        { get; set; }
                    }
                    /// <summary>
                    /// This row for 20Per keeps LtclSetOff10Per and LtclSetOffDTAARate but leaves
                    /// out LtclSetOff20Per.
                    /// </summary>
                    public class InLtcg20PerJson
                    {
                        public long CurrYearIncome
                        { get; set; }
                        public long StclSetoff15Per
                        { get; set; }
                        public long StclSetoff30Per
                        { get; set; }
                        public long StclSetoffAppRate
                        { get; set; }
                        public long StclSetoffDTAARate
                        { get; set; }
                        public long LtclSetOff10Per
                        { get; set; }
                        public long LtclSetOffDTAARate
                        { get; set; }
                        public long CurrYrCapGain
                        { get; set; }
                    }
                    /// <summary>
                    /// This row for DTAARate keeps the 10Per and 20Per long-term columns but leaves
                    /// out LtclSetOffDTAARate.
                    /// </summary>
                    public class InLtcgDTAARateJson
                    {
                        public long CurrYearIncome
                        { get; set; }
                        public long StclSetoff15Per
                        { get; set; }
                        public long StclSetoff30Per
                        { get; set; }
                        public long StclSetoffAppRate
                        { get; set; }
                        public long StclSetoffDTAARate
                        { get; set; }
                        public long LtclSetOff10Per
                        { get; set; }
                        public long LtclSetOff20Per
                        { get; set; }
                        public long CurrYrCapGain
                        { get; set; }
                    }
                    /// <summary>
                    /// This type has the same seven members as InLossSetOffJson, but there is no
                    /// shared base type. Copying a row into a total means assigning each member.
                    /// </summary>
                    public class TotLossSetOffJson
                    {
                        public long StclSetoff15Per
                        { get; set; }
                        public long StclSetoff30Per
                        { get; set; }
                        public long StclSetoffAppRate
                        { get; set; }
                        public long StclSetoffDTAARate
                        { get; set; }
                        public long LtclSetOff10Per
                        { get; set; }
                        public long LtclSetOff20Per
                        { get; set; }
                        public long LtclSetOffDTAARate
                        { get; set; }
                    }
                    /// <summary>
                    /// This type also uses the seven-column layout. Any relation it has to the
                    /// totals above is up to the code that assigns it.
                    /// </summary>
                    public class LossRemainSetOffJson
                    {
                        public long StclSetoff15Per
                        { get; set; }
                        public long StclSetoff30Per
                        { get; set; }
                        public long StclSetoffAppRate
                        { get; set; }
                        public long StclSetoffDTAARate
                        { get; set; }
                        public long LtclSetOff10Per
                        { get; set; }
                        public long LtclSetOff20Per
                        { get; set; }
                        public long LtclSetOffDTAARate
                        { get; set; }
                    }
                }
                /// <summary>
                /// The list of transfer details is omitted when null.
                /// </summary>
                public class TrnsfImmblPrprtyJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls
                    { get; set; }
                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        /// <summary>
                        /// NameOfBuyer has no ShouldSerialize method, so it is written even when
                        /// null or empty, while the two identifier fields below are dropped in that
                        /// case.
                        /// </summary>
                        public string NameOfBuyer
                        { get; set; }
                        public string PANofBuyer
                        { get; set; }
                        /// <summary>
                        /// The condition is the reverse of the date checks (not IsNullOrEmpty
                        /// returns true), but the effect is the same: an empty or null PANofBuyer
                        /// leaves its key out of the output.
                        /// </summary>
                        public bool ShouldSerializePANofBuyer()
                        {
                            if (!string.IsNullOrEmpty(PANofBuyer))
                                return true;
                            else
                                return false;
                        }
                        public string AaadhaarOfBuyer
                        { get; set; }
                        /// <summary>
                        /// This works the same way for AaadhaarOfBuyer: the key appears only when
                        /// the string is non-empty.
                        /// </summary>
                        public bool ShouldSerializeAaadhaarOfBuyer()
                        {
                            if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// PercentageShare is the only float in this file. It is single precision,
                        /// so values keep about seven significant digits, unlike the long amounts
                        /// beside it.
                        /// </summary>
                        public float PercentageShare
                        { get; set; }
                        public long Amount
                        { get; set; }
                        public string AddressOfProperty
                        { get; set; }
                        public string StateCode
                        { get; set; }
                        /// <summary>
                        /// PinCode is a long, so it is written as a JSON number rather than a
                        /// quoted string.
                        /// </summary>
                        public long PinCode
                        { get; set; }
                        /// <summary>
                        /// Every new instance starts with "91", so the key is written with that
                        /// value unless it is reassigned. On deserialization, the default remains
                        /// when the input has no CountryCode key.
                        /// </summary>
                        public string CountryCode { get; set; } = "91";
                    }
                }
                /// <summary>
                /// This class is shared by EquityMFonSTTJson. Its DeductSec48 is dropped when null,
                /// while most other DeductSec48 properties in the file are written as null.
                /// </summary>
                public class EquityOrUnitSec94TypeMFonSTTJson
                {
                    public long FullConsideration
                    { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductSec48Json DeductSec48
                    { get; set; }
                    public long BalanceCG
                    { get; set; }
                    public long LossSec94of7Or94of8
                    { get; set; }
                    public long CapgainonAssets
                    { get; set; }
                }
                /// <summary>
                /// This is the schedule-level deduction shape, used wherever no nearer
                /// DeductSec48Json is declared. TotalDedn is not derived: with AquisitCost 100,
                /// ImproveCost 20 and ExpOnTrans 5, TotalDedn keeps its assigned value instead of
                /// becoming 125.
                /// </summary>
                public class DeductSec48Json
                {
                    public long AquisitCost
                    { get; set; }
                    public long ImproveCost
                    { get; set; }
                    public long ExpOnTrans
                    { get; set; }
                    public long TotalDedn
                    { get; set; }
                }
                public class UnutilizedCgJson
                {
                    /// <summary>
                    /// The list of prior-year rows is omitted when null; an empty list is written
                    /// as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls
                    { get; set; }
                    public class UnutilizedCgPrvYrDtlsJson
                    {
                        /// <summary>
                        /// The year and section fields are free strings with no ShouldSerialize
                        /// method, so empty values are written. AmtUtilized and AmtUnutilized are
                        /// stored independently.
                        /// </summary>
                        public string PrvYrInWhichAsstTrnsfrd
                        { get; set; }
                        public string SectionClmd
                        { get; set; }
                        public string YrInWhichAssetAcq
                        { get; set; }
                        public long AmtUtilized
                        { get; set; }
                        public long AmtUnutilized
                        { get; set; }
                    }
                }
                public partial class SaleofLandBuildJson
                {
                    /// <summary>
                    /// This ScheduleCGJson-level SaleofLandBuildJson is a different type from the
                    /// one nested in LongTermCapGainJson. It reuses the same SaleofLandBuildDtls
                    /// key name, so both produce that key in JSON, but its rows are
                    /// SaleofLandBuildStcgTypeJson.
                    /// </summary>
                    public List<SaleofLandBuildStcgTypeJson> SaleofLandBuildDtls
                    { get; set; }
                    public partial class SaleofLandBuildStcgTypeJson
                    {
                        /// <summary>
                        /// These short-term rows lack the long-term row's AquisitCostIndex,
                        /// CostOfImprovements and TrnsfImmblPrprty members. The date keys follow
                        /// the same rule: they are omitted when null or empty.
                        /// </summary>
                        public string DateofPurchase
                        { get; set; }
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (string.IsNullOrEmpty(DateofPurchase))
                                return false;
                            else
                                return true;
                        }
                        public string DateofSale
                        { get; set; }
                        /// <summary>
                        /// This is the same check as DateofPurchase: null or "" means no DateofSale
                        /// key is written.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(DateofSale))
                                return false;
                            else
                                return true;
                        }
                        public long FullConsideration
                        { get; set; }
                        public long PropertyValuation
                        { get; set; }
                        public long FullConsideration50C
                        { get; set; }
                        public long AquisitCost
                        { get; set; }
                        public long ImproveCost
                        { get; set; }
                        public long ExpOnTrans
                        { get; set; }
                        /// <summary>
                        /// TotalDedn and Balance are stored values here too; changing AquisitCost,
                        /// ImproveCost or ExpOnTrans does not update them.
                        /// </summary>
                        public long TotalDedn
                        { get; set; }
                        public long Balance
                        { get; set; }
                        /// <summary>
                        /// Unlike the long-term row, this row omits ExemptionOrDednUs54 from the
                        /// output when it is null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54
                        { get; set; }
                        /// <summary>
                        /// CapgainonAssets is always written and defaults to 0. It is not computed
                        /// from Balance or the exemption object.
                        /// </summary>
                        public long CapgainonAssets
                        { get; set; }
                    }
                }
            }
        }
    }
}

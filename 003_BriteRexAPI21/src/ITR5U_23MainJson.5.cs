/*
 * Defines the nested object model that Newtonsoft.Json reads from and writes to the JSON
 * document's schedules. It covers exempt-income detail rows, depreciation blocks by rate,
 * depreciation summaries, section 35 deduction rows and short- and long-term capital-gain groups.
 * Every class is a plain property bag whose only logic is two ShouldSerialize methods, so totals
 * are taken as given and must be filled consistently by the code that builds the objects. Under
 * the default contract resolver each property name becomes its JSON key, so renaming a property
 * changes the document shape. The enclosing classes are partial, so their members can be split
 * across several source files.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Converters; 

namespace BriteRex.API21
{
    public partial class ITR5U_23MainJson
    {
        public partial class ITRJson
        {

            public partial class ITR5Json
            {

                public partial class CorpScheduleBPJson
                {

                    public partial class IncCredPLJson
                    {

                        /// <summary>
                        /// One detail row pairing a name with an amount under IncCredPLJson. Code
                        /// outside must reach it through the full nested path, for example
                        /// ITR5U_23MainJson.ITRJson.ITR5Json.CorpScheduleBPJson.IncCredPLJson.OtherExmptIncDtlsJson.
                        /// </summary>
                        public class OtherExmptIncDtlsJson
                        {
                            public String OperatingRevenueName { get; set; }

                            /// <summary>
                            /// A long is a value type, so a row read from JSON without this key
                            /// keeps 0 and is written back out as 0. After deserialization, a
                            /// missing amount and a real zero cannot be told apart.
                            /// </summary>
                            public long OperatingRevenueAmt { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Depreciation schedule for plant and machinery, split into four rate blocks. The
                /// single PlantMachinery property means the JSON nests every block under one
                /// PlantMachinery object.
                /// </summary>
                public class ScheduleDPMJson
                {
                    public PlantMachineryJSon PlantMachinery { get; set; }
                    public class PlantMachineryJSon
                    {
                        /// <summary>
                        /// Rate15, Rate30 and Rate40 share RateDtlsJSon, so the three blocks have
                        /// the same field set. A field added to that detail class appears in all
                        /// three at once.
                        /// </summary>
                        public RateDtlsJSon Rate15 { get; set; }
                        public RateDtlsJSon Rate30 { get; set; }
                        public RateDtlsJSon Rate40 { get; set; }
                        /// <summary>
                        /// Rate45 uses its own wrapper type rather than RateDtlsJSon. This gives it
                        /// a smaller detail class and keeps it from picking up fields added for the
                        /// other three rates.
                        /// </summary>
                        public Rate45DtlsJSon Rate45 { get; set; }
                        public class RateDtlsJSon
                        {
                            /// <summary>
                            /// Inside RateDtlsJSon the simple name DepreciationDetailDPMJson
                            /// resolves to the class declared directly in PlantMachineryJSon, which
                            /// is the one with the addition, half-rate and AddlnDepr fields.
                            /// </summary>
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        }
                        public class Rate45DtlsJSon
                        {
                            /// <summary>
                            /// C# looks up a simple type name in the innermost enclosing type
                            /// first, so for the DepreciationDetail property below this nested
                            /// class shadows PlantMachineryJSon.DepreciationDetailDPMJson. It has
                            /// no addition, half-rate or AddlnDepr fields, so a Rate45 block never
                            /// serializes them. Code outside must write
                            /// Rate45DtlsJSon.DepreciationDetailDPMJson to get this type and not
                            /// the other.
                            /// </summary>
                            public class DepreciationDetailDPMJson
                            {
                                public long WDVFirstDay { get; set; }
                                public long RealizationTotalPeriod { get; set; }
                                public long FullRateDeprAmt { get; set; }
                                public long DepreciationAtFullRate { get; set; }
                                public long TotalDepreciation { get; set; }
                                public long DepDisAllowUs38_2 { get; set; }
                                public long NetAggregateDepreciation { get; set; }
                                public long ProportionateAggDepreciation { get; set; }
                                public long ExpdrOnTrforSaleAsset { get; set; }
                                public long CapGainUs50 { get; set; }
                                public long WDVLastDay { get; set; }
                            }
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        }
                        /// <summary>
                        /// Full detail for the 15, 30 and 40 rate blocks. Fields run from
                        /// WDVFirstDay to WDVLastDay, with the additions, realization, full-rate
                        /// and half-rate amounts in between. It also has the three AddlnDepr fields
                        /// that DepreciationDetailDOAJson lacks.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            public long WDVFirstDay { get; set; }
                            public long AdditionsGrThan180Days { get; set; }
                            public long RealizationTotalPeriod { get; set; }
                            public long FullRateDeprAmt { get; set; }
                            public long AdditionsLessThan180Days { get; set; }
                            public long RealizationPeriodDuringYear { get; set; }
                            public long HalfRateDeprAmt { get; set; }
                            public long DepreciationAtFullRate { get; set; }
                            public long DepreciationAtHalfRate { get; set; }
                            public long AddlnDeprOnGT180DayAdditions { get; set; }
                            public long AddlnDeprDuringYearAdditions { get; set; }
                            public long AddlnDeprOnLessThan180DayAdditions { get; set; }
                            /// <summary>
                            /// TotalDepreciation is a stored value; nothing here derives it from
                            /// DepreciationAtFullRate, DepreciationAtHalfRate or the AddlnDepr
                            /// fields, so keeping them consistent is up to the filling code.
                            /// </summary>
                            public long TotalDepreciation { get; set; }
                            public long DepDisAllowUs38_2 { get; set; }
                            public long NetAggregateDepreciation { get; set; }
                            public long ProportionateAggDepreciation { get; set; }
                            public long ExpdrOnTrforSaleAsset { get; set; }
                            public long CapGainUs50 { get; set; }
                            public long WDVLastDay { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Depreciation schedule for Land, Building, FurnitureFittings, IntangibleAssets
                /// and Ships. Each is a reference property with no attribute, so a null one is
                /// written as null or left out depending on the serializer settings in use.
                /// </summary>
                public class ScheduleDOAJson
                {
                    public LandJSon Land { get; set; }
                    public BuildingJSon Building { get; set; }
                    public FurniturefittingsJSon FurnitureFittings { get; set; }
                    public IntangibleassetsJSon IntangibleAssets { get; set; }
                    public ShipsJSon Ships { get; set; }
                    public class LandJSon
                    {
                        /// <summary>
                        /// Land has only WDVFirstDay and WDVLastDay, so its DepreciationDetail uses
                        /// a type of its own instead of the shared DepreciationDetailDOAJson.
                        /// </summary>
                        public class DepreciationDetailForLandJSon
                        {
                            public long WDVFirstDay { get; set; }
                            public long WDVLastDay { get; set; }
                        }
                        public DepreciationDetailForLandJSon DepreciationDetail { get; set; }
                    }
                    /// <summary>
                    /// Building has three rate blocks, each a separate wrapper class with the same
                    /// single DepreciationDetail property. The distinct types produce the same JSON
                    /// shape as one shared wrapper would.
                    /// </summary>
                    public class BuildingJSon
                    {
                        public class Rate5JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        public class Rate10JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        public class Rate40JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        public Rate5JSon Rate5 { get; set; }
                        public Rate10JSon Rate10 { get; set; }
                        public Rate40JSon Rate40 { get; set; }
                    }
                    /// <summary>
                    /// FurniturefittingsJSon declares its own Rate10JSon, unrelated to
                    /// BuildingJSon.Rate10JSon despite the same name and shape. A value of one type
                    /// cannot be assigned to a property of the other.
                    /// </summary>
                    public class FurniturefittingsJSon
                    {
                        public class Rate10JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        public Rate10JSon Rate10 { get; set; }
                    }
                    public class IntangibleassetsJSon
                    {
                        public class Rate25JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        public Rate25JSon Rate25 { get; set; }
                    }
                    public class ShipsJSon
                    {
                        public class Rate20JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        public Rate20JSon Rate20 { get; set; }
                    }
                    /// <summary>
                    /// Detail shared by every Building, FurnitureFittings, IntangibleAssets and
                    /// Ships rate block. It has the same fields, in the same order, as
                    /// PlantMachineryJSon.DepreciationDetailDPMJson, minus the three AddlnDepr
                    /// fields.
                    /// </summary>
                    public class DepreciationDetailDOAJson
                    {
                        public long WDVFirstDay { get; set; }
                        public long AdditionsGrThan180Days { get; set; }
                        public long RealizationTotalPeriod { get; set; }
                        public long FullRateDeprAmt { get; set; }
                        public long AdditionsLessThan180Days { get; set; }
                        public long RealizationPeriodDuringYear { get; set; }
                        public long HalfRateDeprAmt { get; set; }
                        public long DepreciationAtFullRate { get; set; }
                        public long DepreciationAtHalfRate { get; set; }
                        public long TotalDepreciation { get; set; }
                        public long DepDisAllowUs38_2 { get; set; }
                        public long NetAggregateDepreciation { get; set; }
                        public long ProportionateAggDepreciation { get; set; }
                        public long ExpdrOnTrforSaleAsset { get; set; }
                        public long CapGainUs50 { get; set; }
                        public long WDVLastDay { get; set; }
                    }
                }
                /// <summary>
                /// Wraps the depreciation summary in a single SummaryFromDeprSch property, which
                /// adds one nesting level to the JSON.
                /// </summary>
                public class ScheduleDEPJson
                {
                    public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
                }
                /// <summary>
                /// Plant and machinery and buildings are broken down by rate in their own objects,
                /// while furniture, intangible assets and ships are single long values.
                /// </summary>
                public class SummaryfromdeprschJSon
                {
                    public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }
                    public BuildingsummaryJSon BuildingSummary { get; set; }
                    public long FurnitureSummary { get; set; }
                    public long IntangibleAssetSummary { get; set; }
                    public long ShipsSummary { get; set; }
                    /// <summary>
                    /// Nothing here keeps TotalDepreciation in step with the group figures above;
                    /// the caller sets it like any other field.
                    /// </summary>
                    public long TotalDepreciation { get; set; }
                }
                /// <summary>
                /// Has one field for each of the four rates PlantMachineryJSon uses (15, 30, 40,
                /// 45), with TotPlntMach alongside. TotPlntMach is not derived from the four
                /// figures here.
                /// </summary>
                public class PlantmachinerysummaryJSon
                {
                    public long DeprBlockTot15Percent { get; set; }
                    public long DeprBlockTot30Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long DeprBlockTot45Percent { get; set; }
                    public long TotPlntMach { get; set; }
                }
                /// <summary>
                /// Building totals for the 5, 10 and 40 rates that BuildingJSon uses, plus
                /// TotBuildng, which is again stored rather than computed.
                /// </summary>
                public class BuildingsummaryJSon
                {
                    public long DeprBlockTot5Percent { get; set; }
                    public long DeprBlockTot10Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long TotBuildng { get; set; }
                }
                /// <summary>
                /// Same layout as ScheduleDEPJson, but with its own types and CG-suffixed property
                /// names. Its JSON keys are therefore SummaryFromDeprSchCG, PlantMachinerySummaryCG
                /// and BuildingSummaryCG, while the numeric fields match.
                /// </summary>
                public class ScheduleDCGJson
                {
                    public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
                }
                /// <summary>
                /// Identical field for field to SummaryfromdeprschJSon except for the two CG-named
                /// properties. Because the types are separate, a DEP summary cannot be assigned
                /// here and must be copied value by value.
                /// </summary>
                public class SummaryfromdeprschcgJSon
                {
                    public PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }
                    public BuildingsummarycgJSon BuildingSummaryCG { get; set; }
                    public long FurnitureSummary { get; set; }
                    public long IntangibleAssetSummary { get; set; }
                    public long ShipsSummary { get; set; }
                    public long TotalDepreciation { get; set; }
                }
                public class PlantmachinerysummarycgJSon
                {
                    public long DeprBlockTot15Percent { get; set; }
                    public long DeprBlockTot30Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long DeprBlockTot45Percent { get; set; }
                    public long TotPlntMach { get; set; }
                }
                public class BuildingsummarycgJSon
                {
                    public long DeprBlockTot5Percent { get; set; }
                    public long DeprBlockTot10Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long TotBuildng { get; set; }
                }
                /// <summary>
                /// Deduction schedule nesting DeductionUs35 and, under it, one object per
                /// subsection plus a total.
                /// </summary>
                public class ScheduleESRJson
                {
                    public DeductionUs35JSon DeductionUs35 { get; set; }
                    /// <summary>
                    /// Holds ten properties: nine subsections plus TotUs35. Each is a distinct
                    /// wrapper class whose only member is a DeductUs35 of the shared Deductus35JSon
                    /// type, so every entry serializes as an object with one DeductUs35 key holding
                    /// the same three amounts.
                    /// </summary>
                    public class DeductionUs35JSon
                    {
                        public class Section35_1_IJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        public class Section35_1_IiJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        public class Section35_1_IiaJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        public class Section35_1_IiiJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        public class Section35_1_IvJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        public class Section35_2AAJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }

                        public class Section35_2ABJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }

                        public class Section35_CCCJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }

                        public class Section35_CCDJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }

                        public class Totus35JSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        /// <summary>
                        /// The property names, such as Section35_1_iia, become the JSON keys. The
                        /// wrapper class names, such as Section35_1_IiaJSon, differ in case and do
                        /// not affect the output.
                        /// </summary>
                        public Section35_1_IJSon Section35_1_i { get; set; }
                        public Section35_1_IiJSon Section35_1_ii { get; set; }
                        public Section35_1_IiaJSon Section35_1_iia { get; set; }
                        public Section35_1_IiiJSon Section35_1_iii { get; set; }
                        public Section35_1_IvJSon Section35_1_iv { get; set; }
                        public Section35_2AAJSon Section35_2AA { get; set; }
                        public Section35_2ABJSon Section35_2AB { get; set; }
                        public Section35_CCCJSon Section35_CCC { get; set; }
                        public Section35_CCDJSon Section35_CCD { get; set; }
                        /// <summary>
                        /// TotUs35 has the same three fields as each subsection, but nothing here
                        /// adds the subsections up; the caller fills it.
                        /// </summary>
                        public Totus35JSon TotUs35 { get; set; }
                    }
                }
                /// <summary>
                /// Declared at the ITR5Json level rather than inside ScheduleESRJson, so all ten
                /// wrapper classes reach it by simple name.
                /// </summary>
                public class Deductus35JSon
                {
                    /// <summary>
                    /// The three amounts are independent stored values; none is derived from the
                    /// other two here.
                    /// </summary>
                    public long AmtDebPL { get; set; }
                    public long AmtUs35Allowable { get; set; }
                    public long ExcessAmtOverDebPL { get; set; }
                }
                public partial class ScheduleCGJson
                {
                    /// <summary>
                    /// Short-term capital gain block. It groups one object per kind of transfer,
                    /// several aggregate amounts, a flag with an optional UnutilizedCg, and an
                    /// optional NRICgDTAA.
                    /// </summary>
                    public class ShortTermCapGainJSon
                    {
                        /// <summary>
                        /// FullConsideration, NetWorthOfDivision and CapgainonAssets are all stored
                        /// as given; no subtraction happens in this class.
                        /// </summary>
                        public class SlumpSaleInStcgJson
                        {
                            public long FMV11UAEii { get; set; }
                            public long FMV11UAEiii { get; set; }
                            public long FullConsideration { get; set; }
                            public long NetWorthOfDivision { get; set; }
                            public long CapgainonAssets { get; set; }
                        }
                        public class NRITransacSec48DtlJson
                        {
                            public long NRItaxSTTPaid { get; set; }
                            public long NRItaxSTTNotPaid { get; set; }
                        }
                        /// <summary>
                        /// Shares its first eight property names, in the same order, with
                        /// SaleOnOtherAssetsJson. BalanceCG and CapgainonAssets are not computed
                        /// from FullConsideration and DeductSec48 here.
                        /// </summary>
                        public class NRISecur115ADJson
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
                        /// <summary>
                        /// Adds DeemedSTCGDeprAsset and ExemptionOrDednUs54 before CapgainonAssets;
                        /// otherwise it matches NRISecur115ADJson name for name.
                        /// </summary>
                        public class SaleOnOtherAssetsJson
                        {
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public long LossSec94of7Or94of8 { get; set; }
                            public long DeemedSTCGDeprAsset { get; set; }
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                        }
                        public class EquityMFonSTTJson
                        {
                            /// <summary>
                            /// The attribute on the property overrides the serializer's
                            /// NullValueHandling setting, so a null EquityMFonSTTDtls is dropped
                            /// from the entry instead of written as null. MFSectionCode has no such
                            /// attribute and follows the settings in use.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                            public String MFSectionCode { get; set; }
                        }
                        /// <summary>
                        /// Holds its rows in a list. An empty list serializes as [], while a null
                        /// list follows the serializer settings, since the list property has no
                        /// attribute.
                        /// </summary>
                        public class SaleofLandBuildJson
                        {
                            public class SaleofLandBuildDtlsJson
                            {
                                public String DateofPurchase { get; set; }
                                /// <summary>
                                /// Newtonsoft.Json calls a public bool method named ShouldSerialize
                                /// plus the property name before writing that property. Returning
                                /// false for null or "" drops the DateofPurchase key from the row
                                /// entirely. Only writing is affected; reading JSON still sets the
                                /// property normally.
                                /// </summary>
                                public bool ShouldSerializeDateofPurchase()
                                {
                                    if (String.IsNullOrEmpty(DateofPurchase))
                                        return false;
                                    else
                                        return true;
                                }
                                public String DateofSale { get; set; }
                                /// <summary>
                                /// Same convention, applied to DateofSale. For example, null or ""
                                /// writes no key, while any other string, including a single space,
                                /// is written as is, because IsNullOrEmpty does not trim.
                                /// </summary>
                                public bool ShouldSerializeDateofSale()
                                {
                                    if (String.IsNullOrEmpty(DateofSale))
                                        return false;
                                    else
                                        return true;
                                }
                                /// <summary>
                                /// These amounts are independent stored values. TotalDedn, Balance
                                /// and CapgainonAssets are not computed from FullConsideration,
                                /// AquisitCost, ImproveCost or ExpOnTrans here.
                                /// </summary>
                                public long FullConsideration { get; set; }
                                public long PropertyValuation { get; set; }
                                public long FullConsideration50C { get; set; }
                                public long Reduction48iii { get; set; }
                                public long AquisitCost { get; set; }
                                public long ImproveCost { get; set; }
                                public long ExpOnTrans { get; set; }
                                public long TotalDedn { get; set; }
                                public long Balance { get; set; }
                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                public long CapgainonAssets { get; set; }
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                            }
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        }
                        /// <summary>
                        /// NullValueHandling.Ignore on this property means a block with no
                        /// SaleofLandBuild omits that key whatever the serializer settings. The
                        /// block properties that follow have no attribute.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SaleofLandBuildJson SaleofLandBuild { get; set; }
                        public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }
                        /// <summary>
                        /// Unlike the single-object blocks around it, this is a list, so several
                        /// EquityMFonSTTJson entries can be carried, each with its own
                        /// MFSectionCode.
                        /// </summary>
                        public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                        public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                        public NRISecur115ADJson NRISecur115AD { get; set; }
                        public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }
                        /// <summary>
                        /// UnutilizedStcgFlag has no attribute or ShouldSerialize method, while
                        /// UnutilizedCg below is dropped when null. No code here ties the two
                        /// together, so the caller decides whether a flag goes with a filled
                        /// UnutilizedCg.
                        /// </summary>
                        public String UnutilizedStcgFlag { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UnutilizedCgJson UnutilizedCg { get; set; }
                        /// <summary>
                        /// The deemed, pass-through and DTAA amounts through TotalSTCG are plain
                        /// longs defaulting to 0. None is derived from the objects above, so
                        /// TotalSTCG matches its parts only if the filling code makes it.
                        /// </summary>
                        public long AmtDeemedStcg { get; set; }
                        public long AmtDeemedStcg45iv { get; set; }
                        public long TotalAmtDeemedStcg { get; set; }
                        public long PassThrIncNatureSTCG { get; set; }
                        public long PassThrIncNatureSTCG15Per { get; set; }
                        public long PassThrIncNatureSTCG30Per { get; set; }
                        public long PassThrIncNatureSTCGAppRate { get; set; }
                        /// <summary>
                        /// Like SaleofLandBuild and UnutilizedCg, NRICgDTAA is omitted when null
                        /// regardless of serializer settings.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRICgDTAAJson NRICgDTAA { get; set; }
                        public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                        public long TotalAmtTaxUsDTAAStcg { get; set; }
                        public long TotalSTCG { get; set; }

                    }

                    public partial class LongTermCapGainJson
                    {
                        /// <summary>
                        /// As in the short-term block, a null SaleofLandBuild is left out of the
                        /// long-term JSON rather than written as null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SaleofLandBuildJson SaleofLandBuild { get; set; }
                        public SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }
                        public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                        public Proviso112ApplicableJson Proviso112Applicable { get; set; }
                        public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                        public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                        public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                        public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                        public SaleofAssetNAJson SaleofAssetNA { get; set; }
                        /// <summary>
                        /// The flag string has no null rule of its own, while UnutilizedCg is
                        /// omitted when null, matching the short-term pairing.
                        /// </summary>
                        public String UnutilizedLtcgFlag { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UnutilizedCgJson UnutilizedCg { get; set; }
                        /// <summary>
                        /// Stored values defaulting to 0. TotalAmtDeemedLtcg is not computed from
                        /// AmtDeemedLtcg and AmtDeemedLtcg45iv here.
                        /// </summary>
                        public long AmtDeemedLtcg { get; set; }
                        public long AmtDeemedLtcg45iv { get; set; }
                        public long TotalAmtDeemedLtcg { get; set; }
                        public long PassThrIncNatureLTCG { get; set; }
                        public long PassThrIncNatureLTCGUs112A { get; set; }
                        public long PassThrIncNatureLTCG10Per { get; set; }
                        public long PassThrIncNatureLTCG20Per { get; set; }

                    }
                    public ShortTermCapGainJSon ShortTermCapGain { get; set; }
                    public LongTermCapGainJson LongTermCapGain { get; set; }
                    /// <summary>
                    /// SumOfCGIncm and IncChargeableHeadCapGain sit beside the gain blocks and
                    /// IncmFromVDATrnsf as stored values. Nothing here adds TotalSTCG or any
                    /// long-term figure into them.
                    /// </summary>
                    public long SumOfCGIncm { get; set; }
                    public long IncmFromVDATrnsf { get; set; }
                    public long IncChargeableHeadCapGain { get; set; }
                    /// <summary>
                    /// DeducClaimInfo is the only ScheduleCGJson-level object that is omitted when
                    /// null. CurrYrLosses and AccruOrRecOfCG have no attribute and follow the
                    /// serializer settings.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeducClaimInfoJson DeducClaimInfo { get; set; }
                    public CurrYrLossesJson CurrYrLosses { get; set; }
                    public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                }
            }
        }
    }
}

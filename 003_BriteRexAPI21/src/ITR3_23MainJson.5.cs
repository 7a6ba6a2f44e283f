/*
 * Defines nested data classes with no logic that Newtonsoft.Json reads and writes as the
 * ScheduleDOA, ScheduleDEP, ScheduleDCG, ScheduleESR and ScheduleCGFor23 parts of the ITRJSon tree
 * inside ITR3_23MainJson. Data moves only through the serializer. Each property name becomes a
 * JSON key, each nested class a nested object, and each List a JSON array, so renaming a property
 * changes the document's shape. Shared leaf classes such as DepreciationDetailDOAJson and
 * Deductus35JSon appear under many parents, so editing one changes every place that embeds it.
 * Partial declarations are merged by the compiler into one type, so a class's JSON shape is the
 * union of all its parts.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleDOAJSon
            {
                public partial class BuildingJSon
                {
                    /// <summary>
                    /// Rate5JSon, Rate10JSon and Rate40JSon have the same shape but are separate
                    /// types, so an instance of one cannot be assigned where another is expected.
                    /// Data must be copied through DepreciationDetail instead.
                    /// </summary>
                    public class Rate5JSon
                    {
                        /// <summary>
                        /// A newly constructed wrapper leaves DepreciationDetail null, so readers
                        /// must check it or set it first. With default serializer settings, an
                        /// unset value is written as "DepreciationDetail": null rather than left
                        /// out.
                        /// </summary>
                        public ITR3_23MainJson.ITRJSon.ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }

                    public class Rate10JSon
                    {
                        public ITR3_23MainJson.ITRJSon.ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }

                    public class Rate40JSon
                    {
                        public ITR3_23MainJson.ITRJSon.ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                }


                /// <summary>
                /// Holds a single rate wrapper. The nesting puts the detail object two levels down,
                /// under the keys Rate10 then DepreciationDetail.
                /// </summary>
                public class FurniturefittingsJSon
                {
                    /// <summary>
                    /// This Rate10JSon is a different type from BuildingJSon.Rate10JSon even though
                    /// the name and members match. The fully qualified type on the Rate10 property
                    /// below is what selects this one.
                    /// </summary>
                    public class Rate10JSon
                    {
                        public ITR3_23MainJson.ITRJSon.ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }

                    public ITR3_23MainJson.ITRJSon.ScheduleDOAJSon.FurniturefittingsJSon.Rate10JSon Rate10 { get; set; }
                }


                /// <summary>
                /// Built the same way as FurniturefittingsJSon, with one rate wrapper whose only
                /// member is the shared depreciation detail.
                /// </summary>
                public class IntangibleassetsJSon
                {
                    public class Rate25JSon
                    {
                        public ITR3_23MainJson.ITRJSon.ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }

                    public ITR3_23MainJson.ITRJSon.ScheduleDOAJSon.IntangibleassetsJSon.Rate25JSon Rate25 { get; set; }
                }


                /// <summary>
                /// Same layout again: the JSON key Rate20 holds an object whose DepreciationDetail
                /// holds the sixteen figures.
                /// </summary>
                public class ShipsJSon
                {
                    public class Rate20JSon
                    {
                        public ITR3_23MainJson.ITRJSon.ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }

                    public ITR3_23MainJson.ITRJSon.ScheduleDOAJSon.ShipsJSon.Rate20JSon Rate20 { get; set; }
                }


                /// <summary>
                /// Every rate wrapper in ScheduleDOAJSon points at this one class, so adding or
                /// renaming a field here changes the JSON under every asset block and rate at once.
                /// No field is computed from another in this class; TotalDepreciation or WDVLastDay
                /// holds exactly what the caller stores.
                /// </summary>
                public class DepreciationDetailDOAJson
                {
                    /// <summary>
                    /// All sixteen members are long, so only whole numbers fit. A key missing on
                    /// read leaves 0, and every field is written on output even when it is 0. A
                    /// JSON null for any of these fields cannot be stored in a long, and the
                    /// Newtonsoft deserializer reports it as an error.
                    /// </summary>
                    public long WDVFirstDay { get; set; }

                    public long AdditionsGrThan180Days { get; set; }

                    public long RealizationTotalPeriod { get; set; }

                    public long FullRateDeprAmt { get; set; }

                    public long AdditionsLessThan180Days { get; set; }

                    public long RealizationPeriodLessThan180days { get; set; }

                    public long HalfRateDeprAmt { get; set; }

                    public long DepreciationAtFullRate { get; set; }

                    public long DepreciationAtHalfRate { get; set; }

                    public long TotalDepreciation { get; set; }

                    /// <summary>
                    /// Use the name as it stands. The underscore in DepDisAllowUs38_2 is part of
                    /// the JSON key, so the serializer writes DepDisAllowUs38_2 exactly.
                    /// </summary>
                    public long DepDisAllowUs38_2 { get; set; }

                    public long NetAggregateDepreciation { get; set; }

                    public long ProportionateAggDepreciation { get; set; }

                    public long ExpdrOnTrforSaleAsset { get; set; }

                    public long CapGainUs50 { get; set; }

                    /// <summary>
                    /// Declared last, so under normal reflection order it is written after the
                    /// other fifteen fields. Readers match keys by name, not position.
                    /// </summary>
                    public long WDVLastDay { get; set; }
                }

            }

            /// <summary>
            /// Wraps a single summary object, so the JSON nests as SummaryFromDeprSch, then the
            /// per-asset summaries inside it.
            /// </summary>
            public class ScheduleDEPJSon
            {
                /// <summary>
                /// Null unless set. Under default settings it is written as "SummaryFromDeprSch":
                /// null instead of being omitted.
                /// </summary>
                public ITR3_23MainJson.ITRJSon.SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
            }

            /// <summary>
            /// Plant and machinery and buildings get objects broken down by block, while furniture,
            /// intangible assets and ships are single long totals.
            /// </summary>
            public class SummaryfromdeprschJSon
            {
                public ITR3_23MainJson.ITRJSon.PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }

                public ITR3_23MainJson.ITRJSon.BuildingsummaryJSon BuildingSummary { get; set; }

                /// <summary>
                /// These three plain totals take 0 when absent on read, unlike the two
                /// object-valued summaries above, which stay null.
                /// </summary>
                public long FurnitureSummary { get; set; }

                public long IntangibleAssetSummary { get; set; }

                public long ShipsSummary { get; set; }

                /// <summary>
                /// A stored value. Nothing here adds it up from PlantMachinerySummary,
                /// BuildingSummary and the three plain totals.
                /// </summary>
                public long TotalDepreciation { get; set; }
            }

            /// <summary>
            /// Holds four block totals plus TotPlntMach. TotPlntMach is not derived from the four
            /// blocks by this class.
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
            /// Holds three block totals plus TotBuildng. The key is spelled TotBuildng exactly as
            /// the property is named.
            /// </summary>
            public class BuildingsummaryJSon
            {
                public long DeprBlockTot5Percent { get; set; }

                public long DeprBlockTot10Percent { get; set; }

                public long DeprBlockTot40Percent { get; set; }

                public long TotBuildng { get; set; }
            }

            /// <summary>
            /// Has the same structure as ScheduleDEPJSon but uses its own key,
            /// SummaryFromDeprSchCG, and its own nested types. Values cannot be moved between the
            /// two by assigning objects; they must be copied field by field.
            /// </summary>
            public class ScheduleDCGJson
            {
                public ITR3_23MainJson.ITRJSon.SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
            }

            /// <summary>
            /// Mirrors SummaryfromdeprschJSon member for member, except that the two object-valued
            /// summaries point at the CG-specific classes below.
            /// </summary>
            public class SummaryfromdeprschcgJSon
            {
                public ITR3_23MainJson.ITRJSon.PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }

                public ITR3_23MainJson.ITRJSon.BuildingsummarycgJSon BuildingSummaryCG { get; set; }

                public long FurnitureSummary { get; set; }

                public long IntangibleAssetSummary { get; set; }

                public long ShipsSummary { get; set; }

                public long TotalDepreciation { get; set; }
            }

            /// <summary>
            /// Identical in fields to PlantmachinerysummaryJSon, but a separate type. It is reached
            /// through the key PlantMachinerySummaryCG.
            /// </summary>
            public class PlantmachinerysummarycgJSon
            {
                public long DeprBlockTot15Percent { get; set; }

                public long DeprBlockTot30Percent { get; set; }

                public long DeprBlockTot40Percent { get; set; }

                public long DeprBlockTot45Percent { get; set; }

                public long TotPlntMach { get; set; }
            }

            /// <summary>
            /// Identical in fields to BuildingsummaryJSon, but a separate type. It is reached
            /// through the key BuildingSummaryCG.
            /// </summary>
            public class BuildingsummarycgJSon
            {
                public long DeprBlockTot5Percent { get; set; }

                public long DeprBlockTot10Percent { get; set; }

                public long DeprBlockTot40Percent { get; set; }

                public long TotBuildng { get; set; }
            }

            /// <summary>
            /// DeductionUs35JSon is nested inside this class, which is why its fully qualified name
            /// repeats ScheduleESRJSon.
            /// </summary>
            public class ScheduleESRJSon
            {
                public ITR3_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon DeductionUs35 { get; set; }

                /// <summary>
                /// Ten wrapper classes follow, each with a single DeductUs35 property of the shared
                /// Deductus35JSon type. This gives one JSON object per section plus one for the
                /// total.
                /// </summary>
                public class DeductionUs35JSon
                {
                    public class Section35_1_IJSon
                    {
                        public ITR3_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Section35_1_IiJSon
                    {
                        public ITR3_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Section35_1_IiaJSon
                    {
                        public ITR3_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Section35_1_IiiJSon
                    {
                        public ITR3_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Section35_1_IvJSon
                    {
                        public ITR3_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Section35_2AAJSon
                    {
                        public ITR3_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Section35_2ABJSon
                    {
                        public ITR3_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Section35_CCCJSon
                    {
                        public ITR3_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Section35_CCDJSon
                    {
                        public ITR3_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    /// <summary>
                    /// The total is stored in its own wrapper like the sections. No code here sums
                    /// the nine section values into it.
                    /// </summary>
                    public class Totus35JSon
                    {
                        public ITR3_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    /// <summary>
                    /// Keys come from property names, not class names, so this one is written as
                    /// Section35_1_i with a lowercase suffix, while its class is Section35_1_IJSon.
                    /// </summary>
                    public ITR3_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_1_IJSon Section35_1_i { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_1_IiJSon Section35_1_ii { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_1_IiaJSon Section35_1_iia { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_1_IiiJSon Section35_1_iii { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_1_IvJSon Section35_1_iv { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_2AAJSon Section35_2AA { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_2ABJSon Section35_2AB { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_CCCJSon Section35_CCC { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_CCDJSon Section35_CCD { get; set; }

                    /// <summary>
                    /// Like the other nine properties, this one is null until assigned, and under
                    /// default settings a null is written as null rather than dropped.
                    /// </summary>
                    public ITR3_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Totus35JSon TotUs35 { get; set; }
                }
            }

            /// <summary>
            /// Holds three long figures shared by all ten section wrappers. ExcessAmtOverDebPL is
            /// stored as given, not computed from AmtDebPL and AmtUs35Allowable.
            /// </summary>
            public class Deductus35JSon
            {
                public long AmtDebPL { get; set; }

                public long AmtUs35Allowable { get; set; }

                public long ExcessAmtOverDebPL { get; set; }
            }

            public partial class ScheduleCGFor23JSon
            {
                /// <summary>
                /// The short-term and long-term parts are objects of distinct nested classes, each
                /// with its own SaleofLandBuildJson type despite the matching short name.
                /// </summary>
                public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon ShortTermCapGainFor23 { get; set; }

                public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json LongTermCapGain23 { get; set; }

                /// <summary>
                /// SumOfCGIncm, IncmFromVDATrnsf and TotScheduleCGFor23 are stored values. Nothing
                /// in this class keeps them in step with the nested totals.
                /// </summary>
                public long SumOfCGIncm { get; set; }

                public long IncmFromVDATrnsf { get; set; }

                public long TotScheduleCGFor23 { get; set; }

                /// <summary>
                /// Because of NullValueHandling.Ignore, a null DeducClaimInfo leaves its key out of
                /// the output entirely. A null CurrYrLosses is written as "CurrYrLosses": null,
                /// because that property has no such attribute.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson DeducClaimInfo { get; set; }

                public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.CurrYrLossesJson CurrYrLosses { get; set; }

                public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                public class ShortTermCapGainFor23JSon
                {
                    /// <summary>
                    /// Same rule as DeducClaimInfo: when null, the SaleofLandBuild key is left out,
                    /// whereas a null SlumpSaleInStcg is still written as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.SaleofLandBuildJson SaleofLandBuild { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }

                    /// <summary>
                    /// A null list is written as null, while an empty list is written as []. Each
                    /// element pairs its details object with an MFSectionCode string.
                    /// </summary>
                    public List<ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.EquityMFonSTTJson> EquityMFonSTT { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.NRISecur115ADJson NRISecur115AD { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }

                    /// <summary>
                    /// A plain string with no checks here, so any text, including null, passes
                    /// through unchanged. The related UnutilizedCg object is only written when it
                    /// is not null.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR3_23MainJson.ITRJSon.UnutilizedCgJson UnutilizedCg { get; set; }

                    public long AmtDeemedStcg { get; set; }

                    public long TotalAmtDeemedStcg { get; set; }

                    /// <summary>
                    /// PassThrIncNatureSTCG and its 15Per, 30Per and AppRate split are stored
                    /// separately. No code checks that the split matches the total.
                    /// </summary>
                    public long PassThrIncNatureSTCG { get; set; }

                    public long PassThrIncNatureSTCG15Per { get; set; }

                    public long PassThrIncNatureSTCG30Per { get; set; }

                    public long PassThrIncNatureSTCGAppRate { get; set; }

                    /// <summary>
                    /// Omitted from the output when null, unlike the long totals that follow, which
                    /// are always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR3_23MainJson.ITRJSon.NRICgDTAAJson NRICgDTAA { get; set; }

                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }

                    public long TotalAmtTaxUsDTAAStcg { get; set; }

                    /// <summary>
                    /// TotalSTCG is a stored value, not a sum computed from the sale blocks above.
                    /// </summary>
                    public long TotalSTCG { get; set; }

                    /// <summary>
                    /// The short-term slump sale carries five figures. The long-term version
                    /// further down adds SlumpBalance and an ExemptionOrDednUs54 object.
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
                    /// Holds two long figures split by the STT paid and not-paid cases, using the
                    /// names as given.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }

                        public long NRItaxSTTNotPaid { get; set; }
                    }

                    /// <summary>
                    /// Shares its first nine members with SaleOnOtherAssetsJson, but the two are
                    /// distinct types. Code filling both must set each one separately.
                    /// </summary>
                    public class NRISecur115ADJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }

                        public long FairMrktValueUnqshr { get; set; }

                        public long FullValueConsdSec50CA { get; set; }

                        public long FullValueConsdOthUnqshr { get; set; }

                        public long FullConsideration { get; set; }

                        /// <summary>
                        /// The shared DeductSec48Json object is null until set, and under default
                        /// settings it is written as null when left unset.
                        /// </summary>
                        public ITR3_23MainJson.ITRJSon.DeductSec48Json DeductSec48 { get; set; }

                        public long BalanceCG { get; set; }

                        public long LossSec94of7Or94of8 { get; set; }

                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Adds DeemedStcgOnAssets and an ExemptionOrDednUs54 object to the fields it
                    /// shares with NRISecur115ADJson. Its CapgainonAssets is stored, not computed
                    /// from them.
                    /// </summary>
                    public class SaleOnOtherAssetsJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }

                        public long FairMrktValueUnqshr { get; set; }

                        public long FullValueConsdSec50CA { get; set; }

                        public long FullValueConsdOthUnqshr { get; set; }

                        public long FullConsideration { get; set; }

                        public ITR3_23MainJson.ITRJSon.DeductSec48Json DeductSec48 { get; set; }

                        public long BalanceCG { get; set; }

                        public long LossSec94of7Or94of8 { get; set; }

                        public long DeemedStcgOnAssets { get; set; }

                        public ITR3_23MainJson.ITRJSon.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Each list element pairs a details object with a section code string.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        /// <summary>
                        /// An element with null details is written with only its MFSectionCode key,
                        /// for example {"MFSectionCode": "X"}.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ITR3_23MainJson.ITRJSon.EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }

                        public string MFSectionCode { get; set; }
                    }

                    /// <summary>
                    /// Wraps a list of detail rows, one per property sold. Nothing here requires
                    /// the list to be non-null or non-empty.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        public class SaleofLandBuildDtlsJson
                        {
                            /// <summary>
                            /// Dates are kept as strings with no parsing or format check here, so
                            /// the text the caller stores is what gets written.
                            /// </summary>
                            public string DateofPurchase { get; set; }

                            public string DateofSale { get; set; }

                            public long FullConsideration { get; set; }

                            public long PropertyValuation { get; set; }

                            public long FullConsideration50C { get; set; }

                            public long AquisitCost { get; set; }

                            public long ImproveCost { get; set; }

                            public long ExpOnTrans { get; set; }

                            public long TotalDedn { get; set; }

                            public long Balance { get; set; }

                            /// <summary>
                            /// This short-term row has no NullValueHandling attribute on
                            /// ExemptionOrDednUs54, so a null is written out as null. The long-term
                            /// row drops it instead.
                            /// </summary>
                            public ITR3_23MainJson.ITRJSon.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                            public long CapgainonAssets { get; set; }

                            public ITR3_23MainJson.ITRJSon.TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }

                        /// <summary>
                        /// A null list is written as null and an empty one as []. Row order is kept
                        /// as stored.
                        /// </summary>
                        public List<ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                    }
                }

                public partial class LongTermCapGain23Json
                {
                    /// <summary>
                    /// This SaleofLandBuildJson is LongTermCapGain23Json's own nested class,
                    /// separate from the short-term one. Rows of the two cannot be mixed in one
                    /// list. It is omitted from the output when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.SaleofLandBuildJson SaleofLandBuild { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }

                    /// <summary>
                    /// A list of entries, each carrying one Proviso112SectionCode and one details
                    /// object.
                    /// </summary>
                    public List<ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.Proviso112ApplicableJson> Proviso112Applicable { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.NRIProvisoSec48Json NRIProvisoSec48 { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.NRIOnSec112and115Json NRIOnSec112and115 { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }

                    public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.SaleofAssetNAJson SaleofAssetNA { get; set; }

                    /// <summary>
                    /// An unchecked string like its short-term counterpart. The UnutilizedCg object
                    /// below is only written when set.
                    /// </summary>
                    public string UnutilizedLtcgFlag { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR3_23MainJson.ITRJSon.UnutilizedCgJson UnutilizedCg { get; set; }

                    public long AmtDeemedLtcg { get; set; }

                    public long TotalAmtDeemedLtcg { get; set; }

                    /// <summary>
                    /// The LTCG pass-through total is kept apart from its Us112A, 10Per and 20Per
                    /// parts, and no code ties them together.
                    /// </summary>
                    public long PassThrIncNatureLTCG { get; set; }

                    public long PassThrIncNatureLTCGUs112A { get; set; }

                    public long PassThrIncNatureLTCG10Per { get; set; }

                    public long PassThrIncNatureLTCG20Per { get; set; }

                    /// <summary>
                    /// Omitted from the output when null, the same as NRICgDTAA on the short-term
                    /// side.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR3_23MainJson.ITRJSon.NRICgDTAAJson NRICgDTAA { get; set; }

                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }

                    public long TotalAmtTaxUsDTAALtcg { get; set; }

                    /// <summary>
                    /// TotalLTCG is stored as given, not summed from the sale blocks.
                    /// </summary>
                    public long TotalLTCG { get; set; }

                    /// <summary>
                    /// Adds SlumpBalance and ExemptionOrDednUs54 to the five figures of the
                    /// short-term slump sale. It is still a separate type from SlumpSaleInStcgJson.
                    /// </summary>
                    public class SlumpSaleInLtcgJSon
                    {
                        public long FMV11UAEii { get; set; }

                        public long FMV11UAEiii { get; set; }

                        public long FullConsideration { get; set; }

                        public long NetWorthOfDivision { get; set; }

                        public long SlumpBalance { get; set; }

                        public ITR3_23MainJson.ITRJSon.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Holds five members, with DeductionUs54F as a single long rather than the
                    /// ExemptionOrDednUs54 object used by some other blocks.
                    /// </summary>
                    public class SaleofBondsDebntrJson
                    {
                        public long FullConsideration { get; set; }

                        public ITR3_23MainJson.ITRJSon.DeductSec48Json DeductSec48 { get; set; }

                        public long BalanceCG { get; set; }

                        public long DeductionUs54F { get; set; }

                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// The section code sits beside, not inside, the details object. Serialized,
                    /// each entry looks like {"Proviso112SectionCode": ...,
                    /// "Proviso112Applicabledtls": {...}}.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }

                        public class Proviso112ApplicabledtlsJson
                        {
                            public long FullConsideration { get; set; }

                            public ITR3_23MainJson.ITRJSon.DeductSec48Json DeductSec48 { get; set; }

                            public long BalanceCG { get; set; }

                            public long DeductionUs54F { get; set; }

                            public long CapgainonAssets { get; set; }
                        }

                        public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.Proviso112ApplicableJson.Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                    }

                    /// <summary>
                    /// Has the same three fields as NRISaleOfEquityShareUs112AJson, but the two are
                    /// separate types reached through different keys.
                    /// </summary>
                    public class SaleOfEquityShareUs112AJson
                    {
                        public long BalanceCG { get; set; }

                        public long DeductionUs54F { get; set; }

                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Holds LTCGWithoutBenefit instead of the consideration and DeductSec48
                    /// members the other blocks carry.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        public long LTCGWithoutBenefit { get; set; }

                        public long DeductionUs54F { get; set; }

                        public long BalanceCG { get; set; }
                    }

                    /// <summary>
                    /// Wraps a list of detail rows. Each row carries its own SectionCode string, so
                    /// several codes can appear in one list.
                    /// </summary>
                    public class NRIOnSec112and115Json
                    {
                        public class NRIOnSec112and115DtlsJson
                        {
                            public string SectionCode { get; set; }

                            public long FullValueConsdRecvUnqshr { get; set; }

                            public long FairMrktValueUnqshr { get; set; }

                            public long FullValueConsdSec50CA { get; set; }

                            public long FullValueConsdOthUnqshr { get; set; }

                            public long FullConsideration { get; set; }

                            public ITR3_23MainJson.ITRJSon.DeductSec48Json DeductSec48 { get; set; }

                            public long BalanceCG { get; set; }

                            public long DeductionUs54F { get; set; }

                            public long CapgainonAssets { get; set; }
                        }

                        /// <summary>
                        /// A null list is written as null and an empty one as []. Nothing here
                        /// prevents two rows with the same SectionCode.
                        /// </summary>
                        public List<ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                    }

                    public class NRISaleOfEquityShareUs112AJson
                    {
                        public long BalanceCG { get; set; }

                        public long DeductionUs54F { get; set; }

                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Holds two parallel triplets of sale, deduction and balance, one for
                    /// SpecAsset and one for OtherSpecAsset. The balances are stored, not computed.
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
                    /// Shaped like SaleOnOtherAssetsJson but without LossSec94of7Or94of8 and
                    /// DeemedStcgOnAssets. It remains its own type.
                    /// </summary>
                    public class SaleofAssetNAJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }

                        public long FairMrktValueUnqshr { get; set; }

                        public long FullValueConsdSec50CA { get; set; }

                        public long FullValueConsdOthUnqshr { get; set; }

                        public long FullConsideration { get; set; }

                        public ITR3_23MainJson.ITRJSon.DeductSec48Json DeductSec48 { get; set; }

                        public long BalanceCG { get; set; }

                        public ITR3_23MainJson.ITRJSon.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                        public long CapgainonAssets { get; set; }
                    }

                    public partial class SaleofLandBuildJson
                    {
                        public partial class SaleofLandBuildDtlsJson
                        {
                            /// <summary>
                            /// Unlike the short-term row, this long-term row also carries
                            /// AquisitCostIndex and a CostOfImprovements object, alongside
                            /// ImproveCost.
                            /// </summary>
                            public string DateofPurchase { get; set; }

                            public string DateofSale { get; set; }

                            public long FullConsideration { get; set; }

                            public long PropertyValuation { get; set; }

                            public long FullConsideration50C { get; set; }

                            public long AquisitCost { get; set; }

                            public long ImproveCost { get; set; }

                            /// <summary>
                            /// Stored beside AquisitCost. Nothing here derives one from the other.
                            /// </summary>
                            public long AquisitCostIndex { get; set; }

                            public long ExpOnTrans { get; set; }

                            public long TotalDedn { get; set; }

                            /// <summary>
                            /// A reference-typed property with no NullValueHandling attribute, so
                            /// it is written as null when unset under default settings.
                            /// </summary>
                            public ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson CostOfImprovements { get; set; }

                            public long Balance { get; set; }

                            /// <summary>
                            /// Marked Ignore here, so a null ExemptionOrDednUs54 drops the key from
                            /// long-term rows while short-term rows still write it as null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ITR3_23MainJson.ITRJSon.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        }

                        /// <summary>
                        /// A list of long-term detail rows, with the same null-versus-empty
                        /// behaviour as the short-term SaleofLandBuildDtls list.
                        /// </summary>
                        public List<ITR3_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                    }
                }
            }
        }
    }
}

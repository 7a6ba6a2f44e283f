/*
 * Data classes that Newtonsoft.Json maps to and from the JSON of several return schedules:
 * ScheduleDOA, ScheduleDEP, ScheduleDCG, ScheduleESR and ScheduleCGFor23. They hold no logic. Each
 * class is a tree of auto-properties that a caller builds or reads top-down, from a schedule
 * object through its nested blocks down to leaf amounts. No JsonProperty here sets a name, so
 * every property name is used as its JSON key as it stands, and renaming a property changes the
 * JSON it reads and writes. Amounts are long, so a missing key reads as 0 and an unset amount is
 * written as 0, while nested objects and lists stay null until they are assigned.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System.ComponentModel.DataAnnotations;

namespace BriteRex.API21
{
    public partial class ITR3U_22MainJson
    {
        public partial class ITRJSon
        {

        #region "ScheduleDOA"
       
        /// <summary>
        /// Root of the ScheduleDOA block, with one property per asset class. Every rate sub-block
        /// shares DepreciationDetailDOAJson, but Land carries its own two-value detail.
        /// </summary>
        public class ScheduleDOAJSon
		{
            /// <summary>
            /// Land is the only asset class with no rate sub-block, so its detail sits directly at
            /// Land.DepreciationDetail.
            /// </summary>
            public ScheduleDOAJSon.LandJSon Land { get; set; }

            /// <summary>
            /// Building holds three rate wrappers (5, 10 and 40), and any that are not assigned
            /// stay null.
            /// </summary>
            public ScheduleDOAJSon.BuildingJSon Building { get; set; }

            public ScheduleDOAJSon.FurniturefittingsJSon FurnitureFittings { get; set; }

            public ScheduleDOAJSon.IntangibleassetsJSon IntangibleAssets { get; set; }

            public ScheduleDOAJSon.ShipsJSon Ships { get; set; }

            /// <summary>
            /// Wraps a single detail object; a new LandJSon has a null DepreciationDetail until one
            /// is assigned.
            /// </summary>
            public class LandJSon
            {
                public ScheduleDOAJSon.LandJSon.DepreciationDetailForLandJSon DepreciationDetail { get; set; }
                /// <summary>
                /// Holds only the first-day and last-day values. Land JSON therefore carries these
                /// two keys and none of the sixteen in DepreciationDetailDOAJson; both are 0 when
                /// unset.
                /// </summary>
                public class DepreciationDetailForLandJSon
                {
                    public long WDVFirstDay { get; set; }

                    public long WDVLastDay { get; set; }

                }

            }

            /// <summary>
            /// Each rate is its own wrapper class holding one DepreciationDetail, so a value sits
            /// at a path such as Building.Rate5.DepreciationDetail.WDVFirstDay.
            /// </summary>
            public class BuildingJSon
            {
                public ScheduleDOAJSon.BuildingJSon.Rate5JSon Rate5 { get; set; }
                /// <summary>
                /// The qualified name selects BuildingJSon.Rate10JSon. FurniturefittingsJSon
                /// declares its own Rate10JSon with the same shape, but the two are distinct types
                /// and cannot be assigned to each other.
                /// </summary>
                public ScheduleDOAJSon.BuildingJSon.Rate10JSon Rate10 { get; set; }
                public ScheduleDOAJSon.BuildingJSon.Rate40JSon Rate40 { get; set; }

                /// <summary>
                /// Rate5JSon, Rate10JSon and Rate40JSon have identical contents; only the property
                /// that holds them, and so the JSON key, tells the rates apart.
                /// </summary>
                public class Rate5JSon
                {
                    public ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                }
                public class Rate10JSon
                {
                    public ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                }
                public class Rate40JSon
                {
                    public ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                }

            }

            /// <summary>
            /// Furniture and fittings have a single rate block, Rate10.
            /// </summary>
            public class FurniturefittingsJSon
            {
                public ScheduleDOAJSon.FurniturefittingsJSon.Rate10JSon Rate10 { get; set; }
                /// <summary>
                /// A separate type from BuildingJSon.Rate10JSon, though it has the same single
                /// DepreciationDetail member.
                /// </summary>
                public class Rate10JSon
                {
                    public ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                }
            }

            /// <summary>
            /// Intangible assets have only the Rate25 block.
            /// </summary>
            public class IntangibleassetsJSon
            {
                public ScheduleDOAJSon.IntangibleassetsJSon.Rate25JSon Rate25 { get; set; }
                public class Rate25JSon
                {
                    public ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                }
            }

            /// <summary>
            /// Ships have only the Rate20 block.
            /// </summary>
            public class ShipsJSon
            {
                public ScheduleDOAJSon.ShipsJSon.Rate20JSon Rate20 { get; set; }
                public class Rate20JSon
                {
                    public ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                }
            }

            /// <summary>
            /// Shared detail for every rate block under Building, FurnitureFittings,
            /// IntangibleAssets and Ships. All sixteen fields are stored as given, and none is
            /// computed from another here. For example, a new DepreciationDetailDOAJson()
            /// serializes sixteen keys, all with the value 0.
            /// </summary>
            public class DepreciationDetailDOAJson
            {

                public long WDVFirstDay { get; set; }

                /// <summary>
                /// Paired with AdditionsLessThan180Days below. Both are independent stored amounts,
                /// and nothing here checks them against each other.
                /// </summary>
                public long AdditionsGrThan180Days { get; set; }

                public long RealizationTotalPeriod { get; set; }

                public long FullRateDeprAmt { get; set; }

                public long AdditionsLessThan180Days { get; set; }

                public long RealizationPeriodLessThan180days { get; set; }

                public long HalfRateDeprAmt { get; set; }

                /// <summary>
                /// DepreciationAtFullRate and DepreciationAtHalfRate are kept apart from
                /// FullRateDeprAmt and HalfRateDeprAmt. Each of these is set separately by whoever
                /// fills the object.
                /// </summary>
                public long DepreciationAtFullRate { get; set; }

                public long DepreciationAtHalfRate { get; set; }

                /// <summary>
                /// Stored, not summed. Setting DepreciationAtFullRate to 800 and
                /// DepreciationAtHalfRate to 200 leaves this at 0 until it is assigned.
                /// </summary>
                public long TotalDepreciation { get; set; }

                /// <summary>
                /// The JSON key keeps the underscore exactly as written, "DepDisAllowUs38_2".
                /// </summary>
                public long DepDisAllowUs38_2 { get; set; }

                public long NetAggregateDepreciation { get; set; }

                public long ProportionateAggDepreciation { get; set; }

                public long ExpdrOnTrforSaleAsset { get; set; }

                public long CapGainUs50 { get; set; }

                /// <summary>
                /// The closing value is stored as given; it is not derived from WDVFirstDay, the
                /// additions or the depreciation amounts.
                /// </summary>
                public long WDVLastDay { get; set; }

            }

        }
        #endregion

        #region "ScheduleDEP"

        /// <summary>
        /// ScheduleDEP is a single-property wrapper, so its JSON nests everything under one
        /// SummaryFromDeprSch key.
        /// </summary>
        public class ScheduleDEPJSon
        {
            /// <summary>
            /// The JSON key comes from the property name SummaryFromDeprSch, not from the
            /// differently cased class name SummaryfromdeprschJSon.
            /// </summary>
            public ITR3U_22MainJson.ITRJSon.SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
        }

        /// <summary>
        /// Plant and machinery and buildings are sub-objects with per-rate totals. Furniture,
        /// intangible assets and ships are single long totals here, unlike their object blocks in
        /// ScheduleDOA.
        /// </summary>
        public class SummaryfromdeprschJSon
        {
            public ITR3U_22MainJson.ITRJSon.PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }

            public ITR3U_22MainJson.ITRJSon.BuildingsummaryJSon BuildingSummary { get; set; }

            public long FurnitureSummary { get; set; }

            public long IntangibleAssetSummary { get; set; }

            public long ShipsSummary { get; set; }
            /* Deduct u/s 38(1)(i) */
            public long TotalDepreciation { get; set; }

        }

        /// <summary>
        /// Four per-rate totals plus TotPlntMach. The total is stored rather than summed, so
        /// setting 1000 for the 15% block and 500 for the 30% block still leaves TotPlntMach at 0
        /// until it is set.
        /// </summary>
        public class PlantmachinerysummaryJSon
        {
            /*15% */
            public long DeprBlockTot15Percent { get; set; }
            /* 30%*/
            public long DeprBlockTot30Percent { get; set; }
            /* 40% */
            public long DeprBlockTot40Percent { get; set; }
            /* 45% */
            public long DeprBlockTot45Percent { get; set; }
            /* Total */
            public long TotPlntMach { get; set; }
        }

        /// <summary>
        /// Three per-rate building totals plus TotBuildng, which is stored as given just like
        /// TotPlntMach.
        /// </summary>
        public class BuildingsummaryJSon
        {
            /*5% */
            public long DeprBlockTot5Percent { get; set; }
            /* 10%*/
            public long DeprBlockTot10Percent { get; set; }
            /*40%*/
            public long DeprBlockTot40Percent { get; set; }
            /* Total */
            public long TotBuildng { get; set; }
        }

        #endregion

        #region "ScheduleDCG"

        /// <summary>
        /// Mirrors ScheduleDEP but uses its own types, and its keys end in CG. With Newtonsoft's
        /// default settings, reading ScheduleDEP JSON into this type leaves SummaryFromDeprSchCG
        /// null, because the unknown keys are skipped.
        /// </summary>
        public class ScheduleDCGJson
        {
            public ITR3U_22MainJson.ITRJSon.SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
        }

        /// <summary>
        /// Has the same members as SummaryfromdeprschJSon, except that the two nested summaries use
        /// the CG types and keys.
        /// </summary>
        public class SummaryfromdeprschcgJSon
        {
            /// <summary>
            /// The key is PlantMachinerySummaryCG, so JSON written with the key
            /// PlantMachinerySummary does not bind here.
            /// </summary>
            public ITR3U_22MainJson.ITRJSon.PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }

            public ITR3U_22MainJson.ITRJSon.BuildingsummarycgJSon BuildingSummaryCG { get; set; }

            public long FurnitureSummary { get; set; }

            public long IntangibleAssetSummary { get; set; }

            public long ShipsSummary { get; set; }
            /*Deduct u/s 38(1)(i)*/
            public long TotalDepreciation { get; set; }


        }

        /// <summary>
        /// A field-for-field copy of PlantmachinerysummaryJSon, kept as a separate type so the CG
        /// summary can be handled on its own.
        /// </summary>
        public class PlantmachinerysummarycgJSon
        {
            /*15% */
            public long DeprBlockTot15Percent { get; set; }
            /* 30%*/
            public long DeprBlockTot30Percent { get; set; }
            /*40% */
            public long DeprBlockTot40Percent { get; set; }
            /* 45% */
            public long DeprBlockTot45Percent { get; set; }
            /* Total */
            public long TotPlntMach { get; set; }
        }

        /// <summary>
        /// A field-for-field copy of BuildingsummaryJSon; TotBuildng is stored, not derived.
        /// </summary>
        public class BuildingsummarycgJSon
        {
            /*5% */
            public long DeprBlockTot5Percent { get; set; }
            /* 10%*/
            public long DeprBlockTot10Percent { get; set; }
            /* 40%*/
            public long DeprBlockTot40Percent { get; set; }
            /* Total */
            public long TotBuildng { get; set; }
        }

        #endregion

        #region "ScheduleESR"

        /// <summary>
        /// ScheduleESR holds one DeductionUs35 tree. A value path runs ScheduleESR, then
        /// DeductionUs35, then Section35_1_i, then DeductUs35, then AmtDebPL.
        /// </summary>
        public class ScheduleESRJSon
        {
            public ScheduleESRJSon.DeductionUs35JSon DeductionUs35 { get; set; }

            /// <summary>
            /// Has nine per-section wrappers plus TotUs35, and each wraps one Deductus35JSon under
            /// the key DeductUs35.
            /// </summary>
            public class DeductionUs35JSon
            {
                /// <summary>
                /// Property names such as Section35_1_i differ in case from their class names, such
                /// as Section35_1_IJSon; the property name is what appears in the JSON.
                /// </summary>
                public ScheduleESRJSon.DeductionUs35JSon.Section35_1_IJSon Section35_1_i { get; set; }
                public ScheduleESRJSon.DeductionUs35JSon.Section35_1_IiJSon Section35_1_ii { get; set; }
                public ScheduleESRJSon.DeductionUs35JSon.Section35_1_IiaJSon Section35_1_iia { get; set; }
                public ScheduleESRJSon.DeductionUs35JSon.Section35_1_IiiJSon Section35_1_iii { get; set; }
                public ScheduleESRJSon.DeductionUs35JSon.Section35_1_IvJSon Section35_1_iv { get; set; }
                public ScheduleESRJSon.DeductionUs35JSon.Section35_2AAJSon Section35_2AA { get; set; }
                public ScheduleESRJSon.DeductionUs35JSon.Section35_2ABJSon Section35_2AB { get; set; }
                public ScheduleESRJSon.DeductionUs35JSon.Section35_CCCJSon Section35_CCC { get; set; }
                public ScheduleESRJSon.DeductionUs35JSon.Section35_CCDJSon Section35_CCD { get; set; }
                /// <summary>
                /// Has the same shape as the section entries. Nothing here adds the sections into
                /// it, so it must be filled explicitly.
                /// </summary>
                public ScheduleESRJSon.DeductionUs35JSon.Totus35JSon TotUs35 { get; set; }

                /// <summary>
                /// The wrappers from here down to Section35_CCDJSon differ only by type name; each
                /// exists so that its section gets its own JSON key.
                /// </summary>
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

                /// <summary>
                /// The wrapper for the total uses the same Deductus35JSon leaf as the sections.
                /// </summary>
                public class Totus35JSon
                {
                    public Deductus35JSon DeductUs35 { get; set; }
                }

            }
        }

        /// <summary>
        /// A leaf of three amounts shared by every DeductionUs35 entry. ExcessAmtOverDebPL is
        /// stored as given and is not computed from the other two.
        /// </summary>
        public class Deductus35JSon
        {
            public long AmtDebPL { get; set; }

            public long AmtUs35Allowable { get; set; }

            public long ExcessAmtOverDebPL { get; set; }
        }
        #endregion

        #region "Capital Gains"

        /* Short term capital assets 111A*/
        public partial class ScheduleCGFor23JSon
        {
            /// <summary>
            /// Holds the short-term half of the capital gains tree; it stays null until assigned.
            /// </summary>
            public ScheduleCGFor23JSon.ShortTermCapGainFor23JSon ShortTermCapGainFor23 { get; set; }

            public ScheduleCGFor23JSon.LongTermCapGain23Json LongTermCapGain23 { get; set; }

            /// <summary>
            /// The grand total is stored as given; it is not added up from TotalSTCG and TotalLTCG
            /// here.
            /// </summary>
            public long TotScheduleCGFor23 { get; set; }

            /// <summary>
            /// Because of NullValueHandling.Ignore, a null DeducClaimInfo is left out of the
            /// output, and an explicit null in the input leaves the property as it was.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleCGFor23JSon.DeducClaimInfoJson DeducClaimInfo { get; set; }

            /// <summary>
            /// There is no Ignore attribute here, so a null CurrYrLosses is written or skipped as
            /// the serializer's settings decide.
            /// </summary>
            public ScheduleCGFor23JSon.CurrYrLossesJson CurrYrLosses { get; set; }

            public ScheduleCGFor23JSon.AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

            /// <summary>
            /// Short-term capital gain blocks. Each kind of sale has its own nested type, and the
            /// totals at the end are stored, not derived.
            /// </summary>
            public class ShortTermCapGainFor23JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.SaleofLandBuildJson SaleofLandBuild { get; set; }

                public ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }

                /// <summary>
                /// A list, so the JSON holds an array with one entry per item. Under default
                /// settings a null list is written as null and an empty list as [].
                /// </summary>
                public List<ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.EquityMFonSTTJson> EquityMFonSTT { get; set; }

                public ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }

                public ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.NRISecur115ADJson NRISecur115AD { get; set; }

                public ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }

                /// <summary>
                /// A free-text flag. Nothing here ties its value to whether UnutilizedCg below is
                /// set.
                /// </summary>
                public string UnutilizedStcgFlag { get; set; }

                /// <summary>
                /// Left out of the output when null, so setting the flag without this object still
                /// writes the flag alone.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }

                public long AmtDeemedStcg { get; set; }

                public long TotalAmtDeemedStcg { get; set; }

                /// <summary>
                /// The overall pass-through amount and its three parts at 15%, 30% and the
                /// applicable rate are independent fields, and no check links them.
                /// </summary>
                public long PassThrIncNatureSTCG { get; set; }
                
                public long PassThrIncNatureSTCG15Per { get; set; }

                public long PassThrIncNatureSTCG30Per { get; set; }

                public long PassThrIncNatureSTCGAppRate { get; set; }

                /// <summary>
                /// Left out of the output when null, as with UnutilizedCg.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR3U_22MainJson.ITRJSon.NRICgDTAAJson NRICgDTAA { get; set; }

                public long TotalAmtNotTaxUsDTAAStcg { get; set; }

                public long TotalAmtTaxUsDTAAStcg { get; set; }

                /// <summary>
                /// Stored as given; none of the blocks above are summed into it.
                /// </summary>
                public long TotalSTCG { get; set; }

                /// <summary>
                /// Five stored amounts. CapgainonAssets is not derived from FullConsideration and
                /// NetWorthOfDivision here.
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
                /// Two plain amounts that split by the names' STT paid and not-paid cases.
                /// </summary>
                public class NRITransacSec48DtlJson
                {
                    public long NRItaxSTTPaid { get; set; }

                    public long NRItaxSTTNotPaid { get; set; }
                }

                /// <summary>
                /// Has the same leading fields as SaleOnOtherAssetsJson, but not DeemedStcgOnAssets
                /// or ExemptionOrDednUs54.
                /// </summary>
                public class NRISecur115ADJson
                {
                    public long FullValueConsdRecvUnqshr { get; set; }

                    public long FairMrktValueUnqshr { get; set; }

                    public long FullValueConsdSec50CA { get; set; }

                    public long FullValueConsdOthUnqshr { get; set; }

                    public long FullConsideration { get; set; }

                    public ITR3U_22MainJson.ITRJSon.DeductSec48Json DeductSec48 { get; set; }

                    public long BalanceCG { get; set; }

                    public long LossSec94of7Or94of8 { get; set; }

                    public long CapgainonAssets { get; set; }
                }

                /// <summary>
                /// The consideration breakdown feeds FullConsideration, then DeductSec48, then
                /// BalanceCG, but every step is a stored value that is never computed here.
                /// </summary>
                public class SaleOnOtherAssetsJson
                {
                    public long FullValueConsdRecvUnqshr { get; set; }

                    public long FairMrktValueUnqshr { get; set; }

                    public long FullValueConsdSec50CA { get; set; }

                    public long FullValueConsdOthUnqshr { get; set; }

                    public long FullConsideration { get; set; }

                    public ITR3U_22MainJson.ITRJSon.DeductSec48Json DeductSec48 { get; set; }

                    public long BalanceCG { get; set; }

                    public long LossSec94of7Or94of8 { get; set; }

                    public long DeemedStcgOnAssets { get; set; }

                    public ITR3U_22MainJson.ITRJSon.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                    public long CapgainonAssets { get; set; }
                }

                /// <summary>
                /// Each list entry pairs a section code with its details. The details are left out
                /// of the output when null, so an entry may carry only MFSectionCode.
                /// </summary>
                public class EquityMFonSTTJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR3U_22MainJson.ITRJSon.EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }

                    public string MFSectionCode { get; set; }

                }

                /// <summary>
                /// Holds a list of per-property entries; an unassigned list stays null.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    public List<ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                    public class SaleofLandBuildDtlsJson
                    {
                        /// <summary>
                        /// Dates are kept as text, and no format is parsed or checked by this
                        /// class.
                        /// </summary>
                        public string DateofPurchase { get; set; }

                        public string DateofSale { get; set; }

                        public long FullConsideration { get; set; }

                        public long PropertyValuation { get; set; }

                        public long FullConsideration50C { get; set; }

                        public long AquisitCost { get; set; }

                        public long ImproveCost { get; set; }

                        public long ExpOnTrans { get; set; }

                        /// <summary>
                        /// Stored as given; it is not the sum of AquisitCost, ImproveCost and
                        /// ExpOnTrans.
                        /// </summary>
                        public long TotalDedn { get; set; }

                        /// <summary>
                        /// Balance and CapgainonAssets are stored separately from the figures they
                        /// relate to.
                        /// </summary>
                        public long Balance { get; set; }

                        public ITR3U_22MainJson.ITRJSon.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                        public long CapgainonAssets { get; set; }

                        public ITR3U_22MainJson.ITRJSon.TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                    }

                }
            }

            /*Long term capital assets 112A 112*/

            public partial class LongTermCapGain23Json
            {
                /// <summary>
                /// Left out of the output when null, as for the short-term SaleofLandBuild.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCGFor23JSon.LongTermCapGain23Json.SaleofLandBuildJson SaleofLandBuild { get; set; }

                public ScheduleCGFor23JSon.LongTermCapGain23Json.SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }

                public ScheduleCGFor23JSon.LongTermCapGain23Json.SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }

                /// <summary>
                /// A list in which each item carries a Proviso112SectionCode and one details
                /// object.
                /// </summary>
                public List<ScheduleCGFor23JSon.LongTermCapGain23Json.Proviso112ApplicableJson> Proviso112Applicable { get; set; }

                public ScheduleCGFor23JSon.LongTermCapGain23Json.SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }

                public ScheduleCGFor23JSon.LongTermCapGain23Json.NRIProvisoSec48Json NRIProvisoSec48 { get; set; }

                public ScheduleCGFor23JSon.LongTermCapGain23Json.NRIOnSec112and115Json NRIOnSec112and115 { get; set; }

                public ScheduleCGFor23JSon.LongTermCapGain23Json.NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }

                public ScheduleCGFor23JSon.LongTermCapGain23Json.NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }

                public ScheduleCGFor23JSon.LongTermCapGain23Json.SaleofAssetNAJson SaleofAssetNA { get; set; }

                /// <summary>
                /// Independent of UnutilizedCg, as on the short-term side.
                /// </summary>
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
                public ITR3U_22MainJson.ITRJSon.NRICgDTAAJson NRICgDTAA { get; set; }

                public long TotalAmtNotTaxUsDTAALtcg { get; set; }

                public long TotalAmtTaxUsDTAALtcg { get; set; }

                /// <summary>
                /// Stored as given; the long-term blocks above are not summed into it.
                /// </summary>
                public long TotalLTCG { get; set; }

                /// <summary>
                /// Adds SlumpBalance and ExemptionOrDednUs54, which the short-term
                /// SlumpSaleInStcgJson does not have.
                /// </summary>
                public class SlumpSaleInLtcgJSon
                {
                    public long FMV11UAEii { get; set; }

                    public long FMV11UAEiii { get; set; }

                    public long FullConsideration { get; set; }

                    public long NetWorthOfDivision { get; set; }

                    public long SlumpBalance { get; set; }

                    public ITR3U_22MainJson.ITRJSon.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                    public long CapgainonAssets { get; set; }
                }
                /// <summary>
                /// Stored amounts that follow the FullConsideration, DeductSec48, BalanceCG,
                /// DeductionUs54F and CapgainonAssets order shared by several blocks below.
                /// </summary>
                public class SaleofBondsDebntrJson
                {
                    public long FullConsideration { get; set; }

                    public ITR3U_22MainJson.ITRJSon.DeductSec48Json DeductSec48 { get; set; }

                    public long BalanceCG { get; set; }

                    public long DeductionUs54F { get; set; }

                    public long CapgainonAssets { get; set; }
                }

                /// <summary>
                /// One list item. The section code sits beside the details object, not inside it.
                /// </summary>
                public class Proviso112ApplicableJson
                {
                    public string Proviso112SectionCode { get; set; }

                    public ScheduleCGFor23JSon.LongTermCapGain23Json.Proviso112ApplicableJson.Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }

                    public class Proviso112ApplicabledtlsJson
                    {
                        public long FullConsideration { get; set; }

                        public ITR3U_22MainJson.ITRJSon.DeductSec48Json DeductSec48 { get; set; }

                        public long BalanceCG { get; set; }

                        public long DeductionUs54F { get; set; }

                        public long CapgainonAssets { get; set; }
                    }
                }

                /// <summary>
                /// Holds only the last three amounts of the shared sale layout, with no
                /// consideration fields.
                /// </summary>
                public class SaleOfEquityShareUs112AJson
                {
                    public long BalanceCG { get; set; }

                    public long DeductionUs54F { get; set; }

                    public long CapgainonAssets { get; set; }
                }

                /// <summary>
                /// Three stored amounts, with BalanceCG written after DeductionUs54F.
                /// </summary>
                public class NRIProvisoSec48Json
                {
                    public long LTCGWithoutBenefit { get; set; }

                    public long DeductionUs54F { get; set; }

                    public long BalanceCG { get; set; }
                }

                /// <summary>
                /// Holds a list of detail rows, each of which carries its own SectionCode.
                /// </summary>
                public class NRIOnSec112and115Json
                {
                    public List<ScheduleCGFor23JSon.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }

                    public class NRIOnSec112and115DtlsJson
                    {
                        public string SectionCode { get; set; }

                        public long FullValueConsdRecvUnqshr { get; set; }

                        public long FairMrktValueUnqshr { get; set; }

                        public long FullValueConsdSec50CA { get; set; }

                        public long FullValueConsdOthUnqshr { get; set; }

                        public long FullConsideration { get; set; }

                        public ITR3U_22MainJson.ITRJSon.DeductSec48Json DeductSec48 { get; set; }

                        public long BalanceCG { get; set; }

                        public long DeductionUs54F { get; set; }

                        public long CapgainonAssets { get; set; }
                    }
                }

                /// <summary>
                /// Has the same three fields as SaleOfEquityShareUs112AJson but is a separate type
                /// under its own key.
                /// </summary>
                public class NRISaleOfEquityShareUs112AJson
                {
                    public long BalanceCG { get; set; }

                    public long DeductionUs54F { get; set; }

                    public long CapgainonAssets { get; set; }
                }

                /// <summary>
                /// Two parallel triples of sale, deduction and balance amounts, none computed from
                /// the others.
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

                public partial class SaleofAssetNAJson
                {
                    /// <summary>
                    /// Holds the consideration breakdown up to BalanceCG, with no exemption or
                    /// final gain fields.
                    /// </summary>
                    public long FullValueConsdRecvUnqshr { get; set; }

                    public long FairMrktValueUnqshr { get; set; }

                    public long FullValueConsdSec50CA { get; set; }

                    public long FullValueConsdOthUnqshr { get; set; }

                    public long FullConsideration { get; set; }

                    public ITR3U_22MainJson.ITRJSon.DeductSec48Json DeductSec48 { get; set; }

                    public long BalanceCG { get; set; }
                }

            }

        }

            #endregion

        }
    
    } 
}

/*
 * Declares nested plain data classes that Newtonsoft.Json converts to and from a nested JSON
 * document. The document has several schedule blocks: a business-income block with its sub-blocks,
 * depreciation tables grouped by asset kind and rate, two depreciation summaries, a deduction
 * table, and a capital-gains block. None of the classes computes anything. Every amount is a long
 * auto-property that holds whatever the caller sets, so totals are only as consistent as the code
 * that fills them. The output shape follows property names and nesting, with three controls:
 * explicit names for digit-led keys, NullValueHandling.Ignore to drop unset objects and lists, and
 * one ShouldSerialize method that drops a zero amount.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3U_25MainJson
    {
        public partial class ITRJSon
        {
            //Schedule BP Json
            public partial class Itr3scheduleBPJSon
            {
                public partial class BusinessincoththanspecJSon
                {

                    /// <summary>
                    /// Every long here defaults to 0 and has no null-handling or ShouldSerialize
                    /// rule, so it is always written. A key missing on read also leaves 0, so after
                    /// reading, an absent amount and a zero amount look the same.
                    /// </summary>
                    public long AnyOthIncNotInclInOthers { get; set; }

                    public long IncProfDecLossAccICDSAdj { get; set; }

                    public long TotAfterAddToPLDeprOthSpecInc { get; set; }

                    public long DeductUs32_1_iii { get; set; }

                    public long DebPLUs35ExcessAmt { get; set; }

                    public long AmtDisallUs40NowAllow { get; set; }

                    public long AmtDisallUs43BNowAllow { get; set; }

                    public long AnyOthAmtAllDeduct { get; set; }

                    public long DecProfIncLossAccICDSAdj { get; set; }

                    public long TotDeductionAmts { get; set; }

                    public long PLAftAdjDedBusOthThanSpec { get; set; }
                    /// <summary>
                    /// Unlike the long amounts around it, this object reference starts as null. It
                    /// has no NullValueHandling setting, so it is written as a JSON null until the
                    /// caller assigns an instance.
                    /// </summary>
                    public DeemedprofitbususJSon DeemedProfitBusUs { get; set; }

                    public long NetPLAftAdjBusOthThanSpec { get; set; }

                    public long NetPLBusOthThanSpec7A7B7C { get; set; }

                    /// <summary>
                    /// The rule amounts from ChrgblIncUndrRule7 to DeemedChrgblIncUndrRule8 sit
                    /// here as flat fields, while their ProfitFrmActCvrd counterparts are grouped
                    /// in ProfitfrmactcvrdJSon below.
                    /// </summary>
                    public long ChrgblIncUndrRule7 { get; set; }

                    public long DeemedChrgblIncUndrRule7A { get; set; }

                    public long DeemedChrgblIncUndrRule7B1 { get; set; }
                    
                    public long DeemedChrgblIncUndrRule7B1A { get; set; }
                    
                    public long DeemedChrgblIncUndrRule8 { get; set; }
                    
                    public long IncomeOtherThanRule { get; set; }

                    public long BalIncDeemedFrmAgri { get; set; }

                    /// <summary>
                    /// A nested class declaration adds no key by itself. This shape reaches the
                    /// JSON only through a property typed with it.
                    /// </summary>
                    public class IncreccredplothheaddtlsJSon
                    {
                        public long Salary { get; set; }

                        public long HouseProperty { get; set; }

                        public long CapitalGains { get; set; }

                        public long OtherSources { get; set; }

                        public long Dividend { get; set; }

                        public long OtherThanDividend { get; set; }

                        public long Us115BBF { get; set; }

                        public long Us115BBG { get; set; }

                        /// <summary>
                        /// A C# name cannot start with a digit, so the property carries a Us prefix
                        /// and the attribute restores the key. Setting Us115BBH to 500 writes
                        /// "115BBH": 500, and reading that key fills this property.
                        /// </summary>
                        [JsonProperty("115BBH")]
                        public long Us115BBH { get; set; }
                    }

                    /// <summary>
                    /// Holds one amount per named section, with the same section list as
                    /// DeemedprofitbususJSon below but without a total field.
                    /// </summary>
                    public class ProfitlossinclrefrdsecJSon
                    {
                        public long ProfitLossUs44AD { get; set; }

                        public long ProfitLossUs44ADA { get; set; }

                        public long ProfitLossUs44AE { get; set; }

                        public long ProfitLossUs44B { get; set; }

                        public long ProfitLossUs44BB { get; set; }

                        public long ProfitLossUs44BBA { get; set; }

                        public long ProfitLossUs44DA { get; set; }

                        public long ProfitLossUs44BBC { get; set; }
                    }

                    /// <summary>
                    /// Five amounts, one per rule, in the same order and naming pattern as the rule
                    /// amounts on the enclosing class.
                    /// </summary>
                    public class ProfitfrmactcvrdJSon
                    {
                        public long ProfitFrmActCvrdUndrRule7 { get; set; }

                        public long ProfitFrmActCvrdUndrRule7A { get; set; }

                        public long ProfitFrmActCvrdUndrRule7B1 { get; set; }

                        public long ProfitFrmActCvrdUndrRule7B1A { get; set; }

                        public long ProfitFrmActCvrdUndrRule8 { get; set; }
                    }

                    /// <summary>
                    /// Mixes plain amounts, which are always written, with an optional nested
                    /// detail object that is left out entirely when null.
                    /// </summary>
                    public class IncCredPLJSon
                    {
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }

                        /// <summary>
                        /// With NullValueHandling.Ignore, the OtherExmptIncDtl key is omitted when
                        /// this is null instead of being written as null. On read, an absent key
                        /// leaves it null, so callers must check it before walking into it.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }

                        public class OtherExmptIncDtlJson
                        {
                            /// <summary>
                            /// Pairs a free-text name with an amount. The string is written as null
                            /// when unset, because only the list below carries an Ignore rule.
                            /// </summary>
                            public string OperatingDividendName { get; set; }
                            public long OperatingDividendAmt { get; set; }

                            /// <summary>
                            /// A null list is dropped from the output, but an empty list is not
                            /// null and is still written as []. Each entry serializes as an object
                            /// holding a name and an amount.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
                            public class OtherExmptIncDtlsJSon
                            {
                                public string OperatingRevenueName { get; set; }
                                public long OperatingRevenueAmt { get; set; }
                            }
                        }

                        public long OthExempInc { get; set; }

                        public long TotExempIncPL { get; set; }
                    }
                    /// <summary>
                    /// Same head-wise layout as IncreccredplothheaddtlsJSon without its Dividend
                    /// and OtherThanDividend split, and with the same renamed 115BBH key.
                    /// </summary>
                    public class SchBpHeadsIncTypeExpenseJSon
                    {
                        public long Salary { get; set; }

                        public long HouseProperty { get; set; }

                        public long CapitalGains { get; set; }

                        public long OtherSources { get; set; }

                        public long Us115BBF { get; set; }

                        public long Us115BBG { get; set; }

                        /// <summary>
                        /// Same renaming as in IncreccredplothheaddtlsJSon, so both classes emit
                        /// the key "115BBH".
                        /// </summary>
                        [JsonProperty("115BBH")]
                        public long Us115BBH { get; set; }
                    }

                    /// <summary>
                    /// Per-section amounts plus TotDeemedProfitBusUs. The total is stored, not
                    /// computed, so nothing here keeps it in line with the section amounts.
                    /// </summary>
                    public class DeemedprofitbususJSon
                    {
                        public long Section44AD { get; set; }

                        public long Section44ADA { get; set; }

                        public long Section44AE { get; set; }

                        public long Section44B { get; set; }

                        public long Section44BB { get; set; }

                        public long Section44BBA { get; set; }

                        public long Section44DA { get; set; }

                        public long Section44BBC { get; set; }

                        public long TotDeemedProfitBusUs { get; set; }
                    }

                    /// <summary>
                    /// The two sub-clause amounts and TotDeprAllowITAct are independent stored
                    /// values, and no relation between them is enforced.
                    /// </summary>
                    public class DepreciationAllowITAct32JSon
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }

                        public long DepreciationAllowUs32_1_i { get; set; }

                        public long TotDeprAllowITAct { get; set; }
                    }


                }
                /// <summary>
                /// Four stored amounts ordered as net, additions, deductions and adjusted. The
                /// adjusted figure is not derived here from the other three.
                /// </summary>
                public class SpecBusinessIncJSon
                {
                    public long NetPLFrmSpecBus { get; set; }

                    public long AdditionUs28to44DA { get; set; }

                    public long DeductUs28to44DA { get; set; }

                    public long AdjustedPLFrmSpecuBus { get; set; }
                }
                /// <summary>
                /// Close to SpecBusinessIncJSon in shape, but adds a conditionally written
                /// DeductionUs35AD and an optional list of detail strings.
                /// </summary>
                public class SpecifiedBusinessIncJSon
                {
                    public long NetPLFrmSpecifiedBus { get; set; }
                    public long AddSec28to44DA { get; set; }
                    public long DedSec28to44DAOTDedSec35AD { get; set; }
                    public long ProfitLossSpecifiedBusiness { get; set; }

                    /// <summary>
                    /// The default of 0 means this key is left out of the output, because of the
                    /// ShouldSerialize method that follows.
                    /// </summary>
                    public long DeductionUs35AD { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json finds this method by its ShouldSerialize-plus-property-name
                    /// pattern and calls it before writing DeductionUs35AD. A value of 0 returns
                    /// false and the key is skipped, while 250 or -250 return true and are written.
                    /// Reading is unaffected, and a missing key leaves the property at 0. Renaming
                    /// either the property or this method breaks the pairing without any error.
                    /// </summary>
                    public bool ShouldSerializeDeductionUs35AD()
                    {
                        if (DeductionUs35AD != 0)
                            return true;

                        return false;
                    }
                    public long PLFrmSpecifiedBus { get; set; }

                    /// <summary>
                    /// A null list drops the key. Each entry becomes an object holding a single
                    /// string.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedUs35ADSubSec5DtlsJSon> DedUs35ADSubSec5Dtls { get; set; }

                    public class DedUs35ADSubSec5DtlsJSon
                    {
                        public string DedUs35ADSubSec5 { get; set; }
                    }
                }
                /// <summary>
                /// Two optional sub-objects of the same type sit between always-written amounts.
                /// Either can be null and then simply vanishes from the output.
                /// </summary>
                public class BusSetoffCurrYrJSon
                {
                    public long LossSetOffOnBusLoss { get; set; }

                    /// <summary>
                    /// Shares its type with SpecifiedInc below, so both keys have the same inner
                    /// shape.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BusLossCurrYearSetoffTypeJSon SpeculativeInc { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BusLossCurrYearSetoffTypeJSon SpecifiedInc { get; set; }

                    /// <summary>
                    /// TotLossSetOffOnBus and LossRemainSetOffOnBus are stored as given. Nothing
                    /// here checks them against LossSetOffOnBusLoss or the two sub-objects.
                    /// </summary>
                    public long TotLossSetOffOnBus { get; set; }

                    public long LossRemainSetOffOnBus { get; set; }
                }
            }


            //Schedule DPM Json
            public class ScheduleDPMJSon
            {
                /// <summary>
                /// Written as null when unset, since neither this property nor the four rate
                /// properties inside it has an Ignore rule.
                /// </summary>
                public PlantMachineryJSon PlantMachinery { get; set; }

                public class PlantMachineryJSon
                {
                    /// <summary>
                    /// Rates 15, 30 and 40 wrap the shared DepreciationDetailJson, so a field
                    /// change there alters all three. Rate 45 has its own narrower detail class.
                    /// </summary>
                    public Rate15JSon Rate15 { get; set; }

                    public Rate30JSon Rate30 { get; set; }

                    public Rate40JSon Rate40 { get; set; }

                    public Rate45JSon Rate45 { get; set; }

                    /// <summary>
                    /// Each rate wrapper only adds one level of nesting, giving JSON like
                    /// {"Rate15": {"DepreciationDetail": {...}}}.
                    /// </summary>
                    public class Rate15JSon
                    {
                        public DepreciationDetailJson DepreciationDetail { get; set; }
                    }

                    public class Rate30JSon
                    {
                        public DepreciationDetailJson DepreciationDetail { get; set; }
                    }

                    public class Rate40JSon
                    {
                        public DepreciationDetailJson DepreciationDetail { get; set; }
                    }

                    public class Rate45JSon
                    {
                        public DepreciationDetailRate45Json DepreciationDetail { get; set; }

                        /// <summary>
                        /// Compared with DepreciationDetailJson, this class lacks both additions
                        /// fields, RealizationPeriodLessThan180days, HalfRateDeprAmt,
                        /// DepreciationAtHalfRate and the three AddlnDepr fields, so a Rate45 block
                        /// never carries those keys.
                        /// </summary>
                        public class DepreciationDetailRate45Json
                        {
                            public long WDVFirstDay { get; set; }

                            public long AdjustmentSec115BAC { get; set; }

                            public long Total { get; set; }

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
                    }

                    /// <summary>
                    /// Written with every field, zeros included, whenever the enclosing rate object
                    /// is non-null.
                    /// </summary>
                    public class DepreciationDetailJson
                    {
                        public long WDVFirstDay { get; set; }

                        public long AdjustmentSec115BAC { get; set; }

                        public long Total { get; set; }

                        public long AdditionsGrThan180Days { get; set; }

                        public long RealizationTotalPeriod { get; set; }

                        public long FullRateDeprAmt { get; set; }

                        public long AdditionsLessThan180Days { get; set; }

                        public long RealizationPeriodLessThan180days { get; set; }

                        public long HalfRateDeprAmt { get; set; }

                        public long DepreciationAtFullRate { get; set; }

                        public long DepreciationAtHalfRate { get; set; }

                        public long AddlnDeprOnGT180DayAdditions { get; set; }

                        public long AddlnDeprOnLessThan180DayAdditions { get; set; }

                        public long AddlnDeprOnAssetLessThan180Days { get; set; }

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

            //Schedule DOA Json
            public class ScheduleDOAJSon
            {

                /// <summary>
                /// Each asset kind is a separate object that is written as null when unset. Unlike
                /// the plant-and-machinery block, the rate wrappers here use
                /// DepreciationDetailDOAJson.
                /// </summary>
                public LandJSon Land { get; set; }

                public BuildingJSon Building { get; set; }

                public FurniturefittingsJSon FurnitureFittings { get; set; }

                public IntangibleassetsJSon IntangibleAssets { get; set; }

                public ShipsJSon Ships { get; set; }

                public class LandJSon
                {
                    /// <summary>
                    /// Land carries only opening and closing values, so its detail has two keys and
                    /// no depreciation fields.
                    /// </summary>
                    public DepreciationDetailForLandJSon DepreciationDetail { get; set; }

                    public class DepreciationDetailForLandJSon
                    {
                        public long WDVFirstDay { get; set; }

                        public long WDVLastDay { get; set; }
                    }
                }

                public class BuildingJSon
                {
                    public Rate5JSon Rate5 { get; set; }

                    public Rate10JSon Rate10 { get; set; }

                    /// <summary>
                    /// Building's Rate40 uses a class nested inside BuildingJSon, while Rate5 and
                    /// Rate10 are declared at the ScheduleDOAJSon level. The JSON shape is the same
                    /// for all three.
                    /// </summary>
                    public Rate40DOAJSon Rate40 { get; set; }

                    public class Rate40DOAJSon
                    {
                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                }

                public class Rate5JSon
                {
                    public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                }

                /// <summary>
                /// Shared by BuildingJSon.Rate10 and FurniturefittingsJSon.Rate10, so both emit
                /// identical keys.
                /// </summary>
                public class Rate10JSon
                {
                    public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                }

                public class FurniturefittingsJSon
                {
                    public Rate10JSon Rate10 { get; set; }


                }

                public class IntangibleassetsJSon
                {
                    public Rate25JSon Rate25 { get; set; }


                }

                public class Rate25JSon
                {
                    public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                }

                public class ShipsJSon
                {
                    public Rate20JSon Rate20 { get; set; }


                }

                public class Rate20JSon
                {
                    public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                }

                /// <summary>
                /// Compared with DepreciationDetailJson, this lacks AdjustmentSec115BAC, Total and
                /// the three AddlnDepr fields, so blocks built from it never carry those keys.
                /// </summary>
                public class DepreciationDetailDOAJson
                {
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

                    public long DepDisAllowUs38_2 { get; set; }

                    public long NetAggregateDepreciation { get; set; }

                    public long ProportionateAggDepreciation { get; set; }

                    public long ExpdrOnTrforSaleAsset { get; set; }

                    public long CapGainUs50 { get; set; }

                    public long WDVLastDay { get; set; }
                }
            }


            //Schedule DEP Json
            public class ScheduleDEPJSon
            {

                /// <summary>
                /// The summary class is declared beside ScheduleDEPJSon rather than inside it, so
                /// it is reached as ITRJSon.SummaryfromdeprschJSon.
                /// </summary>
                public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
            }
            public class SummaryfromdeprschJSon
            {
                public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }

                public BuildingsummaryJSon BuildingSummary { get; set; }

                /// <summary>
                /// Furniture, intangible and ships totals are bare numbers here, whereas plant and
                /// buildings get per-rate sub-objects. TotalDepreciation is stored, not summed from
                /// them.
                /// </summary>
                public long FurnitureSummary { get; set; }

                public long IntangibleAssetSummary { get; set; }

                public long ShipsSummary { get; set; }

                public long TotalDepreciation { get; set; }
            }

            public class PlantmachinerysummaryJSon
            {
                /// <summary>
                /// One total per rate used in ScheduleDPMJSon, plus TotPlntMach, which nothing here
                /// ties to the four rate totals.
                /// </summary>
                public long DeprBlockTot15Percent { get; set; }

                public long DeprBlockTot30Percent { get; set; }

                public long DeprBlockTot40Percent { get; set; }

                public long DeprBlockTot45Percent { get; set; }

                public long TotPlntMach { get; set; }
            }
            public class BuildingsummaryJSon
            {
                /// <summary>
                /// Rates 5, 10 and 40 match the three rate properties of
                /// ScheduleDOAJSon.BuildingJSon.
                /// </summary>
                public long DeprBlockTot5Percent { get; set; }

                public long DeprBlockTot10Percent { get; set; }

                public long DeprBlockTot40Percent { get; set; }

                public long TotBuildng { get; set; }
            }

            //Schedule DCG Json
            public class ScheduleDCGJson
            {
                /// <summary>
                /// Same layout as the ScheduleDEPJSon summary, key for key inside. It uses separate
                /// CG-suffixed types and property names, so the outer key names differ.
                /// </summary>
                public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
            }
            public class SummaryfromdeprschcgJSon
            {
                public PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }

                public BuildingsummarycgJSon BuildingSummaryCG { get; set; }

                public long FurnitureSummary { get; set; }

                public long IntangibleAssetSummary { get; set; }

                public long ShipsSummary { get; set; }

                public long TotalDepreciation { get; set; }
            }

            /// <summary>
            /// Field-for-field copy of PlantmachinerysummaryJSon. A change to one class is not
            /// reflected in the other.
            /// </summary>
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

            //Schedule ESR Json
            public class ScheduleESRJSon
            {
                /// <summary>
                /// Holds nine section objects and a total, each wrapping the shared Deductus35JSon
                /// triple.
                /// </summary>
                public DeductionUs35JSon DeductionUs35 { get; set; }

                public class DeductionUs35JSon
                {
                    /// <summary>
                    /// Property names keep lower-case parts such as _1_i, and those names become
                    /// the JSON keys as written. The differently capitalized class names never
                    /// appear in the output.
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

                    public Totus35JSon TotUs35 { get; set; }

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
                    /// The total wrapper reuses the same Deductus35JSon, so its three amounts are
                    /// stored independently of the nine section entries.
                    /// </summary>
                    public class Totus35JSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                }
            }

            //Schedule CG Json
            public partial class ScheduleCGFor23JSon
            {
                /// <summary>
                /// Holds the short- and long-term blocks plus stored sum fields. TotScheduleCGFor23
                /// and SumOfCGIncm are not computed from the parts here.
                /// </summary>
                public ShortTermCapGainFor23JSon ShortTermCapGainFor23 { get; set; }

                public LongTermCapGain23Json LongTermCapGain23 { get; set; }

                public long SumOfCGIncm { get; set; }

                public long IncmFromVDATrnsf { get; set; }

                public long TotScheduleCGFor23 { get; set; }

                /// <summary>
                /// Dropped from the output when null, unlike CurrYrLosses and AccruOrRecOfCG below,
                /// which are written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }

                public CurrYrLossesJson CurrYrLosses { get; set; }

                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                public partial class ShortTermCapGainFor23JSon
                {
                    /// <summary>
                    /// Only some block references here are marked Ignore. SaleofLandBuild,
                    /// EquityMFonSTT and UnutilizedCg disappear when null, while the others become
                    /// JSON nulls.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }

                    public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }

                    /// <summary>
                    /// A null list is omitted, but an empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }

                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }

                    public NRISecur115ADJson NRISecur115AD { get; set; }

                    //24.Gain on Sale of all other assets where STT is not paid
                    public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }

                    /// <summary>
                    /// A plain string, written as null when unset. Its accepted values are not
                    /// checked here.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }

                }
            }
            /// <summary>
            /// Declared at ITRJSon level and used by every section wrapper in ScheduleESRJSon. All
            /// three amounts are always written, and ExcessAmtOverDebPL is stored rather than
            /// worked out from the other two.
            /// </summary>
            public class Deductus35JSon
            {
                public long AmtDebPL { get; set; }

                public long AmtUs35Allowable { get; set; }

                public long ExcessAmtOverDebPL { get; set; }
            }


        }
    }
}

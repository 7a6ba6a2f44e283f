/*
 * Declares nested data classes that Newtonsoft.Json maps to and from nested JSON objects for
 * several schedule blocks, with no logic apart from one serialization hook. A parent reaches each
 * class through a property of that class's type, so a JSON path goes down one object per level,
 * such as ScheduleDPMJSon to PlantMachinery, then Rate15, then DepreciationDetail. Amounts are
 * long, so reading JSON that lacks a key leaves that property at 0. Attributes and one
 * ShouldSerialize method shape the output: members marked NullValueHandling.Ignore are dropped
 * when null, a JsonProperty name replaces the C# name as the key, and DeductionUs35AD is left out
 * when it is zero.
 */
using Newtonsoft.Json;
using System.Collections.Generic;
using static BriteRex.API21.ITR3_26MainJson;

namespace BriteRex.API21
{
    public partial class ITR3_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class Itr3scheduleBPJSon
            {
                public partial class BusinessincoththanspecJSon
                {
                    /// <summary>
                    /// The amounts in this block are long rather than long?, so a key missing from
                    /// the input leaves the property at 0, and a reader cannot tell a zero amount
                    /// from an absent one.
                    /// </summary>
                    public long DebPLUs35ExcessAmt { get; set; }
                    public long AmtDisallUs40NowAllow { get; set; }
                    public long AmtDisallUs43BNowAllow { get; set; }
                    public long AnyOthAmtAllDeduct { get; set; }
                    public long DecProfIncLossAccICDSAdj { get; set; }
                    /// <summary>
                    /// As an auto-property, TotDeductionAmts stores whatever it is given and is not
                    /// added up from the deduction fields above it. It only agrees with them if the
                    /// caller fills them in together.
                    /// </summary>
                    public long TotDeductionAmts { get; set; }
                    public long PLAftAdjDedBusOthThanSpec { get; set; }
                    /// <summary>
                    /// This reference has no NullValueHandling attribute, so a null here is not
                    /// dropped by an attribute. It follows the serializer's general null handling,
                    /// unlike the members marked Ignore further down.
                    /// </summary>
                    public DeemedprofitbususJSon DeemedProfitBusUs { get; set; }
                    public long NetPLAftAdjBusOthThanSpec { get; set; }
                    public long NetPLBusOthThanSpec7A7B7C { get; set; }
                    public long ChrgblIncUndrRule7 { get; set; }
                    public long DeemedChrgblIncUndrRule7A { get; set; }
                    public long DeemedChrgblIncUndrRule7B1 { get; set; }
                    public long DeemedChrgblIncUndrRule7B1A { get; set; }
                    public long DeemedChrgblIncUndrRule8 { get; set; }
                    public long IncomeOtherThanRule { get; set; }
                    public long BalIncDeemedFrmAgri { get; set; }
                    /// <summary>
                    /// Holds one long per income head. These values are not linked to each other,
                    /// so Dividend and OtherThanDividend are not checked against any total.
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
                        /// A C# identifier cannot begin with a digit, so this attribute maps the
                        /// JSON key 115BBH to Us115BBH when reading and when writing. Us115BBF and
                        /// Us115BBG have no attribute and keep their own names.
                        /// </summary>
                        [JsonProperty("115BBH")]
                        public long Us115BBH { get; set; }
                    }

                    /// <summary>
                    /// Holds the same nine section-numbered figures as DeemedprofitbususJSon, in
                    /// the same order, but with no total field.
                    /// </summary>
                    public class ProfitlossinclrefrdsecJSon
                    {
                        public long ProfitLossUs44AD { get; set; }
                        public long ProfitLossUs44ADA { get; set; }
                        public long ProfitLossUs44AE { get; set; }
                        public long ProfitLossUs44B { get; set; }
                        public long ProfitLossUs44BB { get; set; }
                        public long ProfitLossUs44BBA { get; set; }
                        public long ProfitLossUs44BBC { get; set; }
                        public long ProfitLossUs44BBD { get; set; }
                        public long ProfitLossUs44DA { get; set; }
                    }

                    /// <summary>
                    /// Its five fields use the same rule numbers as the parent's ChrgblIncUndrRule7
                    /// to DeemedChrgblIncUndrRule8 fields, but nothing copies values between the
                    /// two sets.
                    /// </summary>
                    public class ProfitfrmactcvrdJSon
                    {
                        public long ProfitFrmActCvrdUndrRule7 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7A { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1A { get; set; }
                        public long ProfitFrmActCvrdUndrRule8 { get; set; }
                    }

                    public class IncCredPLJSon
                    {
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        /// <summary>
                        /// When OtherExmptIncDtl is null its key is left out of the output. An
                        /// instance with every field at its default is still written as an object.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }
                        public long OthExempInc { get; set; }
                        /// <summary>
                        /// TotExempIncPL is a stored value. Setting FirmShareInc, AOPBOISharInc or
                        /// OthExempInc does not change it.
                        /// </summary>
                        public long TotExempIncPL { get; set; }
                        /// <summary>
                        /// Pairs one named dividend amount with an optional list of further name
                        /// and amount pairs.
                        /// </summary>
                        public class OtherExmptIncDtlJson
                        {
                            public string OperatingDividendName { get; set; }
                            public long OperatingDividendAmt { get; set; }
                            /// <summary>
                            /// A null list drops the key, while an empty list is written as an
                            /// empty JSON array. To keep the key out of the output, leave the list
                            /// null instead of assigning new List&lt;OtherExmptIncDtlsJSon&gt;().
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
                            /// <summary>
                            /// Each element is one name with one amount. Nothing here checks the
                            /// names, so two elements with the same OperatingRevenueName are both
                            /// kept and both written.
                            /// </summary>
                            public class OtherExmptIncDtlsJSon
                            {
                                public string OperatingRevenueName { get; set; }
                                public long OperatingRevenueAmt { get; set; }
                            }
                        }
                    }

                    /// <summary>
                    /// Holds the same heads as IncreccredplothheaddtlsJSon but without Dividend and
                    /// OtherThanDividend. It uses the same attribute mapping for 115BBH.
                    /// </summary>
                    public class SchBpHeadsIncTypeExpenseJSon
                    {
                        public long Salary { get; set; }
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long Us115BBF { get; set; }
                        public long Us115BBG { get; set; }
                        [JsonProperty("115BBH")]
                        public long Us115BBH { get; set; }
                    }

                    /// <summary>
                    /// TotDeemedProfitBusUs is stored and not summed. For example, Section44AD =
                    /// 100000 and Section44ADA = 50000 with the rest at 0 leave the total at 0
                    /// unless the caller also sets it to 150000.
                    /// </summary>
                    public class DeemedprofitbususJSon
                    {
                        public long Section44AD { get; set; }
                        public long Section44ADA { get; set; }
                        public long Section44AE { get; set; }
                        public long Section44B { get; set; }
                        public long Section44BB { get; set; }
                        public long Section44BBA { get; set; }
                        public long Section44BBC { get; set; }
                        public long Section44BBD { get; set; }
                        public long Section44DA { get; set; }
                        public long TotDeemedProfitBusUs { get; set; }
                    }

                    /// <summary>
                    /// Holds the two clause-level figures and their total as separate stored longs.
                    /// TotDeprAllowITAct does not follow changes to the other two.
                    /// </summary>
                    public class DepreciationAllowITAct32JSon
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }
                        public long TotDeprAllowITAct { get; set; }
                    }
                }

                /// <summary>
                /// None of these four members has an attribute, so each one is read and written by
                /// the serializer's default rules.
                /// </summary>
                public class SpecBusinessIncJSon
                {
                    public long NetPLFrmSpecBus { get; set; }
                    public long AdditionUs28to44DA { get; set; }
                    public long DeductUs28to44DA { get; set; }
                    public long AdjustedPLFrmSpecuBus { get; set; }
                }

                /// <summary>
                /// Only DeductionUs35AD has conditional output, through the method below, and only
                /// the details list is dropped when null. The other amounts are handled by default
                /// rules.
                /// </summary>
                public class SpecifiedBusinessIncJSon
                {
                    public long NetPLFrmSpecifiedBus { get; set; }
                    public long AddSec28to44DA { get; set; }
                    public long DedSec28to44DAOTDedSec35AD { get; set; }
                    public long ProfitLossSpecifiedBusiness { get; set; }
                    public long DeductionUs35AD { get; set; }
                    /// <summary>
                    /// Newtonsoft looks for a public bool method named ShouldSerialize followed by
                    /// a property name, and writes that property only when the method returns true.
                    /// For example, DeductionUs35AD = 0 returns false and the key is left out,
                    /// while 25000 returns true and the key is written. This affects writing only.
                    /// Reading JSON without the key leaves the value at 0, so a zero written out
                    /// and read back ends up the same.
                    /// </summary>
                    public bool ShouldSerializeDeductionUs35AD()
                    {
                        // The test is != 0 and not > 0, so a negative amount such as -25000 is
                        // still written.
                        if (DeductionUs35AD != 0)
                            return true;
                        else
                            return false;
                    }

                    public long PLFrmSpecifiedBus { get; set; }
                    /// <summary>
                    /// A null list drops the key, while an empty list is written as an empty array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedUs35ADSubSec5DtlsJSon> DedUs35ADSubSec5Dtls { get; set; }
                    /// <summary>
                    /// Each element wraps a single string. Nothing here limits how many elements
                    /// there are or checks their values.
                    /// </summary>
                    public class DedUs35ADSubSec5DtlsJSon
                    {
                        public string DedUs35ADSubSec5 { get; set; }
                    }

                }

                public class BusSetoffCurrYrJSon
                {
                    public long LossSetOffOnBusLoss { get; set; }
                    /// <summary>
                    /// SpeculativeInc and SpecifiedInc share the type
                    /// BusLossCurrYearSetoffTypeJSon, and each one is dropped only when it is null.
                    /// If only one of them is set, only that key is written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BusLossCurrYearSetoffTypeJSon SpeculativeInc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BusLossCurrYearSetoffTypeJSon SpecifiedInc { get; set; }
                    /// <summary>
                    /// TotLossSetOffOnBus and LossRemainSetOffOnBus are stored values. Nothing here
                    /// works them out from LossSetOffOnBus or from the two nested objects.
                    /// </summary>
                    public long TotLossSetOffOnBus { get; set; }
                    public long LossRemainSetOffOnBus { get; set; }
                }
            }

            /// <summary>
            /// The JSON path runs from PlantMachinery to a rate object and then to its
            /// DepreciationDetail. None of these references has an attribute, so a null rate object
            /// is handled by the serializer's default null rules.
            /// </summary>
            public class ScheduleDPMJSon
            {
                public PlantMachineryJSon PlantMachinery { get; set; }

                public class PlantMachineryJSon
                {
                    /// <summary>
                    /// Rate15, Rate30 and Rate40 all end in DepreciationDetailJson, while Rate45
                    /// uses its own detail class with fewer fields.
                    /// </summary>
                    public Rate15JSon Rate15 { get; set; }
                    public Rate30JSon Rate30 { get; set; }
                    public Rate40JSon Rate40 { get; set; }
                    public Rate45JSon Rate45 { get; set; }

                    /// <summary>
                    /// Rate15JSon, Rate30JSon and Rate40JSon have the same shape but are separate
                    /// types. A field added to one of them appears only under that rate's key.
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
                        /// Lacks the additions, half-rate and additional-depreciation fields of
                        /// DepreciationDetailJson. The two detail types cannot be assigned to each
                        /// other, so copying between them has to be done field by field.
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
                    /// Every amount is stored as it is given. Total, TotalDepreciation,
                    /// NetAggregateDepreciation and WDVLastDay are not computed from the other
                    /// fields, so the caller must keep them consistent.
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

            /// <summary>
            /// Each asset kind reaches its detail through one or more rate wrappers. Land is the
            /// exception: it holds a two-field detail directly, with no rate level.
            /// </summary>
            public class ScheduleDOAJSon
            {
                public LandJSon Land { get; set; }
                public BuildingJSon Building { get; set; }
                public FurniturefittingsJSon FurnitureFittings { get; set; }
                public IntangibleassetsJSon IntangibleAssets { get; set; }
                public ShipsJSon Ships { get; set; }

                public class LandJSon
                {
                    public DepreciationDetailForLandJSon DepreciationDetail { get; set; }
                    public class DepreciationDetailForLandJSon
                    {
                        public long WDVFirstDay { get; set; }
                        public long WDVLastDay { get; set; }
                    }
                }

                public class BuildingJSon
                {
                    /// <summary>
                    /// Rate5JSon and Rate10JSon are declared at the ScheduleDOAJSon level, while
                    /// Rate40DOAJSon is nested inside BuildingJSon. All three wrap
                    /// DepreciationDetailDOAJson.
                    /// </summary>
                    public Rate5JSon Rate5 { get; set; }
                    public Rate10JSon Rate10 { get; set; }
                    public Rate40DOAJSon Rate40 { get; set; }
                    /// <summary>
                    /// This is a different type from PlantMachineryJSon.Rate40JSon. Both appear
                    /// under a Rate40 key, but they hold different detail classes.
                    /// </summary>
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
                /// Rate10JSon is the type of both BuildingJSon.Rate10 and
                /// FurniturefittingsJSon.Rate10. A change to this class changes the JSON shape
                /// under both keys.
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

                /// <summary>
                /// Has the same shape as Rate5JSon, Rate10JSon and Rate20JSon, each wrapping a
                /// DepreciationDetailDOAJson under the DepreciationDetail key.
                /// </summary>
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
                /// Compared with DepreciationDetailJson, it lacks AdjustmentSec115BAC, Total and
                /// the three additional-depreciation fields. Every total in it is stored, not
                /// computed.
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

            /// <summary>
            /// Wraps a single summary object, so its JSON has one extra level before the figures.
            /// </summary>
            public class ScheduleDEPJSon
            {
                public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
            }

            /// <summary>
            /// Plant and buildings are split by rate through child objects, while furniture,
            /// intangible assets and ships are single longs. TotalDepreciation is stored and not
            /// summed from them.
            /// </summary>
            public class SummaryfromdeprschJSon
            {
                public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }
                public BuildingsummaryJSon BuildingSummary { get; set; }
                public long FurnitureSummary { get; set; }
                public long IntangibleAssetSummary { get; set; }
                public long ShipsSummary { get; set; }
                public long TotalDepreciation { get; set; }
            }

            /// <summary>
            /// Has one long per rate block, matching Rate15 to Rate45 of PlantMachineryJSon. For
            /// example, blocks of 1000, 2000, 0 and 500 give TotPlntMach 3500 only if the caller
            /// sets it.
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
            /// Its three rate blocks match Rate5, Rate10 and Rate40 of
            /// ScheduleDOAJSon.BuildingJSon. TotBuildng is a stored value.
            /// </summary>
            public class BuildingsummaryJSon
            {
                public long DeprBlockTot5Percent { get; set; }
                public long DeprBlockTot10Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long TotBuildng { get; set; }
            }

            /// <summary>
            /// Has the same layout as ScheduleDEPJSon but uses separate types and CG-suffixed
            /// property names, so the JSON keys differ and a change to one schedule does not reach
            /// the other.
            /// </summary>
            public class ScheduleDCGJson
            {
                public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
            }

            /// <summary>
            /// Its members mirror SummaryfromdeprschJSon except that the two child objects use the
            /// CG types and CG-suffixed names.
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

            /// <summary>
            /// Has the same fields as PlantmachinerysummaryJSon. The two types are not
            /// interchangeable, so values have to be copied field by field.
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
            /// Has the same fields as BuildingsummaryJSon, again as a separate type.
            /// </summary>
            public class BuildingsummarycgJSon
            {
                public long DeprBlockTot5Percent { get; set; }
                public long DeprBlockTot10Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long TotBuildng { get; set; }
            }

            /// <summary>
            /// Each section property leads to a wrapper that holds one Deductus35JSon under the
            /// DeductUs35 key, so every JSON path runs from DeductionUs35 to a section, then to
            /// DeductUs35, then to the three amounts.
            /// </summary>
            public class ScheduleESRJSon
            {
                public DeductionUs35JSon DeductionUs35 { get; set; }
                public class DeductionUs35JSon
                {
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
                    /// TotUs35 has the same shape as the section entries. Its amounts are stored,
                    /// not added up from the sections.
                    /// </summary>
                    public Totus35JSon TotUs35 { get; set; }

                    /// <summary>
                    /// All ten wrapper classes have the same single member. They are separate types
                    /// only so that each section gets its own key.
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

                    public class Totus35JSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                }
            }

            /// <summary>
            /// Shared by every section wrapper and by the total. Changing this class changes all
            /// ten JSON paths at once.
            /// </summary>
            public class Deductus35JSon
            {
                public long AmtDebPL { get; set; }
                public long AmtUs35Allowable { get; set; }
                /// <summary>
                /// Nothing links the three amounts. Setting AmtDebPL and AmtUs35Allowable leaves
                /// ExcessAmtOverDebPL at whatever was last assigned.
                /// </summary>
                public long ExcessAmtOverDebPL { get; set; }
            }

            public partial class ScheduleCGFor23JSon
            {
                public ShortTermCapGainFor23JSon ShortTermCapGainFor23 { get; set; }
                public LongTermCapGain23Json LongTermCapGain23 { get; set; }
                public long SumOfCGIncm { get; set; }
                public long IncmFromVDATrnsf { get; set; }
                public long TotScheduleCGFor23 { get; set; }
                /// <summary>
                /// Among the references in this class, only DeducClaimInfo is dropped when null.
                /// CurrYrLosses, AccruOrRecOfCG and the two gain objects follow the serializer's
                /// default rules.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }
                public CurrYrLossesJson CurrYrLosses { get; set; }
                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                public partial class ShortTermCapGainFor23JSon
                {
                    /// <summary>
                    /// SaleofLandBuild, EquityMFonSTT and UnutilizedCg are dropped when null. The
                    /// other nested objects are written according to the serializer's default
                    /// rules.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                    public NRISecur115ADJson NRISecur115AD { get; set; }
                    public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }
                    /// <summary>
                    /// UnutilizedStcgFlag is a plain string that is passed through without checks.
                    /// UnutilizedCg is dropped or written based only on whether it is null,
                    /// whatever the flag's value.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    public long AmtDeemedStcg { get; set; }
                    /// <summary>
                    /// TotalAmtDeemedStcg is stored as it is given and does not follow
                    /// AmtDeemedStcg.
                    /// </summary>
                    public long TotalAmtDeemedStcg { get; set; }
                    /// <summary>
                    /// PassThrIncNatureSTCG is not derived from the 20Per and 30Per amounts below
                    /// it. Each of the three keeps its own assigned value.
                    /// </summary>
                    public long PassThrIncNatureSTCG { get; set; }
                    public long PassThrIncNatureSTCG20Per { get; set; }
                    public long PassThrIncNatureSTCG30Per { get; set; }
                }
            }
        }
    }
}

/*
 * Declares nested data classes that Newtonsoft.Json maps to and from a JSON document:
 * profit-and-loss figures, depreciation blocks by rate, depreciation summaries, deductions listed
 * by section, and short-term capital gain details. The classes hold values only and run no logic,
 * except one ShouldSerialize method that drops a zero deduction from output. Each JSON key comes
 * from a property name, or from a JsonProperty name where one is given. Class names never reach
 * the JSON, so renaming a class is invisible in the output, but renaming a property changes its
 * key. Several detail classes are shared by more than one parent, so changing one changes every
 * place that uses it.
 */
namespace BriteRex.API21
{
    public partial class ITR3U_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class Itr3scheduleBPJSon
            {
                public partial class BusinessincoththanspecJSon
                {
                    public partial class IncCredPLJSon
                    {
                        public partial class OtherExmptIncDtlJson
                        {
                            /// <summary>
                            /// NullValueHandling.Ignore leaves the key out when the list is null.
                            /// An empty list is still written as an empty JSON array, so callers
                            /// who want the key absent must leave the list null.
                            /// </summary>
                            [global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
                            public global::System.Collections.Generic.List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }


                            public partial class OtherExmptIncDtlsJSon
                            {
                                /// <summary>
                                /// This string has no NullValueHandling setting of its own, so a
                                /// null name follows the serializer's default handling rather than
                                /// being dropped like the list above.
                                /// </summary>
                                public string OperatingRevenueName { get; set; }


                                /// <summary>
                                /// Amounts in these classes are long, so they hold whole numbers
                                /// only. When a JSON key is absent on reading, the value stays at
                                /// the default of 0.
                                /// </summary>
                                public long OperatingRevenueAmt { get; set; }

                            }


                        }
                    }


                    public partial class SchBpHeadsIncTypeExpenseJSon
                    {
                        /// <summary>
                        /// None of the amounts in this class has an ignore rule or a
                        /// ShouldSerialize method. A zero amount is therefore written like any
                        /// other value and cannot be told apart from one that was never set.
                        /// </summary>
                        public long Salary { get; set; }


                        public long HouseProperty { get; set; }


                        public long CapitalGains { get; set; }


                        public long OtherSources { get; set; }


                        public long Us115BBF { get; set; }


                        public long Us115BBG { get; set; }


                        /// <summary>
                        /// A C# identifier cannot start with a digit, so the property is named
                        /// Us115BBH in code and the attribute maps it to the JSON key "115BBH".
                        /// Us115BBF and Us115BBG have no attribute and keep their code names as
                        /// keys.
                        /// </summary>
                        [global::Newtonsoft.Json.JsonProperty("115BBH")]
                        public long Us115BBH { get; set; }
                    }


                    public partial class DeemedprofitbususJSon
                    {
                        /// <summary>
                        /// Holds one amount per section plus a total, all written under their
                        /// property names.
                        /// </summary>
                        public long Section44AD { get; set; }


                        public long Section44ADA { get; set; }


                        public long Section44AE { get; set; }


                        public long Section44B { get; set; }


                        public long Section44BB { get; set; }


                        public long Section44BBA { get; set; }


                        public long Section44DA { get; set; }


                        /// <summary>
                        /// Nothing here derives this total from the seven amounts above. With
                        /// Section44AD = 100, Section44ADA = 50 and the rest 0, the total stays 0
                        /// unless the caller sets it to 150.
                        /// </summary>
                        public long TotDeemedProfitBusUs { get; set; }
                    }


                    public partial class DepreciationAllowITAct32JSon
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }


                        public long DepreciationAllowUs32_1_i { get; set; }


                        /// <summary>
                        /// Stored as given, like the other totals in these classes; it is not
                        /// computed from the two amounts above.
                        /// </summary>
                        public long TotDeprAllowITAct { get; set; }
                    }
                }

                public partial class SpecBusinessIncJSon
                {
                    /// <summary>
                    /// The keys are the property names exactly as spelled, so renaming any of these
                    /// four properties changes the JSON that is produced or accepted.
                    /// </summary>
                    public long NetPLFrmSpecBus { get; set; }


                    public long AdditionUs28to44DA { get; set; }


                    public long DeductUs28to44DA { get; set; }


                    /// <summary>
                    /// A stored value; no member here works it out from the net figure, the
                    /// addition and the deduction.
                    /// </summary>
                    public long AdjustedPLFrmSpecuBus { get; set; }
                }


                public partial class SpecifiedBusinessIncJSon
                {
                    public long NetPLFrmSpecifiedBus { get; set; }


                    public long AddSec28to44DA { get; set; }


                    public long DedSec28to44DAOTDedSec35AD { get; set; }


                    /// <summary>
                    /// A stored value, written as given and not derived from the three amounts
                    /// above.
                    /// </summary>
                    public long ProfitLossSpecifiedBusiness { get; set; }

                    /// <summary>
                    /// Whether this key is written is decided by the method below, not by an
                    /// attribute.
                    /// </summary>
                    public long DeductionUs35AD { get; set; }

                    /// <summary>
                    /// Newtonsoft.Json looks for a public bool method named ShouldSerialize
                    /// followed by a property name and calls it before writing that property. If it
                    /// returns false, the key is left out entirely; reading JSON is not affected.
                    /// </summary>
                    public bool ShouldSerializeDeductionUs35AD()
                    {
                        // Only exactly 0 is dropped. A value of 500 is written as
                        // "DeductionUs35AD":500, and negative values are written too. A missing
                        // key on reading leaves the property at 0.
                        if (DeductionUs35AD != 0) return true; else return false;
                    }

                    /// <summary>
                    /// A stored value, not computed from the other members of this class.
                    /// </summary>
                    public long PLFrmSpecifiedBus { get; set; }


                    /// <summary>
                    /// A null list is omitted from the output, while an empty list is written as an
                    /// empty array.
                    /// </summary>
                    [global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
                    public global::System.Collections.Generic.List<DedUs35ADSubSec5DtlsJSon> DedUs35ADSubSec5Dtls { get; set; }


                    public partial class DedUs35ADSubSec5DtlsJSon
                    {
                        /// <summary>
                        /// A plain string with no format or value check in this class.
                        /// </summary>
                        public string DedUs35ADSubSec5 { get; set; }
                    }
                }


                public partial class BusSetoffCurrYrJSon
                {
                    public long LossSetOffOnBusLoss { get; set; }


                    /// <summary>
                    /// Both members share one type and are omitted when null. Either can be set
                    /// without the other.
                    /// </summary>
                    [global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
                    public BusLossCurrYearSetoffTypeJSon SpeculativeInc { get; set; }


                    [global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
                    public BusLossCurrYearSetoffTypeJSon SpecifiedInc { get; set; }


                    /// <summary>
                    /// These two figures are stored as given. Nothing here ties them to
                    /// LossSetOffOnBusLoss or to the two nested members.
                    /// </summary>
                    public long TotLossSetOffOnBus { get; set; }


                    public long LossRemainSetOffOnBus { get; set; }
                }
            }

            public partial class ScheduleDPMJSon
            {
                /// <summary>
                /// PlantMachinery and the rate members inside it have no ignore setting, so a null
                /// block follows the serializer's default handling instead of being dropped.
                /// </summary>
                public PlantMachineryJSon PlantMachinery { get; set; }

                public partial class PlantMachineryJSon
                {
                    /// <summary>
                    /// Rate15, Rate30 and Rate40 all use the shared DepreciationDetailJson, so a
                    /// field added to that class appears under all three. Rate45 uses its own
                    /// class.
                    /// </summary>
                    public Rate15JSon Rate15 { get; set; }

                    public Rate30JSon Rate30 { get; set; }

                    public Rate40JSon Rate40 { get; set; }

                    public Rate45JSon Rate45 { get; set; }

                    public partial class Rate15JSon
                    {
                        public DepreciationDetailJson DepreciationDetail { get; set; }
                    }

                    public partial class Rate30JSon
                    {
                        public DepreciationDetailJson DepreciationDetail { get; set; }
                    }

                    public partial class Rate40JSon
                    {
                        public DepreciationDetailJson DepreciationDetail { get; set; }
                    }

                    public partial class Rate45JSon
                    {
                        /// <summary>
                        /// This detail class has none of the additions, half-rate or
                        /// additional-depreciation fields of DepreciationDetailJson. Rate45 JSON
                        /// therefore never carries those keys.
                        /// </summary>
                        public DepreciationDetailRate45Json DepreciationDetail { get; set; }

                        public partial class DepreciationDetailRate45Json
                        {
                            public long WDVFirstDay { get; set; }

                            public long AdjustmentSec115BAC { get; set; }

                            /// <summary>
                            /// Stored as given; no member adds WDVFirstDay and AdjustmentSec115BAC
                            /// to produce it.
                            /// </summary>
                            public long Total { get; set; }

                            public long RealizationTotalPeriod { get; set; }

                            public long FullRateDeprAmt { get; set; }


                            public long DepreciationAtFullRate { get; set; }


                            /// <summary>
                            /// Like every figure in this block, this total is written exactly as
                            /// the caller set it.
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

                    public partial class DepreciationDetailJson
                    {
                        /// <summary>
                        /// The shared detail class for Rate15, Rate30 and Rate40. Its fields split
                        /// additions and realizations into full-rate and half-rate amounts.
                        /// </summary>
                        public long WDVFirstDay { get; set; }


                        public long AdjustmentSec115BAC { get; set; }


                        /// <summary>
                        /// A stored value, not computed from the amounts declared before it.
                        /// </summary>
                        public long Total { get; set; }


                        public long AdditionsGrThan180Days { get; set; }


                        public long RealizationTotalPeriod { get; set; }


                        public long FullRateDeprAmt { get; set; }


                        public long AdditionsLessThan180Days { get; set; }


                        public long RealizationPeriodLessThan180days { get; set; }


                        public long HalfRateDeprAmt { get; set; }


                        public long DepreciationAtFullRate { get; set; }


                        public long DepreciationAtHalfRate { get; set; }


                        /// <summary>
                        /// These three additional-depreciation fields exist only in this class, not
                        /// in the Rate45 or other-asset detail classes.
                        /// </summary>
                        public long AddlnDeprOnGT180DayAdditions { get; set; }


                        public long AddlnDeprOnLessThan180DayAdditions { get; set; }


                        public long AddlnDeprOnAssetLessThan180Days { get; set; }


                        /// <summary>
                        /// Stored as given; nothing here sums the full-rate, half-rate and
                        /// additional depreciation amounts.
                        /// </summary>
                        public long TotalDepreciation { get; set; }

                        public long DepDisAllowUs38_2 { get; set; }

                        public long NetAggregateDepreciation { get; set; }


                        public long ProportionateAggDepreciation { get; set; }


                        public long ExpdrOnTrforSaleAsset { get; set; }


                        public long CapGainUs50 { get; set; }


                        /// <summary>
                        /// A stored closing value; no member derives it from the figures above.
                        /// </summary>
                        public long WDVLastDay { get; set; }
                    }
                }
            }


            public partial class ScheduleDOAJSon
            {
                /// <summary>
                /// The five asset groups each wrap one or more rate blocks. None has an ignore
                /// setting.
                /// </summary>
                public LandJSon Land { get; set; }

                public BuildingJSon Building { get; set; }

                public FurniturefittingsJSon FurnitureFittings { get; set; }

                public IntangibleassetsJSon IntangibleAssets { get; set; }

                public ShipsJSon Ships { get; set; }


                public partial class LandJSon
                {
                    /// <summary>
                    /// The land detail carries only an opening and a closing value.
                    /// </summary>
                    public DepreciationDetailForLandJSon DepreciationDetail { get; set; }

                    public partial class DepreciationDetailForLandJSon
                    {
                        public long WDVFirstDay { get; set; }


                        public long WDVLastDay { get; set; }
                    }
                }

                public partial class BuildingJSon
                {
                    /// <summary>
                    /// Rate5JSon and Rate10JSon are declared at ScheduleDOAJSon level, so other
                    /// groups can reuse them. Rate40DOAJSon is nested here and is a different type
                    /// from the Rate40JSon under PlantMachineryJSon, although both are written
                    /// under the key "Rate40".
                    /// </summary>
                    public Rate5JSon Rate5 { get; set; }

                    public Rate10JSon Rate10 { get; set; }

                    public Rate40DOAJSon Rate40 { get; set; }

                    public partial class Rate40DOAJSon
                    {
                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                }

                public partial class Rate5JSon
                {
                    public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                }

                public partial class Rate10JSon
                {
                    public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                }

                public partial class FurniturefittingsJSon
                {
                    /// <summary>
                    /// Uses the same Rate10JSon class as BuildingJSon.Rate10, so a change to it
                    /// affects both the furniture and the building output.
                    /// </summary>
                    public Rate10JSon Rate10 { get; set; }
                }

                public partial class IntangibleassetsJSon
                {
                    public Rate25JSon Rate25 { get; set; }
                }

                public partial class Rate25JSon
                {
                    public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                }

                public partial class ShipsJSon
                {
                    public Rate20JSon Rate20 { get; set; }
                }

                public partial class Rate20JSon
                {
                    public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                }

                public partial class DepreciationDetailDOAJson
                {
                    /// <summary>
                    /// Shared by Rate5, Rate10, Rate40DOA, Rate25 and Rate20. It lacks
                    /// AdjustmentSec115BAC, Total and the three additional-depreciation fields of
                    /// DepreciationDetailJson.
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


                    /// <summary>
                    /// Stored as given, like the other totals and closing values in this class.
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

            public partial class ScheduleDEPJSon
            {
                /// <summary>
                /// The single member wraps the summary object under the key "SummaryFromDeprSch".
                /// </summary>
                public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
            }

            public partial class SummaryfromdeprschJSon
            {
                /// <summary>
                /// Plant machinery and building summaries are nested objects with one figure per
                /// rate. The other three groups are single amounts.
                /// </summary>
                public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }


                public BuildingsummaryJSon BuildingSummary { get; set; }


                public long FurnitureSummary { get; set; }


                public long IntangibleAssetSummary { get; set; }


                public long ShipsSummary { get; set; }


                /// <summary>
                /// A stored overall total; no member adds up the group summaries to produce it.
                /// </summary>
                public long TotalDepreciation { get; set; }
            }

            public partial class PlantmachinerysummaryJSon
            {
                /// <summary>
                /// TotPlntMach is stored alongside the four block totals, not computed from them.
                /// </summary>
                public long DeprBlockTot15Percent { get; set; }


                public long DeprBlockTot30Percent { get; set; }


                public long DeprBlockTot40Percent { get; set; }


                public long DeprBlockTot45Percent { get; set; }


                public long TotPlntMach { get; set; }
            }

            public partial class BuildingsummaryJSon
            {
                /// <summary>
                /// TotBuildng keeps this spelling as its JSON key and is stored, not summed from
                /// the three block totals.
                /// </summary>
                public long DeprBlockTot5Percent { get; set; }


                public long DeprBlockTot10Percent { get; set; }


                public long DeprBlockTot40Percent { get; set; }


                public long TotBuildng { get; set; }
            }

            public partial class ScheduleDCGJson
            {
                /// <summary>
                /// Mirrors ScheduleDEPJSon with separate classes of the same shape. Only the
                /// summary members carry a CG suffix in their keys; the amount keys inside match
                /// the depreciation summary.
                /// </summary>
                public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
            }

            public partial class SummaryfromdeprschcgJSon
            {
                /// <summary>
                /// The CG classes share no type with the depreciation summary, so a field added to
                /// one summary is not added to the other.
                /// </summary>
                public PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }


                public BuildingsummarycgJSon BuildingSummaryCG { get; set; }


                public long FurnitureSummary { get; set; }


                public long IntangibleAssetSummary { get; set; }


                public long ShipsSummary { get; set; }


                /// <summary>
                /// A stored value like its counterpart in SummaryfromdeprschJSon.
                /// </summary>
                public long TotalDepreciation { get; set; }
            }

            public partial class PlantmachinerysummarycgJSon
            {
                public long DeprBlockTot15Percent { get; set; }


                public long DeprBlockTot30Percent { get; set; }


                public long DeprBlockTot40Percent { get; set; }


                public long DeprBlockTot45Percent { get; set; }


                public long TotPlntMach { get; set; }
            }

            public partial class BuildingsummarycgJSon
            {
                public long DeprBlockTot5Percent { get; set; }


                public long DeprBlockTot10Percent { get; set; }


                public long DeprBlockTot40Percent { get; set; }


                public long TotBuildng { get; set; }
            }


            public partial class ScheduleESRJSon
            {
                /// <summary>
                /// Nine section entries and a total, each wrapping one Deductus35JSon.
                /// </summary>
                public DeductionUs35JSon DeductionUs35 { get; set; }

                public partial class DeductionUs35JSon
                {
                    /// <summary>
                    /// Every section class holds a single member, so the JSON for each section is
                    /// an object with one key, "DeductUs35", around the three amounts.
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
                    /// The total entry uses the same three-amount shape. Nothing here sums the nine
                    /// section entries into it.
                    /// </summary>
                    public Totus35JSon TotUs35 { get; set; }

                    public partial class Section35_1_IJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }

                    public partial class Section35_1_IiJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }

                    public partial class Section35_1_IiaJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }

                    public partial class Section35_1_IiiJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }

                    public partial class Section35_1_IvJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }

                    public partial class Section35_2AAJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }

                    public partial class Section35_2ABJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }

                    public partial class Section35_CCCJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }

                    public partial class Section35_CCDJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }

                    public partial class Totus35JSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                }
            }


            public partial class Deductus35JSon
            {
                /// <summary>
                /// Shared by all nine sections and the total, so changing this class changes every
                /// entry.
                /// </summary>
                public long AmtDebPL { get; set; }


                public long AmtUs35Allowable { get; set; }


                /// <summary>
                /// A stored value; no member derives it from AmtDebPL and AmtUs35Allowable.
                /// </summary>
                public long ExcessAmtOverDebPL { get; set; }
            }


            public partial class ScheduleCGFor23JSon
            {
                public ShortTermCapGainFor23JSon ShortTermCapGainFor23 { get; set; }


                public LongTermCapGain23Json LongTermCapGain23 { get; set; }

                /// <summary>
                /// SumOfCGIncm and TotScheduleCGFor23 are stored, not computed from the gain blocks
                /// or the transfer income.
                /// </summary>
                public long SumOfCGIncm { get; set; }

                public long IncmFromVDATrnsf { get; set; }

                public long TotScheduleCGFor23 { get; set; }


                /// <summary>
                /// JsonPropertyAttribute and JsonProperty name the same attribute, because C# lets
                /// the Attribute suffix be left off. Both forms in this file act the same way.
                /// </summary>
                [global::Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }


                /// <summary>
                /// Unlike DeducClaimInfo, these two members have no ignore setting, so null values
                /// follow the serializer's default handling.
                /// </summary>
                public CurrYrLossesJson CurrYrLosses { get; set; }


                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                public partial class ShortTermCapGainFor23JSon
                {
                    /// <summary>
                    /// Omitted when null, so a return with no land or building sale can leave it
                    /// unset.
                    /// </summary>
                    [global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }


                    public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }


                    /// <summary>
                    /// A null list is left out, while an empty list is written as an empty array.
                    /// </summary>
                    [global::Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
                    public global::System.Collections.Generic.List<EquityMFonSTTJson> EquityMFonSTT { get; set; }


                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }


                    public NRISecur115ADJson NRISecur115AD { get; set; }


                    public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }


                    /// <summary>
                    /// A plain string; this class checks no allowed values for the flag.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }


                    /// <summary>
                    /// Omitted when null, independently of the value of UnutilizedStcgFlag.
                    /// </summary>
                    [global::Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }


                    public long AmtDeemedStcg { get; set; }


                    public long TotalAmtDeemedStcg { get; set; }


                    /// <summary>
                    /// The three pass-through amounts split by rate are stored separately from
                    /// PassThrIncNatureSTCG; nothing here checks that they add up to it.
                    /// </summary>
                    public long PassThrIncNatureSTCG { get; set; }


                    public long PassThrIncNatureSTCG15Per { get; set; }


                    public long PassThrIncNatureSTCG30Per { get; set; }


                    public long PassThrIncNatureSTCGAppRate { get; set; }


                    [global::Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }


                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }


                    public long TotalAmtTaxUsDTAAStcg { get; set; }


                    /// <summary>
                    /// A stored total, not summed from the blocks or amounts above.
                    /// </summary>
                    public long TotalSTCG { get; set; }



                    public partial class SlumpSaleInStcgJson
                    {
                        public long FMV11UAEii { get; set; }


                        public long FMV11UAEiii { get; set; }


                        public long FullConsideration { get; set; }


                        public long NetWorthOfDivision { get; set; }


                        /// <summary>
                        /// A stored gain figure, not derived from the consideration and net worth
                        /// amounts in this class.
                        /// </summary>
                        public long CapgainonAssets { get; set; }
                    }

                    public partial class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }


                        public long NRItaxSTTNotPaid { get; set; }
                    }

                    public partial class NRISecur115ADJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }


                        public long FairMrktValueUnqshr { get; set; }


                        public long FullValueConsdSec50CA { get; set; }


                        public long FullValueConsdOthUnqshr { get; set; }


                        /// <summary>
                        /// Stored as given; no member combines the four consideration amounts above
                        /// into it.
                        /// </summary>
                        public long FullConsideration { get; set; }


                        /// <summary>
                        /// The same DeductSec48Json class is used by SaleOnOtherAssetsJson.
                        /// </summary>
                        public DeductSec48Json DeductSec48 { get; set; }


                        public long BalanceCG { get; set; }


                        public long LossSec94of7Or94of8 { get; set; }


                        public long CapgainonAssets { get; set; }
                    }

                    public partial class SaleOnOtherAssetsJson
                    {
                        /// <summary>
                        /// Its first eight members match NRISecur115ADJson, and it adds
                        /// DeemedStcgOnAssets and ExemptionOrDednUs54. The two classes are separate
                        /// types, so an instance of one cannot be assigned where the other is
                        /// expected.
                        /// </summary>
                        public long FullValueConsdRecvUnqshr { get; set; }


                        public long FairMrktValueUnqshr { get; set; }


                        public long FullValueConsdSec50CA { get; set; }


                        public long FullValueConsdOthUnqshr { get; set; }


                        public long FullConsideration { get; set; }


                        public DeductSec48Json DeductSec48 { get; set; }


                        public long BalanceCG { get; set; }


                        public long LossSec94of7Or94of8 { get; set; }


                        public long DeemedStcgOnAssets { get; set; }


                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }


                        /// <summary>
                        /// A stored final figure; nothing here derives it from BalanceCG, the loss,
                        /// the deemed amount or the exemption.
                        /// </summary>
                        public long CapgainonAssets { get; set; }
                    }

                    public partial class EquityMFonSTTJson
                    {
                        /// <summary>
                        /// The details object is dropped when null. MFSectionCode below is a plain
                        /// string that is still subject to the serializer's default null handling.
                        /// </summary>
                        [global::Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }

                        public string MFSectionCode { get; set; }
                    }


                    public partial class SaleofLandBuildJson
                    {
                        public partial class SaleofLandBuildStcgTypeJson
                        {
                            /// <summary>
                            /// Both dates are plain strings, and this class neither parses them nor
                            /// checks their format.
                            /// </summary>
                            public string DateofPurchase { get; set; }


                            public string DateofSale { get; set; }


                            public long FullConsideration { get; set; }


                            public long PropertyValuation { get; set; }
                        }

                        /// <summary>
                        /// The item type is declared inside this class, and the list is omitted
                        /// when null.
                        /// </summary>
                        [global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
                        public global::System.Collections.Generic.List<SaleofLandBuildStcgTypeJson> SaleofLandBuildDtls { get; set; }
                    }
                }

            }
        }
    }
}

/*
 * Declares the nested data classes that Newtonsoft.Json maps to and from the JSON of several
 * schedules: depreciation detail for each rate and asset type, summary totals from two
 * depreciation schedules, amounts for each deduction section, and the short- and long-term capital
 * gain blocks. The members declared here are auto-properties plus two ShouldSerialize methods, so
 * nothing is computed: every total is stored exactly as it is read or assigned. JSON object
 * nesting follows the property nesting, and each property name is the JSON key unless the
 * serializer is set to rename. Missing numeric keys stay 0 and missing objects or lists stay null.
 * Several rate and section wrappers share one detail type, while types that look alike in
 * different schedules stay separate and cannot be assigned to one another.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    #region Main JSON class
    public partial class ITR5U_22MainJson
    {
        public partial class ITRJson
        {
            #region ITR 5 Json
            public partial class ITR5Json
            {
                #region ScheduleDPM
                public partial class ScheduleDPMJson
                {
                    #region PlantMachineryJSon
                    public partial class PlantMachineryJSon
                    {
                        #region RateDtlsJSon Class Start

                        public partial class RateDtlsJSon
                        {
                        }
                        #endregion RateDtlsJSon Class End

                        #region Rate45DtlsJSon Class Start

                        /// <summary>
                        /// Wraps a single detail block for this rate. Its DepreciationDetail uses
                        /// the type nested just inside it, not the DepreciationDetailDPMJson
                        /// declared next to it in PlantMachineryJSon.
                        /// </summary>
                        public class Rate45DtlsJSon
                        {
                            #region DepreciationDetailDPMJson Class Start

                            /// <summary>
                            /// Has the same name as the detail type declared directly in
                            /// PlantMachineryJSon, but it is a separate type. It keeps the WDV,
                            /// realization, full-rate, total, disallowance and capital gain fields
                            /// but has no half-rate, 180-day addition or AddlnDepr fields, so with
                            /// default settings Newtonsoft skips those keys when reading into it.
                            /// </summary>
                            public class DepreciationDetailDPMJson
                            {
                                /// <summary>
                                /// Every amount in this block is a long, so values are whole
                                /// numbers and a key absent from the JSON leaves 0, which cannot be
                                /// told apart from an explicit 0.
                                /// </summary>
                                public long WDVFirstDay { get; set; }
                                public long RealizationTotalPeriod { get; set; }
                                public long FullRateDeprAmt { get; set; }
                                public long DepreciationAtFullRate { get; set; }
                                public long TotalDepreciation { get; set; }
                                public long DepDisAllowUs38_2 { get; set; }
                                /// <summary>
                                /// Net, proportionate and total depreciation are stored side by
                                /// side; nothing here checks that they agree with the component
                                /// amounts.
                                /// </summary>
                                public long NetAggregateDepreciation { get; set; }
                                public long ProportionateAggDepreciation { get; set; }
                                public long ExpdrOnTrforSaleAsset { get; set; }
                                public long CapGainUs50 { get; set; }
                                /// <summary>
                                /// The closing WDV is not derived from the opening WDV and
                                /// depreciation fields; it holds whatever the JSON or the caller
                                /// supplied.
                                /// </summary>
                                public long WDVLastDay { get; set; }

                            }
                            #endregion DepreciationDetailDPMJson Class End

                            /// <summary>
                            /// C# resolves a simple type name in the innermost enclosing type
                            /// first, so this is Rate45DtlsJSon.DepreciationDetailDPMJson and can
                            /// carry only the full-rate subset of fields.
                            /// </summary>
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        }
                        #endregion Rate45DtlsJSon Class End

                        #region DepreciationDetailDPMJson Class Start

                        /// <summary>
                        /// The fuller plant and machinery detail. Beyond the Rate45 variant, it
                        /// splits additions and realization by period, carries half-rate
                        /// depreciation and adds three AddlnDepr amounts.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            public long WDVFirstDay { get; set; }
                            /// <summary>
                            /// The additions and realization amounts come in pairs, one set feeding
                            /// the full-rate amount and the other the half-rate amount, going by
                            /// their names; the class keeps them independent.
                            /// </summary>
                            public long AdditionsGrThan180Days { get; set; }
                            public long RealizationTotalPeriod { get; set; }
                            public long FullRateDeprAmt { get; set; }
                            public long AdditionsLessThan180Days { get; set; }
                            public long RealizationPeriodDuringYear { get; set; }
                            /// <summary>
                            /// Holds the base amount for the half-rate calculation as given; no
                            /// rate is applied here.
                            /// </summary>
                            public long HalfRateDeprAmt { get; set; }
                            public long DepreciationAtFullRate { get; set; }
                            public long DepreciationAtHalfRate { get; set; }
                            /// <summary>
                            /// These three additional depreciation amounts appear in this type only
                            /// and not in the DOA detail type, so data moved into
                            /// DepreciationDetailDOAJson loses them.
                            /// </summary>
                            public long AddlnDeprOnGT180DayAdditions { get; set; }
                            public long AddlnDeprDuringYearAdditions { get; set; }
                            public long AddlnDeprOnLessThan180DayAdditions { get; set; }
                            /// <summary>
                            /// Stored rather than summed from the full-rate, half-rate and
                            /// additional amounts, so consistency between them is up to whoever
                            /// fills or reads the object.
                            /// </summary>
                            public long TotalDepreciation { get; set; }
                            public long DepDisAllowUs38_2 { get; set; }
                            public long NetAggregateDepreciation { get; set; }
                            public long ProportionateAggDepreciation { get; set; }
                            public long ExpdrOnTrforSaleAsset { get; set; }
                            public long CapGainUs50 { get; set; }
                            public long WDVLastDay { get; set; }

                        }
                        #endregion DepreciationDetailDPMJson Class End

                    }
                    #endregion PlantMachineryJSon

                }
                #endregion ScheduleDPM

                #region ScheduleDOA
                /// <summary>
                /// Groups one wrapper per asset type. Each rate wrapper holds a
                /// DepreciationDetailDOAJson, while Land holds only opening and closing WDV.
                /// </summary>
                public class ScheduleDOAJson
                {
                    #region LandJSon Class Start

                    public class LandJSon
                    {

                        #region DepreciationDetailForLandJSon Class Start
                        /// <summary>
                        /// Land carries only the two WDV figures, with no rate, addition or
                        /// depreciation fields.
                        /// </summary>
                        public class DepreciationDetailForLandJSon
                        {
                            /// <summary>
                            /// Opening WDV for land; 0 when the key is absent.
                            /// </summary>
                            public long WDVFirstDay { get; set; }
                            /// <summary>
                            /// Closing WDV for land; it is stored independently of WDVFirstDay,
                            /// with no check between them.
                            /// </summary>
                            public long WDVLastDay { get; set; }

                        }
                        #endregion DepreciationDetailForLandJSon Class End

                        //Added object to get DepreciationDetail for Land Asset at DOA schedule
                        public DepreciationDetailForLandJSon DepreciationDetail { get; set; }
                    }
                    #endregion LandJSon Class End

                    //Added object to get DepreciationDetail for Land Asset at DOA schedule
                    public LandJSon Land { get; set; }
                    #region BuildingJSon Class Start

                    /// <summary>
                    /// Exposes three rate wrappers. A rate absent from the JSON leaves its property
                    /// null, so readers must null-check both the wrapper and its DepreciationDetail
                    /// before reading amounts.
                    /// </summary>
                    public class BuildingJSon
                    {
                        #region Rate5JSon Class Start

                        public class Rate5JSon
                        {
                            /// <summary>
                            /// DepreciationDetailDOAJson is declared further down in
                            /// ScheduleDOAJson; C# allows this forward reference because nested
                            /// type names are visible across the whole enclosing class.
                            /// </summary>
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        #endregion Rate5JSon Class End

                        #region Rate10JSon Class Start

                        /// <summary>
                        /// Same shape as Rate5JSon but a separate type, so a Rate5JSon instance
                        /// cannot be assigned to the Rate10 property.
                        /// </summary>
                        public class Rate10JSon
                        {
                            /// <summary>
                            /// Resolves to the same shared DepreciationDetailDOAJson as the other
                            /// rate wrappers.
                            /// </summary>
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        #endregion Rate10JSon Class End

                        #region Rate40JSon Class Start

                        /// <summary>
                        /// Third building rate wrapper, again holding only the shared detail.
                        /// </summary>
                        public class Rate40JSon
                        {
                            /// <summary>
                            /// Shares the detail type, so all three building rates expose identical
                            /// amount fields.
                            /// </summary>
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        #endregion Rate40JSon Class End


                        //Added object to get Depreciation Details subtag for each
                        //rate tag to calculate Depreciation for Buildings at Schedule SUMMARY
                        public Rate5JSon Rate5 { get; set; }
                        /// <summary>
                        /// Serialized under the key Rate10 inside the building object, next to
                        /// Rate5 and Rate40.
                        /// </summary>
                        public Rate10JSon Rate10 { get; set; }
                        /// <summary>
                        /// Null unless the JSON has this rate; defaults to no object, not an empty
                        /// one.
                        /// </summary>
                        public Rate40JSon Rate40 { get; set; }
                    }
                    #endregion BuildingJSon Class End

                    //Added object to get Depreciation Details subtag for each
                    //rate tag to calculate Depreciation for Buildings at Schedule SUMMARY

                    public BuildingJSon Building { get; set; }
                    #region FurniturefittingsJSon Class Start

                    /// <summary>
                    /// Holds only one rate. Its nested Rate10JSon is distinct from
                    /// BuildingJSon.Rate10JSon, since each outer class resolves the name to its own
                    /// nested type.
                    /// </summary>
                    public class FurniturefittingsJSon
                    {
                        #region Rate10JSon Class Start
                        /// <summary>
                        /// Same shape as the building Rate10JSon, yet not interchangeable with it
                        /// in assignments.
                        /// </summary>
                        public class Rate10JSon
                        {
                            /// <summary>
                            /// Uses the shared DOA detail, so furniture amounts have the same
                            /// fields as building amounts.
                            /// </summary>
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        #endregion Rate10JSon Class End

                        //Adding object to get Depreciation Details subtag
                        public Rate10JSon Rate10 { get; set; }
                    }
                    #endregion FurniturefittingsJSon Class End


                    //Adding object to get Depreciation Details subtag for
                    //Furniture and Fittings to calculate Depreciation
                    //at SUMMARY Schedule
                    public FurniturefittingsJSon FurnitureFittings { get; set; }
                    #region IntangibleassetsJSon Class Start

                    /// <summary>
                    /// Intangible assets expose a single rate wrapper, Rate25.
                    /// </summary>
                    public class IntangibleassetsJSon
                    {
                        #region Rate25JSon Class Start

                        /// <summary>
                        /// A wrapper with one property, kept so the JSON nests the detail under a
                        /// Rate25 key.
                        /// </summary>
                        public class Rate25JSon
                        {
                            /// <summary>
                            /// Same shared DOA detail type as every other rate wrapper in this
                            /// schedule.
                            /// </summary>
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        #endregion Rate25JSon Class End
                        //Adding object to get Depreciation Details subtag for each
                        //rate tag to calculate Depreciation for Intangible Assets
                        //at SUMMARY Schedule
                        public Rate25JSon Rate25 { get; set; }
                    }
                    #endregion IntangibleassetsJSon Class End

                    //Adding object to get Depreciation Details subtag for each
                    //rate tag to calculate Depreciation for Intangible Assets
                    //at SUMMARY Schedule
                    public IntangibleassetsJSon IntangibleAssets { get; set; }
                    #region ShipsJSon Class Start

                    /// <summary>
                    /// Ships expose a single rate wrapper, Rate20.
                    /// </summary>
                    public class ShipsJSon
                    {
                        #region Rate20JSon Class Start

                        /// <summary>
                        /// A wrapper with one property, so the detail appears as
                        /// Rate20.DepreciationDetail in the JSON.
                        /// </summary>
                        public class Rate20JSon
                        {
                            /// <summary>
                            /// Shares DepreciationDetailDOAJson with all other DOA rate wrappers.
                            /// </summary>
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        #endregion Rate20JSon Class End

                        //Adding object to get Depreciation Details subtag for each
                        //rate tag to calculate Depreciation for Ships
                        //at SUMMARY Schedule
                        public Rate20JSon Rate20 { get; set; }
                    }
                    #endregion ShipsJSon Class End

                    //Adding object to get Depreciation Details subtag for each
                    //rate tag to calculate Depreciation for Ships
                    //at SUMMARY Schedule
                    public ShipsJSon Ships { get; set; }
                    #region DepreciationDetailDOAJson Class Start

                    //Object added for each rate tag at each asset type
                    //which are of same type, hence are moved to one class

                    public class DepreciationDetailDOAJson
                    {
                        /// <summary>
                        /// Shared by every rate wrapper in this schedule. Compared with
                        /// PlantMachineryJSon.DepreciationDetailDPMJson, it has the same fields
                        /// minus the three AddlnDepr amounts.
                        /// </summary>
                        public long WDVFirstDay { get; set; }
                        /// <summary>
                        /// As in the DPM detail, additions and realization are split across two
                        /// pairs of fields that the class keeps independent.
                        /// </summary>
                        public long AdditionsGrThan180Days { get; set; }
                        public long RealizationTotalPeriod { get; set; }
                        public long FullRateDeprAmt { get; set; }
                        public long AdditionsLessThan180Days { get; set; }
                        public long RealizationPeriodDuringYear { get; set; }
                        public long HalfRateDeprAmt { get; set; }
                        public long DepreciationAtFullRate { get; set; }
                        public long DepreciationAtHalfRate { get; set; }
                        /// <summary>
                        /// A stored total, not computed from DepreciationAtFullRate and
                        /// DepreciationAtHalfRate.
                        /// </summary>
                        public long TotalDepreciation { get; set; }
                        public long DepDisAllowUs38_2 { get; set; }
                        public long NetAggregateDepreciation { get; set; }
                        public long ProportionateAggDepreciation { get; set; }
                        public long ExpdrOnTrforSaleAsset { get; set; }
                        public long CapGainUs50 { get; set; }
                        /// <summary>
                        /// Closing WDV as supplied; no arithmetic ties it to WDVFirstDay or the
                        /// depreciation fields.
                        /// </summary>
                        public long WDVLastDay { get; set; }
                    }
                    #endregion DepreciationDetailDOAJson Class End

                }
                #endregion ScheduleDOA
                #region ScheduleDEP
                #region ScheduleDEPJson Class Start

                //To get value from SUMMARY scheduleDEP to be asigned at BS Schedule
                public class ScheduleDEPJson
                {
                    /// <summary>
                    /// The single entry point to the summary block; it is null when the JSON lacks
                    /// the key.
                    /// </summary>
                    public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }

                }
                #endregion ScheduleDEPJson Class End



                #region SummaryfromdeprschJSon Class Start

                //To get value from SUMMARY scheduleDEP to be asigned at BS Schedule
                public class SummaryfromdeprschJSon
                {
                    /// <summary>
                    /// Plant and machinery and buildings come as objects with totals for each rate,
                    /// while furniture, intangibles and ships are single longs.
                    /// </summary>
                    public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }
                    public BuildingsummaryJSon BuildingSummary { get; set; }
                    public long FurnitureSummary { get; set; }
                    public long IntangibleAssetSummary { get; set; }
                    public long ShipsSummary { get; set; }
                    /// <summary>
                    /// Stored as given; nothing adds the per-asset summaries to produce it.
                    /// </summary>
                    public long TotalDepreciation { get; set; }
                }
                #endregion SummaryfromdeprschJSon Class End

                #region PlantmachinerysummaryJSon Class Start

                //To get value from SUMMARY scheduleDEP to be asigned at BS Schedule
                public class PlantmachinerysummaryJSon
                {
                    /// <summary>
                    /// Holds one total for each of four rates plus TotPlntMach. Nothing enforces
                    /// that TotPlntMach equals the four added together.
                    /// </summary>
                    public long DeprBlockTot15Percent { get; set; }
                    public long DeprBlockTot30Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long DeprBlockTot45Percent { get; set; }
                    /// <summary>
                    /// Carried as its own key; a mismatch with the rate totals passes through
                    /// unchanged.
                    /// </summary>
                    public long TotPlntMach { get; set; }
                }
                #endregion PlantmachinerysummaryJSon Class End

                #region BuildingsummaryJSon Class Start

                //To get value from SUMMARY scheduleDEP to be asigned at BS Schedule
                public class BuildingsummaryJSon
                {
                    /// <summary>
                    /// Building totals for three rates plus TotBuildng, again with no check tying
                    /// them together.
                    /// </summary>
                    public long DeprBlockTot5Percent { get; set; }
                    public long DeprBlockTot10Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    /// <summary>
                    /// Stored independently of the three rate totals.
                    /// </summary>
                    public long TotBuildng { get; set; }
                }
                #endregion BuildingsummaryJSon Class End
                #endregion ScheduleDEP

                #region ScheduleDCG
                #region ScheduleDCGJson Class Start

                //To get value from SUMMARYCG scheduleDCGch schedule to be asign for BS Schedule
                public class ScheduleDCGJson
                {
                    /// <summary>
                    /// The capital gain variant of the depreciation summary. Its key
                    /// SummaryFromDeprSchCG differs from SummaryFromDeprSch, so the two blocks map
                    /// to different JSON properties.
                    /// </summary>
                    public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
                }
                #endregion ScheduleDCGJson Class End

                #region SummaryfromdeprschcgJSon Class Start

                //To get value from SUMMARYCG scheduleDCGch schedule to be asigned for BS Schedule
                public class SummaryfromdeprschcgJSon
                {
                    /// <summary>
                    /// Same shape as SummaryfromdeprschJSon, but the nested objects are separate
                    /// types under keys ending in CG, so values cannot be assigned across the two
                    /// schedules without copying each field.
                    /// </summary>
                    public PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }
                    public BuildingsummarycgJSon BuildingSummaryCG { get; set; }
                    public long FurnitureSummary { get; set; }
                    public long IntangibleAssetSummary { get; set; }
                    public long ShipsSummary { get; set; }
                    /// <summary>
                    /// Stored as given, like its counterpart in the depreciation summary.
                    /// </summary>
                    public long TotalDepreciation { get; set; }
                }
                #endregion SummaryfromdeprschcgJSon Class End

                #region PlantmachinerysummarycgJSon Class Start

                //To get value from SUMMARYCG scheduleDCGch schedule to be asigned for BS Schedule
                public class PlantmachinerysummarycgJSon
                {
                    /// <summary>
                    /// Same four rate totals as PlantmachinerysummaryJSon, in a distinct type.
                    /// </summary>
                    public long DeprBlockTot15Percent { get; set; }
                    public long DeprBlockTot30Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long DeprBlockTot45Percent { get; set; }
                    public long TotPlntMach { get; set; }
                }
                #endregion PlantmachinerysummarycgJSon Class End

                #region BuildingsummarycgJSon Class Start

                //To get value from SUMMARYCG scheduleDCGch schedule to be asigned for BS Schedule
                public class BuildingsummarycgJSon
                {
                    /// <summary>
                    /// Same three rate totals as BuildingsummaryJSon, in a distinct type.
                    /// </summary>
                    public long DeprBlockTot5Percent { get; set; }
                    public long DeprBlockTot10Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long TotBuildng { get; set; }
                }
                #endregion BuildingsummarycgJSon Class End
                #endregion ScheduleDCG

                #region ScheduleESR
                #region ScheduleESRJson Class Start

                /// <summary>
                /// Holds one block, DeductionUs35, with a wrapper for each section plus a total.
                /// </summary>
                public class ScheduleESRJson
                {
                    #region DeductionUs35JSon Schedule Start
                    /// <summary>
                    /// Ten wrapper properties, each holding the shared three-amount Deductus35JSon.
                    /// </summary>
                    public class DeductionUs35JSon
                    {
                        #region Section35_1_IJSon Schedule Start
                        public class Section35_1_IJSon
                        {
                            /// <summary>
                            /// Every section wrapper nests its amounts one level down under
                            /// DeductUs35.
                            /// </summary>
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        #endregion Section35_1_IJSon Schedule End
                        #region Section35_1_IiJSon Schedule Start
                        public class Section35_1_IiJSon
                        {
                            /// <summary>
                            /// Same single-property shape as the other section wrappers.
                            /// </summary>
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        #endregion Section35_1_IiJSon Schedule End

                        #region Section35_1_IiaJSon Schedule Start
                        public class Section35_1_IiaJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        #endregion Section35_1_IiaJSon Schedule End
                        #region Section35_1_IiiJSon Schedule Start
                        public class Section35_1_IiiJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        #endregion Section35_1_IiiJSon Schedule End
                        #region Section35_1_IvJSon Schedule Start
                        public class Section35_1_IvJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        #endregion Section35_1_IvJSon Schedule End
                        #region Section35_2AAJSon Schedule Start
                        public class Section35_2AAJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        #endregion Section35_2AAJSon Schedule End
                        #region Section35_2ABJSon Schedule Start
                        public class Section35_2ABJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        #endregion Section35_2ABJSon Schedule End
                        #region Section35_CCCJSon Schedule Start
                        public class Section35_CCCJSon
                        {
                            /// <summary>
                            /// Each wrapper is a separate type, though all hold the same
                            /// Deductus35JSon.
                            /// </summary>
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        #endregion Section35_CCCJSon Schedule End
                        #region Section35_CCDJSon Schedule Start
                        public class Section35_CCDJSon
                        {
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        #endregion Section35_CCDJSon Schedule End
                        #region Totus35JSon Schedule Start
                        public class Totus35JSon
                        {
                            /// <summary>
                            /// The total row uses the same three-field shape as the individual
                            /// sections.
                            /// </summary>
                            public Deductus35JSon DeductUs35 { get; set; }
                        }
                        #endregion Totus35JSon Schedule End
                        /// <summary>
                        /// JSON keys come from property names such as Section35_1_i, not from class
                        /// names like Section35_1_IJSon, so renaming a property changes the key.
                        /// </summary>
                        public Section35_1_IJSon Section35_1_i { get; set; }
                        public Section35_1_IiJSon Section35_1_ii { get; set; }
                        public Section35_1_IiaJSon Section35_1_iia { get; set; }
                        public Section35_1_IiiJSon Section35_1_iii { get; set; }
                        /// <summary>
                        /// A missing section leaves this property null, and readers must null-check
                        /// before reaching DeductUs35.
                        /// </summary>
                        public Section35_1_IvJSon Section35_1_iv { get; set; }
                        public Section35_2AAJSon Section35_2AA { get; set; }
                        public Section35_2ABJSon Section35_2AB { get; set; }
                        public Section35_CCCJSon Section35_CCC { get; set; }
                        public Section35_CCDJSon Section35_CCD { get; set; }
                        /// <summary>
                        /// A stored total; nothing here sums the nine section rows into it.
                        /// </summary>
                        public Totus35JSon TotUs35 { get; set; }
                    }
                    #endregion DeductionUs35JSon Schedule End

                    /// <summary>
                    /// Null when the JSON omits the block, like every other object-typed property
                    /// here.
                    /// </summary>
                    public DeductionUs35JSon DeductionUs35 { get; set; }

                }
                #endregion ScheduleESRJson Class End

                #region DeductionClassSchedule Start
                /// <summary>
                /// Shared by every section and the total. It holds three whole-number amounts with
                /// no check between them.
                /// </summary>
                public class Deductus35JSon
                {
                    #region AmtDebPL Schedule Start
                    /// <summary>
                    /// Defaults to 0 when absent from the JSON.
                    /// </summary>
                    public long AmtDebPL
                    {
                        get; set;
                    }
                    #endregion AmtDebPL Schedule End

                    #region AmtUs35Allowable Schedule Start
                    /// <summary>
                    /// Stored as given; no cap against AmtDebPL is applied.
                    /// </summary>
                    public long AmtUs35Allowable
                    {
                        get; set;
                    }
                    #endregion AmtUs35Allowable Schedule End

                    #region ExcessAmtOverDebPL Schedule Start
                    /// <summary>
                    /// Stored independently rather than derived from AmtUs35Allowable and AmtDebPL.
                    /// </summary>
                    public long ExcessAmtOverDebPL
                    {
                        get; set;
                    }
                    #endregion ExcessAmtOverDebPL Schedule End
                }
                #endregion DeductionClassSchedule End
                #endregion ScheduleESR

                #region ScheduleCG
                #region ScheduleCGJson Class Start

                public partial class ScheduleCGJson
                {
                    #region ShortTermCapGainJSon Class Start

                    /// <summary>
                    /// The short-term gain block, grouping land and building sales, slump sale, the
                    /// equity list, non-resident blocks, other assets and stored totals.
                    /// </summary>
                    public class ShortTermCapGainJSon
                    {

                        #region EquityMFonSTTJson Class Start

                        /// <summary>
                        /// The element type of the EquityMFonSTT list, pairing a detail object with
                        /// a section code string.
                        /// </summary>
                        public class EquityMFonSTTJson
                        {
                            /// <summary>
                            /// With NullValueHandling.Ignore, a null EquityMFonSTTDtls is omitted
                            /// when writing rather than emitted as null, and an explicit JSON null
                            /// is skipped when reading.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                            /// <summary>
                            /// Has no null handling attribute, so under default settings a null
                            /// code is written as null.
                            /// </summary>
                            public string MFSectionCode { get; set; }

                        }

                        /// <summary>
                        /// Short-term slump sale amounts. Compared with the long-term variant, it
                        /// lacks SlumpBalance and DeductionUnderSec54.
                        /// </summary>
                        public class SlumpSaleInStcgJson
                        {
                            public long FMV11UAEii { get; set; }
                            public long FMV11UAEiii { get; set; }
                            public long FullConsideration { get; set; }
                            public long NetWorthOfDivision { get; set; }
                            public long CapgainonAssets { get; set; }
                        }
                        #endregion EquityMFonSTTJson Class End
                        /// <summary>
                        /// Omitted from output when null, so a return with no land or building sale
                        /// writes no SaleofLandBuild key.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SaleofLandBuildJson SaleofLandBuild { get; set; }
                        /// <summary>
                        /// Has no null handling attribute, so a null value is written as null under
                        /// default settings.
                        /// </summary>
                        public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }


                        /// <summary>
                        /// Holds a list of sale rows, one element for each property sold.
                        /// </summary>
                        public class SaleofLandBuildJson
                        {
                            public class SaleofLandBuildDtlsJson
                            {
                                /// <summary>
                                /// The date is kept as a string; no parsing or format check happens
                                /// here.
                                /// </summary>
                                public string DateofPurchase { get; set; }
                                /// <summary>
                                /// Newtonsoft calls a method named ShouldSerialize plus the
                                /// property name before writing that property. Returning false for
                                /// null or empty text drops the key, while any other text, even a
                                /// single space, is written.
                                /// </summary>
                                public bool ShouldSerializeDateofPurchase()
                                {
                                    if (String.IsNullOrEmpty(this.DateofPurchase)) return false;
                                    return true;
                                }
                                /// <summary>
                                /// A string with the same conditional output as DateofPurchase.
                                /// </summary>
                                public string DateofSale { get; set; }
                                /// <summary>
                                /// Mirrors ShouldSerializeDateofPurchase: DateofSale is left out
                                /// when null or empty. This affects only writing, never reading.
                                /// </summary>
                                public bool ShouldSerializeDateofSale()
                                {
                                    if (String.IsNullOrEmpty(this.DateofSale)) return false;
                                    return true;
                                }
                                /// <summary>
                                /// Consideration, valuation and deduction amounts are all stored
                                /// independently as whole numbers.
                                /// </summary>
                                public long FullConsideration { get; set; }
                                public long PropertyValuation { get; set; }
                                public long FullConsideration50C { get; set; }
                                public long Reduction48iii { get; set; }
                                public long AquisitCost { get; set; }
                                public long ImproveCost { get; set; }
                                public long ExpOnTrans { get; set; }
                                /// <summary>
                                /// Not derived from the acquisition, improvement and transfer costs
                                /// above it.
                                /// </summary>
                                public long TotalDedn { get; set; }
                                /// <summary>
                                /// Stored as given rather than computed from the consideration and
                                /// TotalDedn.
                                /// </summary>
                                public long Balance { get; set; }

                                /// <summary>
                                /// A nested object that stays null when absent; it has no null
                                /// handling attribute, so it is written as null.
                                /// </summary>
                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                public long CapgainonAssets { get; set; }
                                /// <summary>
                                /// The last field of each sale row, a nested object, again without
                                /// null handling.
                                /// </summary>
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                            }
                            /// <summary>
                            /// Null when the key is absent and an empty list for an empty JSON
                            /// array. Element order follows the JSON array.
                            /// </summary>
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        }

                        /// <summary>
                        /// Holds two amounts, split by whether STT was paid.
                        /// </summary>
                        public class NRITransacSec48DtlJson
                        {
                            public long NRItaxSTTPaid { get; set; }
                            public long NRItaxSTTNotPaid { get; set; }
                        }

                        /// <summary>
                        /// Carries consideration parts, a DeductSec48 object, the balance and the
                        /// gain, with nothing computed between them.
                        /// </summary>
                        public class NRISecur115ADJson
                        {
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            /// <summary>
                            /// A nested deduction object; readers must null-check it before use.
                            /// </summary>
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public long LossSec94of7Or94of8 { get; set; }
                            public long CapgainonAssets { get; set; }
                        }
                        /// <summary>
                        /// The same fields as NRISecur115ADJson plus DeemedSTCGDeprAsset and
                        /// ExemptionOrDednUs54.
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
                        /// <summary>
                        /// One element per equity or fund entry; null when absent.
                        /// </summary>
                        public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                        public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                        public NRISecur115ADJson NRISecur115AD { get; set; }
                        public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }
                        /// <summary>
                        /// A plain string flag stored next to UnutilizedCg; nothing here ties the
                        /// flag's value to whether UnutilizedCg is present.
                        /// </summary>
                        public string UnutilizedStcgFlag { get; set; }
                        /// <summary>
                        /// UnutilizedCg is omitted from output when null, unlike the flag string
                        /// above it.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UnutilizedCgJson UnutilizedCg { get; set; }
                        public long AmtDeemedStcg { get; set; }
                        public long AmtDeemedStcg45iv { get; set; }
                        /// <summary>
                        /// Stored rather than computed from AmtDeemedStcg and AmtDeemedStcg45iv.
                        /// </summary>
                        public long TotalAmtDeemedStcg { get; set; }
                        /// <summary>
                        /// These pass-through amounts are split by rate, and the overall value is
                        /// not checked against the parts.
                        /// </summary>
                        public long PassThrIncNatureSTCG { get; set; }
                        public long PassThrIncNatureSTCG15Per { get; set; }
                        public long PassThrIncNatureSTCG30Per { get; set; }
                        public long PassThrIncNatureSTCGAppRate { get; set; }
                        /// <summary>
                        /// NRICgDTAA is omitted from output when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRICgDTAAJson NRICgDTAA { get; set; }
                        public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                        public long TotalAmtTaxUsDTAAStcg { get; set; }
                        /// <summary>
                        /// The short-term total is stored as given; nothing in this class adds up
                        /// the blocks above.
                        /// </summary>
                        public long TotalSTCG { get; set; }
                    }
                    #endregion ShortTermCapGainJSon Class End

                    #region LongTermCapGainJson Class Start

                    public partial class LongTermCapGainJson
                    {
                        /// <summary>
                        /// Left out of output when null, matching the short-term block's handling
                        /// of SaleofLandBuild.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SaleofLandBuildJson SaleofLandBuild { get; set; }
                        /// <summary>
                        /// Has no null handling attribute, so a null value is written as null.
                        /// </summary>
                        public SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }

                        /// <summary>
                        /// The long-term slump sale adds SlumpBalance and DeductionUnderSec54 to
                        /// the fields of the short-term variant.
                        /// </summary>
                        public class SlumpSaleInLtcgJSon
                        {
                            public long FMV11UAEii { get; set; }
                            public long FMV11UAEiii { get; set; }
                            public long FullConsideration { get; set; }
                            public long NetWorthOfDivision { get; set; }
                            public long SlumpBalance { get; set; }
                            public long DeductionUnderSec54 { get; set; }
                            public long CapgainonAssets { get; set; }
                        }
                        /// <summary>
                        /// Bond and debenture sale amounts, with a nested DeductSec48 object.
                        /// </summary>
                        public class SaleofBondsDebntrJson
                        {
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                        }

                        public partial class Proviso112ApplicableJson
                        {
                            /// <summary>
                            /// Holds a section code string only; it is null when absent and written
                            /// as null by default.
                            /// </summary>
                            public string Proviso112SectionCode { get; set; }
                        }
                        /// <summary>
                        /// These long-term sub-blocks are all object-typed, so each is null when
                        /// its key is missing.
                        /// </summary>
                        public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                        public Proviso112ApplicableJson Proviso112Applicable { get; set; }
                        public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                        public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                        public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                        public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                        public SaleofAssetNAJson SaleofAssetNA { get; set; }
                        /// <summary>
                        /// A string flag paired with UnutilizedCg, mirroring UnutilizedStcgFlag.
                        /// </summary>
                        public string UnutilizedLtcgFlag { get; set; }
                        /// <summary>
                        /// UnutilizedCg is omitted from output when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UnutilizedCgJson UnutilizedCg { get; set; }
                        public long AmtDeemedLtcg { get; set; }
                        public long AmtDeemedLtcg45iv { get; set; }
                        /// <summary>
                        /// Stored independently of AmtDeemedLtcg and AmtDeemedLtcg45iv.
                        /// </summary>
                        public long TotalAmtDeemedLtcg { get; set; }
                        public long PassThrIncNatureLTCG { get; set; }
                        public long PassThrIncNatureLTCGUs112A { get; set; }
                        public long PassThrIncNatureLTCG10Per { get; set; }
                        public long PassThrIncNatureLTCG20Per { get; set; }
                        /// <summary>
                        /// NRICgDTAA is omitted from output when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRICgDTAAJson NRICgDTAA { get; set; }
                        public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                        public long TotalAmtTaxUsDTAALtcg { get; set; }
                        /// <summary>
                        /// The long-term total is stored as given, not summed from the sub-blocks.
                        /// </summary>
                        public long TotalLTCG { get; set; }
                    }

                    #endregion LongTermCapGainJson Class End

                    /// <summary>
                    /// The root of the short-term block; readers must null-check it before reaching
                    /// its members.
                    /// </summary>
                    public ShortTermCapGainJSon ShortTermCapGain { get; set; }
                    public LongTermCapGainJson LongTermCapGain { get; set; }
                    /// <summary>
                    /// Stored independently of TotalSTCG and TotalLTCG.
                    /// </summary>
                    public long IncChargeableHeadCapGain { get; set; }
                    /// <summary>
                    /// DeducClaimInfo is omitted from output when null; the two objects after it
                    /// have no such attribute.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeducClaimInfoJson DeducClaimInfo { get; set; }
                    public CurrYrLossesJson CurrYrLosses { get; set; }
                    /// <summary>
                    /// The last object in the schedule; it is null when the JSON lacks the key.
                    /// </summary>
                    public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }
                }
                #endregion ScheduleCGJson Class End
                #endregion ScheduleCG

            }
            #endregion ITR 5 Json
        }
    }
    #endregion Main JSON class
}

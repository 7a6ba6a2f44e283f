/*
 * Declares nested Newtonsoft.Json data classes that mirror the JSON layout of the DPM, DOA, DEP,
 * DCG, ESR and CG schedules; they hold figures but compute none of them. A caller fills the
 * objects and hands the root to the serializer, or the serializer builds them from JSON, and no
 * method runs in between, so every total must be set consistently by that caller. Reference-typed
 * properties marked NullValueHandling.Ignore drop out of the output when null, while every long is
 * always written, as 0 when unset. A few depreciation detail shapes are reused under per-rate
 * wrappers, and property names, not class names, decide the JSON keys.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;

namespace BriteRex.API21
{
    public partial class ITR6MainJson
    {
        public partial class ITRJSon
        {
            //////////////////////////////////////// Schedule DPM Start Here//////////////////////////////////////

            public partial class ScheduleDPMJSon
            {
                public partial class PlantMachineryJSon
                {

                    /// <summary>
                    /// Rate30 and Rate40 share RateDtlsJSon, so both serialize to the same inner
                    /// layout. A null wrapper omits its whole key: with Rate30 set and Rate40 null,
                    /// the output has a "Rate30" key and no "Rate40" key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate30 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate40 { get; set; }

                    /// <summary>
                    /// Rate45 needs its own wrapper type because its detail class differs from the
                    /// one Rate30 and Rate40 use; see Rate45DtlsJSon.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate45DtlsJSon Rate45 { get; set; }
                    /// <summary>
                    /// Inside this class the name DepreciationDetailDPMJson resolves to the
                    /// nineteen-field class declared directly in PlantMachineryJSon, not to the one
                    /// nested in Rate45DtlsJSon, because C# searches enclosing class scopes outward
                    /// and never looks inside a sibling class.
                    /// </summary>
                    public class RateDtlsJSon
                    {
                        /// <summary>
                        /// When DepreciationDetail is null it is skipped, so a wrapper set with no
                        /// detail serializes as an empty object, for example "Rate30": {}.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }

                    }



                    /// <summary>
                    /// The nested DepreciationDetailDPMJson below shadows the PlantMachineryJSon
                    /// one within this class, so Rate45 gets the thirteen-field shape. Renaming or
                    /// moving that nested class would silently switch Rate45 to the nineteen-field
                    /// layout and change its JSON.
                    /// </summary>
                    public class Rate45DtlsJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }

                        /// <summary>
                        /// Lacks AdditionsGrThan180Days, AdditionsLessThan180Days,
                        /// RealizationPeriodDuringYear, HalfRateDeprAmt, DepreciationAtHalfRate and
                        /// AddlnDeprDuringYearAdditions. All thirteen fields are non-nullable
                        /// longs, so they are written on every serialize, and a key missing from
                        /// incoming JSON leaves 0; a zero and an absent value look the same
                        /// afterwards.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            public long WDVFirstDay { get; set; }
                            public long RealizationTotalPeriod { get; set; }
                            public long FullRateDeprAmt { get; set; }
                            public long DepreciationAtFullRate { get; set; }
                            public long AddlnDeprOnGT180DayAdditions { get; set; }
                            public long AddlnDeprOnLessThan180DayAdditions { get; set; }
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
                    /// Nineteen-field detail reached by Rate30 and Rate40 through RateDtlsJSon. It
                    /// is the Rate45 shape plus the six additions, realization-during-year,
                    /// half-rate and during-year fields, so a field added here does not appear
                    /// under Rate45.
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
            //////////////////////////////////////// Schedule DPM End Here//////////////////////////////////////

            //////////////////////////////////////// Schedule DOA Start Here//////////////////////////////////////

            public class ScheduleDOAJSon
            {

                /// <summary>
                /// Each of the five asset groups is optional. A null group is omitted from the
                /// output, and a missing or null group in incoming JSON leaves the property null,
                /// so readers must null-check every level before reaching DepreciationDetail.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LandJSon Land { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BuildingJSon Building { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public FurnitureFittingsJSon FurnitureFittings { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IntangibleAssetsJSon IntangibleAssets { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShipsJSon Ships { get; set; }
                /// <summary>
                /// Land carries only the opening and closing WDV, with no rate wrapper and no
                /// depreciation amounts, unlike the other four groups.
                /// </summary>
                public class LandJSon
                {
                    /// <summary>
                    /// Unlike the rate-based groups, Land holds its detail directly, so the path is
                    /// Land.DepreciationDetail with no rate key in between.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepreciationDetailForLandJson DepreciationDetail { get; set; }

                    public class DepreciationDetailForLandJson
                    {
                        public long WDVFirstDay { get; set; }
                        public long WDVLastDay { get; set; }
                    }
                }
                /// <summary>
                /// Sixteen-field detail shared by all six rate wrappers under Building,
                /// FurnitureFittings, IntangibleAssets and Ships. It is the nineteen-field
                /// plant-and-machinery shape minus the three AddlnDepr fields, so one change here
                /// alters the JSON of all six rates at once.
                /// </summary>
                public class Depreciationdetail5JSon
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

                /// <summary>
                /// The three building rates use wrapper classes with identical bodies, so each rate
                /// has its own type. The keys written are the property names Rate5, Rate10 and
                /// Rate40.
                /// </summary>
                public class BuildingJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate5JSon Rate5 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate10JSon Rate10 { get; set; }

                    /// <summary>
                    /// The class is Rate401JSon, but the key written and read is Rate40, taken from
                    /// the property name, because the attribute gives no name override.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate401JSon Rate40 { get; set; }
                    public class Rate5JSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }


                    public class Rate10JSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }

                    }


                    /// <summary>
                    /// It has the same single DepreciationDetail member as Rate5JSon and
                    /// Rate10JSon, so the three building rates differ only in their key.
                    /// </summary>
                    public class Rate401JSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }


                }

                /// <summary>
                /// Furniture has one rate. The property Rate10, of type Rate101, gives the key
                /// Rate10; Building uses the same key name without conflict because the two sit
                /// under different parent objects.
                /// </summary>
                public class FurnitureFittingsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate101 Rate10 { get; set; }
                    public class Rate101
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }

                    }


                }

                /// <summary>
                /// Only a Rate25 entry exists, serialized under the key Rate25 with the shared
                /// sixteen-field detail.
                /// </summary>
                public class IntangibleAssetsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IntanRate25Json Rate25 { get; set; }

                    public class IntanRate25Json
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }

                    }

                }

                /// <summary>
                /// It has the same sixteen long fields with the same names as
                /// Depreciationdetail5JSon, so either class produces identical JSON keys.
                /// </summary>
                public class Depreciationdetail10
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

                /// <summary>
                /// The key is Rate20, from the property name; the class name ShopRate20Json has no
                /// effect on the JSON.
                /// </summary>
                public class ShipsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ShopRate20Json Rate20 { get; set; }

                    public class ShopRate20Json
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }

                    }

                }

            }
            //////////////////////////////////////// Schedule DOA End Here//////////////////////////////////////

            //////////////////////////////////////// Schedule DEP Start Here//////////////////////////////////////

            public class ScheduleDEPJSon
            {
                /// <summary>
                /// SummaryFromDeprSch is the only member, so when it is null the schedule
                /// serializes as an empty object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchJSon SummaryFromDeprSch { get; set; }
            }

            /// <summary>
            /// Plant-and-machinery and building totals are nested objects that can be left out,
            /// while furniture, intangible and ships summaries are bare longs that are always
            /// written. TotalDepreciation is stored, not computed; nothing here adds up the other
            /// members, so the caller must keep it in step with them.
            /// </summary>
            public class SummaryFromDeprSchJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachinerySummaryJSon PlantMachinerySummary { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BuildingSummaryJSon BuildingSummary { get; set; }
                public long FurnitureSummary { get; set; }

                public long IntangibleAssetSummary { get; set; }

                public long ShipsSummary { get; set; }

                public long TotalDepreciation { get; set; }

            }



            /// <summary>
            /// Holds one figure per block named by rate, plus TotPlntMach. Nothing here checks that
            /// TotPlntMach matches the four block figures.
            /// </summary>
            public class PlantMachinerySummaryJSon
            {
                public long DeprBlockTot15Percent { get; set; }

                public long DeprBlockTot30Percent { get; set; }

                public long DeprBlockTot40Percent { get; set; }

                public long DeprBlockTot45Percent { get; set; }

                public long TotPlntMach { get; set; }

            }


            /// <summary>
            /// Its block names match the Rate5, Rate10 and Rate40 wrappers of the DOA Building
            /// group. TotBuildng is, like every total here, whatever the caller sets.
            /// </summary>
            public class BuildingSummaryJSon
            {
                public long DeprBlockTot5Percent { get; set; }

                public long DeprBlockTot10Percent { get; set; }

                public long DeprBlockTot40Percent { get; set; }

                public long TotBuildng { get; set; }
            }



            //////////////////////////////////////// Schedule DEP End Here//////////////////////////////////////




            //////////////////////////////////////// Schedule DCG Start Here//////////////////////////////////////

            public class ScheduleDCGJSon
            {
                /// <summary>
                /// It has the same layout as the DEP schedule. The keys that differ are
                /// SummaryFromDeprSchCG, PlantMachinerySummaryCG and BuildingSummaryCG; the leaf
                /// keys inside them are identical to the DEP ones.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchCGJSon SummaryFromDeprSchCG { get; set; }

            }

            /// <summary>
            /// As in the DEP summary, only the two nested summaries can be omitted. The four longs,
            /// including TotalDepreciation, are always written and are never derived from the
            /// nested values.
            /// </summary>
            public class SummaryFromDeprSchCGJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachinerySummaryCGJSon PlantMachinerySummaryCG { get; set; }

                /// <summary>
                /// BuildingSummaryCGHSon is the declared type name; only the property name
                /// BuildingSummaryCG reaches the JSON.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BuildingSummaryCGHSon BuildingSummaryCG { get; set; }

                public long FurnitureSummary { get; set; }

                public long IntangibleAssetSummary { get; set; }

                public long ShipsSummary { get; set; }

                public long TotalDepreciation { get; set; }

            }

            /// <summary>
            /// Its leaf fields and names are identical to PlantMachinerySummaryJSon; only the
            /// parent key marks these as the CG figures.
            /// </summary>
            public class PlantMachinerySummaryCGJSon
            {
                public long DeprBlockTot15Percent { get; set; }

                public long DeprBlockTot30Percent { get; set; }

                public long DeprBlockTot40Percent { get; set; }

                public long DeprBlockTot45Percent { get; set; }

                public long TotPlntMach { get; set; }

            }

            /// <summary>
            /// Its leaf fields and names are identical to BuildingSummaryJSon, so both serialize to
            /// the same inner keys.
            /// </summary>
            public class BuildingSummaryCGHSon
            {
                public long DeprBlockTot5Percent { get; set; }

                public long DeprBlockTot10Percent { get; set; }

                public long DeprBlockTot40Percent { get; set; }

                public long TotBuildng { get; set; }
            }

            //////////////////////////////////////// Schedule DCG End Here//////////////////////////////////////


            //////////////////////////////////////// Schedule ESR Start Here//////////////////////////////////////
            public class ScheduleESRJSon
            {
                /// <summary>
                /// A null DeductionUs35 leaves this schedule as an empty object in the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionUs35JSon DeductionUs35 { get; set; }
            }

            /// <summary>
            /// Holds ten optional entries, nine per-section plus TotUs35, each a wrapper around one
            /// DeductUs35JSon. Any entry left null is omitted, so a section with nothing to report
            /// does not appear at all.
            /// </summary>
            public class DeductionUs35JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iJSon Section35_1_i { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iiJSon Section35_1_ii { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iiaJSon Section35_1_iia { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iiiJSon Section35_1_iii { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_ivJSon Section35_1_iv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_2AAJSon Section35_2AA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_2ABJSon Section35_2AB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_CCCJSon Section35_CCC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_CCDJSon Section35_CCD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotUs35JSon TotUs35 { get; set; }
            }

            public class Section35_1_iJSon
            {
                /// <summary>
                /// Every section wrapper has this same single DeductUs35 member, so each section
                /// key in the JSON nests one more "DeductUs35" object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }

            /// <summary>
            /// This is the one leaf shape for every section and for the total: three always-written
            /// longs. ExcessAmtOverDebPL is not derived from the other two here, so whatever the
            /// caller sets is what is written.
            /// </summary>
            public class DeductUs35JSon
            {
                public long AmtDebPL { get; set; }

                public long AmtUs35Allowable { get; set; }

                public long ExcessAmtOverDebPL { get; set; }
            }

            public class Section35_1_iiJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }
            public class Section35_1_iiaJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }
            public class Section35_1_iiiJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }
            public class Section35_1_ivJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }
            public class Section35_2AAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }
            public class Section35_2ABJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }
            public class Section35_CCCJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }
            public class Section35_CCDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }
            /// <summary>
            /// TotUs35 has the same shape as a section, and nothing here sums the sections into it.
            /// </summary>
            public class TotUs35JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }
            //////////////////////////////////////// Schedule ESR End Here//////////////////////////////////////

            //////////////////////////////////////// Schedule CG Start Here//////////////////////////////////////

            public class ScheduleCGJSon
            {
                /// <summary>
                /// Apart from IncChargeableHeadCapGain, every member is an optional object that is
                /// omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainJSon ShortTermCapGain { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGainJSon LongTermCapGain { get; set; }

                /// <summary>
                /// IncChargeableHeadCapGain is a bare long, so it is always written, as 0 when
                /// unset, even when every sibling object is omitted.
                /// </summary>
                public long IncChargeableHeadCapGain { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJSon DeducClaimInfo { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJSon CurrYrLosses { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJSon AccruOrRecOfCG { get; set; }


                /// <summary>
                /// Holds four optional lists of claim rows and a total. A null list is omitted, but
                /// an empty list is written as an empty JSON array, so null and empty give
                /// different output.
                /// </summary>
                public class DeducClaimInfoJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }

                    /// <summary>
                    /// TotDeductClaim is a plain stored value; it is not summed from the
                    /// AmtDeducted of the rows in the four lists.
                    /// </summary>
                    public long TotDeductClaim { get; set; }

                    /// <summary>
                    /// Date members are plain strings, and no date format is checked or converted
                    /// in these classes.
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
                    /// Rows in this list carry a transfer date and an amount invested in place of
                    /// the new-asset cost and deposit fields the other three row types have.
                    /// </summary>
                    public class DeducClaimDtlsUs54ECJson
                    {
                        public string DateofTransfer { get; set; }

                        public long AmtInvested { get; set; }

                        public string DateofInvestment { get; set; }

                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// These fields and names are identical to DeducClaimDtlsUs54GAJson; only the
                    /// list a row sits in tells the two apart.
                    /// </summary>
                    public class DeducClaimDtlsUs54GJson
                    {
                        public string DateofTransfer { get; set; }

                        public long CostofNewAsset { get; set; }

                        public string DateofPurchase { get; set; }

                        public long AmtDeposited { get; set; }

                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// These fields are the same as DeducClaimDtlsUs54GJson, so rows serialize
                    /// identically and differ only by their list key.
                    /// </summary>
                    public class DeducClaimDtlsUs54GAJson
                    {
                        public string DateofTransfer { get; set; }

                        public long CostofNewAsset { get; set; }

                        public string DateofPurchase { get; set; }

                        public long AmtDeposited { get; set; }

                        public long AmtDeducted { get; set; }
                    }

                }



            }

            //////////////////////////////////////// Schedule CG End Here//////////////////////////////////////

            //////////////////////////////////////// Schedule CGShorttermJSon Start Here//////////////////////////////////////
            public partial class ShortTermCapGainJSon
            {
                /// <summary>
                /// ShortTermCapGainJSon is partial, so the members below are its members declared
                /// in this file.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofLandBuildJson SaleofLandBuild { get; set; }
                /// <summary>
                /// This attribute still applies to SlumpSaleInStcg despite the blank line after it,
                /// because C# attaches an attribute to the next declaration.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public SlumpSaleInStcgJSon SlumpSaleInStcg { get; set; }
                /// <summary>
                /// EquityMFonSTT is a list: when null it is omitted, and when empty it is written
                /// as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<EquityMFonSTTJSon> EquityMFonSTT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRITransacSec48DtlJSon NRITransacSec48Dtl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRISecur115ADJSon NRISecur115AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleOnOtherAssetsJSon SaleOnOtherAssets { get; set; }

                /// <summary>
                /// UnutilizedStcgFlag has no JsonProperty attribute, so its null handling follows
                /// the serializer settings. With default settings a null flag is written as an
                /// explicit JSON null, unlike its sibling objects, which are omitted.
                /// </summary>
                public string UnutilizedStcgFlag { get; set; }
            }

        }
    }
}

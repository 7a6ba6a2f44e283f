/*
 * Defines the Newtonsoft.Json data shapes for the business-income, depreciation, section 35
 * deduction and capital-gain sections of a return, nested inside ITR6_23MainJson.ITRJSon. The
 * classes hold data and no logic: every amount is a long auto-property, and every nested-object or
 * list property carries NullValueHandling.Ignore. A caller builds an object graph and serializes
 * it. A null sub-object is then left out of the JSON entirely, while an unset amount holds 0 and
 * is written under default settings. Several small wrapper types exist only to place a shared
 * detail type under a distinct key, such as Rate10 or DeductUs35.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class SchBpHeadsIncTypeExpenseJson
            {

                /// <summary>
                /// Adds one amount to the partial SchBpHeadsIncTypeExpenseJson. As a long, it stays
                /// 0 when never assigned or when its key is absent from incoming JSON.
                /// </summary>
                public long UnderSec115BBH { get; set; }

            }

            /// <summary>
            /// Groups two depreciation-allowance amounts with their total. TotDeprAllowITAct is a
            /// plain auto-property and nothing here adds the other two into it. Values of 1000 and
            /// 250 therefore leave the total at 0 until a caller assigns 1250.
            /// </summary>
            public class DepreciationAllowITAct32JSon
            {
                public long DepreciationAllowUs32_1_ii { get; set; }

                public long DepreciationAllowUs32_1_i { get; set; }

                public long TotDeprAllowITAct { get; set; }
            }

            /// <summary>
            /// A flat record with one amount per section key plus a total. Each JSON key is the
            /// property name exactly as written, so renaming a property such as Section44BBA
            /// changes the output key.
            /// </summary>
            public class DeemedProfitBusUsJSon
            {


                public long Section44AE { get; set; }


                public long Section44B { get; set; }


                public long Section44BB { get; set; }


                public long Section44BBA { get; set; }


                public long Section44BBB { get; set; }


                public long Section44D { get; set; }


                public long Section44DA { get; set; }


                public long ChapterXIIG { get; set; }


                public long FirstSchTActOther { get; set; }


                /// <summary>
                /// Holds whatever the caller assigns; this class does not sum the nine amounts
                /// above into it.
                /// </summary>
                public long TotDeemedProfitBusUs { get; set; }
            }
            /// <summary>
            /// Four amounts with no enforced relation between them. An adjusted figure such as 500
            /// + 100 - 40 = 560 is stored only if a caller computes it and assigns it to
            /// AdjustedPLFrmSpecuBus.
            /// </summary>
            public class SpecBusinessIncJSon
            {


                public long NetPLFrmSpecBus { get; set; }


                public long AdditionUs28to44DA { get; set; }


                public long DeductUs28to44DA { get; set; }


                public long AdjustedPLFrmSpecuBus { get; set; }

            }

            /// <summary>
            /// Stages of the specified-business result, ending in ProfitLossSpecifiedBusFinal, plus
            /// an optional list of detail entries. The amounts are signed longs, so one property
            /// can carry either a profit or a negative loss, but only in whole units.
            /// </summary>
            public class IncSpecifiedBusinessJSon
            {
                public long NetPLFrmSpecifiedBus { get; set; }

                public long AddSec28to44DA { get; set; }

                public long DedSec28to44DAOTDedSec35AD { get; set; }


                public long ProfitLossSpecifiedBusiness { get; set; }

                public long DedSec35AD1 { get; set; }


                public long ProfitLossSpecifiedBusFinal { get; set; }


                /// <summary>
                /// With NullValueHandling.Ignore, a null list produces no DedUs35ADSubSec5Dtls key,
                /// but an empty list is still written as []. On reading, a JSON null leaves the
                /// property null, so code that iterates it has to check for null first.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }

                /// <summary>
                /// One list entry holding a single string. Because it is nested here, outside code
                /// names it IncSpecifiedBusinessJSon.DedUs35ADSubSec5DtlsJson.
                /// </summary>
                public class DedUs35ADSubSec5DtlsJson
                {

                    /// <summary>
                    /// This string has no NullValueHandling setting. Under default serializer
                    /// settings, a null value is therefore written as an explicit null rather than
                    /// omitted, unlike the object properties around it.
                    /// </summary>
                    public string DedUs35ADSubSec5 { get; set; }
                }
            }

            /// <summary>
            /// Records current-year business loss set-off: one loss amount, three optional
            /// breakdowns sharing a three-amount layout, and two totals. TotLossSetOffOnBus and
            /// LossRemainSetOffOnBus are stored values that this class never reconciles with the
            /// breakdowns.
            /// </summary>
            public class BusSetoffCurrYrJSon
            {

                public long LossSetOffOnBusLoss { get; set; }


                /// <summary>
                /// Each of the three breakdown properties is omitted from the JSON when null. A
                /// caller can therefore leave SpeculativeInc unassigned to drop the key, instead of
                /// sending an object of zeros.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfGainUs115BJSon ProfGainUs115B { get; set; }


                public long TotLossSetOffOnBus { get; set; }


                public long LossRemainSetOffOnBus { get; set; }

                /// <summary>
                /// Has the same three members as SpeculativeIncJSon and SpecifiedIncJSon but is
                /// nested here, so it is reached as BusSetoffCurrYrJSon.ProfGainUs115BJSon. The
                /// three types produce the same JSON shape yet cannot be assigned to one another.
                /// </summary>
                public class ProfGainUs115BJSon
                {

                    public long IncOfCurYrUnderThatHead { get; set; }


                    public long BusLossSetoff { get; set; }


                    public long IncOfCurYrAfterSetOff { get; set; }
                }
            }

            /// <summary>
            /// Declared at ITRJSon level rather than inside BusSetoffCurrYrJSon, so other classes
            /// can refer to it as ITRJSon.SpeculativeIncJSon.
            /// </summary>
            public class SpeculativeIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }

            /// <summary>
            /// A member-for-member twin of SpeculativeIncJSon. Because they are separate types, a
            /// change to one does not alter the other's JSON shape.
            /// </summary>
            public class SpecifiedIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }

            /// <summary>
            /// Root of the plant-and-machinery branch: PlantMachinery, then a rate key, then
            /// DepreciationDetail, then the amounts. Any level left null is dropped from the
            /// output, so only populated rate blocks appear.
            /// </summary>
            public class ScheduleDPMJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachineryJSon PlantMachinery { get; set; }

                /// <summary>
                /// Holds one block per rate key. Rate15, Rate30 and Rate40 use RateDtlsJSon, whose
                /// detail type has nineteen amounts. Rate45 uses Rate45DtlsJSon, whose own detail
                /// type has eleven.
                /// </summary>
                public class PlantMachineryJSon
                {

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate15 { get; set; }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate30 { get; set; }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate40 { get; set; }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate45DtlsJSon Rate45 { get; set; }

                    /// <summary>
                    /// Inside this class, C# name lookup through the enclosing scopes resolves
                    /// DepreciationDetailDPMJson to PlantMachineryJSon.DepreciationDetailDPMJson,
                    /// the larger type declared further down. It does not resolve to the one nested
                    /// in Rate45DtlsJSon.
                    /// </summary>
                    public class RateDtlsJSon
                    {

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                    }

                    /// <summary>
                    /// Declares its own nested DepreciationDetailDPMJson, which shadows the
                    /// same-named type in PlantMachineryJSon within this class. Moving or renaming
                    /// either declaration changes which type DepreciationDetail binds to, and
                    /// therefore which keys Rate45 emits.
                    /// </summary>
                    public class Rate45DtlsJSon
                    {

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }

                        /// <summary>
                        /// Lacks the addition, half-rate and additional-depreciation members of
                        /// PlantMachineryJSon.DepreciationDetailDPMJson, so a Rate45 block carries
                        /// eleven amounts instead of nineteen.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {

                            /// <summary>
                            /// Every member is a long, so a missing key in incoming JSON leaves the
                            /// amount at 0. The serialized output cannot distinguish a reported
                            /// zero from an amount that was never supplied.
                            /// </summary>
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
                    }

                    /// <summary>
                    /// The full detail record behind Rate15, Rate30 and Rate40. Its amounts split
                    /// additions at 180 days and pair them with full-rate and half-rate figures,
                    /// none of which the class computes from the others.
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

                        /// <summary>
                        /// These three additional-depreciation members have no counterpart in
                        /// Depreciationdetail5JSon; the other sixteen members here match that type
                        /// by name.
                        /// </summary>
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
            /// <summary>
            /// Root of the depreciation branch for the other asset groups, with one optional
            /// property per group. Every rate block under Building, FurnitureFittings,
            /// IntangibleAssets and Ships shares Depreciationdetail5JSon, while Land has its own
            /// two-member detail type.
            /// </summary>
            public class ScheduleDOAJSon
            {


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
                /// Carries only opening and closing written-down values, with no depreciation
                /// amounts, in a detail type nested inside this class.
                /// </summary>
                public class LandJSon
                {

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepreciationDetailForLandJson DepreciationDetail { get; set; }

                    public class DepreciationDetailForLandJson
                    {

                        public long WDVFirstDay { get; set; }


                        public long WDVLastDay { get; set; }
                    }
                }

                /// <summary>
                /// The shared detail layout for the building, furniture, intangible and ship rate
                /// blocks. Changing a member here changes the JSON of all six rate blocks that use
                /// it.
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
                /// Three rate blocks, each a separate one-property wrapper around
                /// Depreciationdetail5JSon. The wrappers add only a distinct type, so the JSON
                /// under Rate5, Rate10 and Rate40 has the same shape.
                /// </summary>
                public class BuildingJSon
                {

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate5JSon Rate5 { get; set; }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate10JSon Rate10 { get; set; }


                    /// <summary>
                    /// The property is named Rate40 while its type is Rate401JSon. Newtonsoft takes
                    /// the key from the property name, so the output key is Rate40 and renaming the
                    /// class leaves the JSON unchanged.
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

                    public class Rate401JSon
                    {

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }

                /// <summary>
                /// A single rate block. Its wrapper type Rate101 lacks the JSon suffix used
                /// elsewhere, but only the property name Rate10 reaches the JSON.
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
                /// A single rate key, Rate25, holding the shared sixteen-amount detail layout.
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
                /// Declares the same sixteen members under the same names as
                /// Depreciationdetail5JSon, so an instance serializes to the same keys. The two are
                /// still unrelated types, and neither converts to the other.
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
                /// A single rate key, Rate20. The wrapper type is named ShopRate20Json, and only
                /// the property name appears in the JSON.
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

            /// <summary>
            /// Wraps the summary of depreciation by asset group under the one key
            /// SummaryFromDeprSch, which is omitted when null.
            /// </summary>
            public class ScheduleDEPJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchJSon SummaryFromDeprSch { get; set; }
            }

            /// <summary>
            /// Plant-and-machinery and building totals are broken down per rate in sub-objects.
            /// Furniture, intangibles and ships are single long amounts, mirroring the single rate
            /// key those groups have in ScheduleDOAJSon. TotalDepreciation is not derived from the
            /// others here.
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
            /// One total per plant-and-machinery rate key plus TotPlntMach. Blocks of 1500, 900, 0
            /// and 600 need TotPlntMach set to 3000 by the caller, since nothing here adds them.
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
            /// Per-rate building totals for the 5, 10 and 40 keys plus TotBuildng. That spelling is
            /// the exact JSON key, so correcting it would change the output.
            /// </summary>
            public class BuildingSummaryJSon
            {

                public long DeprBlockTot5Percent { get; set; }


                public long DeprBlockTot10Percent { get; set; }


                public long DeprBlockTot40Percent { get; set; }


                public long TotBuildng { get; set; }
            }
            /// <summary>
            /// Same structure as ScheduleDEPJSon but with CG-suffixed names. Its JSON uses the keys
            /// SummaryFromDeprSchCG, PlantMachinerySummaryCG and BuildingSummaryCG, while the
            /// amount keys inside stay identical.
            /// </summary>
            public class ScheduleDCGJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchCGJSon SummaryFromDeprSchCG { get; set; }
            }

            public class SummaryFromDeprSchCGJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachinerySummaryCGJSon PlantMachinerySummaryCG { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BuildingSummaryCGHSon BuildingSummaryCG { get; set; }


                public long FurnitureSummary { get; set; }


                public long IntangibleAssetSummary { get; set; }


                public long ShipsSummary { get; set; }


                public long TotalDepreciation { get; set; }
            }

            /// <summary>
            /// A member-for-member copy of PlantMachinerySummaryJSon, kept as a separate type, so
            /// the two branches can change independently.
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
            /// The building summary for the CG branch. The type name ends in CGHSon, but only the
            /// property name BuildingSummaryCG is serialized.
            /// </summary>
            public class BuildingSummaryCGHSon
            {

                public long DeprBlockTot5Percent { get; set; }


                public long DeprBlockTot10Percent { get; set; }


                public long DeprBlockTot40Percent { get; set; }


                public long TotBuildng { get; set; }
            }

            /// <summary>
            /// Root of the section 35 deduction branch, holding one optional DeductionUs35 object.
            /// </summary>
            public class ScheduleESRJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionUs35JSon DeductionUs35 { get; set; }
            }

            /// <summary>
            /// Ten optional keys: nine sub-sections and TotUs35. Each is a wrapper whose only
            /// member is DeductUs35 of the shared DeductUs35JSon type, so every key, including the
            /// total, emits the same three amounts.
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


                /// <summary>
                /// TotUs35 is another wrapper and no code here sums the nine sub-sections into it.
                /// It stays null, and its key is dropped, unless a caller assigns it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotUs35JSon TotUs35 { get; set; }
            }

            /// <summary>
            /// Each Section35 wrapper differs only in its type name, which never reaches the JSON.
            /// Each can be assigned only to its own matching property of DeductionUs35JSon.
            /// </summary>
            public class Section35_1_iJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }

            /// <summary>
            /// Three amounts shared by all ten section 35 wrappers, so adding or renaming a member
            /// here changes every sub-section's JSON at once.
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

            public class TotUs35JSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }

            public partial class ScheduleCGJSon
            {

                /// <summary>
                /// ShortTermCapGain and LongTermCapGain, like DeducClaimInfo and CurrYrLosses
                /// below, are omitted from the output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainJSon ShortTermCapGain { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGainJSon LongTermCapGain { get; set; }


                /// <summary>
                /// These three amounts are stored as assigned. SumOfCGIncm and
                /// IncChargeableHeadCapGain are not derived here from the sub-objects or from
                /// IncmFromVDATrnsf.
                /// </summary>
                public long SumOfCGIncm { get; set; }


                public long IncmFromVDATrnsf { get; set; }


                public long IncChargeableHeadCapGain { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJSon DeducClaimInfo { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJSon CurrYrLosses { get; set; }
            }
        }
    }
}

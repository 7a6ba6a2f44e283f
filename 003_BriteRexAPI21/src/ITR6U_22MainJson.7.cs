/*
 * Declares nested classes that Newtonsoft.Json maps to and from the nested objects of a return
 * document. They cover business-income figures, income and expense splits by head, depreciation
 * schedules for plant, machinery and other assets, depreciation summaries and the section 35
 * deduction groups. Each class holds only auto-properties and no logic, so every total is a stored
 * number that whatever fills the object must keep in step with its parts. C# nesting mirrors JSON
 * nesting: a parent holds a property typed as a child class, and the serializer walks that chain.
 * Object and list properties marked NullValueHandling.Ignore drop out of the JSON when null, while
 * the unmarked long amounts are written even when zero under default settings.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6U_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class CorpScheduleBPJSon
            {
                public partial class BusinessIncOthThanSpecJSon
                {
                    /// <summary>
                    /// These properties belong to a partial class, so JSON for this object carries
                    /// them together with any members declared in other parts of the same class.
                    /// Every amount is a long with no initializer, so an unset amount is 0. After
                    /// reading, a key missing from the JSON and a key sent as 0 therefore look the
                    /// same.
                    /// </summary>
                    public long DebPLUs35ExcessAmt { get; set; }
                    public long AmtDisallUs40NowAllow { get; set; }
                    public long AmtDisallUs43BNowAllow { get; set; }
                    public long AnyOthAmtAllDeduct { get; set; }
                    public long DecProfIncLossAccICDSAdj { get; set; }
                    /// <summary>
                    /// Nothing in this class derives TotDeductionAmts from the other fields. Code
                    /// that changes an amount it depends on must rewrite it too, or the output will
                    /// carry a stale figure.
                    /// </summary>
                    public long TotDeductionAmts { get; set; }
                    public long PLAftAdjDedBusOthThanSpec { get; set; }
                    /// <summary>
                    /// This resolves to the DeemedProfitBusUsJSon declared directly in ITRJSon,
                    /// found through the enclosing scopes. Unlike most object properties here it
                    /// has no NullValueHandling mark, so under default settings a null value is
                    /// written as an explicit JSON null rather than left out.
                    /// </summary>
                    public DeemedProfitBusUsJSon DeemedProfitBusUs { get; set; }
                    public long NetPLAftAdjBusOthThanSpec { get; set; }
                    public long NetPLBusOthThanSpec7A7B7C { get; set; }
                    public long ChrgblIncUndrRule7 { get; set; }
                    public long DeemedChrgblIncUndrRule7A { get; set; }
                    public long DeemedChrgblIncUndrRule7B1 { get; set; }
                    public long DeemedChrgblIncUndrRule7B1A { get; set; }
                    public long DeemedChrgblIncUndrRule8 { get; set; }
                    public long IncomeOtherThanRule { get; set; }
                    public long BalIncDeemedFrmAgri { get; set; }
                }
            }

            /// <summary>
            /// A flat record of seven long amounts with no nested objects, so every key appears in
            /// the output whether or not it was set. ExpDebToPLOthHeadDtlsJSon has five of the same
            /// property names but is a separate type. Changing one class does not change the other.
            /// </summary>
            public class IncRecCredPLOthHeadDtlsJSon
            {
                public long HouseProperty { get; set; }
                public long CapitalGains { get; set; }
                public long OtherSources { get; set; }
                public long Dividend { get; set; }
                public long OtherThanDividend { get; set; }
                public long UnderSec115BBF { get; set; }
                public long UnderSec115BBG { get; set; }
            }

            /// <summary>
            /// The names parallel the first nine fields of DeemedProfitBusUsJSon, but the keys
            /// differ. JSON written from one class and read into the other leaves the other's
            /// fields at 0 under default settings, because unmatched keys are skipped.
            /// </summary>
            public class ProfitLossInclRefrdSecJSon
            {
                public long ProfitLossUs44AE { get; set; }
                public long ProfitLossUs44B { get; set; }
                public long ProfitLossUs44BB { get; set; }
                public long ProfitLossUs44BBA { get; set; }
                public long ProfitLossUs44BBB { get; set; }
                public long ProfitLossUs44D { get; set; }
                public long ProfitLossUs44DA { get; set; }
                public long ProfitChapterXIIG { get; set; }
                public long FirstSchITActOthr115B { get; set; }
            }

            /// <summary>
            /// The name suffixes match the Rule7 to Rule8 fields of BusinessIncOthThanSpecJSon.
            /// This is a separate class, and nothing here copies values between the two.
            /// </summary>
            public class ProfitFrmActCvrdJSon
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

                /// <summary>
                /// When the list is null the key is left out entirely, but an empty list is not
                /// null and is written as []. On reading, a JSON null for this key is skipped, so
                /// the property stays null because no initializer creates a list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExmptIncDtlsJson> OtherExmptIncDtls { get; set; }
                public long AOPBOISharInc { get; set; }
                public long OthExempInc { get; set; }
                /// <summary>
                /// TotExempInc is stored beside the amounts and is not computed from them or from
                /// the list elements. For example, elements of 40 and 60 yield 100 here only if the
                /// caller sets 100.
                /// </summary>
                public long TotExempInc { get; set; }
                /// <summary>
                /// One element of OtherExmptIncDtls, pairing a name with an amount. The name
                /// carries no null-handling mark, so a null name is written as null inside the
                /// element under default settings.
                /// </summary>
                public class OtherExmptIncDtlsJson
                {
                    public string OperatingRevenueName { get; set; }
                    public long OperatingRevenueAmt { get; set; }
                }
            }


            public class ExpDebToPLOthHeadDtlsJSon
            {
                public long HouseProperty { get; set; }
                public long CapitalGains { get; set; }
                public long OtherSources { get; set; }
                public long UnderSec115BBF { get; set; }
                public long UnderSec115BBG { get; set; }
            }

            /// <summary>
            /// TotDeprAllowITAct sits beside the two allowance amounts, and no code here adds them.
            /// For example, values of 100 and 50 produce 150 in the output only if 150 is assigned.
            /// </summary>
            public class DepreciationAllowITAct32JSon
            {
                public long DepreciationAllowUs32_1_ii { get; set; }
                public long DepreciationAllowUs32_1_i { get; set; }
                public long TotDeprAllowITAct { get; set; }
            }

            /// <summary>
            /// The first nine amounts have their own keys, and TotDeemedProfitBusUs is a tenth
            /// stored field. Keeping it equal to anything is left to the code that fills the
            /// object.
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
                public long TotDeemedProfitBusUs { get; set; }
            }

            /// <summary>
            /// Four longs holding a start figure, additions, deductions and a result. The class
            /// keeps no relation between them, so the adjusted figure is whatever was assigned.
            /// </summary>
            public class SpecBusinessIncJSon
            {
                public long NetPLFrmSpecBus { get; set; }
                public long AdditionUs28to44DA { get; set; }
                public long DeductUs28to44DA { get; set; }
                public long AdjustedPLFrmSpecuBus { get; set; }
            }

            /// <summary>
            /// Like SpecBusinessIncJSon but with an extra deduction step and a final figure. Each
            /// of these results is also stored, not computed.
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
                /// Each element is an object with one string property, so the JSON is an array of
                /// single-key objects rather than an array of bare strings. For example, two
                /// entries serialize as two objects, each with a DedUs35ADSubSec5 key. The list is
                /// omitted when null and written as [] when empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
                public class DedUs35ADSubSec5DtlsJson
                {
                    public string DedUs35ADSubSec5 { get; set; }
                }
            }

            public class BusSetoffCurrYrJSon
            {
                public long LossSetOffOnBusLoss { get; set; }

                /// <summary>
                /// SpeculativeInc, SpecifiedInc and ProfGainUs115B each drop out of the output when
                /// null. Leaving a row unset omits it, whereas assigning an instance left at zero
                /// writes the row with three zero amounts.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfGainUs115BJSon ProfGainUs115B { get; set; }
                /// <summary>
                /// The two longs after the optional rows are plain stored figures with no null
                /// handling. They are written as 0 when unset, even if every row above is null.
                /// </summary>
                public long TotLossSetOffOnBus { get; set; }
                public long LossRemainSetOffOnBus { get; set; }

                /// <summary>
                /// This class is nested in BusSetoffCurrYrJSon, while SpeculativeIncJSon and
                /// SpecifiedIncJSon sit at ITRJSon level. All three have the same three fields and
                /// produce the same JSON shape, but they are distinct C# types and cannot be
                /// assigned to one another's properties.
                /// </summary>
                public class ProfGainUs115BJSon
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
            }

            /// <summary>
            /// The same three-field shape as SpecifiedIncJSon and ProfGainUs115BJSon. Adding a
            /// field here does not add it to the other two.
            /// </summary>
            public class SpeculativeIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }
            public class SpecifiedIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }

            /* Schedule DPM - Depreciation on Plant and Machinery
			 */
            public class ScheduleDPMJSon
            {
                /// <summary>
                /// This is the schedule's only property. When it is null the whole schedule
                /// serializes as an empty JSON object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachineryJSon PlantMachinery { get; set; }
                public class PlantMachineryJSon
                {
                    /// <summary>
                    /// Rate15, Rate30 and Rate40 share RateDtlsJSon, while Rate45 uses
                    /// Rate45DtlsJSon, whose detail object has a shorter field list. Each rate
                    /// block is omitted when null, so only the blocks that were set appear.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate15 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate30 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate40 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate45DtlsJSon Rate45 { get; set; }

                    /// <summary>
                    /// The DepreciationDetailDPMJson named here resolves to the nineteen-field
                    /// class at PlantMachineryJSon level, because RateDtlsJSon declares no nested
                    /// type of that name.
                    /// </summary>
                    public class RateDtlsJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                    }

                    public class Rate45DtlsJSon
                    {
                        /// <summary>
                        /// Inside Rate45DtlsJSon this type name resolves to the nested class
                        /// declared just below, not the one at PlantMachineryJSon level, because C#
                        /// name lookup finds the innermost declaration first. So Rate45 JSON has no
                        /// additions, half-rate or additional-depreciation keys. Moving or renaming
                        /// either class would silently change which shape this property uses.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        /// <summary>
                        /// Eleven amounts, each of which also exists by name in the outer
                        /// DepreciationDetailDPMJson. A Rate45 detail can be copied into the outer
                        /// shape field by field, but copying the other way drops eight fields.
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
                    }

                    /// <summary>
                    /// Nineteen amounts. The three AddlnDepr fields are the only ones absent from
                    /// Depreciationdetail5JSon, which otherwise has the same names in the same
                    /// order.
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
                        /// TotalDepreciation, NetAggregateDepreciation,
                        /// ProportionateAggDepreciation and WDVLastDay are stored like every other
                        /// field. No rate or proration is applied here, so whatever fills them must
                        /// compute them.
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

            /* Schedule DOA : Depreciation on Other Assets
             */
            public class ScheduleDOAJSon
            {
                /// <summary>
                /// Each asset group is omitted from the output when null, so a schedule with only
                /// Land set writes just that one key.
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

                public class LandJSon
                {
                    /// <summary>
                    /// Land carries only the first-day and last-day values, with none of the
                    /// depreciation fields used by the other groups. The detail object itself is
                    /// omitted when null.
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
                /// This detail class is shared by all six rate blocks below: Building Rate5, Rate10
                /// and Rate40, FurnitureFittings Rate10, IntangibleAssets Rate25 and Ships Rate20.
                /// Adding or renaming a field here changes the JSON of every one of them.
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

                public class BuildingJSon
                {
                    /// <summary>
                    /// The three building rates are separate wrapper classes that each hold the
                    /// same Depreciationdetail5JSon. Each rate is omitted when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate5JSon Rate5 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate10JSon Rate10 { get; set; }

                    /// <summary>
                    /// The class is named Rate401JSon but the property is Rate40, and with no
                    /// JsonProperty name the key comes from the property. Renaming the class leaves
                    /// the JSON unchanged, while renaming the property changes the key.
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

                public class FurnitureFittingsJSon
                {
                    /// <summary>
                    /// As with Building, the key is Rate10 from the property name, not Rate101 from
                    /// the class name.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate101 Rate10 { get; set; }

                    public class Rate101
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }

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

                public class ShipsJSon
                {
                    /// <summary>
                    /// The key is Rate20 from the property. The class name ShopRate20Json does not
                    /// appear in the JSON.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ShopRate20Json Rate20 { get; set; }

                    public class ShopRate20Json
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }
            }

            /* Schedule DEP - Summary of depreciation claimed
			 */
            public class ScheduleDEPJSon
            {
                /// <summary>
                /// The summary is omitted when null, so an unset schedule writes as an empty
                /// object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchJSon SummaryFromDeprSch { get; set; }
            }

            /// <summary>
            /// This mixes object summaries for the plant-and-machinery and building blocks with
            /// single long totals for the other groups. TotalDepreciation is stored, so block
            /// totals of 300, 200 and 50 give 550 only if 550 is assigned.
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
            /// The percent keys match the rate blocks of the DPM schedule, but no code here reads
            /// those blocks. Each block total, and TotPlntMach, is filled separately.
            /// </summary>
            public class PlantMachinerySummaryJSon
            {
                public long DeprBlockTot15Percent { get; set; }
                public long DeprBlockTot30Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long DeprBlockTot45Percent { get; set; }
                public long TotPlntMach { get; set; }
            }

            public class BuildingSummaryJSon
            {
                public long DeprBlockTot5Percent { get; set; }
                public long DeprBlockTot10Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long TotBuildng { get; set; }
            }

            /* Schedule DCG - Schedule for calculation of long term Capital Gain on sale of depreciable assets
			 */
            public class ScheduleDCGJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchCGJSon SummaryFromDeprSchCG { get; set; }
            }
            /// <summary>
            /// This has the same field names as SummaryFromDeprSchJSon, so both summaries produce
            /// the same keys. They remain distinct C# types, and an instance of one cannot be
            /// placed in the other's property.
            /// </summary>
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

            public class PlantMachinerySummaryCGJSon
            {
                public long DeprBlockTot15Percent { get; set; }
                public long DeprBlockTot30Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long DeprBlockTot45Percent { get; set; }
                public long TotPlntMach { get; set; }
            }

            /// <summary>
            /// The building figures for the DCG summary, with the same keys as BuildingSummaryJSon.
            /// Its totals are likewise stored rather than computed.
            /// </summary>
            public class BuildingSummaryCGHSon
            {
                public long DeprBlockTot5Percent { get; set; }
                public long DeprBlockTot10Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long TotBuildng { get; set; }
            }

            /*  Schedule ESR - Deduction under section 35(1)(ii)/35(1)(iia)/35(1)(iii) 
			 *  or 35(2AA) or 35(2AB) or 35CCC or 35CCD
			 */
            public class ScheduleESRJSon
            {
                /// <summary>
                /// The single deduction group is omitted when null, leaving an empty schedule
                /// object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionUs35JSon DeductionUs35 { get; set; }
            }

            public class DeductionUs35JSon
            {
                /// <summary>
                /// Each of the ten properties here, TotUs35 included, is left out when null. The
                /// object can therefore serialize with only the sections that were set, and with no
                /// total if that was not set.
                /// </summary>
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
                /// The one wrapped object is omitted when null, so an instance with nothing set
                /// writes as an empty JSON object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }
        }
    }
}

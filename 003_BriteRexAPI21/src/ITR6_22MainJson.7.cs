/*
 * Defines the object shapes that Newtonsoft.Json maps to and from one nested JSON document. Each
 * class is a plain container of auto-properties, and the nesting of classes and property types
 * mirrors the nesting of JSON objects, with each property name becoming the JSON key. Amounts are
 * Int64 and the one free-text item is a string, so the classes hold no logic, validation or shared
 * state and need no call order. Reference-typed members marked NullValueHandling.Ignore are left
 * out of written JSON when null, and are left unassigned when incoming JSON holds null for them.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class DeemedProfitBusUsJSon
            {
                /// <summary>
                /// These amounts are non-nullable Int64 with no Ignore marking, so under default
                /// serializer settings they are always written, as 0 when never set, and they stay
                /// 0 when the incoming JSON omits them.
                /// </summary>
                public Int64 ChapterXIIG { get; set; }

                public Int64 FirstSchTActOther { get; set; }

                public Int64 TotDeemedProfitBusUs { get; set; }


            }
            /// <summary>
            /// Four flat amounts with no nested objects. No property is computed from the others:
            /// each holds exactly the value assigned or read from JSON, so the adjusted figure must
            /// be set by whoever fills the object.
            /// </summary>
            public class SpecBusinessIncJSon
            {
                public Int64 NetPLFrmSpecBus { get; set; }
                public Int64 AdditionUs28to44DA { get; set; }
                public Int64 DeductUs28to44DA { get; set; }
                public Int64 AdjustedPLFrmSpecuBus { get; set; }
            }
            /// <summary>
            /// The flat amounts come first and an optional list comes last. The amounts are always
            /// present in output, while the list appears only when it is non-null.
            /// </summary>
            public class IncSpecifiedBusinessJSon
            {
                public Int64 NetPLFrmSpecifiedBus { get; set; }
                public Int64 AddSec28to44DA { get; set; }
                public Int64 DedSec28to44DAOTDedSec35AD { get; set; }
                public Int64 ProfitLossSpecifiedBusiness { get; set; }
                public Int64 DedSec35AD1 { get; set; }
                public Int64 ProfitLossSpecifiedBusFinal { get; set; }
                /// <summary>
                /// A null list is omitted from the output entirely, while an empty list is still
                /// written as an empty JSON array. Callers choose between the two by leaving the
                /// property null or by assigning a new list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
                /// <summary>
                /// Each list element is an object with one string property, so the JSON array holds
                /// objects with a DedUs35ADSubSec5 key rather than bare strings. A null string
                /// inside an element is still written as null, because this property carries no
                /// Ignore marking.
                /// </summary>
                public class DedUs35ADSubSec5DtlsJson
                {
                    public string DedUs35ADSubSec5 { get; set; }
                }

            }
            /// <summary>
            /// Mixes flat Int64 totals, which are always written, with three optional nested
            /// objects that drop out of the JSON when null.
            /// </summary>
            public class BusSetoffCurrYrJSon
            {
                public Int64 LossSetOffOnBusLoss { get; set; }
                /// <summary>
                /// SpeculativeInc, SpecifiedInc and ProfGainUs115B have the same three fields but
                /// are distinct types. The JSON key comes from the property name, so the key stays
                /// the same even if the property's type changes.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfGainUs115BJSon ProfGainUs115B { get; set; }

                public Int64 TotLossSetOffOnBus { get; set; }
                public Int64 LossRemainSetOffOnBus { get; set; }
                /// <summary>
                /// This type is nested inside BusSetoffCurrYrJSon, while its two same-shaped
                /// siblings sit directly under ITRJSon. The placement changes only the C# name used
                /// to reach the type, not the JSON it produces.
                /// </summary>
                public class ProfGainUs115BJSon
                {
                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 BusLossSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }
                }

            }
            /// <summary>
            /// Same three amounts as ProfGainUs115BJSon and SpecifiedIncJSon. A value cannot be
            /// assigned across these types without copying each field.
            /// </summary>
            public class SpeculativeIncJSon
            {
                public Int64 IncOfCurYrUnderThatHead { get; set; }
                public Int64 BusLossSetoff { get; set; }
                public Int64 IncOfCurYrAfterSetOff { get; set; }

            }
            public class SpecifiedIncJSon
            {

                public Int64 IncOfCurYrUnderThatHead { get; set; }
                public Int64 BusLossSetoff { get; set; }
                public Int64 IncOfCurYrAfterSetOff { get; set; }

            }
            /// <summary>
            /// Three optional levels lead to the amounts: PlantMachinery, then one Rate property,
            /// then DepreciationDetail. Any null level removes that branch and everything under it
            /// from the written JSON.
            /// </summary>
            public class ScheduleDPMJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachineryJSon PlantMachinery { get; set; }
                public class PlantMachineryJSon
                {
                    /// <summary>
                    /// Rate15, Rate30 and Rate40 share RateDtlsJSon, whose detail has the full
                    /// nineteen amounts. Rate45 uses its own type with a shorter detail.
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
                    /// Inside RateDtlsJSon, the name DepreciationDetailDPMJson resolves to the
                    /// class declared directly in PlantMachineryJSon, which is the nineteen-amount
                    /// shape with the additions, half-rate and AddlnDepr fields.
                    /// </summary>
                    public class RateDtlsJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                    }
                    /// <summary>
                    /// Here the same name resolves first to the class nested inside Rate45DtlsJSon,
                    /// so Rate45 entries get the eleven-amount shape. Renaming or moving either
                    /// nested class would silently change which shape each rate block uses.
                    /// </summary>
                    public class Rate45DtlsJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        /// <summary>
                        /// This is the eleven-amount detail used only by Rate45DtlsJSon. It has no
                        /// additions split, half-rate or AddlnDepr fields, so JSON carrying those
                        /// keys for Rate45 is not read into this type.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            public Int64 WDVFirstDay { get; set; }
                            public Int64 RealizationTotalPeriod { get; set; }
                            public Int64 FullRateDeprAmt { get; set; }
                            public Int64 DepreciationAtFullRate { get; set; }
                            public Int64 TotalDepreciation { get; set; }
                            public Int64 DepDisAllowUs38_2 { get; set; }
                            public Int64 NetAggregateDepreciation { get; set; }
                            public Int64 ProportionateAggDepreciation { get; set; }
                            public Int64 ExpdrOnTrforSaleAsset { get; set; }
                            public Int64 CapGainUs50 { get; set; }
                            public Int64 WDVLastDay { get; set; }
                        }

                    }
                    /// <summary>
                    /// This is the nineteen-amount detail reached from Rate15, Rate30 and Rate40
                    /// through RateDtlsJSon.
                    /// </summary>
                    public class DepreciationDetailDPMJson
                    {
                        public Int64 WDVFirstDay { get; set; }
                        public Int64 AdditionsGrThan180Days { get; set; }
                        public Int64 RealizationTotalPeriod { get; set; }
                        public Int64 FullRateDeprAmt { get; set; }
                        public Int64 AdditionsLessThan180Days { get; set; }
                        public Int64 RealizationPeriodDuringYear { get; set; }
                        public Int64 HalfRateDeprAmt { get; set; }
                        public Int64 DepreciationAtFullRate { get; set; }
                        public Int64 DepreciationAtHalfRate { get; set; }
                        public Int64 AddlnDeprOnGT180DayAdditions { get; set; }
                        public Int64 AddlnDeprDuringYearAdditions { get; set; }
                        public Int64 AddlnDeprOnLessThan180DayAdditions { get; set; }
                        public Int64 TotalDepreciation { get; set; }
                        public Int64 DepDisAllowUs38_2 { get; set; }
                        public Int64 NetAggregateDepreciation { get; set; }
                        public Int64 ProportionateAggDepreciation { get; set; }
                        public Int64 ExpdrOnTrforSaleAsset { get; set; }
                        public Int64 CapGainUs50 { get; set; }
                        public Int64 WDVLastDay { get; set; }
                    }

                }

            }

            /// <summary>
            /// Holds five optional asset groups. Land has its own two-amount detail, while
            /// Building, FurnitureFittings, IntangibleAssets and Ships all reach
            /// Depreciationdetail5JSon through one small wrapper class per rate.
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
                /// Land's detail holds only the first-day and last-day amounts, with no
                /// depreciation figures.
                /// </summary>
                public class LandJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepreciationDetailForLandJson DepreciationDetail { get; set; }
                    public class DepreciationDetailForLandJson
                    {
                        public Int64 WDVFirstDay { get; set; }
                        public Int64 WDVLastDay { get; set; }
                    }
                }

                /// <summary>
                /// These sixteen amounts are the shared detail for the building, furniture,
                /// intangible and ship blocks. Compared with the plant-machinery detail, it has no
                /// AddlnDepr fields.
                /// </summary>
                public class Depreciationdetail5JSon
                {
                    public Int64 WDVFirstDay { get; set; }
                    public Int64 AdditionsGrThan180Days { get; set; }
                    public Int64 RealizationTotalPeriod { get; set; }
                    public Int64 FullRateDeprAmt { get; set; }
                    public Int64 AdditionsLessThan180Days { get; set; }
                    public Int64 RealizationPeriodDuringYear { get; set; }
                    public Int64 HalfRateDeprAmt { get; set; }
                    public Int64 DepreciationAtFullRate { get; set; }
                    public Int64 DepreciationAtHalfRate { get; set; }
                    public Int64 TotalDepreciation { get; set; }
                    public Int64 DepDisAllowUs38_2 { get; set; }
                    public Int64 NetAggregateDepreciation { get; set; }
                    public Int64 ProportionateAggDepreciation { get; set; }
                    public Int64 ExpdrOnTrforSaleAsset { get; set; }
                    public Int64 CapGainUs50 { get; set; }
                    public Int64 WDVLastDay { get; set; }
                }

                /// <summary>
                /// The three rate properties use three separate wrapper classes, each holding the
                /// same Depreciationdetail5JSon, so each rate appears in the JSON as its own object
                /// with a DepreciationDetail key.
                /// </summary>
                public class BuildingJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate5JSon Rate5 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate10JSon Rate10 { get; set; }
                    /// <summary>
                    /// The class is named Rate401JSon but the property is named Rate40. The JSON
                    /// key follows the property, so output shows Rate40.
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
                    /// As with Building, the key written is the property name Rate10, not the class
                    /// name Rate101.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate101 Rate10 { get; set; }
                    public class Rate101
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }

                }
                /// <summary>
                /// Intangible assets have a single optional rate block, written under the key
                /// Rate25.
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
                /// Same sixteen fields, in the same order, as Depreciationdetail5JSon, but it is a
                /// separate type, so its values do not convert to that type without copying.
                /// </summary>
                public class Depreciationdetail10
                {
                    public Int64 WDVFirstDay { get; set; }
                    public Int64 AdditionsGrThan180Days { get; set; }
                    public Int64 RealizationTotalPeriod { get; set; }
                    public Int64 FullRateDeprAmt { get; set; }
                    public Int64 AdditionsLessThan180Days { get; set; }
                    public Int64 RealizationPeriodDuringYear { get; set; }
                    public Int64 HalfRateDeprAmt { get; set; }
                    public Int64 DepreciationAtFullRate { get; set; }
                    public Int64 DepreciationAtHalfRate { get; set; }
                    public Int64 TotalDepreciation { get; set; }
                    public Int64 DepDisAllowUs38_2 { get; set; }
                    public Int64 NetAggregateDepreciation { get; set; }
                    public Int64 ProportionateAggDepreciation { get; set; }
                    public Int64 ExpdrOnTrforSaleAsset { get; set; }
                    public Int64 CapGainUs50 { get; set; }
                    public Int64 WDVLastDay { get; set; }

                }
                public class ShipsJSon
                {
                    /// <summary>
                    /// The wrapper class is named ShopRate20Json, but the property name Rate20 is
                    /// what appears in the JSON.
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
            /// <summary>
            /// Adds one object level, so the summary sits under the key SummaryFromDeprSch.
            /// </summary>
            public class ScheduleDEPJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchJSon SummaryFromDeprSch { get; set; }
            }
            /// <summary>
            /// Plant machinery and building are broken down by rate in nested objects, while
            /// furniture, intangible and ships are single amounts. The rate fields line up with the
            /// rate blocks of ScheduleDPMJson and ScheduleDOAJSon, but no code here copies or
            /// totals values between them.
            /// </summary>
            public class SummaryFromDeprSchJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachinerySummaryJSon PlantMachinerySummary { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BuildingSummaryJSon BuildingSummary { get; set; }
                /// <summary>
                /// The flat Int64 summaries are always written, even when both nested breakdowns
                /// are null and omitted.
                /// </summary>
                public Int64 FurnitureSummary { get; set; }
                public Int64 IntangibleAssetSummary { get; set; }
                public Int64 ShipsSummary { get; set; }
                public Int64 TotalDepreciation { get; set; }
            }
            /// <summary>
            /// One field per plant-machinery rate block (15, 30, 40 and 45), plus a total that is
            /// stored, not computed.
            /// </summary>
            public class PlantMachinerySummaryJSon
            {
                public Int64 DeprBlockTot15Percent { get; set; }
                public Int64 DeprBlockTot30Percent { get; set; }
                public Int64 DeprBlockTot40Percent { get; set; }
                public Int64 DeprBlockTot45Percent { get; set; }
                public Int64 TotPlntMach { get; set; }
            }
            /// <summary>
            /// One field per building rate block (5, 10 and 40), plus a total that is stored, not
            /// computed.
            /// </summary>
            public class BuildingSummaryJSon
            {
                public Int64 DeprBlockTot5Percent { get; set; }
                public Int64 DeprBlockTot10Percent { get; set; }
                public Int64 DeprBlockTot40Percent  { get; set; }
                public Int64 TotBuildng { get; set; }
            }
            /// <summary>
            /// Mirrors ScheduleDEPJSon with separate types whose property names end in CG, so the
            /// JSON keys differ only at SummaryFromDeprSchCG, PlantMachinerySummaryCG and
            /// BuildingSummaryCG.
            /// </summary>
            public class ScheduleDCGJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchCGJSon SummaryFromDeprSchCG { get; set; }
            }
            /// <summary>
            /// The leaf field names match the ScheduleDEPJSon summary exactly. Only the two nested
            /// object keys carry the CG suffix.
            /// </summary>
            public class SummaryFromDeprSchCGJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachinerySummaryCGJSon PlantMachinerySummaryCG { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BuildingSummaryCGHSon BuildingSummaryCG { get; set; }
                public Int64 FurnitureSummary { get; set; }
                public Int64 IntangibleAssetSummary { get; set; }
                public Int64 ShipsSummary { get; set; }
                public Int64 TotalDepreciation { get; set; }
            }
            public class PlantMachinerySummaryCGJSon
            {
                public Int64 DeprBlockTot15Percent { get; set; }
                public Int64 DeprBlockTot30Percent { get; set; }
                public Int64 DeprBlockTot40Percent { get; set; }
                public Int64 DeprBlockTot45Percent { get; set; }
                public Int64 TotPlntMach { get; set; }
            }
            /// <summary>
            /// The class name ends in CGHSon, but the JSON key is the property name
            /// BuildingSummaryCG.
            /// </summary>
            public class BuildingSummaryCGHSon
            {
                public Int64 DeprBlockTot5Percent { get; set; }
                public Int64 DeprBlockTot10Percent { get; set; }
                public Int64 DeprBlockTot40Percent { get; set; }
                public Int64 TotBuildng { get; set; }
            }
            /// <summary>
            /// Adds one object level, so the deduction data sits under the key DeductionUs35.
            /// </summary>
            public class ScheduleESRJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionUs35JSon DeductionUs35 { get; set; }
            }
            /// <summary>
            /// Ten optional properties: nine section wrappers plus TotUs35. Each one is omitted
            /// when null, so only the populated sections appear in output.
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
                /// TotUs35 has the same wrapper-plus-DeductUs35JSon shape as the sections, so its
                /// total is written with the same three amount keys.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotUs35JSon TotUs35 { get; set; }
            }
            /// <summary>
            /// Each section wrapper adds one nesting level, so a section appears in the JSON as its
            /// own key holding a DeductUs35 object, which in turn holds the three amounts.
            /// </summary>
            public class Section35_1_iJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// These three amounts are the one shape shared by all ten wrappers, so adding or
            /// renaming a field here changes the JSON of every section and of the total.
            /// </summary>
            public class DeductUs35JSon
            {
                public Int64 AmtDebPL { get; set; }
                public Int64 AmtUs35Allowable { get; set; }
                public Int64 ExcessAmtOverDebPL { get; set; }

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
                /// Short-term and long-term data are optional nested objects that drop out when
                /// null, while IncChargeableHeadCapGain is a flat amount.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainJSon ShortTermCapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGainJSon LongTermCapGain { get; set; }

                /// <summary>
                /// As a non-nullable Int64, this is written as 0 when unset, even if every optional
                /// object in this class is null.
                /// </summary>
                public Int64 IncChargeableHeadCapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJSon DeducClaimInfo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJSon CurrYrLosses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJSon AccruOrRecOfCG { get; set; }
                public partial class DeducClaimInfoJSon
                {
                    /// <summary>
                    /// Each list holds its own element type. A null list is omitted from the
                    /// output, while an empty list is written as an empty array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }

                }
            }
        }
    }
}

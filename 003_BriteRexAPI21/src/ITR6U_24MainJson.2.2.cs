/*
 * Defines Newtonsoft.Json data classes, nested in ITRJSon, for current-year business loss set-off,
 * plant and machinery depreciation, depreciation of other asset classes, and a depreciation
 * summary. The classes hold no logic. Other code sets their values, and the serializer maps each
 * class to a JSON object and each property to a key named after it. Every amount is a long, so an
 * amount that was never set is written as 0, and a long key missing on read leaves 0. Sub-objects
 * marked NullValueHandling.Ignore are dropped from the output while null, so the nesting of set
 * objects alone decides which paths appear.
 */
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        public partial class ITRJSon
        {
            /// <summary>
            /// Groups the current-year business loss set-off: three optional income-head
            /// sub-objects sit between totals that are always written. After reading JSON, a head
            /// that was absent from the input stays null, so code reading SpeculativeInc,
            /// SpecifiedInc or ProfGainUs115B must check for null before reaching the amounts.
            /// </summary>
            public class BusSetoffCurrYrJSon
            {
                public long LossSetOffOnBusLoss { get; set; }
                /// <summary>
                /// Ignore drops the "SpeculativeInc" key entirely while the property is null.
                /// Assigning an empty instance instead writes an object whose three amounts are all
                /// 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfGainUs115BJSon ProfGainUs115B { get; set; }
                /// <summary>
                /// These totals are plain stored longs. Nothing here derives them from the three
                /// heads, so whoever fills the heads must set the totals too.
                /// </summary>
                public long TotLossSetOffOnBus { get; set; }
                public long LossRemainSetOffOnBus { get; set; }
                /// <summary>
                /// This class has the same three amounts as SpeculativeIncJSon and SpecifiedIncJSon
                /// but is a separate type nested here. An instance of one cannot be assigned to
                /// another's property, and a change to the shape must be repeated in each class.
                /// </summary>
                public class ProfGainUs115BJSon
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
            }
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
            /// <summary>
            /// The only key is PlantMachinery. With it null, the schedule serializes as an empty
            /// object {}.
            /// </summary>
            public class ScheduleDPMJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachineryJSon PlantMachinery { get; set; }

                /// <summary>
                /// Each rate block is optional and left out when null, so only the rates that were
                /// set appear. Rate15, Rate30 and Rate40 share RateDtlsJSon, while Rate45 uses its
                /// own type with a smaller detail shape.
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
                    /// Inside this class the name DepreciationDetailDPMJson resolves to the class
                    /// declared in PlantMachineryJSon. So Rate15, Rate30 and Rate40 each carry the
                    /// 19-amount form, with additions, half-rate and additional-depreciation keys.
                    /// </summary>
                    public class RateDtlsJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                    }
                    public class Rate45DtlsJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        /// <summary>
                        /// Because it is nested here, this DepreciationDetailDPMJson hides the
                        /// class of the same name in PlantMachineryJSon. Rate45.DepreciationDetail
                        /// therefore has only eleven amounts, with no additions, half-rate or
                        /// additional-depreciation keys. Moving, renaming or deleting either class
                        /// silently changes which shape the Rate45 property binds to.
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
                    /// Each of the 19 amounts is an independent long. Nothing here ties
                    /// TotalDepreciation, NetAggregateDepreciation or WDVLastDay to the other
                    /// fields, so any relation between them must be set by the code that fills
                    /// them.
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
            /// <summary>
            /// Holds depreciation for asset classes other than plant and machinery, and each class
            /// key is omitted when null. Land carries only opening and closing written-down values.
            /// The rate blocks under Building, FurnitureFittings, IntangibleAssets and Ships all
            /// reuse Depreciationdetail5JSon.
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
                /// Land has no rate level, so its JSON path is Land then DepreciationDetail, with
                /// just the two values.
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
                /// This is the shared detail shape for every rate under Building,
                /// FurnitureFittings, IntangibleAssets and Ships, so a field added or removed here
                /// changes all of them at once. Compared with the plant and machinery 19-amount
                /// form, it lacks the three additional-depreciation amounts.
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
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate5JSon Rate5 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate10JSon Rate10 { get; set; }
                    /// <summary>
                    /// The C# type is Rate401JSon, but the property, and so the JSON key, is
                    /// Rate40. The key follows the property name, not the type name.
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
                    /// The type is Rate101, but the key written is Rate10, taken from the property
                    /// name.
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
                    /// The block is written under the key Rate20. The type name ShopRate20Json
                    /// plays no part in the JSON.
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
            /// Wraps the summary so that it appears under a SummaryFromDeprSch key, which is
            /// dropped while null.
            /// </summary>
            public class ScheduleDEPJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchJSon SummaryFromDeprSch { get; set; }
            }

            /// <summary>
            /// Plant and machinery and building totals are optional sub-objects broken down by
            /// rate. Furniture, intangible and ship totals are single longs that are always
            /// written; in ScheduleDOAJSon those three classes each hold one rate block.
            /// TotalDepreciation is stored, not computed from the others.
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
            /// One long per plant and machinery rate, lining up with Rate15 to Rate45 in
            /// ScheduleDPMJson, plus TotPlntMach. The total is a plain field, so it must be set
            /// together with the rate figures. For example, if it is left unset while the rates
            /// hold 100 and 50, TotPlntMach is still written as 0.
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
            /// Holds one long per building rate, lining up with Rate5, Rate10 and Rate40 in
            /// BuildingJSon, plus TotBuildng. TotBuildng is a plain stored total, not derived from
            /// the three rate figures.
            /// </summary>
            public class BuildingSummaryJSon
            {
                public long DeprBlockTot5Percent { get; set; }
                public long DeprBlockTot10Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long TotBuildng { get; set; }
            }
        }
    }
}

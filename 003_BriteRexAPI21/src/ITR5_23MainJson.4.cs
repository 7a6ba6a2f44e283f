/*
 * Declares depreciation and asset schedules as Json.NET data classes: ScheduleDPMJson groups plant
 * and machinery into four rate blocks, each wrapping one set of depreciation lines, and this part
 * of the partial ScheduleDOAJson adds four asset-category properties. No serialization rules
 * appear here, so every long is written, zeros included, and unset objects are written as null
 * under default settings.
 */
namespace BriteRex.API21
{
    public partial class ITR5_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public class ScheduleDPMJson
                {
                    public PlantMachineryJSon PlantMachinery { get; set; }

                    public class PlantMachineryJSon
                    {
                        /// <summary>
                        /// Rate15, Rate30 and Rate40 share RateDtlsJSon, whose DepreciationDetail
                        /// resolves to the outer DepreciationDetailDPMJson with the additions and
                        /// half-rate lines; Rate45 has its own wrapper type.
                        /// </summary>
                        public RateDtlsJSon Rate15 { get; set; }
                        public RateDtlsJSon Rate30 { get; set; }
                        public RateDtlsJSon Rate40 { get; set; }
                        public Rate45DtlsJSon Rate45 { get; set; }

                        public class RateDtlsJSon
                        {
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        }
                        public class Rate45DtlsJSon
                        {
                            /// <summary>
                            /// Inside Rate45DtlsJSon this type name resolves to the nested class
                            /// just below, which shadows the outer class of the same name, so the
                            /// Rate45 block has no additions or half-rate members. Renaming or
                            /// removing the nested class would quietly switch this property to the
                            /// larger outer type and change the JSON shape.
                            /// </summary>
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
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
                        /// Detail lines for the other three rates; every line, totals such as
                        /// TotalDepreciation and NetAggregateDepreciation and the closing
                        /// WDVLastDay included, is a stored value set by the caller, not computed
                        /// from the rest.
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

                public partial class ScheduleDOAJson
                {
                    /// <summary>
                    /// These four category objects carry no NullValueHandling setting, so under
                    /// default settings any left unassigned is written as null.
                    /// </summary>
                    public LandJSon Land { get; set; }
                    public BuildingJSon Building { get; set; }
                    public FurniturefittingsJSon FurnitureFittings { get; set; }
                    public IntangibleassetsJSon IntangibleAssets { get; set; }
                }
            }
        }
    }
}

/*
 * Plain data classes that Newtonsoft.Json maps to and from nested JSON objects. Each JSON key is
 * the property name as written, since no property renames its key, even where the nested class
 * name differs, as with Rate401JSon behind "Rate40". Every `long` field is always written, as 0
 * when it was never set. Every property holding a nested object or list carries
 * NullValueHandling.Ignore, so a null branch is left out of the output instead of being written as
 * null. No class checks or computes anything: totals, "after set-off" figures and summaries hold
 * whatever the calling code assigns.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6UMainJson
    {
        public partial class ITRJSon
        {
            public partial class DeemedProfitBusUsJSon
            {
                /// <summary>
                /// Value-typed fields get no NullValueHandling attribute, since a long can never be
                /// null; an unset one serializes as 0. When reading, a missing key leaves 0, while
                /// a JSON null for one of these fields cannot be converted to long and makes
                /// deserialization fail.
                /// </summary>
                public long Section44BBA { get; set; }
                public long Section44BBB { get; set; }
                public long Section44D { get; set; }
                public long Section44DA { get; set; }
                public long ChapterXIIG { get; set; }
                public long FirstSchTActOther { get; set; }
                /// <summary>
                /// Settable like every other field; nothing here adds the six section fields into
                /// it, so the caller keeps the total in step.
                /// </summary>
                public long TotDeemedProfitBusUs { get; set; }

            }
            /// <summary>
            /// Four flat amounts, always serialized together; AdjustedPLFrmSpecuBus is not derived
            /// from the other three here.
            /// </summary>
            public class SpecBusinessIncJSon 
            {
                public long NetPLFrmSpecBus { get; set; }
                public long AdditionUs28to44DA { get; set; }
                public long DeductUs28to44DA { get; set; }
                public long AdjustedPLFrmSpecuBus { get; set; }

            }
            /// <summary>
            /// A new instance with nothing set serializes as six keys all 0, with no
            /// DedUs35ADSubSec5Dtls key, because that list is still null.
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
                /// Ignore only covers a null list: an empty list is still written as
                /// "DedUs35ADSubSec5Dtls": [], and each element becomes one object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
                /// <summary>
                /// Element type of the list above, holding a single string.
                /// </summary>
                public class DedUs35ADSubSec5DtlsJson
                {
                    /// <summary>
                    /// Has no NullValueHandling attribute, so under the serializer's default
                    /// settings an unset value is written as "DedUs35ADSubSec5": null rather than
                    /// left out.
                    /// </summary>
                    public string DedUs35ADSubSec5 { get; set; }
                }

            }
            /// <summary>
            /// The three nested parts are optional and disappear from the JSON when null, while the
            /// three long totals around them are always written.
            /// </summary>
            public class BusSetoffCurrYrJSon
            {
                public long LossSetOffOnBusLoss { get; set; }
                /// <summary>
                /// Each of the three sub-objects below has the same three long fields but is a
                /// distinct C# type, so one cannot be assigned to another's property even though
                /// the JSON shapes match.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfGainUs115BJSon ProfGainUs115B { get; set; }
                /// <summary>
                /// Declared inside BusSetoffCurrYrJSon, unlike SpeculativeIncJSon and
                /// SpecifiedIncJSon, so code elsewhere must name it as
                /// BusSetoffCurrYrJSon.ProfGainUs115BJSon.
                /// </summary>
                public class ProfGainUs115BJSon
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }

                }
                /// <summary>
                /// Stored as given; not summed from the BusLossSetoff values of the sub-objects.
                /// </summary>
                public long TotLossSetOffOnBus { get; set; }
                public long LossRemainSetOffOnBus { get; set; }

            }
            /// <summary>
            /// Same fields as SpecifiedIncJSon and ProfGainUs115BJSon.
            /// </summary>
            public class SpeculativeIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }

            }
            /// <summary>
            /// Shape identical to SpeculativeIncJSon; kept as its own type for the SpecifiedInc
            /// property.
            /// </summary>
            public class SpecifiedIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }

            }
            /// <summary>
            /// The only member is PlantMachinery; when it is null the whole object serializes as
            /// {}.
            /// </summary>
            public class ScheduleDPMJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachineryJSon PlantMachinery { get; set; }
                /// <summary>
                /// Rate15, Rate30 and Rate40 share RateDtlsJSon, whereas Rate45 uses its own type
                /// with a shorter detail record.
                /// </summary>
                public class PlantMachineryJSon
                {
                    /// <summary>
                    /// Any rate block left null is dropped from the output, so a return with only
                    /// Rate30 set produces just the "Rate30" key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate15 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate30 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate40 { get; set; }
                    /// <summary>
                    /// Rate45 has a separate type because its DepreciationDetail resolves to the
                    /// narrower record declared inside Rate45DtlsJSon.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate45DtlsJSon Rate45 { get; set; }                    
                    /// <summary>
                    /// Here the name DepreciationDetailDPMJson binds to the class declared directly
                    /// in PlantMachineryJSon, the 19-field version.
                    /// </summary>
                    public class RateDtlsJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                    }
                    /// <summary>
                    /// Inside this class the name DepreciationDetailDPMJson resolves first to the
                    /// nested class below, not to the same-named class in PlantMachineryJSon. The
                    /// two are therefore different types and cannot be swapped.
                    /// </summary>
                    public class Rate45DtlsJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        /// <summary>
                        /// Compared with the PlantMachineryJSon version, this one has no
                        /// AdditionsGrThan180Days, AdditionsLessThan180Days,
                        /// RealizationPeriodDuringYear, HalfRateDeprAmt, DepreciationAtHalfRate or
                        /// AddlnDeprDuringYearAdditions keys, so those never appear under Rate45.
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
                    /// The fuller detail record used by Rate15, Rate30 and Rate40. Every field is a
                    /// long, so all 19 keys are written even when only a few are filled in.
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
            /// Five optional asset groups, each dropped when null. Land carries only opening and
            /// closing values, and the others wrap a Depreciationdetail5JSon under a rate key.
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
                /// Land has no rate level: its DepreciationDetail sits directly under "Land".
                /// </summary>
                public class LandJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepreciationDetailForLandJson DepreciationDetail { get; set; }

                    /// <summary>
                    /// Only two fields, so land output never carries depreciation amounts.
                    /// </summary>
                    public class DepreciationDetailForLandJson
                    {
                        public long WDVFirstDay { get; set; }
                        public long WDVLastDay { get; set; }
                    }


                }
                /// <summary>
                /// Shared detail record for every rate under Building, FurnitureFittings,
                /// IntangibleAssets and Ships. It has full-rate and half-rate fields but none of
                /// the AddlnDepr fields found in the plant and machinery records.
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
                /// With only Rate10 set, this serializes as {"Rate10": {"DepreciationDetail":
                /// {...}}}, and the Rate5 and Rate40 keys are left out.
                /// </summary>
                public class BuildingJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate5JSon Rate5 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate10JSon Rate10 { get; set; }
                    /// <summary>
                    /// The type is named Rate401JSon, but the JSON key follows the property name,
                    /// so it is read and written as "Rate40".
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
                /// One optional rate block, written under the key "Rate10" because that is the
                /// property name.
                /// </summary>
                public class FurnitureFittingsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate101 Rate10 { get; set; }
                    /// <summary>
                    /// Wrapper that exists only to add the "DepreciationDetail" nesting level.
                    /// </summary>
                    public class Rate101
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }
                /// <summary>
                /// One optional rate block, written under the key "Rate25".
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
                /// One optional rate block, written under the key "Rate20" regardless of the
                /// ShopRate20Json type name.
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
            /// Adds one nesting level, so the summary appears as "SummaryFromDeprSch": {...}, or
            /// not at all when null.
            /// </summary>
            public class ScheduleDEPJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchJSon SummaryFromDeprSch { get; set; }
            }
            /// <summary>
            /// Plant and machinery and buildings are broken down by rate in sub-objects. Furniture,
            /// intangibles and ships are single long amounts that are always written.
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
                /// <summary>
                /// Stored as given; the class does not add up the summaries above.
                /// </summary>
                public long TotalDepreciation { get; set; }
            }
            /// <summary>
            /// One long for each plant and machinery rate block plus TotPlntMach, which is not
            /// derived from the four here.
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
            /// One long for each building rate block plus TotBuildng, which is stored as set.
            /// </summary>
            public class BuildingSummaryJSon
            {
                public long DeprBlockTot5Percent { get; set; }
                public long DeprBlockTot10Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long TotBuildng { get; set; }
            }

            /// <summary>
            /// Same layout as ScheduleDEPJSon, but the wrapped key is "SummaryFromDeprSchCG" and
            /// the nested types are separate CG-suffixed classes.
            /// </summary>
            public class ScheduleDCGJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchCGJSon SummaryFromDeprSchCG { get; set; }
            }
            /// <summary>
            /// The field names match SummaryFromDeprSchJSon, so the inner JSON looks the same, but
            /// the two classes cannot be assigned to each other.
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
            /// <summary>
            /// A copy of PlantMachinerySummaryJSon's fields under a separate type.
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
            /// The type name ends in "CGHSon", and the BuildingSummaryCG property must use that
            /// spelling; its JSON keys match BuildingSummaryJSon.
            /// </summary>
            public class BuildingSummaryCGHSon
            {
                public long DeprBlockTot5Percent { get; set; }
                public long DeprBlockTot10Percent { get; set; }

                public long DeprBlockTot40Percent { get; set; }
                public long TotBuildng { get; set; }
            }

            /// <summary>
            /// A single optional wrapper; a null DeductionUs35 gives {}.
            /// </summary>
            public class ScheduleESRJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionUs35JSon DeductionUs35 { get; set; }
            }
            /// <summary>
            /// Ten optional keys, each wrapping one DeductUs35JSon under its own "DeductUs35" key,
            /// so each section appears as "Section35_1_i": {"DeductUs35": {...}}. Sections left
            /// null are not written.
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
                /// Same shape as the per-section entries. Its amounts are not summed from the
                /// sections here, so the caller fills it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotUs35JSon TotUs35 { get; set; }
            }
            /// <summary>
            /// Each Section35 and TotUs35 wrapper class below exists only to add the "DeductUs35"
            /// level and has this same single property.
            /// </summary>
            public class Section35_1_iJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// Three amounts shared by every section entry. ExcessAmtOverDebPL is stored as given
            /// and is not computed from the other two.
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
                /// The two capital gain parts and the three blocks below are optional and omitted
                /// when null. IncChargeableHeadCapGain is a long, so it is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainJSon ShortTermCapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGainJSon LongTermCapGain { get; set; }
                /// <summary>
                /// Stored as set; no code here derives it from the short-term or long-term parts.
                /// </summary>
                public long IncChargeableHeadCapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJSon DeducClaimInfo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJSon CurrYrLosses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJSon AccruOrRecOfCG { get; set; }
                public partial class DeducClaimInfoJSon
                {
                    /// <summary>
                    /// A null list is omitted, while an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }
                }

            }
        }
    }
}

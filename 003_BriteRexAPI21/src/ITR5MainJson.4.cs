/*
 * Declares the nested data classes that Newtonsoft.Json maps to and from the depreciation
 * summaries, the section 35 deductions and the capital gains schedule, all nested inside
 * ITR5MainJson.ITRJson.ITR5Json. No member here computes or checks a figure. Every amount is a
 * long property that a caller fills, so totals such as TotalDepreciation, TotPlntMach or TotalSTCG
 * hold whatever was stored, not a sum. The JSON shape follows the property nesting, and with
 * default serializer settings each key is the property name. Output is trimmed only where a
 * property carries NullValueHandling.Ignore or where ShouldSerializeDeductPAN returns false;
 * elsewhere a null reference is written as JSON null and an unset long as 0.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {

                /// <summary>
                /// Wraps the depreciation summary in one more object level, so in JSON the figures
                /// sit under a SummaryFromDeprSch key rather than directly under the schedule.
                /// </summary>
                public class ScheduleDEPJson
                {
                    /// <summary>
                    /// Has no NullValueHandling attribute, so if it is left unset the schedule
                    /// serializes as an object holding a single null SummaryFromDeprSch.
                    /// </summary>
                    public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
                }
                /// <summary>
                /// Groups the per-asset-class depreciation figures. Plant and machinery and
                /// buildings are split into rate blocks through their own classes, while furniture,
                /// intangibles and ships are single long values.
                /// </summary>
                public class SummaryfromdeprschJSon
                {
                    public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }
                    public BuildingsummaryJSon BuildingSummary { get; set; }
                    public long FurnitureSummary { get; set; }
                    public long IntangibleAssetSummary { get; set; }
                    public long ShipsSummary { get; set; }
                    /// <summary>
                    /// Not derived from the sibling properties. Because it is a plain settable
                    /// long, a caller must fill it in, or it serializes as 0 even when the other
                    /// summaries are non-zero.
                    /// </summary>
                    public long TotalDepreciation { get; set; }
                }
                /// <summary>
                /// Holds one total per depreciation-rate block plus TotPlntMach. It has the same
                /// five properties as PlantmachinerysummarycgJSon but is a separate type, so one
                /// cannot be assigned to a property of the other.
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
                /// Building depreciation totals for the 5, 10 and 40 percent blocks plus
                /// TotBuildng. The 40 percent block name also appears in the plant and machinery
                /// class, but the two are separate properties on separate types.
                /// </summary>
                public class BuildingsummaryJSon
                {
                    public long DeprBlockTot5Percent { get; set; }
                    public long DeprBlockTot10Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long TotBuildng { get; set; }
                }


                /// <summary>
                /// Mirrors ScheduleDEPJson member for member under a different property name,
                /// SummaryFromDeprSchCG. The two schedules are serialized under distinct keys even
                /// though their figures have the same layout.
                /// </summary>
                public class ScheduleDCGJson
                {
                    public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
                }
                /// <summary>
                /// Same six members as SummaryfromdeprschJSon, except that the two nested summaries
                /// use the CG-suffixed classes. Code that fills both schedules has to construct
                /// each set of types separately.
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
                /// Field-for-field copy of PlantmachinerysummaryJSon, kept as its own type so it
                /// can hang under PlantMachinerySummaryCG.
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
                /// Field-for-field copy of BuildingsummaryJSon for the CG schedule. A change to one
                /// building block list has to be made in both classes to keep the two schedules
                /// aligned.
                /// </summary>
                public class BuildingsummarycgJSon
                {
                    public long DeprBlockTot5Percent { get; set; }
                    public long DeprBlockTot10Percent { get; set; }
                    public long DeprBlockTot40Percent { get; set; }
                    public long TotBuildng { get; set; }
                }


                /// <summary>
                /// Holds only the DeductionUs35 object. If it is left null, the schedule serializes
                /// as an object with a single null member.
                /// </summary>
                public class ScheduleESRJson
                {
                    public DeductionUs35JSon DeductionUs35 { get; set; }
                    /// <summary>
                    /// Lists one property per section 35 clause plus a TotUs35 row. Each clause
                    /// class wraps the shared Deductus35JSon, so every clause, including the total,
                    /// serializes as an object with a nested DeductUs35 object.
                    /// </summary>
                    public class DeductionUs35JSon
                    {
                        /// <summary>
                        /// The clause properties have no NullValueHandling attribute. Any clause
                        /// left unassigned appears in the output as JSON null instead of being
                        /// omitted.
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
                        /// The total row uses the same three-figure Deductus35JSon as the clauses.
                        /// Nothing here adds up the clause rows, so the caller must set it.
                        /// </summary>
                        public Totus35JSon TotUs35 { get; set; }
                        /// <summary>
                        /// Each clause class, from this one through Totus35JSon, has exactly one
                        /// member, DeductUs35. They differ only in type name, which lets the parent
                        /// hold a distinct property type per clause.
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
                /// Declared at ITR5Json level rather than inside DeductionUs35JSon, so the clause
                /// classes nested there refer to it by its outer name. It holds three amounts per
                /// clause row.
                /// </summary>
                public class Deductus35JSon
                {
                    public long AmtDebPL { get; set; }
                    public long AmtUs35Allowable { get; set; }
                    /// <summary>
                    /// A plain long like the other two. Any relation between it, AmtDebPL and
                    /// AmtUs35Allowable is left to the code that fills the object.
                    /// </summary>
                    public long ExcessAmtOverDebPL { get; set; } 
                }


                public partial class ScheduleCGJson
                {
                    /// <summary>
                    /// Short-term and long-term gains hang off separate objects.
                    /// IncChargeableHeadCapGain is a stored long, not computed from TotalSTCG and
                    /// TotalLTCG here.
                    /// </summary>
                    public ShortTermCapGainJSon ShortTermCapGain { get; set; }
                    public LongTermCapGainJson LongTermCapGain { get; set; }
                    public long IncChargeableHeadCapGain { get; set; }
                    /// <summary>
                    /// With NullValueHandling.Ignore, a null DeducClaimInfo drops the key from the
                    /// output, and a JSON null for it is skipped on reading, so the property stays
                    /// null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeducClaimInfoJson DeducClaimInfo { get; set; }
                    /// <summary>
                    /// CurrYrLosses and AccruOrRecOfCG have no attribute, so a null value for
                    /// either is written out as an explicit JSON null.
                    /// </summary>
                    public CurrYrLossesJson CurrYrLosses { get; set; }
                    public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }
                    /// <summary>
                    /// Nested inside ScheduleCGJson, so its SaleofLandBuildJson is a different type
                    /// from the LongTermCapGainJson class of the same simple name. References from
                    /// outside must qualify which one they mean.
                    /// </summary>
                    public class ShortTermCapGainJSon
                    {
                        /// <summary>
                        /// Omitted from output when null. The sibling sale objects below are not
                        /// marked this way and serialize as null instead.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SaleofLandBuildJson SaleofLandBuild { get; set; }
                        public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }
                        /// <summary>
                        /// A list, so several equity or mutual fund entries can be written. A null
                        /// list serializes as JSON null and an empty list as an empty array.
                        /// </summary>
                        public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                        public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                        public NRISecur115ADJson NRISecur115AD { get; set; }
                        public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }
                        /// <summary>
                        /// Held as a plain string with no attribute or check here. An unset flag is
                        /// written as JSON null next to an UnutilizedCg that, when null, is left
                        /// out entirely.
                        /// </summary>
                        public string UnutilizedStcgFlag { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UnutilizedCgJson UnutilizedCg { get; set; }
                        /// <summary>
                        /// The deemed and pass-through amounts are independent longs.
                        /// TotalAmtDeemedStcg is not derived from AmtDeemedStcg in this class.
                        /// </summary>
                        public long AmtDeemedStcg { get; set; }
                        public long TotalAmtDeemedStcg { get; set; }
                        public long PassThrIncNatureSTCG { get; set; }
                        public long PassThrIncNatureSTCG15Per { get; set; }
                        public long PassThrIncNatureSTCG30Per { get; set; }
                        public long PassThrIncNatureSTCGAppRate { get; set; }
                        /// <summary>
                        /// Omitted when null, like UnutilizedCg. The two DTAA totals below are
                        /// plain longs and are always written, defaulting to 0.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRICgDTAAJson NRICgDTAA { get; set; }
                        public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                        public long TotalAmtTaxUsDTAAStcg { get; set; }
                        /// <summary>
                        /// Stored, not summed from the sale objects above. A caller that changes
                        /// any component amount must update this value as well.
                        /// </summary>
                        public long TotalSTCG { get; set; }
                        /// <summary>
                        /// Three amounts for a slump sale. Unlike the long-term
                        /// SlumpSaleInLtcgJSon, it has no SlumpBalance or DeductionUnderSec54
                        /// member.
                        /// </summary>
                        public class SlumpSaleInStcgJson {
                            public long FullConsideration { get; set; }
                            public long NetWorthOfDivision { get; set; }
                            public long CapgainonAssets { get; set; }
                           }
                        /// <summary>
                        /// Splits the amount into two longs by whether NRItaxSTTPaid or
                        /// NRItaxSTTNotPaid applies. No total of the two is held here.
                        /// </summary>
                        public class NRITransacSec48DtlJson {
                            public long NRItaxSTTPaid { get; set; }
                            public long NRItaxSTTNotPaid { get; set; }
                           }
                        /// <summary>
                        /// Shares its consideration and BalanceCG members with
                        /// SaleOnOtherAssetsJson. It lacks DeemedSTCGDeprAsset and
                        /// ExemptionOrDednUs54, so the two cannot be treated as one shape.
                        /// </summary>
                        public class NRISecur115ADJson {
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public long LossSec94of7Or94of8 { get; set; }
                            public long CapgainonAssets { get; set; }
                           }
                        /// <summary>
                        /// The only short-term sale class here that carries both
                        /// DeemedSTCGDeprAsset and an ExemptionOrDednUs54 object. That object has
                        /// no NullValueHandling attribute here, so it is written as null when
                        /// unset.
                        /// </summary>
                        public class SaleOnOtherAssetsJson {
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
                        /// Each list entry pairs optional details with an MFSectionCode string. The
                        /// code is written even when the details are null and dropped.
                        /// </summary>
                        public class EquityMFonSTTJson {
                            /// <summary>
                            /// With NullValueHandling.Ignore, an entry with no details serializes
                            /// as just its MFSectionCode.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                            public string MFSectionCode { get; set; }
                           }
                        /// <summary>
                        /// Holds a list of per-property detail rows. A null SaleofLandBuild is
                        /// omitted by its parent attribute, but a non-null one with a null list
                        /// writes the list as JSON null.
                        /// </summary>
                        public class SaleofLandBuildJson
                        {
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                            /// <summary>
                            /// Short-term row. Compared with the long-term row of the same name, it
                            /// has no AquisitCostIndex, and its ExemptionOrDednUs54 has no
                            /// NullValueHandling attribute, so that object is written as null
                            /// rather than omitted.
                            /// </summary>
                            public class SaleofLandBuildDtlsJson
                               {
                                public long FullConsideration { get; set; }
                                public long PropertyValuation { get; set; }
                                public long FullConsideration50C { get; set; }
                                public long AquisitCost { get; set; }
                                public long ImproveCost { get; set; }
                                public long ExpOnTrans { get; set; }
                                public long TotalDedn { get; set; }
                                public long Balance { get; set; }
                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                public long CapgainonAssets { get; set; }
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                               }
                        }
                    }
                    /// <summary>
                    /// Parallels ShortTermCapGainJSon with its own nested types, so matching
                    /// members in the two classes are not interchangeable.
                    /// </summary>
                    public class LongTermCapGainJson
                    {
                        /// <summary>
                        /// Refers to the SaleofLandBuildJson nested in this class, whose detail
                        /// rows include AquisitCostIndex, not to the short-term class of the same
                        /// name.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SaleofLandBuildJson SaleofLandBuild { get; set; }
                        public SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }
                        public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                        /// <summary>
                        /// Couples a section code string with a single details object rather than a
                        /// list, so only one set of figures can be held under this property.
                        /// </summary>
                        public Proviso112ApplicableJson Proviso112Applicable { get; set; }
                        public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                        public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                        public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                        public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                        public SaleofAssetNAJson SaleofAssetNA { get; set; }
                        /// <summary>
                        /// Same pairing as in the short-term class: the string flag is always
                        /// written, while UnutilizedCg below is dropped when null.
                        /// </summary>
                        public string UnutilizedLtcgFlag { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UnutilizedCgJson UnutilizedCg { get; set; }
                        public long AmtDeemedLtcg { get; set; }
                        public long TotalAmtDeemedLtcg { get; set; }
                        public long PassThrIncNatureLTCG { get; set; }
                        /// <summary>
                        /// The LTCG pass-through is spread over four longs: a general amount, a
                        /// 112A amount and the 10 and 20 percent amounts. Their total is not
                        /// computed here.
                        /// </summary>
                        public long PassThrIncNatureLTCGUs112A { get; set; }
                        public long PassThrIncNatureLTCG10Per { get; set; }
                        public long PassThrIncNatureLTCG20Per { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRICgDTAAJson NRICgDTAA { get; set; }
                        public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                        public long TotalAmtTaxUsDTAALtcg { get; set; }
                        /// <summary>
                        /// A stored value like TotalSTCG, set by the caller rather than added up
                        /// from the sale objects in this class.
                        /// </summary>
                        public long TotalLTCG { get; set; }
                        /// <summary>
                        /// Adds SlumpBalance and DeductionUnderSec54 to the three members of the
                        /// short-term slump sale class. Only the member order differs between the
                        /// shared fields.
                        /// </summary>
                        public class SlumpSaleInLtcgJSon {
                            public long FullConsideration { get; set; }
                            public long NetWorthOfDivision { get; set; }
                            public long SlumpBalance { get; set; }
                            public long DeductionUnderSec54 { get; set; }
                            public long CapgainonAssets { get; set; }
                           }
                        public class SaleofBondsDebntrJson {
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                           }
                        /// <summary>
                        /// Proviso112SectionCode is a free string and is not checked against the
                        /// details object. Both are written whether or not they are set.
                        /// </summary>
                        public class Proviso112ApplicableJson {
                            public string Proviso112SectionCode { get; set; }
                            public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                            public class Proviso112ApplicabledtlsJson
                               {
                                public long FullConsideration { get; set; }
                                public DeductSec48Json DeductSec48 { get; set; }
                                public long BalanceCG { get; set; }
                               }
                           }
                        public class SaleOfEquityShareUs112AJson {
                            public long CapgainonAssets { get; set; }
                           }
                        public class NRIProvisoSec48Json {
                            public long BalanceCG { get; set; }
                           }
                        /// <summary>
                        /// The only long-term sale class holding a list of rows. Each row carries
                        /// its own SectionCode, so several codes can appear under one property.
                        /// </summary>
                        public class NRIOnSec112and115Json {
                            public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                            public class NRIOnSec112and115DtlsJson
                               {
                                public string SectionCode { get; set; }
                                public long FullValueConsdRecvUnqshr { get; set; }
                                public long FairMrktValueUnqshr { get; set; }
                                public long FullValueConsdSec50CA { get; set; }
                                public long FullValueConsdOthUnqshr { get; set; }
                                public long FullConsideration { get; set; }
                                public DeductSec48Json DeductSec48 { get; set; }
                                public long BalanceCG { get; set; }
                               }
                           }
                        public class NRISaleOfEquityShareUs112AJson {
                            public long CapgainonAssets { get; set; }
                           }
                        /// <summary>
                        /// Same members as the short-term SaleOnOtherAssetsJson except for
                        /// DeemedSTCGDeprAsset, which this class lacks.
                        /// </summary>
                        public class SaleofAssetNAJson {
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                           }
                        /// <summary>
                        /// Long-term counterpart of the short-term SaleofLandBuildJson. The two are
                        /// separate types, so rows cannot be moved from one list to the other
                        /// without copying each field.
                        /// </summary>
                        public class SaleofLandBuildJson
                        {
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                            public class SaleofLandBuildDtlsJson
                               {
                                public long FullConsideration { get; set; }
                                public long PropertyValuation { get; set; }
                                public long FullConsideration50C { get; set; }
                                public long AquisitCost { get; set; }
                                public long ImproveCost { get; set; }
                                /// <summary>
                                /// Present only in the long-term row. The short-term row keeps
                                /// AquisitCost and ImproveCost without an indexed figure.
                                /// </summary>
                                public long AquisitCostIndex { get; set; }
                                public long ExpOnTrans { get; set; }
                                public long TotalDedn { get; set; }
                                public long Balance { get; set; }
                                /// <summary>
                                /// Unlike the short-term row, this exemption object is omitted from
                                /// output when null.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                public long CapgainonAssets { get; set; }
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                               }
                        }
                    }
                    public partial class DeducClaimInfoJson
                    {
                        /// <summary>
                        /// Every deduction list in this class is dropped from output when null, so
                        /// a claim with no 54B entries, for example, simply has no
                        /// DeducClaimDtlsUs54B key.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54Json> DeducClaimDtlsUs54 { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54BJson> DeducClaimDtlsUs54B { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54FJson> DeducClaimDtlsUs54F { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs115FJson> DeducClaimDtlsUs115F { get; set; }
                        /// <summary>
                        /// A plain long, written even when every list above is omitted. It is not
                        /// recomputed from the AmtDeducted values in the lists.
                        /// </summary>
                        public long TotDeductClaim { get; set; }
                        public string DeductPAN { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json calls a public bool method named ShouldSerialize plus a
                        /// property name to decide whether to write that property. This one drops
                        /// DeductPAN from output when it is null or empty.
                        /// </summary>
                        public bool ShouldSerializeDeductPAN() {
                            // Example: DeductPAN set to "" returns false, so the key is left out;
                            // any non-empty text returns true, and the value is written as is.
                            // Whitespace-only text counts as non-empty here.
                            if (string.IsNullOrEmpty(DeductPAN))
                                return false;
                            else return true;
                           }
                        /// <summary>
                        /// Dates in this class and its siblings are held as strings, so no date
                        /// format is enforced by the type.
                        /// </summary>
                        public class DeducClaimDtlsUs54Json
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewResHouse { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        public class DeducClaimDtlsUs54BJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewAgriLand { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Uses DateofAcquisition where the 54 and 54B rows use DateofTransfer.
                        /// Code that fills these rows generically must map that member separately.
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
                        /// Has AmtInvested and DateofInvestment in place of a cost, purchase date
                        /// and AmtDeposited, so it has four members where the other rows shown have
                        /// five.
                        /// </summary>
                        public class DeducClaimDtlsUs54ECJson
                        {
                            public string DateofTransfer { get; set; }
                            public long AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                    }
                }
        }
    }
}
}

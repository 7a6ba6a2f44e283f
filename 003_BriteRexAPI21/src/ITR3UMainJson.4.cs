/*
 * Declares the nested data classes that a caller fills and Newtonsoft.Json turns into JSON, or
 * fills from JSON. They cover depreciation detail under ScheduleDOAJSon, two depreciation
 * summaries with the same shape, a deduction breakdown of ten sections and the short- and
 * long-term capital-gain tree under ScheduleCGFor23JSon. No type here has a method, constructor or
 * initializer, so every amount is a long that starts at 0 and every object or list starts at null.
 * Property names, not class names, become JSON member names. Members marked
 * NullValueHandling.Ignore are left out when null; unmarked ones follow the serializer settings.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3UMainJson
    {

        public partial class ITRJSon
        {

            #region Schedule Dep O/A

            public partial class ScheduleDOAJSon
            {

                public partial class ShipsJSon
                {

                    /// <summary>
                    /// A wrapper with one member, so the JSON for a Rate20 entry nests one level
                    /// deeper as an object holding DepreciationDetail. DepreciationDetailDOAJson is
                    /// found through the enclosing ScheduleDOAJSon scope, so no qualification is
                    /// needed here.
                    /// </summary>
                    public class Rate20JSon
                    {
                        

                        /// <summary>
                        /// Starts as null because nothing initializes it. A caller must assign a
                        /// new DepreciationDetailDOAJson before setting any amount through this
                        /// path, or the access throws NullReferenceException. With no attribute, a
                        /// null value is written as JSON null under default settings.
                        /// </summary>
                        public DepreciationDetailDOAJson DepreciationDetail
                        {
                            get;
                            set;
                        }
                    }

                
                }

               
                /// <summary>
                /// Declared directly in ScheduleDOAJSon rather than inside Rate20JSon, so any class
                /// nested in ScheduleDOAJSon can name it without a prefix. It holds only long
                /// amounts, each defaulting to 0. A JSON document that lacks a member and one that
                /// sends 0 give the same object, so absence can't be detected after reading. Under
                /// default settings every amount is written out, zeros included.
                /// </summary>
                public class DepreciationDetailDOAJson
                {
                    public long WDVFirstDay
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Paired with AdditionsLessThan180Days further down. Nothing ties the two
                    /// together or checks them against WDVFirstDay; each holds only what was
                    /// assigned or read.
                    /// </summary>
                    public long AdditionsGrThan180Days
                    {
                        get;
                        set;
                    }

                    public long RealizationTotalPeriod
                    {
                        get;
                        set;
                    }

                    public long FullRateDeprAmt
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// This starts a second group of three (AdditionsLessThan180Days,
                    /// RealizationPeriodLessThan180days, HalfRateDeprAmt) that mirrors the earlier
                    /// trio. The casing of "180days" in RealizationPeriodLessThan180days differs
                    /// from the names around it, and serialization writes that exact spelling as
                    /// the member name.
                    /// </summary>
                    public long AdditionsLessThan180Days
                    {
                        get;
                        set;
                    }

                    public long RealizationPeriodLessThan180days
                    {
                        get;
                        set;
                    }

                    public long HalfRateDeprAmt
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// DepreciationAtFullRate and DepreciationAtHalfRate are stored values,
                    /// separate from FullRateDeprAmt and HalfRateDeprAmt. No property here computes
                    /// one from another.
                    /// </summary>
                    public long DepreciationAtFullRate
                    {
                        get;
                        set;
                    }

                    public long DepreciationAtHalfRate
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Not derived. For example, if a caller sets DepreciationAtFullRate to 1000
                    /// and DepreciationAtHalfRate to 200, this stays 0 until 1200, or any other
                    /// number, is assigned.
                    /// </summary>
                    public long TotalDepreciation
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// The underscore is part of the property name and so part of the JSON member
                    /// name "DepDisAllowUs38_2".
                    /// </summary>
                    public long DepDisAllowUs38_2
                    {
                        get;
                        set;
                    }
 

                    public long NetAggregateDepreciation
                    {
                        get;
                        set;
                    }

                    public long ProportionateAggDepreciation
                    {
                        get;
                        set;
                    }

                    public long ExpdrOnTrforSaleAsset
                    {
                        get;
                        set;
                    }

                    public long CapGainUs50
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Holds whatever was assigned last. It isn't computed from WDVFirstDay, the
                    /// additions, the realizations or the depreciation amounts above.
                    /// </summary>
                    public long WDVLastDay
                    {
                        get;
                        set;
                    }
                }
            }


            #endregion

            #region Schedule Dep

            /// <summary>
            /// Holds only SummaryFromDeprSch. Its type is spelled SummaryfromdeprschJSon, but only
            /// the property name with its own casing reaches the JSON.
            /// </summary>
            public class ScheduleDEPJSon
            {
                public SummaryfromdeprschJSon SummaryFromDeprSch
                {
                    get;
                    set;
                }

                
            }

            /// <summary>
            /// Mixes two nested breakdown objects, for plant-machinery and building, with four
            /// plain long totals. So a reader finds furniture, intangible and ship figures as
            /// numbers but the other two as objects.
            /// </summary>
            public class SummaryfromdeprschJSon
            {
                /// <summary>
                /// Null until a PlantmachinerysummaryJSon is assigned. Under default settings a
                /// null here is written as JSON null, not left out, because no attribute is set.
                /// </summary>
                public PlantmachinerysummaryJSon PlantMachinerySummary
                {
                    get;
                    set;
                }

                public BuildingsummaryJSon BuildingSummary
                {
                    get;
                    set;
                }

                public long FurnitureSummary
                {
                    get;
                    set;
                }

                public long IntangibleAssetSummary
                {
                    get;
                    set;
                }

                public long ShipsSummary
                {
                    get;
                    set;
                }

                /// <summary>
                /// A stored value. It isn't summed from the nested summaries or the three long
                /// totals, so a caller that changes a part must also set this if the two are to
                /// agree.
                /// </summary>
                public long TotalDepreciation
                {
                    get;
                    set;
                }
            }

            /// <summary>
            /// Four block totals whose percentages appear only in their member names, plus
            /// TotPlntMach. The percentages never enter any calculation here.
            /// </summary>
            public class PlantmachinerysummaryJSon
            {
                

                public long DeprBlockTot15Percent
                {
                    get;
                    set;
                }

                public long DeprBlockTot30Percent
                {
                    get;
                    set;
                }

                public long DeprBlockTot40Percent
                {
                    get;
                    set;
                }

                public long DeprBlockTot45Percent
                {
                    get;
                    set;
                }

                /// <summary>
                /// Independent of the four block totals. For example, blocks of 100, 200, 0 and 50
                /// leave TotPlntMach at 0 unless a caller assigns 350.
                /// </summary>
                public long TotPlntMach
                {
                    get;
                    set;
                }
            }

            /// <summary>
            /// Three percent-labelled block totals plus TotBuildng, written with that exact
            /// spelling in the JSON. As in the plant-machinery class, the total isn't computed from
            /// the blocks.
            /// </summary>
            public class BuildingsummaryJSon
            {
                

                public long DeprBlockTot5Percent
                {
                    get;
                    set;
                }

                public long DeprBlockTot10Percent
                {
                    get;
                    set;
                }

                public long DeprBlockTot40Percent
                {
                    get;
                    set;
                }

                public long TotBuildng
                {
                    get;
                    set;
                }
            }

            #endregion

            #region Schedule Dep Capital gain 
            /// <summary>
            /// Same shape as ScheduleDEPJSon, but the types are separate and the member names carry
            /// a "CG" suffix. Under default settings a document carrying "SummaryFromDeprSch" has
            /// no matching member here, so it is skipped and SummaryFromDeprSchCG stays null.
            /// </summary>
            public class ScheduleDCGJson
            {
                public SummaryfromdeprschcgJSon SummaryFromDeprSchCG
                {
                    get;
                    set;
                }

               
            }

            /// <summary>
            /// Its two nested objects use CG-suffixed types and member names. FurnitureSummary,
            /// IntangibleAssetSummary, ShipsSummary and TotalDepreciation keep the same names as in
            /// SummaryfromdeprschJSon.
            /// </summary>
            public class SummaryfromdeprschcgJSon
            {
                public PlantmachinerysummarycgJSon PlantMachinerySummaryCG
                {
                    get;
                    set;
                }

                public BuildingsummarycgJSon BuildingSummaryCG
                {
                    get;
                    set;
                }

                public long FurnitureSummary
                {
                    get;
                    set;
                }

                public long IntangibleAssetSummary
                {
                    get;
                    set;
                }

                public long ShipsSummary
                {
                    get;
                    set;
                }

                /// <summary>
                /// Stored, not summed from the fields above, exactly as in the non-CG summary.
                /// </summary>
                public long TotalDepreciation
                {
                    get;
                    set;
                }
            }

            /// <summary>
            /// Has the same members as PlantmachinerysummaryJSon but no common base type or
            /// interface. Code that handles both summaries has to copy the fields one by one
            /// instead of passing one instance where the other is expected.
            /// </summary>
            public class PlantmachinerysummarycgJSon
            {
                

                public long DeprBlockTot15Percent
                {
                    get;
                    set;
                }

                public long DeprBlockTot30Percent
                {
                    get;
                    set;
                }

                public long DeprBlockTot40Percent
                {
                    get;
                    set;
                }

                public long DeprBlockTot45Percent
                {
                    get;
                    set;
                }

                public long TotPlntMach
                {
                    get;
                    set;
                }
            }

            /// <summary>
            /// A separate copy of BuildingsummaryJSon's members, with TotBuildng again stored
            /// rather than computed from the three blocks.
            /// </summary>
            public class BuildingsummarycgJSon
            {
                

                public long DeprBlockTot5Percent
                {
                    get;
                    set;
                }

                public long DeprBlockTot10Percent
                {
                    get;
                    set;
                }

                public long DeprBlockTot40Percent
                {
                    get;
                    set;
                }

                public long TotBuildng
                {
                    get;
                    set;
                }
            }

            #endregion

            #region Schedule Expenses on scintific expenses
         
            /// <summary>
            /// Its single member gives three levels of nesting in the JSON: DeductionUs35, then a
            /// section member such as Section35_1_i, then DeductUs35, which finally holds the three
            /// amounts of Deductus35JSon.
            /// </summary>
            public class ScheduleESRJSon
            {
                public DeductionUs35JSon DeductionUs35
                {
                    get;
                    set;
                }

               
                /// <summary>
                /// Holds ten members. Each has its own nested wrapper type, and every wrapper
                /// carries a single DeductUs35 of the shared type Deductus35JSon. For example, a
                /// caller that sets only Section35_1_i gets JSON in which the other nine members
                /// appear as null under default settings, since none of them has a
                /// NullValueHandling attribute.
                /// </summary>
                public class DeductionUs35JSon
                {
                    /// <summary>
                    /// The property name ends in "_i" while the type ends in "_IJSon". Only the
                    /// property name reaches the JSON. The same split in naming applies to the nine
                    /// members below.
                    /// </summary>
                    public Section35_1_IJSon Section35_1_i
                    {
                        get;
                        set;
                    }

                    public Section35_1_IiJSon Section35_1_ii
                    {
                        get;
                        set;
                    }

                    public Section35_1_IiaJSon Section35_1_iia
                    {
                        get;
                        set;
                    }

                    public Section35_1_IiiJSon Section35_1_iii
                    {
                        get;
                        set;
                    }

                    public Section35_1_IvJSon Section35_1_iv
                    {
                        get;
                        set;
                    }

                    public Section35_2AAJSon Section35_2AA
                    {
                        get;
                        set;
                    }

                    public Section35_2ABJSon Section35_2AB
                    {
                        get;
                        set;
                    }

                    public Section35_CCCJSon Section35_CCC
                    {
                        get;
                        set;
                    }

                    public Section35_CCDJSon Section35_CCD
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Filled like the other nine sections. Nothing here adds up their DeductUs35
                    /// amounts, so the caller sets the total explicitly.
                    /// </summary>
                    public Totus35JSon TotUs35
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// This class and the nine after it have the same shape but are distinct types,
                    /// so an instance of one can't be assigned to another's property. Moving data
                    /// between sections means creating the target wrapper and handing over its
                    /// DeductUs35 object.
                    /// </summary>
                    public class Section35_1_IJSon
                    {
                        public Deductus35JSon DeductUs35
                        {
                            get;
                            set;
                        }
                    }

                    public class Section35_1_IiJSon
                    {
                        public Deductus35JSon DeductUs35
                        {
                            get;
                            set;
                        }
                    }

                    public class Section35_1_IiaJSon
                    {
                        public Deductus35JSon DeductUs35
                        {
                            get;
                            set;
                        }
                    }

                    public class Section35_1_IiiJSon
                    {
                        public Deductus35JSon DeductUs35
                        {
                            get;
                            set;
                        }
                    }

                    public class Section35_1_IvJSon
                    {
                        public Deductus35JSon DeductUs35
                        {
                            get;
                            set;
                        }
                    }

                    public class Section35_2AAJSon
                    {
                        public Deductus35JSon DeductUs35
                        {
                            get;
                            set;
                        }
                    }

                    public class Section35_2ABJSon
                    {
                        public Deductus35JSon DeductUs35
                        {
                            get;
                            set;
                        }
                    }

                    public class Section35_CCCJSon
                    {
                        public Deductus35JSon DeductUs35
                        {
                            get;
                            set;
                        }
                    }

                    public class Section35_CCDJSon
                    {
                        public Deductus35JSon DeductUs35
                        {
                            get;
                            set;
                        }
                    }

                    /// <summary>
                    /// The total is held in the same wrapper shape as the sections, so readers
                    /// reach it through TotUs35 and then DeductUs35.
                    /// </summary>
                    public class Totus35JSon
                    {
                        public Deductus35JSon DeductUs35
                        {
                            get;
                            set;
                        }
                    }
                }

               
            }

            /// <summary>
            /// Declared at the ITRJSon level, outside ScheduleESRJSon, so all ten section wrappers
            /// share this one type. It holds three independent long amounts.
            /// </summary>
            public class Deductus35JSon
            {
                public long AmtDebPL
                {
                    get;
                    set;
                }

                public long AmtUs35Allowable
                {
                    get;
                    set;
                }

                /// <summary>
                /// Stored, not derived. For example, with AmtDebPL at 500 and AmtUs35Allowable at
                /// 800 this stays 0 unless a caller assigns 300 or any other value.
                /// </summary>
                public long ExcessAmtOverDebPL
                {
                    get;
                    set;
                }
            }
            
            #endregion

            #region Schedule CGFor23
            public partial class ScheduleCGFor23JSon
            {
                /// <summary>
                /// Starts null. Its type is the nested ShortTermCapGainFor23JSon declared below, so
                /// the JSON member holds the whole short-term subtree.
                /// </summary>
                public ShortTermCapGainFor23JSon ShortTermCapGainFor23
                {
                    get;
                    set;
                }

                /// <summary>
                /// Starts null, like the short-term member. Its type is the nested
                /// LongTermCapGain23Json declared further down.
                /// </summary>
                public LongTermCapGain23Json LongTermCapGain23
                {
                    get;
                    set;
                }

                /// <summary>
                /// A stored total. It isn't computed from TotalSTCG and TotalLTCG in the two
                /// subtrees.
                /// </summary>
                public long TotScheduleCGFor23
                {
                    get;
                    set;
                }

                /// <summary>
                /// With NullValueHandling.Ignore, a null DeducClaimInfo is left out of the written
                /// JSON entirely. A JSON null read for it is skipped, so the property keeps its
                /// current value.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo
                {
                    get;
                    set;
                }

                /// <summary>
                /// Unlike DeducClaimInfo, this member and AccruOrRecOfCG have no attribute. Under
                /// default settings, a null value is written as an explicit JSON null.
                /// </summary>
                public CurrYrLossesJson CurrYrLosses
                {
                    get;
                    set;
                }

                public AccruOrRecOfCGJson AccruOrRecOfCG
                {
                    get;
                    set;
                }

                /// <summary>
                /// Groups the short-term sale categories. Some are single nested objects,
                /// EquityMFonSTT is a list, and the rest are plain long amounts. Its nested
                /// SaleofLandBuildJson is a different type from the one of the same name in
                /// LongTermCapGain23Json.
                /// </summary>
                public class ShortTermCapGainFor23JSon
                {
                    /// <summary>
                    /// Omitted from output when null. On reading, a JSON null here is skipped.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild
                    {
                        get;
                        set;
                    }

                    public SlumpSaleInStcgJson SlumpSaleInStcg
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Starts as null because there is no initializer, so the caller must create
                    /// the list before adding entries. An empty list is written as [], while a null
                    /// list is written as JSON null under default settings.
                    /// </summary>
                    public List<EquityMFonSTTJson> EquityMFonSTT
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// This member and the other nested objects without an attribute are written as
                    /// null when unset, under default settings.
                    /// </summary>
                    public NRITransacSec48DtlJson NRITransacSec48Dtl
                    {
                        get;
                        set;
                    }

                    public NRISecur115ADJson NRISecur115AD
                    {
                        get;
                        set;
                    }

                    public SaleOnOtherAssetsJson SaleOnOtherAssets
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// A free-form string. Nothing here checks its value or links it to whether
                    /// UnutilizedCg is set. With no attribute, a null flag is still written as JSON
                    /// null by default.
                    /// </summary>
                    public string UnutilizedStcgFlag
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Omitted from output when null, so the flag above can be written while this
                    /// object is absent.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// AmtDeemedStcg and TotalAmtDeemedStcg are two separate stored numbers.
                    /// Neither is computed from the other.
                    /// </summary>
                    public long AmtDeemedStcg
                    {
                        get;
                        set;
                    }

                    public long TotalAmtDeemedStcg
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// This member and the three rate-labelled ones after it are independent longs.
                    /// Nothing checks that the three parts add up to it.
                    /// </summary>
                    public long PassThrIncNatureSTCG
                    {
                        get;
                        set;
                    }

                    public long PassThrIncNatureSTCG15Per
                    {
                        get;
                        set;
                    }

                    public long PassThrIncNatureSTCG30Per
                    {
                        get;
                        set;
                    }

                    public long PassThrIncNatureSTCGAppRate
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Left out of output when null. It sits next to the two DTAA totals that
                    /// follow, which are plain longs written even when 0 under default settings.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA
                    {
                        get;
                        set;
                    }

                    public long TotalAmtNotTaxUsDTAAStcg
                    {
                        get;
                        set;
                    }

                    public long TotalAmtTaxUsDTAAStcg
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// The short-term total is only stored. Changing any amount in this subtree
                    /// leaves it unchanged.
                    /// </summary>
                    public long TotalSTCG
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Three amounts with no link between them. For example, FullConsideration 1000
                    /// and NetWorthOfDivision 600 leave CapgainonAssets at 0 until a caller assigns
                    /// 400 or any other figure.
                    /// </summary>
                    public class SlumpSaleInStcgJson
                    {
                        public long FullConsideration
                        {
                            get;
                            set;
                        }

                        public long NetWorthOfDivision
                        {
                            get;
                            set;
                        }

                        public long CapgainonAssets
                        {
                            get;
                            set;
                        }
                    }

                    /// <summary>
                    /// Holds two separate long amounts only. Nothing links them to the other totals
                    /// in this subtree.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid
                        {
                            get;
                            set;
                        }

                        public long NRItaxSTTNotPaid
                        {
                            get;
                            set;
                        }
                    }

                    /// <summary>
                    /// Its consideration fields, DeductSec48, BalanceCG and CapgainonAssets share
                    /// their names with SaleOnOtherAssetsJson and SaleofAssetNAJson. All three are
                    /// separate types with no common base, so their data must be copied field by
                    /// field.
                    /// </summary>
                    public class NRISecur115ADJson
                    {
                        public long FullValueConsdRecvUnqshr
                        {
                            get;
                            set;
                        }

                        public long FairMrktValueUnqshr
                        {
                            get;
                            set;
                        }

                        public long FullValueConsdSec50CA
                        {
                            get;
                            set;
                        }

                        public long FullValueConsdOthUnqshr
                        {
                            get;
                            set;
                        }

                        public long FullConsideration
                        {
                            get;
                            set;
                        }

                        /// <summary>
                        /// No attribute and no initializer, so it is null until assigned and
                        /// written as null by default. Its shape comes from DeductSec48Json.
                        /// </summary>
                        public DeductSec48Json DeductSec48
                        {
                            get;
                            set;
                        }

                        public long BalanceCG
                        {
                            get;
                            set;
                        }

                        public long LossSec94of7Or94of8
                        {
                            get;
                            set;
                        }

                        public long CapgainonAssets
                        {
                            get;
                            set;
                        }
                    }

                    /// <summary>
                    /// Has the same leading members as NRISecur115ADJson, plus DeemedStcgOnAssets
                    /// and an ExemptionOrDednUs54 object before CapgainonAssets.
                    /// </summary>
                    public class SaleOnOtherAssetsJson
                    {
                        public long FullValueConsdRecvUnqshr
                        {
                            get;
                            set;
                        }

                        public long FairMrktValueUnqshr
                        {
                            get;
                            set;
                        }

                        public long FullValueConsdSec50CA
                        {
                            get;
                            set;
                        }

                        public long FullValueConsdOthUnqshr
                        {
                            get;
                            set;
                        }

                        public long FullConsideration
                        {
                            get;
                            set;
                        }

                        public DeductSec48Json DeductSec48
                        {
                            get;
                            set;
                        }

                        public long BalanceCG
                        {
                            get;
                            set;
                        }

                        public long LossSec94of7Or94of8
                        {
                            get;
                            set;
                        }

                        /// <summary>
                        /// A stored amount. It isn't derived from BalanceCG or LossSec94of7Or94of8.
                        /// </summary>
                        public long DeemedStcgOnAssets
                        {
                            get;
                            set;
                        }

                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54
                        {
                            get;
                            set;
                        }

                        public long CapgainonAssets
                        {
                            get;
                            set;
                        }
                    }

                    /// <summary>
                    /// One list entry pairs an MFSectionCode string with a details object. Because
                    /// only the details carry NullValueHandling.Ignore, an entry whose details are
                    /// null is still written, holding just MFSectionCode.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls
                        {
                            get;
                            set;
                        }

                        /// <summary>
                        /// Taken and written as given. Nothing checks the code against a set of
                        /// allowed values.
                        /// </summary>
                        public string MFSectionCode
                        {
                            get;
                            set;
                        }
                    }

                    /// <summary>
                    /// The short-term version holds nothing but the list of per-property detail
                    /// entries.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {

                        /// <summary>
                        /// Null until a caller creates it. The containing SaleofLandBuild member is
                        /// dropped when null, but this list, set to null, is written as JSON null
                        /// under default settings.
                        /// </summary>
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls
                        {
                            get;
                            set;
                        }

                        /// <summary>
                        /// One entry per sale. It lacks the AquisitCostIndex member that the
                        /// long-term counterpart has, so long-term detail data can't be assigned
                        /// here without dropping that figure.
                        /// </summary>
                        public class SaleofLandBuildDtlsJson
                        {
                            public long FullConsideration
                            {
                                get;
                                set;
                            }

                            public long PropertyValuation
                            {
                                get;
                                set;
                            }

                            public long FullConsideration50C
                            {
                                get;
                                set;
                            }

                            public long AquisitCost
                            {
                                get;
                                set;
                            }

                            public long ImproveCost
                            {
                                get;
                                set;
                            }

                            public long ExpOnTrans
                            {
                                get;
                                set;
                            }

                            /// <summary>
                            /// TotalDedn and Balance are stored. For example, FullConsideration
                            /// 5000 with AquisitCost 3000, ImproveCost 500 and ExpOnTrans 100
                            /// doesn't set TotalDedn to 3600 or Balance to 1400; the caller assigns
                            /// both.
                            /// </summary>
                            public long TotalDedn
                            {
                                get;
                                set;
                            }

                            public long Balance
                            {
                                get;
                                set;
                            }

                            
                            /// <summary>
                            /// Has no NullValueHandling attribute, unlike the same member in the
                            /// long-term detail class. So a null here is written as JSON null under
                            /// default settings rather than left out.
                            /// </summary>
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54
                            {
                                get;
                                set;
                            }

                            public long CapgainonAssets
                            {
                                get;
                                set;
                            }

                            /// <summary>
                            /// Null until assigned and written as null by default. Its shape comes
                            /// from TrnsfImmblPrprtyJson.
                            /// </summary>
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty
                            {
                                get;
                                set;
                            }
                        }
                    }
                }

                

                /// <summary>
                /// Nested class declarations sit between its properties. Where a nested type is
                /// declared makes no difference to the JSON; only the properties are written.
                /// </summary>
                public class LongTermCapGain23Json
                {
                    /// <summary>
                    /// Typed as the long-term SaleofLandBuildJson declared just below, so an
                    /// instance of the short-term class of that name can't be assigned here. Left
                    /// out of output when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild
                    {
                        get;
                        set;
                    }

                    public class SaleofLandBuildJson
                    {
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls
                        {
                            get;
                            set;
                        }

                        /// <summary>
                        /// Matches the short-term detail entry, with AquisitCostIndex added.
                        /// </summary>
                        public class SaleofLandBuildDtlsJson
                        {
                            public long FullConsideration
                            {
                                get;
                                set;
                            }

                            public long PropertyValuation
                            {
                                get;
                                set;
                            }

                            public long FullConsideration50C
                            {
                                get;
                                set;
                            }

                            public long AquisitCost
                            {
                                get;
                                set;
                            }

                            public long ImproveCost
                            {
                                get;
                                set;
                            }

                            /// <summary>
                            /// Present only in the long-term detail entry. Like every amount here
                            /// it defaults to 0 and isn't derived from AquisitCost.
                            /// </summary>
                            public long AquisitCostIndex
                            {
                                get;
                                set;
                            }

                            public long ExpOnTrans
                            {
                                get;
                                set;
                            }

                            public long TotalDedn
                            {
                                get;
                                set;
                            }

                            public long Balance
                            {
                                get;
                                set;
                            }

                            /// <summary>
                            /// Here a null ExemptionOrDednUs54 is left out of output, whereas the
                            /// short-term detail entry writes it as null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54
                            {
                                get;
                                set;
                            }
                            public long CapgainonAssets
                            {
                                get;
                                set;
                            }

                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty
                            {
                                get;
                                set;
                            }
                        }
                    }

                    public SlumpSaleInLtcgJSon SlumpSaleInLtcg
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Unlike the short-term slump-sale class, it adds SlumpBalance and an
                    /// ExemptionOrDednUs54 object. None of its amounts are computed from the
                    /// others.
                    /// </summary>
                    public class SlumpSaleInLtcgJSon
                    {
                        public long FullConsideration
                        {
                            get;
                            set;
                        }

                        public long NetWorthOfDivision
                        {
                            get;
                            set;
                        }

                        public long SlumpBalance
                        {
                            get;
                            set;
                        }

                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54
                        {
                            get;
                            set;
                        }

                        public long CapgainonAssets
                        {
                            get;
                            set;
                        }
                    }

                    public SaleofBondsDebntrJson SaleofBondsDebntr
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Here DeductionUs54F is a single long, not an ExemptionOrDednUs54 object as
                    /// in the land, slump-sale and other-asset classes.
                    /// </summary>
                    public class SaleofBondsDebntrJson
                    {
                        public long FullConsideration
                        {
                            get;
                            set;
                        }

                        public DeductSec48Json DeductSec48
                        {
                            get;
                            set;
                        }

                        public long BalanceCG
                        {
                            get;
                            set;
                        }

                        public long DeductionUs54F
                        {
                            get;
                            set;
                        }

                        public long CapgainonAssets
                        {
                            get;
                            set;
                        }
                    }

                    /// <summary>
                    /// Null by default; the caller creates the list. Each entry pairs a
                    /// Proviso112SectionCode string with its own details object.
                    /// </summary>
                    public List<Proviso112ApplicableJson> Proviso112Applicable
                    {
                        get;
                        set;
                    }

                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode
                        {
                            get;
                            set;
                        }

                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls
                        {
                            get;
                            set;
                        }

                        /// <summary>
                        /// Has the same members as SaleofBondsDebntrJson but is a distinct type, so
                        /// values move between them only by copying fields.
                        /// </summary>
                        public class Proviso112ApplicabledtlsJson
                        {
                            public long FullConsideration
                            {
                                get;
                                set;
                            }

                            public DeductSec48Json DeductSec48
                            {
                                get;
                                set;
                            }

                            public long BalanceCG
                            {
                                get;
                                set;
                            }

                            public long DeductionUs54F
                            {
                                get;
                                set;
                            }

                            public long CapgainonAssets
                            {
                                get;
                                set;
                            }
                        }
                    }

                    public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Holds only a balance, a deduction and the resulting amount, with no
                    /// consideration or DeductSec48 members. The three amounts are independent.
                    /// </summary>
                    public class SaleOfEquityShareUs112AJson
                    {
                        public long BalanceCG
                        {
                            get;
                            set;
                        }

                        public long DeductionUs54F
                        {
                            get;
                            set;
                        }

                        public long CapgainonAssets
                        {
                            get;
                            set;
                        }
                    }

                    public NRIProvisoSec48Json NRIProvisoSec48
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Three independent longs. Here BalanceCG comes after DeductionUs54F, and
                    /// nothing computes it from LTCGWithoutBenefit.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        public long LTCGWithoutBenefit
                        {
                            get;
                            set;
                        }

                        public long DeductionUs54F
                        {
                            get;
                            set;
                        }

                        public long BalanceCG
                        {
                            get;
                            set;
                        }
                    }

                    public NRIOnSec112and115Json NRIOnSec112and115
                    {
                        get;
                        set;
                    }

                    public class NRIOnSec112and115Json
                    {

                        /// <summary>
                        /// Null until a caller creates it. Each entry carries its own SectionCode
                        /// string, so several codes can appear in one list.
                        /// </summary>
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls
                        {
                            get;
                            set;
                        }

                        /// <summary>
                        /// Combines a SectionCode with the consideration, DeductSec48 and balance
                        /// members seen in SaleofAssetNAJson, plus a long DeductionUs54F.
                        /// </summary>
                        public class NRIOnSec112and115DtlsJson
                        {
                            
                                  public string SectionCode
                                  {
                                      get;
                                      set;
                                  }

                                  public long FullValueConsdRecvUnqshr
                                  {
                                      get;
                                      set;
                                  }

                                  public long FairMrktValueUnqshr
                                  {
                                      get;
                                      set;
                                  }

                                  public long FullValueConsdSec50CA
                                  {
                                      get;
                                      set;
                                  }

                                  public long FullValueConsdOthUnqshr
                                  {
                                      get;
                                      set;
                                  }

                                  public long FullConsideration
                                  {
                                      get;
                                      set;
                                  }

                                  public DeductSec48Json DeductSec48
                                  {
                                      get;
                                      set;
                                  }

                                  public long BalanceCG
                                  {
                                      get;
                                      set;
                                  }

                                  public long DeductionUs54F
                                  {
                                      get;
                                      set;
                                  }

                                  public long CapgainonAssets
                                  {
                                      get;
                                      set;
                                  }
                               
                          }
                       }

                    public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Has the same three members as SaleOfEquityShareUs112AJson but is a separate
                    /// type with no shared base.
                    /// </summary>
                    public class NRISaleOfEquityShareUs112AJson
                    {
                        public long BalanceCG
                        {
                            get;
                            set;
                        }

                        public long DeductionUs54F
                        {
                            get;
                            set;
                        }

                        public long CapgainonAssets
                        {
                            get;
                            set;
                        }
                    }

                    public NRISaleofForeignAssetJson NRISaleofForeignAsset
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Two groups of three: a sale amount, a deduction and a balance, first for one
                    /// kind of asset and then for the other. For example, SaleonSpecAsset 900 and
                    /// DednSpecAssetus115 200 leave BalonSpeciAsset at 0 until a caller assigns 700
                    /// or any other figure.
                    /// </summary>
                    public class NRISaleofForeignAssetJson
                    {
                        public long SaleonSpecAsset
                        {
                            get;
                            set;
                        }

                        public long DednSpecAssetus115
                        {
                            get;
                            set;
                        }

                        public long BalonSpeciAsset
                        {
                            get;
                            set;
                        }

                        public long SaleOtherSpecAsset
                        {
                            get;
                            set;
                        }

                        public long DednOtherSpecAssetus115
                        {
                            get;
                            set;
                        }

                        public long BalOtherthanSpecAsset
                        {
                            get;
                            set;
                        }
                    }

                    public SaleofAssetNAJson SaleofAssetNA
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Has the same members as SaleOnOtherAssetsJson except DeemedStcgOnAssets. Its
                    /// ExemptionOrDednUs54 has no attribute, so a null is written as JSON null
                    /// under default settings.
                    /// </summary>
                    public class SaleofAssetNAJson
                    {
                        public long FullValueConsdRecvUnqshr
                        {
                            get;
                            set;
                        }

                        public long FairMrktValueUnqshr
                        {
                            get;
                            set;
                        }

                        public long FullValueConsdSec50CA
                        {
                            get;
                            set;
                        }

                        public long FullValueConsdOthUnqshr
                        {
                            get;
                            set;
                        }

                        public long FullConsideration
                        {
                            get;
                            set;
                        }

                        public DeductSec48Json DeductSec48
                        {
                            get;
                            set;
                        }

                        public long BalanceCG
                        {
                            get;
                            set;
                        }

                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54
                        {
                            get;
                            set;
                        }

                        public long CapgainonAssets
                        {
                            get;
                            set;
                        }
                    }

                    /// <summary>
                    /// A free-form string like its short-term counterpart, with no attribute and no
                    /// check of its value.
                    /// </summary>
                    public string UnutilizedLtcgFlag
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Left out of output when null, as in the short-term subtree.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg
                    {
                        get;
                        set;
                    }

                    public long AmtDeemedLtcg
                    {
                        get;
                        set;
                    }

                    public long TotalAmtDeemedLtcg
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// This member and the three rate- or section-labelled fields after it are
                    /// separate stored longs. Nothing here checks that they sum.
                    /// </summary>
                    public long PassThrIncNatureLTCG
                    {
                        get;
                        set;
                    }

                    public long PassThrIncNatureLTCGUs112A
                    {
                        get;
                        set;
                    }

                    public long PassThrIncNatureLTCG10Per
                    {
                        get;
                        set;
                    }

                    public long PassThrIncNatureLTCG20Per
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Left out of output when null, while the two DTAA totals that follow are
                    /// written even at 0 under default settings.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA
                    {
                        get;
                        set;
                    }

                    public long TotalAmtNotTaxUsDTAALtcg
                    {
                        get;
                        set;
                    }

                    public long TotalAmtTaxUsDTAALtcg
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Stored only, like TotalSTCG. Changes to the entries above leave it unchanged
                    /// until a caller sets it.
                    /// </summary>
                    public long TotalLTCG
                    {
                        get;
                        set;
                    }
                }

                public partial class DeducClaimInfoJson
                {
                    /// <summary>
                    /// Each of the seven lists in this class carries NullValueHandling.Ignore, so
                    /// unset lists are left out. For example, an instance with only
                    /// DeducClaimDtlsUs54F set to an empty list is written with that one member, as
                    /// []. An instance with all seven null is written as {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54Json> DeducClaimDtlsUs54
                    {
                        get;
                        set;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54BJson> DeducClaimDtlsUs54B
                    {
                        get;
                        set;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D
                    {
                        get;
                        set;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Like its siblings, null until created and skipped when a JSON null is read
                    /// for it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54FJson> DeducClaimDtlsUs54F
                    {
                        get;
                        set;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G
                    {
                        get;
                        set;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA
                    {
                        get;
                        set;
                    }
                }
            }

            #endregion
        }
    }
}

/*
 * Declares the object model that Newtonsoft.Json maps to and from several tax-return schedules:
 * the depreciation blocks of Schedule DPM and DOA, the DCG and DEP depreciation summaries, the
 * capital-gains schedule for AY 23-24 split into short- and long-term parts, and the section 35
 * deductions of Schedule ESR. Every type is a plain property bag with no methods, so each total or
 * derived figure holds only what the caller assigns. Data nests downward: a schedule holds
 * category objects, which hold rate wrappers, which hold a detail object of whole-number amounts.
 * Several detail and deduction types are shared by more than one wrapper, so changing one reshapes
 * every block that embeds it. Properties marked NullValueHandling.Ignore are dropped from written
 * JSON when null, other reference properties are written as null, and long amounts are always
 * written.
 */
using Newtonsoft.Json;
using System.Collections.Generic;
using System.Linq;

namespace BriteRex.API21
{
    public partial class ITR3_24MainJson
    {
        public partial class ITRJSon
        {

            //Schedule-DPM Start
            public partial class ScheduleDPMJSon
            {

                public partial class PlantMachineryJSon
                {
                    /// <summary>
                    /// Rate30JSon and Rate40JSon both embed DepreciationDetailJson, so their JSON
                    /// carries the same keys, including the 180-day split and the
                    /// additional-depreciation fields.
                    /// </summary>
                    public class Rate30JSon
                    {
                        /// <summary>
                        /// No NullValueHandling attribute is set here, so with default serializer
                        /// settings a null DepreciationDetail is written as an explicit null value
                        /// rather than left out.
                        /// </summary>
                        public DepreciationDetailJson DepreciationDetail { get; set; }

                    }

                    /// <summary>
                    /// Same shape as Rate30JSon; a field added to the shared DepreciationDetailJson
                    /// appears under both rates at once.
                    /// </summary>
                    public class Rate40JSon
                    {
                        public DepreciationDetailJson DepreciationDetail { get; set; }

                    }

                    /// <summary>
                    /// Unlike the 30% and 40% wrappers, this one embeds its own narrower detail
                    /// type, so its JSON has no 180-day addition split, no half-rate keys and no
                    /// additional-depreciation keys.
                    /// </summary>
                    public class Rate45JSon
                    {
                        public DepreciationDetailRate45Json DepreciationDetail { get; set; }

                        /// <summary>
                        /// For the fields it keeps, the key names match DepreciationDetailJson
                        /// exactly, so code that reads by key can handle both shapes alike; the
                        /// fields it lacks are absent from the output, not written as zero.
                        /// </summary>
                        public class DepreciationDetailRate45Json
                        {
                            /// <summary>
                            /// Amounts are long and hold whole numbers only. An unset amount is
                            /// written as 0, and a key missing on reading also leaves 0, so an
                            /// absent value and a real zero look the same.
                            /// </summary>
                            public long WDVFirstDay { get; set; }
                            public long AdjustmentSec115BAC { get; set; }

                            /// <summary>
                            /// Nothing in this class ties Total to the fields around it; it carries
                            /// whatever value the caller assigns.
                            /// </summary>
                            public long Total { get; set; }

                            public long RealizationTotalPeriod { get; set; }

                            /// <summary>
                            /// FullRateDeprAmt and DepreciationAtFullRate are separate stored
                            /// values; neither is derived from the other here.
                            /// </summary>
                            public long FullRateDeprAmt { get; set; }
                            public long DepreciationAtFullRate { get; set; }
                            public long TotalDepreciation { get; set; }
                            /// <summary>
                            /// With no PropertyName override, the key is written exactly as
                            /// DepDisAllowUs38_2, underscore included.
                            /// </summary>
                            public long DepDisAllowUs38_2 { get; set; }
                            public long NetAggregateDepreciation { get; set; }
                            public long ProportionateAggDepreciation { get; set; }

                            public long ExpdrOnTrforSaleAsset { get; set; }
                            public long CapGainUs50 { get; set; }
                            /// <summary>
                            /// The class enforces no relation between the closing WDVLastDay and
                            /// the opening value, realizations or depreciation above it.
                            /// </summary>
                            public long WDVLastDay { get; set; }

                        }

                    }
                    /// <summary>
                    /// Detail type embedded by Rate30JSon and Rate40JSon. It is the widest detail
                    /// shape in this model: compared with DepreciationDetailDOAJson it adds
                    /// AdjustmentSec115BAC, Total and three additional-depreciation fields.
                    /// </summary>
                    public class DepreciationDetailJson
                    {
                        /// <summary>
                        /// WDV as on 1st April
                        /// </summary>
                        public long WDVFirstDay { get; set; }
                        /// <summary>
                        /// AdjustmentSec115BAC appears here and in the 45% detail type but not in
                        /// DepreciationDetailDOAJson, so DOA blocks never emit this key.
                        /// </summary>
                        public long AdjustmentSec115BAC { get; set; }


                        /// <summary>
                        /// Additions during the Year
                        /// </summary>
                        public long Total { get; set; }

                        /// <summary>
                        /// Assets Put to use for more than 180 days
                        /// </summary>
                        public long AdditionsGrThan180Days { get; set; }

                        /// <summary>
                        /// Deletion/Transfer during the year
                        /// </summary>
                        public long RealizationTotalPeriod { get; set; }

                        /// <summary>
                        /// Declared after the more-than-180-days fields, just as HalfRateDeprAmt
                        /// follows the less-than-180-days ones. Both are stored values, and nothing
                        /// here computes them.
                        /// </summary>
                        public long FullRateDeprAmt { get; set; }

                        /// <summary>
                        /// Assets Put to use for less than 180 days
                        /// </summary>
                        public long AdditionsLessThan180Days { get; set; }
                        /// <summary>
                        /// Deletion/Transfer during the year
                        /// </summary>
                        public long RealizationPeriodLessThan180days { get; set; }

                        //Asset Put to use for less than 180 days
                        public long HalfRateDeprAmt { get; set; }
                        /// <summary>
                        /// Full-rate and half-rate depreciation are kept under separate keys, and
                        /// no property here adds them up.
                        /// </summary>
                        public long DepreciationAtFullRate { get; set; }
                        public long DepreciationAtHalfRate { get; set; }
                        /// <summary>
                        /// These three additional-depreciation amounts differ only by name.
                        /// AddlnDeprOnLessThan180DayAdditions and AddlnDeprOnAssetLessThan180Days
                        /// are distinct keys, so assigning an amount to the wrong one writes it
                        /// under the other key with no error.
                        /// </summary>
                        public long AddlnDeprOnGT180DayAdditions { get; set; }
                        public long AddlnDeprOnLessThan180DayAdditions { get; set; }
                        public long AddlnDeprOnAssetLessThan180Days { get; set; }

                        /// <summary>
                        /// TotalDepreciation, the 38(2) disallowance and the net and proportionate
                        /// aggregates are independent stored values; whether they agree depends
                        /// entirely on the code that fills them.
                        /// </summary>
                        public long TotalDepreciation { get; set; }
                        public long DepDisAllowUs38_2 { get; set; }
                        public long NetAggregateDepreciation { get; set; }
                        public long ProportionateAggDepreciation { get; set; }

                        /// <summary>
                        /// ExpdrOnTrforSaleAsset and CapGainUs50 exist in all three depreciation
                        /// detail types, so every rate block writes a capital-gain key, as 0 when
                        /// unset.
                        /// </summary>
                        public long ExpdrOnTrforSaleAsset { get; set; }
                        public long CapGainUs50 { get; set; }
                        public long WDVLastDay { get; set; }


                    }
                }

            }
            //Schedule-DPM End
            //Schedule-DOA Start
            //I- Depreciation on Land 
            //II Building 
            //A Depreciation Rate @5% 
            //B. Depreciation Rate @10% 
            //C	Depreciation Rate @ 40% 
            //III	Furniture and Fittings (@ 10%)
            //IV	Intangible Assets
            //V	Ships

            public class ScheduleDOAJSon
            {
                //I- Depreciation on Land 
                public LandJSon Land { get; set; }

                //II Building 
                //A Depreciation Rate @5% 
                //B. Depreciation Rate @10% 
                //C	Depreciation Rate @ 40% 

                public BuildingJSon Building { get; set; }

                //III	Furniture and Fittings (@ 10%)
                public FurniturefittingsJSon FurnitureFittings { get; set; }
                //IV	Intangible Assets
                public IntangibleassetsJSon IntangibleAssets { get; set; }

                //V	Ships
                public ShipsJSon Ships { get; set; }

                //I- Depreciation on Land 
                public class LandJSon
                {

                    /// <summary>
                    /// Land holds only an opening and a closing value. The other DOA categories go
                    /// through a rate wrapper to the full DepreciationDetailDOAJson.
                    /// </summary>
                    public DepreciationDetailForLandJSon DepreciationDetail { get; set; }

                    public class DepreciationDetailForLandJSon
                    {
                        public long WDVFirstDay { get; set; }

                        public long WDVLastDay { get; set; }

                    }

                }

                /// <summary>
                /// The 5% and 10% wrappers are declared at ScheduleDOAJSon level, while the 40%
                /// wrapper is nested here. As a result Rate10JSon is shared with furniture, but
                /// Rate40DOAJSon is used only by buildings.
                /// </summary>
                public class BuildingJSon
                {
                    /// <summary>
                    /// Each rate block can be left null on its own. Without a NullValueHandling
                    /// attribute, a null block is written as a null value under default settings.
                    /// </summary>
                    public Rate5JSon Rate5 { get; set; }
                    public Rate10JSon Rate10 { get; set; }
                    public Rate40DOAJSon Rate40 { get; set; }

                    /// <summary>
                    /// This is a different type from the plant-and-machinery Rate40JSon and embeds
                    /// the narrower DOA detail shape, so the two 40% blocks produce different key
                    /// sets.
                    /// </summary>
                    public class Rate40DOAJSon
                    {

                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }

                    }


                }

                //A	Depreciation Rate @5% 
                public class Rate5JSon
                {
                    /// <summary>
                    /// Building rate wrappers all embed DepreciationDetailDOAJson, so 5%, 10% and
                    /// 40% buildings share one key set.
                    /// </summary>
                    public DepreciationDetailDOAJson DepreciationDetail { get; set; }

                }

                //B	Depreciation Rate @10% 
                public class Rate10JSon
                {
                    public DepreciationDetailDOAJson DepreciationDetail { get; set; }

                }
                //<!--Depreciation Rate @ 10%  -->         
                public class FurniturefittingsJSon
                {

                    /// <summary>
                    /// Uses the same Rate10JSon type as the building 10% block, so both serialize
                    /// identically and a change to that type reshapes both.
                    /// </summary>
                    public Rate10JSon Rate10 { get; set; }

                }

                //<!--Depreciation Rate @ 25%  -->

                //<!-- Intangible Assets  -->
                public class IntangibleassetsJSon
                {

                    /// <summary>
                    /// Intangible assets have a single rate block. Rate25JSon is declared beside
                    /// this class and is referenced only here.
                    /// </summary>
                    public Rate25JSon Rate25 { get; set; }

                }
                public class Rate25JSon
                {

                    public DepreciationDetailDOAJson DepreciationDetail { get; set; }

                }
                //<!--Depreciation Rate @ 20%  -->

                //<!-- Ships  -->

                //<!-- Depreciation Rate @ 20%  -->

                public class ShipsJSon
                {

                    /// <summary>
                    /// Ships likewise hold one rate wrapper, Rate20JSon, which also embeds the DOA
                    /// detail type.
                    /// </summary>
                    public Rate20JSon Rate20 { get; set; }

                }
                public class Rate20JSon
                {

                    public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                }
                /// <summary>
                /// Common detail type for every DOA rate block: building 5%, 10% and 40%,
                /// furniture, intangibles and ships. Because it has no AdjustmentSec115BAC, Total
                /// or additional-depreciation fields, those keys never appear in DOA output.
                /// </summary>
                public class DepreciationDetailDOAJson
                {
                    /// <summary>
                    /// WDV as on 1st April
                    /// </summary>
                    public long WDVFirstDay { get; set; }

                    /// <summary>
                    /// Assets Put to use for more than 180 days
                    /// </summary>
                    public long AdditionsGrThan180Days { get; set; }

                    /// <summary>
                    /// Deletion/Transfer during the year
                    /// </summary>
                    public long RealizationTotalPeriod { get; set; }

                    public long FullRateDeprAmt { get; set; }

                    /// <summary>
                    /// Assets Put to use for less than 180 days
                    /// </summary>
                    public long AdditionsLessThan180Days { get; set; }
                    /// <summary>
                    /// Deletion/Transfer during the year
                    /// </summary>
                    public long RealizationPeriodLessThan180days { get; set; }

                    /// <summary>
                    /// HalfRateDeprAmt and DepreciationAtHalfRate are stored as assigned; no
                    /// half-rate value is derived from the full-rate ones.
                    /// </summary>
                    public long HalfRateDeprAmt { get; set; }
                    public long DepreciationAtFullRate { get; set; }
                    public long DepreciationAtHalfRate { get; set; }

                    /// <summary>
                    /// As in the plant-and-machinery detail, the total, disallowance and aggregate
                    /// figures are independent stored values.
                    /// </summary>
                    public long TotalDepreciation { get; set; }
                    public long DepDisAllowUs38_2 { get; set; }
                    public long NetAggregateDepreciation { get; set; }
                    public long ProportionateAggDepreciation { get; set; }

                    public long ExpdrOnTrforSaleAsset { get; set; }
                    public long CapGainUs50 { get; set; }
                    /// <summary>
                    /// The closing value is written even when it is 0, because long properties are
                    /// never omitted.
                    /// </summary>
                    public long WDVLastDay { get; set; }
                }
            }


            /// <summary>
            /// Schedule - DCG
            /// </summary>
            public class ScheduleDCGJson
            {
                /// <summary>
                /// ScheduleDCGJson and ScheduleDEPJSon hold summaries with the same numeric fields,
                /// but their property names differ: SummaryFromDeprSchCG, PlantMachinerySummaryCG
                /// and BuildingSummaryCG versus the unsuffixed forms. The same figures therefore
                /// land under different JSON keys in each schedule.
                /// </summary>
                public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
            }

            public class SummaryfromdeprschcgJSon
            {
                /// <summary>
                /// Plant and machinery and buildings get per-rate breakdown objects. Furniture,
                /// intangibles and ships are single long totals, which matches the single rate
                /// block each has in the DOA schedule.
                /// </summary>
                public PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }
                public BuildingsummarycgJSon BuildingSummaryCG { get; set; }
                public long FurnitureSummary { get; set; }
                public long IntangibleAssetSummary { get; set; }
                public long ShipsSummary { get; set; }
                /// <summary>
                /// TotalDepreciation is stored, not summed from the summaries above, so a caller
                /// that changes any block total must update it too.
                /// </summary>
                public long TotalDepreciation { get; set; }

            }
            /// <summary>
            /// Holds four per-rate totals plus TotPlntMach; TotPlntMach is not computed from the
            /// four rate totals.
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
            /// The 5%, 10% and 40% totals line up with the Rate5, Rate10 and Rate40 blocks of
            /// BuildingJSon; TotBuildng is stored separately.
            /// </summary>
            public class BuildingsummarycgJSon
            {
                public long DeprBlockTot5Percent { get; set; }
                public long DeprBlockTot10Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long TotBuildng { get; set; }
            }
            //Schedule CG for AY 23-24 

            public partial class ScheduleCGFor23JSon
            {
                /// <summary>
                /// Short Term Capital GAin FOR 23
                /// </summary>
                public ShortTermCapGainFor23JSon ShortTermCapGainFor23 { get; set; }
                /// <summary>
                /// LongTermCapGain23 has no NullValueHandling attribute, unlike DeducClaimInfo, so
                /// a null value is still written as a key.
                /// </summary>
                public LongTermCapGain23Json LongTermCapGain23 { get; set; }
                /// <summary>
                /// SumOfCGIncm, IncmFromVDATrnsf and TotScheduleCGFor23 are independent values;
                /// nothing here adds the short- and long-term totals into them.
                /// </summary>
                public long SumOfCGIncm { get; set; }
                public long IncmFromVDATrnsf { get; set; }
                public long TotScheduleCGFor23 { get; set; }
               /// <summary>
               /// With Ignore set, a null DeducClaimInfo is left out when writing. An explicit null
               /// in input is skipped when reading, so the property keeps its current value.
               /// </summary>
               [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }
                /// <summary>
                /// CurrYrLosses and AccruOrRecOfCG have no attribute, so under default settings
                /// they are written as null when unset.
                /// </summary>
                public CurrYrLossesJson CurrYrLosses { get; set; }
                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }
                /// <summary>
                /// Short-term section. Its lists and optional sections use Ignore so that unused
                /// ones drop out of the JSON, while every numeric total is always written, as 0
                /// when unset.
                /// </summary>
                public class ShortTermCapGainFor23JSon
                {
                    /// <summary>
                    /// Sale of Land or Building or Any Right in Land or Building
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    /// <summary>
                    /// Slump Sale
                    /// </summary>
                    public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }
                    /// <summary>
                    /// Equity Shares and equity oriented funds sold through recognized stock exch
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
                    /// <summary>
                    /// NRI Transact Sec 48 Details
                    /// </summary>

                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                    /// <summary>
                    /// NRI Sec 115 AD
                    /// </summary>
                    public NRISecur115ADJson NRISecur115AD { get; set; }
                    /// <summary>
                    /// Sale On Other Asset
                    /// </summary>
                    public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }
                    /// <summary>
                    /// Unutilized FLAG
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }
                    /// <summary>
                    /// Unutilized CG
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    /// <summary>
                    /// Deemed STCG U/S 50C
                    /// </summary>
                    public long AmtDeemedStcg { get; set; }
                    /// <summary>
                    /// Total Amount of Deemed CG STCG
                    /// </summary>
                    public long TotalAmtDeemedStcg { get; set; }
                    /// <summary>
                    /// Income From A.O.P. which are not chargeable at Maximum rate or capital gain Section
                    /// </summary>
                    public long PassThrIncNatureSTCG { get; set; }
                    /// <summary>
                    /// Income From A.O.P. Chargeable at Maximum Rate
                    /// </summary>
                    public long PassThrIncNatureSTCG15Per { get; set; }
                    /// <summary>
                    /// Income From AOP chargeable @ 30%
                    /// </summary>
                    public long PassThrIncNatureSTCG30Per { get; set; }
                    /// <summary>
                    /// Income Under Sec 115AD taxable at Applicable Rate
                    /// </summary>
                    public long PassThrIncNatureSTCGAppRate { get; set; }
                    /// <summary>
                    /// NRI's Capital Gains Income from Transfer this Section Excludes DTAA Details
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    /// <summary>
                    /// Amount of income included in column ‘Total Amount of Capital Gains’ computed as per relevant provisions of DTAA
                    /// </summary>
                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                    /// <summary>
                    /// Amount of income included in column ‘Total Amount of Capital Gains’ forming part of total income as per normal provisions of IT Act (i.e. amount which is not included in (x) above)
                    /// </summary>
                    public long TotalAmtTaxUsDTAAStcg { get; set; }
                    /// <summary>
                    /// Tax Total STCG
                    /// </summary>
                    public long TotalSTCG { get; set; }

                    /// <summary>
                    /// Unlike SlumpSaleInLtcgJSon, the short-term slump sale has no SlumpBalance
                    /// and no exemption object; it goes straight from net worth to CapgainonAssets.
                    /// </summary>
                    public class SlumpSaleInStcgJson
                    {
                        public long FMV11UAEii { get; set; }
                        public long FMV11UAEiii { get; set; }
                        public long FullConsideration { get; set; }
                        public long NetWorthOfDivision { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// The two amounts are distinguished only by whether STT was paid, and either
                    /// may be 0.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        public long NRItaxSTTNotPaid { get; set; }
                    }
                    /// <summary>
                    /// NRISecur115ADJson and SaleOnOtherAssetsJson share their first nine fields by
                    /// name, and SaleOnOtherAssetsJson adds DeemedStcgOnAssets and
                    /// ExemptionOrDednUs54. They remain separate types, so one cannot be assigned
                    /// where the other is expected.
                    /// </summary>
                    public class NRISecur115ADJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        /// <summary>
                        /// BalanceCG, LossSec94of7Or94of8 and CapgainonAssets are stored side by
                        /// side; this class performs no arithmetic linking them.
                        /// </summary>
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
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
                        /// <summary>
                        /// DeemedStcgOnAssets exists only in this block among the short-term asset
                        /// types shown here.
                        /// </summary>
                        public long DeemedStcgOnAssets { get; set; }
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }

                    }
                    /// <summary>
                    /// Each list entry pairs a section code with a detail object. The detail is
                    /// left out when null, so an entry can carry only MFSectionCode.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        /// <summary>
                        /// A free string with no validation in this class; it is written exactly as
                        /// assigned.
                        /// </summary>
                        public string MFSectionCode { get; set; }

                    }

                    /// <summary>
                    /// Ignore applies only to null. A null SaleofLandBuildDtls drops the key, but
                    /// an empty list is still written as an empty array.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildStcgTypeJson> SaleofLandBuildDtls { get; set; }
                        /// <summary>
                        /// One entry per property transfer. Every amount is a stored long, so a
                        /// list of several transfers needs each entry filled separately.
                        /// </summary>
                        public class SaleofLandBuildStcgTypeJson
                        {
                            /// <summary>
                            /// Dates are kept as strings and written exactly as assigned. This type
                            /// does no parsing or format check, so the format is entirely up to the
                            /// caller.
                            /// </summary>
                            public string DateofPurchase { get; set; }
                            public string DateofSale { get; set; }
                            /// <summary>
                            /// FullConsideration, PropertyValuation and FullConsideration50C are
                            /// three separate values; this class does not choose which one the
                            /// deductions start from.
                            /// </summary>
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            /// <summary>
                            /// TotalDedn and Balance are stored, not computed from the acquisition,
                            /// improvement and transfer costs above.
                            /// </summary>
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }
                }
                public partial class LongTermCapGain23Json
                {
                    /// <summary>
                    /// A null SaleofLandBuild is left out of the long-term JSON, as in the
                    /// short-term section.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }
                    public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }
                    public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                    public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                    public NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }
                    public SaleofAssetNAJson SaleofAssetNA { get; set; }
                    /// <summary>
                    /// The flag has no attribute and is written even when null. UnutilizedCg, which
                    /// accompanies it, is omitted when null.
                    /// </summary>
                    public string UnutilizedLtcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    /// <summary>
                    /// These mirror the short-term fields with an Ltcg suffix. The pass-through
                    /// income is split into 112A, 10% and 20% keys instead of the short-term 15%,
                    /// 30% and applicable-rate keys.
                    /// </summary>
                    public long AmtDeemedLtcg { get; set; }
                    public long TotalAmtDeemedLtcg { get; set; }
                    public long PassThrIncNatureLTCG { get; set; }
                    public long PassThrIncNatureLTCGUs112A { get; set; }
                    public long PassThrIncNatureLTCG10Per { get; set; }
                    public long PassThrIncNatureLTCG20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    /// <summary>
                    /// The DTAA not-taxable and taxable totals and TotalLTCG are stored values;
                    /// none is derived from the asset blocks above.
                    /// </summary>
                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                    public long TotalAmtTaxUsDTAALtcg { get; set; }
                    public long TotalLTCG { get; set; }


                    /// <summary>
                    /// SlumpSaleInLtcg
                    /// </summary>
                    public class SlumpSaleInLtcgJSon
                    {
                        /// <summary>
                        /// Shares five field names with SlumpSaleInStcgJson and adds SlumpBalance
                        /// and ExemptionOrDednUs54 before CapgainonAssets.
                        /// </summary>
                        public long FMV11UAEii { get; set; }
                        public long FMV11UAEiii { get; set; }
                        public long FullConsideration { get; set; }
                        public long NetWorthOfDivision { get; set; }
                        public long SlumpBalance { get; set; }
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }

                    }
                    /// <summary>
                    /// Bonds and debentures carry a single long DeductionUs54F instead of the
                    /// ExemptionOrDednUs54 object that other blocks use.
                    /// </summary>
                    public class SaleofBondsDebntrJson
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }

                        public long DeductionUs54F { get; set; }

                        public long CapgainonAssets { get; set; }

                    }
                    public partial class Proviso112ApplicableJson
                    {
                        /// <summary>
                        /// The section code is a free string; it is written even when its details
                        /// object is null and omitted.
                        /// </summary>
                        public string Proviso112SectionCode { get; set; }

                        /// <summary>
                        /// With Ignore set, an entry without details writes only its section code.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                        public partial class Proviso112ApplicabledtlsJson
                        {
                            /// <summary>
                            /// Holds just the consideration and the section 48 deductions; no
                            /// balance or gain field exists at this level.
                            /// </summary>
                            public long FullConsideration { get; set; }

                            public DeductSec48Json DeductSec48 { get; set; }
                        }
                    }
                }
            }
            /// <summary>
            /// Same shape as ScheduleDCGJson but with unsuffixed property names, so the same
            /// figures serialize under different keys.
            /// </summary>
            public class ScheduleDEPJSon
            {
                public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
            }
            public class SummaryfromdeprschJSon
            {
                /// <summary>
                /// As in the DCG summary, plant and machinery and buildings are objects, while the
                /// remaining categories are plain long totals.
                /// </summary>
                public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }
                public BuildingsummaryJSon BuildingSummary { get; set; }
                public long FurnitureSummary { get; set; }
                public long IntangibleAssetSummary { get; set; }
                public long ShipsSummary { get; set; }
                /// <summary>
                /// Stored as assigned; it is not summed from the per-category summaries.
                /// </summary>
                public long TotalDepreciation { get; set; }




            }
            /// <summary>
            /// Same fields as PlantmachinerysummarycgJSon, but a distinct type, so an instance of
            /// one cannot be assigned to a property of the other.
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
            /// Same fields as BuildingsummarycgJSon, kept as a separate type.
            /// </summary>
            public class BuildingsummaryJSon
            {
                public long DeprBlockTot5Percent { get; set; }
                public long DeprBlockTot10Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long TotBuildng { get; set; }
            }

            /// <summary>
            /// Schedule ESR 
            /// </summary>
            public class ScheduleESRJSon
            {
                /// <summary>
                /// Schedule ESR holds a single DeductionUs35 object, written as null when unset
                /// under default settings.
                /// </summary>
                public DeductionUs35JSon DeductionUs35 { get; set; }
                  /// <summary>
                  /// Holds nine section properties plus TotUs35. Each section and the total wrap
                  /// the same Deductus35JSon, so every one serializes as the same three amounts.
                  /// </summary>
                  public class DeductionUs35JSon
                {
                    /// <summary>
                    /// Section 35(1)(i) 
                    /// </summary>
                    public Section35_1_IJSon Section35_1_i { get; set; }
                    /// <summary>
                    /// Section 35(1)(ii) 
                    /// </summary>
                    public Section35_1_IiJSon Section35_1_ii { get; set; }
                    /// <summary>
                    /// Section 35(1)(iia) 
                    /// </summary>
                    public Section35_1_IiaJSon Section35_1_iia { get; set; }
                    /// <summary>
                    /// Section 35(1)(iii)
                    /// </summary>
                    public Section35_1_IiiJSon Section35_1_iii { get; set; }
                    /// <summary>
                    /// Section 35(1)(iv) 
                    /// </summary>
                    public Section35_1_IvJSon Section35_1_iv { get; set; }
                    /// <summary>
                    /// Section35(2AA) 
                    /// </summary>
                    public Section35_2AAJSon Section35_2AA { get; set; }
                    /// <summary>
                    /// Section35(2AB) 
                    /// </summary>
                    public Section35_2ABJSon Section35_2AB { get; set; }
                    /// <summary>
                    /// Section35CCC
                    /// </summary>
                    public Section35_CCCJSon Section35_CCC { get; set; }
                    /// <summary>
                    /// Section35CCD
                    /// </summary>
                    public Section35_CCDJSon Section35_CCD { get; set; }
                    /// <summary>
                    /// Total of Deduction u/s 35(Sum of (35(1)(i) to 35(2AB))
                    /// </summary>
                    public Totus35JSon TotUs35 { get; set; }
                    /// <summary>
                    /// Section 35(1)(i) 
                    /// </summary>
                    public class Section35_1_IJSon
                    {
                        /// <summary>
                        /// Every section wrapper has exactly one DeductUs35 property, so each
                        /// section's JSON nests one level deeper than its amounts.
                        /// </summary>
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    /// <summary>
                    ///  Section 35(1)(ii) 
                    /// </summary>
                    public class Section35_1_IiJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    /// <summary>
                    /// Section 35(1)(iia) 
                    /// </summary>
                    public class Section35_1_IiaJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    /// <summary>
                    /// Section 35(1)(iii)
                    /// </summary>
                    public class Section35_1_IiiJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    /// <summary>
                    /// Section 35(1)(iv) 
                    /// </summary>
                    public class Section35_1_IvJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    /// <summary>
                    /// Section35(2AA) 
                    /// </summary>
                    public class Section35_2AAJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    /// <summary>
                    /// Section35(2AB) 
                    /// </summary>
                    public class Section35_2ABJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }  
                    /// <summary>
                    /// Section35CCC
                    /// </summary>
                    public class Section35_CCCJSon
                    {
                        /// <summary>
                        /// The 35CCC and 35CCD wrappers have the same single-property shape as the
                        /// 35(1) and 35(2AA)/(2AB) wrappers.
                        /// </summary>
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                  
                    /// <summary>
                    /// Section35CCD
                    /// </summary>
                    public class Section35_CCDJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    /// <summary>
                    ///  Total of Deduction u/s 35(Sum of (35(1)(i) to 35(2AB))
                    /// </summary>
                    public class Totus35JSon
                    {
                        /// <summary>
                        /// TotUs35 uses the same detail type as the sections, and its amounts hold
                        /// whatever the caller assigns; nothing here adds up the sections.
                        /// </summary>
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                }
            }
            /// <summary>
            /// Deduct us 35
            /// </summary>
            public class Deductus35JSon
            {
                /// <summary>
                /// The three amounts are stored independently. For example, with 100 debited and
                /// 150 allowable, the class does not produce the excess of 50; the caller must set
                /// ExcessAmtOverDebPL itself.
                /// </summary>
                public long AmtDebPL { get; set; }
                /// <summary>
                /// Expenditure allowed u/s 35
                /// </summary>
                public long AmtUs35Allowable { get; set; }
                /// <summary>
                /// Excess of Amount of Expenditure allowed u/s 35 over deduction claimed in P/L A/c
                /// </summary>
                public long ExcessAmtOverDebPL { get; set; }
            }
        }
    }
}

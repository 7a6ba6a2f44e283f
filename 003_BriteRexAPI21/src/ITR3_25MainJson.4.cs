/*
 * Nested classes define the shape of a JSON tax return document for Newtonsoft.Json. They cover
 * business income heads, depreciation schedules for plant and machinery and other assets,
 * summaries of those schedules, section 35 deductions and the short-term part of a capital gains
 * schedule. They hold data only: no property computes a total or checks one against another, so
 * every "Tot" or "Total" value is whatever the caller assigned. Keys follow the property names,
 * except where an attribute renames a key, an attribute drops a null value, or a ShouldSerialize
 * method drops a zero. Several leaf types are shared by many wrappers, so editing one changes the
 * JSON of every schedule that uses it.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using System.Security.Cryptography;
using Newtonsoft.Json.Linq;
namespace BriteRex.API21
{
    public partial class ITR3_25MainJson
    {
    public partial class ITRJSon
    {
    
    public partial class Itr3scheduleBPJSon
    {

    public partial class BusinessincoththanspecJSon
    {

    /// <summary>
    /// Per-head amounts as plain longs. An unset head defaults to 0 and is still written, so the
    /// output cannot tell a zero from a head that was never filled.
    /// </summary>
    public class SchBpHeadsIncTypeExpenseJSon
    {

    public long Salary { get; set; }

    public long HouseProperty { get; set; }

    public long CapitalGains { get; set; }

    public long OtherSources { get; set; }

    public long Us115BBF { get; set; }

    public long Us115BBG { get; set; }

    /// <summary>
    /// Only this head is renamed. Us115BBH = 1200 is written as "115BBH": 1200 and read back from
    /// that key, while Us115BBF and Us115BBG keep their C# names as keys.
    /// </summary>
    [JsonProperty("115BBH")]
    public long Us115BBH { get; set; }
    }

    /// <summary>
    /// Holds the per-section amounts and their total. Nothing here adds the sections into
    /// TotDeemedProfitBusUs, so any agreement between them is up to the code that fills them.
    /// </summary>
    public class DeemedprofitbususJSon
    {

    public long Section44AD { get; set; }

    public long Section44ADA { get; set; }

    public long Section44AE { get; set; }

    public long Section44B { get; set; }

    public long Section44BB { get; set; }

    public long Section44BBA { get; set; }

    public long Section44DA { get; set; }

    public long Section44BBC { get; set; }

    public long TotDeemedProfitBusUs { get; set; }
    }

    /// <summary>
    /// Two sub-clause depreciation amounts and their total, again with no computed relation between
    /// them.
    /// </summary>
    public class DepreciationAllowITAct32JSon
    {

    public long DepreciationAllowUs32_1_ii { get; set; }

    public long DepreciationAllowUs32_1_i { get; set; }

    public long TotDeprAllowITAct { get; set; }
    }
    }

    /// <summary>
    /// Adjustment chain for one business line: net profit or loss, additions, deductions and the
    /// adjusted result, each stored exactly as assigned.
    /// </summary>
    public class SpecBusinessIncJSon
    {

    public long NetPLFrmSpecBus { get; set; }

    public long AdditionUs28to44DA { get; set; }

    public long DeductUs28to44DA { get; set; }

    public long AdjustedPLFrmSpecuBus { get; set; }

    }

    /// <summary>
    /// Unlike the neighbouring business types, this one has conditional output. DeductionUs35AD is
    /// dropped when zero, and the detail list is dropped when null.
    /// </summary>
    public class SpecifiedBusinessIncJSon
    {

    public long NetPLFrmSpecifiedBus { get; set; }

    public long AddSec28to44DA { get; set; }

    public long DedSec28to44DAOTDedSec35AD { get; set; }

    public long ProfitLossSpecifiedBusiness { get; set; }

    public long DeductionUs35AD { get; set; }

    /// <summary>
    /// Newtonsoft finds this method by its ShouldSerialize naming convention and calls it before
    /// writing DeductionUs35AD. With 0 the key is left out; with 500 it is written as
    /// "DeductionUs35AD": 500. On reading, a missing key leaves the property at its default 0, so a
    /// round trip keeps the same value.
    /// </summary>
    public bool ShouldSerializeDeductionUs35AD()
    { if (DeductionUs35AD != 0) return true; else return false; }

    public long PLFrmSpecifiedBus { get; set; }

    /// <summary>
    /// Skipped only when null. An empty list still serializes as [], so assign null rather than a
    /// new list to omit the key.
    /// </summary>
    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public List<DedUs35ADSubSec5DtlsJSon> DedUs35ADSubSec5Dtls { get; set; }

    /// <summary>
    /// Each entry wraps a single string, so the list becomes an array of objects with one
    /// DedUs35ADSubSec5 key each, not an array of bare strings.
    /// </summary>
    public class DedUs35ADSubSec5DtlsJSon
    {

    public string DedUs35ADSubSec5 { get; set; }
    }

    }

    /// <summary>
    /// Set-off of current-year business loss. The two typed sub-blocks are written only when
    /// assigned, while the three long amounts are always written.
    /// </summary>
    public class BusSetoffCurrYrJSon
    {

    public long LossSetOffOnBusLoss { get; set; }

    /// <summary>
    /// SpeculativeInc and SpecifiedInc share one type and differ in the JSON only by their key
    /// names.
    /// </summary>
    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public BusLossCurrYearSetoffTypeJSon SpeculativeInc { get; set; }

    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public BusLossCurrYearSetoffTypeJSon SpecifiedInc { get; set; }

    /// <summary>
    /// Stored values. Nothing here subtracts the set-off from the loss to produce the remaining
    /// amount.
    /// </summary>
    public long TotLossSetOffOnBus { get; set; }

    public long LossRemainSetOffOnBus { get; set; }
    }
    }

    /// <summary>
    /// Plant and machinery depreciation grouped into rate blocks. A rate left null is written as
    /// null under default serializer settings, since these properties carry no ignore attribute.
    /// </summary>
    public class ScheduleDPMJSon
    {

    public PlantMachineryJSon PlantMachinery { get; set; }

    public class PlantMachineryJSon
    {

    public Rate15JSon Rate15 { get; set; }

    public Rate30JSon Rate30 { get; set; }

    public Rate40JSon Rate40 { get; set; }

    public Rate45JSon Rate45 { get; set; }

    /// <summary>
    /// The 15, 30 and 40 wrappers differ only in class name and all point to the shared
    /// DepreciationDetailJson, so a field added there appears in all three blocks.
    /// </summary>
    public class Rate15JSon
    {

    public DepreciationDetailJson DepreciationDetail { get; set; }
    }

    public class Rate30JSon
    {

    public DepreciationDetailJson DepreciationDetail { get; set; }
    }

    public class Rate40JSon
    {

    public DepreciationDetailJson DepreciationDetail { get; set; }
    }

    /// <summary>
    /// The 45 block is the only one with its own detail type, so its JSON shape differs from the
    /// other three rates.
    /// </summary>
    public class Rate45JSon
    {

    public DepreciationDetailRate45Json DepreciationDetail { get; set; }

    /// <summary>
    /// A reduced detail with no half-rate, no split of additions by 180 days and no
    /// additional-depreciation fields. Those keys therefore never appear under Rate45, even when
    /// the other blocks carry them.
    /// </summary>
    public class DepreciationDetailRate45Json
    {

    public long WDVFirstDay { get; set; }

    public long AdjustmentSec115BAC { get; set; }

    public long Total { get; set; }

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
    /// Full detail shared by the 15, 30 and 40 blocks. Additions and realizations are split into
    /// over and under 180 days, with separate full-rate, half-rate and additional depreciation
    /// amounts. No field is derived from the others.
    /// </summary>
    public class DepreciationDetailJson
    {

    public long WDVFirstDay { get; set; }

    public long AdjustmentSec115BAC { get; set; }

    public long Total { get; set; }

    public long AdditionsGrThan180Days { get; set; }

    public long RealizationTotalPeriod { get; set; }

    public long FullRateDeprAmt { get; set; }

    public long AdditionsLessThan180Days { get; set; }

    public long RealizationPeriodLessThan180days { get; set; }

    public long HalfRateDeprAmt { get; set; }

    public long DepreciationAtFullRate { get; set; }

    public long DepreciationAtHalfRate { get; set; }

    public long AddlnDeprOnGT180DayAdditions { get; set; }

    public long AddlnDeprOnLessThan180DayAdditions { get; set; }

    public long AddlnDeprOnAssetLessThan180Days { get; set; }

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
    /// Depreciation on other assets, with one property per asset class holding that class's rate
    /// wrappers.
    /// </summary>
    public class ScheduleDOAJSon
    {

    public LandJSon Land { get; set; }

    public BuildingJSon Building { get; set; }

    public FurniturefittingsJSon FurnitureFittings { get; set; }

    public IntangibleassetsJSon IntangibleAssets { get; set; }

    public ShipsJSon Ships { get; set; }

    /// <summary>
    /// Land carries only opening and closing values, with no depreciation fields at all.
    /// </summary>
    public class LandJSon
    {

    public DepreciationDetailForLandJSon DepreciationDetail { get; set; }

    public class DepreciationDetailForLandJSon
    {

    public long WDVFirstDay { get; set; }

    public long WDVLastDay { get; set; }
    }
    }

    /// <summary>
    /// Building has three rate blocks. Rate40 is a type nested here, while Rate5 and Rate10 are
    /// declared at the schedule level.
    /// </summary>
    public class BuildingJSon
    {

    public Rate5JSon Rate5 { get; set; }

    public Rate10JSon Rate10 { get; set; }

    public Rate40DOAJSon Rate40 { get; set; }

    public class Rate40DOAJSon
    {

    public DepreciationDetailDOAJson DepreciationDetail { get; set; }
    }
    }

    public class Rate5JSon
    {

    public DepreciationDetailDOAJson DepreciationDetail { get; set; }
    }

    /// <summary>
    /// Used by both Building.Rate10 and FurnitureFittings.Rate10, so both produce identical JSON
    /// shapes, and a change here affects both.
    /// </summary>
    public class Rate10JSon
    {

    public DepreciationDetailDOAJson DepreciationDetail { get; set; }
    }

    public class FurniturefittingsJSon
    {

    public Rate10JSon Rate10 { get; set; }
    }

    public class IntangibleassetsJSon
    {

    public Rate25JSon Rate25 { get; set; }
    }

    public class Rate25JSon
    {

    public DepreciationDetailDOAJson DepreciationDetail { get; set; }
    }

    public class ShipsJSon
    {

    public Rate20JSon Rate20 { get; set; }
    }

    public class Rate20JSon
    {

    public DepreciationDetailDOAJson DepreciationDetail { get; set; }
    }

    /// <summary>
    /// Detail shared by every non-land block in this schedule. Compared with DepreciationDetailJson
    /// it lacks AdjustmentSec115BAC, Total and the three additional-depreciation fields.
    /// </summary>
    public class DepreciationDetailDOAJson
    {

    public long WDVFirstDay { get; set; }

    public long AdditionsGrThan180Days { get; set; }

    public long RealizationTotalPeriod { get; set; }

    public long FullRateDeprAmt { get; set; }

    public long AdditionsLessThan180Days { get; set; }

    public long RealizationPeriodLessThan180days { get; set; }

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
    }

    /// <summary>
    /// Summary of the depreciation schedule. Plant and buildings are broken down by rate; the other
    /// asset classes are single amounts.
    /// </summary>
    public class ScheduleDEPJSon
    {

    public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
    }

    public class SummaryfromdeprschJSon
    {

    public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }

    public BuildingsummaryJSon BuildingSummary { get; set; }

    public long FurnitureSummary { get; set; }

    public long IntangibleAssetSummary { get; set; }

    public long ShipsSummary { get; set; }

    /// <summary>
    /// Stored as given; it is not summed from the class summaries above.
    /// </summary>
    public long TotalDepreciation { get; set; }
    }

    /// <summary>
    /// Per-rate totals line up with the four plant rate blocks, but TotPlntMach is stored, not
    /// summed.
    /// </summary>
    public class PlantmachinerysummaryJSon
    {

    public long DeprBlockTot15Percent { get; set; }

    public long DeprBlockTot30Percent { get; set; }

    public long DeprBlockTot40Percent { get; set; }

    public long DeprBlockTot45Percent { get; set; }

    public long TotPlntMach { get; set; }
    }

    public class BuildingsummaryJSon
    {

    public long DeprBlockTot5Percent { get; set; }

    public long DeprBlockTot10Percent { get; set; }

    public long DeprBlockTot40Percent { get; set; }

    public long TotBuildng { get; set; }
    }

    /// <summary>
    /// Same shape as the depreciation summary, with separate classes and "CG"-suffixed keys for the
    /// two broken-down classes.
    /// </summary>
    public class ScheduleDCGJson
    {

    public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
    }

    public class SummaryfromdeprschcgJSon
    {

    public PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }

    public BuildingsummarycgJSon BuildingSummaryCG { get; set; }

    public long FurnitureSummary { get; set; }

    public long IntangibleAssetSummary { get; set; }

    public long ShipsSummary { get; set; }

    public long TotalDepreciation { get; set; }
    }

    public class PlantmachinerysummarycgJSon
    {

    public long DeprBlockTot15Percent { get; set; }

    public long DeprBlockTot30Percent { get; set; }

    public long DeprBlockTot40Percent { get; set; }

    public long DeprBlockTot45Percent { get; set; }

    public long TotPlntMach { get; set; }
    }

    public class BuildingsummarycgJSon
    {

    public long DeprBlockTot5Percent { get; set; }

    public long DeprBlockTot10Percent { get; set; }

    public long DeprBlockTot40Percent { get; set; }

    public long TotBuildng { get; set; }
    }

    /// <summary>
    /// Section 35 deductions. Each sub-section and the total wrap one Deductus35JSon under the same
    /// DeductUs35 key.
    /// </summary>
    public class ScheduleESRJSon
    {

    public DeductionUs35JSon DeductionUs35 { get; set; }

    public class DeductionUs35JSon
    {

    public Section35_1_IJSon Section35_1_i { get; set; }

    public Section35_1_IiJSon Section35_1_ii { get; set; }

    public Section35_1_IiaJSon Section35_1_iia { get; set; }

    public Section35_1_IiiJSon Section35_1_iii { get; set; }

    public Section35_1_IvJSon Section35_1_iv { get; set; }

    public Section35_2AAJSon Section35_2AA { get; set; }

    public Section35_2ABJSon Section35_2AB { get; set; }

    public Section35_CCCJSon Section35_CCC { get; set; }

    public Section35_CCDJSon Section35_CCD { get; set; }

    public Totus35JSon TotUs35 { get; set; }

    /// <summary>
    /// The ten wrapper classes are structurally identical, so only the parent property name tells
    /// them apart in the JSON.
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
    /// Three amounts per section. ExcessAmtOverDebPL is not derived from the other two here.
    /// </summary>
    public class Deductus35JSon
    {

    public long AmtDebPL { get; set; }

    public long AmtUs35Allowable { get; set; }

    public long ExcessAmtOverDebPL { get; set; }
    }

    public partial class ScheduleCGFor23JSon
    {

    /// <summary>
    /// The short-term and long-term blocks are always written, even when null, while DeducClaimInfo
    /// is dropped when null.
    /// </summary>
    public ShortTermCapGainFor23JSon ShortTermCapGainFor23 { get; set; }

    public LongTermCapGain23Json LongTermCapGain23 { get; set; }

    public long SumOfCGIncm { get; set; }

    public long IncmFromVDATrnsf { get; set; }

    public long TotScheduleCGFor23 { get; set; }

    /// <summary>
    /// Skipped on null only; an assigned empty object still writes {}.
    /// </summary>
    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public DeducClaimInfoJson DeducClaimInfo { get; set; }

    public CurrYrLossesJson CurrYrLosses { get; set; }

    public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

    public partial class ShortTermCapGainFor23JSon
    {

    /// <summary>
    /// Within the short-term block, SaleofLandBuild, EquityMFonSTT, UnutilizedCg, NRICgDTAA and
    /// CapitalLossBuyBackShares are omitted when null. The other objects and all long amounts are
    /// always written.
    /// </summary>
    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public SaleofLandBuildJson SaleofLandBuild { get; set; }

    public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }

    /// <summary>
    /// An empty list is written as [], not omitted.
    /// </summary>
    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }

    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }

    public NRISecur115ADJson NRISecur115AD { get; set; }

    public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }

    /// <summary>
    /// A string flag with no ignore attribute, so under default settings a null value is written as
    /// null. UnutilizedCg next to it is left out when null.
    /// </summary>
    public string UnutilizedStcgFlag { get; set; }

    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public UnutilizedCgJson UnutilizedCg { get; set; }

    public long AmtDeemedStcg { get; set; }

    public long TotalAmtDeemedStcg { get; set; }

    /// <summary>
    /// The pass-through amount is split by rate bands, but the four split fields are not summed
    /// into PassThrIncNatureSTCG here.
    /// </summary>
    public long PassThrIncNatureSTCG { get; set; }

    public long PassThrIncNatureSTCG15Per { get; set; }

    public long PassThrIncNatureSTCG20Per { get; set; }

    public long PassThrIncNatureSTCG30Per { get; set; }

    public long PassThrIncNatureSTCGAppRate { get; set; }

    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public NRICgDTAAJson NRICgDTAA { get; set; }

    public long TotalAmtNotTaxUsDTAAStcg { get; set; }

    public long TotalAmtTaxUsDTAAStcg { get; set; }

    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }

    public long TotalSTCG { get; set; }

    /// <summary>
    /// Holds a total and a per-rate list. The list has no ignore attribute, so a null list is
    /// written as null.
    /// </summary>
    public class CapitalLossBuyBackSharesJson
    {

    public long TotalCapitalLossBuyBackShares { get; set; }

    public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }

    public class CapitalLossBuyBackSharesDtlsJson
    {

    /// <summary>
    /// Rate is a string rather than a number, so whatever text the caller sets is emitted as a JSON
    /// string.
    /// </summary>
    public string Rate { get; set; }

    public long Amount { get; set; }
    }
    }

    public class SlumpSaleInStcgJson
    {

    public long FMV11UAEii { get; set; }

    public long FMV11UAEiii { get; set; }

    public long FullConsideration { get; set; }

    public long NetWorthOfDivision { get; set; }

    public long CapgainonAssets { get; set; }
    }

    public class NRITransacSec48DtlJson
    {

    public long NRItaxSTTPaid { get; set; }

    public long NRItaxSTTPaidTransferBE { get; set; }

    public long NRItaxSTTPaidTransferAE { get; set; }

    public long NRItaxSTTNotPaid { get; set; }
    }

    /// <summary>
    /// Same leading fields as SaleOnOtherAssetsJson, but without DeemedStcgOnAssets and
    /// ExemptionOrDednUs54.
    /// </summary>
    public class NRISecur115ADJson
    {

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

    public long DeemedStcgOnAssets { get; set; }

    public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

    public long CapgainonAssets { get; set; }
    }

    /// <summary>
    /// One entry per MFSectionCode. The two detail objects share a type and each is dropped when
    /// null, so an entry may carry either, both or neither, alongside TotalCapGainonassets.
    /// </summary>
    public class EquityMFonSTTJson
    {

    public string MFSectionCode { get; set; }

    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls_BE { get; set; }

    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
    public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }

    public long TotalCapGainonassets { get; set; }
    }
    }
    }
    }
    }
}

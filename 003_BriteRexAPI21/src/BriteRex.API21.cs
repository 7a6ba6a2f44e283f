/*
 * Declares data classes that Newtonsoft.Json maps to and from nested JSON objects for several
 * schedules: carried-forward losses, ScheduleUD, ICDS, 10AA, 80G, 80D, 80RA, 80GGA, 80-IA and
 * 80-IB. The classes hold only getters and setters. Property names become JSON keys, and the way
 * properties nest gives the shape of the JSON tree. Output is trimmed in two ways:
 * [JsonProperty(NullValueHandling.Ignore)] drops null child objects and lists, and
 * ShouldSerializeX methods, which Json.NET finds by naming convention, drop zero amounts and
 * null-or-empty strings. Totals sit beside their detail rows as plain fields that nothing here
 * computes, so callers must fill them consistently.
 */
using Newtonsoft.Json;
using System.Collections.Generic;
namespace BriteRex.API21
{
public partial class ITR3_23MainJson
{
public partial class ITRJSon
{
public partial class ScheduleCFLJSon
{
/// <summary>
/// Only this property and the five after it carry NullValueHandling.Ignore. A null year block is
/// left out of the output. A null TotalOfBFLossesEarlierYrs, AdjTotBFLossInBFLA, CurrentAYloss or
/// TotalLossCFSummary is instead written however the serializer settings treat null.
/// </summary>
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public LossCFFromPrev2ndYearFromAYJson LossCFFromPrev2ndYearFromAY { get; set; }
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public LossCFFromPrevYrToAYJson LossCFFromPrevYrToAY { get; set; }
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public LossCFCurrentAssmntYearJson LossCFCurrentAssmntYear { get; set; }
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public LossCFCurrentAssmntYear2021Json LossCFCurrentAssmntYear2021 { get; set; }
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public LossCFCurrentAssmntYear2022Json LossCFCurrentAssmntYear2022 { get; set; }
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public LossCFCurrentAssmntYear2023Json LossCFCurrentAssmntYear2023 { get; set; }
public TotalOfBFLossesEarlierYrsJson TotalOfBFLossesEarlierYrs { get; set; }
public AdjTotBFLossInBFLAJson AdjTotBFLossInBFLA { get; set; }
public CurrentAYlossJson CurrentAYloss { get; set; }
public TotalLossCFSummaryJson TotalLossCFSummary { get; set; }
/// <summary>
/// Every year wrapper from here through LossCFCurrentAssmntYear2023Json has the same single member,
/// so each yields {"CarryFwdLossDetail": {...}}. The wrappers differ only by C# type and by the key
/// of the property that holds them.
/// </summary>
public class LossCFFromPrev9thYearFromAYJson
{
public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
}
public class LossCFFromPrev8thYearFromAYJson
{
public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
}
public class LossCFFromPrev7thYearFromAYJson
{
public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
}
public class LossCFFromPrev6thYearFromAYJson
{
public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
}
public class LossCFFromPrev5thYearFromAYJson
{
public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
}
public class LossCFFromPrev4thYearFromAYJson
{
public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
}
public class LossCFFromPrev3rdYearFromAYJson
{
public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
}
public class LossCFFromPrev2ndYearFromAYJson
{
public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
}
public class LossCFFromPrevYrToAYJson
{
public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
}
public class LossCFCurrentAssmntYearJson
{
public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
}
public class LossCFCurrentAssmntYear2021Json
{
public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
}
public class LossCFCurrentAssmntYear2022Json
{
public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
}
public class LossCFCurrentAssmntYear2023Json
{
public CarryFwdLossDetailJson CarryFwdLossDetail { get; set; }
}
/// <summary>
/// Each long amount is paired with a ShouldSerialize method that Json.NET finds as ShouldSerialize
/// plus the property name, and the key is left out when it returns false. With BrtFwdBusLoss = 0
/// and TotalSTCGPTILossCF = 1500, only TotalSTCGPTILossCF appears. Renaming a property without its
/// method silently breaks the pairing, and zeros are then written. A missing key deserializes to
/// the long default of 0, so a round trip keeps the value.
/// </summary>
public class CarryFwdLossDetailJson
{
/// <summary>
/// DateOfFiling has no ShouldSerialize method, so an empty string is still written and a null
/// follows the serializer's null settings.
/// </summary>
public string DateOfFiling { get; set; }
public long TotalHPPTILossCF { get; set; }
public bool ShouldSerializeTotalHPPTILossCF() { if (TotalHPPTILossCF != 0) return true; else return false; }
public long BrtFwdBusLoss { get; set; }
public bool ShouldSerializeBrtFwdBusLoss() { if (BrtFwdBusLoss != 0) return true; else return false; }
public long AdjustAccTax115BACAmt { get; set; }
public bool ShouldSerializeAdjustAccTax115BACAmt() { if (AdjustAccTax115BACAmt != 0) return true; else return false; }
public long BusLossOthThanSpecLossCF { get; set; }
public bool ShouldSerializeBusLossOthThanSpecLossCF() { if (BusLossOthThanSpecLossCF != 0) return true; else return false; }
public long LossFrmSpecBusCF { get; set; }
public bool ShouldSerializeLossFrmSpecBusCF() { if (LossFrmSpecBusCF != 0) return true; else return false; }
/// <summary>
/// LossFrmSpecBusCF and LossFrmSpecifiedBusCF are separate JSON keys, and each is filtered on its
/// own value.
/// </summary>
public long LossFrmSpecifiedBusCF { get; set; }
public bool ShouldSerializeLossFrmSpecifiedBusCF() { if (LossFrmSpecifiedBusCF != 0) return true; else return false; }
public long TotalSTCGPTILossCF { get; set; }
public bool ShouldSerializeTotalSTCGPTILossCF() { if (TotalSTCGPTILossCF != 0) return true; else return false; }
public long TotalLTCGPTILossCF { get; set; }
public bool ShouldSerializeTotalLTCGPTILossCF() { if (TotalLTCGPTILossCF != 0) return true; else return false; }
public long OthSrcLossRaceHorseCF { get; set; }
public bool ShouldSerializeOthSrcLossRaceHorseCF() { if (OthSrcLossRaceHorseCF != 0) return true; else return false; }
}
/// <summary>
/// The four summary wrappers share one detail type, so a field added to LosssummarydetailJSon
/// appears under all four keys.
/// </summary>
public class TotalOfBFLossesEarlierYrsJson
{
public LosssummarydetailJSon LossSummaryDetail { get; set; }
}
public class AdjTotBFLossInBFLAJson
{
public LosssummarydetailJSon LossSummaryDetail { get; set; }
}
public class TotalLossCFSummaryJson
{
public LosssummarydetailJSon LossSummaryDetail { get; set; }
}
/// <summary>
/// Unlike CarryFwdLossDetailJson, this class has no ShouldSerialize methods and no BrtFwdBusLoss or
/// AdjustAccTax115BACAmt. All seven amounts are always written, so an all-zero summary still emits
/// seven keys with value 0.
/// </summary>
public class LosssummarydetailJSon
{
public long TotalHPPTILossCF { get; set; }
public long BusLossOthThanSpecLossCF { get; set; }
public long LossFrmSpecBusCF { get; set; }
public long LossFrmSpecifiedBusCF { get; set; }
public long TotalSTCGPTILossCF { get; set; }
public long TotalLTCGPTILossCF { get; set; }
public long OthSrcLossRaceHorseCF { get; set; }
}
public class CurrentAYlossJson
{
public LosssummarydetailJSon LossSummaryDetail { get; set; }
}
}
/// <summary>
/// Holds one row per assessment year in ScheduleUD plus Tot fields that nothing here sums. A caller
/// that adds or changes rows must update the totals itself.
/// </summary>
public class ITR3ScheduleUDJSon
{
public string CurrAssYr { get; set; }
public long CurBalCFNY { get; set; }
public long CurAllowBalCFNY { get; set; }
/// <summary>
/// A null list is omitted, but an empty list is written as [].
/// </summary>
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public List<ScheduleUDJson> ScheduleUD { get; set; }
public long TotBFUDepritAmt { get; set; }
public long TotAdjustAccTax115BACAmt { get; set; }
public long TotCurYrdepritSetoffInc { get; set; }
public long TotDepritBalCFNY { get; set; }
public long TotBFUAllowAmt { get; set; }
public long TotCurYrAllowSetoffInc { get; set; }
public long TotalBalCFNY { get; set; }
/// <summary>
/// Row fields have no ShouldSerialize methods, so zero amounts are written as 0.
/// </summary>
public class ScheduleUDJson
{
public string AssYr { get; set; }
public long AmtBFUD { get; set; }
public long AdjustAccTax115BACAmt { get; set; }
public long AmtDeprSOCY { get; set; }
public long BalCFNY { get; set; }
public long AmtBFUAllow { get; set; }
public long AmtAllowSOCY { get; set; }
public long AllowBalCFNY { get; set; }
}
}
/// <summary>
/// A flat set of amounts with no null or zero filtering, so every field is written. TotalNetAmt and
/// TotalNetAmtNegative are separately stored values that this class does not derive from the
/// others.
/// </summary>
public class ScheduleICDSJSon
{
public long AccPolicyAmt { get; set; }
public long InventoriesValue { get; set; }
public long ConstContractsAmt { get; set; }
public long RevenueRcgAmt { get; set; }
public long TangibleFixedAsset { get; set; }
public long ForeignExgRates { get; set; }
public long GovtGrants { get; set; }
public long Securities { get; set; }
public long BorrowingCosts { get; set; }
public long ProvAssets { get; set; }
public long TotalNetAmt { get; set; }
public long TotalNetAmtNegative { get; set; }
}
/// <summary>
/// Nests four levels: DeductSEZ, then DedUs10Detail, then Undertaking, then the
/// DedFromUndertakingWithAy list, and the JSON follows that path. No level ignores nulls, so a null
/// at any depth is handled by the serializer settings rather than dropped.
/// </summary>
public class Schedule10AAJSon
{
public DeductSEZJson DeductSEZ { get; set; }
public class DeductSEZJson
{
public DedUs10DetailJson DedUs10Detail { get; set; }
public class DedUs10DetailJson
{
public UndertakingJson Undertaking { get; set; }
/// <summary>
/// TotalDedUs10Sub sits beside the Undertaking object, not inside it, and is not computed from the
/// DedUs10Sub entries here.
/// </summary>
public long TotalDedUs10Sub { get; set; }
public class UndertakingJson
{
public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }
public class DedFromUndertakingWithAyJson
{
public string AssmtYrUnit { get; set; }
public string UndertakingDesc { get; set; }
public long DedUs10Sub { get; set; }
}
}
}
}
}
public class Schedule80GJSon
{
/// <summary>
/// Each of the four donation categories is dropped when null. A category with no donees should stay
/// null, because an empty object would still be written with its four totals as 0.
/// </summary>
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public Don100PercentJson Don100Percent { get; set; }
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }
/// <summary>
/// The four grand totals are always written, even as 0, and are not derived here from the category
/// totals.
/// </summary>
public long TotalDonationsUs80GCash { get; set; }
public long TotalDonationsUs80GOtherMode { get; set; }
public long TotalDonationsUs80G { get; set; }
public long TotalEligibleDonationsUs80G { get; set; }
public class Don100PercentJson
{
/// <summary>
/// All four categories reuse DoneeWithPanJson for their entries, and a null list is omitted inside
/// the category object.
/// </summary>
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public List<DoneeWithPanJson> DoneeWithPan { get; set; }
public long TotDon100PercentCash { get; set; }
public long TotDon100PercentOtherMode { get; set; }
public long TotDon100Percent { get; set; }
public long TotEligibleDon100Percent { get; set; }
}
public class Don50PercentNoApprReqdJson
{
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public List<DoneeWithPanJson> DoneeWithPan { get; set; }
public long TotDon50PercentNoApprReqdCash { get; set; }
public long TotDon50PercentNoApprReqdOtherMode { get; set; }
public long TotDon50PercentNoApprReqd { get; set; }
public long TotEligibleDon50Percent { get; set; }
}
public class Don100PercentApprReqdJson
{
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public List<DoneeWithPanJson> DoneeWithPan { get; set; }
public long TotDon100PercentApprReqdCash { get; set; }
public long TotDon100PercentApprReqdOtherMode { get; set; }
public long TotDon100PercentApprReqd { get; set; }
public long TotEligibleDon100PercentApprReqd { get; set; }
}
public class Don50PercentApprReqdJson
{
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public List<DoneeWithPanJson> DoneeWithPan { get; set; }
public long TotDon50PercentApprReqdCash { get; set; }
public long TotDon50PercentApprReqdOtherMode { get; set; }
public long TotDon50PercentApprReqd { get; set; }
public long TotEligibleDon50PercentApprReqd { get; set; }
}
/// <summary>
/// The AddressDetail80GJson type is shared with the 80RA and 80GGA donee entries.
/// </summary>
public class DoneeWithPanJson
{
public string DoneeWithPanName { get; set; }
public string DoneePAN { get; set; }
public string ArnNbr { get; set; }
/// <summary>
/// Dropped when null or empty. NullValueHandling.Ignore would catch only null, so an empty string
/// would still be written without this method.
/// </summary>
public bool ShouldSerializeArnNbr() { if (!string.IsNullOrEmpty(ArnNbr)) return true; else return false; }
public AddressDetail80GJson AddressDetail { get; set; }
/// <summary>
/// Cash, other-mode, total and eligible amounts are independent fields, and nothing here checks
/// that DonationAmt equals the sum of the first two.
/// </summary>
public long DonationAmtCash { get; set; }
public long DonationAmtOtherMode { get; set; }
public long DonationAmt { get; set; }
public long EligibleDonationAmt { get; set; }
}
}
public class Schedule80DJson
{
public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }
/// <summary>
/// Amounts with a ShouldSerialize partner are omitted at zero. SelfAndFamily,
/// SelfAndFamilySeniorCitizen, Parents, ParentsSeniorCitizen and EligibleAmountOfDedn have no
/// partner and are always written. For example, with only HealthInsPremSlfFam = 25000 set, output
/// holds that key, those five keys at 0, and SeniorCitizenFlag.
/// </summary>
public class Sec80DSelfFamSrCtznHealthJson
{
/// <summary>
/// Unlike ParentsSeniorCitizenFlag, this flag has no ShouldSerialize method, so an empty string is
/// still written and a null follows the serializer's null settings.
/// </summary>
public string SeniorCitizenFlag { get; set; }
public long SelfAndFamily { get; set; }
public long HealthInsPremSlfFam { get; set; }
public bool ShouldSerializeHealthInsPremSlfFam() { if (HealthInsPremSlfFam != 0) return true; else return false; }
public long PrevHlthChckUpSlfFam { get; set; }
public bool ShouldSerializePrevHlthChckUpSlfFam() { if (PrevHlthChckUpSlfFam != 0) return true; else return false; }
public long SelfAndFamilySeniorCitizen { get; set; }
public long HlthInsPremSlfFamSrCtzn { get; set; }
public bool ShouldSerializeHlthInsPremSlfFamSrCtzn() { if (HlthInsPremSlfFamSrCtzn != 0) return true; else return false; }
public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
public bool ShouldSerializePrevHlthChckUpSlfFamSrCtzn() { if (PrevHlthChckUpSlfFamSrCtzn != 0) return true; else return false; }
public long MedicalExpSlfFamSrCtzn { get; set; }
public bool ShouldSerializeMedicalExpSlfFamSrCtzn() { if (MedicalExpSlfFamSrCtzn != 0) return true; else return false; }
public string ParentsSeniorCitizenFlag { get; set; }
/// <summary>
/// Returns false for null or empty text, so the key appears only when a flag value is set.
/// </summary>
public bool ShouldSerializeParentsSeniorCitizenFlag() { if (string.IsNullOrEmpty(ParentsSeniorCitizenFlag)) return false; else return true; }
public long Parents { get; set; }
public long HlthInsPremParents { get; set; }
public bool ShouldSerializeHlthInsPremParents() { if (HlthInsPremParents != 0) return true; else return false; }
public long PrevHlthChckUpParents { get; set; }
public bool ShouldSerializePrevHlthChckUpParents() { if (PrevHlthChckUpParents != 0) return true; else return false; }
public long ParentsSeniorCitizen { get; set; }
public long HlthInsPremParentsSrCtzn { get; set; }
public bool ShouldSerializeHlthInsPremParentsSrCtzn() { if (HlthInsPremParentsSrCtzn != 0) return true; else return false; }
public long PrevHlthChckUpParentsSrCtzn { get; set; }
public bool ShouldSerializePrevHlthChckUpParentsSrCtzn() { if (PrevHlthChckUpParentsSrCtzn != 0) return true; else return false; }
public long MedicalExpParentsSrCtzn { get; set; }
public bool ShouldSerializeMedicalExpParentsSrCtzn() { if (MedicalExpParentsSrCtzn != 0) return true; else return false; }
public long EligibleAmountOfDedn { get; set; }
}
}
public class Schedule80RAJson
{
/// <summary>
/// Unlike the 80GGA list, this list has no NullValueHandling attribute, so a null list is
/// serialized according to the serializer settings instead of being dropped.
/// </summary>
public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }
public long TotalDonationAmtCash80RA { get; set; }
public long TotalDonationAmtOtherMode80RA { get; set; }
public long TotalDonationsUs80RA { get; set; }
public long TotalEligibleDonationAmt80RA { get; set; }
/// <summary>
/// Entries have no ShouldSerialize methods, so every amount is written even when zero.
/// </summary>
public class DonationDtlsRsrchAssctnJson
{
public string NameOfDonee { get; set; }
public AddressDetail80GJson AddressDetail { get; set; }
public string DoneePAN { get; set; }
public long DonationAmtCash { get; set; }
public long DonationAmtOtherMode { get; set; }
public long DonationAmt { get; set; }
public long EligibleDonationAmt { get; set; }
}
}
public class Schedule80GGAJson
{
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
public long TotalDonationAmtCash80GGA { get; set; }
public long TotalDonationAmtOtherMode80GGA { get; set; }
public long TotalDonationsUs80GGA { get; set; }
public long TotalEligibleDonationAmt80GGA { get; set; }
public class DonationDtlsSciRsrchRuralDevJson
{
public string RelevantClauseUndrDedClaimed { get; set; }
public string NameOfDonee { get; set; }
public AddressDetail80GJson AddressDetail { get; set; }
public string DoneePAN { get; set; }
public long DonationAmtCash { get; set; }
public string DonationAmtCashDate { get; set; }
/// <summary>
/// The date key is left out when null or empty, while DonationAmtCash itself is always written,
/// even as 0.
/// </summary>
public bool ShouldSerializeDonationAmtCashDate() { if (!string.IsNullOrEmpty(DonationAmtCashDate)) return true; else return false; }
public long DonationAmtOtherMode { get; set; }
public long DonationAmt { get; set; }
public long EligibleDonationAmt { get; set; }
}
}
/// <summary>
/// The four DeductUs80_IA_* classes share one shape, a code string plus a Sch80DeductAmtDtlsJson
/// list, but each is a separate C# type.
/// </summary>
public class Schedule80_IAJSon
{
public string Sch80SectionCode { get; set; }
/// <summary>
/// Neither this property nor its inner list ignores nulls, so a null here follows the serializer's
/// null settings.
/// </summary>
public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }
public long TotSchedule80_IA { get; set; }
public class DeductUs80_IA_4_iiJson
{
public string Sch80LocOrDescCode { get; set; }
public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
}
public class DeductUs80_IA_4_iiiJson
{
public string Sch80LocOrDescCode { get; set; }
public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
}
public class DeductUs80_IA_4_ivJson
{
public string Sch80LocOrDescCode { get; set; }
public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
}
public class DeductUs80_IA_4_vJson
{
public string Sch80LocOrDescCode { get; set; }
public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
}
}
public partial class Schedule80_IBJSon
{
public string Sch80SectionCode { get; set; }
public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }
public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }
/// <summary>
/// Only this block is dropped when null. DeductMinOilUs80_IB_9_Und, DeductHousUs80_IB_10_Und and
/// DeductFoodGrainUs80_IB_11A_Und follow the serializer's null settings.
/// </summary>
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }
public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }
/// <summary>
/// TotSchedule80_IB is a stored value, written even at 0 and not summed from the blocks here.
/// </summary>
public long TotSchedule80_IB { get; set; }
public class DeductMinOilUs80_IB_9_UndJson
{
public string Sch80LocOrDescCode { get; set; }
/// <summary>
/// The inner lists in the 80-IB blocks are omitted when null, unlike the 80-IA lists above.
/// </summary>
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
}
public class DeductHousUs80_IB_10_UndJson
{
public string Sch80LocOrDescCode { get; set; }
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
}
public partial class DeductFruitVegUs80_IB_11A_UndJson
{
public string Sch80LocOrDescCode { get; set; }
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
}
}
}
}
}

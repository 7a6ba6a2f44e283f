/*
 * Declares nested data classes that Newtonsoft.Json maps to and from JSON. They cover land and
 * building sale details, deduction claims, a current-year loss set-off grid, date ranges per gain
 * category, two share-sale schedules and other-source income. There is no logic beyond two
 * ShouldSerialize methods, so every JSON key comes straight from a C# property name, and renaming
 * a property changes the wire format. Output shape is set three ways: NullValueHandling.Ignore
 * drops null reference members, ShouldSerialize methods drop empty values, and long or double
 * members are always written because they cannot be null.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema.Generation;
using Newtonsoft.Json.Linq;
using System.Collections.Generic;
namespace BriteRex.API21
{
	public partial class ITR5UMainJson
	{
		public partial class ITRJson
		{
			public partial class ITR5Json
			{
				public partial class ScheduleCGJson
				{
					public partial class LongTermCapGainJson
					{
						public partial class SaleofLandBuildJson
						{
							public partial class SaleofLandBuildDtlsJson
							{
								/// <summary>
								/// With Ignore, a null exemption object is left out of the output,
								/// and a JSON null on input leaves the property unassigned.
								/// </summary>
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public ITR5UMainJson.ITRJson.ITR5Json.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
								/// <summary>
								/// As a long this is always written; a key missing on input
								/// deserializes to 0, so an explicit 0 and an absent value look the
								/// same afterwards.
								/// </summary>
								public long CapgainonAssets { get; set; }
								/// <summary>
								/// Without an Ignore attribute, a null value here is written as an
								/// explicit JSON null under Newtonsoft's default
								/// NullValueHandling.Include.
								/// </summary>
								public ITR5UMainJson.ITRJson.ITR5Json.TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
							}
						}
					}
					/// <summary>
					/// Holds eight per-section claim lists, each with its own item type, plus one
					/// total and a PAN string. If only DeducClaimDtlsUs54 is set, the output has
					/// that array, TotDeductClaim, and DeductPAN only when it is non-empty; the
					/// other seven keys are omitted. Nothing here derives TotDeductClaim from the
					/// lists, so keeping them in agreement is up to the code that fills the object.
					/// </summary>
					public class DeducClaimInfoJson
					{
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
						/// Written even when every list is null, carrying whatever was assigned, 0
						/// by default.
						/// </summary>
						public long TotDeductClaim { get; set; }
						public string DeductPAN { get; set; }
						/// <summary>
						/// Newtonsoft finds this method by its name, ShouldSerialize plus the
						/// property name, and calls it before writing DeductPAN; false omits the
						/// key. Null and "" are both dropped, but a whitespace string such as " "
						/// passes IsNullOrEmpty and is written. Unlike an Ignore attribute, which
						/// only catches null, this also drops the empty string. It has no effect
						/// when reading JSON.
						/// </summary>
						public bool ShouldSerializeDeductPAN()
						{
							if (string.IsNullOrEmpty(DeductPAN))
								return false;
							else
								return true;
						}
						/// <summary>
						/// Dates in these item classes are plain strings with no format check, and
						/// amounts are whole-number longs. This class and DeducClaimDtlsUs54FJson
						/// match field for field, as do the 54G and 54GA classes, yet each is a
						/// separate type, so editing one does not change the others.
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
						/// Unlike its siblings this item opens with DateofAcquisition instead of
						/// DateofTransfer, so its JSON key differs too.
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
						/// Only four fields: no AmtDeposited, and AmtInvested with DateofInvestment
						/// take the place of a cost and purchase date.
						/// </summary>
						public class DeducClaimDtlsUs54ECJson
						{
							public string DateofTransfer { get; set; }
							public long AmtInvested { get; set; }
							public string DateofInvestment { get; set; }
							public long AmtDeducted { get; set; }
						}
						/// <summary>
						/// Same shape as DeducClaimDtlsUs54Json but a distinct type.
						/// </summary>
						public class DeducClaimDtlsUs54FJson
						{
							public string DateofTransfer { get; set; }
							public long CostofNewResHouse { get; set; }
							public string DateofPurchase { get; set; }
							public long AmtDeposited { get; set; }
							public long AmtDeducted { get; set; }
						}
						public class DeducClaimDtlsUs54GJson
						{
							public string DateofTransfer { get; set; }
							public long CostofNewAsset { get; set; }
							public string DateofPurchase { get; set; }
							public long AmtDeposited { get; set; }
							public long AmtDeducted { get; set; }
						}
						/// <summary>
						/// Same shape as DeducClaimDtlsUs54GJson but a distinct type.
						/// </summary>
						public class DeducClaimDtlsUs54GAJson
						{
							public string DateofTransfer { get; set; }
							public long CostofNewAsset { get; set; }
							public string DateofPurchase { get; set; }
							public long AmtDeposited { get; set; }
							public long AmtDeducted { get; set; }
						}
						/// <summary>
						/// Same four-field shape as DeducClaimDtlsUs54ECJson.
						/// </summary>
						public class DeducClaimDtlsUs115FJson
						{
							public string DateofTransfer { get; set; }
							public long AmtInvested { get; set; }
							public string DateofInvestment { get; set; }
							public long AmtDeducted { get; set; }
						}
					}
					/// <summary>
					/// Lays out a loss set-off grid as ten sub-objects: InLossSetOff, seven rows
					/// keyed by gain category, then TotLossSetOff and LossRemainSetOff, which reuse
					/// InLossSetOff's seven column names. No member here carries an Ignore
					/// attribute, so a null row is written as JSON null and every long column is
					/// written even at 0. No arithmetic links the rows; totals hold whatever is
					/// stored in them.
					/// </summary>
					public class CurrYrLossesJson
					{
						public InLossSetOffJson InLossSetOff { get; set; }
						public InStcg15PerJson InStcg15Per { get; set; }
						public InStcg30PerJson InStcg30Per { get; set; }
						public InStcgAppRateJson InStcgAppRate { get; set; }
						public InStcgDTAARateJson InStcgDTAARate { get; set; }
						public InLtcg10PerJson InLtcg10Per { get; set; }
						public InLtcg20PerJson InLtcg20Per { get; set; }
						public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
						public TotLossSetOffJson TotLossSetOff { get; set; }
						public LossRemainSetOffJson LossRemainSetOff { get; set; }
						public class InLossSetOffJson
						{
							public long StclSetoff15Per { get; set; }
							public long StclSetoff30Per { get; set; }
							public long StclSetoffAppRate { get; set; }
							public long StclSetoffDTAARate { get; set; }
							public long LtclSetOff10Per { get; set; }
							public long LtclSetOff20Per { get; set; }
							public long LtclSetOffDTAARate { get; set; }
						}
						/// <summary>
						/// Each short-term row has the set-off columns of the other three
						/// short-term categories but not its own, so StclSetoff15Per is absent here
						/// just as InStcg30PerJson lacks StclSetoff30Per. Short-term rows have no
						/// long-term loss columns.
						/// </summary>
						public class InStcg15PerJson
						{
							public long CurrYearIncome { get; set; }
							public long StclSetoff30Per { get; set; }
							public long StclSetoffAppRate { get; set; }
							public long StclSetoffDTAARate { get; set; }
							public long CurrYrCapGain { get; set; }
						}
						public class InStcg30PerJson
						{
							public long CurrYearIncome { get; set; }
							public long StclSetoff15Per { get; set; }
							public long StclSetoffAppRate { get; set; }
							public long StclSetoffDTAARate { get; set; }
							public long CurrYrCapGain { get; set; }
						}
						public class InStcgAppRateJson
						{
							public long CurrYearIncome { get; set; }
							public long StclSetoff15Per { get; set; }
							public long StclSetoff30Per { get; set; }
							public long StclSetoffDTAARate { get; set; }
							public long CurrYrCapGain { get; set; }
						}
						public class InStcgDTAARateJson
						{
							public long CurrYearIncome { get; set; }
							public long StclSetoff15Per { get; set; }
							public long StclSetoff30Per { get; set; }
							public long StclSetoffAppRate { get; set; }
							public long CurrYrCapGain { get; set; }
						}
						/// <summary>
						/// Long-term rows carry all four short-term columns plus the long-term
						/// columns of the other two long-term categories; this row omits
						/// LtclSetOff10Per. The rows share no base type, so adding a column means
						/// editing each class.
						/// </summary>
						public class InLtcg10PerJson
						{
							public long CurrYearIncome { get; set; }
							public long StclSetoff15Per { get; set; }
							public long StclSetoff30Per { get; set; }
							public long StclSetoffAppRate { get; set; }
							public long StclSetoffDTAARate { get; set; }
							public long LtclSetOff20Per { get; set; }
							public long LtclSetOffDTAARate { get; set; }
							public long CurrYrCapGain { get; set; }
						}
						public class InLtcg20PerJson
						{
							public long CurrYearIncome { get; set; }
							public long StclSetoff15Per { get; set; }
							public long StclSetoff30Per { get; set; }
							public long StclSetoffAppRate { get; set; }
							public long StclSetoffDTAARate { get; set; }
							public long LtclSetOff10Per { get; set; }
							public long LtclSetOffDTAARate { get; set; }
							public long CurrYrCapGain { get; set; }
						}
						public class InLtcgDTAARateJson
						{
							public long CurrYearIncome { get; set; }
							public long StclSetoff15Per { get; set; }
							public long StclSetoff30Per { get; set; }
							public long StclSetoffAppRate { get; set; }
							public long StclSetoffDTAARate { get; set; }
							public long LtclSetOff10Per { get; set; }
							public long LtclSetOff20Per { get; set; }
							public long CurrYrCapGain { get; set; }
						}
						/// <summary>
						/// Same seven columns as InLossSetOffJson and LossRemainSetOffJson, yet
						/// three separate classes, so a new column must be added to all three to
						/// keep the rows aligned.
						/// </summary>
						public class TotLossSetOffJson
						{
							public long StclSetoff15Per { get; set; }
							public long StclSetoff30Per { get; set; }
							public long StclSetoffAppRate { get; set; }
							public long StclSetoffDTAARate { get; set; }
							public long LtclSetOff10Per { get; set; }
							public long LtclSetOff20Per { get; set; }
							public long LtclSetOffDTAARate { get; set; }
						}
						public class LossRemainSetOffJson
						{
							public long StclSetoff15Per { get; set; }
							public long StclSetoff30Per { get; set; }
							public long StclSetoffAppRate { get; set; }
							public long StclSetoffDTAARate { get; set; }
							public long LtclSetOff10Per { get; set; }
							public long LtclSetOff20Per { get; set; }
							public long LtclSetOffDTAARate { get; set; }
						}
					}
					/// <summary>
					/// Seven wrappers, each holding only a DateRange of the shared ITR5Json
					/// DateRangeJson type, so a change to that type alters all seven. Each wrapper
					/// adds a named level, as in {"ShortTermUnder15Per":{"DateRange":{...}}}, and
					/// removing one would flatten that part of the JSON.
					/// </summary>
					public class AccruOrRecOfCGJson
					{
						public ShortTermUnder15PerJson ShortTermUnder15Per { get; set; }
						public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }
						public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }
						public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }
						public LongTermUnder10PerJson LongTermUnder10Per { get; set; }
						public LongTermUnder20PerJson LongTermUnder20Per { get; set; }
						public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }
						public class ShortTermUnder15PerJson
						{
							public ITR5UMainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
						}
						public class ShortTermUnder30PerJson
						{
							public ITR5UMainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
						}
						public class ShortTermUnderAppRateJson
						{
							public ITR5UMainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
						}
						public class ShortTermUnderDTAARateJson
						{
							public ITR5UMainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
						}
						public class LongTermUnder10PerJson
						{
							public ITR5UMainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
						}
						public class LongTermUnder20PerJson
						{
							public ITR5UMainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
						}
						public class LongTermUnderDTAARateJson
						{
							public ITR5UMainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
						}
					}
				}
				/// <summary>
				/// Declared at ITR5Json level, and SaleofLandBuildDtlsJson refers to it by the full
				/// path. The detail list is dropped when null while ExemptionGrandTotal is always
				/// written; no code here sums details into that total.
				/// </summary>
				public class ExemptionOrDednUs54JSon
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
					public long ExemptionGrandTotal { get; set; }
					public class ExemptionOrDednUs54DtlsJson
					{
						public string ExemptionSecCode { get; set; }
						public long ExemptionAmount { get; set; }
					}
				}
				/// <summary>
				/// Summary fields carry a 112A suffix and are all longs, while the item class mixes
				/// doubles for quantities and per-unit figures with longs for totals. For example,
				/// NumSharesUnits 10.5 times SalePricePerShareUnit 100.0 gives 1050.0, and turning
				/// that into the long TotSaleValue, with any rounding, is not done in these
				/// classes.
				/// </summary>
				public class Schedule112AJson
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
					public long SaleValue112A { get; set; }
					public long CostAcqWithoutIndx112A { get; set; }
					public long AcquisitionCost112A { get; set; }
					public long LTCGBeforelowerB1B2112A { get; set; }
					public long FairMktValueCapAst112A { get; set; }
					public long ExpExclCnctTransfer112A { get; set; }
					public long Deductions112A { get; set; }
					public long Balance112A { get; set; }
					/// <summary>
					/// Unlike Schedule115ADDtlsJson, this item has no
					/// ShouldSerializeNumSharesUnits, so a NumSharesUnits of 0 is written as 0.0
					/// rather than left out.
					/// </summary>
					public class Schedule112ADtlsJson
					{
						/// <summary>
						/// Kept as a string, so no date or flag format is enforced by the type.
						/// </summary>
						public string ShareOnOrBefore { get; set; }
						public string ISINCode { get; set; }
						public string ShareUnitName { get; set; }
						public double NumSharesUnits { get; set; }
						public double SalePricePerShareUnit { get; set; }
						public long TotSaleValue { get; set; }
						public long CostAcqWithoutIndx { get; set; }
						public double AcquisitionCost { get; set; }
						/// <summary>
						/// The item uses the 6and11 suffix while the summary uses B1B2112A; JSON
						/// keys follow these names exactly, so aligning them would change the wire
						/// format.
						/// </summary>
						public long LTCGBeforelower6and11 { get; set; }
						public double FairMktValuePerShareunit { get; set; }
						public long TotFairMktValueCapAst { get; set; }
						public double ExpExclCnctTransfer { get; set; }
						public long TotalDeductions { get; set; }
						public long Balance { get; set; }
					}
				}
				/// <summary>
				/// Mirrors Schedule112AJson field for field with a 115AD suffix on the summaries;
				/// the one behavioural difference is the ShouldSerializeNumSharesUnits method on
				/// its items.
				/// </summary>
				public class Schedule115ADJson
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }
					public long SaleValue115AD { get; set; }
					public long CostAcqWithoutIndx115AD { get; set; }
					public long AcquisitionCost115AD { get; set; }
					public long LTCGBeforelowerB1B2115AD { get; set; }
					public long FairMktValueCapAst115AD { get; set; }
					public long ExpExclCnctTransfer115AD { get; set; }
					public long Deductions115AD { get; set; }
					public long Balance115AD { get; set; }
					public class Schedule115ADDtlsJson
					{
						public string ShareOnOrBefore { get; set; }
						public string ISINCode { get; set; }
						public string ShareUnitName { get; set; }
						public double NumSharesUnits { get; set; }
						/// <summary>
						/// Newtonsoft calls this by name before writing NumSharesUnits. Any value
						/// other than 0.0 is written; 0.0 and -0.0 both compare equal to 0.0 and
						/// are dropped, so a reader sees no key and, on deserializing, gets the
						/// default 0. Reading JSON is unaffected.
						/// </summary>
						public bool ShouldSerializeNumSharesUnits()
						{
							if (this.NumSharesUnits != 0.0)
								return true;
							else
								return false;
						}
						public double SalePricePerShareUnit { get; set; }
						public long TotSaleValue { get; set; }
						public long CostAcqWithoutIndx { get; set; }
						public double AcquisitionCost { get; set; }
						public long LTCGBeforelower6and11 { get; set; }
						public double FairMktValuePerShareunit { get; set; }
						public long TotFairMktValueCapAst { get; set; }
						public double ExpExclCnctTransfer { get; set; }
						public long TotalDeductions { get; set; }
						public long Balance { get; set; }
					}
				}
				public partial class ScheduleOSJson
				{
					/// <summary>
					/// Mixes optional and always-present members: the four attributed objects drop
					/// out when null, DividendIncUs115BBDA has no attribute and is written as null
					/// when unset, and the two long totals always appear.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
					public long TotOthSrcNoRaceHorse { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
					public long IncChargeableFrmOthSrc { get; set; }
					public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public IncFrmLotteryJson IncFrmLottery { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public DividendDTAAJSon DividendDTAA { get; set; }
					public partial class IncOthThanOwnRaceHorseJson
					{
						/// <summary>
						/// The income heads below are longs, so each key appears in the output even
						/// when its value is 0.
						/// </summary>
						public long GrossIncChrgblTaxAtAppRate { get; set; }
						public long DividendGross { get; set; }
						public long DividendOthThan22e { get; set; }
						public long Dividend22e { get; set; }
						public long InterestGross { get; set; }
						public long IntrstFrmSavingBank { get; set; }
						public long IntrstFrmTermDeposit { get; set; }
						public long IntrstFrmIncmTaxRefund { get; set; }
						public long NatofPassThrghIncome { get; set; }
						public long IntrstFrmOthers { get; set; }
						public long RentFromMachPlantBldgs { get; set; }
						public long Tot562x { get; set; }
						public long Aggrtvaluewithoutcons562x { get; set; }
						public long Immovpropwithoutcons562x { get; set; }
						public long Immovpropinadeqcons562x { get; set; }
						public long Anyotherpropwithoutcons562x { get; set; }
						public long Anyotherpropinadeqcons562x { get; set; }
						public long AnyOtherIncome { get; set; }
						/// <summary>
						/// A null OthersInc is omitted; its type is the shared ITR5Json one rather
						/// than a class nested here.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public ITR5UMainJson.ITRJson.ITR5Json.OthersIncJson OthersInc { get; set; }
						public long IncChargeableSpecialRates { get; set; }
						public long LtryPzzlChrgblUs115BB { get; set; }
						public long IncChrgblUs115BBE { get; set; }
						public long CashCreditsUs68 { get; set; }
						public long UnExplndInvstmntsUs69 { get; set; }
						public long UnExplndMoneyUs69A { get; set; }
						public long UnDsclsdInvstmntsUs69B { get; set; }
						public long UnExplndExpndtrUs69C { get; set; }
						public long AmtBrwdRepaidOnHundiUs69D { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
						public long OthersGross { get; set; }
						/// <summary>
						/// The list drops out when null, but OthersGross is a long and is always
						/// present; nothing here makes the total match the list.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
						public long PassThrIncOSChrgblSplRate { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
						/// <summary>
						/// No Ignore attribute, so an unset Deductions appears as an explicit null.
						/// </summary>
						public DeductionsJSon Deductions { get; set; }
						public long AmtNotDeductibleUs58 { get; set; }
						public long ProfitChargTaxUs59 { get; set; }
						public long BalanceNoRaceHorse { get; set; }
						/// <summary>
						/// Its detail list is the only list property in this file without an Ignore
						/// attribute, so a null list is written as null inside this object, while
						/// the whole object is omitted when TaxAccumulatedBalRecPF is null.
						/// </summary>
						public class TaxAccumulatedBalRecPFJson
						{
							public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
							public long TotalIncomeBenefit { get; set; }
							public long TotalTaxBenefit { get; set; }
							public class TaxAccmltdBalRecPFDtlsJson
							{
								/// <summary>
								/// A plain string; no year format is enforced.
								/// </summary>
								public string AssessmentYear { get; set; }
								public long IncomeBenefit { get; set; }
								public long TaxBenefit { get; set; }
							}
						}
						public class OthersGrossDtlsJson
						{
							public string SourceDescription { get; set; }
							public long SourceAmount { get; set; }
						}
						public partial class IncChargblSplRateOSJson
						{
							/// <summary>
							/// A long, so it is written as 0 when nothing has been assigned.
							/// </summary>
							public long TotalAmtTaxUsDTAASchOs { get; set; }
						}
					}
				}
			}
		}
	}
}

/*
 * Defines the object shapes that Newtonsoft.Json maps to and from the capital-gains, loss set-off,
 * period-wise accrual, share-level schedule, VDA and other-sources sections of a JSON return
 * document. These types hold no logic. A serializer walks from a container into its nested objects
 * and lists, and each C# property name becomes the JSON key, so renaming a property changes the
 * document. Properties marked NullValueHandling.Ignore are left out of the output when null, so an
 * unset section is omitted rather than written as null. Every long and double field is a value
 * type, so it is always written and defaults to 0 when not assigned.
 */
using System.Collections.Generic;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json;

namespace BriteRex.API21
{
	public partial class ITR6U_23MainJson
	{
		public partial class ITRJSon
		{
			/// <summary>
			/// Holds one list of per-section rows and nothing else, so the object serializes as an
			/// empty JSON object when the list is null.
			/// </summary>
			public class NRIOnSec112and115JSon
			{
				/// <summary>
				/// A null list drops the key entirely, but an empty list is still written as [], so
				/// callers choose between "absent" and "present with no rows" by which one they
				/// assign.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<Nrionsec112and115dtlsJson> NRIOnSec112and115Dtls { get; set; }
				/// <summary>
				/// Row of consideration and deduction figures. Nothing here derives BalanceCG from
				/// FullConsideration and DeductSec48. If a caller sets FullConsideration to 500000
				/// and DeductSec48.TotalDedn to 300000, BalanceCG stays at whatever was assigned (0
				/// by default) rather than 200000, so the caller must compute and set it.
				/// </summary>
				public class Nrionsec112and115dtlsJson
				{
					/// <summary>
					/// SectionCode carries no Ignore attribute, so a null value is written as
					/// "SectionCode": null instead of being omitted.
					/// </summary>
					public string SectionCode { get; set; }
					/// <summary>
					/// The four consideration amounts and FullConsideration are stored
					/// independently; no code here keeps FullConsideration equal to any combination
					/// of them.
					/// </summary>
					public long FullValueConsdRecvUnqshr { get; set; }
					public long FairMrktValueUnqshr { get; set; }
					public long FullValueConsdSec50CA { get; set; }
					public long FullValueConsdOthUnqshr { get; set; }
					public long FullConsideration { get; set; }
					/// <summary>
					/// When null the key is omitted on write, and a document without it leaves the
					/// property null on read, so readers must null-check before touching TotalDedn.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public Deductsec485 DeductSec48 { get; set; }
					public long BalanceCG { get; set; }
				}
			}
			/// <summary>
			/// Has the same four fields as Deductsec486 but is a separate type, so values cannot be
			/// assigned across the two without copying field by field.
			/// </summary>
			public class Deductsec485
			{
				/// <summary>
				/// TotalDedn is a stored field, not a sum computed from AquisitCost, ImproveCost
				/// and ExpOnTrans, so all four must be set consistently by the caller.
				/// </summary>
				public long AquisitCost { get; set; }
				public long ImproveCost { get; set; }
				public long ExpOnTrans { get; set; }
				public long TotalDedn { get; set; }
			}
			/// <summary>
			/// A single amount, always written because long cannot be null.
			/// </summary>
			public class NRISaleOfEquityShareUs112AJSon
			{
				public long CapgainonAssets { get; set; }
			}
			/// <summary>
			/// Mirrors the per-section row without SectionCode and adds an exemption block and a
			/// final CapgainonAssets figure. As with the row, none of BalanceCG or CapgainonAssets
			/// is computed here.
			/// </summary>
			public class SaleofAssetNAJSon
			{
				public long FullValueConsdRecvUnqshr { get; set; }
				public long FairMrktValueUnqshr { get; set; }
				public long FullValueConsdSec50CA { get; set; }
				public long FullValueConsdOthUnqshr { get; set; }
				public long FullConsideration { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Deductsec486 DeductSec48 { get; set; }
				public long BalanceCG { get; set; }
				/// <summary>
				/// Omitted from output when null, like DeductSec48 above.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
				public long CapgainonAssets { get; set; }
			}
			public class Deductsec486
			{
				public long AquisitCost { get; set; }
				public long ImproveCost { get; set; }
				public long ExpOnTrans { get; set; }
				public long TotalDedn { get; set; }
			}
			/// <summary>
			/// Dates in this and the following claim types are plain strings passed through
			/// unchanged. The serializer applies no format or range check, so any text the caller
			/// supplies reaches the JSON as is.
			/// </summary>
			public class Deducclaimdtlsus54d
			{
				/// <summary>
				/// This type uses the key DateofAcquisition, while the 54ec, 54g and 54ga types use
				/// DateofTransfer, so code that fills these shapes cannot treat the keys as
				/// uniform.
				/// </summary>
				public string DateofAcquisition { get; set; }
				public long CostofNewLandBuilding { get; set; }
				public string DateofPurchase { get; set; }
				public long AmtDeposited { get; set; }
				public long AmtDeducted { get; set; }
			}
			/// <summary>
			/// Unlike the other three claim types, this one has no AmtDeposited field and records
			/// AmtInvested instead of a cost of a new asset.
			/// </summary>
			public class Deducclaimdtlsus54ec
			{
				public string DateofTransfer { get; set; }
				public long AmtInvested { get; set; }
				public string DateofInvestment { get; set; }
				public long AmtDeducted { get; set; }
			}
			/// <summary>
			/// Has the same fields as Deducclaimdtlsus54ga but is a distinct type.
			/// </summary>
			public class Deducclaimdtlsus54g
			{
				public string DateofTransfer { get; set; }
				public long CostofNewAsset { get; set; }
				public string DateofPurchase { get; set; }
				public long AmtDeposited { get; set; }
				public long AmtDeducted { get; set; }
			}
			public class Deducclaimdtlsus54ga
			{
				public string DateofTransfer { get; set; }
				public long CostofNewAsset { get; set; }
				public string DateofPurchase { get; set; }
				public long AmtDeposited { get; set; }
				public long AmtDeducted { get; set; }
			}
			/// <summary>
			/// Wraps ten loss set-off blocks, each omitted when null, so a partly filled object
			/// serializes only the blocks that were assigned.
			/// </summary>
			public class CurrYrLossesJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Inlosssetoff InLossSetOff { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Instcg15per InStcg15Per { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Instcg30per InStcg30Per { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Instcgapprate InStcgAppRate { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Instcgdtaarate InStcgDTAARate { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Inltcg10per InLtcg10Per { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Inltcg20per InLtcg20Per { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Inltcgdtaarate InLtcgDTAARate { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Totlosssetoff TotLossSetOff { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Lossremainsetoff LossRemainSetOff { get; set; }
			}
			/// <summary>
			/// Seven set-off columns: four short-term buckets followed by three long-term buckets.
			/// TotLossSetOff and LossRemainSetOff below reuse exactly these seven names.
			/// </summary>
			public class Inlosssetoff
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
			/// Each short-term income row holds its own CurrYearIncome plus set-off columns for the
			/// other three short-term buckets, leaving out its own. This one has no
			/// StclSetoff15Per, and none of the short-term rows have long-term columns.
			/// </summary>
			public class Instcg15per
			{
				public long CurrYearIncome { get; set; }
				public long StclSetoff30Per { get; set; }
				public long StclSetoffAppRate { get; set; }
				public long StclSetoffDTAARate { get; set; }
				/// <summary>
				/// CurrYrCapGain is stored rather than derived from CurrYearIncome minus the
				/// set-offs; the caller supplies the result.
				/// </summary>
				public long CurrYrCapGain { get; set; }
			}
			/// <summary>
			/// Same pattern: the 30Per row omits StclSetoff30Per and keeps the 15Per, AppRate and
			/// DTAARate columns.
			/// </summary>
			public class Instcg30per
			{
				public long CurrYearIncome { get; set; }
				public long StclSetoff15Per { get; set; }
				public long StclSetoffAppRate { get; set; }
				public long StclSetoffDTAARate { get; set; }
				public long CurrYrCapGain { get; set; }
			}
			public class Instcgapprate
			{
				public long CurrYearIncome { get; set; }
				public long StclSetoff15Per { get; set; }
				public long StclSetoff30Per { get; set; }
				public long StclSetoffDTAARate { get; set; }
				public long CurrYrCapGain { get; set; }
			}
			public class Instcgdtaarate
			{
				public long CurrYearIncome { get; set; }
				public long StclSetoff15Per { get; set; }
				public long StclSetoff30Per { get; set; }
				public long StclSetoffAppRate { get; set; }
				public long CurrYrCapGain { get; set; }
			}
			/// <summary>
			/// Long-term rows carry all four short-term set-off columns plus the two other
			/// long-term columns. This one omits LtclSetOff10Per, and the 20Per and DTAARate rows
			/// below each omit their own column in the same way.
			/// </summary>
			public class Inltcg10per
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
			public class Inltcg20per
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
			public class Inltcgdtaarate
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
			/// Same seven columns as Inlosssetoff. No code here checks that these totals equal the
			/// column sums of the income rows, or that the remaining figures equal the input losses
			/// minus the totals.
			/// </summary>
			public class Totlosssetoff
			{
				public long StclSetoff15Per { get; set; }
				public long StclSetoff30Per { get; set; }
				public long StclSetoffAppRate { get; set; }
				public long StclSetoffDTAARate { get; set; }
				public long LtclSetOff10Per { get; set; }
				public long LtclSetOff20Per { get; set; }
				public long LtclSetOffDTAARate { get; set; }
			}
			public class Lossremainsetoff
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
			/// Eight period-split blocks. Each wrapper holds a DateRange object of its own type,
			/// even though all eight DateRange types have identical fields.
			/// </summary>
			public class AccruOrRecOfCGJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Shorttermunder15per ShortTermUnder15Per { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Shorttermunder30per ShortTermUnder30Per { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Shorttermunderapprate ShortTermUnderAppRate { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Shorttermunderdtaarate ShortTermUnderDTAARate { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Longtermunder10per LongTermUnder10Per { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Longtermunder20per LongTermUnder20Per { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Longtermunderdtaarate LongTermUnderDTAARate { get; set; }
				/// <summary>
				/// This property has no Ignore attribute, unlike the seven above, so a null value
				/// is written as "VDATrnsfGainsUnder30Per": null instead of being dropped.
				/// </summary>
				public VDATrnsfGainsUnder30Per VDATrnsfGainsUnder30Per { get; set; }
			}
			/// <summary>
			/// The wrapper exists only to nest the DateRange key one level down; a null DateRange
			/// leaves an empty JSON object.
			/// </summary>
			public class Shorttermunder15per
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Daterange DateRange { get; set; }
			}
			/// <summary>
			/// Five period amounts keyed by these property names. No code here sums them or checks
			/// them against any total.
			/// </summary>
			public class Daterange
			{
				public long Upto15Of6 { get; set; }
				public long Up16Of6To15Of9 { get; set; }
				public long Up16Of9To15Of12 { get; set; }
				public long Up16Of12To15Of3 { get; set; }
				public long Up16Of3To31Of3 { get; set; }
			}
			public class Shorttermunder30per
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Daterange1 DateRange { get; set; }
			}
			/// <summary>
			/// Daterange1 through Daterange7 repeat the Daterange fields as separate types, so a
			/// value of one cannot be assigned to a property typed as another.
			/// </summary>
			public class Daterange1
			{
				public long Upto15Of6 { get; set; }
				public long Up16Of6To15Of9 { get; set; }
				public long Up16Of9To15Of12 { get; set; }
				public long Up16Of12To15Of3 { get; set; }
				public long Up16Of3To31Of3 { get; set; }
			}
			public class Shorttermunderapprate
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Daterange2 DateRange { get; set; }
			}
			public class Daterange2
			{
				public long Upto15Of6 { get; set; }
				public long Up16Of6To15Of9 { get; set; }
				public long Up16Of9To15Of12 { get; set; }
				public long Up16Of12To15Of3 { get; set; }
				public long Up16Of3To31Of3 { get; set; }
			}
			public class Shorttermunderdtaarate
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Daterange3 DateRange { get; set; }
			}
			public class Daterange3
			{
				public long Upto15Of6 { get; set; }
				public long Up16Of6To15Of9 { get; set; }
				public long Up16Of9To15Of12 { get; set; }
				public long Up16Of12To15Of3 { get; set; }
				public long Up16Of3To31Of3 { get; set; }
			}
			public class Longtermunder10per
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Daterange4 DateRange { get; set; }
			}
			public class Daterange4
			{
				public long Upto15Of6 { get; set; }
				public long Up16Of6To15Of9 { get; set; }
				public long Up16Of9To15Of12 { get; set; }
				public long Up16Of12To15Of3 { get; set; }
				public long Up16Of3To31Of3 { get; set; }
			}
			public class Longtermunder20per
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Daterange5 DateRange { get; set; }
			}
			public class Daterange5
			{
				public long Upto15Of6 { get; set; }
				public long Up16Of6To15Of9 { get; set; }
				public long Up16Of9To15Of12 { get; set; }
				public long Up16Of12To15Of3 { get; set; }
				public long Up16Of3To31Of3 { get; set; }
			}
			public class Longtermunderdtaarate
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Daterange6 DateRange { get; set; }
			}
			public class Daterange6
			{
				public long Upto15Of6 { get; set; }
				public long Up16Of6To15Of9 { get; set; }
				public long Up16Of9To15Of12 { get; set; }
				public long Up16Of12To15Of3 { get; set; }
				public long Up16Of3To31Of3 { get; set; }
			}
			public class VDATrnsfGainsUnder30Per
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Daterange7 DateRange { get; set; }
			}
			public class Daterange7
			{
				public long Upto15Of6 { get; set; }
				public long Up16Of6To15Of9 { get; set; }
				public long Up16Of9To15Of12 { get; set; }
				public long Up16Of12To15Of3 { get; set; }
				public long Up16Of3To31Of3 { get; set; }
			}
			/// <summary>
			/// A list of share-level rows plus eight aggregate totals. The totals are stored fields
			/// and are not summed from the rows here.
			/// </summary>
			public class Schedule112AJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<Schedule112ADtlsJSon> Schedule112ADtls { get; set; }
				public long SaleValue112A { get; set; }
				public long CostAcqWithoutIndx112A { get; set; }
				public long AcquisitionCost112A { get; set; }
				public long LTCGBeforelowerB1B2112A { get; set; }
				public long FairMktValueCapAst112A { get; set; }
				public long ExpExclCnctTransfer112A { get; set; }
				public long Deductions112A { get; set; }
				public long Balance112A { get; set; }
			}
			/// <summary>
			/// Per-holding row mixing double and long. Counts, per-unit prices and some costs are
			/// double and may be fractional, while totals are long. With NumSharesUnits 10.5 and
			/// SalePricePerShareUnit 100.25 the product is 1052.625, so whoever fills TotSaleValue
			/// must round it before assignment.
			/// </summary>
			public class Schedule112ADtlsJSon
			{
				/// <summary>
				/// ShareOnOrBefore, ISINCode and ShareUnitName are unvalidated strings and are
				/// written as null when unset.
				/// </summary>
				public string ShareOnOrBefore { get; set; }
				public string ISINCode { get; set; }
				public string ShareUnitName { get; set; }
				public double NumSharesUnits { get; set; }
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
			/// <summary>
			/// Has the same shape as the 112A schedule with 115AD-suffixed totals, but it is a
			/// separate type with its own row type.
			/// </summary>
			public class Schedule115ADJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<Schedule115ADDtlsJSon> Schedule115ADDtls { get; set; }
				public long SaleValue115AD { get; set; }
				public long CostAcqWithoutIndx115AD { get; set; }
				public long AcquisitionCost115AD { get; set; }
				public long LTCGBeforelowerB1B2115AD { get; set; }
				public long FairMktValueCapAst115AD { get; set; }
				public long ExpExclCnctTransfer115AD { get; set; }
				public long Deductions115AD { get; set; }
				public long Balance115AD { get; set; }
			}
			/// <summary>
			/// Field for field identical to Schedule112ADtlsJSon, including the double and long
			/// mix, so the same rounding concern applies to its total fields.
			/// </summary>
			public class Schedule115ADDtlsJSon
			{
				public string ShareOnOrBefore { get; set; }
				public string ISINCode { get; set; }
				public string ShareUnitName { get; set; }
				public double NumSharesUnits { get; set; }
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
			/// <summary>
			/// VDA transfer rows plus two totals. TotIncCapGain and TotIncBusiness are stored
			/// values; nothing here splits the rows by HeadUndIncTaxed to compute them.
			/// </summary>
			public class ScheduleVDAJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
				public class ScheduleVDADtlsJson
				{
					/// <summary>
					/// Both dates are free strings, and HeadUndIncTaxed is a free string with no
					/// allowed-value check at this layer.
					/// </summary>
					public string DateofAcquisition { get; set; }
					public string DateofTransfer { get; set; }
					public string HeadUndIncTaxed { get; set; }
					public long AcquisitionCost { get; set; }
					public long ConsidReceived { get; set; }
					/// <summary>
					/// IncomeFromVDA is set by the caller and is not computed from ConsidReceived
					/// minus AcquisitionCost.
					/// </summary>
					public long IncomeFromVDA { get; set; }
				}
				public long TotIncCapGain { get; set; }
				public long TotIncBusiness { get; set; }
			}

			public partial class ScheduleOSJSon
			{
				/// <summary>
				/// Nested objects carrying the Ignore attribute are dropped when null.
				/// TotOthSrcNoRaceHorse and IncChargeableFrmOthSrc are longs and are always
				/// written, as 0 if never set.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public IncOthThanOwnRaceHorseJSon IncOthThanOwnRaceHorse { get; set; }
				public long TotOthSrcNoRaceHorse { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public IncFromOwnHorseJSon IncFromOwnHorse { get; set; }
				public long IncChargeableFrmOthSrc { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public IncFrmLotteryJson IncFrmLottery { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DividendDTAAJSon DividendDTAA { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DividendIncUs115A1aiJSon DividendIncUs115A1ai { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DividendIncUs115ACJSon DividendIncUs115AC { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DividendIncUs115BBDJSon DividendIncUs115BBD { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DividendIncUs115AD1iDivJSon DividendIncUs115AD1iDiv { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DividendIncUs115AD1IBdJSon DividendIncUs115AD1IBd { get; set; }
				/// <summary>
				/// The dividend and lottery wrappers nested here all share the single
				/// DateRangeTypeOSJson type for their period split, unlike the capital-gains
				/// wrappers, which each have their own date-range class.
				/// </summary>
				public class DividendIncUs115BBDAJson
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public DateRangeTypeOSJson DateRange { get; set; }
				}
				/// <summary>
				/// A null DateRange here or in any sibling wrapper serializes the wrapper as an
				/// empty object, not as null.
				/// </summary>
				public class IncFrmLotteryJson
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public DateRangeTypeOSJson DateRange { get; set; }
				}
				public class DividendDTAAJSon
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public DateRangeTypeOSJson DateRange { get; set; }
				}
				public class DividendIncUs115A1aiJSon
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public DateRangeTypeOSJson DateRange { get; set; }
				}
				public class DividendIncUs115ACJSon
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public DateRangeTypeOSJson DateRange { get; set; }
				}
				public class DividendIncUs115BBDJSon
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public DateRangeTypeOSJson DateRange { get; set; }
				}
				/// <summary>
				/// Last of the shared-shape wrappers, with the same single DateRange member and the
				/// same omission rule as the ones above.
				/// </summary>
				public class DividendIncUs115AD1iDivJSon
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public DateRangeTypeOSJson DateRange { get; set; }
				}
			}
		}
	}
}

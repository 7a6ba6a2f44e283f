/*
 * Plain property classes that Newtonsoft.Json turns into nested JSON objects, each nested class
 * becoming the object held by the parent's property of that type. Nothing here computes or checks
 * values: totals and balances are stored exactly as assigned. What reaches the JSON is governed in
 * two ways. Methods named ShouldSerialize plus a property name are found by Newtonsoft by that
 * naming rule and are asked per property whether to write it. Properties marked with
 * NullValueHandling.Ignore are left out whenever they are null, while unmarked reference
 * properties follow the serializer's own settings.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;
using System.Dynamic;
using System.Security.Cryptography;

namespace BriteRex.API21
{
	public partial class ITR7U_24MainJson
	{
		public partial class ITR7Json
		{
			public partial class ScheduleCGJson
			{
				public partial class DeducClaimInfoJson
				{
					public partial class DeducClaimDtls54DJson
					{
						/// <summary>
						/// Newtonsoft calls this by name while writing the object; returning true
						/// only for a non-empty DepositDate means null and "" are both dropped from
						/// the JSON rather than written as null or an empty string.
						/// </summary>
						public bool ShouldSerializeDepositDate()
						{
							if (!string.IsNullOrEmpty(DepositDate))
							{
								return true;
							}
							else
							{
								return false;
							}
						}
						/// <summary>
						/// Same rule as DepositDate: an AccountNo of null or "" makes
						/// ShouldSerializeAccountNo return false, so the key is absent from the
						/// output.
						/// </summary>
						public string AccountNo { get; set; }
						public bool ShouldSerializeAccountNo()
						{
							if (!string.IsNullOrEmpty(AccountNo))
							{
								return true;
							}
							else
							{
								return false;
							}
						}
						/// <summary>
						/// An empty or null IFSC is omitted the same way; a value such as "X" is
						/// written as is, since nothing here checks its format.
						/// </summary>
						public string IFSC { get; set; }
						public bool ShouldSerializeIFSC()
						{
							if (!string.IsNullOrEmpty(IFSC))
							{
								return true;
							}
							else
							{
								return false;
							}
						}
						/// <summary>
						/// A non-nullable long with no ShouldSerialize method, so it defaults to 0
						/// and nothing in this class suppresses it.
						/// </summary>
						public long AmtDeducted { get; set; }
					}
					/// <summary>
					/// Two amounts and two date strings with no conditional serialization: the
					/// dates are written even when null or empty, unlike the date fields in the
					/// neighbouring classes.
					/// </summary>
					public class DeducClaimDtls54ECn115FJson
					{
                        /// <summary>
                        /// Dates are kept as plain strings; nothing here parses them or enforces a
                        /// format.
                        /// </summary>
                        public string DateofTransfer { get; set; }
						public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
						public long AmtDeducted { get; set; }
					}
					/// <summary>
					/// Shares the DepositDate, AccountNo and IFSC omission rules of
					/// DeducClaimDtls54DJson, plus its own transfer, purchase and cost fields,
					/// which are always written.
					/// </summary>
					public class DeducClaimDtls54GJson
					{
                        public string DateofTransfer { get; set; }
						public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
						public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        /// <summary>
                        /// Returns true only for a non-empty DepositDate, so an unset deposit date
                        /// leaves no key in the output.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(DepositDate))
                            {
                                return true;
                            }
                            else
                            {
                                return false;
                            }
                        }
                        public string AccountNo { get; set; }
                        /// <summary>
                        /// Null or empty AccountNo is left out of the JSON.
                        /// </summary>
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(AccountNo))
                            {
                                return true;
                            }
                            else
                            {
                                return false;
                            }
                        }
                        public string IFSC { get; set; }
                        /// <summary>
                        /// Null or empty IFSC is left out of the JSON.
                        /// </summary>
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC))
                            {
                                return true;
                            }
                            else
                            {
                                return false;
                            }
                        }
						/// <summary>
						/// Always present in the output, as 0 when never assigned.
						/// </summary>
						public long AmtDeducted { get; set; }
					}
				}
				/// <summary>
				/// Groups one object per bucket together with the set-off totals and the remaining
				/// balances; each property is a reference that stays null until assigned.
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
					/// <summary>
					/// Holds one long per set-off bucket, seven in all: four Stcl and three Ltcl,
					/// the same seven names used by TotLossSetOffJson and LossRemainSetOffJson.
					/// </summary>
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
					/// Each In* class lists the set-offs from the other buckets but not its own;
					/// here StclSetoff15Per is the one missing. CurrYearIncome and CurrYrCapGain
					/// sit beside them.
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
					/// Carries all four Stcl set-offs but only the two Ltcl ones from the other
					/// buckets; LtclSetOff10Per, its own, is absent.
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
					/// <summary>
					/// Mirrors InLtcg10PerJson with LtclSetOff10Per present and LtclSetOff20Per,
					/// its own bucket, left out.
					/// </summary>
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
					/// <summary>
					/// All Stcl set-offs plus LtclSetOff10Per and LtclSetOff20Per, with no
					/// DTAA-rate Ltcl field of its own.
					/// </summary>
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
					/// Same seven fields as InLossSetOffJson; the values are not summed here and
					/// are stored as assigned.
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
					/// <summary>
					/// Same seven fields again; nothing in this class derives them from the totals.
					/// </summary>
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
				/// Eight wrapper objects, each holding only a DateRange, so the JSON nests one
				/// level deeper than the amounts themselves.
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
					/// <summary>
					/// Follows the same DateRange wrapper shape as the seven preceding properties.
					/// </summary>
					public VDATrnsfGainsUnder30PerJson VDATrnsfGainsUnder30Per { get; set; }

					public class ShortTermUnder15PerJson
					{
						public DateRangeTypeJson DateRange { get; set; }
					}
					public class ShortTermUnder30PerJson
					{
						public DateRangeTypeJson DateRange { get; set; }
					}
					public class ShortTermUnderAppRateJson
					{
						public DateRangeTypeJson DateRange { get; set; }
					}
					public class ShortTermUnderDTAARateJson
					{
						public DateRangeTypeJson DateRange { get; set; }
					}
					public class LongTermUnder10PerJson
					{
						public DateRangeTypeJson DateRange { get; set; }
					}
					public class LongTermUnder20PerJson
					{
						public DateRangeTypeJson DateRange { get; set; }
					}
					public class LongTermUnderDTAARateJson
					{
						public DateRangeTypeJson DateRange { get; set; }
					}
					public class VDATrnsfGainsUnder30PerJson
					{
						public DateRangeTypeJson DateRange { get; set; }
					}
					/// <summary>
					/// One shape shared by every wrapper above: five long buckets named Upto15Of6
					/// through Up16Of3To31Of3, each written as 0 when unset.
					/// </summary>
					public class DateRangeTypeJson
					{
						public long Upto15Of6 { get; set; }
						public long Up16Of6To15Of9 { get; set; }
						public long Up16Of9To15Of12 { get; set; }
						public long Up16Of12To15Of3 { get; set; }
						public long Up16Of3To31Of3 { get; set; }
					}
				}

				/// <summary>
				/// The details list is the only serialized property; TrnsfImmblPrprtyDtlsJson is
				/// just the element type.
				/// </summary>
				public class TrnsfImmblPrprtyJson
				{
					public class TrnsfImmblPrprtyDtlsJson
					{
						public string NameOfBuyer { get; set; }
						public string PANofBuyer { get; set; }
						/// <summary>
						/// A null or empty PANofBuyer is omitted, so an entry can carry no PAN key
						/// at all.
						/// </summary>
						public bool ShouldSerializePANofBuyer()
						{
							if (!string.IsNullOrEmpty(PANofBuyer))
							{
								return true;
							}
							else
							{
								return false;
							}
						}
						public string AaadhaarOfBuyer { get; set; }
						/// <summary>
						/// The property name is spelled AaadhaarOfBuyer, and the method must match
						/// it exactly for Newtonsoft to pick it up; empty values are omitted.
						/// </summary>
						public bool ShouldSerializeAaadhaarOfBuyer()
						{
							if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
							{
								return true;
							}
							else
							{
								return false;
							}
						}
						/// <summary>
						/// Stored as float, so the value written may differ slightly from a decimal
						/// typed in.
						/// </summary>
						public float PercentageShare { get; set; }
						public long Amount { get; set; }
						public string AddressOfProperty { get; set; }
						public string StateCode { get; set; }
						public long PinCode { get; set; }
                        /// <summary>
                        /// Initialised to "91" on construction, so an entry whose CountryCode is
                        /// never set still serializes that value.
                        /// </summary>
                        public string CountryCode { get; set; } = "91";
					}
					/// <summary>
					/// A null list leaves the key out entirely, whereas an empty list is written as
					/// [].
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
				}
				/// <summary>
				/// DeductSec48 is omitted when null; the four long fields are always written, 0 if
				/// unset.
				/// </summary>
				public class EquityOrUnitSec94TypeMFonSTTJson
				{
					public long FullConsideration { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public DeductSec48Json DeductSec48 { get; set; }
					public long BalanceCG { get; set; }
					public long LossSec94of7Or94of8 { get; set; }
					public long CapgainonAssets { get; set; }
				}

				/// <summary>
				/// TotalDedn is stored separately; nothing here adds AquisitCost, ImproveCost and
				/// ExpOnTrans to produce it.
				/// </summary>
				public class DeductSec48Json
				{
					public long AquisitCost { get; set; }
					public long ImproveCost { get; set; }
					public long ExpOnTrans { get; set; }
					public long TotalDedn { get; set; }
				}

				/// <summary>
				/// Each previous-year row keeps its years and section as strings and its amounts as
				/// longs.
				/// </summary>
				public class UnutilizedCgJson
				{
					public class UnutilizedCgPrvYrDtlsJson
					{
						public string PrvYrInWhichAsstTrnsfrd { get; set; }
						public string SectionClmd { get; set; }
						public string YrInWhichAssetAcq { get; set; }
						public long AmtUtilized { get; set; }
						public long AmtUnutilized { get; set; }
					}
					/// <summary>
					/// Omitted when null, written as [] when empty.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
				}

				/// <summary>
				/// Each element of SaleofLandBuildDtls is one sale with its own dates, amounts,
				/// exemptions and property transfer details.
				/// </summary>
				public class SaleofLandBuildJson
				{
					public class SaleofLandBuildStcgTypeJson
					{
						public string DateofPurchase { get; set; }
						/// <summary>
						/// Inverted form of the other checks: an empty or null DateofPurchase
						/// returns false, so the key is dropped.
						/// </summary>
						public bool ShouldSerializeDateofPurchase ()
						{
							if (string.IsNullOrEmpty(DateofPurchase))
							{
							  return false;
							}
							else
							{
							  return true;
							}
						}
                        public string DateofSale { get; set; }
                        /// <summary>
                        /// DateofSale is dropped when null or empty and written otherwise.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(DateofSale))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
						/// <summary>
						/// Consideration, cost and balance figures are independent stored longs;
						/// Balance and TotalDedn are not computed from the others here.
						/// </summary>
						public long FullConsideration { get; set; }
						public long PropertyValuation { get; set; }
						public long FullConsideration50C { get; set; }
						public long AquisitCost { get; set; }
						public long ImproveCost { get; set; }
						public long ExpOnTrans { get; set; }
						public long TotalDedn { get; set; }
						public long Balance { get; set; }
						public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
						public long CapgainonAssets { get; set; }
						/// <summary>
						/// Nested type whose list is omitted when null; slno is an int while the
						/// amounts are longs.
						/// </summary>
						public class CostOfImprovementsJson 
						{
							public class CostOfImprovementsDtlsJson
							{
								public int slno { get; set; }
								public long ImproveCost { get; set; }
								public string ImproveDate { get; set; }
								public long CostOfImpIndex { get; set; }
							}
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
						}
						/// <summary>
						/// Omitted when null, which keeps sales without buyer and property details
						/// free of an empty object.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
					}
					/// <summary>
					/// Carries no NullValueHandling attribute, so whether a null list is written
					/// depends on the serializer's settings.
					/// </summary>
					public List<SaleofLandBuildStcgTypeJson> SaleofLandBuildDtls { get; set; }
				}

				/// <summary>
				/// One row per treaty entry, mixing string codes with float rates.
				/// </summary>
				public class NRICgDTAAJson
				{
					public class NRIDTAADtlsJson
					{
						public long DTAAamt { get; set; }
						public string ItemNoincl { get; set; }
						public string CountryName { get; set; }
						public string CountryCodeExcludingIndia { get; set; }
						public string DTAAarticle { get; set; }
						/// <summary>
						/// The three rates are floats and are not compared or chosen between here;
						/// ApplicableRate is just another stored value.
						/// </summary>
						public float RateAsPerTreaty { get; set; }
						public string TaxRescertifiedFlag { get; set; }
						public string SecITAct { get; set; }
						public float RateAsPerITAct { get; set; }
						public float ApplicableRate { get; set; }
					}
					/// <summary>
					/// No null-handling attribute, so a null list follows the serializer's
					/// settings.
					/// </summary>
					public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
				}
				/// <summary>
				/// The details list is omitted when null, while ExemptionGrandTotal is always
				/// written and is not summed from the rows in this class.
				/// </summary>
				public class ExemptionOrDednUs54Json
				{
					public class ExemptionOrDednUs54DtlsJson
					{
						public string ExemptionSecCode { get; set; }
						public long ExemptionAmount { get; set; }
					}
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
					public long ExemptionGrandTotal { get; set; }
				}
			}
			public partial class ScheduleOSJson
			{
				/// <summary>
				/// Mostly nested objects and a few totals; only IncFrmOnGames has a null-omission
				/// attribute among them.
				/// </summary>
				public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
				public long TotOthSrcNoRaceHorse { get; set; }
				public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
				public long IncChargeableFrmOthSrc { get; set; }
				public IncFrmLotteryJson IncFrmLottery { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public IncFrmOnGamesJson IncFrmOnGames { get; set; }
				public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
				public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }
				public DividendIncUs115ACJson DividendIncUs115AC { get; set; }
				public DividendIncUs115A1aAJson DividendIncUs115A1aA { get; set; }
				public DividendIncUs115AD1iDivJson DividendIncUs115AD1iDiv { get; set; }
				public DividendDTAAJson DividendDTAA { get; set; }

				/// <summary>
				/// These four dividend classes each wrap a single DateRange of type
				/// DateRangeTypeOSJson.
				/// </summary>
				public class DividendIncUs115ACJson
				{
					public DateRangeTypeOSJson DateRange { get; set; }
				}
				public class DividendIncUs115A1aAJson
				{
					public DateRangeTypeOSJson DateRange { get; set; }
				}
				public class DividendIncUs115AD1iDivJson
				{
					public DateRangeTypeOSJson DateRange { get; set; }
				}
				public class DividendIncUs115A1aiJson
				{
					public DateRangeTypeOSJson DateRange { get; set; }
				}

				public partial class IncOthThanOwnRaceHorseJson
				{
					/// <summary>
					/// Flat long amounts, each written as 0 when unset; gross figures are not
					/// derived from their parts here.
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
					public long IncDisallwnExmpUs10 { get; set; }
					public long SumRecdPrYrBusTRU562xii { get; set; }
					public long AnyOtherIncome { get; set; }
					/// <summary>
					/// The row list has no null-handling attribute, but the OthersInc property
					/// holding this object is omitted when null.
					/// </summary>
					public class OthersIncJson
					{
						public class OthersIncDtlsJson
						{
							public string OthNatOfInc { get; set; }
							public long OthAmount { get; set; }
						}
						public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
					}
					/// <summary>
					/// Null OthersInc leaves no key in the output.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public OthersIncJson OthersInc { get; set; }
					public long IncChargeableSpecialRates { get; set; }
					public long LtryPzzlChrgblUs115BB { get; set; }
					public long IncChrgblUs115BBJ { get; set; }
					public long IncChrgblUs115BBE { get; set; }
					public long CashCreditsUs68 { get; set; }
					public long UnExplndInvstmntsUs69 { get; set; }
					public long UnExplndMoneyUs69A { get; set; }
					public long UnDsclsdInvstmntsUs69B { get; set; }
					public long UnExplndExpndtrUs69C { get; set; }
					public long AmtBrwdRepaidOnHundiUs69D { get; set; }
					public long OthersGross { get; set; }
					/// <summary>
					/// Omitted when null.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
					public long PassThrIncOSChrgblSplRate { get; set; }
					/// <summary>
					/// Rows pairing a description with an amount, where a zero amount is
					/// suppressed.
					/// </summary>
					public class PTIOthersGrossDtlsJson
					{
						public string SourceDescription { get; set; }
						public long SourceAmount { get; set; }
						/// <summary>
						/// Unlike the string checks above, this tests for a non-zero number: 0 is
						/// omitted, while -5 or 1200 are written.
						/// </summary>
						public bool ShouldSerializeSourceAmount()
						{
							if (SourceAmount != 0)
							{
								return true;
							}
							else
							{
								return false;
							}
						}
					}
					/// <summary>
					/// Omitted when null, written as [] when empty.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
					public partial class IncChargblSplRateOSJson
					{
						/// <summary>
						/// Single total held in its own object.
						/// </summary>
						public long TotalOSGrossChargblSplRate { get; set; }
					}
					/// <summary>
					/// The wrapper object is left out when null.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
					/// <summary>
					/// Three longs follow this reference and are written as 0 when unset.
					/// </summary>
					public DeductionsJson Deductions { get; set; }
					public long AmtNotDeductibleUs58 { get; set; }
					public long ProfitChargTaxUs59 { get; set; }
					public long BalanceNoRaceHorse { get; set; }
				}
			}
		}
	}
}

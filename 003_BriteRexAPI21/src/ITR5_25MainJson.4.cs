/*
 * Plain data classes nested under ITR5_25MainJson.ITRJson.ITR5Json, which Newtonsoft.Json maps to
 * and from nested JSON objects. Each property becomes a key with the same name, and each nested
 * class becomes an object or an array of objects. Amounts are held as long, so a key missing from
 * incoming JSON leaves the value at 0. Under default serializer settings every property is
 * written, zeros included, unless a NullValueHandling.Ignore attribute sees a null reference or a
 * ShouldSerialize method returns false. Totals are stored as supplied and nothing here derives
 * them from their parts, so whoever fills the objects must keep them consistent.
 */
using System.Collections.Generic;
using System.Security.Cryptography.X509Certificates;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class CorpScheduleBPJson
				{
					public partial class BusinessIncOthThanSpecJson
					{
						/// <summary>
						/// Nested object with no NullValueHandling attribute, so under default
						/// settings a null reference here is written as a JSON null rather than
						/// left out.
						/// </summary>
						public DepreciationAllowITAct32Json DepreciationAllowITAct32 { get; set; }

						/// <summary>
						/// Each long below holds one whole-number amount under its own key. The
						/// type allows negative values, and nothing in these classes limits sign or
						/// range.
						/// </summary>
						public long AdjustPLAfterDeprOthSpecInc { get; set; }

						public long AmtDebPLDisallowUs36 { get; set; }

						public long AmtDebPLDisallowUs37 { get; set; }

						public long AmtDebPLDisallowUs40 { get; set; }

						public long AmtDebPLDisallowUs40A { get; set; }

						public long AmtDebPLDisallowUs43B { get; set; }

						public long InterestDisAllowUs23SMEAct { get; set; }

						public long DeemIncUs41 { get; set; }

						public long DeemIncUs3380HHD80IA { get; set; }

						public long DeemIncUs32AC { get; set; }

						public long DeemIncUs32AD { get; set; }

						public long DeemIncUs33AB { get; set; }

						public long DeemIncUs33ABA { get; set; }

						public long DeemIncUs35ABA { get; set; }

						public long DeemIncUs35ABB { get; set; }

						public long DeemIncUs35AC { get; set; }

						public long DeemIncUs40A3A { get; set; }

						public long DeemIncUs33AC { get; set; }

						public long DeemIncUs72A { get; set; }

						public long DeemIncUs80HHD { get; set; }

						public long DeemIncUs80IA { get; set; }

						public long DeemIncUs43CA { get; set; }

						public long OthItemDisallowUs28To44DB { get; set; }

						public long AnyOthIncNotInclInExpDisallowPL { get; set; }

						public long SalaryExpDisallowPL { get; set; }

						public long BonusExpDisallowPL { get; set; }

						public long CommissionExpDisallowPL { get; set; }

						public long InterestExpDisallowPL { get; set; }

						public long OthersExpDisallowPL { get; set; }

						public long IncProfDecLossAccICDSAdj { get; set; }

						/// <summary>
						/// Stored as given and not summed from the amounts above it, so changing
						/// any of those fields leaves this value as it was.
						/// </summary>
						public long TotAfterAddToPLDeprOthSpecInc { get; set; }

						public long DeductUs32_1_iii { get; set; }

						public long DebPLUs35ExcessAmt { get; set; }

						public long AmtDisallUs40NowAllow { get; set; }

						public long AmtDisallUs43BNowAllow { get; set; }

						public long AnyOthAmtAllDeduct { get; set; }

						public long DecProfIncLossAccICDSAdj { get; set; }

						/// <summary>
						/// Like the other totals in this class, it is a plain stored value that the
						/// code never recalculates.
						/// </summary>
						public long TotDeductionAmts { get; set; }

						public long PLAftAdjDedBusOthThanSpec { get; set; }

						/// <summary>
						/// Typed as DeemedProfitBusUsJson, which is declared as a sibling class
						/// directly under CorpScheduleBPJson rather than nested inside this class.
						/// </summary>
						public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }

						public long NetPLAftAdjBusOthThanSpec { get; set; }

						public long NetPLBusOthThanSpec7A7B7C { get; set; }

						public long ChrgblIncUndrRule7 { get; set; }

						public long DeemedChrgblIncUndrRule7A { get; set; }

						public long DeemedChrgblIncUndrRule7B1 { get; set; }

						public long DeemedChrgblIncUndrRule7B1A { get; set; }

						public long DeemedChrgblIncUndrRule8 { get; set; }

						public long IncomeOtherThanRule { get; set; }

						public long BalIncDeemedFrmAgri { get; set; }

					}
				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class CorpScheduleBPJson
				{
					public partial class IncSpecifiedBusinessJson
					{
						/// <summary>
						/// Six scalar amounts and one optional list. Under default settings the
						/// scalars are always written, and the list is written only when it is not
						/// null.
						/// </summary>
						public long NetPLFrmSpecifiedBus { get; set; }

						public long AddSec28to44DB { get; set; }

						public long DedSec28to44DBOTDedSec35AD { get; set; }

						public long ProfitLossSpecifiedBusiness { get; set; }

						public long DedSec35AD { get; set; }

						public long ProfitLossSpecifiedBusFinal { get; set; }

						/// <summary>
						/// NullValueHandling.Ignore drops the key when the list is null, but an
						/// empty list is still written as []. Entries with the same text stay as
						/// separate elements, because List does no de-duplication.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }

						public partial class DedUs35ADSubSec5DtlsJson
						{
							/// <summary>
							/// Free text, not an amount. Only the list property carries the ignore
							/// setting, so a null string here is written as a JSON null.
							/// </summary>
							public string DedUs35ADSubSec5 { get; set; }

						}
					}
				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class CorpScheduleBPJson
				{
					public partial class SpecBusinessIncJson
					{
						/// <summary>
						/// Four amounts. AdjustedPLFrmSpecuBus is not computed from the other three
						/// in this class and holds whatever the caller sets.
						/// </summary>
						public long NetPLFrmSpecBus { get; set; }

						public long AdditionUs28to44DB { get; set; }

						public long DeductUs28to44DB { get; set; }

						public long AdjustedPLFrmSpecuBus { get; set; }

					}
				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class CorpScheduleBPJson
				{
					public partial class DeemedProfitBusUsJson
					{
						/// <summary>
						/// Eight Section amounts plus FirstSchTActOther, followed by a total.
						/// </summary>
						public long Section44AD { get; set; }

						public long Section44ADA { get; set; }

						public long Section44AE { get; set; }

						public long Section44B { get; set; }

						public long Section44BB { get; set; }

						public long Section44BBA { get; set; }

						public long Section44BBC { get; set; }

						public long Section44DA { get; set; }

						public long FirstSchTActOther { get; set; }

						/// <summary>
						/// Not derived from the nine amounts above it. If they are 100, 0, 50 and
						/// zeros, this field still reads 0 until a caller sets it.
						/// </summary>
						public long TotDeemedProfitBusUs { get; set; }

					}
				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class CorpScheduleBPJson
				{
					public partial class DepreciationAllowITAct32Json
					{
						/// <summary>
						/// Two component amounts and their total, always written, including when
						/// they are 0.
						/// </summary>
						public long DepreciationAllowUs32_1_ii { get; set; }

						public long DepreciationAllowUs32_1_i { get; set; }

						public long TotDeprAllowITAct { get; set; }

					}
				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class CorpScheduleBPJson
				{
					public partial class SchBpHeadsIncTypeJson
					{
						/// <summary>
						/// Has two keys, Dividend and OtherThanDividend, that
						/// SchBpHeadsIncTypeExpenseJson lacks. The two classes share their other
						/// six key names but are separate types, so one cannot be assigned where
						/// the other is expected.
						/// </summary>
						public long HouseProperty { get; set; }

						public long CapitalGains { get; set; }

						public long OtherSources { get; set; }

						public long Dividend { get; set; }

						public long OtherThanDividend { get; set; }

						public long UnderSec115BBF { get; set; }

						public long UnderSec115BBG { get; set; }

						public long UnderSec115BBH { get; set; }

					}
				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class CorpScheduleBPJson
				{
					public partial class SchBpHeadsIncTypeExpenseJson
					{
						/// <summary>
						/// Six keys, matching the income class above minus the two dividend keys.
						/// </summary>
						public long HouseProperty { get; set; }

						public long CapitalGains { get; set; }

						public long OtherSources { get; set; }

						public long UnderSec115BBF { get; set; }

						public long UnderSec115BBG { get; set; }

						public long UnderSec115BBH { get; set; }

					}
				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class CorpScheduleBPJson
				{
					public partial class ProfitFrmActCvrdJson
					{
						/// <summary>
						/// Five amounts, one per rule-named key, each written on every
						/// serialization.
						/// </summary>
						public long ProfitFrmActCvrdUndrRule7 { get; set; }

						public long ProfitFrmActCvrdUndrRule7A { get; set; }

						public long ProfitFrmActCvrdUndrRule7B1 { get; set; }

						public long ProfitFrmActCvrdUndrRule7B1A { get; set; }

						public long ProfitFrmActCvrdUndrRule8 { get; set; }

					}
				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class CorpScheduleBPJson
				{
					public partial class ProfitLossInclRefrdSecJson
					{
						/// <summary>
						/// Eight ProfitLossUs keys whose section suffixes match the Section keys of
						/// DeemedProfitBusUsJson, plus FirstSchITActOthr115B. Unlike that class, it
						/// has no total field.
						/// </summary>
						public long ProfitLossUs44AD { get; set; }

						public long ProfitLossUs44ADA { get; set; }

						public long ProfitLossUs44AE { get; set; }

						public long ProfitLossUs44B { get; set; }

						public long ProfitLossUs44BB { get; set; }

						public long ProfitLossUs44BBA { get; set; }

						public long ProfitLossUs44BBC { get; set; }

						public long ProfitLossUs44DA { get; set; }

						public long FirstSchITActOthr115B { get; set; }

					}
				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class CorpScheduleBPJson
				{
					public partial class IncCredPLJSon
					{
						/// <summary>
						/// Two share amounts, an optional detail object, and two further amounts.
						/// </summary>
						public long FirmShareInc { get; set; }

						public long AOPBOISharInc { get; set; }

						/// <summary>
						/// Left out of the output entirely when null. When it is present, its own
						/// nested list follows the same rule.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }

						public long OthExempInc { get; set; }

						public long TotExempInc { get; set; }

						public partial class OtherExmptIncDtlJson
						{
							/// <summary>
							/// A single name and amount pair held directly on the detail object,
							/// separate from the list of further pairs below it.
							/// </summary>
							public string OperatingDividendName { get; set; }

							public long OperatingDividendAmt { get; set; }

							/// <summary>
							/// Omitted when null. Each element carries a name and an amount, and
							/// the list's order is kept as written.
							/// </summary>
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }

							public partial class OtherExmptIncDtlsJSon
							{
								/// <summary>
								/// The name is free text. Its amount is not added into
								/// OperatingDividendAmt or into any total by this code.
								/// </summary>
								public string OperatingRevenueName { get; set; }

								public long OperatingRevenueAmt { get; set; }

							}
						}
					}
				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class ScheduleDPMJson
				{
					/// <summary>
					/// Plant and machinery figures grouped by rate. Each rate property points to a
					/// wrapper that holds one optional detail object.
					/// </summary>
					public PlantMachineryJSon PlantMachinery { get; set; }

					public partial class PlantMachineryJSon
					{
						/// <summary>
						/// Rate15, Rate30 and Rate40 share RateDtlsJSon, whose detail type is the
						/// fuller DepreciationDetailDPMJson declared directly in
						/// PlantMachineryJSon.
						/// </summary>
						public RateDtlsJSon Rate15 { get; set; }

						public RateDtlsJSon Rate30 { get; set; }

						public RateDtlsJSon Rate40 { get; set; }

						/// <summary>
						/// Rate45 has its own wrapper because C# name lookup inside Rate45DtlsJSon
						/// finds its nested DepreciationDetailDPMJson first. That is a shorter
						/// shape without the addition and half-rate keys, so using RateDtlsJSon
						/// here would change which keys are read and written.
						/// </summary>
						public Rate45DtlsJSon Rate45 { get; set; }

						public partial class RateDtlsJSon
						{
							/// <summary>
							/// Resolves to the DepreciationDetailDPMJson declared in
							/// PlantMachineryJSon, because the class of the same name nested in
							/// Rate45DtlsJSon is not in scope here. The key is omitted when null.
							/// </summary>
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public DepreciationDetailDPMJson DepreciationDetail { get; set; }
						}

						public partial class Rate45DtlsJSon
						{
							/// <summary>
							/// Resolves to the nested DepreciationDetailDPMJson below, not the one
							/// in PlantMachineryJSon.
							/// </summary>
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public DepreciationDetailDPMJson DepreciationDetail { get; set; }

							public partial class DepreciationDetailDPMJson
							{
								/// <summary>
								/// Thirteen amounts. Every key is written on each serialization
								/// except AdjustmentSec115BAC, which is written only when it is
								/// nonzero.
								/// </summary>
								public long WDVFirstDay { get; set; }

								/// <summary>
								/// A long is never null, so whether this key appears depends on the
								/// ShouldSerializeAdjustmentSec115BAC method that follows it.
								/// </summary>
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
								public long AdjustmentSec115BAC { get; set; }

								/// <summary>
								/// Newtonsoft.Json finds this method by the ShouldSerialize prefix
								/// plus the property name and skips the key when it returns false.
								/// A value of 0 is left out of the JSON, while 250 or -250 is
								/// written. On reading, a missing key leaves the property at 0, so
								/// the round trip keeps the value.
								/// </summary>
								public bool ShouldSerializeAdjustmentSec115BAC() { if (AdjustmentSec115BAC != 0) return true; return false; }

								/// <summary>
								/// Has no ShouldSerialize method, so it is written even when it is
								/// 0.
								/// </summary>
								[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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

						public partial class DepreciationDetailDPMJson
						{
							/// <summary>
							/// The fuller shape used by the 15, 30 and 40 percent rates. It has
							/// twenty-one amounts, including the addition, half-rate and
							/// additional-depreciation keys.
							/// </summary>
							public long WDVFirstDay { get; set; }

							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public long AdjustmentSec115BAC { get; set; }

							/// <summary>
							/// Follows the same rule as the Rate45 copy: only a nonzero value is
							/// written. The two copies are separate methods, so changing one leaves
							/// the other as it is.
							/// </summary>
							public bool ShouldSerializeAdjustmentSec115BAC() { if (AdjustmentSec115BAC != 0) return true; return false; }

							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public long Total { get; set; }

							/// <summary>
							/// This key, together with AdditionsLessThan180Days,
							/// RealizationPeriodDuringYear, HalfRateDeprAmt, DepreciationAtHalfRate
							/// and the three AddlnDepr keys, exists only in this shape and not in
							/// the Rate45 one.
							/// </summary>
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
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class ScheduleDOAJson
				{
					/// <summary>
					/// Land uses its own two-field detail type. Building, furniture, intangible
					/// asset and ship rates all share DepreciationDetailDOAJson, which is declared
					/// at this schedule's level.
					/// </summary>
					public LandJSon Land { get; set; }

					public BuildingJSon Building { get; set; }

					public FurniturefittingsJSon FurnitureFittings { get; set; }

					public IntangibleassetsJSon IntangibleAssets { get; set; }

					public ShipsJSon Ships { get; set; }

					public partial class LandJSon
					{
						/// <summary>
						/// Carries no NullValueHandling attribute, unlike the rate wrappers below,
						/// so a null reference here is written as a JSON null.
						/// </summary>
						public DepreciationDetailForLandJSon DepreciationDetail { get; set; }

						public partial class DepreciationDetailForLandJSon
						{
							public long WDVFirstDay { get; set; }

							/// <summary>
							/// Only opening and closing values are kept for land, with no addition,
							/// realization or depreciation keys.
							/// </summary>
							public long WDVLastDay { get; set; }

						}
					}

					public partial class BuildingJSon
					{
						/// <summary>
						/// Three wrapper classes with the same content but distinct types, each
						/// holding one optional DepreciationDetailDOAJson.
						/// </summary>
						public Rate5JSon Rate5 { get; set; }

						public Rate10JSon Rate10 { get; set; }

						public Rate40JSon Rate40 { get; set; }

						public partial class Rate5JSon
						{
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public DepreciationDetailDOAJson DepreciationDetail { get; set; }
						}

						public partial class Rate10JSon
						{
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public DepreciationDetailDOAJson DepreciationDetail { get; set; }
						}

						public partial class Rate40JSon
						{
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public DepreciationDetailDOAJson DepreciationDetail { get; set; }
						}
					}

					public partial class FurniturefittingsJSon
					{
						/// <summary>
						/// This Rate10JSon is a different type from BuildingJSon.Rate10JSon despite
						/// the shared name, so an instance of one cannot be assigned to the other.
						/// </summary>
						public Rate10JSon Rate10 { get; set; }

						public partial class Rate10JSon
						{
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public DepreciationDetailDOAJson DepreciationDetail { get; set; }
						}
					}

					public partial class IntangibleassetsJSon
					{
						/// <summary>
						/// A single rate wrapper for this category, with the same content as the
						/// building wrappers.
						/// </summary>
						public Rate25JSon Rate25 { get; set; }

						public partial class Rate25JSon
						{
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public DepreciationDetailDOAJson DepreciationDetail { get; set; }
						}
					}

					public partial class ShipsJSon
					{
						/// <summary>
						/// A single rate wrapper again, nested here and so distinct from every
						/// other rate class.
						/// </summary>
						public Rate20JSon Rate20 { get; set; }

						public partial class Rate20JSon
						{
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public DepreciationDetailDOAJson DepreciationDetail { get; set; }
						}
					}

					public partial class DepreciationDetailDOAJson
					{
						/// <summary>
						/// Compared with the plant and machinery shape, it has no
						/// AdjustmentSec115BAC, no Total and no additional-depreciation keys, and
						/// all sixteen amounts are always written.
						/// </summary>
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
				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class ScheduleDEPJson
				{
					/// <summary>
					/// Typed as SummaryfromdeprschJSon, a sibling class declared directly under
					/// ITR5Json rather than nested in this schedule.
					/// </summary>
					public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }

				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class SummaryfromdeprschJSon
				{
					/// <summary>
					/// Plant and buildings get objects broken down by rate, while furniture,
					/// intangible assets and ships are single amounts.
					/// </summary>
					public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }

					public BuildingsummaryJSon BuildingSummary { get; set; }

					public long FurnitureSummary { get; set; }

					public long IntangibleAssetSummary { get; set; }

					public long ShipsSummary { get; set; }

					/// <summary>
					/// Stored as supplied. It is not summed here from the block totals or the
					/// single amounts.
					/// </summary>
					public long TotalDepreciation { get; set; }

				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class PlantmachinerysummaryJSon
				{
					/// <summary>
					/// Four block totals whose rates match the Rate15 to Rate45 properties of
					/// PlantMachineryJSon, plus TotPlntMach, which is also stored rather than
					/// computed.
					/// </summary>
					public long DeprBlockTot15Percent { get; set; }

					public long DeprBlockTot30Percent { get; set; }

					public long DeprBlockTot40Percent { get; set; }

					public long DeprBlockTot45Percent { get; set; }

					public long TotPlntMach { get; set; }

				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class BuildingsummaryJSon
				{
					/// <summary>
					/// Block totals whose rates match the Rate5, Rate10 and Rate40 properties of
					/// BuildingJSon, plus a stored total.
					/// </summary>
					public long DeprBlockTot5Percent { get; set; }

					public long DeprBlockTot10Percent { get; set; }

					public long DeprBlockTot40Percent { get; set; }

					public long TotBuildng { get; set; }

				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class ScheduleDCGJson
				{
					/// <summary>
					/// Uses the CG summary types, which give the same JSON keys as the DEP summary
					/// except for the two object keys ending in CG.
					/// </summary>
					public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }

				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class SummaryfromdeprschcgJSon
				{
					/// <summary>
					/// Distinct types from those used by ScheduleDEPJson, so a DEP summary object
					/// cannot be assigned here even though the amounts match key for key.
					/// </summary>
					public PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }

					public BuildingsummarycgJSon BuildingSummaryCG { get; set; }

					public long FurnitureSummary { get; set; }

					public long IntangibleAssetSummary { get; set; }

					public long ShipsSummary { get; set; }

					public long TotalDepreciation { get; set; }

				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class PlantmachinerysummarycgJSon
				{
					/// <summary>
					/// Same five keys as PlantmachinerysummaryJSon, declared as a separate class.
					/// </summary>
					public long DeprBlockTot15Percent { get; set; }

					public long DeprBlockTot30Percent { get; set; }

					public long DeprBlockTot40Percent { get; set; }

					public long DeprBlockTot45Percent { get; set; }

					public long TotPlntMach { get; set; }

				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class BuildingsummarycgJSon
				{
					/// <summary>
					/// Same four keys as BuildingsummaryJSon, declared as a separate class.
					/// </summary>
					public long DeprBlockTot5Percent { get; set; }

					public long DeprBlockTot10Percent { get; set; }

					public long DeprBlockTot40Percent { get; set; }

					public long TotBuildng { get; set; }

				}
			}
		}
	}
}

 namespace BriteRex.API21
{
	public partial class ITR5_25MainJson
	{
		public partial class ITRJson
		{

			public partial class ITR5Json
			{
				public partial class ScheduleESRJson
				{
					/// <summary>
					/// The only member of this schedule. It nests one more object per section.
					/// </summary>
					public DeductionUs35JSon DeductionUs35 { get; set; }

					public partial class DeductionUs35JSon
					{
						/// <summary>
						/// Each section wrapper holds only DeductUs35, so the JSON goes one level
						/// deeper, as in {"Section35_1_i":{"DeductUs35":{...}}}.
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
						/// Held directly as a Totus35JSon with no section wrapper around it.
						/// </summary>
						public Totus35JSon TotUs35 { get; set; }

						public partial class Section35_1_IJSon
						{
							/// <summary>
							/// The nine section wrappers are distinct types with identical content,
							/// and none carries a NullValueHandling attribute, so null members are
							/// written as JSON nulls.
							/// </summary>
							public Deductus35JSon DeductUs35 { get; set; }

						}

						public partial class Section35_1_IiJSon
						{
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_1_IiaJSon
						{
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_1_IiiJSon
						{
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_1_IvJSon
						{
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_2AAJSon
						{
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_2ABJSon
						{
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_CCCJSon
						{
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_CCDJSon
						{
							public Deductus35JSon DeductUs35 { get; set; }
						}

					}
				}
			}
		}
	}
}

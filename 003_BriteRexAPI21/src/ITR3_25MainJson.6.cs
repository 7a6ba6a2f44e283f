/*
 * Data classes that Newtonsoft.Json turns into and reads from JSON for three schedules:
 * other-sources income (ScheduleOSJSon), current-year loss set-off (ScheduleCYLAJSon) and
 * brought-forward loss set-off (ScheduleBFLAJSon). They hold values only and compute nothing, so
 * totals and balances are whatever the caller assigns. Output size is trimmed in two ways: a
 * NullValueHandling.Ignore attribute leaves a null object or list out, and a ShouldSerializeX
 * method, found by Newtonsoft's naming convention, leaves X out when it returns false. Members
 * with neither are written every time, so a null reference becomes an explicit JSON null.
 */
using System.Collections.Generic;

using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
	public partial class ITR3_25MainJson
	{
		public partial class ITRJSon
		{
			public partial class ScheduleOSJSon
			{

				/// <summary>
				/// Because of Ignore, a null reference here and on the next four properties leaves
				/// its key out of the JSON instead of writing null.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DividendIncUs115ACJson DividendIncUs115AC { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DividendIncUs115ACAJson DividendIncUs115ACA { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DividendIncUs115AD1iJson DividendIncUs115AD1i { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public NOT89AJson NOT89A { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DividendDTAAJSon DividendDTAA { get; set; }

				/// <summary>
				/// Long members of this class are value types, so without a ShouldSerialize method
				/// they are written even when 0, unless serializer settings elsewhere say
				/// otherwise.
				/// </summary>
				public class IncOthThanOwnRaceHorseJson
				{
					//5a
					public long GrossIncChrgblTaxAtAppRate { get; set; }

					/// <summary>
					/// Amounts are held as long, so they carry no fractional part and any rounding
					/// has to happen before assignment.
					/// </summary>
					public long DividendGross { get; set; }
					public long DividendOthThan22e { get; set; }
					public long Dividend22e { get; set; }
					public long Dividend22f { get; set; }

					public long InterestGross { get; set; }
					public long IntrstFrmSavingBank { get; set; }
					public long IntrstFrmTermDeposit { get; set; }
					public long IntrstFrmIncmTaxRefund { get; set; }

					public long NatofPassThrghIncome { get; set; }
					public long IntrstSec10XIFirstProviso { get; set; }
					public long IntrstSec10XISecondProviso { get; set; }
					public long IntrstSec10XIIFirstProviso { get; set; }
					public long IntrstSec10XIISecondProviso { get; set; }

					public long IntrstFrmOthers { get; set; }
					public long RentFromMachPlantBldgs { get; set; }

					//562
					public long Tot562x { get; set; }
					public long Aggrtvaluewithoutcons562x { get; set; }
					public long Immovpropwithoutcons562x { get; set; }
					public long Immovpropinadeqcons562x { get; set; }
					public long Anyotherpropwithoutcons562x { get; set; }
					public long Anyotherpropinadeqcons562x { get; set; }

					public long FamilyPension { get; set; }
					public long IncomeNotified89AOS { get; set; }

					/// <summary>
					/// Ignore drops only a null list: an empty list is still written as [], so a
					/// caller that wants the key gone must leave the list null.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { get; set; }

					public long IncomeNotifiedOther89AOS { get; set; }
					public long IncomeNotifiedPrYr89AOS { get; set; }

					public long SumRecdPrYrBusTRU562xii { get; set; }
					public long SumRecdPrYrLifIns562xiii { get; set; }
					public long AnyOtherIncome { get; set; }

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

					/// <summary>
					/// When null, the whole TaxAccumulatedBalRecPF block is left out.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }

					public long OthersGross { get; set; }
					/// <summary>
					/// The same null-versus-empty rule applies to OthersGrossDtls: null omits the
					/// key, while an empty list writes [].
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
					public long PassThrIncOSChrgblSplRate { get; set; }

					/// <summary>
					/// PTIOthersGrossDtls and IncChargblSplRateOS are also omitted when null.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }

					//6a1Cii1Ciii
					public DeductionsJSon Deductions { get; set; }
					public long AmtNotDeductibleUs58 { get; set; }
					/// <summary>
					/// Newtonsoft calls this before writing AmtNotDeductibleUs58 and omits the key
					/// when it returns false, which happens only for 0; negative values are still
					/// written. On reading the method is not used, so a missing key leaves the
					/// default 0 and round-trips unchanged.
					/// </summary>
					public bool ShouldSerializeAmtNotDeductibleUs58()
					{
						if (AmtNotDeductibleUs58 != 0)
							return true;
						return false;
					}
					public long ProfitChargTaxUs59 { get; set; }
					/// <summary>
					/// The same zero rule for ProfitChargTaxUs59: for example, 0 produces no key
					/// and 250 is written as 250.
					/// </summary>
					public bool ShouldSerializeProfitChargTaxUs59()
					{
						if (ProfitChargTaxUs59 != 0)
							return true;
						return false;
					}
					public long Increliefus89AOS { get; set; }

					public long BalanceNoRaceHorse { get; set; }

					/// <summary>
					/// Per-year detail rows plus two totals; nothing here sums the rows into
					/// TotalIncomeBenefit or TotalTaxBenefit, so the values are written exactly as
					/// set.
					/// </summary>
					public class TaxAccumulatedBalRecPFJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
						public long TotalIncomeBenefit { get; set; }

						public long TotalTaxBenefit { get; set; }
						public class TaxAccmltdBalRecPFDtlsJson
						{
							/// <summary>
							/// AssessmentYear is free text with no format check here, and it is
							/// written as given, null included.
							/// </summary>
							public string AssessmentYear { get; set; }

							public long IncomeBenefit { get; set; }

							public long TaxBenefit { get; set; }

						}
					}

					/// <summary>
					/// OthersGrossDtlsJson and PTIOthersGrossDtlsJson have the same two members but
					/// are separate types, so an item of one cannot be put into the other's list.
					/// </summary>
					public class OthersGrossDtlsJson
					{
						public string SourceDescription { get; set; }


						public long SourceAmount { get; set; }

					}

					/// <summary>
					/// A total plus an optional treaty block; nothing here derives
					/// TotalAmtTaxUsDTAASchOs from the rows in NRIOsDTAA.
					/// </summary>
					public class IncChargblSplRateOSJson
					{
						public long TotalAmtTaxUsDTAASchOs { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public NRIOsDTAAJson NRIOsDTAA { get; set; }
						public class NRIOsDTAAJson
						{
							[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
							public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
							/// <summary>
							/// One treaty row per item; its string members have no null handling,
							/// so an unset string is written as null.
							/// </summary>
							public class NRIDTAADtlsSchOSJson
							{
								public long DTAAamt { get; set; }


								public string NatureOfIncome { get; set; }


								public string CountryName { get; set; }


								public string CountryCodeExcludingIndia { get; set; }


								public string DTAAarticle { get; set; }

								/// <summary>
								/// The three rates are double, so unlike the long amounts they can
								/// carry fractions; nothing here picks ApplicableRate from
								/// RateAsPerTreaty or RateAsPerITAct.
								/// </summary>
								public double RateAsPerTreaty { get; set; }

								public string TaxRescertifiedFlag { get; set; }

								public string ItemNoincl { get; set; }

								public double RateAsPerITAct { get; set; }

								public double ApplicableRate { get; set; }
							}
						}
					}

					public class PTIOthersGrossDtlsJson
					{
						public string SourceDescription { get; set; }


						public long SourceAmount { get; set; }
					}

					//6a1Cii1Ciii
					public class DeductionsJSon
					{
						/// <summary>
						/// TotDeductions is stored on its own and is not computed from the five
						/// fields above, so keeping it in step is the caller's job.
						/// </summary>
						public long Expenses { get; set; }
						public long UsrIntExp57 { get; set; }
						public long IntExp57 { get; set; }
						public long DeductionUs57iia { get; set; }
						public long Depreciation { get; set; }
						public long TotDeductions { get; set; }
					}
				}

				/// <summary>
				/// Repeats the two zero-suppressed properties of IncOthThanOwnRaceHorseJson;
				/// BalanceOwnRaceHorse is stored, not derived from Receipts and DeductSec57.
				/// </summary>
				public class IncFromOwnHorseJson
				{
					public long Receipts { get; set; }
					public long DeductSec57 { get; set; }
					public long AmtNotDeductibleUs58 { get; set; }
					/// <summary>
					/// Returns false only for 0, so a zero AmtNotDeductibleUs58 leaves no key in
					/// the JSON.
					/// </summary>
					public bool ShouldSerializeAmtNotDeductibleUs58()
					{
						if (AmtNotDeductibleUs58 != 0)
							return true;
						return false;
					}
					public long ProfitChargTaxUs59 { get; set; }
					/// <summary>
					/// Same zero rule for ProfitChargTaxUs59.
					/// </summary>
					public bool ShouldSerializeProfitChargTaxUs59()
					{
						if (ProfitChargTaxUs59 != 0)
							return true;
						return false;
					}

					public long BalanceOwnRaceHorse { get; set; }

				}

				/// <summary>
				/// DateRange uses DateRangeTypeOSJson with no Ignore attribute, so a null range is
				/// written as null.
				/// </summary>
				public class IncFrmLotteryJson
				{
					public DateRangeTypeOSJson DateRange { get; set; }

				}
				/// <summary>
				/// Unlike the lottery class, this uses DateRangeTypeJson and omits a null range.
				/// </summary>
				public class IncFrmOnGamesJson
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public DateRangeTypeJson DateRange { get; set; }

				}

				/// <summary>
				/// These wrappers each hold just one DateRange of type DateRangeTypeOSJson with no
				/// null handling. Having a distinct type for each lets each schedule property have
				/// a type of its own.
				/// </summary>
				public class DividendIncUs115BBDAJson
				{
					public DateRangeTypeOSJson DateRange { get; set; }
				}
				public class DividendIncUs115BBDAaiiiJson
				{
					public DateRangeTypeOSJson DateRange { get; set; }
				}
				public class DividendIncUs115A1aiJson
				{
					public DateRangeTypeOSJson DateRange { get; set; }
				}
				public class DividendIncUs115ACJson
				{
					public DateRangeTypeOSJson DateRange { get; set; }
				}

				/// <summary>
				/// The one wrapper in this group built on DateRangeTypeJson, and its DateRange is
				/// omitted when null.
				/// </summary>
				public class DividendIncUs115A1aAJson
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public DateRangeTypeJson DateRange { get; set; }
				}

				public class DividendIncUs115ACAJson
				{
					public DateRangeTypeOSJson DateRange { get; set; }
				}

				public class DividendIncUs115AD1iJson
				{
					public DateRangeTypeOSJson DateRange { get; set; }
				}

				public class NOT89AJson
				{
					public DateRangeTypeOSJson DateRange { get; set; }
				}

				public class DividendDTAAJSon
				{
					public DateRangeTypeOSJson DateRange { get; set; }
				}
			}
			/// <summary>
			/// Every income-head property holds the same IncCYLAJson shape under the key IncCYLA.
			/// The three summary blocks at the end are filled separately and are not computed from
			/// the heads.
			/// </summary>
			public class ScheduleCYLAJSon
			{
				public string CYLAEditFlag { get; set; }
				/// <summary>
				/// Returns false for null or "", so the key is dropped then; any other text, even
				/// whitespace, is written.
				/// </summary>
				public bool ShouldSerializeCYLAEditFlag()
				{
					if (string.IsNullOrEmpty(CYLAEditFlag))
						return false;
					return true;
				}
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public SalaryJSon Salary { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public HPJSon HP { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public SpeculativeIncJSon SpeculativeInc { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public SpecifiedIncJSon SpecifiedInc { get; set; }

				//15% of Capital Gain
				public STCG15PerJson STCG15Per { get; set; }

				//20% of Capital Gain
				public STCG20PerJson STCG20Per { get; set; }

				//30% of Capital Gain
				public STCG30PerJson STCG30Per { get; set; }

				/// <summary>
				/// Like the three capital-gain properties above, these have no Ignore attribute and
				/// are written as explicit nulls when unset, unlike Salary through SpecifiedInc.
				/// </summary>
				public STCGAppRateJson STCGAppRate { get; set; }

				public STCGDTAARateJson STCGDTAARate { get; set; }

				public LTCG10PerJson LTCG10Per { get; set; }

				public LTCG12_5PerJson LTCG12_5Per { get; set; }

				public LTCG20PerJson LTCG20Per { get; set; }

				public LTCGDTAARateJson LTCGDTAARate { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public OthSrcRaceHorseJson OthSrcRaceHorse { get; set; }

				/// <summary>
				/// IncOSDTAA has no Ignore attribute here, while the property of the same name in
				/// ScheduleBFLAJSon does, so a null is written here but omitted there.
				/// </summary>
				public IncOSDTAAJson IncOSDTAA { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public TotalCurYrJson TotalCurYr { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public TotalLossSetOffJson TotalLossSetOff { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

				/// <summary>
				/// From here to IncOSDTAAJson, each class only wraps one IncCYLAJson under the key
				/// IncCYLA, giving each head its own type name.
				/// </summary>
				public class SalaryJSon
				{
					public IncCYLAJson IncCYLA { get; set; }
				}

				public class HPJSon
				{
					public IncCYLAJson IncCYLA { get; set; }
				}

				public class BusProfExclSpecProfJson
				{
					public IncCYLAJson IncCYLA { get; set; }
				}

				public class SpeculativeIncJSon
				{
					public IncCYLAJson IncCYLA { get; set; }
				}

				public class SpecifiedIncJSon
				{
					public IncCYLAJson IncCYLA { get; set; }
				}

				//15% of Capital Gain
				public class STCG15PerJson
				{
					public IncCYLAJson IncCYLA { get; set; }
				}

				//20% of Capital Gain
				public class STCG20PerJson
				{
					public IncCYLAJson IncCYLA { get; set; }
				}

				//30% of Capital Gain
				public class STCG30PerJson
				{
					public IncCYLAJson IncCYLA { get; set; }
				}

				public class STCGAppRateJson
				{
					public IncCYLAJson IncCYLA { get; set; }
				}

				public class STCGDTAARateJson
				{
					public IncCYLAJson IncCYLA { get; set; }
				}

				public class LTCG10PerJson
				{
					public IncCYLAJson IncCYLA { get; set; }
				}

				public class LTCG12_5PerJson
				{
					public IncCYLAJson IncCYLA { get; set; }
				}

				public class LTCG20PerJson
				{
					public IncCYLAJson IncCYLA { get; set; }
				}

				public class LTCGDTAARateJson
				{
					public IncCYLAJson IncCYLA { get; set; }
				}
				public class OthSrcExclRaceHorseJson
				{
					public IncCYLAJson IncCYLA { get; set; }
				}
				public class OthSrcRaceHorseJson
				{
					public IncCYLAJson IncCYLA { get; set; }
				}

				public class IncOSDTAAJson
				{
					public IncCYLAJson IncCYLA { get; set; }
				}

				/// <summary>
				/// Three long totals with no suppression, always written even when 0.
				/// </summary>
				public class TotalCurYrJson
				{
					public long TotHPlossCurYr { get; set; }


					public long TotBusLoss { get; set; }


					public long TotOthSrcLossNoRaceHorse { get; set; }
				}

				/// <summary>
				/// Carries a head's income before set-off, the loss amounts set off against it, and
				/// the result. For example, with HPlossCurYrSetoff 0 and BusLossSetoff 5000, the
				/// JSON holds BusLossSetoff but no HPlossCurYrSetoff key, while both income fields
				/// are written even at 0. IncOfCurYrAfterSetOff is stored, not derived here.
				/// </summary>
				public class IncCYLAJson
				{
					public long IncOfCurYrUnderThatHead { get; set; }

					public long HPlossCurYrSetoff { get; set; }
					/// <summary>
					/// Returns false only for 0, so an unused set-off column is left out of the
					/// JSON.
					/// </summary>
					public bool ShouldSerializeHPlossCurYrSetoff()
					{
						if (HPlossCurYrSetoff != 0)
							return true;
						return false;
					}
					public long BusLossSetoff { get; set; }
					/// <summary>
					/// Same zero rule for BusLossSetoff.
					/// </summary>
					public bool ShouldSerializeBusLossSetoff()
					{
						if (BusLossSetoff != 0)
							return true;
						return false;
					}
					public long OthSrcLossNoRaceHorseSetoff { get; set; }
					/// <summary>
					/// Same zero rule for OthSrcLossNoRaceHorseSetoff.
					/// </summary>
					public bool ShouldSerializeOthSrcLossNoRaceHorseSetoff()
					{
						if (OthSrcLossNoRaceHorseSetoff != 0)
							return true;
						return false;
					}

					public long IncOfCurYrAfterSetOff { get; set; }
				}

				/// <summary>
				/// Totals of the set-off columns, always written; nothing here checks them against
				/// the per-head values.
				/// </summary>
				public class TotalLossSetOffJson
				{
					public long TotHPlossCurYrSetoff { get; set; }


					public long TotBusLossSetoff { get; set; }


					public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
				}

				/// <summary>
				/// Loss balances left after set-off, always written even when 0.
				/// </summary>
				public class LossRemAftSetOffJson
				{
					public long BalHPlossCurYrAftSetoff { get; set; }

					public long BalBusLossAftSetoff { get; set; }

					public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
				}

			}
			public partial class ScheduleBFLAJSon
			{
				public string BFLAEditFlag { get; set; }
				/// <summary>
				/// Same rule as CYLAEditFlag: null or "" omits the key, and any other string is
				/// written.
				/// </summary>
				public bool ShouldSerializeBFLAEditFlag()
				{
					if (string.IsNullOrEmpty(BFLAEditFlag))
						return false;
					return true;
				}
				/// <summary>
				/// Salary has no Ignore attribute, so null is written as null. SalaryJSon here is
				/// the nested class below, not ScheduleCYLAJSon.SalaryJSon, and it has a different
				/// shape.
				/// </summary>
				public SalaryJSon Salary { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public HPBFLAJSon HP { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public SpeculativeIncBFLAJSon SpeculativeInc { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public SpecifiedIncBFLAJSon SpecifiedInc { get; set; }

				//15% of Capital Gain
				public STCG15PerBFLAJSon STCG15Per { get; set; }

				//20% of Capital Gain
				public STCG20PerBFLAJSon STCG20Per { get; set; }

				//30% of Capital Gain
				public STCG30PerBGLAJson STCG30Per { get; set; }

				public STCGAppRateBFLAJson STCGAppRate { get; set; }

				public STCGDTAARateBFLAJson STCGDTAARate { get; set; }

				public LTCG10PerBFLAJson LTCG10Per { get; set; }

				public LTCG12_5PerBFLAJson LTCG12_5Per { get; set; }

				public LTCG20PerBFLAJson LTCG20Per { get; set; }

				public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public OthSrcRaceHorseBFLAJson OthSrcRaceHorse { get; set; }

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public IncOSDTAAJson IncOSDTAA { get; set; }

				/// <summary>
				/// TotalBFLossSetOff has no attribute, so it is written as null when unset;
				/// IncomeOfCurrYrAftCYLABFLA is always written.
				/// </summary>
				public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }

				public long IncomeOfCurrYrAftCYLABFLA { get; set; }


				public class SalaryJSon
				{
					public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }

					/// <summary>
					/// Holds the figure carried from CYLA and the figure after brought-forward
					/// set-off; the second is stored, not computed from the first.
					/// </summary>
					public class SalaryOthSrcIncBFLAJson
					{
						public long IncOfCurYrUndHeadFromCYLA { get; set; }

						public long IncOfCurYrAfterSetOffBFLosses { get; set; }
					}
				}

				/// <summary>
				/// HPBFLAJSon and the class below each wrap one IncBFLAJSon under the key IncBFLA.
				/// </summary>
				public class HPBFLAJSon
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}

				public class BusProfExclSpecProfBFLAJSon
				{
					public IncBFLAJSon IncBFLA { get; set; }
				}
			}
		}
	}
}

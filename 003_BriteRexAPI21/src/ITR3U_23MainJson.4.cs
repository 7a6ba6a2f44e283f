/*
 * Declares the object shapes that Json.NET reads and writes for several return sections: quantity
 * details, salaries, house property and business income, each nested inside ITRJSon so its place
 * in the class tree sets its place in the JSON. Callers fill the properties and pass the root
 * object to the serializer. Nothing here computes a total, so values such as TotalGrossSalary or
 * IncomeOfHP are written exactly as set. Output is trimmed in two ways: properties marked
 * NullValueHandling.Ignore drop out when null, and ShouldSerialize methods drop numbers equal to
 * zero or strings that are null or empty. Property names become JSON keys as spelled, except the
 * two mapped to 115BBH.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
	public partial class ITR3U_23MainJson
    {
		#region ITR Json
		public partial class ITRJSon
		{
			public partial class PARTA_QDJSon
			{
				public partial class ManfactrconcernJSon
				{
					public partial class FinishrbyprodJSon
					{
					}
				}

				/// <summary>
				/// Holds one item's stock movement row. PrevYrConsum, PrevyrManfact, yldFinisProd
				/// and PercentYld are left out of the JSON when zero, while OpeningStock,
				/// PurchaseQty, SaleQty, ClgStock and AnyShortExces have no such check; a row with
				/// PercentYld 0 and SaleQty 0 yields "SaleQty":0 and no PercentYld key. ClgStock is
				/// not derived from the other quantities here.
				/// </summary>
				public class QuantitDetJson
				{
					public string ItemName { get; set; }
					public string UnitOfMeasure { get; set; }
					public Int64 OpeningStock { get; set; }
					public Int64 PurchaseQty { get; set; }
					public Int64 PrevYrConsum { get; set; }
					/// <summary>
					/// Json.NET finds this method by its name, ShouldSerialize plus the exact
					/// property name, and skips PrevYrConsum when it returns false; renaming the
					/// property without the method silently turns the omission off. Only exact zero
					/// is tested, so negative values are still written.
					/// </summary>
					public bool ShouldSerializePrevYrConsum()
					{
						if (this.PrevYrConsum == 0)
							return false;
						else
							return true;
					}
					public Int64 PrevyrManfact { get; set; }
					public bool ShouldSerializePrevyrManfact()
					{
						if (this.PrevyrManfact == 0)
							return false;
						else
							return true;
					}
					public Int64 SaleQty { get; set; }
					public Int64 ClgStock { get; set; }
					/// <summary>
					/// The JSON key keeps the lowercase y because the property name is used as the
					/// key unchanged.
					/// </summary>
					public Int64 yldFinisProd { get; set; }
					public bool ShouldSerializeyldFinisProd()
					{
						if (this.yldFinisProd == 0)
							return false;
						else
							return true;
					}
					/// <summary>
					/// Holds whole numbers only; casting a fractional yield such as 87.5 to Int64
					/// truncates it to 87.
					/// </summary>
					public Int64 PercentYld { get; set; }
					public bool ShouldSerializePercentYld()
					{
						if (this.PercentYld == 0)
							return false;
						else
							return true;
					}
					public Int64 AnyShortExces { get; set; }
				}
			}

			/// <summary>
			/// Salary schedule: a list of employers in Salaries, followed by totals that are plain
			/// stored values with no arithmetic linking them to the list, so NetSalary or
			/// TotIncUnderHeadSalaries must be kept consistent by whoever fills them.
			/// </summary>
			public class ScheduleSJson
			{
				/// <summary>
				/// One employer entry. The nested classes describe its sub-objects, and the
				/// employer's own fields come at the end of the class. AddressDetail and Salarys
				/// drop out when null, so an entry can be sent with only the name fields.
				/// </summary>
				public class SalariesJson
				{
					/// <summary>
					/// Breakdown of one employer's pay. Each amount has an optional companion
					/// object or list with its details that is omitted when null, while the amounts
					/// themselves are written even when zero.
					/// </summary>
					public class SalarysJson
					{
						public Int64 GrossSalary { get; set; }
						public Int64 Salary { get; set; }


						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public NatureOfSalaryJson NatureOfSalary { get; set; }
						public Int64 ValueOfPerquisites { get; set; }


						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public NatureOfPerquisitesJson NatureOfPerquisites { get; set; }
						public Int64 ProfitsinLieuOfSalary { get; set; }


						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public NatureOfProfitInLieuOfSalaryJson NatureOfProfitInLieuOfSalary { get; set; }
						public Int64 IncomeNotified89A { get; set; }


						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
						public Int64 IncomeNotifiedOther89A { get; set; }
						public Int64 IncomeNotifiedPrYr89A { get; set; }
					}

					/// <summary>
					/// Each of the three Nature classes nests its own OthersIncDtlsJson. They share
					/// a shape but are distinct types, so a list built for one cannot be assigned
					/// to another's OthersIncDtls without copying the items.
					/// </summary>
					public class NatureOfSalaryJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
						public class OthersIncDtlsJson
						{
							public string NatureDesc { get; set; }
							public string OthNatOfInc { get; set; }
							public bool ShouldSerializeOthNatOfInc()
							{
								// IsNullOrEmpty drops both null and "", but a whitespace-only
								// string such as " " is still written.
								if (string.IsNullOrEmpty(this.OthNatOfInc))
									return false;
								else
									return true;
							}
							public Int64 OthAmount { get; set; }
						}
					}

					public class NatureOfPerquisitesJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
						public class OthersIncDtlsJson
						{
							public string NatureDesc { get; set; }
							public string OthNatOfInc { get; set; }
							public bool ShouldSerializeOthNatOfInc()
							{
								if (string.IsNullOrEmpty(this.OthNatOfInc))
									return false;
								else
									return true;
							}
							public Int64 OthAmount { get; set; }
						}
					}

					public class NatureOfProfitInLieuOfSalaryJson
					{
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
						public class OthersIncDtlsJson
						{
							public string NatureDesc { get; set; }
							public string OthNatOfInc { get; set; }
							public bool ShouldSerializeOthNatOfInc()
							{
								if (string.IsNullOrEmpty(this.OthNatOfInc))
									return false;
								else
									return true;
							}
							public Int64 OthAmount { get; set; }
						}
					}
					public string NameOfEmployer { get; set; }
					public string NatureOfEmployment { get; set; }
					public string TANofEmployer { get; set; }
					/// <summary>
					/// Omitted when null or empty. NameOfEmployer and NatureOfEmployment above have
					/// no such check, so under default settings an unset value is written as null.
					/// </summary>
					public bool ShouldSerializeTANofEmployer()
					{
						if (string.IsNullOrEmpty(this.TANofEmployer))
							return false;
						else
							return true;
					}

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public AddressDetailJson AddressDetail { get; set; }


					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public SalarysJson Salarys { get; set; }
				}

				/// <summary>
				/// Detail list for exempt allowances. Its SalOthAmount values are not summed into
				/// AllwncExtentExemptUs10 here.
				/// </summary>
				public class AllwncExemptUs10Json
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }

					public class AllwncExemptUs10DtlsJson
					{
						public string SalNatureDesc { get; set; }
						public string SalOthNatOfInc { get; set; }
						public bool ShouldSerializeSalOthNatOfInc()
						{
							if (string.IsNullOrEmpty(this.SalOthNatOfInc))
								return false;
							else
								return true;
						}
						public Int64 SalOthAmount { get; set; }
					}
				}

				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<SalariesJson> Salaries { get; set; }
				public Int64 TotalGrossSalary { get; set; }
				public Int64 AllwncExtentExemptUs10 { get; set; }


				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }
				public Int64 NetSalary { get; set; }
				public Int64 Increliefus89A { get; set; }


				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Int64 DeductionUS16 { get; set; }
				public Int64 DeductionUnderSection16ia { get; set; }
				public Int64 EntertainmntalwncUs16ii { get; set; }
				public Int64 ProfessionalTaxUs16iii { get; set; }
				public Int64 TotIncUnderHeadSalaries { get; set; }
			}

			/// <summary>
			/// House-property schedule: one PropertyDetailsJson per property in PropertyDetails,
			/// plus two stored totals.
			/// </summary>
			public class ScheduleHPJson
			{
				public class PropertyDetailsJson
				{
					/// <summary>
					/// Rent figures for one property. RentNotRealized, LocalTaxes and
					/// ArrearsUnrealizedRentRcvd are omitted at zero. Intermediate results such as
					/// TotalUnrealizedAndTax, BalanceALV and ThirtyPercentOfBalance are not
					/// calculated here and go out as set.
					/// </summary>
					public class RentdetailsJson
					{
						public Int64 AnnualLetableValue { get; set; }
						public Int64 RentNotRealized { get; set; }
						public bool ShouldSerializeRentNotRealized()
						{
							if (this.RentNotRealized == 0)
								return false;
							else
								return true;
						}
						public Int64 LocalTaxes { get; set; }
						public bool ShouldSerializeLocalTaxes()
						{
							if (this.LocalTaxes == 0)
								return false;
							else
								return true;
						}
						public Int64 TotalUnrealizedAndTax { get; set; }
						public Int64 BalanceALV { get; set; }
						public Int64 AnnualOfPropOwned { get; set; }
						public Int64 ThirtyPercentOfBalance { get; set; }
						public Int64 IntOnBorwCap { get; set; }
						public Int64 TotalDeduct { get; set; }
						public Int64 ArrearsUnrealizedRentRcvd { get; set; }
						public bool ShouldSerializeArrearsUnrealizedRentRcvd()
						{
							if (this.ArrearsUnrealizedRentRcvd == 0)
								return false;
							else
								return true;
						}
						public Int64 IncomeOfHP { get; set; }
					}

					/// <summary>
					/// TenantSNo is an int while CoOwnersSNo and HPSNo are Int64; all are written
					/// as JSON integers. Each identifier field is checked separately for null or
					/// empty, so a tenant can carry any combination of PAN, Aadhaar and PANTAN
					/// keys.
					/// </summary>
					public class TenantDetailsJson
					{
						public int TenantSNo { get; set; }
						public string NameofTenant { get; set; }
						public string PANofTenant { get; set; }
						public bool ShouldSerializePANofTenant()
						{
							if (string.IsNullOrEmpty(this.PANofTenant))
								return false;
							else
								return true;
						}
						public string AadhaarofTenant { get; set; }
						public bool ShouldSerializeAadhaarofTenant()
						{
							if (string.IsNullOrEmpty(this.AadhaarofTenant))
								return false;
							else
								return true;
						}
						public string PANTANofTenant { get; set; }
						public bool ShouldSerializePANTANofTenant()
						{
							if (string.IsNullOrEmpty(this.PANTANofTenant))
								return false;
							else
								return true;
						}
					}

					public class CoOwnersJson
					{
						public Int64 CoOwnersSNo { get; set; }
						public string NameCoOwner { get; set; }
						public string PAN_CoOwner { get; set; }
						public bool ShouldSerializePAN_CoOwner()
						{
							if (string.IsNullOrEmpty(this.PAN_CoOwner))
								return false;
							else
								return true;
						}
						public string Aadhaar_CoOwner { get; set; }
						public bool ShouldSerializeAadhaar_CoOwner()
						{
							if (string.IsNullOrEmpty(this.Aadhaar_CoOwner))
								return false;
							else
								return true;
						}
						/// <summary>
						/// Compared with == 0 exactly, so 0.0 is omitted while any nonzero value,
						/// even 0.001, is written as a JSON number.
						/// </summary>
						public double PercentShareProperty { get; set; }
						public bool ShouldSerializePercentShareProperty()
						{
							if (this.PercentShareProperty == 0)
								return false;
							else
								return true;
						}
					}

					/// <summary>
					/// Serial number of the property entry, written even when zero.
					/// </summary>
					public Int64 HPSNo { get; set; }


					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
					public string PropertyOwner { get; set; }


					/// <summary>
					/// Ignore drops only null, so an empty string here is written as "", unlike the
					/// ShouldSerialize string checks elsewhere in this file.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public string PropertyOwnerOther { get; set; }
					public string PropCoOwnedFlg { get; set; }
					/// <summary>
					/// Has no zero check, so a share of 0 is still written; only the co-owners'
					/// PercentShareProperty is dropped at zero.
					/// </summary>
					public double AsseseeShareProperty { get; set; }


					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<CoOwnersJson> CoOwners { get; set; }
					/// <summary>
					/// The key stays ifLetOut with a lowercase first letter, because the property
					/// name is used unchanged.
					/// </summary>
					public string ifLetOut { get; set; }


					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<TenantDetailsJson> TenantDetails { get; set; }


					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public RentdetailsJson Rentdetails { get; set; }
				}

				/// <summary>
				/// A null list is omitted. Each property entry carries its own CoOwners and
				/// TenantDetails lists, which likewise drop out when null.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<PropertyDetailsJson> PropertyDetails { get; set; }
				public Int64 PassThroghIncome { get; set; }
				public Int64 TotalIncomeChargeableUnHP { get; set; }
			}

			/// <summary>
			/// Business-income schedule. BusinessIncOthThanSpec holds the long chain of
			/// adjustments, and separate sections cover speculative business, specified business
			/// and the current-year set-off. The four section properties at the end carry no
			/// NullValueHandling, so with default settings an unset section is written as null
			/// rather than left out.
			/// </summary>
			public class Itr3scheduleBPJSon
			{
				public class BusinessincoththanspecJSon
				{
					public class IncreccredplothheaddtlsJSon
					{
						public Int64 Salary { get; set; }
						public Int64 HouseProperty { get; set; }
						public Int64 CapitalGains { get; set; }
						public Int64 OtherSources { get; set; }
						public Int64 Dividend { get; set; }
						public Int64 OtherThanDividend { get; set; }
						public Int64 Us115BBF { get; set; }
						public Int64 Us115BBG { get; set; }

						/// <summary>
						/// C# names cannot begin with a digit, so the property is named Us115BBH
						/// and JsonProperty maps it to the key 115BBH. The neighbouring Us115BBF
						/// and Us115BBG keep their Us prefix in the JSON.
						/// </summary>
						[JsonProperty("115BBH")]
						public Int64 Us115BBH { get; set; }
					}

					public class ProfitlossinclrefrdsecJSon
					{
						public Int64 ProfitLossUs44AD { get; set; }
						public Int64 ProfitLossUs44ADA { get; set; }
						public Int64 ProfitLossUs44AE { get; set; }
						public Int64 ProfitLossUs44B { get; set; }
						public Int64 ProfitLossUs44BB { get; set; }
						public Int64 ProfitLossUs44BBA { get; set; }
						public Int64 ProfitLossUs44DA { get; set; }
					}

					public class ProfitfrmactcvrdJSon
					{
						public Int64 ProfitFrmActCvrdUndrRule7 { get; set; }
						public Int64 ProfitFrmActCvrdUndrRule7A { get; set; }
						public Int64 ProfitFrmActCvrdUndrRule7B1 { get; set; }
						public Int64 ProfitFrmActCvrdUndrRule7B1A { get; set; }
						public Int64 ProfitFrmActCvrdUndrRule8 { get; set; }
					}

					/// <summary>
					/// OtherExmptIncDtls is dropped when null. OthExempInc and TotExempIncPL are
					/// not computed from it here.
					/// </summary>
					public class IncCredPLJSon
					{

						public class OtherExmptIncDtlsJSon
						{
							public string OperatingRevenueName { get; set; }
							public Int64 OperatingRevenueAmt { get; set; }
						}
						public Int64 FirmShareInc { get; set; }
						public Int64 AOPBOISharInc { get; set; }

						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
						public Int64 OthExempInc { get; set; }
						public Int64 TotExempIncPL { get; set; }
					}

					public class ExpdebtoplothheaddtlsJSon
					{
						public Int64 Salary { get; set; }
						public Int64 HouseProperty { get; set; }
						public Int64 CapitalGains { get; set; }
						public Int64 OtherSources { get; set; }
						public Int64 Dividend { get; set; }
						/// <summary>
						/// In this class only Dividend and Inccredpl are omitted at zero. The
						/// parallel IncreccredplothheaddtlsJSon has no such checks, so its Dividend
						/// is written even when zero.
						/// </summary>
						public bool ShouldSerializeDividend()
						{
							if (this.Dividend == 0)
								return false;
							else
								return true;
						}
						public Int64 Inccredpl { get; set; }
						public bool ShouldSerializeInccredpl()
						{
							if (this.Inccredpl == 0)
								return false;
							else
								return true;
						}
						public Int64 Us115BBF { get; set; }
						public Int64 Us115BBG { get; set; }

						[JsonProperty("115BBH")]
						public Int64 Us115BBH { get; set; }
					}

					public class DeemedprofitbususJSon
					{
						public Int64 Section44AD { get; set; }
						public Int64 Section44ADA { get; set; }
						public Int64 Section44AE { get; set; }
						public Int64 Section44B { get; set; }
						public Int64 Section44BB { get; set; }
						public Int64 Section44BBA { get; set; }
						public Int64 Section44DA { get; set; }
						public Int64 TotDeemedProfitBusUs { get; set; }
					}

					public class DepreciationAllowITAct32JSon
					{
						public Int64 DepreciationAllowUs32_1_ii { get; set; }
						public Int64 DepreciationAllowUs32_1_i { get; set; }
						public Int64 TotDeprAllowITAct { get; set; }
					}

					/// <summary>
					/// The amounts in this class are independent stored values. For example,
					/// TotExpDebPL and AdjustedPLOthThanSpecBus are not recomputed from their parts
					/// when the object is serialized.
					/// </summary>
					public Int64 ProfBfrTaxPL { get; set; }
					public Int64 NetPLFromSpecBus { get; set; }
					public Int64 NetPLFromSpecifiedBus { get; set; }
					/// <summary>
					/// Sub-objects such as this one have no NullValueHandling, so leaving one unset
					/// produces a null value in the JSON instead of omitting the key.
					/// </summary>
					public IncreccredplothheaddtlsJSon IncRecCredPLOthHeadDtls { get; set; }
					public Int64 PLUs44sChapXIIG { get; set; }
					public ProfitlossinclrefrdsecJSon ProfitLossInclRefrdSec { get; set; }
					public Int64 TotalProfitFrmActCvrd { get; set; }
					public ProfitfrmactcvrdJSon ProfitFrmActCvrd { get; set; }
					public IncCredPLJSon IncCredPL { get; set; }
					public Int64 BalancePLOthThanSpecBus { get; set; }
					public ExpdebtoplothheaddtlsJSon ExpDebToPLOthHeadDtls { get; set; }
					public Int64 ExpDebToPLExemptInc { get; set; }
					public Int64 ExpDebToPLExemptIncDisAllwUs14A { get; set; }
					public Int64 TotExpDebPL { get; set; }
					public Int64 AdjustedPLOthThanSpecBus { get; set; }
					public Int64 DepreciationDebPLCosAct { get; set; }
					public DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }
					public Int64 AdjustPLAfterDeprOthSpecInc { get; set; }
					public Int64 AmtDebPLDisallowUs36 { get; set; }
					public Int64 AmtDebPLDisallowUs37 { get; set; }
					public Int64 AmtDebPLDisallowUs40 { get; set; }
					public Int64 AmtDebPLDisallowUs40A { get; set; }
					public Int64 AmtDebPLDisallowUs43B { get; set; }
					public Int64 InterestDisAllowUs23SMEAct { get; set; }
					public Int64 DeemIncUs41 { get; set; }
					public Int64 DeemIncUs3380HHD80IA { get; set; }
					public Int64 DeemIncUs32AD { get; set; }
					/// <summary>
					/// The nine DeemIncUs checks from here through DeemIncUs80IA drop each of those
					/// fields at zero. DeemIncUs41, DeemIncUs3380HHD80IA and DeemIncUs43CA have no
					/// check and are written even when zero.
					/// </summary>
					public bool ShouldSerializeDeemIncUs32AD()
					{
						if (this.DeemIncUs32AD == 0)
							return false;
						else
							return true;
					}
					public Int64 DeemIncUs33AB { get; set; }
					public bool ShouldSerializeDeemIncUs33AB()
					{
						if (this.DeemIncUs33AB == 0)
							return false;
						else
							return true;
					}
					public Int64 DeemIncUs33ABA { get; set; }
					public bool ShouldSerializeDeemIncUs33ABA()
					{
						if (this.DeemIncUs33ABA == 0)
							return false;
						else
							return true;
					}
					public Int64 DeemIncUs35ABA { get; set; }
					public bool ShouldSerializeDeemIncUs35ABA()
					{
						if (this.DeemIncUs35ABA == 0)
							return false;
						else
							return true;
					}
					public Int64 DeemIncUs35ABB { get; set; }
					public bool ShouldSerializeDeemIncUs35ABB()
					{
						if (this.DeemIncUs35ABB == 0)
							return false;
						else
							return true;
					}
					public Int64 DeemIncUs40A3A { get; set; }
					public bool ShouldSerializeDeemIncUs40A3A()
					{
						if (this.DeemIncUs40A3A == 0)
							return false;
						else
							return true;
					}
					public Int64 DeemIncUs72A { get; set; }
					public bool ShouldSerializeDeemIncUs72A()
					{
						if (this.DeemIncUs72A == 0)
							return false;
						else
							return true;
					}
					public Int64 DeemIncUs80HHD { get; set; }
					public bool ShouldSerializeDeemIncUs80HHD()
					{
						if (this.DeemIncUs80HHD == 0)
							return false;
						else
							return true;
					}
					public Int64 DeemIncUs80IA { get; set; }
					public bool ShouldSerializeDeemIncUs80IA()
					{
						if (this.DeemIncUs80IA == 0)
							return false;
						else
							return true;
					}
					public Int64 DeemIncUs43CA { get; set; }
					public Int64 OthItemDisallowUs28To44DA { get; set; }
					public Int64 AnyOthIncNotInclInExpDisallowPL { get; set; }
					public Int64 AnyOthIncNotInclInSalary { get; set; }
					public Int64 AnyOthIncNotInclInBonus { get; set; }
					public Int64 AnyOthIncNotInclInCommission { get; set; }
					public Int64 AnyOthIncNotInclInInterest { get; set; }
					public Int64 AnyOthIncNotInclInOthers { get; set; }
					public Int64 IncProfDecLossAccICDSAdj { get; set; }
					public Int64 TotAfterAddToPLDeprOthSpecInc { get; set; }
					/// <summary>
					/// Has no zero check, unlike DeductUs32_AD just below, which is omitted when
					/// zero.
					/// </summary>
					public Int64 DeductUs32_1_iii { get; set; }
					public Int64 DeductUs32_AD { get; set; }

					public bool ShouldSerializeDeductUs32_AD()
					{
						if (this.DeductUs32_AD == 0)
							return false;
						else
							return true;
					}

					public Int64 DebPLUs35ExcessAmt { get; set; }
					public Int64 AmtDisallUs40NowAllow { get; set; }
					public Int64 AmtDisallUs43BNowAllow { get; set; }
					public Int64 AnyOthAmtAllDeduct { get; set; }
					public Int64 DecProfIncLossAccICDSAdj { get; set; }
					public Int64 TotDeductionAmts { get; set; }
					public Int64 PLAftAdjDedBusOthThanSpec { get; set; }
					public DeemedprofitbususJSon DeemedProfitBusUs { get; set; }
					public Int64 NetPLAftAdjBusOthThanSpec { get; set; }
					public Int64 NetPLBusOthThanSpec7A7B7C { get; set; }
					public Int64 ChrgblIncUndrRule7 { get; set; }
					public Int64 DeemedChrgblIncUndrRule7A { get; set; }
					public Int64 DeemedChrgblIncUndrRule7B1 { get; set; }
					public Int64 DeemedChrgblIncUndrRule7B1A { get; set; }
					public Int64 DeemedChrgblIncUndrRule8 { get; set; }
					public Int64 IncomeOtherThanRule { get; set; }
					public Int64 BalIncDeemedFrmAgri { get; set; }
				}

				/// <summary>
				/// Four plain amounts for speculative business, all written including zeros.
				/// AdjustedPLFrmSpecuBus is not derived from the other three here.
				/// </summary>
				public class SpecBusinessIncJSon
				{
					public Int64 NetPLFrmSpecBus { get; set; }
					public Int64 AdditionUs28to44DA { get; set; }
					public Int64 DeductUs28to44DA { get; set; }
					public Int64 AdjustedPLFrmSpecuBus { get; set; }
				}

				/// <summary>
				/// DeductionUs35AD is omitted at zero and the sub-section list when null.
				/// ProfitLossSpecifiedBusiness and PLFrmSpecifiedBus are stored values, not
				/// derived.
				/// </summary>
				public class SpecifiedBusinessIncJSon
				{
					public class DedUs35ADSubSec5DtlsJSon
					{
						/// <summary>
						/// The string is wrapped in its own object, so each list item is written as
						/// an object with a single DedUs35ADSubSec5 key rather than as a bare
						/// string.
						/// </summary>
						public string DedUs35ADSubSec5 { get; set; }
					}
					public Int64 NetPLFrmSpecifiedBus { get; set; }
					public Int64 AddSec28to44DA { get; set; }
					public Int64 DedSec28to44DAOTDedSec35AD { get; set; }
					public Int64 ProfitLossSpecifiedBusiness { get; set; }
					public Int64 DeductionUs35AD { get; set; }

					public bool ShouldSerializeDeductionUs35AD()
					{
						if (this.DeductionUs35AD == 0)
							return false;
						else
							return true;
					}

					public Int64 PLFrmSpecifiedBus { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<DedUs35ADSubSec5DtlsJSon> DedUs35ADSubSec5Dtls { get; set; }
				}

				/// <summary>
				/// SpeculativeInc and SpecifiedInc drop out when null. The three loss amounts have
				/// no check and are written even when zero.
				/// </summary>
				public class BusSetoffCurrYrJSon
				{
					public Int64 LossSetOffOnBusLoss { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public SpeculativeIncJSon SpeculativeInc { get; set; }

					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public SpecifiedIncJSon SpecifiedInc { get; set; }
					public Int64 TotLossSetOffOnBus { get; set; }
					public Int64 LossRemainSetOffOnBus { get; set; }
				}

				public BusinessincoththanspecJSon BusinessIncOthThanSpec { get; set; }
				public SpecBusinessIncJSon SpecBusinessInc { get; set; }
				public SpecifiedBusinessIncJSon SpecifiedBusinessInc { get; set; }
				public Int64 IncChrgUnHdProftGain { get; set; }
				public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }
			}

			public partial class ScheduleDPMJSon
			{
				/// <summary>
				/// Single plant-and-machinery block. It has no NullValueHandling, so an unset value
				/// is written as null under default settings.
				/// </summary>
				public PlantMachineryJSon PlantMachinery { get; set; }
			}
		}
		#endregion

	}
}

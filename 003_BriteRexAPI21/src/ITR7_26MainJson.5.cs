/*
 * Declares plain data classes that Newtonsoft.Json maps to and from JSON, nested under
 * ITR7_26MainJson.ITR7Json. No class here computes or checks anything. Property names become JSON
 * keys exactly as spelled, so renaming a property changes the output. Unset long amounts stay 0
 * and are written as 0. Output is trimmed by only two Json.NET mechanisms: properties marked
 * NullValueHandling.Ignore drop out when left null, and ShouldSerializeX methods, found by naming
 * convention, drop one scalar when it is 0 or empty. Every total here must be set by whatever code
 * fills the objects before serializing.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
	public partial class ITR7_26MainJson
	{

		public partial class ITR7Json
		{
			public partial class SchedulePTIJson
			{
				public partial class SchedulePTIDtlsJson
				{
					/// <summary>
					/// Typed as the shared SchedulePTITypeJson, so this block carries the four keys
					/// AmountOfInc, CurrYrLossShareByInvstFund, NetIncomeLoss and TDSAmount.
					/// </summary>
					public SchedulePTITypeJson IncFromHP { get; set; }
					public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
					/// <summary>
					/// IncOthSrc, OS_Dividend and OS_Others share one three-amount shape. None
					/// carries NullValueHandling.Ignore, so with default serializer settings an
					/// unset one is written as null rather than omitted.
					/// </summary>
					public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
					public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
					public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
					public IncClmdPTIJson IncClmdPTI { get; set; }
					/// <summary>
					/// Has the same amounts as SchedulePTITypeJson minus
					/// CurrYrLossShareByInvstFund. Each amount is a non-nullable long, so a JSON
					/// null for one of them makes Json.NET fail on deserialization, while a missing
					/// key just leaves 0.
					/// </summary>
					public class SchedulePTITypeOS23FBBJson
					{
						public long AmountOfInc { get; set; }
						public long NetIncomeLoss { get; set; }
						public long TDSAmount { get; set; }
					}
					public class IncFromHPJson
					{
						public long AmountOfInc { get; set; }
						public long TDSAmount { get; set; }
					}
					public class CapitalGainsPTIJson
					{
						/// <summary>
						/// All six capital-gains entries reuse SchedulePTITypeJson. Nothing here
						/// checks how ShortTermCG relates to STCG_Sec111A plus STCG_Others (or
						/// LongTermCG to its two parts), so any such sum must be kept by the code
						/// that sets them.
						/// </summary>
						public SchedulePTITypeJson ShortTermCG { get; set; }
						public SchedulePTITypeJson STCG_Sec111A { get; set; }
						public SchedulePTITypeJson STCG_Others { get; set; }
						public SchedulePTITypeJson LongTermCG { get; set; }
						public SchedulePTITypeJson LTCG_Sec112A { get; set; }
						public SchedulePTITypeJson LTCG_Others { get; set; }
						public class ShortTermCGJson
						{
							public long AmountOfInc { get; set; }
							public long TDSAmount { get; set; }
						}
						public class LongTermCGJson
						{
							public long AmountOfInc { get; set; }
							public long TDSAmount { get; set; }
						}
					}
					/// <summary>
					/// The four-amount shape shared by IncFromHP and every CapitalGainsPTIJson
					/// entry. Each amount is independent, and NetIncomeLoss is not derived from
					/// AmountOfInc.
					/// </summary>
					public class SchedulePTITypeJson
					{
						public long AmountOfInc { get; set; }
						public long CurrYrLossShareByInvstFund { get; set; }
						public long NetIncomeLoss { get; set; }
						public long TDSAmount { get; set; }
					}
					public class IncClmdPTIJson
					{
						/// <summary>
						/// Not marked NullValueHandling.Ignore: a null list is written as null, an
						/// empty list as [], so the two cases give different JSON.
						/// </summary>
						public List<IncClmdExmptDtlsJson> IncClmdExmptDtls { get; set; }
						/// <summary>
						/// Not computed from IncClmdExmptDtls. With two entries of AmountOfInc 500
						/// and 700, this stays 0 unless the caller stores 1200.
						/// </summary>
						public TotalSec23FBBJson TotalSec23FBB { get; set; }
						public class TotalSec23FBBJson
						{
							public long AmountOfInc { get; set; }
							public long NetIncomeLoss { get; set; }
							public long TDSAmount { get; set; }
						}
						public class IncClmdExmptDtlsJson
						{
							/// <summary>
							/// Written through verbatim as a string, with no check of its value.
							/// </summary>
							public string SectionCode { get; set; }
							public SecBCIncExmptDtlJson SecBCIncExmptDtl { get; set; }
							public class SecBCIncExmptDtlJson
							{
								public long AmountOfInc { get; set; }
								public long NetIncomeLoss { get; set; }
								public long TDSAmount { get; set; }
							}
						}
					}
					public class IncOthSrcJson
					{
						public long AmountOfInc { get; set; }
						public long TDSAmount { get; set; }
					}
				}
			}
			public class ScheduleSIJson
			{
				/// <summary>
				/// Applies only to this list: leaving it null omits the SplCodeRateTax key
				/// entirely, while an empty list still writes [].
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
				/// <summary>
				/// TotSplRateInc and TotSplRateIncTax are plain fields, not sums of SplCodeRateTax.
				/// Entries with SplRateInc 1000 and 2000 give 3000 here only if the caller assigns
				/// it.
				/// </summary>
				public long TotSplRateInc { get; set; }
				public long TotSplRateIncTax { get; set; }
				public class SplCodeRateTaxJson
				{
					/// <summary>
					/// Declared as object, so serialization writes whatever value was assigned. On
					/// deserialization Json.NET stores a primitive for a plain JSON value or a
					/// JToken for an object or array, so readers must not assume a string.
					/// </summary>
					public Object SecCode { get; set; }
					/// <summary>
					/// A double, so Json.NET writes a whole value such as 20 as 20.0 in the output.
					/// </summary>
					public double SplRatePercent { get; set; }
					public long SplRateInc { get; set; }
					public long SplTaxIncome { get; set; }
					/// <summary>
					/// Json.NET calls this by name before writing SplTaxIncome. A value of 0 omits
					/// the key, and any other value, negative included, writes it. Deserialization
					/// is unaffected, and renaming the property silently disables this method
					/// unless it is renamed too.
					/// </summary>
					public bool ShouldSerializeSplTaxIncome()
					{
						if (SplTaxIncome != 0 )
							return true;
						else
							return false;
					}
					/// <summary>
					/// Has no ShouldSerialize method, unlike SplTaxIncome, so a 0 here is still
					/// written.
					/// </summary>
					public long SplRateIncTax { get; set; }
				}
			}
			/// <summary>
			/// Every amount is stored independently. FMVTotal, NetValAsst and NetPaybleRefble are
			/// not computed from the other fields, so the caller must keep them consistent.
			/// </summary>
			public class Schedule115TDJson
			{
				public long FMVTotTrustInst { get; set; }
				public long LessTotLiaTrustInst { get; set; }
				public long NetValAsst { get; set; }
				public long FMVAsstAcqrdRfrdSec101 { get; set; }
				public long FMVAsstAcqPeriodFromDateCrtn { get; set; }
				public long FMVAsstTrnfsrdSec115TD2 { get; set; }
				public long FMVTotal { get; set; }
				public long LiabilityRespectofAsset4Above { get; set; }
				public long AccretedIncomeSection115TD { get; set; }
				public long AddIncPay115TDMarginalRate { get; set; }
				public long InterestPayable115TE { get; set; }
				/// <summary>
				/// Held as text, and nothing here checks its format.
				/// </summary>
				public string SpecifiedDateUs115TD { get; set; }
				/// <summary>
				/// Uses IsNullOrEmpty, so null and "" omit the key, but a string of spaces is
				/// written because nothing is trimmed.
				/// </summary>
				public bool ShouldSerializeSpecifiedDateUs115TD()
				{
					if (string.IsNullOrEmpty(SpecifiedDateUs115TD))
						return false;
					else
						return true;
				}
				public long AddIncIntstPayb { get; set; }
				public long TaxIntstPaid { get; set; }
				public long NetPaybleRefble { get; set; }
				/// <summary>
				/// When null, the whole DepositofTaxAccInc object is left out of the output.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }
				public class DepositofTaxAccIncJson
				{
					/// <summary>
					/// This inner list has no ignore attribute. A present wrapper with a null list
					/// therefore writes "DepositofTaxAccIncDtls": null rather than dropping the
					/// key.
					/// </summary>
					public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }
					public class DepositofTaxAccIncDtlsJson
					{
						/// <summary>
						/// DateDep and SrlNoOfChaln are free text, passed through as given.
						/// </summary>
						public string DateDep { get; set; }
						public string NameBankBranch { get; set; }
						public long BSRCode { get; set; }
						public string SrlNoOfChaln { get; set; }
						public long Amount { get; set; }
					}
				}
			}
			/// <summary>
			/// Total is a stored field. It is not summed from the six amounts above it.
			/// </summary>
			public class Schedule115BBIJson
			{
				public long DeemedIncSec1023C_113 { get; set; }
				public long DeemedIncSec111B { get; set; }
				public long IncDeemedSec131c { get; set; }
				public long IncNotExemptSec131d { get; set; }
				public long IncNotExcludedSec111c { get; set; }
				public long IncAccInExcess { get; set; }
				public long Total { get; set; }
			}
			/// <summary>
			/// Holds one ScheduleFSIDtlsJson per entry. Each entry carries five blocks with the
			/// same five keys, except TotalCountryWise, which lacks DTAAReliefUs90or90A.
			/// </summary>
			public class ScheduleFSIJson
			{
				public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
				public class ScheduleFSIDtlsJson
				{
					public string CountryName { get; set; }
					public string CountryCode { get; set; }
					public string TaxIdentificationNo { get; set; }
					public IncFromHPJson IncFromHP { get; set; }
					public IncFromBusinessJson IncFromBusiness { get; set; }
					public IncCapGainJson IncCapGain { get; set; }
					public IncOthSrcJson IncOthSrc { get; set; }
					public TotalCountryWiseJson TotalCountryWise { get; set; }
					public class IncFromHPJson
					{
						public long IncFrmOutsideInd { get; set; }
						public long TaxPaidOutsideInd { get; set; }
						public long TaxPayableinInd { get; set; }
						public long TaxReliefinInd { get; set; }
						/// <summary>
						/// A string with no ShouldSerialize method, so an unset value is written as
						/// null under default settings.
						/// </summary>
						public string DTAAReliefUs90or90A { get; set; }
					}
					public class IncFromBusinessJson
					{
						public long IncFrmOutsideInd { get; set; }
						public long TaxPaidOutsideInd { get; set; }
						public long TaxPayableinInd { get; set; }
						public long TaxReliefinInd { get; set; }
						public string DTAAReliefUs90or90A { get; set; }
					}
					public class IncCapGainJson
					{
						public long IncFrmOutsideInd { get; set; }
						public long TaxPaidOutsideInd { get; set; }
						public long TaxPayableinInd { get; set; }
						public long TaxReliefinInd { get; set; }
						public string DTAAReliefUs90or90A { get; set; }
					}
					public class IncOthSrcJson
					{
						public long IncFrmOutsideInd { get; set; }
						public long TaxPaidOutsideInd { get; set; }
						public long TaxPayableinInd { get; set; }
						public long TaxReliefinInd { get; set; }
						public string DTAAReliefUs90or90A { get; set; }
					}
					/// <summary>
					/// Not derived from the four income blocks. Its amounts must be filled
					/// separately.
					/// </summary>
					public class TotalCountryWiseJson
					{
						public long IncFrmOutsideInd { get; set; }
						public long TaxPaidOutsideInd { get; set; }
						public long TaxPayableinInd { get; set; }
						public long TaxReliefinInd { get; set; }
					}
				}
			}
			/// <summary>
			/// TotalTaxOutsideIndia and the other totals are independent of the ScheduleTR list.
			/// Adding an entry changes no total here.
			/// </summary>
			public class ScheduleTR1Json
			{
				public List<ScheduleTRJson> ScheduleTR { get; set; }
				public long TotalTaxOutsideIndia { get; set; }
				public long TotalTaxReliefOutsideIndia { get; set; }
				public long TaxReliefOutsideIndiaDTAA { get; set; }
				public long TaxReliefOutsideIndiaNotDTAA { get; set; }
				/// <summary>
				/// A free-text flag. Nothing here ties its value to the amounts beside it.
				/// </summary>
				public string TaxPaidOutsideIndFlg { get; set; }
				public long AmtTaxRefunded { get; set; }
				/// <summary>
				/// Omits AmtTaxRefunded when it is 0 and writes it otherwise. It works together
				/// with ShouldSerializeAssmtYrTaxRelief, so both optional keys vanish in the
				/// default state.
				/// </summary>
				public bool ShouldSerializeAmtTaxRefunded()
				{
					if (AmtTaxRefunded != 0 )
						return true;
					else
						return false;
				}
				public string AssmtYrTaxRelief { get; set; }
				/// <summary>
				/// null or "" drops AssmtYrTaxRelief from the output; any other string, whitespace
				/// included, is written.
				/// </summary>
				public bool ShouldSerializeAssmtYrTaxRelief()
				{
					if (string.IsNullOrEmpty(AssmtYrTaxRelief))
						return false;
					else
						return true;
				}
				public class ScheduleTRJson
				{
					public string CountryName { get; set; }
					public string CountryCode { get; set; }
					public string TaxIdentificationNo { get; set; }
					public long TaxPaidOutsideIndia { get; set; }
					public long TaxReliefOutsideIndia { get; set; }
					public string ReliefClaimedUsSection { get; set; }
				}
			}
			/// <summary>
			/// Each of the ten lists carries NullValueHandling.Ignore. For a category's key to be
			/// absent, leave its list null; an empty list still writes [].
			/// </summary>
			public class ScheduleFAJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }
			}
			/// <summary>
			/// This and the following item types are declared directly in ITR7Json rather than
			/// inside ScheduleFAJson. Code outside refers to them as
			/// ITR7Json.DetailsForiegnBankJson and so on.
			/// </summary>
			public class DetailsForiegnBankJson
			{
				public string CountryName { get; set; }
				public string CountryCode { get; set; }
				public string Bankname { get; set; }
				public string AddressOfBank { get; set; }
				public string ZipCode { get; set; }
				public string ForeignAccountNumber { get; set; }
				public string OwnerStatus { get; set; }
				/// <summary>
				/// Dates in these item types are strings, serialized exactly as stored with no
				/// parsing or format check.
				/// </summary>
				public string AccOpenDate { get; set; }
				public long PeakBalanceDuringYear { get; set; }
				public long ClosingBalance { get; set; }
				/// <summary>
				/// PeakBalanceDuringYear, ClosingBalance and IntrstAccured are longs, so unset
				/// values are written as 0 rather than omitted.
				/// </summary>
				public long IntrstAccured { get; set; }
			}
			public class DtlsForeignCustodialAccJson
			{
				public string CountryName { get; set; }
				public string CountryCode { get; set; }
				public string FinancialInstName { get; set; }
				public string FinancialInstAddress { get; set; }
				public string ZipCode { get; set; }
				public string AccountNumber { get; set; }
				public string Status { get; set; }
				public string AccOpenDate { get; set; }
				public long PeakBalanceDuringPeriod { get; set; }
				public long ClosingBalance { get; set; }
				public long GrossAmtPaidCredited { get; set; }
				/// <summary>
				/// NatureOfAmount is free text passed through unchanged.
				/// </summary>
				public string NatureOfAmount { get; set; }
			}
			public class DtlsForeignEquityDebtInterestJson
			{
				public string CountryName { get; set; }
				public string CountryCode { get; set; }
				public string NameOfEntity { get; set; }
				public string AddressOfEntity { get; set; }
				public string ZipCode { get; set; }
				public string NatureOfEntity { get; set; }
				public string InterestAcquiringDate { get; set; }
				public long InitialValOfInvstmnt { get; set; }
				public long PeakBalanceDuringPeriod { get; set; }
				public long ClosingBalance { get; set; }
				public long TotGrossAmtPaidCredited { get; set; }
				public long TotGrossProceeds { get; set; }
			}
			public class DtlsForeignCashValueInsuranceJson
			{
				public string CountryName { get; set; }
				public string CountryCode { get; set; }
				public string FinancialInstName { get; set; }
				public string FinancialInstAddress { get; set; }
				public string ZipCode { get; set; }
				public string ContractDate { get; set; }
				public long CashValOrSurrenderVal { get; set; }
				public long TotGrossAmtPaidCredited { get; set; }
			}
			public class DetailsFinancialInterestJson
			{
				public string CountryName { get; set; }
				public string CountryCode { get; set; }
				public string ZipCode { get; set; }
				public string NatureOfEntity { get; set; }
				public string NameOfEntity { get; set; }
				public string AddressOfEntity { get; set; }
				public string NatureOfInt { get; set; }
				public string DateHeld { get; set; }
				/// <summary>
				/// TotalInvestment, IncFromInt and IncTaxAmt are independent longs, and IncTaxSch
				/// and IncTaxSchNo are plain strings with no link enforced between them.
				/// </summary>
				public long TotalInvestment { get; set; }
				public long IncFromInt { get; set; }
				public string NatureOfInc { get; set; }
				public long IncTaxAmt { get; set; }
				public string IncTaxSch { get; set; }
				public string IncTaxSchNo { get; set; }
			}
			public class DetailsImmovablePropertyJson
			{
				public string CountryName { get; set; }
				public string CountryCode { get; set; }
				public string ZipCode { get; set; }
				public string AddressOfProperty { get; set; }
				public string Ownership { get; set; }
				public string DateOfAcq { get; set; }
				public long TotalInvestment { get; set; }
				public long IncDrvProperty { get; set; }
				public string NatureOfInc { get; set; }
				public long IncTaxAmt { get; set; }
				public string IncTaxSch { get; set; }
				public string IncTaxSchNo { get; set; }
			}
			public class DetailsOthAssetsJson
			{
				public string CountryName { get; set; }
				public string CountryCode { get; set; }
				public string ZipCode { get; set; }
				public string NatureOfAsset { get; set; }
				public string Ownership { get; set; }
				public string DateOfAcq { get; set; }
				public long TotalInvestment { get; set; }
				public long IncDrvAsset { get; set; }
				public string NatureOfInc { get; set; }
				public long IncTaxAmt { get; set; }
				public string IncTaxSch { get; set; }
				public string IncTaxSchNo { get; set; }
			}
			public class DetailsOfAccntsHvngSigningAuthJson
			{
				public string NameOfInstitution { get; set; }
				public string AddressOfInstitution { get; set; }
				public string CountryName { get; set; }
				public string CountryCode { get; set; }
				public string ZipCode { get; set; }
				public string NameMentionedInAccnt { get; set; }
				public string InstitutionAccountNumber { get; set; }
				public long PeakBalanceOrInvestment { get; set; }
				/// <summary>
				/// Nothing here ties this flag to IncAccuredInAcc or IncOfferedAmt. Each field is
				/// set and written on its own.
				/// </summary>
				public string IncAccuredTaxFlag { get; set; }
				public long IncAccuredInAcc { get; set; }
				public long IncOfferedAmt { get; set; }
				public string IncOfferedSch { get; set; }
				public string IncOfferedSchNo { get; set; }
			}
			public class DetailsOfTrustOutIndiaTrusteeJson
			{
				public string CountryName { get; set; }
				public string CountryCode { get; set; }
				public string ZipCode { get; set; }
				public string NameOfTrust { get; set; }
				public string AddressOfTrust { get; set; }
				public string NameOfOtherTrustees { get; set; }
				public string AddressOfOtherTrustees { get; set; }
				public string NameOfSettlor { get; set; }
				public string AddressOfSettlor { get; set; }
				public string NameOfBeneficiaries { get; set; }
				public string AddressOfBeneficiaries { get; set; }
				public string DateHeld { get; set; }
				/// <summary>
				/// Like IncAccuredTaxFlag, this string flag does not gate IncDrvFromTrust or
				/// IncOfferedAmt, which are always written.
				/// </summary>
				public string IncDrvTaxFlag { get; set; }
				public long IncDrvFromTrust { get; set; }
				public long IncOfferedAmt { get; set; }
				public string IncOfferedSch { get; set; }
				public string IncOfferedSchNo { get; set; }
			}
			public class DetailsOfOthSourcesIncOutsideIndiaJson
			{
				public string CountryName { get; set; }
				public string CountryCode { get; set; }
				public string ZipCode { get; set; }
				public string NameOfPerson { get; set; }
				public string AddressOfPerson { get; set; }
				public long IncDerived { get; set; }
				public string NatureOfInc { get; set; }
				public string IncDrvTaxFlag { get; set; }
				public long IncOfferedAmt { get; set; }
				public string IncOfferedSch { get; set; }
				public string IncOfferedSchNo { get; set; }
			}
			/// <summary>
			/// Wraps a single ShrhldngUnlistedCompanyJson, which has no ignore attribute, so a null
			/// wrapper is written as null.
			/// </summary>
			public class ScheduleSHJson
			{
				public ShrhldngUnlistedCompanyJson ShrhldngUnlistedCompany { get; set; }
				public class ShrhldngUnlistedCompanyJson
				{
					/// <summary>
					/// Each of the three shareholder lists is omitted when null and written as []
					/// when empty.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }
					public class DtlsSHEndPreviousYearUCJson
					{
						public string ShareholderName { get; set; }
						public string ResidentialStatus { get; set; }
						public string ShareType { get; set; }
						/// <summary>
						/// PAN is stored and written as given, with no validation here.
						/// </summary>
						public string PAN { get; set; }
						public string AcquisitionDate { get; set; }
						public long NumberOfSharesHeld { get; set; }
						public long FaceValuePerShare { get; set; }
						public long IssuePricePerShare { get; set; }
						public long AmountReceived { get; set; }
					}
					public class DtlsEquityShareEndPrvYrJson
					{
						public string ApplicantName { get; set; }
						public string ResidentialStatus { get; set; }
						public string ShareType { get; set; }
						public string ShareTypeOthers { get; set; }
						/// <summary>
						/// null or "" leaves ShareTypeOthers out of the output; any other value,
						/// even whitespace, is written.
						/// </summary>
						public bool ShouldSerializeShareTypeOthers()
						{
							if (string.IsNullOrEmpty(ShareTypeOthers))
								return false;
							else
								return true;
						}
						public string PAN { get; set; }
						public string ApplicationDate { get; set; }
						public long NumberOfSharesApplied { get; set; }
						public long ApplicationMoneyReceived { get; set; }
						public long FaceValuePerShare { get; set; }
						public long ProposedIssuePrice { get; set; }
					}
					public class SHDtlsAnyTimePrevYearUCJson
					{
						public string ShareholderName { get; set; }
						public string ResidentialStatus { get; set; }
						public string ShareType { get; set; }
						public string PAN { get; set; }
						public long NumberOfSharesHeld { get; set; }
						public long FaceValuePerShare { get; set; }
						public long IssuePricePerShare { get; set; }
						public long AmountReceived { get; set; }
						public string AcquisitionDate { get; set; }
						/// <summary>
						/// CeaseShareholderDate, CessationMode and NewShareholderPAN have no
						/// ShouldSerialize methods, so they are written as null when unset under
						/// default settings.
						/// </summary>
						public string CeaseShareholderDate { get; set; }
						public string CessationMode { get; set; }
						public string NewShareholderPAN { get; set; }
					}
				}
			}
			public partial class PartB_TIJson
			{
				/// <summary>
				/// VcCorpusSec11 is a long, so it defaults to 0 and is always written.
				/// </summary>
				public long VcCorpusSec11 { get; set; }
				public VoluntaryContributionsJson VoluntaryContributions { get; set; }
			}
		}
	}
}

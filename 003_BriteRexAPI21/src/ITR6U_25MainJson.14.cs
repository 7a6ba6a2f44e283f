/*
 * Newtonsoft.Json data classes, nested in ITR6U_25MainJson.ITRJSon, that define the JSON shape of
 * several schedules: other-source and 23FBB income, MAT and MAT credit, BBS, TPSA, 115TD, FSI and
 * TR foreign income and relief, and FA foreign assets. The classes only hold values. No property
 * computes anything, so each Tot or Total field is stored exactly as the caller sets it, and
 * nothing checks it against its rows. Output is trimmed in two ways: NullValueHandling.Ignore
 * attributes drop null lists and sub-objects, and ShouldSerialize methods drop empty strings and
 * one zero amount. Amounts are long, and dates are plain strings that are never parsed here.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        public partial class ITRJSon
        {
			/// <summary>
			/// Holds the same three amount fields as Totalsec23fbb and Sec23fbb. The three are
			/// distinct types, so changing one shape does not change the other two. No property
			/// carries a JsonProperty name, so each JSON key is the property name exactly as
			/// written, and renaming a property changes the key.
			/// </summary>
			public class OS_OthersJSon
			{
				public long AmountOfInc { get; set; }
				public long NetIncomeLoss { get; set; }
				public long TDSAmount { get; set; }
			}
			/// <summary>
			/// Pairs a total row with one section row. Neither property has a null-handling
			/// attribute, so a null value follows whatever the serializer settings decide.
			/// </summary>
			public class IncClmdPTIJSon
			{
				public Totalsec23fbb TotalSec23FBB {get;set;}
				public Sec23fbb Sec23FBB {get;set;}
			}
			public class Totalsec23fbb
			{
				public long AmountOfInc { get; set; }
				public long NetIncomeLoss { get; set; }
				public long TDSAmount { get; set; }
			}
			public class Sec23fbb
			{
				public long AmountOfInc { get; set; }
				public long NetIncomeLoss { get; set; }
				public long TDSAmount { get; set; }
			}
			/// <summary>
			/// The flag and date-like fields are strings and are written as given. Additions,
			/// Deducts and AdditionsProfUs115JB have no attribute, so null values for them follow
			/// the serializer settings.
			/// </summary>
			public class ScheduleMATJSon
			{
				public string PLAcntPrepSchedVICompAct { get; set; }
				public string PLAcctFlg { get; set; }
				public string PLAcntPrepAsperAGM { get; set; }
				public long ProfAfterTaxPLAcnt { get; set; }
				public AdditionsJSon Additions { get; set; }
				public DeductsJSOn Deducts { get; set; }
				public long BookProfUs115JB { get; set; }
				public string FinancialStamentFlag { get; set; }
				public AdditionsProfUs115JBJSon AdditionsProfUs115JB { get; set; }

				/// <summary>
				/// Unlike AdditionsProfUs115JB above, this block is left out of the output when it
				/// is null. A caller can drop the deductions block without dropping the additions
				/// block.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DeductionsProfUs115JBJSon DeductionsProfUs115JB { get; set; }
				public long DeemedTotalIncUs115JB { get; set; }
				public long DeemedTotalIncUs115JBIFSC { get; set; }
				public long DeemedTotalIncUs115JBOther { get; set; }
				public long TaxPayableUs115JB { get; set; }
			}
			/// <summary>
			/// TotAdditions is a stored field and is not derived from the other twelve amounts.
			/// Changing one item without updating it leaves the two out of step.
			/// </summary>
			public class AdditionsJSon
			{
				public long ITPaidInclDefTax { get; set; }
				public long ResvrNo33AC { get; set; }
				public long ProvUncertainLiab { get; set; }
				public long ProvLossOfSubsComp { get; set; }
				public long DividendPaidOrProposed { get; set; }
				public long ExpendExempIncUs10s { get; set; }
				public long ExpAopBoi { get; set; }
				public long ExpClauseFb { get; set; }
				public long NotLossClauseFc { get; set; }
				public long NotLossUs115bbf { get; set; }
				public long DepreciatAttribToRevalAsset { get; set; }
				public long GainClauseK { get; set; }
				public long Others { get; set; }
				public long TotAdditions { get; set; }
			}
			/// <summary>
			/// Serialized under the key "Deducts", which comes from the property name in
			/// ScheduleMATJSon and not from this class name. TotDeducts, like TotAdditions, is
			/// stored and not summed.
			/// </summary>
			public class DeductsJSOn
			{
				public long AmtWithdrawFromResvrIfCredPL { get; set; }
				public long IncExempIncUs10s { get; set; }
				public long AmtWithdrawFromResvrIfCredPLNoAttrib { get; set; }
				public long ShareIncAopBoi { get; set; }
				public long IncClauseiid { get; set; }
				public long NotGainClauseiie { get; set; }
				public long LossTrnsClauseiif { get; set; }
				public long LossTrnsClauseiig { get; set; }
				public long UnAbsorbedDepreciat { get; set; }
				public long ProSickIndustryOrExcedAccumLos { get; set; }
				public long Others { get; set; }
				public long TotDeducts { get; set; }
			}
			public class AdditionsProfUs115JBJSon
			{
				public long AmountsCredited { get; set; }
				public long AmountsDebited { get; set; }
				public long OneFifthTransitionAmt { get; set; }
				public long OthersInclResidualAdjust { get; set; }
				public long TotalAdditions { get; set; }
			}
			/// <summary>
			/// The total property here is also named TotalAdditions, so the deductions block emits
			/// the key TotalAdditions, the same key as the additions block. Renaming it would
			/// change the emitted JSON.
			/// </summary>
			public class DeductionsProfUs115JBJSon
			{
				public long AmountsCredited { get; set; }
				public long AmountsDebited { get; set; }
				public long OneFifthTransitionAmt { get; set; }
				public long OthersInclResidualAdjust { get; set; }
				public long TotalAdditions { get; set; }
			}
			/// <summary>
			/// MAT credit figures. The per-year rows sit in UtilMATCredAvl, and the Tot* fields
			/// below mirror the row fields but are set separately. Nothing here adds up the rows.
			/// </summary>
			public class ScheduleMATCJSon
			{
				public long TaxUs115JBCurrAssYr { get; set; }
				public long TaxOthProvCurrAssYr { get; set; }
				public long AmtOfTaxWithCred { get; set; }
				/// <summary>
				/// A null list is omitted from the output. An empty list is not null, so it is
				/// still written as [].
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<UtilMATCredAvlJSon> UtilMATCredAvl  { get; set; }
				public string CurAssYr { get; set; }
				/// <summary>
				/// Newtonsoft.Json finds this method by the ShouldSerialize-plus-property-name
				/// convention and calls it while writing. A null or "" CurAssYr leaves the key out,
				/// and any non-empty value is written. Reading JSON ignores this method, so an
				/// incoming CurAssYr is still set.
				/// </summary>
				public bool ShouldSerializeCurAssYr()
				{
					if (String.IsNullOrEmpty(CurAssYr))
						return false;
					return true;
				}
				public long MATCredGrossCurAY { get; set; }
				public long BalMATCredCFCurAY { get; set; }
				public long TotMatCredGross { get; set; }
				public long TotMatCredSetOff { get; set; }
				public long TotMatCredBF { get; set; }
				public long TotMatCredUtilCurrYr { get; set; }
				public long TotBalMATCredCF { get; set; }
				public long AmtTaxCredUs115JAA { get; set; }
				public long AmtMATLiabAllAssYrAvailSubseqYr { get; set; }				
			}
			/// <summary>
			/// One row per AssYr. The same fields without the Tot prefix appear in ScheduleMATCJSon
			/// as totals that this row does not update.
			/// </summary>
			public class UtilMATCredAvlJSon
			{
				public string AssYr  { get; set; }
				public long MATCredGross { get; set; }
				public long MATCredSetOff { get; set; }
				public long MATCredBF { get; set; }
				public long MATCredUtilCurrYr { get; set; }
				public long BalMATCredCF { get; set; }
			}
			/// <summary>
			/// Holds BBS rows. The row type and its payment type are nested classes, which only
			/// affects the C# type names and not the JSON keys.
			/// </summary>
			public class ScheduleBBSJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<BBSJSon> BBS { get; set; }
				public class BBSJSon
				{
					public string DateOfDeclareDividProfDomesComp { get; set; }
					public long CmpBuyBckShrAmt { get; set; }
					public long CmpRecShrAmt { get; set; }
					public long CmpDistIncm { get; set; }
					/// <summary>
					/// The tax block is declared at ITRJSon level as
					/// Taxpayondividdeclarorpaid1JSon, not nested here. It is omitted when null.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public Taxpayondividdeclarorpaid1JSon TaxPayOnDividDeclarOrPaid { get; set; }
					public long IntPayUs115QB { get; set; }
					public long AddLITPlusIntrestPayable { get; set; }
					public long TotalOfBBS { get; set; }
					public long TaxAndInterestPaid { get; set; }
					public long NetBBSPayableOrRefund { get; set; }

					/// <summary>
					/// Zero or more payment rows. Null drops the key, and each row may also drop
					/// its bank block when that block is null.
					/// </summary>
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<TaxPaymentOnDDTndBBSJson> TaxPaymentOnDDTndBBS { get; set; }
					public class TaxPaymentOnDDTndBBSJson
					{
						public string DateDep { get; set; }

						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public NameOfBankAndBranchJSOn NameOfBankAndBranch { get; set; }
						/// <summary>
						/// Bank and branch are two separate strings here. The TPSA and 115TD
						/// payment rows use a single combined branch string instead.
						/// </summary>
						public class NameOfBankAndBranchJSOn
						{
							public string NameOfBank { get; set; }
							public string NameOfBranch { get; set; }
						}
						public string BSRCode { get; set; }
						public long SrlNoOfChaln { get; set; }
						public long Amt { get; set; }
					}
				}
			}
			/// <summary>
			/// The TPSA amounts are stored values. TotalAdditionalTax, NetTaxPayable and
			/// TotalAmountDeposited are not computed from the other fields or from the
			/// DtlsTaxesPaid rows.
			/// </summary>
			public class ScheduleTPSAJSon
			{
				public long AmtPrimaryAdjUs92CE_2A { get; set; }
				
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public long AdditionalIncTax18PercAbove { get; set; }
				public long Surcharge12Perc { get; set; }
				public long HealthEducationCess { get; set; }
				public long TotalAdditionalTax { get; set; }
				public long TaxesPaid { get; set; }
				public long NetTaxPayable { get; set; }

				/// <summary>
				/// Omitted when null. The row layout matches the BBS and 115TD payment rows except
				/// that the bank name is one string, BankBranchName.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
				public class DtlsTaxesPaidJson
				{
					public string BSRCode { get; set; }
					public string BankBranchName { get; set; }
					public string DateDep { get; set; }
					public long SrlNoOfChaln { get; set; }
					public long Amount { get; set; }
				}
				public long TotalAmountDeposited { get; set; }
			}
			/// <summary>
			/// Referenced by BBSJSon.TaxPayOnDividDeclarOrPaid. TotBBSPayable is set by the caller,
			/// not summed from the other three amounts.
			/// </summary>
			public class Taxpayondividdeclarorpaid1JSon
			{
				public long AddLITPayUs115QA { get; set; }
				public long Surcharge { get; set; }
				public long EducationCess { get; set; }
				public long TotBBSPayable { get; set; }
			}
			/// <summary>
			/// The 115TD valuation and payable amounts, all stored as given. SpecifiedDateUs115TD
			/// is the only member with its own write condition.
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
				public string SpecifiedDateUs115TD { get; set; }
				/// <summary>
				/// This follows the same rule as ShouldSerializeCurAssYr: a null or empty date is
				/// left out, while all the long fields next to it are written even when they are 0.
				/// </summary>
				public bool ShouldSerializeSpecifiedDateUs115TD()
				{
					if (String.IsNullOrEmpty(SpecifiedDateUs115TD))
						return false;
					return true;
				}
				public long AddIncIntstPayb { get; set; }
				public long TaxIntstPaid { get; set; }
				public long NetPaybleRefble { get; set; }
				/// <summary>
				/// There are two null-ignored levels. If DepositofTaxAccInc is null, the whole key
				/// disappears. If it is present but its list is null, the output is an empty object
				/// {}.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }
				public class DepositofTaxAccIncJson
				{
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }
					public class DepositofTaxAccIncDtlsJson
					{
						public string DateDep { get; set; }
						public string NameBankBranch { get; set; }
						public string BSRCode { get; set; }
						public long SrlNoOfChaln { get; set; }
						public long Amount { get; set; }
					}

				}
			}
			/// <summary>
			/// Holds one FSI row per country. Each row carries four income heads of the same shape
			/// plus a separate country total.
			/// </summary>
			public class ScheduleFSIJson
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
				public class ScheduleFSIDtlsJson
				{
					public string CountryName { get; set; }
					public string CountryCodeExcludingIndia { get; set; }
					public string TaxIdentificationNo { get; set; }
					public ScheduleFSIIncType IncFromHP { get; set; }
					public ScheduleFSIIncType IncFromBusiness { get; set; }
					public ScheduleFSIIncType IncCapGain { get; set; }
					public ScheduleFSIIncType IncOthSrc { get; set; }
					/// <summary>
					/// Shared by the IncFromHP, IncFromBusiness, IncCapGain and IncOthSrc heads, so
					/// a field added here appears under all four.
					/// </summary>
					public class ScheduleFSIIncType
					{
						public long IncFrmOutsideInd { get; set; }
						public long TaxPaidOutsideInd { get; set; }
						public long TaxPayableinInd { get; set; }
						public long TaxReliefinInd { get; set; }
						public string DTAAReliefUs90or90A { get; set; }
						/// <summary>
						/// A null or empty DTAA relief value is omitted for that head only. The
						/// other heads of the same country are unaffected.
						/// </summary>
						public bool ShouldSerializeDTAAReliefUs90or90A()
						{
							if (String.IsNullOrEmpty(DTAAReliefUs90or90A))
								return false;
							return true;
						}
					}
					public TotalcountrywiseJSon TotalCountryWise { get; set; }
					/// <summary>
					/// Has the four numeric fields of ScheduleFSIIncType but no DTAA string.
					/// Nothing in these classes derives it from the four heads.
					/// </summary>
					public class TotalcountrywiseJSon
					{
						public long IncFrmOutsideInd { get; set; }
						public long TaxPaidOutsideInd { get; set; }
						public long TaxPayableinInd { get; set; }
						public long TaxReliefinInd { get; set; }
					}
				}
			}
			/// <summary>
			/// The TR rows use the sibling class ScheduleTRJSon. The four totals are stored
			/// separately from the rows.
			/// </summary>
			public class ScheduleTR1JSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<ScheduleTRJSon> ScheduleTR { get; set; }
				public long TotalTaxOutsideIndia { get; set; }
				public long TotalTaxReliefOutsideIndia { get; set; }
				public long TaxReliefOutsideIndiaDTAA { get; set; }
				public long TaxReliefOutsideIndiaNotDTAA { get; set; }
				public string TaxPaidOutsideIndFlg { get; set; }
				/// <summary>
				/// Drops TaxPaidOutsideIndFlg from the output when it is null or "".
				/// </summary>
				public bool ShouldSerializeTaxPaidOutsideIndFlg()
				{
					if (String.IsNullOrEmpty(TaxPaidOutsideIndFlg))
						return false;
					return true;
				}
				public long AmtTaxRefunded { get; set; }
				/// <summary>
				/// This is the only write condition here keyed on a number rather than a string.
				/// With AmtTaxRefunded = 0 the key is left out, and with 500 it is written as 500.
				/// A negative value such as -1 is also non-zero, so it is written too.
				/// </summary>
				public bool ShouldSerializeAmtTaxRefunded()
				{
					if (AmtTaxRefunded != 0)
						return true;
					return false;
				}
				public string AssmtYrTaxRelief { get; set; }
				/// <summary>
				/// Uses the same empty-string rule as TaxPaidOutsideIndFlg, applied to
				/// AssmtYrTaxRelief.
				/// </summary>
				public bool ShouldSerializeAssmtYrTaxRelief()
				{
					if (String.IsNullOrEmpty(AssmtYrTaxRelief))
						return false;
					return true;
				}
			}
			/// <summary>
			/// This class has no ShouldSerialize methods, so null strings in it follow the
			/// serializer settings.
			/// </summary>
			public class ScheduleTRJSon
			{
				public string CountryName { get; set; }
				public string CountryCodeExcludingIndia { get; set; }
				public string TaxIdentificationNo { get; set; }
				public long TaxPaidOutsideIndia { get; set; }
				public long TaxReliefOutsideIndia { get; set; }
				public string ReliefClaimedUsSection { get; set; }
			}
			/// <summary>
			/// Holds ten independent lists, each left out when null and written as [] when empty.
			/// Each list element type is a sibling class below.
			/// </summary>
			public class ScheduleFAJSon
			{
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsForiegnBankJSon> DetailsForiegnBank{ get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DtlsForeignCustodialAccJSon> DtlsForeignCustodialAcc{ get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DtlsForeignEquityDebtInterestJSon> DtlsForeignEquityDebtInterest { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DtlsForeignCashValueInsuranceJSon> DtlsForeignCashValueInsurance{ get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsFinancialInterestJSon> DetailsFinancialInterest{ get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsImmovablePropertyJSon> DetailsImmovableProperty{ get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsOthAssetsJSon> DetailsOthAssets { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsOfAccntsHvngSigningAuthJSon> DetailsOfAccntsHvngSigningAuth{ get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsOfTrustOutIndiaTrusteeJSon> DetailsOfTrustOutIndiaTrustee{ get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<DetailsOfOthSourcesIncOutsideIndiaJSon> DetailsOfOthSourcesIncOutsideIndia { get; set; }
			}
			/// <summary>
			/// Dates such as AccOpenDate are strings passed through unchanged. The key
			/// DetailsForiegnBank in the parent keeps its spelling as written, and the JSON uses
			/// that spelling.
			/// </summary>
			public class DetailsForiegnBankJSon
			{
				public string CountryName { get; set; }
				public string CountryCodeExcludingIndia { get; set; }
				public string Bankname { get; set; }
				public string AddressOfBank { get; set; }
				public string ZipCode { get; set; }
				public string ForeignAccountNumber { get; set; }
				public string OwnerStatus { get; set; }
				public string AccOpenDate { get; set; }
				public long PeakBalanceDuringYear { get; set; }
				public long ClosingBalance { get; set; }
				public long IntrstAccured { get; set; }
			}
			/// <summary>
			/// Uses Status where the bank row uses OwnerStatus, so the two rows emit different key
			/// names for their status field.
			/// </summary>
			public class DtlsForeignCustodialAccJSon
			{
				public string CountryName { get; set; }
				public string CountryCodeExcludingIndia { get; set; }
				public string FinancialInstName { get; set; }
				public string FinancialInstAddress { get; set; }
				public string ZipCode { get; set; }
				public string AccountNumber { get; set; }
				public string Status { get; set; }
				public string AccOpenDate { get; set; }
				public long PeakBalanceDuringPeriod { get; set; }
				public long ClosingBalance { get; set; }
				public long GrossAmtPaidCredited { get; set; }
				public string NatureOfAmount { get; set; }
			}
			public class DtlsForeignEquityDebtInterestJSon
			{
				public string CountryName { get; set; }
				public string CountryCodeExcludingIndia { get; set; }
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
			public class DtlsForeignCashValueInsuranceJSon
			{
				public string CountryName { get; set; }
				public string CountryCodeExcludingIndia { get; set; }
				public string FinancialInstName { get; set; }
				public string FinancialInstAddress { get; set; }
				public string ZipCode { get; set; }
				public string ContractDate { get; set; }
				public long CashValOrSurrenderVal { get; set; }
				public long TotGrossAmtPaidCredited { get; set; }
			}
			public class DetailsFinancialInterestJSon
			{
				public string CountryName { get; set; }
				public string CountryCodeExcludingIndia { get; set; }
				public string ZipCode { get; set; }
				public string NatureOfEntity { get; set; }
				public string NameOfEntity { get; set; }
				public string AddressOfEntity { get; set; }
				public string NatureOfInt { get; set; }
				public string DateHeld { get; set; }
				public long TotalInvestment { get; set; }
				public long IncFromInt { get; set; }
				public string NatureOfInc { get; set; }
				public long IncTaxAmt { get; set; }
				public string IncTaxSch { get; set; }
				public string IncTaxSchNo { get; set; }
			}
			/// <summary>
			/// Has CountryCode rather than the CountryCodeExcludingIndia used by the other FA rows,
			/// so its JSON key differs from theirs.
			/// </summary>
			public class DetailsImmovablePropertyJSon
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
			public class DetailsOthAssetsJSon
			{
				public string CountryName { get; set; }
				public string CountryCodeExcludingIndia { get; set; }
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
			/// <summary>
			/// The IncOfferedAmt, IncOfferedSch and IncOfferedSchNo trio also appears in the trust
			/// and other-source rows. Each copy is separate, so changing one does not change the
			/// others.
			/// </summary>
			public class DetailsOfAccntsHvngSigningAuthJSon
			{
				public string NameOfInstitution { get; set; }
				public string AddressOfInstitution { get; set; }
				public string CountryName { get; set; }
				public string CountryCodeExcludingIndia { get; set; }
				public string ZipCode { get; set; }
				public string NameMentionedInAccnt { get; set; }
				public string InstitutionAccountNumber { get; set; }
				public long PeakBalanceOrInvestment { get; set; }
				public string IncAccuredTaxFlag { get; set; }
				public long IncAccuredInAcc { get; set; }
				public long IncOfferedAmt { get; set; }
				public string IncOfferedSch { get; set; }
				public string IncOfferedSchNo { get; set; }
			}
			/// <summary>
			/// The names and addresses of other trustees, the settlor and the beneficiaries are
			/// single strings each. Any list of several parties has to be packed into one string by
			/// the caller.
			/// </summary>
			public class DetailsOfTrustOutIndiaTrusteeJSon
			{
				public string CountryName { get; set; }
				public string CountryCodeExcludingIndia { get; set; }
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
				public string IncDrvTaxFlag { get; set; }
				public long IncDrvFromTrust { get; set; }
				public long IncOfferedAmt { get; set; }
				public string IncOfferedSch { get; set; }
				public string IncOfferedSchNo { get; set; }
			}
			/// <summary>
			/// IncDrvTaxFlag is a free string, as in the trust row. Nothing here ties it to whether
			/// IncOfferedAmt is zero.
			/// </summary>
			public class DetailsOfOthSourcesIncOutsideIndiaJSon
			{
				public string CountryName { get; set; }
				public string CountryCodeExcludingIndia { get; set; }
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
		}
	}
}

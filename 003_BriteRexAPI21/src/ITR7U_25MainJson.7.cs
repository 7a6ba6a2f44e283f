/*
 * Nested Newtonsoft.Json data classes for one return: the Part B tax computation, taxes paid,
 * refund bank details, the TDS, TCS and tax-payment schedules, the PartB_ATI block and the
 * verification. They hold values only, and nothing here computes or checks them. A caller fills
 * the objects and serializes the outermost one, or deserializes JSON into it. Output shape is
 * controlled in two ways: Json.NET's ShouldSerializeX naming convention, where a false result
 * drops property X, and NullValueHandling.Ignore attributes, which drop null-valued properties.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Serialization;

namespace BriteRex.API21
{
  public partial class ITR7U_25MainJson
    {
        public partial class ITR7Json
        {
	

		
public partial class PartB_TTIJson
        {
	public partial class ComputationOfTaxLiabilityJson
    		{
			/// <summary>
			/// None of these longs has a ShouldSerialize method or an attribute, so each one is
			/// always written, and an unset value appears as 0.
			/// </summary>
			public class TaxPayableOnTIJson
			{
					
	
					public long TaxAtNormalRates { get; set; }
					
	
					public long TaxAtSpecialRates { get; set; }
					
	
					public long DonationUs115BC { get; set; }
					
	
					public long TaxIncChargUs115BBI { get; set; }
					
	
					public long TaxAtMarginalRate { get; set; }
					
	
					public long RebateOnAgricultureInc { get; set; }
					
	
					public long TaxPayableOnTotInc { get; set; }
					}



			public class TaxReliefJson
			{
					
	
					public long Section90 { get; set; }
					
	
					public long Section91 { get; set; }
					
	
					public long TotTaxRelief { get; set; }
					}



public long EducationCess { get; set; }

			public long GrossTaxLiability { get; set; }
		
/// <summary>
/// This nested object and IntrstPay below carry no NullValueHandling attribute, so an unset
/// reference is written as "TaxRelief": null and not left out.
/// </summary>
public TaxReliefJson TaxRelief { get; set; }

			public long NetTaxLiability { get; set; }


			public class IntrstPayJson
			{
					
	
					public long IntrstPayUs234A { get; set; }
					
	
					public long IntrstPayUs234B { get; set; }
					
	
					public long IntrstPayUs234C { get; set; }
					
	
					public long LateFilingFee234F { get; set; }
					
	
					public long TotalIntrstPay { get; set; }
					}
public IntrstPayJson IntrstPay { get; set; }
	
	
					public long AggregateTaxInterestLiability { get; set; }
					
	 }
	
	public class TaxPaidJson
    		{
			public class TaxesPaidJson
			{
					
	
					public long AdvanceTax { get; set; }
					
	
					public long TDS { get; set; }
					
	
					public long TCS { get; set; }
					
	
					public long SelfAssessmentTax { get; set; }
					
	
					/// <summary>
					/// Nothing in this class sums the parts into the total, so the caller must set
					/// it to match AdvanceTax, TDS, TCS and SelfAssessmentTax.
					/// </summary>
					public long TotalTaxesPaid { get; set; }
					}
public TaxesPaidJson TaxesPaid { get; set; }
			public long BalTaxPayable { get; set; }
		
 }
	
	
public class RefundJson
    		{
			public class BankAccountDtlsJson
			{
				public class BankDetailTypeJson
			{
				public string IFSCCode { get; set; }
			public string BankName { get; set; }
			public string BankAccountNo { 
				get;
				set; }
				/// <summary>
				/// Json.NET finds this method by its name and omits BankAccountNo when it returns
				/// false. Null and "" are dropped, but a string of spaces is still written because
				/// the test is IsNullOrEmpty.
				/// </summary>
				public bool ShouldSerializeBankAccountNo()
				{
					if (string.IsNullOrEmpty(BankAccountNo))
						return false;
					else
						return true;
				}
			public string UseForRefund { get; set; }
						/// <summary>
						/// Ignore only drops a null AccountType, so an empty string is written as
						/// "AccountType": "", unlike BankAccountNo above.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
			public string AccountType { get; set; }
				
				}
				
				

				public class ForeignBankDetailsJson
			{
				public string SWIFTCode { get; set; }
			public string BankName { get; set; }
			public string CountryCode { get; set; }
			public string IBAN { get; set; }
				
				}
				
				public string BankDtlsFlag { get; set; }
				
	/// <summary>
	/// With no attribute, a null list is written as "AddtnlBankDetails": null, while an empty list
	/// is written as [].
	/// </summary>
	public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }
	
	/// <summary>
	/// A null list is left out of the output, but an empty list is still written as
	/// "ForeignBankDetails": [].
	/// </summary>
	[JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }
	}



public long RefundDue { get; set; }
			public long NetTaxPyblOn115TDInc { get; set; }
			public BankAccountDtlsJson BankAccountDtls { get; set; }
		
 }
			 }


public class ScheduleITJson
    		{
			public class TaxPaymentJson
			{
					
	
					public string BSRCode { get; set; }
					
	
					/// <summary>
					/// The deposit date is a plain string, so whatever text the caller sets is
					/// written unchanged, with no date parsing or formatting.
					/// </summary>
					public string DateDep { get; set; }
					
	
					public long SrlNoOfChaln { get; set; }
					
	
					public long Amt { get; set; }
					}
			/// <summary>
			/// A null payment list is omitted, while TotalTaxPayments below is always written, even
			/// as 0.
			/// </summary>
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public List<TaxPaymentJson> TaxPayment { get; set; }
	public long TotalTaxPayments { get; set; }
   		}
/// <summary>
/// Most fields in each detail row are guarded. Numbers are written only when non-zero and strings
/// only when neither null nor empty, so a row with GrossAmount 0 and HeadOfIncome null serializes
/// without either key.
/// </summary>
public class ScheduleTDS2Json
    		{
			public class TDSOthThanSalaryDtlsJson
			{
					
	
					public string TDSCreditName { get; set; }
					
	
					public string PANofOtherPerson { get; set; }
				public bool ShouldSerializePANofOtherPerson()
				{
					if (string.IsNullOrEmpty(PANofOtherPerson))
						return false;
					else
						return true;
				}
					
	
					public long AadhaarOfOtherPerson { get; set; }
				/// <summary>
				/// Because the Aadhaar value is held as a long, "not given" can only be shown as 0,
				/// and the guard below drops it from the output.
				/// </summary>
				public bool ShouldSerializeAadhaarOfOtherPerson()
				{
					if (AadhaarOfOtherPerson != 0)
						return true;
					else
						return false;
				}
					
	
					public string TANOfDeductor { get; set; }
					
	
					public int DeductedYr { get; set; }
				/// <summary>
				/// An unset year stays 0 and is omitted, so a row for a year such as 2023 carries
				/// the key and a fresh row does not.
				/// </summary>
				public bool ShouldSerializeDeductedYr()
				{
					if (DeductedYr != 0)
						return true;
					else
						return false;
				}
					
	
					public long BroughtFwdTDSAmt { get; set; }
				public bool ShouldSerializeBroughtFwdTDSAmt()
				{
					if (BroughtFwdTDSAmt != 0)
						return true;
					else
						return false;
				}
					
	/// <summary>
	/// This nested credit-detail class follows the same non-zero and non-empty rules, one guard per
	/// field, applied to its own fields.
	/// </summary>
	public class TaxDeductCreditDtlsJson
			{
					
	
					public long TaxDeductedOwnHands { get; set; }
				public bool ShouldSerializeTaxDeductedOwnHands()
				{
					if (TaxDeductedOwnHands != 0)
						return true;
					else
						return false;
				}
					
	
					public long TaxDeductedIncome { get; set; }
				public bool ShouldSerializeTaxDeductedIncome()
				{
					if (TaxDeductedIncome != 0)
						return true;
					else
						return false;
				}
					
	
					public long TaxDeductedTDS { get; set; }
				public bool ShouldSerializeTaxDeductedTDS()
				{
					if (TaxDeductedTDS != 0)
						return true;
					else
						return false;
				}
					
	
					/// <summary>
					/// Unlike its neighbours, TaxClaimedOwnHands has no guard, so it is written on
					/// every row, including as 0.
					/// </summary>
					public long TaxClaimedOwnHands { get; set; }
					
	
					public long TaxClaimedIncome { get; set; }
				public bool ShouldSerializeTaxClaimedIncome()
				{
					if (TaxClaimedIncome != 0)
						return true;
					else
						return false;
				}
					
	
					public long TaxClaimedTDS { get; set; }
				public bool ShouldSerializeTaxClaimedTDS()
				{
					if (TaxClaimedTDS != 0)
						return true;
					else
						return false;
				}
					
	
					public string TaxClaimedSpouseOthPrsnPAN { get; set; }
				public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
				{
					if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
						return false;
					else
						return true;
				}
					}
public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
	
	
					public long GrossAmount { get; set; }
				public bool ShouldSerializeGrossAmount()
				{
					if (GrossAmount != 0)
						return true;
					else
						return false;
				}
					
	
					public string HeadOfIncome { get; set; }
				public bool ShouldSerializeHeadOfIncome()
				{
					if (string.IsNullOrEmpty(HeadOfIncome))
						return false;
					else
						return true;
				}
					
	
					/// <summary>
					/// AmtCarriedFwd and TANOfDeductor are unguarded and always appear,
					/// AmtCarriedFwd as 0 when unset.
					/// </summary>
					public long AmtCarriedFwd { get; set; }
					
	
					public string TDSSection { get; set; }
				public bool ShouldSerializeTDSSection()
				{
					if (string.IsNullOrEmpty(TDSSection))
						return false;
					else
						return true;
				}
					}
			/// <summary>
			/// Ignore drops a null list. A list holding rows is written even when every guarded
			/// field inside those rows is omitted.
			/// </summary>
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
	public long TotalTDSonOthThanSals { get; set; }
		
 }



/// <summary>
/// This schedule has the same row layout as ScheduleTDS2Json, but its credit-detail class and a few
/// field types are its own.
/// </summary>
public class ScheduleTDS3Json
    		{
			public class TDS3onOthThanSalDtlsJson
			{
				/// <summary>
				/// This nested type mirrors TaxDeductCreditDtlsJson, except that
				/// TaxClaimedSpouseOthPrsnPAN is a long here, so its guard tests for 0 rather than
				/// for an empty string.
				/// </summary>
				public class Taxdeductcreditdtls1
			{
					
	
					public long TaxDeductedOwnHands { get; set; }
				public bool ShouldSerializeTaxDeductedOwnHands()
				{
					if (TaxDeductedOwnHands != 0)
						return true;
					else
						return false;
				}
					
	
					public long TaxDeductedIncome { get; set; }
				public bool ShouldSerializeTaxDeductedIncome()
				{
					if (TaxDeductedIncome != 0)
						return true;
					else
						return false;
				}
					
	
					public long TaxDeductedTDS { get; set; }
				public bool ShouldSerializeTaxDeductedTDS()
				{
					if (TaxDeductedTDS != 0)
						return true;
					else
						return false;
				}
					
	
					public long TaxClaimedOwnHands { get; set; }
					
	
					public long TaxClaimedIncome { get; set; }
				public bool ShouldSerializeTaxClaimedIncome()
				{
					if (TaxClaimedIncome != 0)
						return true;
					else
						return false;
				}
					
	
					public long TaxClaimedTDS { get; set; }
				public bool ShouldSerializeTaxClaimedTDS()
				{
					if (TaxClaimedTDS != 0)
						return true;
					else
						return false;
				}
					
	
					public long TaxClaimedSpouseOthPrsnPAN { get; set; }
				public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
				{
					if (TaxClaimedSpouseOthPrsnPAN != 0)
						return true;
					else
						return false;
				}
					
	
					public string SpouseOthPrsnAadhaar { get; set; }
				public bool ShouldSerializeSpouseOthPrsnAadhaar()
				{
					if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar))
						return false;
					else
						return true;
				}
					}
				
				

				
				public string TDSCreditName { get; set; }
				
	
					public string PANofOtherPerson { get; set; }
				public bool ShouldSerializePANofOtherPerson()
				{
					if (string.IsNullOrEmpty(PANofOtherPerson))
						return false;
					else
						return true;
				}
					
	
					public long AadhaarOfOtherPerson { get; set; }
				public bool ShouldSerializeAadhaarOfOtherPerson()
				{
					if (AadhaarOfOtherPerson != 0)
						return true;
					else
						return false;
				}
					
	
					/// <summary>
					/// PANOfBuyerTenant has no guard, so null is written as "PANOfBuyerTenant":
					/// null. The Aadhaar number below is dropped when it is 0.
					/// </summary>
					public string PANOfBuyerTenant { get; set; }
					
	
					public long AadhaarOfBuyerTenant { get; set; }
				public bool ShouldSerializeAadhaarOfBuyerTenant()
				{
					if (AadhaarOfBuyerTenant != 0)
						return true;
					else
						return false;
				}
					
	
					public long DeductedYr { get; set; }
				public bool ShouldSerializeDeductedYr()
				{
					if (DeductedYr != 0)
						return true;
					else
						return false;
				}
					
	
					public long BroughtFwdTDSAmt { get; set; }
				public bool ShouldSerializeBroughtFwdTDSAmt()
				{
					if (BroughtFwdTDSAmt != 0)
						return true;
					else
						return false;
				}
					
	public Taxdeductcreditdtls1 TaxDeductCreditDtls { get; set; }
	
	
					public long GrossAmount { get; set; }
				public bool ShouldSerializeGrossAmount()
				{
					if (GrossAmount != 0)
						return true;
					else
						return false;
				}
					
	
					public string HeadOfIncome { get; set; }
				public bool ShouldSerializeHeadOfIncome()
				{
					if (string.IsNullOrEmpty(HeadOfIncome))
						return false;
					else
						return true;
				}
					
	
					public long AmtCarriedFwd { get; set; }
					
	
					public string TDSSection { get; set; }
				public bool ShouldSerializeTDSSection()
				{
					if (string.IsNullOrEmpty(TDSSection))
						return false;
					else
						return true;
				}
					}
/// <summary>
/// Without an attribute, a null list is written as null here, whereas ScheduleTDS2Json omits its
/// null list.
/// </summary>
public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
	
	public long TotalTDS3OnOthThanSal { get; set; }
	}
/// <summary>
/// The TCS guards below test &gt; 0 rather than != 0. For example, DeductedYr -1 or TaxClaimedTCS
/// -10 is omitted here, where the TDS schedules would write it.
/// </summary>
public class ScheduleTCSJson
    		{
			public class TCSDetailsJson
			{
					
	public class EmployerOrDeductorOrCollectDetlJson
			{
					
	
					public string TCSCreditName { get; set; }
					
	
					public string TAN { get; set; }
					
	
					public string PANofOtherPerson { get; set; }
				public bool ShouldSerializePANofOtherPerson()
				{
					if (!string.IsNullOrEmpty(PANofOtherPerson))
						return true;
					else
						return false;
				}
					}
public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
	
	
					public int DeductedYr { get; set; }
				public bool ShouldSerializeDeductedYr()
				{
					if (DeductedYr > 0)
						return true;
					else
						return false;
				}
					
	
					/// <summary>
					/// BroughtFwdTCSAmt and AmtCarriedFwd have no guards and are always written.
					/// </summary>
					public long BroughtFwdTCSAmt { get; set; }
					
	public class TCSCurrFYDtlsJson
			{
					
	
					public long TCSAmtCollOwnHands { get; set; }
					
	
					public long TCSAmtCollOthrHands { get; set; }
					}
public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
	
	public class TCSClaimedThisYearDtlsJson
			{
					
	
					public long TCSAmtCollOwnHands { get; set; }
					
	/// <summary>
	/// This class is nested inside TCSClaimedThisYearDtlsJson, and a property of the same name uses
	/// it as its type. In JSON the object sits under TCSClaimedThisYearDtls.TCSAmtCollOthrHands.
	/// </summary>
	public class TCSAmtCollOthrHandsJson
			{
					
	
					public long TaxClaimedTCS { get; set; }
				public bool ShouldSerializeTaxClaimedTCS()
				{
					if (TaxClaimedTCS > 0)
						return true;
					else
						return false;
				}
					
	
					public string PANOfOthrPrsn { get; set; }
				public bool ShouldSerializePANOfOthrPrsn()
				{
					if (!string.IsNullOrEmpty(PANOfOthrPrsn))
						return true;
					else
						return false;
				}
					}
/// <summary>
/// The closing brace on this line ends TCSClaimedThisYearDtlsJson, so the next property belongs to
/// TCSDetailsJson.
/// </summary>
public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }}
public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
	
	
					public long AmtCarriedFwd { get; set; }
					}
			[JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public List<TCSDetailsJson> TCSDetails { get; set; }
	public long TotalSchTCS { get; set; }
   		}
/// <summary>
/// This block holds income heads and aggregate amounts as plain, always-written longs. Only the two
/// payment schedules at its end are omitted when null.
/// </summary>
public class PartB_ATIJson
        {
	public class ScheduleIT1Json
    		{
			public class TaxPayment1Json
			{
					
	
					/// <summary>
					/// ScheduleIT1Json and ScheduleIT2Json both use TaxPaymentsJson for their rows,
					/// so a change to that class alters both schedules.
					/// </summary>
					public List<TaxPaymentsJson> TaxPayments { get; set; }
					}
public TaxPayment1Json TaxPayment1 { get; set; }
			public long Total { get; set; }
		
 }
public class ScheduleIT2Json
    		{
			public class TaxPayment2Json
			{
					
	
					public List<TaxPaymentsJson> TaxPayments { get; set; }
					}
public TaxPayment2Json TaxPayment2 { get; set; }
			public long Total { get; set; }
		
 }
/// <summary>
/// Unlike TaxPaymentJson in ScheduleIT, this row type carries a slno field, which is written on
/// each row, as 0 when unset.
/// </summary>
public class TaxPaymentsJson
        {
	public long slno { get; set; }
			public string BSRCode { get; set; }
		
			public string DateDep { get; set; }
		
			public long SrlNoOfChaln { get; set; }
		
			public long Amt { get; set; }
		
 }
public class HeadOfIncJson
        {
	public long IncomeFromHP { get; set; }
			public long IncomeFromBP { get; set; }
		
			public long IncomeFromCG { get; set; }
		
			public long IncomeFromOS { get; set; }
		
			/// <summary>
			/// Total is stored as given. Nothing here checks it against the four income heads
			/// above.
			/// </summary>
			public long Total { get; set; }
		
 }



public HeadOfIncJson HeadOfInc { get; set; }

			public long LatestTotInc { get; set; }


			public long UpdatedTotInc { get; set; }


			public long AmtPayable { get; set; }


			public long AmtRefundable { get; set; }


			public long LastAmtPayable { get; set; }


			public long Refund { get; set; }


			public long TotRefund { get; set; }


			public long FeeIncUS234F { get; set; }


			public long RegAssessementTAX { get; set; }


			public long AggrLiabilityRefund { get; set; }


			public long AggrLiabilityNoRefund { get; set; }


			public long AddtnlIncTax { get; set; }


			public long NetPayable { get; set; }


			public long TaxUS140B { get; set; }


			public long TaxDue10_11 { get; set; }
		
/// <summary>
/// A null schedule is left out entirely. A non-null schedule is written in full, including Total as
/// 0 and a null TaxPayments list as null.
/// </summary>
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleIT1Json ScheduleIT1 { get; set; }
[JsonProperty(NullValueHandling = NullValueHandling.Ignore)] public ScheduleIT2Json ScheduleIT2 { get; set; }
	 }
/// <summary>
/// These verification fields are unguarded strings, so any property left null is written as null.
/// </summary>
public class VerificationJson
        {
	
public class DeclarationJson
        {
	
public string AssesseeVerName { get; set; }
	public string FatherName { get; set; }
	
public string AssesseeVerPAN { get; set; }
	public string Capacity { get; set; }
	}



public DeclarationJson Declaration { get; set; }


			/// <summary>
			/// Date is kept as free text and serialized exactly as set.
			/// </summary>
			public string Date { get; set; }


			public string Place { get; set; }
	}
		}
	}
}

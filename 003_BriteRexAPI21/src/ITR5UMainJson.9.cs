/*
 * Plain data classes nested inside the partial ITR5UMainJson.ITRJson.ITR5Json classes, shaped to
 * be turned to and from JSON by Newtonsoft.Json; they hold no logic beyond property storage.
 * Schedule classes hold a list of detail rows plus a total, and some detail types are reused, so
 * TaxDeductCreditDtlsJson, EmployerOrDeductorOrCollectDetlJson, TaxPaymentsJson and
 * DeductSec48Json are defined once and nested into several parents. What appears in the output is
 * governed by two mechanisms: NullValueHandling.Ignore attributes that drop null properties, and
 * ShouldSerializeX methods that Newtonsoft finds by name and calls to drop zero numbers or
 * null/empty strings. Fields with neither mechanism are always written, so a long left at its
 * default appears as 0.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5UMainJson
    {
        public partial class ITRJson
        {
		public partial class ITR5Json
            {
			//Class Schedule_IT
			    public class ScheduleITJson
			    {
				
				/// <summary>
				/// Null is dropped only when the list is null; an empty list is not null and is
				/// still written as [].
				/// </summary>
				[Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
				    public List<TaxPaymentJson> TaxPayment {get;set;}
				    /// <summary>
				    /// No guard method, so 0 is written when nothing is assigned; nothing here
				    /// checks that it equals the sum of the Amt values in TaxPayment.
				    /// </summary>
				    public long TotalTaxPayments {get;set;}
				
				//child for Schedule_IT Start From Here For TaxPayment 
				    public class TaxPaymentJson
				    {
					    public string BSRCode {get;set;}
					    public string DateDep {get;set;}
					    public long SrlNoOfChaln {get;set;}
					    public long Amt {get;set;}
					    public string PaymentType {get;set;}
					    /// <summary>
					    /// Newtonsoft pairs this method with PaymentType by its ShouldSerialize
					    /// prefix and calls it during serialization only, not when reading. Null or
					    /// "" drops the key, but a string of spaces passes IsNullOrEmpty and is
					    /// written, e.g. " " gives "PaymentType":" ".
					    /// </summary>
					    public bool ShouldSerializePaymentType()
					    {
						    if (string.IsNullOrEmpty(this.PaymentType))
							    return false;
						    return true;
					    }				
				    }
				//child for Schedule_IT End From Here				
			    }
			//end of Class Schedule IT 			
			//Class Schedule_TDS2
			    public class ScheduleTDS2Json
			    {
				    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
				    public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls {get;set;}
				    /// <summary>
				    /// Unguarded total: written as 0 when unset and not derived from the rows in
				    /// TDSOthThanSalaryDtls.
				    /// </summary>
				    public long TotalTDSonOthThanSals {get;set;}
				//child for Schedule_TDS2 Start From Here
				    public class TDSOthThanSalaryDtlsJson
				    {
					    public string TDSCreditName {get;set;}
					    public string PANofOtherPerson {get;set;}
					    /// <summary>
					    /// The PAN and Aadhaar guards act independently, so a row can be written
					    /// with both keys, one of them, or neither; nothing here requires that at
					    /// least one is set.
					    /// </summary>
					    public bool ShouldSerializePANofOtherPerson()
					    {
						    if (string.IsNullOrEmpty(this.PANofOtherPerson))
							    return false;
						    return true;	
					    }
					    public string AadhaarOfOtherPerson {get;set;}
					    public bool ShouldSerializeAadhaarOfOtherPerson()
					    {
						    if (string.IsNullOrEmpty(this.AadhaarOfOtherPerson))
							    return false;
						    return true;
					    }					
					    public string TANOfDeductor {get;set;}
					    public long DeductedYr {get;set;}
					    /// <summary>
					    /// Any non-zero value, including a negative one, is written; 0 drops the
					    /// key, so a row built without setting DeductedYr carries no year at all.
					    /// </summary>
					    public bool ShouldSerializeDeductedYr()
					    {
						    if (this.DeductedYr != 0)
							    return true;
						    return false;
					    }						
					    /// <summary>
					    /// Unlike the same property in TDS3onOthThanSalDtlsJson, this one has no
					    /// guard and is written even when 0.
					    /// </summary>
					    public long BroughtFwdTDSAmt {get;set;}
					    /// <summary>
					    /// Shared with TDS3 rows; without a NullValueHandling attribute a null
					    /// reference is written as JSON null unless the serializer settings say
					    /// otherwise.
					    /// </summary>
					    public TaxDeductCreditDtlsJson TaxDeductCreditDtls {get;set;}
					    public long GrossAmount {get;set;}
					    public bool ShouldSerializeGrossAmount()
					    {
						    if (this.GrossAmount != 0)
							    return true;
						    return false;
					    }
					    public string HeadOfIncome {get;set;}
					    public bool ShouldSerializeHeadOfIncome()
					    {
						    if (string.IsNullOrEmpty(this.HeadOfIncome))
							    return false;
						    return true;
					    }
					    public long AmtCarriedFwd {get;set;}
				    }
				//child for Schedule_TDS2 End From Here				
			    }
			//end of Class Schedule_TDS2 	
			//Class Schedule_TDS3
			    public class ScheduleTDS3Json
			    {
				    /// <summary>
				    /// This list has no NullValueHandling attribute, unlike the lists of the other
				    /// schedules, so a null list is emitted as null under default settings instead
				    /// of being dropped.
				    /// </summary>
				    public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls {get;set;}
				    public long TotalTDS3OnOthThanSal {get;set;}
				//child for ScheduleTDS3 Start From Here
				    public class TDS3onOthThanSalDtlsJson
				    {
					    public string TDSCreditName {get;set;}
					    public string PANofOtherPerson {get;set;}					
					    public bool ShouldSerializePANofOtherPerson()
					    {
						    if (string.IsNullOrEmpty(this.PANofOtherPerson))
							    return false;
						    return true;
					    }
					    public string AadhaarOfOtherPerson {get;set;}					
					    public bool ShouldSerializeAadhaarOfOtherPerson()
					    {
						    if (string.IsNullOrEmpty(this.AadhaarOfOtherPerson))
							    return false;
						    return true;
					    }
					    /// <summary>
					    /// Only the buyer/tenant Aadhaar beside it is guarded; this PAN is always
					    /// written, as null when unset under default settings.
					    /// </summary>
					    public string PANOfBuyerTenant {get;set;}	
					    public string AadhaarOfBuyerTenant {get;set;}					
					    public bool ShouldSerializeAadhaarOfBuyerTenant()
					    {
						    if (string.IsNullOrEmpty(this.AadhaarOfBuyerTenant))
							    return false;
						    return true;
					    }					
					    public long DeductedYr {get;set;}
					    public bool ShouldSerializeDeductedYr()
					    {
						    if (this.DeductedYr != 0)
							    return true;
						    return false;
					    }	
					    public long BroughtFwdTDSAmt {get;set;}
					    /// <summary>
					    /// Dropped when 0, so a row with nothing brought forward omits the key
					    /// entirely rather than writing 0.
					    /// </summary>
					    public bool ShouldSerializeBroughtFwdTDSAmt()
					    {
						    if (this.BroughtFwdTDSAmt != 0)
							    return true;
						    return false;
					    }					
					    public TaxDeductCreditDtlsJson TaxDeductCreditDtls {get;set;}
					    public long GrossAmount {get;set;}
						public bool ShouldSerializeGrossAmount()
						{
							if (this.GrossAmount != 0)
								return true;
							return false;
						}
					    public string HeadOfIncome {get;set;}
					    public bool ShouldSerializeHeadOfIncome()
					    {
						    if (string.IsNullOrEmpty(this.HeadOfIncome))
							    return false;
						    return true;
					    }
					    public long AmtCarriedFwd {get;set;}
				    }
				//child for ScheduleTDS3 End From Here				
			    }
			//end of Class Schedule_TDS3
			//Class Schedule_TCS
			    public class ScheduleTCSJson
			    {
				    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
				    public List<TCSDetailsJson> TCSDetails {get;set;}
				    public long TotalSchTCS {get;set;}
				//child for Schedule_TCS Start From More
				    public class TCSDetailsJson
				    {
					    /// <summary>
					    /// The TAN and name pair comes from the shared
					    /// EmployerOrDeductorOrCollectDetlJson type; a null reference is written as
					    /// null by default.
					    /// </summary>
					    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl {get;set;}
					    public long DeductedYr {get;set;}
					    public bool ShouldSerializeDeductedYr()
					    {
						    if (this.DeductedYr != 0)
							    return true;
						    return false;
					    }						
					    public long BroughtFwdTCSAmt {get;set;}
					    public bool ShouldSerializeBroughtFwdTCSAmt()
					    {
						    if (this.BroughtFwdTCSAmt != 0)
							    return true;
						    return false;
					    }							
					    /// <summary>
					    /// These three amounts carry no guards and are written even when 0; the
					    /// code does not compute or check any relation among them.
					    /// </summary>
					    public long TotalTCS {get;set;}
					    public long AmtTCSClaimedThisYear {get;set;}
					    public long AmtCarriedFwd {get;set;}
				    }
				//child for Schedule_TCS End From More				
			    }
			//end of Class Schedule_TCS				
			//Class Part_B_ATI
			    public class PartB_ATIJson
			    {
				    /// <summary>
				    /// Every long in this class is unguarded and appears in the output even at 0;
				    /// of its properties, only ScheduleIT1 and ScheduleIT2 can vanish, and only
				    /// when they are null.
				    /// </summary>
				    public HeadOfIncJson HeadOfInc {get;set;}
				    public long LatestTotInc {get;set;}
				    public long UpdatedTotInc {get;set;}
				    public long AmtPayable {get;set;}
				    public long AmtRefundable {get;set;}
				    public long LastAmtPayable {get;set;}
				    public long Refund {get;set;}
				    public long TotRefund {get;set;}
					public long FeeIncUS234F {get;set;}
				    public long RegAssessementTAX {get;set;}
				    public long AggrLiabilityRefund {get;set;}
				    public long AggrLiabilityNoRefund {get;set;}
				    public long AddtnlIncTax {get;set;}
				    public long NetPayable {get;set;}
					public long TaxUS140B {get;set;}
				    public long TaxDue10_11 {get;set;}
				    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
				    public ScheduleIT1Json ScheduleIT1 {get;set;}
				    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]			
				    public ScheduleIT2Json ScheduleIT2 {get;set;}
				//child for Part_B_ATI Start From Here
				    public class ScheduleIT1Json
				    {
					    /// <summary>
					    /// The list sits one object deeper, so the output nests as
					    /// {"TaxPayment1":{"TaxPayments":[...]},"Total":...}; Total is stored, not
					    /// summed from the rows.
					    /// </summary>
					    public TaxPayment1Json TaxPayment1 {get;set;}
					    public long Total {get;set;}
					    public class TaxPayment1Json
					    {
						    public List<TaxPaymentsJson> TaxPayments {get;set;}
					    }
				    }
				    public class ScheduleIT2Json
				    {
					    public TaxPayment2Json TaxPayment2 {get;set;}
					    public long Total {get;set;}
					    public class TaxPayment2Json
					    {
						    /// <summary>
						    /// Same element type as in ScheduleIT1, but the JSON key follows the
						    /// property name, so this level is read and written as "ITTaxPayments"
						    /// and the two wrappers are not interchangeable.
						    /// </summary>
						    public List<TaxPaymentsJson> ITTaxPayments {get;set;}
					    }					
				    }
				    public class TaxPaymentsJson
				    {
					    /// <summary>
					    /// Newtonsoft writes property names as declared unless a naming strategy is
					    /// configured, so this key stays lowercase "slno" while its neighbours are
					    /// capitalised.
					    /// </summary>
					    public long slno {get;set;}
					    public string BSRCode {get;set;}
					    public string DateDep {get;set;}
					    public long SrlNoOfChaln {get;set;}
					    public long Amt {get;set;}
				    }
				    public class HeadOfIncJson
				    {
					    public long IncomeFromHP {get;set;}
					    public long IncomeFromBP {get;set;}
					    public long IncomeFromCG {get;set;}
					    public long IncomeFromOS {get;set;}
					    /// <summary>
					    /// Total is an independent field; for example setting IncomeFromHP to 100
					    /// and IncomeFromOS to 50 leaves Total at 0 until it is assigned.
					    /// </summary>
					    public long Total {get;set;}			
				    }				
					//child for Part_B_ATI End From Here				
			    }
			//end of Class Part_B_ATI
			//Class Verification
			    public class VerificationJson
			    {
				    /// <summary>
				    /// Holds only the declaration; all four of its strings are unguarded and appear
				    /// as null when unset under default settings.
				    /// </summary>
				    public DeclarationJSon Declaration {get;set;}
				//child for Verification Start From Here
				    public class DeclarationJSon
				    {
					    public string AssesseeVerName { get; set; }
					    public string FatherName { get; set; }
					    public string AssesseeVerPAN { get; set; }
					    public string Capacity { get; set; }
				    }	
				//child for Verification End From Here				
			    }
			//end of Class Verification			
			//Class AddressDetail_80G			
			    public class AddressDetail80GJson
			    {
				    public string AddrDetail {get;set;}
				    public string CityOrTownOrDistrict {get;set;}
				    public string StateCode {get;set;}
				    /// <summary>
				    /// Unlike AddressDetailJson and AddressDetailWithZipCodeJson, this PinCode has
				    /// no guard, so an unset code is written as 0.
				    /// </summary>
				    public long PinCode {get;set;}
			    }
			//end of Class AddressDetail_80G　
			//Class OthersInc			
			    public class OthersIncJson
			    {
				    public List<OthersIncDtlsJson> OthersIncDtls {get;set;}
				//child for OthersInc Start From Here
				    public class OthersIncDtlsJson
				    {
					    public string OthNatOfInc { get; set; }
					    public long OthAmount { get; set; }
				    }	
				//child for OthersInc End From Here				
			    }
			//end of Class OthersInc　
			//Class OthersIncDtlsExempt			
			    public class OthersIncDtlsExemptJson
			    {
				    /// <summary>
				    /// Same property name as in OthersIncJson, but its rows are a different type
				    /// that adds NatureDesc and drops an empty OthNatOfInc, so JSON keyed
				    /// "OthersIncDtls" maps to whichever parent type is being read.
				    /// </summary>
				    public List<OthersIncDtlsEIJson> OthersIncDtls {get;set;}
				//child for OthersIncDtlsExempt Start From Here
				    public class OthersIncDtlsEIJson
				    {
					    public string NatureDesc { get; set; }
					    public string OthNatOfInc { get; set; }
						/// <summary>
						/// Only this row type guards OthNatOfInc; OthersIncDtlsJson writes it as
						/// given, null included.
						/// </summary>
						public bool ShouldSerializeOthNatOfInc()
						{
							if (string.IsNullOrEmpty(this.OthNatOfInc))
								return false;
							return true;
						}					
					    public long OthAmount { get; set; }
				    }	
				//child for OthersIncDtlsExempt End From Here				
			    }
			//end of Class OthersIncDtlsExempt　
			//Class UnutilizedCg			
			    public class UnutilizedCgJson
			    {
				    /// <summary>
				    /// A null list is omitted; each row's three strings and two amounts are
				    /// unguarded and always written.
				    /// </summary>
				    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
				    public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls {get;set;}
				//child for UnutilizedCg Start From Here
				    public class UnutilizedCgPrvYrDtlsJson
				    {
					    public string PrvYrInWhichAsstTrnsfrd { get; set; }
					    public string SectionClmd { get; set; }
					    public string YrInWhichAssetAcq { get; set; }
					    public long AmtUtilized { get; set; }
					    public long AmtUnutilized { get; set; }
				    }	
				//child for UnutilizedCg End From Here				
			    }
			//end of Class UnutilizedCg　
			//Class TrnsfImmblPrprty			
			    public class TrnsfImmblPrprtyJson
			    {
				    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
				    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls {get;set;}
				//child for TrnsfImmblPrprty Start From Here
				    public class TrnsfImmblPrprtyDtlsJson
				    {
					    public string NameOfBuyer { get; set; }
					    public string PANofBuyer { get; set; }
					    /// <summary>
					    /// Same rule as the other string guards, in inverted form: true only for a
					    /// non-null, non-empty value.
					    /// </summary>
					    public bool ShouldSerializePANofBuyer()
					    {
						    if (!string.IsNullOrEmpty(this.PANofBuyer))
							    return true;
						    else
							    return false;
					    }
					    public string AaadhaarOfBuyer { get; set; }
					    /// <summary>
					    /// Guarded on its own, so a buyer can be written with either identifier,
					    /// both, or neither.
					    /// </summary>
					    public bool ShouldSerializeAaadhaarOfBuyer()
					    {
						    if (!string.IsNullOrEmpty(this.AaadhaarOfBuyer))
							    return true;
						    else
							    return false;
					    }
					    /// <summary>
					    /// float holds about seven significant digits, so a share assigned with
					    /// more precision is rounded before it is written.
					    /// </summary>
					    public float PercentageShare { get; set; }
					    public long Amount { get; set; }
					    public string AddressOfProperty { get; set; }
					    public string StateCode { get; set; }
						public long PinCode { get; set; }
				    }	
				//child for TrnsfImmblPrprty End From Here				
			    }
			//end of Class TrnsfImmblPrprty　
			//Class NRICgDTAA			
			    public class NRICgDTAAJson
			    {
				    /// <summary>
				    /// No NullValueHandling attribute on this list, so a null list is written as
				    /// null under default settings.
				    /// </summary>
				    public List<NRIDTAADtlsJson> NRIDTAADtls {get;set;}
				//child for NRICgDTAA Start From Here
				    public class NRIDTAADtlsJson
				    {
					    public long DTAAamt { get; set; }
					    public string ItemNoincl { get; set; }
					    public string CountryName { get; set; }
					    public string CountryCode { get; set; }
					    public string DTAAarticle { get; set; }
					    /// <summary>
					    /// The three rates are floats with the same precision limit as
					    /// PercentageShare; ApplicableRate is stored, not chosen here from the
					    /// other two.
					    /// </summary>
					    public float RateAsPerTreaty { get; set; }
					    public string TaxRescertifiedFlag { get; set; }
					    public string SecITAct { get; set; }
					    public float RateAsPerITAct { get; set; }
					    public float ApplicableRate { get; set; }
				    }	
				//child for NRICgDTAA End From Here				
			    }
			//end of Class NRICgDTAA　
			//Class EquityOrUnitSec94TypeMFonSTT			
			    public class EquityOrUnitSec94TypeMFonSTTJson
			    {
				    public long FullConsideration {get;set;}
				    /// <summary>
				    /// When DeductSec48 is null the key is dropped, while FullConsideration and the
				    /// other longs are still written, even at 0.
				    /// </summary>
				    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
				    public DeductSec48Json DeductSec48 {get;set;}
				    /// <summary>
				    /// BalanceCG and CapgainonAssets are plain stored values; nothing here
				    /// subtracts TotalDedn or the loss from FullConsideration.
				    /// </summary>
				    public long BalanceCG {get;set;}		
				    public long LossSec94of7Or94of8 {get;set;}	
				    public long CapgainonAssets {get;set;}				
			    }
			//end of Class EquityOrUnitSec94TypeMFonSTT　
			//Class DeductSec48			
			    public class DeductSec48Json
			    {
				    public long AquisitCost {get;set;}
				    public long ImproveCost {get;set;}
				    public long ExpOnTrans {get;set;}
				    /// <summary>
				    /// TotalDedn is not derived from the three costs above it; each is written as
				    /// assigned, 0 included.
				    /// </summary>
				    public long TotalDedn {get;set;}				
			    }
			//end of Class DeductSec48　
			//Class DateRangeJson			
			    public class DateRangeJson
			    {
				    /// <summary>
				    /// Differs from DateRangeTypeOSJson only in its second key, Upto15Of9 against
				    /// Up16Of6To15Of9, so the class chosen decides which key is written and which
				    /// key is read back.
				    /// </summary>
				    public long Upto15Of6 {get;set;}
				    public long Upto15Of9 {get;set;}
				    public long Up16Of9To15Of12 {get;set;}
				    public long Up16Of12To15Of3 {get;set;}
				    public long Up16Of3To31Of3 {get;set;}
					
			    }
			//end of Class DateRangeJson　
			//Class DateRangeTypeOSJson			
			    public class DateRangeTypeOSJson
			    {
				    public long Upto15Of6 {get;set;}
				    public long Up16Of6To15Of9 {get;set;}
				    public long Up16Of9To15Of12 {get;set;}
				    public long Up16Of12To15Of3 {get;set;}
				    public long Up16Of3To31Of3 {get;set;}
					
			    }
			//end of Class DateRangeTypeOSJson　
			//Class ExciseCustomsVAT			
			    public class ExciseCustomsVATJson
			    {
				    public long UnionExciseDuty {get;set;}
					public long ServiceTax {get;set;}
					public long VATorSaleTax {get;set;}
				    public long CentralGoodServiceTax {get;set;}
				    public long StateGoodServiceTax {get;set;}
				    public long IntegratedGoodServiceTax {get;set;}
					public long UnionTerrGoodServiceTax {get;set;}
				    public long OthDutyTaxCess {get;set;}
				    /// <summary>
				    /// The total is stored independently of the eight components and is not
				    /// recomputed on serialization.
				    /// </summary>
				    public long TotExciseCustomsVAT {get;set;}
					
			    }
			//end of Class ExciseCustomsVAT　
			//Class EmployerOrDeductorOrCollectDetlJson			
			    public class EmployerOrDeductorOrCollectDetlJson
			    {
				    /// <summary>
				    /// Both strings unguarded; an unset TAN is written as null under default
				    /// settings.
				    /// </summary>
				    public string TAN { get; set; }
				    public string EmployerOrDeductorOrCollecterName { get; set; }				  
			    }
			//end of Class EmployerOrDeductorOrCollectDetlJson　
		//Class TaxDeductCreditDtls			
			    public class TaxDeductCreditDtlsJson
			    {
				    /// <summary>
				    /// Each long here is dropped at 0 except TaxClaimedOwnHands, which has no
				    /// guard; a freshly created instance therefore serializes as
				    /// {"TaxClaimedOwnHands":0}.
				    /// </summary>
				    public long TaxDeductedOwnHands {get;set;}
					public bool ShouldSerializeTaxDeductedOwnHands()
					{
						if (this.TaxDeductedOwnHands != 0)
							return true;
						return false;
					}
				    public long TaxDeductedIncome {get;set;}
					public bool ShouldSerializeTaxDeductedIncome()
					{
						if (this.TaxDeductedIncome != 0)
							return true;
						return false;
					}
				    public long TaxDeductedTDS {get;set;}
					public bool ShouldSerializeTaxDeductedTDS()
					{
						if (this.TaxDeductedTDS != 0)
							return true;
						return false;
					}
				    public long TaxClaimedOwnHands {get;set;}
				    public long TaxClaimedIncome {get;set;}
					public bool ShouldSerializeTaxClaimedIncome()
					{
						if (this.TaxClaimedIncome != 0)
							return true;
						return false;
					}
				    public long TaxClaimedTDS {get;set;}
					public bool ShouldSerializeTaxClaimedTDS()
					{
						if (this.TaxClaimedTDS != 0)
							return true;
						return false;
					}
					/// <summary>
					/// The spouse/other-person PAN and Aadhaar are guarded separately, so either
					/// can be written without the other.
					/// </summary>
					public string TaxClaimedSpouseOthPrsnPAN {get;set;}	
					public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
					{
						if (string.IsNullOrEmpty(this.TaxClaimedSpouseOthPrsnPAN))
							return false;
						else
							return true;
					}
					public string SpouseOthPrsnAadhaar {get;set;}
					public bool ShouldSerializeSpouseOthPrsnAadhaar()
					{
						if (string.IsNullOrEmpty(this.SpouseOthPrsnAadhaar))
							return false;
						else
							return true;
					}
			    }
			//end of Class TaxDeductCreditDtls		
			//Class AddressDetail			
			    public class AddressDetailJson
			    {
				    public string AddrDetail { get; set; }
				    public string CityOrTownOrDistrict { get; set; }
				    public string StateCode { get; set; }
					public long PinCode { get; set; }
					/// <summary>
					/// PinCode 0 drops the key and an empty ZipCode drops its key; with PinCode
					/// 560001 and ZipCode "" only "PinCode":560001 is written, and both are written
					/// when both are set.
					/// </summary>
					public bool ShouldSerializePinCode()
					{
						if (this.PinCode == 0)
							return false;
						else
							return true;
					}					
					public string ZipCode { get; set; }
					public bool ShouldSerializeZipCode()
					{
						if (string.IsNullOrEmpty(this.ZipCode))
							return false;
						else
							return true;
					}	
			    }
		//end of Class AddressDetail			
		//Class AddressDetailWithZipCode		
			    public class AddressDetailWithZipCodeJson
			    {
				    public string AddrDetail { get; set; }
				    public string CityOrTownOrDistrict { get; set; }
				    public string StateCode { get; set; }
					/// <summary>
					/// CountryCode has no guard and is written even when null; the pin and zip
					/// guards below match AddressDetailJson.
					/// </summary>
					public string CountryCode { get; set; }
					public long PinCode { get; set; }
					public bool ShouldSerializePinCode()
					{
						if (this.PinCode == 0)
							return false;
						else
							return true;
					}						
					public string ZipCode { get; set; }
					public bool ShouldSerializeZipCode()
					{
						if (string.IsNullOrEmpty(this.ZipCode))
							return false;
						else
							return true;
					}	
			    }
		//end of Class AddressDetailWithZipCode		
		//Class SpeculativeInc		
			    public class SpeculativeIncJSon
			    {
				    /// <summary>
				    /// Same shape as SpecifiedIncJSon but a separate type; IncOfCurYrAfterSetOff is
				    /// stored rather than computed from the two values above it.
				    /// </summary>
				    public long IncOfCurYrUnderThatHead { get; set; }
				    public long BusLossSetoff { get; set; }
				    public long IncOfCurYrAfterSetOff { get; set; }
			    }
		//end of ClassSpeculativeInc
		//Class SpecifiedInc		
			    public class SpecifiedIncJSon
			    {
				    public long IncOfCurYrUnderThatHead { get; set; }
				    public long BusLossSetoff { get; set; }
				    public long IncOfCurYrAfterSetOff { get; set; }
			    }
		//end of ClassSpecifiedInc			
		    }
        }
    }
}

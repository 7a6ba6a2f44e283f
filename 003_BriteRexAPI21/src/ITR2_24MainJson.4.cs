using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Serialization;

namespace BriteRex.API21
{
    public partial class ITR2_24MainJson
    {
        /// <summary>
        /// ITR json
        /// </summary> 
        public partial class ITRJson
        {
            /// <summary>
            /// 80D Section under Chapter VI A
            /// </summary>
            public partial class Schedule80DJson
            {
                /// <summary>
                /// Medical expenditure on health of Self and Family
                /// </summary>
                public partial class Sec80DSelfFamSrCtznHealthJson
                {
                    /// <summary>
                    /// Preventive health check-up
                    /// </summary>
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    /// <summary>
                    /// Medical expenditure
                    /// </summary>
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    /// <summary>
                    /// Parents senior citizen flag
                    /// </summary>
                    public string ParentsSeniorCitizenFlag { get; set; }
                    /// <summary>
                    /// 48. Whether parent(s) is/are Senior Citizen residing with him/her
                    /// </summary>
                    public long Parents { get; set; }
                    /// <summary>
                    /// 49. 80D-Health Insurance Premium: Parents
                    /// </summary>
                    public long HlthInsPremParents { get; set; }
                    /// <summary>
                    /// 50. Preventive health check-up: Parents
                    /// </summary>
                    public long PrevHlthChckUpParents { get; set; }
                    /// <summary>
                    /// 51. If any or both of parent(s) is/are Senior Citizen
                    /// </summary>
                    public long ParentsSeniorCitizen { get; set; }
                    /// <summary>
                    /// 52. 80D-Health Insurance Premium: Parents of Senior Citizen
                    /// </summary>
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    /// <summary>
                    /// 53. Preventive health check-up: Parents of Senior Citizen
                    /// </summary>
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    /// <summary>
                    /// 54. 80D-Medical Expenses: Parents of Senior Citizen
                    /// </summary>
                    public long MedicalExpParentsSrCtzn { get; set; }
                    /// <summary>
                    /// 55. Eligible amount of deduction
                    /// </summary>
                    public long EligibleAmountOfDedn { get; set; }
                }
            }

            /// <summary>
            /// 80G Section under Chapter VI A
            /// </summary>
            public class Schedule80GJson
            {
                /// <summary>
                /// 100% Deduction without approved limit
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJson Don100Percent { get; set; }
                /// <summary>
                /// 50% without Deduction without Approved limit
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
                /// <summary>
                /// 100% Deduction with Approved limit
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }
                /// <summary>
                /// 50% Deduction with Approved limit
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }
                /// <summary>
                /// Total donations eligible for deduction U/s 80G from Donations in cash
                /// </summary>
                public long TotalDonationsUs80GCash { get; set; }
                /// <summary>
                /// Total donations eligible for deduction U/s 80G from Donations in other mode
                /// </summary>
                public long TotalDonationsUs80GOtherMode { get; set; }
                /// <summary>
                /// Total donations eligible for deduction U/s 80G
                /// </summary>
                public long TotalDonationsUs80G { get; set; }
                /// <summary>
                /// Total eligible donations(e-filing
                /// </summary>
                public long TotalEligibleDonationsUs80G { get; set; }
                /// <summary>
                /// 100% Deduction without approved limit
                /// </summary>
                public class Don100PercentJson
                {
                    /// <summary>
                    /// Donee with PAN
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    /// <summary>
                    /// 100% Deduction without approved limit: Total Donations in cash
                    /// </summary>
                    public long TotDon100PercentCash { get; set; }
                    /// <summary>
                    /// 100% Deduction without approved limit: Total Donations in other mode
                    /// </summary>
                    public long TotDon100PercentOtherMode { get; set; }
                    /// <summary>
                    /// 100% Deduction without approved limit: Total Donations
                    /// </summary>
                    public long TotDon100Percent { get; set; }
                    /// <summary>
                    /// 100% Deduction without approved limit: Total eligible donations(e-filing)
                    /// </summary>
                    public long TotEligibleDon100Percent { get; set; }
                }
                /// <summary>
                /// 50% without Deduction without Approved limit
                /// </summary>
                public class Don50PercentNoApprReqdJson
                {
                    /// <summary>
                    /// Donee with PAN
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    /// <summary>
                    /// 50% without Deduction without Approved limit:Total Donations in cash
                    /// </summary>
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    /// <summary>
                    /// 50% without Deduction without Approved limit: Total Donations in other mode
                    /// </summary>
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    /// <summary>
                    /// 50% without Deduction without Approved limit: Total Donations
                    /// </summary>
                    public long TotDon50PercentNoApprReqd { get; set; }
                    /// <summary>
                    /// Total eligible donations(e-filing)
                    /// </summary>
                    public long TotEligibleDon50Percent { get; set; }
                }
                /// <summary>
                /// 100% Deduction with Approved limit
                /// </summary>
                public class Don100PercentApprReqdJson
                {
                    /// <summary>
                    /// Donee with PAN
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    /// <summary>
                    /// 100% Deduction with Approved limit: Total Donations in cash
                    /// </summary>
                    public long TotDon100PercentApprReqdCash { get; set; }
                    /// <summary>
                    /// 100% Deduction with Approved limit: Total Donations in other mode
                    /// </summary>
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    /// <summary>
                    /// 100% Deduction with Approved limit: Total Donations
                    /// </summary>                    
                    public long TotDon100PercentApprReqd { get; set; }
                    /// <summary>
                    /// Total eligible donations(e-filing)
                    /// </summary>
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }
                /// <summary>
                /// 50% Deduction with Approved limit
                /// </summary>
                public class Don50PercentApprReqdJson
                {
                    /// <summary>
                    /// Donee with PAN
                    /// </summary>
                       public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    /// <summary>
                    /// 50% Deduction with Approved limit: Total Donations in cash
                    /// </summary>
                    public long TotDon50PercentApprReqdCash { get; set; }
                    /// <summary>
                    /// 50% Deduction with Approved limit: Total Donations in other mode
                    /// </summary>
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    /// <summary>
                    /// 50% Deduction with Approved limit: Total Donations
                    /// </summary>
                    public long TotDon50PercentApprReqd { get; set; }
                    /// <summary>
                    /// Total eligible donations(e-filing)
                    /// </summary>
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }
                /// <summary>
                /// Donee with PAN
                /// </summary>
                public class DoneeWithPanJson
                {
                    /// <summary>
                    /// Donee with PAN Name
                    /// </summary>
                    public string DoneeWithPanName { get; set; }
                    /// <summary>
                    /// 80G: DonationAddress PAN
                    /// </summary>
                    public string DoneePAN { get; set; }
                    /// <summary>
                    /// 80G :ARNNumber     
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ArnNbr { get; set; }
                    /// <summary>
                    /// 80G : AddressDetail
                    /// </summary>
                    public ITR2_24MainJson.ITRJson.AddressDetail80GJson AddressDetail { get; set; }
                    /// <summary>
                    /// 80G :Donation Amount Cash
                    /// </summary>
                    public long DonationAmtCash { get; set; }                    
                    /// <summary>                    
                    /// 80G :Donation Amount Other Mode
                    /// </summary>
                    public long DonationAmtOtherMode { get; set; }                    
                    /// <summary>
                    /// 80G :Aggregate Donations
                    /// </summary>                    
                    public long DonationAmt { get; set; }                    
                    /// <summary>
                    ///  Eligible Donation Amount (based on exchecquer limit of 10% of adjusted total income and cash/other mode donation)
                    /// </summary>                    
                    public long EligibleDonationAmt { get; set; }
                }
            }


            /// <summary>
            /// 80GGA Section under Chapter VI A -Expenses in case of scientific research or rural development 
            /// </summary>
            public class Schedule80GGAJson
            {
                /// <summary>
                /// Donation Activity
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                /// <summary>
                /// Total Donations in cash for 80GGA     
                /// </summary>
                public long TotalDonationAmtCash80GGA { get; set; }
                /// <summary>
                /// Total Donations in Other mode for 80GGA       
                /// </summary>
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                /// <summary>
                /// Total Donations for 80GGA     
                /// </summary>     
                public long TotalDonationsUs80GGA { get; set; }

                /// <summary>
                /// 80GGA
                /// </summary>
                public long TotalEligibleDonationAmt80GGA { get; set; }                

                /// <summary>
                /// 80GGA :Donation Activity
                /// </summary>
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    /// <summary>
                    /// 80GGA: ClauseUndrDedClaimed
                    /// </summary>
                     
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    /// <summary>
                    /// 80GGA :Donee Name     
                    /// </summary>               
                    public string NameOfDonee { get; set; }
                    /// <summary>
                    /// 80GGA :Donation Address
                    /// </summary>                    
                    public ITR2_24MainJson.ITRJson.AddressDetail80GJson AddressDetail { get; set; }
                    /// <summary>
                    ///  80GGA : DonationAddress PAN
                    /// </summary>
                    public string DoneePAN { get; set; }
                    /// <summary>
                    /// 80GGA :Donation Amount Cash          
                    /// </summary>
                    public long DonationAmtCash { get; set; }
                    /// <summary>
                    /// 80GGA :Donation Amount cash Date
                    /// </summary>
                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json calls a public bool method named ShouldSerialize plus the
                    /// property name to decide whether to write that property. If the property is
                    /// renamed, this method must be renamed with it, or the date will always be
                    /// written again.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        // A null or empty date leaves the key out of the JSON entirely rather than
                        // writing "" or null. A string of only spaces is not empty, so it is still
                        // written.
                        if (!string.IsNullOrEmpty(DonationAmtCashDate))
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// 80GGA :Donation Amount Other Mode
                    /// </summary>
                    public long DonationAmtOtherMode { get; set; }
                    /// <summary>                    
                    /// 80GGA :Aggregate Donations
                    /// </summary>
                    public long DonationAmt { get; set; }
                    /// <summary>
                    /// Eligible Donation Amount
                    /// </summary>
                    public long EligibleDonationAmt { get; set; }
                }
            }

            /// <summary>
            /// Schedule80GGCJSon
            /// </summary>
            public class Schedule80GGCJSon
            {
                /// <summary>
                /// Schedule80GGC Details
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }
                /// <summary>
                ///  Aggregate of donations in cash in respect of donations to political parties       
                /// </summary>    
                public long TotalDonationAmtCash80GGC { get; set; }   
                /// <summary>
                /// Aggregate of donations in Other mode in respect of donations to political parties      
                /// </summary>       
                public long TotalDonationAmtOtherMode80GGC { get; set; }                
                /// <summary>
                ///  Aggregate of donations eligible for deduction in respect of donations to political parties     
                /// </summary>     
                public long TotalDonationsUs80GGC { get; set; }                
                /// <summary>
                /// 80GGC Total eligible donations(e-filing)
                /// </summary>
               public long TotalEligibleDonationAmt80GGC { get; set; }

                /// <summary>
                /// Schedule80GGC Details
                /// </summary>
                public class Schedule80GGCDetailsJson
                {
                    /// <summary>
                    /// 80GGC Date of Donation  (dd/MM/yyyy)
                    /// </summary>
                    public string DonationDate { get; set; }
                    /// <summary>
                    ///  Amount paid in cash for donations in respect of donations to political parties      
                    /// </summary>       
                    public long DonationAmtCash { get; set; }
                    /// <summary>
                    /// Amount paid in Other mode for donations in respect of donations to political parties    
                    /// </summary>              
                    public long DonationAmtOtherMode { get; set; }
                    /// <summary>
                    ///  80GGC: TransactionReferenceNumber
                    /// </summary>
                    public string TransactionRefNum { get; set; }
                    /// <summary>
                    /// 80GGC: IFSCofTransaction
                    /// </summary>
                    public string IFSCCode { get; set; }
                    /// <summary>
                    /// Aggregate of donations  for 80GGC
                    /// </summary>                
                    public long DonationAmt { get; set; }
                    /// <summary>
                    /// 80GGC Eligible Donation        
                    /// </summary>
                    public long EligibleDonationAmt { get; set; }                   
                }
            }

            /// <summary>
            /// 80DD Section under Chapter VI A
            /// </summary>
            public class Schedule80DDJSon
            {
                /// <summary>
                /// 80DD Nature Of Disability- Person with Disability/Person with Severe Disability
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                /// <summary>
                /// 80DD Deduction Amount
                /// </summary>
                public long DeductionAmount { get; set; }
                /// <summary>
                /// 80DDD Dependent Type Spouse/Parent/Sibling
                /// </summary>
                public string DependentType { get; set; }
                /// <summary>
                /// This is the same ShouldSerialize naming convention. It pairs with DependentType
                /// by name only, so both must change together.
                /// </summary>
                public bool ShouldSerializeDependentType()
                {
                    // An unset dependent type is left out of the output. NatureOfDisability gets
                    // the same effect from NullValueHandling.Ignore, but that attribute skips only
                    // null, while this check also skips "".
                    if (string.IsNullOrEmpty(DependentType)) return false;
                    else return true;
                }
                /// <summary>
                /// 80DD Pan of the Dependent
                /// </summary>
                public string DependentPan { get; set; }
                /// <summary>
                /// This pairs with DependentPan by name for Newtonsoft.Json's conditional
                /// serialization.
                /// </summary>
                public bool ShouldSerializeDependentPan()
                {
                    // A missing PAN is omitted instead of being sent as an empty string.
                    // Whitespace-only values still pass and are written.
                    if (string.IsNullOrEmpty(DependentPan)) return false;
                    else return true;
                }
                /// <summary>
                /// Aadhaar of the Dependent 
                /// </summary>
                public string DependentAadhaar { get; set; }

                /// <summary>
                /// This pairs with DependentAadhaar by name. PAN and Aadhaar are checked
                /// independently, so either, both or neither may appear in the output.
                /// </summary>
                public bool ShouldSerializeDependentAadhaar()
                {
                    // Null or "" drops the key. No format check on the Aadhaar value is made here.
                    if (string.IsNullOrEmpty(DependentAadhaar)) return false;
                    else return true;
                }

                /// <summary>
                /// Form Filing date 'dd/MM/yyyy'  
                /// </summary>
                public string Form10IAFilingDate { get; set; }
                /// <summary>
                /// This pairs with Form10IAFilingDate by name for Newtonsoft.Json's conditional
                /// serialization.
                /// </summary>
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    // An empty filing date is left out. A non-empty value is written exactly as
                    // stored, with no date parsing or reformatting here, so it must already be in
                    // dd/MM/yyyy form.
                    if (string.IsNullOrEmpty(Form10IAFilingDate)) return false;
                    else return true;
                }
                /// <summary>
                /// JSON: AckNum:Form10IA
                /// </summary>
                public string Form10IAAckNum { get; set; }
                /// <summary>
                /// This pairs with Form10IAAckNum by name. Both Form 10IA fields are tested
                /// separately, so one can be written without the other.
                /// </summary>
                public bool ShouldSerializeForm10IAAckNum()
                {
                    // Null or "" omits the acknowledgement number from the JSON.
                    if (string.IsNullOrEmpty(Form10IAAckNum)) return false;
                    else return true;
                }
                /// <summary>
                /// UDIDNum
                /// </summary>
                public string UDIDNum { get; set; }
                /// <summary>
                /// This pairs with UDIDNum by name for Newtonsoft.Json's conditional serialization.
                /// </summary>
                public bool ShouldSerializeUDIDNum()
                {
                    // An unset UDID number is not written. DeductionAmount is a long and has no
                    // such method, so it is always written, even when zero.
                    if (string.IsNullOrEmpty(UDIDNum)) return false;
                    else return true;
                }
            }

            /// <summary>
            /// 80U Section under Chapter VI A
            /// </summary>
            public class Schedule80UJSon
            {
                /// <summary>
                /// Nature Of Disability- AssesseePwD/AssesseeSvrDisability
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                /// <summary>
                /// DeductionAmount
                /// </summary>
                public long DeductionAmount { get; set; }
                /// <summary>
                /// Form10IAFilingDate
                /// </summary>
                public string Form10IAFilingDate { get; set; }
                /// <summary>
                ///  Should Serialize Form 10 I A FilingDate 
                /// </summary>
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    // The same rule as Schedule80DDJSon applies: a null or empty filing date is
                    // left out. Any non-empty text is written unchanged.
                    if (string.IsNullOrEmpty(Form10IAFilingDate)) return false;
                    else return true;
                }
                /// <summary>
                /// Form10IAAckNum
                /// </summary>
                public string Form10IAAckNum { get; set; }
                /// <summary>
                /// This pairs with Form10IAAckNum by name for Newtonsoft.Json's conditional
                /// serialization.
                /// </summary>
                public bool ShouldSerializeForm10IAAckNum()
                {
                    // Null or "" drops the key. Whitespace-only text is still written.
                    if (string.IsNullOrEmpty(Form10IAAckNum)) return false;
                    else return true;
                }
                /// <summary>
                /// UDIDNum
                /// </summary>
                public string UDIDNum { get; set; }
                /// <summary>
                /// This pairs with UDIDNum by name for Newtonsoft.Json's conditional serialization.
                /// </summary>
                public bool ShouldSerializeUDIDNum()
                {
                    // An empty UDID number is omitted. This class has no dependent fields, unlike
                    // Schedule80DDJSon.
                    if (string.IsNullOrEmpty(UDIDNum)) return false;
                    else return true;
                }
            }

            /// <summary>
            /// AMT Section under Chapter VI A
            /// </summary>
            public class ScheduleAMTJson
            {
                /// <summary>
                /// 120. Total income reported at item 19 in Part B TI
                /// </summary>
                public long TotalIncItemPartBTI { get; set; }
                /// <summary>
                /// 121. Deduction claimed under any section, other than the deduction under section 80P or section 80-IA or 80-IAB or 80-IC or 80-ID or 80-IE, included in the amount specified at item no 16 in Part B TI
                /// </summary>
                public long DeductionClaimUndrAnySec { get; set; }
                /// <summary>
                /// 122. Adjusted totalincome under section 115JC
                /// </summary>
                public long AdjustedUnderSec115JC { get; set; }
                /// <summary>
                /// 123. Alternate Minimum Tax (AMT) payable under section 115JC
                /// </summary>
                public long TaxPayableUnderSec115JC { get; set; }
            }

            /// <summary>
            /// ScheduleAMTCJson
            /// </summary>
            public class ScheduleAMTCJson
            {
                /// <summary>
                /// 124. Alternate Minimum Tax (AMT) payable under section 115JC
                /// </summary>
                public long TaxSection115JC { get; set; }
                /// <summary>
                /// 125. Tax payable under other provisions of the Act
                /// </summary>
                public long TaxOthProvisions { get; set; }
                /// <summary>
                /// 126. AMT Credit available in the year under Sec 115JD
                /// </summary>
                public long AmtTaxCreditAvailable { get; set; }
                /// <summary>
                /// Amt Credit for Preceding years
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }
                /// <summary>
                /// 127. Current Year Assessment Year
                /// </summary>
                public string CurrAssYr { get; set; }
                /// <summary>
                /// 128. Current year-AMT Credit carried forward
                /// </summary>
                public long CurrYrAmtCreditFwd { get; set; }
                /// <summary>
                /// 129. Current year-Credit carried forward
                /// </summary>
                public long CurrYrCreditCarryFwd { get; set; }
                /// <summary>
                /// 130. Total: Gross
                /// </summary>
                public long TotAMTGross { get; set; }
                /// <summary>
                /// 131. Total: Amt Credit Setoff
                /// </summary>
                public long TotSetOffEys { get; set; }
                /// <summary>
                /// 132. Total: Balance brought forward
                /// </summary>
                public long TotBalBF { get; set; }
                /// <summary>
                /// 133. Total: Amt Credit Utilised CY
                /// </summary>
                public long TotAmtCreditUtilisedCY { get; set; }
                /// <summary>
                ///Total: Balance AmtCredit Carry forward
                /// </summary>
                public long TotBalAMTCreditCF { get; set; }
                /// <summary>
                /// 135. Amt Credit available for following year
                /// </summary>
                public long TaxSection115JD { get; set; }     
                /// <summary>
                /// 134. AMT Credit available
                /// </summary>
                public long AmtLiabilityAvailable { get; set; }
                /// <summary>
                /// ScheduleAMTCDtlsJson
                /// </summary>
                public class ScheduleAMTCDtlsJson
                {
                    /// <summary>
                    /// 137. Assessment Year
                    /// </summary>
                    public string AssYr { get; set; }
                    /// <summary>
                    /// 138. Gross AMT Credit Available
                    /// </summary>
                    public long Gross { get; set; }
                    /// <summary>
                    /// 139. Amount of Tax Credit (Alt. Min. Tax) set-off during the year from ITR-5or Form 67
                    /// </summary>
                    public long AmtCreditSetOfEy { get; set; }
                    /// <summary>
                    /// 140. Balance Tax Credit (Alt.Min.Tax) Brought Forward in ITR-5
                    /// </summary>
                    public long AmtCreditBalBroughtFwd { get; set; }
                    /// <summary>
                    /// 141. Amount of Tax Credit (Alt. Min. Tax) Utilised during the year
                    /// </summary>
                    public long AmtCreditUtilized { get; set; }
                    /// <summary>
                    /// 142. Balance Tax Credit (Alt. Min. Tax) Carried Forward
                    /// </summary>
                    public long BalAmtCreditCarryFwd { get; set; }
                }
            }

            /// <summary>
            /// ScheduleSPIJson
            /// </summary>
            public class ScheduleSPIJson
            {
                /// <summary>
                /// SpecifiedPerson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }
                /// <summary>
                /// SpecifiedPersonJson
                /// </summary>
                public class SpecifiedPersonJson
                {
                    /// <summary>
                    /// 69. Specified person-Name of Specified Person
                    /// </summary>
                    public string SpecifiedPersonName { get; set; }
                    /// <summary>
                    /// 70. Specified person-Specified Person PAN
                    /// </summary>
                    public string PANofSpecPerson { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json uses this method, by name, to decide whether to write
                    /// PANofSpecPerson.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson()
                    {
                        // The PAN is written only when it holds text. Null and "" are left out, so
                        // an entry may carry a PAN, an Aadhaar number, both or neither.
                        if (!string.IsNullOrEmpty(PANofSpecPerson))
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// 71. Specified person-Aadhaar Number of Specified Person
                    /// </summary>
                    public string AaadhaarOfSpecPerson { get; set; }
                    /// <summary>
                    /// This pairs with AaadhaarOfSpecPerson, with its spelling as it stands.
                    /// Renaming the property without renaming this method would make the value be
                    /// written always.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfSpecPerson()
                    {
                        // The Aadhaar number is written only when non-empty. ReltnShip and
                        // HeadIncIncluded have no such check and are written even when null.
                        if (!string.IsNullOrEmpty(AaadhaarOfSpecPerson))
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// 72. Specified person-Relationship with specified person
                    /// </summary>
                    public string ReltnShip { get; set; }
                    /// <summary>
                    /// 73. Specified person-Amount of Income of Specified person included
                    /// </summary>
                    public long AmtIncluded { get; set; }
                    /// <summary>
                    /// 74. Specified person-Head of Income of Specified person included
                    /// </summary>
                    public string HeadIncIncluded { get; set; }
                }
            }

            /// <summary>
            /// ScheduleSIJson
            /// </summary>
            public class ScheduleSIJson
            {
                /// <summary>
                /// SplCodeRateTax
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                /// <summary>
                /// 62. Total Special Rate income
                /// </summary>
                public long TotSplRateInc { get; set; }
                /// <summary>
                /// 63. Total Tax on Special Rate income
                /// </summary>
                public long TotSplRateIncTax { get; set; }
                /// <summary>
                /// SplCodeRateTaxJson
                /// </summary>
                public class SplCodeRateTaxJson
                {
                    /// <summary>
                    /// 64. Special income-Section Code
                    /// </summary>
                    public string SecCode { get; set; }
                    /// <summary>
                    /// 65. Special income-Special Rate
                    /// </summary>
                    public long SplRatePercent { get; set; }
                    /// <summary>
                    /// 66. Special income-Special Rate Income- Income
                    /// </summary>
                    public long SplRateInc { get; set; }
                    /// <summary>
                    /// 67. Special income-Special Rate Income- Tax on Income
                    /// </summary>
                    public long SplRateIncTax { get; set; }
                    // if SplTaxIncome is 0 or empty is not required in ITR JSON
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        // Only exactly zero is suppressed. Negative and positive amounts are
                        // written, so 0 drops the key while -5 and 5 both appear.
                        if (SplTaxIncome == 0) return false;
                        else return true;
                    }
                    /// <summary>
                    /// SplTaxIncome                    
                    /// </summary>
                    public long SplTaxIncome { get; set; }
                }
            }

            /// <summary>
            /// ScheduleEIJson
            /// </summary>
            public class ScheduleEIJson
            {
                /// <summary>
                /// 76. Income – Interest Income
                /// </summary>
                public long InterestInc { get; set; }
                /// <summary>
                /// 77. Income – Sch EI
                /// </summary>
                public long GrossAgriRecpt { get; set; }
                /// <summary>
                /// 78. Income – Agri: Expenses
                /// </summary>
                public long ExpIncAgri { get; set; }
                /// <summary>
                /// 79. Income – unabsorbed Agri Loss of 8 previous years set off
                /// </summary>
                public long UnabAgriLossPrev8 { get; set; }
                /// <summary>
                /// 80. Income – Portion of Income which is exempt u/r 7 of IT Rules
                /// </summary>
                public long NetAgriIncOrOthrIncRule7 { get; set; }
                /// <summary>
                /// ExcNetAgriInc
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                /// <summary>
                /// OthersIncJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                /// <summary>
                /// 90. Income – Others – Total Amount
                /// </summary>
                public long Others { get; set; }
                /// <summary>
                /// IncNotChrgblAsPerDTAA
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                /// <summary>
                /// 92. Income – Income which is not chargeable to tax – Total Amount
                /// </summary>
                public long IncNotChrgblToTax { get; set; }
                /// <summary>
                /// 93. Income – Income which is not chargeable to tax – Exempt u/s 9A(2) of Income-tax Act
                /// </summary>
                public long PassThrIncNotChrgblTax { get; set; }
                /// <summary>
                /// 94. Income – Income which is not chargeable to tax – Totally exempt long
                /// </summary>
                public long TotalExemptInc { get; set; }
                /// <summary>
                /// This class holds the district-wise rows behind the exempt agricultural income. A
                /// null list of rows is left out of the JSON.
                /// </summary>
                public class ExcNetAgriIncJson
                {
                    /// <summary>
                    /// ExcNetAgriIncDtls
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                    /// <summary>
                    /// This is one row per parcel of land. PinCode is a long and is always written,
                    /// so an unset row shows 0 rather than an absent key.
                    /// </summary>
                    public class ExcNetAgriIncDtlsJson
                    {
                        /// <summary>
                        /// 82. Income – Portion of Income which is exempt u/r 7 of IT Rules- Name of District
                        /// </summary>
                        public string NameOfDistrict { get; set; }
                        /// <summary>
                        /// 83. Income – Portion of Income which is exempt u/r 7 of IT Rules- Area Pincode
                        /// </summary>
                        public long PinCode { get; set; }
                        /// <summary>
                        /// 84. Income – Portion of Income which is exempt u/r 7 of IT Rules- Area Measurement
                        /// </summary>
                        public float MeasurementOfLand { get; set; }
                        /// <summary>
                        /// 85. Income – Portion of Income which is exempt u/r 7 of IT Rules- Income from agriculture land owned and possessed
                        /// </summary>
                        public string AgriLandOwnedFlag { get; set; }
                        /// <summary>
                        /// 86. Income – Portion of Income which is exempt u/r 7 of IT Rules- JUrisdiction from agriculture land or is assessable to land revenue
                        /// </summary>
                        public string AgriLandIrrigatedFlag { get; set; }
                    }
                }

                /// <summary>
                /// OthersIncJson
                /// </summary>
                public class OthersIncJson
                {
                    /// <summary>
                    /// OthersIncDtls
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    /// <summary>
                    /// This is one row of other exempt income. Each row carries a nature, an
                    /// optional free-text nature and an amount.
                    /// </summary>
                    public class OthersIncDtlsJson
                    {
                        /// <summary>
                        /// 88. Income – Others – Amount- Nature
                        /// </summary>
                        public string NatureDesc { get; set; }
                        /// <summary>
                        /// This is the free-text nature of income. It is written only when it has
                        /// text, as decided by the method below, while NatureDesc is always
                        /// written.
                        /// </summary>
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json uses this method, by name, to decide whether to write
                        /// OthNatOfInc.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            // Null or "" omits the key, so rows whose NatureDesc needs no free
                            // text carry only NatureDesc and OthAmount.
                            if (!string.IsNullOrEmpty(OthNatOfInc))
                                return true;
                            else return false;
                        }
                        /// <summary>
                        /// 89.  Income – Others – Amount- Amount
                        /// </summary>
                        public long OthAmount { get; set; }
                    }
                }

                /// <summary>
                /// This class holds income not chargeable to tax under a tax treaty, one detail row
                /// per country and nature of income.
                /// </summary>
                public class IncNotChrgblAsPerDTAAJson
                {
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                    /// <summary>
                    /// This is one treaty-exempt income row. All of its string fields are written
                    /// as they are, including null, unless the serializer settings say otherwise.
                    /// </summary>
                    public class IncNotChrgblAsPerDTAADtlsJson
                    {
                        /// <summary>
                        /// 103. Income from other country-AmountOfIncome
                        /// </summary>
                        public long AmountOfIncome { get; set; }
                        /// <summary>
                        /// 102. Income from other country-NatureOfIncome
                        /// </summary>
                        public string NatureOfIncome { get; set; }
                        /// <summary>
                        /// 104. Income from other country-CountryName
                        /// </summary>
                        public string CountryName { get; set; }
                        /// <summary>
                        /// 105. Income from other country-CountryCode
                        /// </summary>
                        public string CountryCodeExcludingIndia { get; set; }
                        /// <summary>
                        /// 106. Income from other country-ArticleOfDTAA
                        /// </summary>
                        public string ArticleOfDTAA { get; set; }
                        /// <summary>
                        /// 107. Income from other country-HeadOfIncome
                        /// </summary>
                        public string HeadOfIncome { get; set; }
                        /// <summary>
                        /// 108. Whether TRC is available
                        /// </summary>
                        public string TRCFlag { get; set; }
                    }
                }
            }

            /// <summary>
            /// SchedulePTI
            /// </summary>
            public class SchedulePTIJson
            {
                /// <summary>
                /// SchedulePTIDtls
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                /// <summary>
                /// SchedulePTIDtlsJson
                /// </summary>
                public class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// 144. PTI
                    /// </summary>
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    /// <summary>
                    /// 145. PTI
                    /// </summary>
                    public string BusinessName { get; set; }
                    /// <summary>
                    /// 146. PTI
                    /// </summary>
                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// 147. PTI
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }
                    /// <summary>
                    /// 163. PTI
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    /// <summary>
                    /// 174. PTI
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    /// <summary>
                    /// 186. PTI
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                    /// <summary>
                    /// 193. PTI
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                    /// <summary>
                    /// 200. PTI
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                    /// <summary>
                    /// SchedulePTITypeJson
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        /// <summary>
                        /// 148. PTI
                        /// </summary>
                        public long AmountOfInc { get; set; }
                        /// <summary>
                        /// 149. PTI
                        /// </summary>
                        public long CurrYrLossShareByInvstFund { get; set; }
                        /// <summary>
                        /// 150. PTI
                        /// </summary>
                        public long NetIncomeLoss { get; set; }
                        /// <summary>
                        /// 151. PTI
                        /// </summary>
                        public long TDSAmount { get; set; }
                    }

                    /// <summary>
                    /// CapitalGainsPTIJson
                    /// </summary>
                    public class CapitalGainsPTIJson
                    {
                        /// <summary>
                        /// 164. PTI
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson ShortTermCG { get; set; }
                        /// <summary>
                        /// 168. PTI
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson STCG_Sec111A { get; set; }
                        /// <summary>
                        /// 173. PTI
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson STCG_Others { get; set; }
                        /// <summary>
                        /// 169. PTI
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LongTermCG { get; set; }
                        /// <summary>
                        /// 170. PTI
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LTCG_Sec112A { get; set; }
                        /// <summary>
                        /// 171. PTI
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LTCG_Others { get; set; }
                    }

                    /// <summary>
                    /// IncClmdPTIJson
                    /// </summary>
                    public class IncClmdPTIJson
                    {
                        /// <summary>
                        /// 175. PTI
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }
                        /// <summary>
                        /// 176. PTI
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }
                        /// <summary>
                        /// 182. PTI
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }
                        /// <summary>
                        /// 184. PTI
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                    }

                    /// <summary>
                    /// SchedulePTITypeOS23FBBJson
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {
                        /// <summary>
                        /// 187. PTI
                        /// </summary>
                        public long AmountOfInc { get; set; }
                        /// <summary>
                        /// 188. PTI
                        /// </summary>
                        public long NetIncomeLoss { get; set; }
                        /// <summary>
                        /// 189. PTI
                        /// </summary>
                        public long TDSAmount { get; set; }
                    }

                    /// <summary>
                    /// SchedulePTIIncExmtTypeJson
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson
                    {
                        /// <summary>
                        /// 183. PTI
                        /// </summary>
                        public string SectionCode { get; set; }
                        /// <summary>
                        /// When no amount block is set, the key is omitted. SectionCode above has
                        /// no such attribute and is written even when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                    }
                }
            }

            /// <summary>
            /// ScheduleFSIJson
            /// </summary>
            public partial class ScheduleFSIJson
            {
                /// <summary>
                /// ScheduleFSIDtls
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                /// <summary>
                /// ScheduleFSIDtlsJson
                /// </summary>
                public partial class ScheduleFSIDtlsJson
                {
                    /// <summary>
                    /// 110. Schedule FSI- Name of the country outside India
                    /// </summary>
                    public string CountryName { get; set; }
                    /// <summary>
                    /// 111. Schedule FSI-Country code of the country outside India
                    /// </summary>
                    public string CountryCodeExcludingIndia { get; set; }
                    /// <summary>
                    /// 112. Schedule FSI-Tax identification number in the country outside India
                    /// </summary>
                    public string TaxIdentificationNo { get; set; }
                    /// <summary>
                    /// 113. Schedule FSI-Income under the head “Salaries” included from the country outside India even if not taxable in India
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncFromSal { get; set; }
                    /// <summary>
                    /// 114. Schedule FSI-Income under the head “House Property” included from the country outside India even if not taxable in India
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncFromHP { get; set; }
                    /// <summary>
                    /// 115. Schedule FSI-Income under the head “Capital Gains” included from the country outside India even if not taxable in India
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncCapGain { get; set; }
                    /// <summary>
                    /// 116. Schedule FSI-Income under the head “Other sources” included from the country outside India even if not taxable in India
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleFSIIncTypeJson IncOthSrc { get; set; }
                    /// <summary>
                    /// TotalCountryWise
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TotalScheduleFSIIncTypeJson TotalCountryWise { get; set; }
                    /// <summary>
                    /// ScheduleFSIIncTypeJson
                    /// </summary>
                    public class ScheduleFSIIncTypeJson
                    {
                        /// <summary>
                        /// 113.2 Schedule FSI-Income under the head “Salaries” included from the country outside India even if not taxable in India -IncFrmOutsideInd
                        /// </summary>
                        public long IncFrmOutsideInd { get; set; }
                        /// <summary>
                        /// 113.3 Schedule FSI-Income under the head “Salaries” included from the country outside India even if not taxable in India -TaxPaidOutsideInd
                        /// </summary>
                        public long TaxPaidOutsideInd { get; set; }
                        /// <summary>
                        /// 113.4 Schedule FSI-Income under the head “Salaries” included from the country outside India even if not taxable in India -TaxPayableinInd
                        /// </summary>
                        public long TaxPayableinInd { get; set; }
                        /// <summary>
                        /// 113.5 Schedule FSI-Income under the head “Salaries” included from the country outside India even if not taxable in India -TaxReliefinInd
                        /// </summary>
                        public long TaxReliefinInd { get; set; }
                        /// <summary>
                        /// 113.6 Schedule FSI-Income under the head “Salaries” included from the country outside India even if not taxable in India -DTAAReliefUs90or90A
                        /// </summary>
                        public string DTAAReliefUs90or90A { get; set; }

                        /// <summary>
                        /// ShouldSerializeDTAAReliefUs90or90A
                        /// </summary>
                        /// <returns>bool</returns>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            // Relief under section 90 or 90A is written only when it holds text.
                            // The four amounts above are longs and are always written, zero
                            // included.
                            if (!string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                return true;
                            else return false;
                        }
                    }
                    /// <summary>
                    /// TotalScheduleFSIIncTypeJson
                    /// </summary>
                    public partial class TotalScheduleFSIIncTypeJson
                    {
                        /// <summary>
                        /// Total income from the country outside India -IncFrmOutsideInd
                        /// </summary>
                        public long IncFrmOutsideInd { get; set; }
                    }
                }
            }
        }
    }
}

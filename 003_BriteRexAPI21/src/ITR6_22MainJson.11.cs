using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    /// <summary>
    /// This file contains JSON classes generated from the JSON schema of ITR-6 21.0 Scheme of IncomeXML.
    /// IncomeXML Utility                 : IncomeXMLv2.2_MainStable_4314_ B2C ONLY
    /// Input Json Schema ICAI Version    : v2.2.2 (Utility_v4.0_Main_Stable_2908)
    /// Date of Release                   : 03/06/2022
    /// </summary>
    /// 

    /// <summary>
    /// ==========IncomeTaxOfAssessee==========
    /// ==========PartB-LocationOfBranchOrSubCompany==========
    /// 0..1 LocationBranchSubComp
    /// ==========PartA-GeneralInfo==========
    /// 0..1 PersonalInfo
    /// 0..1 FilingStatus
    /// ==========ScheduleFA_4==========
    /// 0..1 ScheduleFA
    /// ==========Schedule -BFLA==========
    /// 0..1 ScheduleBFLA
    /// ==========ScheduleCYLA==========
    /// 0..1 ScheduleCYLA
    /// ==========ScheduleBFLA==========
    /// 0..1 ScheduleBFLA9
    /// 0..1 ScheduleBFLA10
    /// ==========ScheduleCFL==========
    /// 0..1 ScheduleCFL10T_9T_8T
    /// ==========ScheduleBP==========
    /// 0..1 PersonalInfo
    /// 0..1 GSTINDetails
    /// 0..1 FinanclPartclrsBS
    /// 0..1 FinanclPartclrsPL
    /// 0..1 BSDebtors
    /// 0..1 BSLoans
    /// 0..1 BSCreditors
    /// 0..1 BSLoansAndAdvncs
    /// 0..1 BSLbltElectoralTrust
    /// 0..1 BSLbltProvisionForLiabs
    /// 0..1 BSLbltRsrvNSurp
    /// 0..1 BSLbltUnsecrdLoanJewel
    /// 0..1 BSLbltOthLoans
    /// 0..1 BSLiabSundryCredtEtc
    /// 0..1 BSLiabOthers
    /// 0..1 BSPPETotal
    /// 0..1 BSOtherAstTotal
    /// 0..1 BSInvstTotal
    /// 0..1 BSSundryDebtor
    /// 0..1 BSCashBnkBalTotal
    /// 0..1 BSLoanAdvOthAstTotal
    /// ==========ScheduleNOA==========
    /// 0..1 ScheduleNOA
    /// ==========Schedule-OS==========
    /// 0..1 ScheduleOS
    /// ==========ScheduleCG==========
    /// 0..1 ScheduleCG
    /// ==========ITD==========
    /// 0..1 ITD
    /// ==========FieldInfo==========
    /// 0..1 FieldInfo
    /// ==========ScheduleEA==========
    /// 0..1 ScheduleEA10
    /// 0..1 ScheduleEA35
    /// 0..1 ScheduleEA35AB
    /// 0..1 ScheduleEA35(1i)(1ii)-(1iii)
    /// ==========IncomeTaxOfAssessee==========
    /// ==========ScheduleEVDRI==========
    /// 0..1 ScheduleEVDRI
    /// ==========ScheduleEI==========
    /// 0..1 ScheduleEI
    /// ==========ScheduleDI==========
    /// 0..1 ScheduleDIT
    /// 0..1 ScheduleDIS
    /// 0..1 ScheduleDIL
    /// ==========ScheduleOI==========
    /// 0..1 ScheduleOI
    /// ==========Schedule-CYLA==========
    /// 0..1 BusinessLossInLast4Asst
    /// ==========ScheduleCG==========
    /// 0..1 SectionWiseSumOfICG
    /// 0..1 ICGBtTaxedAt
    /// ==========ScheduleBFLA==========
    /// 0..1 SectionWiseICGlssBfrSetoff
    /// ==========ScheduleCBSL==========
    /// 0..1 SumOfPreviousYearLoss
    /// 0..1 SumOfCurrentYearLoss
    /// 0..1 PreviousYearLossLTCG112A
    /// 0..1 CurrentYearLossLTCG112A
    /// ==========ScheduleBFLA==========
    /// 0..1 CrntYearBusinessLoss
    /// 0..1 BalBFLossAftrSetoff
    /// ==========ScheduleCBFLA==========
    /// 0..1 SumOfCurrentYearBusinessLoss
    /// ==========ScheduleCFL==========
    /// 0..1 TotalBalanceCarryForward
    /// ==========Schedule-BFLA==========
    /// 0..1 SetoffFutureIncomeChap6
    /// 0..1 SetoffFutureIncomeChap4
    /// 0..1 SetoffFutureIncomeChap3
    /// ==========ScheduleCYLA==========
    /// 0..1 LossSetOff
    /// 0..1 IncomeAfterSetOffBusProfession
    /// 0..1 NPPIncBus44ADA
    /// 0..1 NPPIncNoBus44AD
    /// 0..1 NPPIncBus44AE
    /// ==========Schedule-BFLA==========
    /// 0..1 BFLossSetoff1/* 0..1 DeemedIncIfAny
    /// 0..1 TaxableIncUsAboveCasesFlg
    /// 0..1 DeemedIncProvBP
    /// 0..1 DeemedIncProfessionals
    /// 0..1 DeemedIncOtherCondition
    /// ==========Schedule-BFLA==========
    /// 0..1 CurrentAssmntYear
    /// 0..1 PreviousAssmntYear
    /// ==========ScheduleCFL==========
    /// 0..1 PartB_ICGPrev10T
    /// 0..1 PartB_ICGPrev9T
    /// 0..1 PartB_ICGPrev8T
    /// ==========ScheduleBP==========
    /// 0..1 RetireBenfWithEmployer
    /// 0..1 OthRetireBenfWithEmployer
    /// 0..1 OthITCredit
    /// 0..1 OthSpecHUFStatus
    /// 0..1 AmountChargeableUndSpecialProv
    /// 0..1 SuprlossApplUndSpecifProv
    /// 0..1 ProfUnderSpecifProvBroughtFwd
    /// ==========Schedule-BFLA==========
    /// 0..1 BFLossSetoff7IA
    /// ==========ScheduleCFL==========
    /// 0..1 BalanceCarryForward
    /// ==========Schedule-BFLA==========
    /// 0..1 BFLossSetoff10
    /// 0..1 BalBFLossAftSetoff10
    /// ==========ScheduleBP==========
    /// 0..1 ScheduleSpeciallyDisallowedNotPaid
    /// 0..1 ScheduleIDS
    /// 0..1 ScheduleETR
    /// 0..1 ScheduleCGBP
    /// 0..1 ScheduleGSTR
    /// ==========Schedule-BFLA==========
    /// 0..1 BFLossSetoffCurrentAssmntYear
    /// 0..1 BFLossSetoffPreviousAssmntYear
    /// 0..1 TotalBFLossSetoff
    /// 0..1 BalLossAftCurrentSetoffCurrentAssmntYear
    /// 0..1 BalLossAftCurrentSetoffPreviousAssmntYear
    /// 0..1 BalLossAftAllSetoff
    /// 0..1 BalBFLossAftSetoff
    /// 0..1 BFLossSetoffFromBP
    /// 0..1 BFLossSetoffFromHP
    /// 0..1 BFLossSetoffFromCG
    /// 0..1 BFLossSetoffFromOS
    /// 0..1 BFLossSetoffFromEstShipIncAU44AD
    /// 0..1 BFLossSetoffFromNoBPHPCGOSUs44AD
    /// 0..1 BFLossSetoffFromSpecifiedBusiness35AD
    /// 0..1 BFLossSetoffFromEstShipIncAU44AE
    /// 0..1 BFLossSetoffFromAg
    /// 0..1 BFLossSetoffFromMf10
    /// 0..1 BFLossSetoffFromBroughtFwd1
    /// ==========ScheduleBP==========
    /// 0..1 ScheduleVDA
    /// 0..1 Schedule44AD
    /// 0..1 Schedule44ADA
    /// 0..1 Schedule44AE
    /// 0..1 Schedule44BB
    /// 0..1 Schedule44BBA
    /// 0..1 Schedule44BBB
    /// 0..1 ScheduleDOA
    /// 0..1 PrsnlInfoLowerWPSBP
    /// 0..1 AddrLowerWPSBP
    /// 0..1 ScheduleSO
    /// 0..1 ScheduleDEP
    /// 0..1 StatementOfExpnsOfBusinessProfession
    /// 0..1 StmntInTable3ADExpnses
    /// 0..1 ClauseUsVIA
    /// 0..1 PTLATLA
    /// ==========ScheduleESR==========
    /// 0..1 Schedule ESR
    /// ==========ScheduleESR==========
    /// 0..1 Schedule ESR
    /// ==========ScheduleCG==========
    /// 0..1 ShortTermCapitalGainFor23
    /// 0..1 ApplicableTaxRatesUs111A112For23
    /// 0..1 ComputationOfLTCGUs112For24
    /// 0..1 ScheduleCGFor23
    /// 0..1 PropertyCountryOutsideIndia
    /// 0..1 LongTermChargeableUsTRA
    /// 0..1 ScheduleCGAmt
    /// 0..1 SaleofMultiSecurAndCap115AD
    /// 0..1 SaleofMultiSecurAndCap115AD1
    /// 0..1 ScheduleCGBP
    /// ==========Schedule-BFLA==========
    /// 0..1 BFLossSetoff7A
    /// ==========ScheduleCFL==========
    /// 0..1 PartB_ICGPrev4
    /// 0..1 PartB_ICGPrev3
    /// 0..1 PartB_ICGPrev3CurAY
    /// 0..1 PartB_ICGPrev2
    /// 0..1 PartB_ICGPrev1
    /// ==========Schedule-BFLA==========
    /// 0..1 CFlossSetoff7B
    /// 0..1 BalBFLossAftrSetof
    /// ==========ScheduleBP==========
    /// 0..1 ScheduleREM
    /// 0..1 SchCreditsPriorClaimAy
    /// 0..1 ScheduleONPAYINDIA
    /// 0..1 ScheduleDD
    /// ==========ITD==========
    /// 0..1 ITD
    /// ==========FieldInfo==========
    /// 0..1 FieldInfo
    /// ==========ScheduleAMT==========
    /// 0..1 DepredationDetail
    /// 0..1 Schedule VIA-Deduction
    /// 0..1 ScheduleAMTDeprctn
    /// 0..1 ScheduleUP2
    /// 0..1 ScheduleAMTLCM
    /// 0..1 ScheduleIA
    /// 0..1 ScheduleSL
    /// 0..1 Schedule10AA
    /// 0..1 ScheduleAMTCDBS
    /// 0..1 QualDedn35ISummry
    /// 0..1 Deduction35ISummary
    /// 0..1 Deduction35ISummryInfo
    /// 0..1 Deduction35ISummryBusiness
    /// 0..1 Deduction35ISummryAc
    /// 0..1 Deduction35ISummryTele
    /// 0..1 Deduction35ISummryAccOwnBusiness
    /// ==========ScheduleCGDEC==========
    /// 0..1 ScheduleCG54_54B_54D
    /// 0..1 ScheduleCGEmployeesQualifyingPSU
    /// 0..1 ScheduleCGFrBnsShrHldr
    /// 0..1 ScheduleCGRESTRUCASSETS
    /// 0..1 ScheduleCGAGRI
    /// 0..1 ScheduleCG54_54D
    /// 0..1 ScheduleCG54EC
    /// 0..1 ScheduleCG54F
    /// 0..1 ScheduleCG54GA
    /// 0..1 ScheduleCG54G
    /// 0..1 ScheduleCGRSVEST
    /// 0..1 ScheduleCGSP
    /// 0..1 ScheduleCGFBC
    /// 0..1 Schedule54F
    /// 0..1 ScheduleCGPREVYEARS
    /// ==========Schedule-IF==========
    /// 0..1 ScheduleIFBank
    /// ==========ScheduleAMTCDBSP==========
    /// 0..1 CreditDetailsTable
    /// ==========ScheduleCARRY-FORWARD==========
    /// 0..1 CFLSummary
    /// ==========ScheduleBP==========
    /// 0..1 DemergerIncome
    /// ==========ScheduleESR==========
    /// 0..1 Schedule ESR
    /// ==========ScheduleCGDEC==========
    /// 0..1 ScheduleCGCII
    /// 0..1 ScheduleCGCIIdetails
    /// 0..1 ScheduleCGHPAFDest
    /// 0..1 ScheduleCGOTHFA
    /// ==========ScheduleAMT==========
    /// 0..1 FDRDetails
    /// ==========ScheduleAMTDEP==========
    /// 0..1 DeprctnDetail_35AD
    /// ==========ScheduleAMTCDBS==========
    /// 0..1 QualDedn35ISummry
    /// ==========ScheduleAMT==========
    /// 0..1 Phase2OnwardsDetails
    /// </summary>
    public partial class ITR6_22MainJson
    {
        /// <summary>
        /// Structure for ITR-6.
        /// This is because a json can have only a single root element but the IncomeXML ITR6 Schema Design contains multiple root elements.
        /// As a result Class ITR-6 is enclosed inside this wrapper class.
        /// </summary>
        public partial class ITRJSon
        {
            public partial class ScheduleEIJSon
            {
                /// <summary>
                /// NatOfInc > 115 - exempt in DTAA except 10(4)(ii) , 10(4)(iii)
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJSon IncNotChrgblAsPerDTAA { get; set; }

                /// <summary>
                /// Two cases are handled for IncChrgblAsPerDTAA
                /// 1) NatOfInc <= 112, no income data after 115 - no income data present in IncNotChrgblAsPerDTAA
                /// 2) NatOfInc > 115 and anyone of 10(4)(ii) , 10(4)(iii) is present
                /// </summary>
                public long IncChrgblAsPerDTAA { get; set; }

                /// <summary>
                /// Cases handled for this schdeule are first and third
                /// 1) NatOfInc <= 112, no income data after 115 - array empty in the xml
                /// <ScheduleEI>
        ///   <IncNotChrgblAsPerDTAA>
        ///     <IncNotChrgblAsPerDTAADtls>
        ///       <NatureOfIncome>6</NatureOfIncome>
        ///       <AmountOfIncome>0</AmountOfIncome>
        ///       <CountryName>JAPAN</CountryName>
        ///       <CountryCode>110</CountryCode>
        ///       <ArticleOfDTAA>ARTICLE 20 DOUBLE TAXATION AGREEMENT (IMPLEMENTATION) ACT 1955</ArticleOfDTAA>
        ///       <HeadOfIncome>2a</HeadOfIncome>
        ///     </IncNotChrgblAsPerDTAADtls>
        ///     <IncNotChrgblAsPerDTAADtls>
        ///       <NatureOfIncome>6</NatureOfIncome>
        ///       <AmountOfIncome>0</AmountOfIncome>
        ///       <CountryName>JAPAN</CountryName>
        ///       <CountryCode>110</CountryCode>
        ///       <ArticleOfDTAA>ARTICLE 20 DOUBLE TAXATION AGREEMENT (IMPLEMENTATION) ACT 1955</ArticleOfDTAA>
        ///       <HeadOfIncome>2a</HeadOfIncome>
        ///     </IncNotChrgblAsPerDTAADtls>
        ///     <IncNotChrgblAsPerDTAADtls>
        ///       <NatureOfIncome>4</NatureOfIncome>
        ///       <AmountOfIncome>154056</AmountOfIncome>
        ///       <CountryName>JAPAN</CountryName>
        ///       <CountryCode>110</CountryCode>
        ///       <ArticleOfDTAA>ARTICLE 20 DOUBLE TAXATION AGREEMENT (IMPLEMENTATION) ACT 1955</ArticleOfDTAA>
        ///       <HeadOfIncome>4b</HeadOfIncome>
        ///     </IncNotChrgblAsPerDTAADtls>
        ///   </IncNotChrgblAsPerDTAA>
        ///   <IncChrgblAsPerDTAA>0</IncChrgblAsPerDTAA>
        ///   <PassThrIncNotChrgblTax>0</PassThrIncNotChrgblTax>
        ///   <TotalExemptInc>154056</TotalExemptInc>
        /// </ScheduleEI>
        ///
        /// NatOfInc > 115, anyone of 10(4)(ii) , 10(4)(iii) absent - array empty in xml
        /// 
        /// <ScheduleEI>
        ///   <IncNotChrgblAsPerDTAA>
        ///     <IncNotChrgblAsPerDTAADtls>
        ///       <NatureOfIncome>6</NatureOfIncome>
        ///       <AmountOfIncome>0</AmountOfIncome>
        ///       <CountryName>JAPAN</CountryName>
        ///       <CountryCode>110</CountryCode>
        ///       <ArticleOfDTAA>ARTICLE 20 DOUBLE TAXATION AGREEMENT (IMPLEMENTATION) ACT 1955</ArticleOfDTAA>
        ///       <HeadOfIncome>2A</HeadOfIncome>
        ///     </IncNotChrgblAsPerDTAADtls>
        ///     <IncNotChrgblAsPerDTAADtls>
        ///       <NatureOfIncome>6</NatureOfIncome>
        ///       <AmountOfIncome>0</AmountOfIncome>
        ///       <CountryName>JAPAN</CountryName>
        ///       <CountryCode>110</CountryCode>
        ///       <ArticleOfDTAA>ARTICLE 20 DOUBLE TAXATION AGREEMENT (IMPLEMENTATION) ACT 1955</ArticleOfDTAA>
        ///       <HeadOfIncome>2A</HeadOfIncome>
        ///     </IncNotChrgblAsPerDTAADtls>
        ///     <IncNotChrgblAsPerDTAADtls>
        ///       <NatureOfIncome>6</NatureOfIncome>
        ///       <AmountOfIncome>0</AmountOfIncome>
        ///       <CountryName>JAPAN</CountryName>
        ///       <CountryCode>110</CountryCode>
        ///       <ArticleOfDTAA>ARTICLE 20 DOUBLE TAXATION AGREEMENT (IMPLEMENTATION) ACT 1955</ArticleOfDTAA>
        ///       <HeadOfIncome>2A</HeadOfIncome>
        ///     </IncNotChrgblAsPerDTAADtls>
        ///     <IncNotChrgblAsPerDTAADtls>
        ///       <NatureOfIncome>6</NatureOfIncome>
        ///       <AmountOfIncome>0</AmountOfIncome>
        ///       <CountryName>JAPAN</CountryName>
        ///       <CountryCode>110</CountryCode>
        ///       <ArticleOfDTAA>ARTICLE 20 DOUBLE TAXATION AGREEMENT (IMPLEMENTATION) ACT 1955</ArticleOfDTAA>
        ///       <HeadOfIncome>2A</HeadOfIncome>
        ///     </IncNotChrgblAsPerDTAADtls>
        ///     <IncNotChrgblAsPerDTAADtls>
        ///       <NatureOfIncome>6</NatureOfIncome>
        ///       <AmountOfIncome>0</AmountOfIncome>
        ///       <CountryName>JAPAN</CountryName>
        ///       <CountryCode>110</CountryCode>
        ///       <ArticleOfDTAA>ARTICLE 20 DOUBLE TAXATION AGREEMENT (IMPLEMENTATION) ACT 1955</ArticleOfDTAA>
        ///       <HeadOfIncome>2A</HeadOfIncome>
        ///     </IncNotChrgblAsPerDTAADtls>
        ///     <IncNotChrgblAsPerDTAADtls>
        ///       <NatureOfIncome>4</NatureOfIncome>
        ///       <AmountOfIncome>154056</AmountOfIncome>
        ///       <CountryName>JAPAN</CountryName>
        ///       <CountryCode>110</CountryCode>
        ///       <ArticleOfDTAA>ARTICLE 20 DOUBLE TAXATION AGREEMENT (IMPLEMENTATION) ACT 1955</ArticleOfDTAA>
        ///       <HeadOfIncome>4B</HeadOfIncome>
        ///     </IncNotChrgblAsPerDTAADtls>
        ///   </IncNotChrgblAsPerDTAA>
        ///   <IncChrgblAsPerDTAA>0</IncChrgblAsPerDTAA>
        ///   <PassThrIncNotChrgblTax>0</PassThrIncNotChrgblTax>
        ///   <TotalExemptInc>154056</TotalExemptInc>
        /// </ScheduleEI>
        /// 
                /// </summary>
                public long PassThrIncNotChrgblTax { get; set; }
                
                /// <summary>
                /// IncNotChrgblAsPerDTAA + IncChrgblAsPerDTAA
                /// </summary>
                public long TotalExemptInc { get; set; }

                /// <summary>
                /// 9/6/2022: Nobody enters data in this section. Hence, nothing meaningful can be said about these 2 sections
                /// </summary>
                public class ExcNetAgriIncJSon
                {
                    /// <summary>
                    /// When the list is null the key is left out. An empty list is still written as
                    /// [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExcNetAgriIncDtlsJSon> ExcNetAgriIncDtls { get; set; }
                    public class ExcNetAgriIncDtlsJSon
                    {
                       public string NameOfDistrict { get; set; }
                       public long PinCode { get; set; }
                       public double MeasurementOfLand { get; set; }
                       public string AgriLandOwnedFlag { get; set; }
                       public string AgriLandIrrigatedFlag { get; set; }
                    }
                }

                /// <summary>
                /// 9/6/2022: Nobody enters data in this section. Hence, nothing meaningful can be said about these 2 sections
                /// </summary>
                public class OthersIncJSon
                {
                    /// <summary>
                    /// Only a null list is omitted. An empty list serializes as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersIncDtlEiJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlEiJson
                    {
                        public string NatureExempt { get; set; }

                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json finds this method by name ("ShouldSerialize" plus the
                        /// property name). Renaming OthNatOfInc without renaming this method
                        /// silently stops the omission.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            // Null and "" are both left out of the output. Whitespace-only text is
                            // still written.
                            if (string.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            return true;
                        }
                        public long OthAmount { get; set; }
                        public long AcknowledgementNum { get; set; }

                        /// <summary>
                        /// Zero is the long default, so a row whose acknowledgement number was
                        /// never set omits the field instead of writing 0.
                        /// </summary>
                        public bool ShouldSerializeAcknowledgementNum()
                        {
                            // Any non-zero value is written, including a negative one.
                            if (AcknowledgementNum != 0)
                                return true;
                            return false;
                        }

                        public string FormFiled { get; set; }

                        /// <summary>
                        /// Like the other ShouldSerialize methods, it is tied to the property name
                        /// FormFiled by convention.
                        /// </summary>
                        public bool ShouldSerializeFormFiled()
                        {
                            if (String.IsNullOrEmpty(FormFiled))
                                return false;
                            return true;
                        }
                    }
                }
            }

            /// <summary>
            /// Scenario 1) when IncChrgblAsPerDTAA > 0 
            /// Scenario 2) IncChrgblAsPerDTAA = 0
            /// <ScheduleEI>
            ///  <IncNotChrgblAsPerDTAA>
            ///    <IncNotChrgblAsPerDTAADtls>
            ///      <NatureOfIncome>6</NatureOfIncome>
            ///      <AmountOfIncome>172979</AmountOfIncome>
            ///      <CountryName>JAPAN</CountryName>
            ///      <CountryCode>110</CountryCode>
            ///      <ArticleOfDTAA>ARTICLE 20 DOUBLE TAXATION AGREEMENT (IMPLEMENTATION) ACT 1955</ArticleOfDTAA>
            ///      <HeadOfIncome>3d</HeadOfIncome>
            ///    </IncNotChrgblAsPerDTAADtls>
            ///    <IncNotChrgblAsPerDTAADtls>
            ///      <NatureOfIncome>6</NatureOfIncome>
            ///      <AmountOfIncome>999</AmountOfIncome>
            ///      <CountryName>JAPAN</CountryName>
            ///      <CountryCode>110</CountryCode>
            ///      <ArticleOfDTAA>ARTICLE 20 DOUBLE TAXATION AGREEMENT (IMPLEMENTATION) ACT 1955</ArticleOfDTAA>
            ///      <HeadOfIncome>3d</HeadOfIncome>
            ///    </IncNotChrgblAsPerDTAADtls>
            ///  </IncNotChrgblAsPerDTAA>
            ///  <IncChrgblAsPerDTAA>8585</IncChrgblAsPerDTAA>
            ///  <PassThrIncNotChrgblTax>0</PassThrIncNotChrgblTax>
            ///  <TotalExemptInc>181564</TotalExemptInc>
            /// </ScheduleEI>
            /// 
            /// </summary>
            public class IncNotChrgblAsPerDTAAJSon
            {
                /// <summary>
                /// A null list drops the key. Rows are written in list order.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncNotChrgblAsPerDTAADtlsJSon> IncNotChrgblAsPerDTAADtls { get; set; }
            }

            public class IncNotChrgblAsPerDTAADtlsJSon
            {
                /// <summary>
                /// Row amounts here, together with IncChrgblAsPerDTAA, make up TotalExemptInc. For
                /// example, 172979 + 999 + 8585 = 181564.
                /// </summary>
                public long AmountOfIncome { get; set; }

                public string NatureOfIncome { get; set; }
                /// <summary>
                /// The NatureOfIncome key is omitted when it is null or empty, so rows without it
                /// still serialize.
                /// </summary>
                public bool ShouldSerializeNatureOfIncome()
                {
                    if (string.IsNullOrEmpty(NatureOfIncome))
                        return false;
                    return true;
                }

                /// <summary>
                /// There is no ShouldSerialize method here, so a null name is written as null
                /// rather than omitted.
                /// </summary>
                public string CountryName { get; set; }

                /// <summary>
                /// Automatically computed based on CountryName.
                /// Can be ignored if CountryName match not found between the mapping source XML and ITR6 Schema source XML
                /// </summary>
                public long CountryCodeExcludingIndia { get; set; }

                public string ArticleOfDTAA { get; set; }
                /// <summary>
                /// An empty article of DTAA is dropped from the output instead of being written as
                /// "".
                /// </summary>
                public bool ShouldSerializeArticleOfDTAA()
                {
                    if (string.IsNullOrEmpty(ArticleOfDTAA))
                        return false;
                    return true;
                }

                /// <summary>
                /// Null is written as JSON null because no omission rule applies to this property.
                /// </summary>
                public string HeadOfIncome { get; set; }
                
                public string TRCFlag { get; set; }

                /// <summary>
                /// The flag is omitted when null or empty, so only rows that set it carry the key.
                /// </summary>
                public bool ShouldSerializeTRCFlag()
                {
                    if (string.IsNullOrEmpty(TRCFlag))
                        return false;
                    return true;
                }
            }

            public class SchedulePTIJson
            {
                /// <summary>
                /// A null list omits SchedulePTIDtls. An empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                /// <summary>
                /// IncFromHP and within it NetIncomeLoss has been included for the summation.
                /// Schedule PTIIncomeLoss consists of 6 distinct nodes:
                /// 1) IncFromHP.NetIncomeLoss
                /// 2) CapitalGainsPTI.ShortTermCG.NetIncomeLoss
                /// 3) CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss
                /// 4) CapitalGainsPTI.LongTermCG.NetIncomeLoss
                /// 5) CapitalGainsPTI.LTCG_Sec112.NetIncomeLoss
                /// 6) IncOthSrc.NetIncomeLoss
                /// 7) OS_Dividend.NetIncomeLoss
                /// 8) OS_Others.NetIncomeLoss
                /// 
                /// This nodes are present in the master class SchedulePTIDtlsJson, inside class list SchedulePTIDtls
                /// </summary>
                public class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// These string properties have no null handling, so unset values appear as
                    /// null in the output.
                    /// </summary>
                    public string InvstmntCvrdUs115UA115UB { get; set; }

                    public string BusinessName { get; set; }

                    public string BusinessPAN { get; set; }

                    /// <summary>
                    /// Each nested income block is dropped when null. Its numeric fields are always
                    /// written, including 0, once the block exists.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }

                    /// <summary>
                    /// IncOthSrc, OS_Dividend and OS_Others share one type, which has no
                    /// CurrYrLossShareByInvstFund field, unlike SchedulePTITypeJson.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }


                    public class SchedulePTITypeJson
                    {
                        /// <summary>
                        /// A long is never null, so each of these four amounts is always written,
                        /// with 0 when unset.
                        /// </summary>
                        public long AmountOfInc { get; set; }

                        public long CurrYrLossShareByInvstFund { get; set; }

                        public long NetIncomeLoss { get; set; }

                        public long TDSAmount { get; set; }
                    }

                    public class CapitalGainsPTIJson
                    {
                        /// <summary>
                        /// Each capital gains sub-block is omitted only when its reference is null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson ShortTermCG { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson STCG_Sec111A { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson STCG_Others { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LongTermCG { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LTCG_Sec112A { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LTCG_Others { get; set; }
                    }

                    /// <remarks>
                    /// 
                    /// NotClaimed Data Variance 
                    /// <!--Optional-->
                    ///         <xs:element name="TotalSec23FBB" type="SchedulePTITypeOS23FBB" minOccurs="0"/>
                    ///         <!--Optional-->
                    ///         <xs:element name="Sec23FBB" type="SchedulePTITypeOS23FBB" minOccurs="0" maxOccurs="unbounded"/>
                    ///         <!--Optional-->
                    ///         <xs:element name="SecBIncExmptDtl" type="SchedulePTIIncExmtType" minOccurs="0" maxOccurs="unbounded"/>
                    ///         <!--Optional-->
                    ///         <xs:element name="SecCIncExmptDtl" type="SchedulePTIIncExmtType" minOccurs="0" maxOccurs="unbounded"/>
                    ///     </xs:sequence>
                    ///    </xs:complexType>
                    /// </remarks>
                    public class IncClmdPTIJson
                    {
                        /// <summary>
                        /// TotalSec23FBB and Sec23FBB reuse the three-amount OS type, so both carry
                        /// AmountOfInc, NetIncomeLoss and TDSAmount.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }

                        /// <summary>
                        /// SecBIncExmptDtl and SecCIncExmptDtl hold a single object here, not a
                        /// list.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                    }

                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }

                        public long NetIncomeLoss { get; set; }

                        public long TDSAmount { get; set; }
                    }

                    public class SchedulePTIIncExmtTypeJson
                    {
                        /// <summary>
                        /// SectionCode is written even when null.
                        /// </summary>
                        public string SectionCode { get; set; }

                        /// <summary>
                        /// The nested detail is omitted when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }

                    }

                }
            }

            /// <summary>
            /// !!!---This class is not required. Data Variance detected!! In case of override sheet will contain double json entry. generate message/Disable on UI
            /// Used only for override sheet OverrideTypeOfIncome as 4 or 5. this field is required and must be entered. P&L and P&L again.
            /// In the xml only one instance of SchedulePTI is provided. The explicit opening and closing tag is not provided. As a result 2 data instances can not be 
            /// deserialised with the same Class structure. In Json this issue is not there because repeated <SchedulePTI></SchedulePTI> opening and closing tag instance
            /// is not required.
            /// !!!--Hence this class abandoned.
            /// </summary> 
            public class SchedulePTIDtlsJSon
            {              
                /// <summary>
                /// No JsonProperty attributes appear in this class, so every property is written,
                /// with null references as null.
                /// </summary>
                public string InvstmntCvrdUs115UA115UB { get; set; }
                
                public string BusinessName { get; set; }

                public string BusinessPAN { get; set; }

                /// <summary>
                /// These per-head types keep the same field set as SchedulePTITypeJson but are
                /// separate classes, so a change to one is not picked up by the others.
                /// </summary>
                public IncFromHPJSon IncFromHP { get; set; }

                public CapitalGainsPTIJSon CapitalGainsPTI { get; set; }

                public IncOthSrcJSon IncOthSrc { get; set; }

                public OS_DividendJSon OS_Dividend { get; set; }

                public OS_OthersJSon OS_Others { get; set; }

                public IncClmdPTIJSon IncClmdPTI { get; set; }
               
            }

            /// <summary>
            /// The four-field income/loss shape is shared by the house property and capital gains
            /// classes below.
            /// </summary>
            public class IncFromHPJSon
            {       
                public long AmountOfInc { get; set; }

                public long CurrYrLossShareByInvstFund { get; set; }

                public long NetIncomeLoss { get; set; }

                public long TDSAmount { get; set; }
            }

            public class CapitalGainsPTIJSon
            {
                public ShortTermCGJSOn ShortTermCG { get; set; }

                public STCG_Sec111AJSOn STCG_Sec111A { get; set; }

                public STCG_OthersJSon STCG_Others { get; set; }

                public LongTermCGJSon LongTermCG { get; set; }

                public LTCG_Sec112AJSon LTCG_Sec112A { get; set; }

                public LTCG_OthersJSOn LTCG_Others { get; set; }
            }

            public class ShortTermCGJSOn
            {
                public long AmountOfInc { get; set; }

                public long CurrYrLossShareByInvstFund { get; set; }

                public long NetIncomeLoss { get; set; }

                public long TDSAmount { get; set; }
            }

            public class STCG_Sec111AJSOn
            {
                public long AmountOfInc { get; set; }

                public long CurrYrLossShareByInvstFund { get; set; }

                public long NetIncomeLoss { get; set; }

                public long TDSAmount { get; set; }
            }

            public class STCG_OthersJSon
            {
                public long AmountOfInc { get; set; }

                public long CurrYrLossShareByInvstFund { get; set; }

                public long NetIncomeLoss { get; set; }

                public long TDSAmount { get; set; }
            }

            public class LongTermCGJSon
            {
                public long AmountOfInc { get; set; }

                public long CurrYrLossShareByInvstFund { get; set; }

                public long NetIncomeLoss { get; set; }

                public long TDSAmount { get; set; }
            }

            public class LTCG_Sec112AJSon
            {
                public long AmountOfInc { get; set; }

                public long CurrYrLossShareByInvstFund { get; set; }

                public long NetIncomeLoss { get; set; }

                public long TDSAmount { get; set; }
            }

            public class LTCG_OthersJSOn
            {
                public long AmountOfInc { get; set; }

                public long CurrYrLossShareByInvstFund { get; set; }

                public long NetIncomeLoss { get; set; }

                public long TDSAmount { get; set; }
            }

            /// <summary>
            /// The other-sources classes have three fields and no loss-share field.
            /// </summary>
            public class IncOthSrcJSon
            {
                public long AmountOfInc { get; set; }

                public long NetIncomeLoss { get; set; }

                public long TDSAmount { get; set; }
            }

            public class OS_DividendJSon
            {
                public long AmountOfInc { get; set; }

                public long NetIncomeLoss { get; set; }

                public long TDSAmount { get; set; }
            }

            public class OS_OthersJSon                   
            {
                public long AmountOfInc { get; set; }

                public long NetIncomeLoss { get; set; }

                public long TDSAmount { get; set; }
            }

            /// <summary>
            /// Variance detected. This is a calculation section. a single data instance of SchedulePTI may contain an array of SchedulePTIDtls.
            /// This section uses same object to denote for all instances of the nested SchedulePTIDtls array. Hence variance found. Hence this class is abondoned.
            /// NotClaimed Data Variance 
            /// <!--Optional-->
            ///         <xs:element name="TotalSec23FBB" type="SchedulePTITypeOS23FBB" minOccurs="0"/>
            ///         <!--Optional-->
            ///         <xs:element name="Sec23FBB" type="SchedulePTITypeOS23FBB" minOccurs="0" maxOccurs="unbounded"/>
            ///         <!--Optional-->
            ///         <xs:element name="SecBIncExmptDtl" type="SchedulePTIIncExmtType" minOccurs="0" maxOccurs="unbounded"/>
            ///         <!--Optional-->
            ///         <xs:element name="SecCIncExmptDtl" type="SchedulePTIIncExmtType" minOccurs="0" maxOccurs="unbounded"/>
            ///     </xs:sequence>
            /// </xs:complexType>
            /// </summary>
            public class IncClmdPTIJSon
            {
                /// <summary>
                /// Null members are written as null because no null handling is declared.
                /// </summary>
                public Totalsec23fbb TotalSec23FBB { get; set; }

                public Sec23fbb Sec23FBB { get; set; }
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

            public class ScheduleMATJSon
            {
                /// <summary>
                /// String members of this class have no omission rule and are written as null when
                /// unset.
                /// </summary>
                public string PLAcntPrepSchedVICompAct { get; set; }

                /// <summary>
                /// Used for Override sheets only
                /// </summary>
                public string PLAcctFlg { get; set; }

                public string PLAcntPrepAsperAGM { get; set; }

                /// <summary>
                /// Long amounts in this schedule are always serialized, so unset values appear as
                /// 0.
                /// </summary>
                public long ProfAfterTaxPLAcnt { get; set; }

                /// <summary>
                /// Unmapped Data Variance: XML contains more elements than Json. Inside Additions:
                ///    <xs:element name="UnabDeprAftrAsetSale" type="xs:unsignedLong" minOccurs="0"/>
                ///    <xs:element name="AccReserveCr" type="xs:unsignedLong" minOccurs="0"/>
                ///    <xs:element name="PayIfAnySec41" type="xs:unsignedLong" minOccurs="0"/>
                ///    <xs:element name="ProvLoanRisk" type="xs:unsignedLong" minOccurs="0"/>
                /// </summary>
                public AdditionsJSon Additions { get; set; }

                /// <summary>
                /// Unmapped Data Variance: XML contains more elements than Json. Inside Deducts:
                ///    <xs:element name="NetIncrDereciationBlock" type="xs:unsignedLong" minOccurs="0"/>
                ///    <xs:element name="ProRataProfs" type="xs:unsignedLong" minOccurs="0"/>
                ///    <xs:element name="AccReserveDr" type="xs:unsignedLong" minOccurs="0"/>
                ///    <xs:element name="WrongDtl" type="xs:unsignedLong" minOccurs="0"/>                                  
                /// </summary>
                public DeductsJSOn Deducts { get; set; }


                /// <summary>
                /// BookProfUs115JB is written unconditionally, including when it is 0.
                /// </summary>
                public long BookProfUs115JB { get; set; }    

                /// <summary>
                /// Flag is not being used. However allowed values: S (Standalone) & C (Consolidated)
                /// </summary>
                public string FinancialStamentFlag { get; set; }

                /// <summary>
                /// AdditionsProfUs115JB has no null handling and is written as null when absent.
                /// DeductionsProfUs115JB below is omitted instead.
                /// </summary>
                public AdditionsProfUs115JBJSon AdditionsProfUs115JB { get; set; }


                /// <summary>
                /// The deductions block is dropped entirely when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsProfUs115JBJSon DeductionsProfUs115JB { get; set; }

                /// <summary>
                /// The total, IFSC and other deemed income amounts are each written separately and
                /// are not derived from one another here.
                /// </summary>
                public long DeemedTotalIncUs115JB { get; set; }
    
                public long DeemedTotalIncUs115JBIFSC { get; set; }

                public long DeemedTotalIncUs115JBOther { get; set; }

                /// <summary>
                /// This is an always-present long, so it is 0 when not computed.
                /// </summary>
                public long TaxPayableUs115JB { get; set; }
            }

            public class AdditionsJSon
            {
                /// <summary>
                /// Every addition is a long and is always emitted, so unset items appear as 0.
                /// </summary>
                public long ITPaidInclDefTax { get; set; }

                public long ResvrNo33AC { get; set; }

                /// <summary>
                /// Current Year Provision for Diminition in the value of Investments
                /// </summary>
                public long ProvUncertainLiab { get; set; }

                /// <summary>
                /// Current year provision for  fall in the value of other assets and for reserves other than ones covered in Item No. (c).
                /// </summary>
                public long ProvLossOfSubsComp { get; set; }

                public long DividendPaidOrProposed { get; set; }

                public long ExpendExempIncUs10s { get; set; }

                public long ExpAopBoi { get; set; }

                public long ExpClauseFb { get; set; }

                /// <summary>
                /// Losses from sale, discontinuance or demolition Of a Capital Asset
                /// </summary>
                public long NotLossClauseFc { get; set; }

                /// <summary>
                /// Brought forward business losses from preceding P.Y.
                /// </summary>
                public long NotLossUs115bbf { get; set; }

                /// <summary>
                /// Items inadmissible under income computation & disclosure standards but allowable in P&L
                /// </summary>
                public long DepreciatAttribToRevalAsset { get; set; }

                public long GainClauseK { get; set; }

                public long Others { get; set; }                

                /// <summary>
                /// TotAdditions is stored as given and is not computed from the fields above in
                /// this class.
                /// </summary>
                public long TotAdditions { get; set; }
            }

            public class DeductsJSOn
            {               
                /// <summary>
                /// Each deduction amount is always written, with 0 when unset.
                /// </summary>
                public long AmtWithdrawFromResvrIfCredPL { get; set; }


                public long IncExempIncUs10s { get; set; }

                /// <summary>
                /// This includes Amount withdrawn from provision of creation of Computation.
                /// Accumulates Mutiple XML fields:
                ///    <xs:element name="AmtProvForDemitutionValue" type="xs:unsignedLong"/>
                ///    <xs:element name="AmtWithdrawFrmBadAndDoubtsDebt" type="xs:unsignedLong"/>
                ///    <xs:element name="AmtWithdrawFrmProvOfGratuty" type="xs:unsignedLong"/>
                ///    <xs:element name="AmtWithdrawFrmProvOfSubsComp" type="xs:unsignedLong"/>     
                /// </summary>
                public long AmtWithdrawFromResvrIfCredPLNoAttrib { get; set; }

                public long ShareIncAopBoi { get; set; }

                public long IncClauseiid { get; set; }

                public long NotGainClauseiie { get; set; }

                /// <summary>
                /// This includes Deductions and WrongDtl as in the XML
                /// Accumulates Mutiple XML fields:
                ///    <xs:element name="AmtWtheldProfOfs44DDAA" type="xs:unsignedLong"/>
                ///    <xs:element name="WrongDtl" type="xs:unsignedLong"/>     
                ///    </xs:sequence>
                /// </summary>
                public long LossTrnsClauseiif { get; set; }

                public long LossTrnsClauseiig { get; set; }

                public long UnAbsorbedDepreciat { get; set; }

                public long ProSickIndustryOrExcedAccumLos { get; set; }

                public long Others { get; set; }

                /// <summary>
                /// TotDeducts is a stored value, not summed from the other properties here.
                /// </summary>
                public long TotDeducts { get; set; }

            }

            public class AdditionsProfUs115JBJSon
            {
                /// <summary>
                /// Credited, debited, one-fifth transition and residual amounts are all always
                /// serialized.
                /// </summary>
                public long AmountsCredited { get; set; }

                public long AmountsDebited { get; set; }

                /// <summary>
                /// One-Fifth of Transition Amount
                /// </summary>
                public long OneFifthTransitionAmt { get; set; }
            
                public long OthersInclResidualAdjust { get; set; }
    
                /// <summary>
                /// The total is held as given and is not derived inside this class.
                /// </summary>
                public long TotalAdditions { get; set; }

            }

            public class DeductionsProfUs115JBJSon
            {
                /// <summary>
                /// This class has the same shape as AdditionsProfUs115JBJSon, including a property
                /// named TotalAdditions.
                /// </summary>
                public long AmountsCredited { get; set; }

                public long AmountsDebited { get; set; }

                /// <summary>
                /// One-Fifth of Transition Amount
                /// </summary>
                public long OneFifthTransitionAmt { get; set; }

                public long OthersInclResidualAdjust { get; set; }

                /// <summary>
                /// The property name TotalAdditions is what appears in the JSON for the deductions
                /// block.
                /// </summary>
                public long TotalAdditions { get; set; }

            }

            public class ScheduleMATCJSon
            {
                /// <summary>
                /// These tax amounts are always written. 0 stands for both "not set" and a real
                /// zero.
                /// </summary>
                public long TaxUs115JBCurrAssYr { get; set; }

                public long TaxOthProvCurrAssYr { get; set; }

                public long AmtOfTaxWithCred { get; set; }

                /// <summary>
                /// There is one row per assessment year. A null list omits the key and an empty
                /// list gives [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UtilMATCredAvlJSon> UtilMATCredAvl { get; set; }


                /// <summary>
                /// Allowed Values: 2005-06,2006-07,2007-08,2008-09,2009-10,2010-11,2011-12,2012-13,2013-14,2014-15,
                /// 2015-16,2016-17,2017-18,2018-19,2019-20,2020-21,2021-22,2022-23,2023-24
                /// </summary>
                public string CurAssYr
                {
                    // The value is free text. The allowed-year list above is not enforced by this
                    // property.
                    get; set;
                }
                /// <summary>
                /// An unset current assessment year drops the key instead of writing null or "".
                /// </summary>
                public bool ShouldSerializeCurAssYr()
                {
                    if (string.IsNullOrEmpty(CurAssYr))
                        return false;
                    return true;
                }
                /// <summary>
                /// The totals below are stored values. Nothing here adds up the per-year rows of
                /// UtilMATCredAvl.
                /// </summary>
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

            public class UtilMATCredAvlJSon
            {
                /// <summary>
                /// Allowed Values: 2005-06,2006-07,2007-08,2008-09,2009-10,2010-11,2011-12,2012-13,2013-14,2014-15,
                /// 2015-16,2016-17,2017-18,2018-19,2019-20,2020-21,2021-22,2022-23,2023-24
                /// </summary>
                public string AssYr { get; set; }

                /// <summary>
                /// Per-year credit amounts are longs, always written, 0 when unset.
                /// </summary>
                public long MATCredGross { get; set; }

                public long MATCredSetOff { get; set; }

                public long MATCredBF { get; set; }

                public long MATCredUtilCurrYr { get; set; }

                public long BalMATCredCF { get; set; }
            }

            public class ScheduleBBSJSon
            {
                /// <summary>
                /// A null BBS list is omitted. Each element is one buy-back entry.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BBSJSon> BBS { get; set; }

                public class BBSJSon
                {
                    /// <summary>
                    /// The date is kept as a string with no format checking here, and is written as
                    /// null when unset.
                    /// </summary>
                    public string DateOfDeclareDividProfDomesComp { get; set; }  

                    public long CmpBuyBckShrAmt { get; set; }

                    public long CmpRecShrAmt { get; set; }

                    public long CmpDistIncm { get; set; }

                    /// <summary>
                    /// The tax breakdown block is left out when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Taxpayondividdeclarorpaid1JSon TaxPayOnDividDeclarOrPaid { get; set; }

                    /// <summary>
                    /// These amounts are always emitted as numbers, 0 by default.
                    /// </summary>
                    public long IntPayUs115QB { get; set; }

                    public long AddLITPlusIntrestPayable { get; set; }

                    public long TotalOfBBS { get; set; }

                    public long TaxAndInterestPaid { get; set; }

                    public long NetBBSPayableOrRefund { get; set; }
                    /// <summary>
                    /// Inner Class here
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TaxPaymentOnDDTndBBSJson> TaxPaymentOnDDTndBBS { get; set; }

                    /// <summary>
                    /// Only to be consumed inside the Nested Class List named TaxPaymentOnDDTndBBS
                    /// </summary>
                    public class TaxPaymentOnDDTndBBSJson
                    {
                        /// <summary>
                        /// Challan date is a plain string, written as null when unset.
                        /// </summary>
                        public string DateDep { get; set; }

                        /// <summary>
                        /// The bank name block is omitted when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NameOfBankAndBranchJSOn NameOfBankAndBranch { get; set; }

                        public string BSRCode { get; set; }

                        /// <summary>
                        /// A long serial number defaults to 0 and is always written.
                        /// </summary>
                        public long SrlNoOfChaln { get; set; }

                        public long Amt { get; set; }

                        /// <summary>
                        /// This class is nested, so its JSON key comes from the property
                        /// NameOfBankAndBranch, not from the class name.
                        /// </summary>
                        public class NameOfBankAndBranchJSOn
                        {
                            public string NameOfBank { get; set; }

                            public string NameOfBranch { get; set; }
                        }
                    }
                }
            }

            public class ScheduleTPSAJSon
            {
                /// <summary>
                /// Extract sum of sub fields
                /// </summary>
                public long AmtPrimaryAdjUs92CE_2A {  get; set; }

                /// <summary>
                /// A long is never null, so this attribute never omits the value. It is always
                /// written, including 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long AdditionalIncTax18PercAbove { get; set; }

                /// <summary>
                /// Services tax section of Calculation Sheet Annexure 1
                /// </summary>
                public long Surcharge12Perc { get; set; }

                /// <summary>
                /// This is always serialized, 0 when unset.
                /// </summary>
                public long HealthEducationCess { get; set; }

                public long TotalAdditionalTax { get; set; }

                public long TaxesPaid { get; set; }

                public long NetTaxPayable { get; set; }

                /// <summary>
                /// Unmapped Variance! XML: this node DtlsTaxesPaid contains two more fields
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }

                /// <summary>
                /// TotalAmountDeposited is stored as given, not summed from DtlsTaxesPaid here.
                /// </summary>
                public long TotalAmountDeposited { get; set; }

                /// <summary>
                /// No property in ScheduleTPSAJSon has this type, so rows of it are never part of
                /// this schedule's output.
                /// </summary>
                public class ScheduleTPSADtlsJson
                {
                    /// <summary>
                    /// P1Y, P2Y, P3Y. Mandatory for Override.
                    /// Missing node causes 6000 Aborted in ITR Full Run
                    /// </summary>
                    public string FinYr { get; set; }

                    /// <summary>
                    /// Mandatory for Override. Result Amount or 0 or NA
                    /// Missing node causes 6000 Aborted in ITR Full Run
                    /// </summary>
                    public long Amount { get; set; }
                }
                /// <summary>
                /// Each element describes one deposit of taxes paid.
                /// </summary>
                public class DtlsTaxesPaidJson
                {
                    public string BSRCode { get; set; }

                    public string BankBranchName { get; set; }
                    
                    public string DateDep { get; set; }

                    /// <summary>
                    /// The challan serial number and amount are always written, 0 by default.
                    /// </summary>
                    public long SrlNoOfChaln { get; set; }
                
                    public long Amount { get; set; }
                }
            }

            /// <summary>
            /// To be consumed in ScheduleBBSJSon
            /// </summary>
            public class Taxpayondividdeclarorpaid1JSon
            {
                /// <summary>
                /// Surcharge and cess are held separately from the total. TotBBSPayable is not
                /// computed here.
                /// </summary>
                public long AddLITPayUs115QA { get; set; }

                public long Surcharge { get; set; }

                public long EducationCess { get; set; }

                public long TotBBSPayable { get; set; }
            }

            public partial class ScheduleFSIJson
            {
                /// <summary>
                /// A null list drops the key. Each element describes one country.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                public partial class ScheduleFSIDtlsJson
                {
                    /// <summary>
                    /// Country name is written even when null.
                    /// </summary>
                    public string CountryName { get; set; }

                    /// <summary>
                    /// Combination of CountryName:Code
                    /// </summary>
                    public string CountryCodeExcludingIndia { get; set; }

                    /// <summary>
                    /// The tax identification number is a string with no omission rule.
                    /// </summary>
                    public string TaxIdentificationNo { get; set; }

                    /// <summary>
                    /// The four income heads have no null handling, so a missing head is written as
                    /// null.
                    /// </summary>
                    public ScheduleFSIIncType IncFromHP { get; set; }

                    public ScheduleFSIIncType IncFromBusiness { get; set; }

                    public ScheduleFSIIncType IncCapGain { get; set; }

                    public ScheduleFSIIncType IncOthSrc { get; set; }

                    public TotalcountrywiseJSon TotalCountryWise { get; set; }

                    public class ScheduleFSIIncType
                    {
                        /// <summary>
                        /// These amounts are longs and always appear, 0 when unset.
                        /// </summary>
                        public long IncFrmOutsideInd { get; set; }

                        public long TaxPaidOutsideInd { get; set; }

                        public long TaxPayableinInd { get; set; }

                        public long TaxReliefinInd { get; set; }

                        /// <summary>
                        /// EnumValues : 90,90A
                        /// </summary>
                        public string DTAAReliefUs90or90A { get; set; }

                        /// <summary>
                        /// The relief section is omitted when null or empty, so heads with no
                        /// treaty relief carry no key.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                return false;
                            return true;
                        }
                    }
                    public partial class TotalcountrywiseJSon
                    {
                        /// <summary>
                        /// The country total holds only income and tax paid outside India, not the
                        /// in-India payable or relief fields.
                        /// </summary>
                        public long IncFrmOutsideInd { get; set; }

                        public long TaxPaidOutsideInd { get; set; }
                    }
                }
            }
        }
    }
}

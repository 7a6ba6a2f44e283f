/*
 * Declares nested data classes that Newtonsoft.Json maps to and from JSON: one class per JSON
 * object, one auto-property per key, and List<T> properties for repeated entries. The nesting
 * follows the JSON tree. ITR7Json holds the schedule classes, and each schedule holds its detail
 * and row classes, so with default settings every key is the property name exactly as written. The
 * classes hold no logic and compute nothing, so each total sits beside its parts as a separate
 * property that the filling code must keep consistent. Output is trimmed in two ways:
 * NullValueHandling.Ignore drops a null object or list, and public ShouldSerialize methods drop
 * zero amounts or null-or-empty strings when writing.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Xml.Serialization;

namespace BriteRex.API21
{  
    public partial class ITR7U_24MainJson
    {
        #region ITR7Json
        public partial class ITR7Json
        {
            public partial class SchedulePTIJson
            {
                public partial class SchedulePTIDtlsJson
                {
                    public partial class IncClmdPTIJson
                    {
                        public partial class IncClmdExmptDtlsJson
                        {
                            /// <summary>
                            /// This property has no null-handling attribute, so under default
                            /// serializer settings a null value is written as "SecBCIncExmptDtl":
                            /// null rather than being left out.
                            /// </summary>
                            public SecBCIncExmptDtlJson SecBCIncExmptDtl { get; set; }

                            /// <summary>
                            /// All three amounts are whole numbers held as long and have no
                            /// ShouldSerialize method, so they are always written, including the
                            /// default 0 when the caller never sets them.
                            /// </summary>
                            public class SecBCIncExmptDtlJson
                            {
                                public long AmountOfInc { get; set; }

                                public long NetIncomeLoss { get; set; }
                                public long TDSAmount { get; set; }
                                
                                
                            }
                        }

                        
                    }

                    /// <summary>
                    /// This IncOthSrcJson is nested in SchedulePTIDtlsJson and has AmountOfInc and
                    /// TDSAmount. It is a different type from the same-named class inside
                    /// ScheduleFSIDtlsJson, because C# keeps nested types apart by their containing
                    /// class.
                    /// </summary>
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
                /// A null list drops the SplCodeRateTax key entirely, while an empty list is still
                /// written as []. TotSplRateInc and TotSplRateIncTax are not computed from the list
                /// rows, so the caller must set them to match.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; } 
                public long TotSplRateIncTax { get; set; }

                public class SplCodeRateTaxJson
                {
                    /// <summary>
                    /// Typed as Object, so any JSON value binds here. On reading, Newtonsoft stores
                    /// a JSON string or number as a primitive, and an object or array as a JObject
                    /// or JArray. On writing, it emits whatever runtime value is held, so consumers
                    /// must check the runtime type before casting.
                    /// </summary>
                    public Object SecCode { get; set; }
                    /// <summary>
                    /// This is the only fractional (double) value in the row; the income and tax
                    /// figures beside it are whole-number longs.
                    /// </summary>
                    public double SplRatePercent { get; set; }
                    public long SplRateInc { get; set; } 

                    /// <summary>
                    /// Newtonsoft finds a public bool method named ShouldSerialize plus a property
                    /// name and calls it before writing that property. Only 0 is suppressed, so
                    /// negative values are still written. For example, SplTaxIncome = 0 omits the
                    /// key, and 1200 writes "SplTaxIncome":1200. Reading JSON without the key
                    /// leaves 0, so the round trip keeps the value. The method is matched by name,
                    /// so renaming the property alone silently re-enables writing zeros.
                    /// </summary>
                    public Boolean ShouldSerializeSplTaxIncome()
                    { if (SplTaxIncome != 0) return true; else return false; }
                    public long SplTaxIncome { get; set; }



                    /// <summary>
                    /// Unlike SplTaxIncome, this amount has no condition and is written even when
                    /// 0.
                    /// </summary>
                    public long SplRateIncTax { get; set; }
                }
            }

            /// <summary>
            /// Every amount is a long with no suppression, so all are written even at zero.
            /// NetValAsst, FMVTotal and NetPaybleRefble are plain stored values; nothing here
            /// derives them from the other fields or checks that they agree.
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
                /// The date is carried as free text; no format is parsed or checked in either
                /// direction.
                /// </summary>
                public string SpecifiedDateUs115TD { get; set; }
                /// <summary>
                /// string.IsNullOrEmpty makes both null and "" omit the key. A value of only spaces
                /// is still written, because whitespace is not empty.
                /// </summary>
                public Boolean ShouldSerializeSpecifiedDateUs115TD()
                { if (string.IsNullOrEmpty(SpecifiedDateUs115TD)) return false; else return true; }
                public long AddIncIntstPayb { get; set; }
                public long TaxIntstPaid { get; set; }
                public long NetPaybleRefble { get; set; }

                /// <summary>
                /// A null DepositofTaxAccInc drops the whole key. A non-null object whose list is
                /// null still writes "DepositofTaxAccIncDtls": null, because the inner list has no
                /// ignore attribute.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }

                public class DepositofTaxAccIncJson
                {
                    public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }
                    public class DepositofTaxAccIncDtlsJson
                    {
                        /// <summary>
                        /// DateDep and SrlNoOfChaln are unchecked strings. BSRCode and Amount are
                        /// longs that are always written, so an unset row emits 0 for both.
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
            /// All seven amounts are written even at zero. Total is not summed from the six fields
            /// above it, so whoever fills the object must set it.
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
            /// Each list entry is one country row holding four income objects of the same shape
            /// plus a TotalCountryWise object. A null ScheduleFSIDtls list is written as null,
            /// since it has no ignore attribute.
            /// </summary>
            public class ScheduleFSIJson
            {
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                /// <summary>
                /// The four income classes have identical members but are separate types, so an
                /// instance of one cannot be assigned to a property of another without copying
                /// fields.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public IncFromHPJson IncFromHP { get; set; }
                    public IncFromBusinessJson IncFromBusiness { get; set; }
                    public IncCapGainJson IncCapGain { get; set; }
                    /// <summary>
                    /// Here IncOthSrcJson resolves to the class nested in ScheduleFSIDtlsJson,
                    /// because name lookup searches the enclosing class first. That class has the
                    /// IncFrmOutsideInd family of fields, not AmountOfInc.
                    /// </summary>
                    public IncOthSrcJson IncOthSrc { get; set; }
                    /// <summary>
                    /// TotalCountryWise is stored, not summed from the four income objects, so the
                    /// filling code must keep it consistent with them.
                    /// </summary>
                    public TotalCountryWiseJson TotalCountryWise { get; set; }
                    public class IncFromHPJson
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }                        
                        /// <summary>
                        /// DTAAReliefUs90or90A is an unrestricted string; any text is written as
                        /// given, and null is written as null.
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
                    /// Same four amounts as the income objects but without the DTAAReliefUs90or90A
                    /// string, so this total row carries no relief text.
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
            /// Holds per-country rows in ScheduleTR plus overall figures. TotalTaxOutsideIndia,
            /// TotalTaxReliefOutsideIndia and the DTAA and non-DTAA split are stored values, not
            /// derived from the rows.
            /// </summary>
            public class ScheduleTR1Json
            {
                public List<ScheduleTRJson> ScheduleTR { get; set; }
                public long TotalTaxOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                /// <summary>
                /// TaxPaidOutsideIndFlg has no condition attached, so null is written as null, and
                /// the ShouldSerialize methods below do not consult it.
                /// </summary>
                public string TaxPaidOutsideIndFlg { get; set; }


                /// <summary>
                /// AmtTaxRefunded is omitted only when it equals 0; any other value, including a
                /// negative one, is written. Newtonsoft matches the method by name, so placing it
                /// before the property has no effect.
                /// </summary>
                public Boolean ShouldSerializeAmtTaxRefunded()
                { if (AmtTaxRefunded != 0) return true; else return false; }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// AssmtYrTaxRelief is omitted when it is null or "", independently of
                /// AmtTaxRefunded, so either key can appear without the other.
                /// </summary>
                public Boolean ShouldSerializeAssmtYrTaxRelief()
                { if (string.IsNullOrEmpty(AssmtYrTaxRelief)) return false; else return true; }
                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// One country row; its two amounts are always written, and its strings are written
                /// as null when unset.
                /// </summary>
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
            /// Ten lists, each ignored when null, so a schedule can omit any category by leaving
            /// its list null; an empty list is still written as []. The row classes are declared
            /// beside this class inside ITR7Json rather than nested in it, so outside code names
            /// them through ITR7Json.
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
            /// Because the default key is the property name, renaming this class's properties
            /// changes the JSON keys. Dates such as AccOpenDate are plain strings with no format
            /// check.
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
                public string AccOpenDate { get; set; }
                public long PeakBalanceDuringYear { get; set; }
                public long ClosingBalance { get; set; }
                /// <summary>
                /// PeakBalanceDuringYear, ClosingBalance and IntrstAccured are written even when
                /// left at 0.
                /// </summary>
                public long IntrstAccured { get; set; }
            }
            /// <summary>
            /// Same pattern as the bank row: unchecked strings for identity and dates, and
            /// always-written long amounts.
            /// </summary>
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
                public string NatureOfAmount { get; set; }
            }
            /// <summary>
            /// InitialValOfInvstmnt and the two gross totals are separate stored values; nothing
            /// here relates them to the balances.
            /// </summary>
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
            /// <summary>
            /// Only two amounts; ContractDate is a free-text string.
            /// </summary>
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
            /// <summary>
            /// IncTaxAmt, IncTaxSch and IncTaxSchNo are independent fields. Nothing links the
            /// amount to the schedule reference, and all three are written whether or not the
            /// others are set.
            /// </summary>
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
                public long TotalInvestment{ get; set; }
                public long IncFromInt { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }
            }
            /// <summary>
            /// Shares the IncTaxAmt, IncTaxSch and IncTaxSchNo trio with the financial-interest
            /// row; IncDrvProperty is written even when 0.
            /// </summary>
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
            /// <summary>
            /// Same layout as the immovable-property row, with NatureOfAsset and IncDrvAsset in
            /// place of the address and property income.
            /// </summary>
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
            /// <summary>
            /// IncAccuredTaxFlag is a string that nothing here ties to IncAccuredInAcc or
            /// IncOfferedAmt, so both amounts are written regardless of the flag's value.
            /// </summary>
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
                public string IncAccuredTaxFlag { get; set; }
                public long IncAccuredInAcc { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }
            /// <summary>
            /// IncDrvTaxFlag does not gate IncDrvFromTrust or IncOfferedAmt; both longs are always
            /// written, and the name and address fields are single strings each.
            /// </summary>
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
                public string IncDrvTaxFlag { get; set; }
                public long IncDrvFromTrust { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }
            /// <summary>
            /// As in the trust row, IncDrvTaxFlag and the offered-amount fields are independent,
            /// and every amount is written even at zero.
            /// </summary>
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
            /// ShrhldngUnlistedCompany has no ignore attribute, so a null value is written as null,
            /// whereas its three inner lists are dropped when null.
            /// </summary>
            public class ScheduleSHJson
            {
                public ShrhldngUnlistedCompanyJson ShrhldngUnlistedCompany { get; set; }

                public class ShrhldngUnlistedCompanyJson
                {
                    //UC-Previous Year Shareholder
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }

                    //UC-Equity Shares Issued During Previous Year
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }

                    //UC-Previous Year Shareholder
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }
                    
                    /// <summary>
                    /// AmountReceived is stored as given. Nothing multiplies NumberOfSharesHeld by
                    /// IssuePricePerShare, so 100 shares at 10 still write whatever AmountReceived
                    /// holds.
                    /// </summary>
                    public class DtlsSHEndPreviousYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public long FaceValuePerShare { get; set; }
                        public long IssuePricePerShare { get; set; }
                        public long AmountReceived { get; set; }
                    }

                    /// <summary>
                    /// ProposedIssuePrice and ApplicationMoneyReceived are independent longs, and
                    /// ShareType is written as given whatever ShareTypeOthers holds.
                    /// </summary>
                    public class DtlsEquityShareEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// ShareTypeOthers is written only when it is non-empty; null and "" both
                        /// omit the key, whatever ShareType says.
                        /// </summary>
                        public Boolean ShouldSerializeShareTypeOthers()
                        { if (string.IsNullOrEmpty(ShareTypeOthers)) return false; else return true; }
                        public string ShareTypeOthers { get; set; }
                        public string PAN { get; set; }
                        public string ApplicationDate { get; set; }
                        public long NumberOfSharesApplied { get; set; }
                        public long ApplicationMoneyReceived { get; set; }
                        public long FaceValuePerShare { get; set; }
                        public long ProposedIssuePrice { get; set; }
                    }
                    /// <summary>
                    /// CeaseShareholderDate, CessationMode and NewShareholderPAN are plain strings
                    /// with no suppression, so an unset value is written as null.
                    /// </summary>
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
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                    }
                }
            }

            public partial class PartB_TIJson
            {
                public long VcCorpusSec11 { get; set; }
                /// <summary>
                /// VoluntaryContributions has no ignore attribute, so a null object is written as
                /// null, while the amounts beside it are always written.
                /// </summary>
                public VoluntaryContributionsJson VoluntaryContributions { get; set; }               
                public long AggregateIncomeUs1112 { get; set; }
                public long AmtForCharitableUs111 { get; set; }
                /// <summary>
                /// The number is held as a long, and the key is dropped when it is 0, so a
                /// legitimate zero cannot be emitted.
                /// </summary>
                public Boolean ShouldSerializeAmtForCharitableUs111Number()
                { if (AmtForCharitableUs111Number != 0) return true; else return false; }
                public long AmtForCharitableUs111Number { get; set; }
                /// <summary>
                /// The date key is dropped when null or "", independently of the number above;
                /// either can appear without the other.
                /// </summary>
                public Boolean ShouldSerializeAmtForCharitableUs111Date()
                { if (string.IsNullOrEmpty(AmtForCharitableUs111Date)) return false; else return true; }
                public string AmtForCharitableUs111Date { get; set; }
                public long IncToBeApplied { get; set; }
                public TIDeductionsJson TIDeductions { get; set; }
                public TIAdditionsJson TIAdditions { get; set; }
                public long IncChargeableUs11_4 { get; set; }
                /// <summary>
                /// TotalTI, GrossIncome and TotalIncome are stored values; nothing here computes
                /// them from TIDeductions, TIAdditions or the income fields.
                /// </summary>
                public long TotalTI { get; set; }
                public long IncomeFromHP { get; set; }
                public ProfBusGainJson ProfBusGain { get; set; }
                public CapGainJson CapGain { get; set; }
                public IncFromOSJson IncFromOS { get; set; }
                public long TotIncNotPart7And11Abv { get; set; }
                public long GrossIncome { get; set; }
                public long CurrentYearLoss { get; set; }
                public long TotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long DonationsUs115BBC { get; set; }
                public long IncChargUs115BBIIncld13 { get; set; }
                public long AggIncothSpecInc115BBI { get; set; }
                /// <summary>
                /// TotIncFromVC is not summed from CorpusDonationUS80G and CorpusOtherThan80G, so
                /// the caller sets all three.
                /// </summary>
                public class VoluntaryContributionsJson
                {
                    public long TotIncFromVC { get; set; }
                    public long CorpusDonationUS80G { get; set; }
                    public long CorpusOtherThan80G { get; set; }
                }
                /// <summary>
                /// TotalDeductions is stored, not summed from the other amounts in this class.
                /// </summary>
                public class TIDeductionsJson
                {
                    public long AmtAppliedtForCharitablePurpose { get; set; }
                    public long AmtAppForCharitablePurposeRepayment { get; set; }
                    public long AmtAppliedSpecifiedMode { get; set; }
                    public long AmtDeemedForCharitable { get; set; }
                    /// <summary>
                    /// ExercisedBfDueDateFlag does not control DateOfFurnishing; the date is
                    /// dropped only when it is null or "", whatever the flag holds.
                    /// </summary>
                    public string ExercisedBfDueDateFlag { get; set; }
                    public Boolean ShouldSerializeDateOfFurnishing()
                    { if (string.IsNullOrEmpty(DateOfFurnishing)) return false; else return true; }
                    public string DateOfFurnishing { get; set; }
                    public long AmtAccumulatedForCharitable { get; set; }
                    public long AmtFulfilledUs11_2 { get; set; }
                    /// <summary>
                    /// IsForm10Furnished is likewise independent of DateOfFurnishingForm10, which
                    /// is omitted only when empty.
                    /// </summary>
                    public string IsForm10Furnished { get; set; }
                    public Boolean ShouldSerializeDateOfFurnishingForm10()
                    { if (string.IsNullOrEmpty(DateOfFurnishingForm10)) return false; else return true; }
                    public string DateOfFurnishingForm10 { get; set; }
                    public long TotalDeductions { get; set; }
                }
                public partial class TIAdditionsJson
                {
                    /// <summary>
                    /// Each amount is a long written even at zero, and a null ExemptionUs11_13Dtl
                    /// is written as null.
                    /// </summary>
                    public long IncChargeableUs115BBI { get; set; }
                    public ExemptionUs11_13DtlJson ExemptionUs11_13Dtl { get; set; }
                    public long IncChargeableUs12_2 { get; set; }
                    public long AmtDsllwblUs111RWS40AIA { get; set; }
                    public long AmtDsllwblUs111RWS40A3 { get; set; }
                    public long IncExp3BUS80G { get; set; }
                    public long IncExp1BUS80G { get; set; }
                    public long AnyOthrIncome { get; set; }
                    /// <summary>
                    /// TotalAdditions is a stored value, not summed from the additions above it.
                    /// </summary>
                    public long TotalAdditions { get; set; } 
                }
            }
            
            #endregion
        }
    }
}

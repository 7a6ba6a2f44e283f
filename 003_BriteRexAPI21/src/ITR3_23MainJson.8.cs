/*
 * Declares nested data classes that Newtonsoft.Json maps to and from JSON, using each property's
 * own name as its key, since no JsonProperty here sets another name. Their only logic decides
 * which keys are written during serialization. A property marked NullValueHandling.Ignore is left
 * out when null. A ShouldSerialize method named after a property makes Newtonsoft skip that
 * property whenever the method returns false. Under default serializer settings, an unmarked
 * reference property is written as null and an unmarked long is written as its value, 0 if never
 * set. Amounts are whole numbers in long, and dates are plain strings that are passed through
 * without parsing or checks.
 */
using System.Collections.Generic;
using System.ComponentModel.DataAnnotations;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
namespace BriteRex.API21
{
    public partial class ITR3_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class SchedulePTIJson
            {
                public partial class SchedulePTIDtlsJson
                {
                    public partial class IncClmdPTIJson
                    {
                        /// <summary>
                        /// When this detail is null, the key is left out rather than written as
                        /// null. When reading, a JSON null for it is skipped, so on a fresh object
                        /// the property stays null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                    }
                    /// <summary>
                    /// Holds three amounts with no conditional serialization, so every instance
                    /// writes all three keys, using 0 for any amount that was never set.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// Pairs a section code with an optional nested detail. The code string has no
                    /// guard, so an unset SectionCode is written as null under default settings,
                    /// while an unset SecBCIncExmptDtl is dropped.
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson
                    {
                        public string SectionCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson SecBCIncExmptDtl { get; set; }
                    }

                }
            }
            /// <summary>
            /// Nothing here checks that NetTaxPayable, TotalAdditionalTax or TotalAmountDeposited
            /// agree with the other amounts or with the sum of the DtlsTaxesPaid rows. Each is a
            /// stored value written exactly as it was set.
            /// </summary>
            public class ScheduleTPSAJson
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
                /// A null list drops the key entirely. An empty list is not null, so it is written
                /// as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
                public long TotalAmountDeposited { get; set; }
                /// <summary>
                /// One payment row. BSRCode is text and keeps any leading zeros. SrlNoOfChaln is a
                /// long, so a value such as 00123 comes back as 123 after a round trip.
                /// </summary>
                public class DtlsTaxesPaidJson
                {
                    public string BSRCode { get; set; }
                    public string BankBranchName { get; set; }
                    /// <summary>
                    /// Date kept as a string and written exactly as assigned. No format is checked
                    /// here.
                    /// </summary>
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amount { get; set; }
                }
                /// <summary>
                /// Pairs a year label held as free text with an amount. When unset, FinYr is
                /// written as null and Amount as 0.
                /// </summary>
                public class ScheduleTPSADtlsJSon
                {
                    public string FinYr { get; set; }
                    public long Amount { get; set; }
                }
            }
            public class ScheduleFSIJson
            {
                /// <summary>
                /// Unlike the lists in ScheduleFAJson, this list has no NullValueHandling
                /// attribute. Under default settings a null list is therefore written as an
                /// explicit null instead of being omitted.
                /// </summary>
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                /// <summary>
                /// One row per country. The five income heads share the ScheduleFSIIncType shape,
                /// and TotalCountryWise repeats its four amounts without the string field. Nothing
                /// in these classes adds the heads up into TotalCountryWise, so the total holds
                /// whatever it was given.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public ScheduleFSIIncType IncFromSal { get; set; }
                    public ScheduleFSIIncType IncFromHP { get; set; }
                    public ScheduleFSIIncType IncFromBusiness { get; set; }
                    public ScheduleFSIIncType IncCapGain { get; set; }
                    public ScheduleFSIIncType IncOthSrc { get; set; }
                    public TotalcountrywiseJSon TotalCountryWise { get; set; }
                    /// <summary>
                    /// Per-head figures. The four amounts are always written, even when 0, while
                    /// the string field is written only when it is non-empty.
                    /// </summary>
                    public class ScheduleFSIIncType
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                        /// <summary>
                        /// Newtonsoft calls this before writing DTAAReliefUs90or90A and skips the
                        /// key when it returns false. For example, null or "" is omitted, but " "
                        /// is not empty and is written. It has no effect when reading JSON.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            if (string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Same four amounts as ScheduleFSIIncType, but with no string field and no
                    /// conditional members, so all four keys are always written.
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
            public class ScheduleTR1Json
            {
                /// <summary>
                /// The row list disappears when null. The totals below it and TaxPaidOutsideIndFlg
                /// are always written, the flag as null if unset. Only AmtTaxRefunded and
                /// AssmtYrTaxRelief drop out, when zero or empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJson> ScheduleTR { get; set; }
                public long TotalTaxPaidOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                public string TaxPaidOutsideIndFlg { get; set; }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// Omits AmtTaxRefunded only when it equals 0. A negative value such as -100 is
                /// non-zero and is still written. Because a long cannot be null, this check is the
                /// only way the zero amount is kept out of the output.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (AmtTaxRefunded != 0)
                        return true;
                    else
                        return false;
                }
                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// Skips AssmtYrTaxRelief when it is null or empty. The text is not checked for
                /// format, so any non-empty value is written as given.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// One ScheduleTR row. Only ReliefClaimedUsSection is conditional, so every row
                /// writes its country fields, identifier and both amounts.
                /// </summary>
                public class ScheduleTRJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public long TaxPaidOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndia { get; set; }
                    public string ReliefClaimedUsSection { get; set; }
                    /// <summary>
                    /// Drops ReliefClaimedUsSection when it is null or empty. The row's amounts are
                    /// written either way.
                    /// </summary>
                    public bool ShouldSerializeReliefClaimedUsSection()
                    {
                        if (string.IsNullOrEmpty(ReliefClaimedUsSection))
                            return false;
                        else
                            return true;
                    }
                }
            }
            /// <summary>
            /// Every list in this class carries NullValueHandling.Ignore, and the class has no
            /// other properties. An instance with no lists assigned therefore serializes as {}, and
            /// each section appears only once its list, possibly empty, is set.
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
                /// <summary>
                /// Bank row with no conditional members, so all eleven keys are always written:
                /// strings as null when unset and amounts as 0. ZipCode and ForeignAccountNumber
                /// are strings, so leading zeros and letters survive.
                /// </summary>
                public class DetailsForiegnBankJson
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
                /// Custodial-account row with the bank row's location and balance fields plus
                /// GrossAmtPaidCredited and NatureOfAmount. No member is conditional.
                /// </summary>
                public class DtlsForeignCustodialAccJson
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
                /// <summary>
                /// Every key is always written. InterestAcquiringDate is unchecked text, and the
                /// four amounts default to 0.
                /// </summary>
                public class DtlsForeignEquityDebtInterestJson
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
                /// <summary>
                /// ContractDate is unchecked text. Both amounts are always written, using 0 when
                /// unset.
                /// </summary>
                public class DtlsForeignCashValueInsuranceJson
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
                /// <summary>
                /// NatureOfEntity is the only conditional member. The other strings, including
                /// IncTaxSch and IncTaxSchNo, are written as null when unset.
                /// </summary>
                public class DetailsFinancialInterestJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public string NatureOfEntity { get; set; }
                    /// <summary>
                    /// Drops NatureOfEntity from the output when it is null or empty. The rest of
                    /// the row is written unchanged.
                    /// </summary>
                    public bool ShouldSerializeNatureOfEntity()
                    {
                        if (string.IsNullOrEmpty(NatureOfEntity))
                            return false;
                        else
                            return true;
                    }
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
                /// AddressOfProperty is the only conditional member. IncDrvProperty and IncTaxAmt
                /// are written even when they are 0.
                /// </summary>
                public class DetailsImmovablePropertyJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public string AddressOfProperty { get; set; }
                    /// <summary>
                    /// Leaves AddressOfProperty out when it is null or empty, so a row without an
                    /// address still writes its country, zip and amounts.
                    /// </summary>
                    public bool ShouldSerializeAddressOfProperty()
                    {
                        if (string.IsNullOrEmpty(AddressOfProperty))
                            return false;
                        else
                            return true;
                    }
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
                /// Matches DetailsImmovablePropertyJson field for field, except that NatureOfAsset
                /// and IncDrvAsset take the place of AddressOfProperty and IncDrvProperty. This
                /// class has no conditional members.
                /// </summary>
                public class DetailsOthAssetsJson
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
                /// IncAccuredTaxFlag is always written. The three IncOffered members are each
                /// dropped on their own when zero or empty, and nothing ties their presence to the
                /// flag's value.
                /// </summary>
                public class DetailsOfAccntsHvngSigningAuthJson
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
                    /// <summary>
                    /// Omits IncOfferedAmt when it is 0. For example, 0 writes no key, while 2500
                    /// writes "IncOfferedAmt": 2500.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string IncOfferedSch { get; set; }
                    /// <summary>
                    /// Skips IncOfferedSch when it is null or empty, independently of
                    /// IncOfferedAmt.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch))
                            return false;
                        else
                            return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// Skips IncOfferedSchNo when it is null or empty, so a schedule name can be
                    /// written without a number, or the reverse.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// Names and addresses are single strings that are always written. IncDrvTaxFlag is
                /// always written too. IncDrvFromTrust and the three IncOffered members are each
                /// omitted when zero or empty.
                /// </summary>
                public class DetailsOfTrustOutIndiaTrusteeJson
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
                    /// <summary>
                    /// Leaves IncDrvFromTrust out when it is 0, so a row with only the flag set
                    /// writes the flag without this amount.
                    /// </summary>
                    public bool ShouldSerializeIncDrvFromTrust()
                    {
                        if (IncDrvFromTrust != 0)
                            return true;
                        else
                            return false;
                    }
                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// Omits IncOfferedAmt when it is 0. Any non-zero value, including a negative
                    /// one, is written.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string IncOfferedSch { get; set; }
                    /// <summary>
                    /// Skips IncOfferedSch when it is null or empty.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch))
                            return false;
                        else
                            return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// Skips IncOfferedSchNo when it is null or empty.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// Follows the same conditional pattern as the trust row, with IncDerived in place
                /// of IncDrvFromTrust. NatureOfInc has no guard and is written as null when unset.
                /// </summary>
                public class DetailsOfOthSourcesIncOutsideIndiaJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public string NameOfPerson { get; set; }
                    public string AddressOfPerson { get; set; }
                    public long IncDerived { get; set; }
                    /// <summary>
                    /// Drops IncDerived when it is 0. For example, 0 gives no key and 1200 gives
                    /// "IncDerived": 1200.
                    /// </summary>
                    public bool ShouldSerializeIncDerived()
                    {
                        if (IncDerived != 0)
                            return true;
                        else
                            return false;
                    }
                    public string NatureOfInc { get; set; }
                    public string IncDrvTaxFlag { get; set; }
                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// Omits IncOfferedAmt when it is 0.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string IncOfferedSch { get; set; }
                    /// <summary>
                    /// Skips IncOfferedSch when it is null or empty.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch))
                            return false;
                        else
                            return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// Skips IncOfferedSchNo when it is null or empty.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo))
                            return false;
                        else
                            return true;
                    }
                }
            }
            /// <summary>
            /// Five income heads share Sch5AIncType. Nothing here checks that TotalHeadIncome
            /// equals the sum of the other four. A head left null is written as null under default
            /// settings, since these properties carry no attribute.
            /// </summary>
            public class Schedule5A2014Json
            {
                /// <summary>
                /// Four amounts per head, always written, with 0 for any amount not set.
                /// </summary>
                public class Sch5AIncType
                {
                    public long IncRecvdUndHead { get; set; }
                    public long AmtApprndOfSpouse { get; set; }
                    public long AmtTDSDeducted { get; set; }
                    public long TDSApprndOfSpouse { get; set; }
                }
                public string NameOfSpouse { get; set; }
                /// <summary>
                /// PANOfSpouse has no guard and is written as null when unset, unlike
                /// AadhaarOfSpouse below.
                /// </summary>
                public string PANOfSpouse { get; set; }
                public string AadhaarOfSpouse { get; set; }
                /// <summary>
                /// Leaves AadhaarOfSpouse out when it is null or empty. Whitespace is not empty, so
                /// " " would be written.
                /// </summary>
                public bool ShouldSerializeAadhaarOfSpouse()
                {
                    if (string.IsNullOrEmpty(AadhaarOfSpouse))
                        return false;
                    else
                        return true;
                }
                public string BooksSpouse44ABFlg { get; set; }
                /// <summary>
                /// Drops BooksSpouse44ABFlg when it is null or empty. No particular flag values are
                /// enforced.
                /// </summary>
                public bool ShouldSerializeBooksSpouse44ABFlg()
                {
                    if (string.IsNullOrEmpty(BooksSpouse44ABFlg))
                        return false;
                    else
                        return true;
                }
                public string BooksSpouse92EFlg { get; set; }
                /// <summary>
                /// Drops BooksSpouse92EFlg when it is null or empty, independently of the other
                /// flag.
                /// </summary>
                public bool ShouldSerializeBooksSpouse92EFlg()
                {
                    if (string.IsNullOrEmpty(BooksSpouse92EFlg))
                        return false;
                    else
                        return true;
                }
                public Sch5AIncType HPHeadIncome { get; set; }
                public Sch5AIncType BusHeadIncome { get; set; }
                public Sch5AIncType CapGainHeadIncome { get; set; }
                public Sch5AIncType OtherSourcesHeadIncome { get; set; }
                public Sch5AIncType TotalHeadIncome { get; set; }
            }
            /// <summary>
            /// The two lists disappear when null. MovableAsset has no attribute, so it is written
            /// as null when unset. InterstAOPFlag and LiabilityInRelatAssets are always written.
            /// </summary>
            public class ScheduleALJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
                public MovableAssetJson MovableAsset { get; set; }
                public string InterstAOPFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<InterestHeldInaAssetJson> InterestHeldInaAsset { get; set; }
                public long LiabilityInRelatAssets { get; set; }
                /// <summary>
                /// Eight amounts that are always written. No total is kept or computed here.
                /// </summary>
                public class MovableAssetJson
                {
                    public long DepositsInBank { get; set; }
                    public long SharesAndSecurities { get; set; }
                    public long InsurancePolicies { get; set; }
                    public long LoansAndAdvancesGiven { get; set; }
                    public long CashInHand { get; set; }
                    public long JewelleryBullionEtc { get; set; }
                    public long ArchCollDrawPaintSulpArt { get; set; }
                    public long VehiclYachtsBoatsAircrafts { get; set; }
                }
                /// <summary>
                /// Each immovable entry carries its own AddressALJson, which is written as null
                /// when unset.
                /// </summary>
                public class ImmovableDetailsJson
                {
                    public string Description { get; set; }
                    public AddressALJson AddressAL { get; set; }
                    public long Amount { get; set; }
                }
                /// <summary>
                /// Reuses AddressALJson, so the same conditional address rules apply to firm
                /// addresses.
                /// </summary>
                public class InterestHeldInaAssetJson
                {
                    public string NameOfFirm { get; set; }
                    public AddressALJson AddressAL { get; set; }
                    public string PanOfFirm { get; set; }
                    public long AssesseInvestment { get; set; }
                }
                /// <summary>
                /// ResidenceNo, LocalityOrArea, CityOrTownOrDistrict, StateCode and CountryCode are
                /// always written, as null when unset. ResidenceName, RoadOrStreet, PinCode and
                /// ZipCode are omitted when empty or zero.
                /// </summary>
                public class AddressALJson
                {
                    public string ResidenceNo { get; set; }
                    public string ResidenceName { get; set; }
                    /// <summary>
                    /// Skips ResidenceName when it is null or empty.
                    /// </summary>
                    public bool ShouldSerializeResidenceName()
                    {
                        if (string.IsNullOrEmpty(ResidenceName))
                            return false;
                        else
                            return true;
                    }
                    public string RoadOrStreet { get; set; }
                    /// <summary>
                    /// Skips RoadOrStreet when it is null or empty.
                    /// </summary>
                    public bool ShouldSerializeRoadOrStreet()
                    {
                        if (string.IsNullOrEmpty(RoadOrStreet))
                            return false;
                        else
                            return true;
                    }
                    public string LocalityOrArea { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// PinCode is a long, so 0 stands for "not given" and is dropped. Being
                    /// numeric, it cannot hold leading zeros.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode != 0)
                            return true;
                        else
                            return false;
                    }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// PinCode and ZipCode are each checked on their own. An address with PinCode 0
                    /// and ZipCode null writes neither key, and one with both set writes both.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }
                }

            }
            public class ScheduleGSTJson
            {
                /// <summary>
                /// Has no NullValueHandling attribute, so under default settings a null list is
                /// written as null rather than omitted.
                /// </summary>
                public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                /// <summary>
                /// GSTINNo is kept as text. AmtTurnGrossRcptGSTIN is always written, as 0 when
                /// unset.
                /// </summary>
                public class TurnoverGrsRcptForGSTINJson
                {
                    public string GSTINNo { get; set; }
                    public long AmtTurnGrossRcptGSTIN { get; set; }
                }
            }
            public partial class PartB_TIJson
            {
                /// <summary>
                /// Five amounts with no guards. TotProfBusGain is stored, not derived, so it stays
                /// 0 unless set.
                /// </summary>
                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }
                    public long ProfGainSpecBus { get; set; }
                    public long ProfGainSpecifiedBus { get; set; }
                    public long ProfIncome115BBF { get; set; }
                    public long TotProfBusGain { get; set; }
                }
                public partial class CapGainJson
                {
                    /// <summary>
                    /// ShortTerm and LongTerm carry no attribute and are written as null when
                    /// unset. ShortTermLongTermTotal is a plain stored value.
                    /// </summary>
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    public long ShortTermLongTermTotal { get; set; }
                }
                /// <summary>
                /// No attribute is attached to the properties declared here. Under default
                /// settings, sub-objects such as ProfBusGain or IncFromOS are written as null when
                /// unset, and amounts are written as 0.
                /// </summary>
                public long Salaries { get; set; }
                public long IncomeFromHP { get; set; }
                public ProfBusGainJson ProfBusGain { get; set; }
                public CapGainJson CapGain { get; set; }
                public IncFromOSJson IncFromOS { get; set; }
                /// <summary>
                /// TotalTI, GrossTotalIncome, TotalIncome and AggregateIncome are independent
                /// stored values. Nothing in this class computes one from another, so each must be
                /// set separately.
                /// </summary>
                public long TotalTI { get; set; }
                public long CurrentYearLoss { get; set; }
                public long BalanceAfterSetoffLosses { get; set; }
                public long BroughtFwdLossesSetoff { get; set; }
                public long GrossTotalIncome { get; set; }
                public long IncChargeTaxSplRate111A112 { get; set; }
                /// <summary>
                /// The deduction details object has no attribute here, so an unset value is written
                /// as null under default settings.
                /// </summary>
                public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }
                public long DeductionsUnder10Aor10AA { get; set; }
                public long TotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public long AggregateIncome { get; set; }
                public long LossesOfCurrentYearCarriedFwd { get; set; }
                /// <summary>
                /// Plain long with no guard, written as 0 when unset.
                /// </summary>
                public long DeemedIncomeUs115JC { get; set; }
            }
        }
    }
}

/*
 * Defines the Newtonsoft.Json data classes for one ITR7 return. They cover ScheduleFA
 * foreign-asset rows, ScheduleSH unlisted-company shareholding rows, and the PartB-TI, PartB-TI2,
 * PartB-TI3 and PartB-TTI computation blocks. Every class is a property bag nested under ITR7Json,
 * and serializing an ITR7Json walks down these objects. Each property becomes a JSON key under the
 * default naming, and the trailing comment on each property shows where that key sits in the JSON
 * tree. The only behaviour is serializer hooks: lists marked with NullValueHandling.Ignore, and
 * ShouldSerialize methods that drop empty dates, empty text or a zero number. Amounts are long,
 * and dates, codes and flags are plain strings. No value is parsed, checked or totalled here.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR7U_25MainJson
    {
        public partial class ITR7Json
        {
            public partial class ScheduleFAJson
            {
                /// <summary>
                /// With NullValueHandling.Ignore, Newtonsoft leaves this key out entirely when the
                /// list is null, so a return without these rows has no key at all rather than a
                /// null. An empty list that is not null is still written as []. The element type
                /// resolves to the class of that name declared directly under ITR7Json.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }//ScheduleFA/DetailsOfAccntsHvngSigningAuth
                /// <summary>
                /// Follows the same null-omission rule as the list above. Each
                /// DetailsOfTrustOutIndiaTrusteeJson in the list becomes one object in the JSON
                /// array, written in list order.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee
                /// <summary>
                /// Follows the same null-omission rule: a null list drops the key, and a list with
                /// zero rows writes []. On deserialization, a JSON null for this key is ignored, so
                /// the property keeps whatever value it already had.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }//ScheduleFA/DetailsOfOthSourcesIncOutsideIndia
            }
            /// <summary>
            /// One foreign bank account row. No member carries an attribute or a ShouldSerialize
            /// method. Under default serializer settings, every property is therefore always
            /// written: unset strings as null and unset amounts as 0.
            /// </summary>
            public class DetailsForiegnBankJson
            {
                /// <summary>
                /// CountryName and CountryCode are independent strings. Nothing here checks that
                /// the code matches the name, so the caller must set both.
                /// </summary>
                public string CountryName { get; set; }//DetailsForiegnBank/CountryName
                public string CountryCode { get; set; }//DetailsForiegnBank/CountryCode
                public string Bankname { get; set; }//DetailsForiegnBank/Bankname
                public string AddressOfBank { get; set; }//DetailsForiegnBank/AddressOfBank
                public string ZipCode { get; set; }//DetailsForiegnBank/ZipCode
                public string ForeignAccountNumber { get; set; }//DetailsForiegnBank/ForeignAccountNumber
                public string OwnerStatus { get; set; }//DetailsForiegnBank/OwnerStatus
                /// <summary>
                /// The date is stored as raw text with no parsing or format check. Whatever string
                /// is set is written unchanged, and whatever string arrives is read unchanged.
                /// </summary>
                public string AccOpenDate { get; set; }//DetailsForiegnBank/AccOpenDate
                /// <summary>
                /// Amounts are long, so they hold whole units only. If the key is missing when JSON
                /// is read, the property stays 0, which looks the same as an explicit 0 in the
                /// source.
                /// </summary>
                public long PeakBalanceDuringYear { get; set; }//DetailsForiegnBank/PeakBalanceDuringYear
                public long ClosingBalance { get; set; }//DetailsForiegnBank/ClosingBalance
                /// <summary>
                /// This row stores three balance figures side by side. No code here derives one
                /// from another or compares them, for example peak against closing.
                /// </summary>
                public long IntrstAccured { get; set; }//DetailsForiegnBank/IntrstAccured
            }
            /// <summary>
            /// One custodial account row. It is laid out like the bank row but carries its own
            /// names, such as FinancialInstName and Status, so the two types cannot be used in
            /// place of each other.
            /// </summary>
            public class DtlsForeignCustodialAccJson
            {
                public string CountryName { get; set; }//DtlsForeignCustodialAcc/CountryName
                public string CountryCode { get; set; }//DtlsForeignCustodialAcc/CountryCode
                public string FinancialInstName { get; set; }//DtlsForeignCustodialAcc/FinancialInstName
                public string FinancialInstAddress { get; set; }//DtlsForeignCustodialAcc/FinancialInstAddress
                public string ZipCode { get; set; }//DtlsForeignCustodialAcc/ZipCode
                public string AccountNumber { get; set; }//DtlsForeignCustodialAcc/AccountNumber
                /// <summary>
                /// Status is free text. No set of allowed values is enforced by this class.
                /// </summary>
                public string Status { get; set; }//DtlsForeignCustodialAcc/Status
                public string AccOpenDate { get; set; }//DtlsForeignCustodialAcc/AccOpenDate
                public long PeakBalanceDuringPeriod { get; set; }//DtlsForeignCustodialAcc/PeakBalanceDuringPeriod
                public long ClosingBalance { get; set; }//DtlsForeignCustodialAcc/ClosingBalance
                /// <summary>
                /// GrossAmtPaidCredited is a number, while NatureOfAmount, the next property, is a
                /// text description. The two are separate keys, and nothing ties the text to the
                /// amount.
                /// </summary>
                public long GrossAmtPaidCredited { get; set; }//DtlsForeignCustodialAcc/GrossAmtPaidCredited
                public string NatureOfAmount { get; set; }//DtlsForeignCustodialAcc/NatureOfAmount
            }
            /// <summary>
            /// One equity or debt interest row. It carries the acquisition date and four amount
            /// fields, each written as its own key.
            /// </summary>
            public class DtlsForeignEquityDebtInterestJson
            {
                public string CountryName { get; set; }//DtlsForeignEquityDebtInterest/CountryName
                public string CountryCode { get; set; }//DtlsForeignEquityDebtInterest/CountryCode
                public string NameOfEntity { get; set; }//DtlsForeignEquityDebtInterest/NameOfEntity
                public string AddressOfEntity { get; set; }//DtlsForeignEquityDebtInterest/AddressOfEntity
                public string ZipCode { get; set; }//DtlsForeignEquityDebtInterest/ZipCode
                public string NatureOfEntity { get; set; }//DtlsForeignEquityDebtInterest/NatureOfEntity
                public string InterestAcquiringDate { get; set; }//DtlsForeignEquityDebtInterest/InterestAcquiringDate
                /// <summary>
                /// InitialValOfInvstmnt, PeakBalanceDuringPeriod, ClosingBalance,
                /// TotGrossAmtPaidCredited and TotGrossProceeds are all stored exactly as given.
                /// None is computed from the others.
                /// </summary>
                public long InitialValOfInvstmnt { get; set; }//DtlsForeignEquityDebtInterest/InitialValOfInvstmnt
                public long PeakBalanceDuringPeriod { get; set; }//DtlsForeignEquityDebtInterest/PeakBalanceDuringPeriod
                public long ClosingBalance { get; set; }//DtlsForeignEquityDebtInterest/ClosingBalance
                public long TotGrossAmtPaidCredited { get; set; }//DtlsForeignEquityDebtInterest/TotGrossAmtPaidCredited
                public long TotGrossProceeds { get; set; }//DtlsForeignEquityDebtInterest/TotGrossProceeds
            }
            /// <summary>
            /// One cash-value insurance row. It has a single date (ContractDate) and two amounts.
            /// </summary>
            public class DtlsForeignCashValueInsuranceJson
            {
                public string CountryName { get; set; }//DtlsForeignCashValueInsurance/CountryName
                public string CountryCode { get; set; }//DtlsForeignCashValueInsurance/CountryCode
                public string FinancialInstName { get; set; }//DtlsForeignCashValueInsurance/FinancialInstName
                public string FinancialInstAddress { get; set; }//DtlsForeignCashValueInsurance/FinancialInstAddress
                public string ZipCode { get; set; }//DtlsForeignCashValueInsurance/ZipCode
                public string ContractDate { get; set; }//DtlsForeignCashValueInsurance/ContractDate
                /// <summary>
                /// CashValOrSurrenderVal holds one figure. Which of the two values it represents is
                /// decided by whoever fills it, not by this class.
                /// </summary>
                public long CashValOrSurrenderVal { get; set; }//DtlsForeignCashValueInsurance/CashValOrSurrenderVal
                public long TotGrossAmtPaidCredited { get; set; }//DtlsForeignCashValueInsurance/TotGrossAmtPaidCredited
            }
            /// <summary>
            /// One financial-interest row. Its properties appear in a different order from the bank
            /// and custodial rows, with ZipCode before the entity fields. Each key is still written
            /// under its own name.
            /// </summary>
            public class DetailsFinancialInterestJson
            {
                public string CountryName { get; set; }//DetailsFinancialInterest/CountryName
                public string CountryCode { get; set; }//DetailsFinancialInterest/CountryCode
                public string ZipCode { get; set; }//DetailsFinancialInterest/ZipCode
                public string NatureOfEntity { get; set; }//DetailsFinancialInterest/NatureOfEntity
                public string NameOfEntity { get; set; }//DetailsFinancialInterest/NameOfEntity
                public string AddressOfEntity { get; set; }//DetailsFinancialInterest/AddressOfEntity
                /// <summary>
                /// NatureOfInt and DateHeld are free-text strings. DateHeld is not converted to a
                /// date type.
                /// </summary>
                public string NatureOfInt { get; set; }//DetailsFinancialInterest/NatureOfInt 
                public string DateHeld { get; set; }//DetailsFinancialInterest/DateHeld    
                public long TotalInvestment { get; set; }//DetailsFinancialInterest/TotalInvestment
                public long IncFromInt { get; set; }//DetailsFinancialInterest/IncFromInt
                public string NatureOfInc { get; set; }//DetailsFinancialInterest/NatureOfInc
                /// <summary>
                /// IncTaxAmt, IncTaxSch and IncTaxSchNo form a group of three independent values.
                /// The class does not require the schedule fields to be set when the amount is
                /// non-zero.
                /// </summary>
                public long IncTaxAmt { get; set; }//DetailsFinancialInterest/IncTaxAmt
                public string IncTaxSch { get; set; }//DetailsFinancialInterest/IncTaxSch
                public string IncTaxSchNo { get; set; }//DetailsFinancialInterest/IncTaxSchNo
            }
            /// <summary>
            /// One immovable-property row. Its shape matches the other-assets row below, except
            /// that this row has AddressOfProperty where that one has NatureOfAsset, and
            /// IncDrvProperty where that one has IncDrvAsset.
            /// </summary>
            public class DetailsImmovablePropertyJson
            {
                public string CountryName { get; set; }//DetailsImmovableProperty/CountryName
                public string CountryCode { get; set; }//DetailsImmovableProperty/CountryCode
                public string ZipCode { get; set; }//DetailsImmovableProperty/ZipCode
                public string AddressOfProperty { get; set; }//DetailsImmovableProperty/AddressOfProperty
                /// <summary>
                /// Ownership is a string. Any code or wording placed in it is written as it stands.
                /// </summary>
                public string Ownership { get; set; }//DetailsImmovableProperty/Ownership  
                public string DateOfAcq { get; set; }//DetailsImmovableProperty/DateOfAcq  
                public long TotalInvestment { get; set; }//DetailsImmovableProperty/TotalInvestment
                /// <summary>
                /// IncDrvProperty is the income amount for this row. It is a plain long, with no
                /// link to IncTaxAmt below.
                /// </summary>
                public long IncDrvProperty { get; set; }//DetailsImmovableProperty/IncDrvProperty
                public string NatureOfInc { get; set; }//DetailsImmovableProperty/NatureOfInc
                public long IncTaxAmt { get; set; }//DetailsImmovableProperty/IncTaxAmt
                public string IncTaxSch { get; set; }//DetailsImmovableProperty/IncTaxSch
                public string IncTaxSchNo { get; set; }//DetailsImmovableProperty/IncTaxSchNo
            }
            /// <summary>
            /// One other-asset row, built the same way as the property row above. The key names
            /// come from the property names, such as NatureOfAsset and IncDrvAsset.
            /// </summary>
            public class DetailsOthAssetsJson
            {
                public string CountryName { get; set; }//DetailsOthA/CountryName
                public string CountryCode { get; set; }//DetailsOthA/CountryCode
                public string ZipCode { get; set; }//DetailsOthA/ZipCode
                public string NatureOfAsset { get; set; }//DetailsOthA/NatureOfAsset
                public string Ownership { get; set; }//DetailsOthA/Ownership  
                public string DateOfAcq { get; set; }//DetailsOthA/DateOfAcq  
                public long TotalInvestment { get; set; }//DetailsOthA/TotalInvestment
                /// <summary>
                /// As in the property row, the income amount and the taxed amount are separate
                /// longs. Nothing here checks how they relate.
                /// </summary>
                public long IncDrvAsset { get; set; }//DetailsOthA/IncDrvAsset
                public string NatureOfInc { get; set; }//DetailsOthA/NatureOfInc
                public long IncTaxAmt { get; set; }//DetailsOthA/IncTaxAmt
                public string IncTaxSch { get; set; }//DetailsOthA/IncTaxSch
                public string IncTaxSchNo { get; set; }//DetailsOthA/IncTaxSchNo
            }
            /// <summary>
            /// One row for an account under signing authority. The
            /// ScheduleFAJson.DetailsOfAccntsHvngSigningAuth list holds these rows.
            /// </summary>
            public class DetailsOfAccntsHvngSigningAuthJson
            {
                public string NameOfInstitution { get; set; }//ScheduleFA/DetailsOfAccntsHvngSigningAuth/NameOfInstitution
                public string AddressOfInstitution { get; set; }//ScheduleFA/DetailsOfAccntsHvngSigningAuth/AddressOfInstitution  
                public string CountryName { get; set; }//ScheduleFA/DetailsOfAccntsHvngSigningAuth/CountryName
                public string CountryCode { get; set; }//ScheduleFA/DetailsOfAccntsHvngSigningAuth/CountryCode
                public string ZipCode { get; set; }//ScheduleFA/DetailsOfAccntsHvngSigningAuth/ZipCode
                /// <summary>
                /// NameMentionedInAccnt and InstitutionAccountNumber are plain strings. No format
                /// or length is checked.
                /// </summary>
                public string NameMentionedInAccnt { get; set; }//ScheduleFA/DetailsOfAccntsHvngSigningAuth/NameMentionedInAccnt
                public string InstitutionAccountNumber { get; set; }//ScheduleFA/DetailsOfAccntsHvngSigningAuth/InstitutionAccountNumber
                public long PeakBalanceOrInvestment { get; set; }//ScheduleFA/DetailsOfAccntsHvngSigningAuth/PeakBalanceOrInvestment
                /// <summary>
                /// IncAccuredTaxFlag is a string flag. It has no ShouldSerialize method, so it is
                /// written even when null.
                /// </summary>
                public string IncAccuredTaxFlag { get; set; }//ScheduleFA/DetailsOfAccntsHvngSigningAuth/IncAccuredTaxFlag
                public long IncAccuredInAcc { get; set; }//ScheduleFA/DetailsOfAccntsHvngSigningAuth/IncAccuredInAcc
                /// <summary>
                /// IncOfferedAmt, IncOfferedSch and IncOfferedSchNo work like the IncTax group in
                /// other rows. They are three separate keys, set independently by the caller.
                /// </summary>
                public long IncOfferedAmt { get; set; }//ScheduleFA/DetailsOfAccntsHvngSigningAuth/IncOfferedAmt
                public string IncOfferedSch { get; set; }//ScheduleFA/DetailsOfAccntsHvngSigningAuth/IncOfferedSch
                public string IncOfferedSchNo { get; set; }//ScheduleFA/DetailsOfAccntsHvngSigningAuth/IncOfferedSchNo

            }
            /// <summary>
            /// One trust row. The ScheduleFAJson.DetailsOfTrustOutIndiaTrustee list holds these
            /// rows. Under default settings, every property here is written.
            /// </summary>
            public class DetailsOfTrustOutIndiaTrusteeJson
            {
                /// <summary>
                /// CountryName is serialized under its property name, like the other keys of this
                /// row.
                /// </summary>
                public string CountryName { get; set; }
                public string CountryCode { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee/CountryCode
                public string ZipCode { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee/ZipCode
                public string NameOfTrust { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee/NameOfTrust
                public string AddressOfTrust { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee/AddressOfTrust  
                /// <summary>
                /// Other trustees, settlor and beneficiaries are each a single name string and a
                /// single address string. Several people in one role therefore share one value
                /// rather than a list.
                /// </summary>
                public string NameOfOtherTrustees { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee/NameOfOtherTrustees
                public string AddressOfOtherTrustees { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee/AddressOfOtherTrustees   
                public string NameOfSettlor { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee/NameOfSettlor
                public string AddressOfSettlor { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee/AddressOfSettlor 
                public string NameOfBeneficiaries { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee/NameOfBeneficiaries
                public string AddressOfBeneficiaries { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee/AddressOfBeneficiaries  
                public string DateHeld { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee/DateHeld
                /// <summary>
                /// IncDrvTaxFlag is text, while IncDrvFromTrust is a number. The class does not
                /// make the amount depend on the flag.
                /// </summary>
                public string IncDrvTaxFlag { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee/IncDrvTaxFlag
                public long IncDrvFromTrust { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee/IncDrvFromTrust
                public long IncOfferedAmt { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee/IncOfferedAmt
                public string IncOfferedSch { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee/IncOfferedSch
                public string IncOfferedSchNo { get; set; }//ScheduleFA/DetailsOfTrustOutIndiaTrustee/IncOfferedSchNo  
            }
            /// <summary>
            /// One row for income from other sources. The
            /// ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndia list holds these rows.
            /// </summary>
            public class DetailsOfOthSourcesIncOutsideIndiaJson
            {
                public string CountryName { get; set; }//ScheduleFA/DetailsOfOthSourcesIncOutsideIndia/CountryName
                public string CountryCode { get; set; }//ScheduleFA/DetailsOfOthSourcesIncOutsideIndia/CountryCode
                public string ZipCode { get; set; }//ScheduleFA/DetailsOfOthSourcesIncOutsideIndia/ZipCode
                public string NameOfPerson { get; set; }//ScheduleFA/DetailsOfOthSourcesIncOutsideIndia/NameOfPerson
                public string AddressOfPerson { get; set; }//ScheduleFA/DetailsOfOthSourcesIncOutsideIndia/AddressOfPerson  
                /// <summary>
                /// IncDerived is the amount, and NatureOfInc is its text description. Both are
                /// written on every serialization.
                /// </summary>
                public long IncDerived { get; set; }//ScheduleFA/DetailsOfOthSourcesIncOutsideIndia/IncDerived
                public string NatureOfInc { get; set; }//ScheduleFA/DetailsOfOthSourcesIncOutsideIndia/NatureOfInc
                /// <summary>
                /// This row uses the same flag-and-offered-income pattern as the trust row: a
                /// string flag, followed by the IncOffered amount, schedule and schedule number.
                /// </summary>
                public string IncDrvTaxFlag { get; set; }//ScheduleFA/DetailsOfOthSourcesIncOutsideIndia/IncDrvTaxFlag
                public long IncOfferedAmt { get; set; }//ScheduleFA/DetailsOfOthSourcesIncOutsideIndia/IncOfferedAmt
                public string IncOfferedSch { get; set; }//ScheduleFA/DetailsOfOthSourcesIncOutsideIndia/IncOfferedSch
                public string IncOfferedSchNo { get; set; }//ScheduleFA/DetailsOfOthSourcesIncOutsideIndia/IncOfferedSchNo  
            }
            /// <summary>
            /// Wraps the ScheduleSH data in one nested object. The object has no null-handling
            /// attribute, so under default settings a null ShrhldngUnlistedCompany is written as
            /// null rather than omitted.
            /// </summary>
            public class ScheduleSHJson
            {
                public ShrhldngUnlistedCompanyJson ShrhldngUnlistedCompany { get; set; }//ScheduleSH/ShrhldngUnlistedCompany

                /// <summary>
                /// Holds three lists of shareholding rows. The row classes are nested here, so code
                /// outside must name them through ScheduleSHJson.ShrhldngUnlistedCompanyJson.
                /// </summary>
                public class ShrhldngUnlistedCompanyJson
                {
                    /// <summary>
                    /// A null list is omitted from the JSON, and an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }//ScheduleSH/ShrhldngUnlistedCompany/DtlsSHEndPreviousYearUC
                    /// <summary>
                    /// Uses the same omission rule for the list of share application rows.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }//ScheduleSH/ShrhldngUnlistedCompany/DtlsEquityShareEndPrvYr
                    /// <summary>
                    /// Uses the same omission rule for the list of rows about shareholders during
                    /// the year.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }//ScheduleSH/ShrhldngUnlistedCompany/SHDtlsAnyTimePrevYearUC


                    /// <summary>
                    /// One shareholder row. None of its properties carries an attribute, so each
                    /// one is always written.
                    /// </summary>
                    public class DtlsSHEndPreviousYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// PAN is a string with no format check.
                        /// </summary>
                        public string PAN { get; set; }
                        public string AcquisitionDate { get; set; }
                        /// <summary>
                        /// NumberOfSharesHeld, FaceValuePerShare, IssuePricePerShare and
                        /// AmountReceived are stored separately. For example, 1,000 shares at an
                        /// issue price of 15 give 15,000 only if the caller sets AmountReceived to
                        /// 15,000, because nothing multiplies them here.
                        /// </summary>
                        public long NumberOfSharesHeld { get; set; }
                        public long FaceValuePerShare { get; set; }
                        public long IssuePricePerShare { get; set; }
                        public long AmountReceived { get; set; }

                    }
                    /// <summary>
                    /// One share application row. It is the only ScheduleSH row with a conditional
                    /// key.
                    /// </summary>
                    public class DtlsEquityShareEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// This is written only when it has text; see the method below.
                        /// </summary>
                        public string ShareTypeOthers { get; set; }//ScheduleSH/ShrhldngUnlistedCompany/DtlsEquityShareEndPrvYr/ShareTypeOthers
                        /// <summary>
                        /// Newtonsoft finds this method by its name, ShouldSerialize followed by
                        /// the property name, and calls it before writing ShareTypeOthers. If the
                        /// property is renamed and this method is not, the key is always written
                        /// again.
                        /// </summary>
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            // A null or empty string returns false, which drops the key. A value
                            // of " " is not empty, so it is written.
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            else
                                return true;
                        }

                        public string PAN { get; set; }
                        public string ApplicationDate { get; set; }
                        /// <summary>
                        /// The application figures are stored as given. For example,
                        /// ApplicationMoneyReceived is not derived from NumberOfSharesApplied and
                        /// ProposedIssuePrice.
                        /// </summary>
                        public long NumberOfSharesApplied { get; set; }
                        public long ApplicationMoneyReceived { get; set; }
                        public long FaceValuePerShare { get; set; }
                        public long ProposedIssuePrice { get; set; }

                    }
                    /// <summary>
                    /// One row for a shareholder during the year. It adds cessation fields to the
                    /// fields of the shareholder row.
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
                        public string AcquisitionDate { get; set; }//ScheduleSH/ShrhldngUnlistedCompany/SHDtlsAnyTimePrevYearUC/AcquisitionDate
                        /// <summary>
                        /// CeaseShareholderDate, CessationMode and NewShareholderPAN have no
                        /// ShouldSerialize methods. They are written as null even for a shareholder
                        /// who never ceased.
                        /// </summary>
                        public string CeaseShareholderDate { get; set; }//ScheduleSH/ShrhldngUnlistedCompany/SHDtlsAnyTimePrevYearUC/CeaseShareholderDate
                        public string CessationMode { get; set; }//ScheduleSH/ShrhldngUnlistedCompany/SHDtlsAnyTimePrevYearUC/CessationMode
                        public string NewShareholderPAN { get; set; }//ScheduleSH/ShrhldngUnlistedCompany/SHDtlsAnyTimePrevYearUC/NewShareholderPAN
                    }
                }
            }

            /// <summary>
            /// Holds the PartB-TI block. Three properties here are conditional; the rest are always
            /// written. Its ProfBusGainJson, CapGainJson and IncFromOSJson are nested in this class
            /// and are distinct from the same-named types in PartB_TI2Json.
            /// </summary>
            public class PartB_TIJson
            {
                /// <summary>
                /// VcCorpusSec11 is a long, while the next property is a nested object. Both sit
                /// directly under PartB-TI.
                /// </summary>
                public long VcCorpusSec11 { get; set; }//PartB-TI/VcCorpusSec11
                /// <summary>
                /// Resolves to PartB_TIJson.VoluntaryContributionsJson. With no null-handling
                /// attribute, a null value is written as null under default settings.
                /// </summary>
                public VoluntaryContributionsJson VoluntaryContributions { get; set; }//PartB-TI/VoluntaryContributions
                public long AggregateIncomeUs1112 { get; set; }//PartB-TI/AggregateIncomeUs1112
                public long AmtForCharitableUs111 { get; set; }//PartB-TI/AmtForCharitableUs111
                /// <summary>
                /// This number is written only when non-zero; see the method below.
                /// </summary>
                public long AmtForCharitableUs111Number { get; set; }//PartB-TI/AmtForCharitableUs111Number
                /// <summary>
                /// Newtonsoft calls this method by name before writing AmtForCharitableUs111Number.
                /// A value of 0 drops the key, while 5 or -3 is written. As a result, an explicit
                /// zero can never appear in the output.
                /// </summary>
                public bool ShouldSerializeAmtForCharitableUs111Number()
                {
                    if (AmtForCharitableUs111Number != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// This date is written only when it has text; see the method below.
                /// </summary>
                public string AmtForCharitableUs111Date { get; set; }//PartB-TI/AmtForCharitableUs111Date
                /// <summary>
                /// Returns false for a null or empty string, so the date key is omitted. It returns
                /// true for any other text, whether or not that text is a valid date.
                /// </summary>
                public bool ShouldSerializeAmtForCharitableUs111Date()
                {
                    if (string.IsNullOrEmpty(AmtForCharitableUs111Date))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// IncToBeApplied is an always-written amount.
                /// </summary>
                public long IncToBeApplied { get; set; }//PartB-TI/IncToBeApplied
                /// <summary>
                /// TIDeductions and TIAdditions are nested objects. Each is written as null when
                /// unset, unless the serializer settings differ.
                /// </summary>
                public TIDeductionsJson TIDeductions { get; set; }//PartB-TI/TIDeductions
                public TIAdditionsJson TIAdditions { get; set; }//PartB-TI/TIAdditions
                public long IncChargeableUs11_4 { get; set; }//PartB-TI/IncChargeableUs11_4
                /// <summary>
                /// TotalTI is stored, not summed. This class does not check it against the
                /// deductions and additions.
                /// </summary>
                public long TotalTI { get; set; }//PartB-TI/TotalTI
                public long IncomeFromHP { get; set; }//PartB-TI/IncomeFromHP
                /// <summary>
                /// Resolves to PartB_TIJson.ProfBusGainJson. An instance of
                /// PartB_TI2Json.ProfBusGainJson cannot be assigned here, even though its shape is
                /// the same.
                /// </summary>
                public ProfBusGainJson ProfBusGain { get; set; }//PartB-TI/ProfBusGain
                /// <summary>
                /// Resolves to PartB_TIJson.CapGainJson, which nests its own ShortTermJson and
                /// LongTermJson.
                /// </summary>
                public CapGainJson CapGain { get; set; }//PartB-TI/CapGain
                public IncFromOSJson IncFromOS { get; set; }//PartB-TI/IncFromOS
                public long TotIncNotPart7And11Abv { get; set; }//PartB-TI/TotIncNotPart7And11Abv
                public long GrossIncome { get; set; }//PartB-TI/GrossIncome
                public long CurrentYearLoss { get; set; }//PartB-TI/CurrentYearLoss
                /// <summary>
                /// TotalIncome, GrossIncome and CurrentYearLoss are independent longs. Any
                /// arithmetic between them happens outside this class.
                /// </summary>
                public long TotalIncome { get; set; }//PartB-TI/TotalIncome
                public long IncChargeableTaxSplRates { get; set; }//PartB-TI/IncChargeableTaxSplRates
                public long DonationsUs115BBC { get; set; }//PartB-TI/DonationsUs115BBC
                public long IncChargUs115BBIIncld13 { get; set; }//PartB-TI/IncChargUs115BBIIncld13
                public long AggIncothSpecInc115BBI { get; set; }//PartB-TI/AggIncothSpecInc115BBI
                /// <summary>
                /// Holds the three VoluntaryContributions amounts. TotIncFromVC is stored and is
                /// not computed from the two corpus figures.
                /// </summary>
                public class VoluntaryContributionsJson
                {
                    public long TotIncFromVC { get; set; }//PartB-TI/VoluntaryContributions/TotIncFromVC
                    public long CorpusDonationUS80G { get; set; }//PartB-TI/VoluntaryContributions/CorpusDonationUS80G
                    public long CorpusOtherThan80G { get; set; }//PartB-TI/VoluntaryContributions/CorpusOtherThan80G
                }
                /// <summary>
                /// Holds the TIDeductions block. Two date properties in it are conditional; the
                /// amounts and flags are always written.
                /// </summary>
                public class TIDeductionsJson
                {
                    public long AmtAppliedtForCharitablePurpose { get; set; }//PartB-TI/TIDeductions/AmtAppliedtForCharitablePurpose
                    public long AmtAppForCharitablePurposeRepayment { get; set; }//PartB-TI/TIDeductions/AmtAppForCharitablePurposeRepayment
                    public long AmtAppliedSpecifiedMode { get; set; }//PartB-TI/TIDeductions/AmtAppliedSpecifiedMode
                    public long AmtDeemedForCharitable { get; set; }//PartB-TI/TIDeductions/AmtDeemedForCharitable
                    /// <summary>
                    /// ExercisedBfDueDateFlag is a string flag. It is always written, even though
                    /// the date after it may be omitted.
                    /// </summary>
                    public string ExercisedBfDueDateFlag { get; set; }//PartB-TI/TIDeductions/ExercisedBfDueDateFlag
                    public string DateOfFurnishing { get; set; }//PartB-TI/TIDeductions/DateOfFurnishing

                    /// <summary>
                    /// Newtonsoft calls this method by name. When DateOfFurnishing is null or empty
                    /// it returns false, so the key is absent from the JSON.
                    /// </summary>
                    public bool ShouldSerializeDateOfFurnishing()
                    {
                        if (string.IsNullOrEmpty(DateOfFurnishing))
                            return false;
                        else
                            return true;
                    }
                    public long AmtAccumulatedForCharitable { get; set; }//PartB-TI/TIDeductions/AmtAccumulatedForCharitable
                    public long AmtFulfilledUs11_2 { get; set; }//PartB-TI/TIDeductions/AmtFulfilledUs11_2
                    /// <summary>
                    /// IsForm10Furnished is always written. DateOfFurnishingForm10 is dropped when
                    /// empty, so the flag and the date are handled independently.
                    /// </summary>
                    public string IsForm10Furnished { get; set; }//PartB-TI/TIDeductions/IsForm10Furnished
                    public string DateOfFurnishingForm10 { get; set; }//PartB-TI/TIDeductions/DateOfFurnishingForm10
                    /// <summary>
                    /// Uses the same rule as ShouldSerializeDateOfFurnishing: null or "" drops the
                    /// key, and any other text keeps it.
                    /// </summary>
                    public bool ShouldSerializeDateOfFurnishingForm10()
                    {
                        if (string.IsNullOrEmpty(DateOfFurnishingForm10))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// TotalDeductions is stored as given. It is not recomputed from the amounts
                    /// above.
                    /// </summary>
                    public long TotalDeductions { get; set; }//PartB-TI/TIDeductions/TotalDeductions
                }
                /// <summary>
                /// Holds the TIAdditions block. Every member is always written.
                /// </summary>
                public class TIAdditionsJson
                {
                    public long IncChargeableUs115BBI { get; set; }//PartB-TI/TIAdditions/IncChargeableUs115BBI
                    /// <summary>
                    /// Resolves to the ExemptionUs11_13DtlJson nested just below, inside
                    /// TIAdditionsJson.
                    /// </summary>
                    public ExemptionUs11_13DtlJson ExemptionUs11_13Dtl { get; set; }//PartB-TI/TIAdditions/ExemptionUs11_13Dtl
                    public long IncChargeableUs12_2 { get; set; }//PartB-TI/TIAdditions/IncChargeableUs12_2
                    public long AmtDsllwblUs111RWS40AIA { get; set; }//PartB-TI/TIAdditions/AmtDsllwblUs111RWS40AIA
                    public long AmtDsllwblUs111RWS40A3 { get; set; }//PartB-TI/TIAdditions/AmtDsllwblUs111RWS40A3
                    public long IncExp3BUS80G { get; set; }//PartB-TI/TIAdditions/IncExp3BUS80G
                    public long IncExp1BUS80G { get; set; }//PartB-TI/TIAdditions/IncExp1BUS80G
                    public long AnyOthrIncome { get; set; }//PartB-TI/TIAdditions/AnyOthrIncome
                    /// <summary>
                    /// TotalAdditions is stored, not summed from the fields above.
                    /// </summary>
                    public long TotalAdditions { get; set; }//PartB-TI/TIAdditions/TotalAdditions

                    /// <summary>
                    /// Wraps a single amount in its own object so that the JSON nests it one level
                    /// deeper under ExemptionUs11_13Dtl.
                    /// </summary>
                    public class ExemptionUs11_13DtlJson
                    {
                        public long AnonymousDonationVC { get; set; }//PartB-TI/TIAdditions/ExemptionUs11_13Dtl/AnonymousDonationVC 
                    }
                }
                /// <summary>
                /// Holds a single amount in its own object, so the JSON has ProfBusGain as an
                /// object rather than a number.
                /// </summary>
                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }//PartB-TI/ProfBusGain/ProfGainNoSpecBus
                }
                /// <summary>
                /// Capital gains for PartB-TI. ShortTerm and LongTerm resolve to the classes nested
                /// inside this CapGainJson.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }//PartB-TI/CapGain/ShortTerm
                    public LongTermJson LongTerm { get; set; }//PartB-TI/CapGain/LongTerm
                    /// <summary>
                    /// ShortTermLongTermTotal, CapGains30Per115BBH and TotalCapGains are stored
                    /// separately. None is derived from the ShortTerm or LongTerm objects.
                    /// </summary>
                    public long ShortTermLongTermTotal { get; set; }//PartB-TI/CapGain/ShortTermLongTermTotal
                    public long CapGains30Per115BBH { get; set; }//PartB-TI/CapGain/CapGains30Per115BBH
                    public long TotalCapGains { get; set; }//PartB-TI/CapGain/TotalCapGains

                    /// <summary>
                    /// Holds short-term gains split by rate bucket. Each bucket is its own key.
                    /// </summary>
                    public class ShortTermJson
                    {
                        public long ShortTerm15Per { get; set; }//PartB-TI/CapGain/ShortTerm/ShortTerm15Per
                        public long ShortTerm20Per { get; set; }//PartB-TI/CapGain/ShortTerm/ShortTerm20Per
                        public long ShortTerm30Per { get; set; }//PartB-TI/CapGain/ShortTerm/ShortTerm30Per
                        public long ShortTermAppRate { get; set; }//PartB-TI/CapGain/ShortTerm/ShortTermAppRate
                        public long ShortTermSplRateDTAA { get; set; }//PartB-TI/CapGain/ShortTerm/ShortTermSplRateDTAA
                        /// <summary>
                        /// TotalShortTerm is not computed here. For example, buckets of 100, 200
                        /// and 0 give 300 only if the caller sets 300.
                        /// </summary>
                        public long TotalShortTerm { get; set; }//PartB-TI/CapGain/ShortTerm/TotalShortTerm
                    }
                    /// <summary>
                    /// Holds long-term gains by rate bucket. LongTerm12_5Per is an ordinary long
                    /// key like the others.
                    /// </summary>
                    public class LongTermJson
                    {
                        public long LongTerm10Per { get; set; }//PartB-TI/CapGain/LongTerm/LongTerm10Per
                        public long LongTerm12_5Per { get; set; }//PartB-TI/CapGain/LongTerm/LongTerm12_5Per
                        public long LongTerm20Per { get; set; }//PartB-TI/CapGain/LongTerm/LongTerm20Per
                        public long LongTermSplRateDTAA { get; set; }//PartB-TI/CapGain/LongTerm/LongTermSplRateDTAA
                        /// <summary>
                        /// TotalLongTerm is stored, not summed.
                        /// </summary>
                        public long TotalLongTerm { get; set; }//PartB-TI/CapGain/LongTerm/TotalLongTerm
                    }
                }
                /// <summary>
                /// Holds a single amount in its own object, so the JSON nests it under IncFromOS.
                /// </summary>
                public class IncFromOSJson
                {
                    public long TotIncFromOS { get; set; }//PartB-TI/IncFromOS/TotIncFromOS
                }
            }

            /// <summary>
            /// Holds the PartB-TI2 block: a flat list of exemption amounts followed by an income
            /// breakdown. Its nested classes are declared directly in PartB_TI2Json, not inside
            /// CapGainJson as in PartB_TIJson.
            /// </summary>
            public class PartB_TI2Json
            {
                /// <summary>
                /// TotExemptionUs10_21to29 is a stored total. The individual exemption amounts that
                /// follow are not added up into it here.
                /// </summary>
                public long TotExemptionUs10_21to29 { get; set; }//PartB-TI2/TotExemptionUs10_21to29
                public long ExemptionUs1021 { get; set; }//PartB-TI2/ExemptionUs10_21
                public long ExemptionUs10_23A { get; set; }//PartB-TI2/ExemptionUs10_23A
                public long ExemptionUs10_23AAA { get; set; }//PartB-TI2/ExemptionUs10_23AAA
                public long ExemptionUs10_23B { get; set; }//PartB-TI2/ExemptionUs10_23B
                public long ExemptionUs10_23EC { get; set; }//PartB-TI2/ExemptionUs10_23EC
                public long ExemptionUs10_23ED { get; set; }//PartB-TI2/ExemptionUs10_23ED
                public long ExemptionUs10_23EE { get; set; }//PartB-TI2/ExemptionUs10_23EE
                public long ExemptionUs10_29A { get; set; }//PartB-TI2/ExemptionUs10_29A
                /// <summary>
                /// TotExemptionUs10_23Cto10_47 is another stored total. It is independent of the
                /// fields listed after it.
                /// </summary>
                public long TotExemptionUs10_23Cto10_47 { get; set; }//PartB-TI2/TotExemptionUs10_23Cto10_47
                public long ExemptionUs10_23Ciiiab { get; set; }//PartB-TI2/ExemptionUs10_23Ciiiab
                public long ExemptionUs10_23Ciiiac { get; set; }//PartB-TI2/ExemptionUs10_23Ciiiac
                public long ExemptionUs10_23Ciiiad { get; set; }//PartB-TI2/ExemptionUs10_23Ciiiad
                public long ExemptionUs10_23Ciiiae { get; set; }//PartB-TI2/ExemptionUs10_23Ciiiae
                public long ExemptionUs10_23D { get; set; }//PartB-TI2/ExemptionUs10_23D
                public long ExemptionUs10_23DA { get; set; }//PartB-TI2/ExemptionUs10_23DA
                public long ExemptionUs10_23FB { get; set; }//PartB-TI2/ExemptionUs10_23FB
                public long ExemptionUs10_24 { get; set; }//PartB-TI2/ExemptionUs10_24
                public long ExemptionUs10_46 { get; set; }//PartB-TI2/ExemptionUs10_46
                public long ExemptionUs10_46A { get; set; }//PartB-TI2/ExemptionUs10_46A
                public long ExemptionUs10_46B { get; set; }//PartB-TI2/ExemptionUs10_46B
                public long ExemptionUs10_47 { get; set; }//PartB-TI2/ExemptionUs10_47
                public long IncomeChargeable11_3 { get; set; }//PartB-TI2/IncomeChargeable11_3
                public long ExemptionUs13_A { get; set; }//PartB-TI2/ExemptionUs13_A
                public long ExemptionUs13_B { get; set; }//PartB-TI2/ExemptionUs13_B
                /// <summary>
                /// Here VoluntaryContributions is a single long, whereas PartB_TIJson uses an
                /// object under the same key name. Values cannot be copied between the two as they
                /// are.
                /// </summary>
                public long VoluntaryContributions { get; set; }//PartB-TI2/VoluntaryContributions
                public long IncomeFromHP { get; set; }//PartB-TI2/IncomeFromHP
                /// <summary>
                /// ProfBusGain, CapGain and IncFromOS resolve to the types nested in PartB_TI2Json.
                /// </summary>
                public ProfBusGainJson ProfBusGain { get; set; }//PartB-TI2/ProfBusGain
                public CapGainJson CapGain { get; set; }//PartB-TI2/CapGain
                public IncFromOSJson IncFromOS { get; set; }//PartB-TI2/IncFromOS
                public long TotIncNotPart7And11Abv { get; set; }//PartB-TI2/TotIncNotPart7And11Abv
                public long GrossIncome { get; set; }//PartB-TI2/GrossIncome
                public long CurrentYearLoss { get; set; }//PartB-TI2/CurrentYearLoss
                /// <summary>
                /// GrossTotalIncome, AggregateIncome and the other totals here are plain stored
                /// values.
                /// </summary>
                public long GrossTotalIncome { get; set; }//PartB-TI2/GrossTotalIncome
                public long IncChargeableTaxSplRates { get; set; }//PartB-TI2/IncChargeableTaxSplRates
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }//PartB-TI2/NetAgricultureIncomeOrOtherIncomeForRate
                public long AggregateIncome { get; set; }//PartB-TI2/AggregateIncome
                public long IncChrgbleMaxMarginalRates { get; set; }//PartB-TI2/IncChrgbleMaxMarginalRates
                /// <summary>
                /// Holds a single amount, so the JSON nests it under ProfBusGain.
                /// </summary>
                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }//PartB-TI2/ProfBusGain/ProfGainNoSpecBus
                }
                /// <summary>
                /// ShortTerm and LongTerm resolve to PartB_TI2Json.ShortTermJson and
                /// PartB_TI2Json.LongTermJson, the sibling classes declared below.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }//PartB-TI2/CapGain/ShortTerm
                    public LongTermJson LongTerm { get; set; }//PartB-TI2/CapGain/LongTerm
                    public long ShortTermLongTermTotal { get; set; }//PartB-TI2/CapGain/ShortTermLongTermTotal
                    public long CapGains30Per115BBH { get; set; }//PartB-TI2/CapGain/CapGains30Per115BBH
                    /// <summary>
                    /// TotalCapGains and the two figures before it are stored exactly as given.
                    /// </summary>
                    public long TotalCapGains { get; set; }//PartB-TI2/CapGain/TotalCapGains
                }
                /// <summary>
                /// Short-term rate buckets for PartB-TI2. It has the same members as the PartB-TI
                /// version but is a separate type.
                /// </summary>
                public class ShortTermJson
                {
                    public long ShortTerm15Per { get; set; }//PartB-TI2/CapGain/ShortTerm/ShortTerm15Per
                    public long ShortTerm20Per { get; set; }//PartB-TI2/CapGain/ShortTerm/ShortTerm20Per
                    public long ShortTerm30Per { get; set; }//PartB-TI2/CapGain/ShortTerm/ShortTerm30Per
                    public long ShortTermAppRate { get; set; }//PartB-TI2/CapGain/ShortTerm/ShortTermAppRate
                    public long ShortTermSplRateDTAA { get; set; }//PartB-TI2/CapGain/ShortTerm/ShortTermSplRateDTAA
                    /// <summary>
                    /// TotalShortTerm is not checked against the buckets above.
                    /// </summary>
                    public long TotalShortTerm { get; set; }//PartB-TI2/CapGain/ShortTerm/TotalShortTerm
                }
                /// <summary>
                /// Long-term rate buckets for PartB-TI2.
                /// </summary>
                public class LongTermJson
                {
                    public long LongTerm10Per { get; set; }//PartB-TI2/CapGain/LongTerm/LongTerm10Per
                    public long LongTerm12_5Per { get; set; }//PartB-TI2/CapGain/LongTerm/LongTerm12_5Per
                    public long LongTerm20Per { get; set; }//PartB-TI2/CapGain/LongTerm/LongTerm20Per
                    public long LongTermSplRateDTAA { get; set; }//PartB-TI2/CapGain/LongTerm/LongTermSplRateDTAA
                    /// <summary>
                    /// TotalLongTerm is stored, not summed.
                    /// </summary>
                    public long TotalLongTerm { get; set; }//PartB-TI2/CapGain/LongTerm/TotalLongTerm
                }
                /// <summary>
                /// Holds a single amount, nested under IncFromOS.
                /// </summary>
                public class IncFromOSJson
                {
                    public long TotIncFromOS { get; set; }//PartB-TI2/IncFromOS/TotIncFromOS
                }
            }

            /// <summary>
            /// Holds the PartB-TI3 block. The JSON has one ComputationIncChargeable object, and all
            /// other nested classes are siblings in PartB_TI3Json that it refers to.
            /// </summary>
            public class PartB_TI3Json
            {
                public ComputationIncChargeableJson ComputationIncChargeable { get; set; }//PartB-TI3/ComputationIncChargeable
                /// <summary>
                /// Holds the income computation. ExpDisallowed, Additions and IncNotForming are
                /// objects, and every other member is a long that is always written.
                /// </summary>
                public class ComputationIncChargeableJson
                {
                    public long TotIncPrevYr { get; set; }//PartB-TI3/ComputationIncChargeable/TotIncPrevYr
                    public long TotExpIncur { get; set; }//PartB-TI3/ComputationIncChargeable/TotExpIncur
                    public ExpDisallowedJson ExpDisallowed { get; set; }//PartB-TI3/ComputationIncChargeable/ExpDisallowed
                    public AdditionsJson Additions { get; set; }//PartB-TI3/ComputationIncChargeable/Additions
                    public long IncChargSec114 { get; set; }//PartB-TI3/ComputationIncChargeable/IncChargSec114
                    /// <summary>
                    /// SumTotal and TotalInc are stored values. This class does not compute them
                    /// from TotIncPrevYr, TotExpIncur or the nested totals.
                    /// </summary>
                    public long SumTotal { get; set; }//PartB-TI3/ComputationIncChargeable/SumTotal
                    public IncNotFormingJson IncNotForming { get; set; }//PartB-TI3/ComputationIncChargeable/IncNotForming
                    public long LossCurYrToBeSetOff { get; set; }//PartB-TI3/ComputationIncChargeable/LossCurYrToBeSetOff
                    public long TotalInc { get; set; }//PartB-TI3/ComputationIncChargeable/TotalInc
                    public long IncIncludedChargRateSpec { get; set; }//PartB-TI3/ComputationIncChargeable/IncIncludedChargRateSpec
                    public long AnonymousDonation { get; set; }//PartB-TI3/ComputationIncChargeable/AnonymousDonation
                    public long IncChargSec115BBI { get; set; }//PartB-TI3/ComputationIncChargeable/IncChargSec115BBI
                    public long IncChagrgSec13 { get; set; }//PartB-TI3/ComputationIncChargeable/IncChagrgSec13
                }
                /// <summary>
                /// Holds the disallowed expense amounts. TotExpDisall is a stored total that sits
                /// alongside the individual items.
                /// </summary>
                public class ExpDisallowedJson
                {
                    public long ExpCorpusStandingCredit { get; set; }//PartB-TI3/ComputationIncChargeable/ExpDisallowed/ExpCorpusStandingCredit
                    public long ExpLoanBorrow { get; set; }//PartB-TI3/ComputationIncChargeable/ExpDisallowed/ExpLoanBorrow
                    public long DeprRespAsset { get; set; }//PartB-TI3/ComputationIncChargeable/ExpDisallowed/DeprRespAsset
                    public long ExpFormContri { get; set; }//PartB-TI3/ComputationIncChargeable/ExpDisallowed/ExpFormContri
                    public long CapExp { get; set; }//PartB-TI3/ComputationIncChargeable/ExpDisallowed/CapExp
                    public long AmtDisallSubClauseiaSec40 { get; set; }//PartB-TI3/ComputationIncChargeable/ExpDisallowed/AmtDisallSubClauseiaSec40
                    public long AmtDisallSubSec3Sec40A { get; set; }//PartB-TI3/ComputationIncChargeable/ExpDisallowed/AmtDisallSubSec3Sec40A
                    public long AmtDisallSubSec3ASec40A { get; set; }//PartB-TI3/ComputationIncChargeable/ExpDisallowed/AmtDisallSubSec3ASec40A
                    public long AnyOthDisall { get; set; }//PartB-TI3/ComputationIncChargeable/ExpDisallowed/AnyOthDisall
                    /// <summary>
                    /// TotExpDisall is not recomputed from the fields above.
                    /// </summary>
                    public long TotExpDisall { get; set; }//PartB-TI3/ComputationIncChargeable/ExpDisallowed/TotExpDisall
                }
                /// <summary>
                /// Holds the additions. It has the same kind of contents as
                /// PartB_TIJson.TIAdditionsJson but is its own type.
                /// </summary>
                public class AdditionsJson
                {
                    public long IncChargSec115BBI { get; set; }//PartB-TI3/ComputationIncChargeable/Additions/IncChargSec115BBI
                    public long IncExemptNotAvail { get; set; }//PartB-TI3/ComputationIncChargeable/Additions/IncExemptNotAvail
                    public long IncChargSec122 { get; set; }//PartB-TI3/ComputationIncChargeable/Additions/IncChargSec122
                    public long IncExpl3B { get; set; }//PartB-TI3/ComputationIncChargeable/Additions/IncExpl3B
                    public long IncExpl1B { get; set; }//PartB-TI3/ComputationIncChargeable/Additions/IncExpl1B
                    public long AnyOthrIncome { get; set; }//PartB-TI3/ComputationIncChargeable/Additions/AnyOthrIncome
                    /// <summary>
                    /// TotAdditions is stored as given.
                    /// </summary>
                    public long TotAdditions { get; set; }//PartB-TI3/ComputationIncChargeable/Additions/TotAdditions
                }
                /// <summary>
                /// Holds income outside the computation. CapGain here resolves to
                /// PartB_TI3Json.CapGainJson through the enclosing class.
                /// </summary>
                public class IncNotFormingJson
                {
                    public long IncFromHP { get; set; }//ComputationIncChargeable/IncNotForming/IncFromHP
                    public long ProfitGainsBP { get; set; }//ComputationIncChargeable/IncNotForming/ProfitGainsBP
                    public CapGainJson CapGain { get; set; }//ComputationIncChargeable/IncNotForming/CapGain
                    public long IncOS { get; set; }//ComputationIncChargeable/IncNotForming/IncOS
                    /// <summary>
                    /// Total is stored and is not derived from the four parts above.
                    /// </summary>
                    public long Total { get; set; }//ComputationIncChargeable/IncNotForming/Total
                }
                /// <summary>
                /// Capital gains for PartB-TI3. ShortTerm and LongTerm resolve to the sibling
                /// classes below.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }//ComputationIncChargeable/IncNotForming/CapGain/ShortTerm
                    public LongTermJson LongTerm { get; set; }//ComputationIncChargeable/IncNotForming/CapGain/LongTerm
                    public long ShortTermLongTermTotal { get; set; }//ComputationIncChargeable/IncNotForming/CapGain/ShortTermLongTermTotal
                    public long CapGains30Per115BBH { get; set; }//ComputationIncChargeable/IncNotForming/CapGain/CapGains30Per115BBH
                    public long TotalCapGains { get; set; }//ComputationIncChargeable/IncNotForming/CapGain/TotalCapGains
                }
                /// <summary>
                /// Short-term rate buckets for PartB-TI3. It is a separate type from the PartB-TI
                /// and PartB-TI2 versions.
                /// </summary>
                public class ShortTermJson
                {
                    public long ShortTerm15Per { get; set; }//ComputationIncChargeable/IncNotForming/CapGain/ShortTerm/ShortTerm15Per
                    public long ShortTerm20Per { get; set; }//ComputationIncChargeable/IncNotForming/CapGain/ShortTerm/ShortTerm20Per
                    public long ShortTerm30Per { get; set; }//ComputationIncChargeable/IncNotForming/CapGain/ShortTerm/ShortTerm30Per
                    public long ShortTermAppRate { get; set; }//ComputationIncChargeable/IncNotForming/CapGain/ShortTerm/ShortTermAppRate
                    public long ShortTermSplRateDTAA { get; set; }//ComputationIncChargeable/IncNotForming/CapGain/ShortTerm/ShortTermSplRateDTAA
                    public long TotalShortTerm { get; set; }//ComputationIncChargeable/IncNotForming/CapGain/ShortTerm/TotalShortTerm
                }
                /// <summary>
                /// Long-term rate buckets for PartB-TI3. TotalLongTerm is stored, not summed.
                /// </summary>
                public class LongTermJson
                {
                    public long LongTerm10Per { get; set; }//ComputationIncChargeable/IncNotForming/CapGain/LongTerm/LongTerm10Per
                    public long LongTerm12_5Per { get; set; }//ComputationIncChargeable/IncNotForming/CapGain/LongTerm/LongTerm12_5Per
                    public long LongTerm20Per { get; set; }//ComputationIncChargeable/IncNotForming/CapGain/LongTerm/LongTerm20Per
                    public long LongTermSplRateDTAA { get; set; }//ComputationIncChargeable/IncNotForming/CapGain/LongTerm/LongTermSplRateDTAA
                    public long TotalLongTerm { get; set; }//ComputationIncChargeable/IncNotForming/CapGain/LongTerm/TotalLongTerm
                }
            }

            public partial class PartB_TTIJson
            {
                /// <summary>
                /// ComputationOfTaxLiability, TaxPaid and Refund are nested objects. None has a
                /// null-handling attribute, so each is written as null when unset under default
                /// settings.
                /// </summary>
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }//PartB-TTI/ComputationOfTaxLiability
                public TaxPaidJson TaxPaid { get; set; }//PartB-TTI/TaxPaid
                public RefundJson Refund { get; set; }//PartB-TTI/Refund
                /// <summary>
                /// AssetOutsideIndiaFlg is a string flag. It is always written, and nothing here
                /// links it to the ScheduleFA rows.
                /// </summary>
                public string AssetOutsideIndiaFlg { get; set; }//PartB-TTI/AssetOutsideIndiaFlg
                public partial class ComputationOfTaxLiabilityJson
                {
                    /// <summary>
                    /// TaxPayableOnTI is a nested object. The three surcharge figures that follow
                    /// are plain longs.
                    /// </summary>
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }//PartB-TTI/ComputationOfTaxLiability/TaxPayableOnTI
                    public long Surcharge25ofSI { get; set; }//PartB-TTI/ComputationOfTaxLiability/Surcharge25ofSI
                    public long SurchargeOnTaxPayable { get; set; }//PartB-TTI/ComputationOfTaxLiability/SurchargeOnTaxPayable
                    /// <summary>
                    /// TotalSurcharge is stored as given. It is not computed from Surcharge25ofSI
                    /// and SurchargeOnTaxPayable.
                    /// </summary>
                    public long TotalSurcharge { get; set; }//PartB-TTI/ComputationOfTaxLiability/TotalSurcharge
                }
            }
        }

    }
}

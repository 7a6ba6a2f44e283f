/*
 * Declares nested data classes that Newtonsoft.Json writes to and reads from JSON, with
 * ITR6U_22MainJson.ITRJSon holding the schedule classes. Public properties become object keys,
 * List properties become arrays, and properties of a nested class type become nested objects. No
 * method here computes or checks an amount; each total holds whatever the caller assigned.
 * Json.NET decides which keys to write in two ways. NullValueHandling.Ignore drops a property
 * whose value is null, and a public bool method named ShouldSerialize plus a property name drops
 * that property when it returns false, which here happens for null or empty strings and for one
 * zero amount. There is no shared state and no required call order beyond filling an object before
 * serializing it.
 */
using System.Collections.Generic;
using System.ComponentModel.DataAnnotations;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR6U_22MainJson
    {

        public partial class ITRJSon
        {
            public partial class ScheduleBBSJSon
            {
                public partial class BBSJSon
                {

                    /// <summary>
                    /// Amounts in this class are plain longs with no ShouldSerialize method, so
                    /// under default serializer settings each is written even when 0, and a key
                    /// missing from incoming JSON leaves the property at 0.
                    /// </summary>
                    public long IntPayUs115QB { get; set; }

                    public long AddLITPlusIntrestPayable { get; set; }

                    public long TotalOfBBS { get; set; }

                    public long TaxAndInterestPaid { get; set; }

                    /// <summary>
                    /// A signed long, so this one key can carry either sign; nothing in the class
                    /// derives it from TotalOfBBS and TaxAndInterestPaid, and TotalOfBBS is not
                    /// summed from the two fields above it either.
                    /// </summary>
                    public long NetBBSPayableOrRefund { get; set; }

                    /// <summary>
                    /// With NullValueHandling.Ignore a null list drops the TaxPaymentOnDDTndBBS key
                    /// entirely, while an empty list is still written as []; on reading, an absent
                    /// key leaves the property null, so code that iterates it must check for null
                    /// first.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TaxPaymentOnDDTndBBSJson> TaxPaymentOnDDTndBBS { get; set; }

                    /// <summary>
                    /// One element of the TaxPaymentOnDDTndBBS array; the bank name and branch sit
                    /// in their own nested object rather than as flat fields on the row.
                    /// </summary>
                    public class TaxPaymentOnDDTndBBSJson
                    {
                        /// <summary>
                        /// Being a string, DateDep is written exactly as stored, with no date
                        /// parsing or formatting by Json.NET; the caller decides the format.
                        /// </summary>
                        public string DateDep { get; set; }
                        /// <summary>
                        /// Ignored when null, so a payment row without bank details has no
                        /// NameOfBankAndBranch key at all rather than a null value.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NameOfBankAndBranchJSOn NameOfBankAndBranch { get; set; }

                        /// <summary>
                        /// A nested type declaration adds no JSON key by itself; this class reaches
                        /// the output only through the NameOfBankAndBranch property above.
                        /// </summary>
                        public class NameOfBankAndBranchJSOn
                        {
                            public string NameOfBank { get; set; }
                            public string NameOfBranch { get; set; }
                        }
                        /// <summary>
                        /// BSRCode, SrlNoOfChaln and Amt belong to TaxPaymentOnDDTndBBSJson, not to
                        /// the bank class whose closing brace comes just before them, so they are
                        /// written on the payment row beside DateDep.
                        /// </summary>
                        public string BSRCode { get; set; }
                        /// <summary>
                        /// As a long this is written as a bare number and cannot keep leading
                        /// zeros: a value parsed from "00123" is written as 123.
                        /// </summary>
                        public long SrlNoOfChaln { get; set; }
                        public long Amt { get; set; }

                    }

                }
            }

            /// <summary>
            /// Groups this schedule's amounts with its deposit rows; the totals are independent
            /// properties and are not checked against DtlsTaxesPaid or against each other.
            /// </summary>
            public class ScheduleTPSAJSon
            {
                public long AmtPrimaryAdjUs92CE_2A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long AdditionalIncTax18PercAbove { get; set; }
                public long Surcharge12Perc { get; set; }
                public long HealthEducationCess { get; set; }
                /// <summary>
                /// Not computed from the amount, surcharge and cess above it; it is serialized as
                /// whatever value was assigned, or 0 if none.
                /// </summary>
                public long TotalAdditionalTax { get; set; }
                public long TaxesPaid { get; set; }
                public long NetTaxPayable { get; set; }

                /// <summary>
                /// A null DtlsTaxesPaid is left out of the output; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }

                public class ScheduleTPSADtlsJson
                {

                    public string FinYr { get; set; }
                    public long Amount { get; set; }
                }
                /// <summary>
                /// One deposit row; unlike the payment rows in BBSJSon, bank and branch are a
                /// single flat string, BankBranchName, and the amount key is Amount rather than
                /// Amt.
                /// </summary>
                public class DtlsTaxesPaidJson
                {
                    public string BSRCode { get; set; }
                    public string BankBranchName { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amount { get; set; }
                }
                /// <summary>
                /// A property of ScheduleTPSAJSon itself, declared after the nested classes; it is
                /// not summed from the DtlsTaxesPaid amounts, so it stays unchanged when the rows
                /// change.
                /// </summary>
                public long TotalAmountDeposited { get; set; }
            }
            /// <summary>
            /// A flat set of four long amounts with no null handling or ShouldSerialize methods, so
            /// all four keys are written, with 0 for any not set.
            /// </summary>
            public class Taxpayondividdeclarorpaid1JSon
            {
                public long AddLITPayUs115QA { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                /// <summary>
                /// Stored as given; not derived from AddLITPayUs115QA, Surcharge and EducationCess.
                /// </summary>
                public long TotBBSPayable { get; set; }
            }
            /// <summary>
            /// Wraps one list of per-country rows; when ScheduleFSIDtls is null the object
            /// serializes as {} because its only property is then ignored.
            /// </summary>
            public class ScheduleFSIJson
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }


                /// <summary>
                /// One country row: four income heads share the ScheduleFSIIncType shape, while
                /// TotalCountryWise uses a separate type with the same four amounts but no
                /// relief-section string.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }

                    /// <summary>
                    /// These income-head properties have no null handling, so an unset head is
                    /// written as null under default settings rather than omitted, and reading JSON
                    /// without the key leaves it null.
                    /// </summary>
                    public ScheduleFSIIncType IncFromHP { get; set; }
                    public ScheduleFSIIncType IncFromBusiness { get; set; }
                    public ScheduleFSIIncType IncCapGain { get; set; }
                    public ScheduleFSIIncType IncOthSrc { get; set; }
                    /// <summary>
                    /// Not computed from the four heads above; it serializes whatever object the
                    /// caller assigns.
                    /// </summary>
                    public TotalcountrywiseJSon TotalCountryWise { get; set; }

                    public class ScheduleFSIIncType
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }

                        /// <summary>
                        /// The only optional member of an income head; the method below makes
                        /// Json.NET skip it when it is null or empty.
                        /// </summary>
                        public string DTAAReliefUs90or90A { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by its name, ShouldSerialize followed by the
                        /// property name, and calls it only while serializing; renaming the
                        /// property without the method stops the check from applying. Example: with
                        /// DTAAReliefUs90or90A = "" this returns false and no key appears; with any
                        /// non-empty text it returns true and the key is written.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        {
                            // string.IsNullOrEmpty treats null and "" alike but not whitespace, so
                            // a value of " " is still written.
                            if (string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// The same four amounts as ScheduleFSIIncType without the relief string or its
                    /// ShouldSerialize method, so every key here is written, 0 included.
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
            /// Holds the ScheduleTR rows plus totals; three optional members are dropped by
            /// ShouldSerialize methods, two of them on null or empty text and one on a zero amount.
            /// </summary>
            public class ScheduleTR1JSon
            {

                /// <summary>
                /// The rows use the sibling type ScheduleTRJSon declared after this class; a null
                /// list is omitted and an empty one is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJSon> ScheduleTR { get; set; }
                /// <summary>
                /// These four totals are written even when 0 and are not derived from the rows or
                /// from each other.
                /// </summary>
                public long TotalTaxOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                /// <summary>
                /// A free string; no value is checked against a fixed set, and null or empty means
                /// the key is left out.
                /// </summary>
                public string TaxPaidOutsideIndFlg { get; set; }
                public bool ShouldSerializeTaxPaidOutsideIndFlg()
                {
                    if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// The one long in this file with a ShouldSerialize method, so unlike the totals
                /// above it disappears from the output when it is 0.
                /// </summary>
                public long AmtTaxRefunded { get; set; }
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    // The test is != 0, not > 0, so a negative value such as -500 is still
                    // written; only exactly 0 is dropped.
                    if (AmtTaxRefunded != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// Kept as text and omitted when null or empty by the method below; no year format
                /// is checked.
                /// </summary>
                public string AssmtYrTaxRelief { get; set; }
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// One country row of ScheduleTR1JSon; with no null handling or ShouldSerialize methods
            /// every member is written, unset strings as null under default settings.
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
            /// Ten independent lists, one per kind of holding; each is omitted when null, so an
            /// object with nothing filled serializes as {}, and any list set to an empty collection
            /// appears as [].
            /// </summary>
            public class ScheduleFAJSon
            {

                /// <summary>
                /// The element types are sibling classes declared below under ITRJSon, not nested
                /// here; no PropertyName is given, so renaming any of these properties changes the
                /// key written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJSon> DetailsForiegnBank { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJSon> DtlsForeignCustodialAcc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignEquityDebtInterestJSon> DtlsForeignEquityDebtInterest { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCashValueInsuranceJSon> DtlsForeignCashValueInsurance { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsFinancialInterestJSon> DetailsFinancialInterest { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsImmovablePropertyJSon> DetailsImmovableProperty { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOthAssetsJSon> DetailsOthAssets { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfAccntsHvngSigningAuthJSon> DetailsOfAccntsHvngSigningAuth { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfTrustOutIndiaTrusteeJSon> DetailsOfTrustOutIndiaTrustee { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJSon> DetailsOfOthSourcesIncOutsideIndia { get; set; }

            }

            /// <summary>
            /// One bank row; AccOpenDate is a string passed through unchanged, and the three
            /// amounts are longs written even when 0.
            /// </summary>
            public class DetailsForiegnBankJSon
            {
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string Bankname { get; set; }
                public string AddressOfBank { get; set; }
                /// <summary>
                /// A string, so postal codes keep leading zeros and any letters.
                /// </summary>
                public string ZipCode { get; set; }
                public string ForeignAccountNumber { get; set; }
                public string OwnerStatus { get; set; }
                public string AccOpenDate { get; set; }
                /// <summary>
                /// Independent amounts; nothing here bounds ClosingBalance or IntrstAccured by
                /// PeakBalanceDuringYear.
                /// </summary>
                public long PeakBalanceDuringYear { get; set; }
                public long ClosingBalance { get; set; }
                public long IntrstAccured { get; set; }
            }

            /// <summary>
            /// The owner field is named Status and the peak key is PeakBalanceDuringPeriod, unlike
            /// OwnerStatus and PeakBalanceDuringYear in the bank row, so the two row types do not
            /// share JSON keys for these.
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
                /// <summary>
                /// Paired with the free-text NatureOfAmount; neither is validated here.
                /// </summary>
                public long GrossAmtPaidCredited { get; set; }
                public string NatureOfAmount { get; set; }
            }

            /// <summary>
            /// Five amounts follow the entity details, each a long written even when 0.
            /// </summary>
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
                /// <summary>
                /// Separate from TotGrossAmtPaidCredited; neither is derived from the balances
                /// above.
                /// </summary>
                public long TotGrossProceeds { get; set; }
            }

            /// <summary>
            /// ContractDate is a string passed through as stored; the two amounts are independent
            /// longs.
            /// </summary>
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

            /// <summary>
            /// The amount derived, IncFromInt, and the amount offered, IncTaxAmt, are separate
            /// longs, both written even when 0.
            /// </summary>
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
                /// <summary>
                /// A string in this row, so it is written quoted, for example "12", whereas the
                /// immovable-property and other-asset rows declare the same key as long and write
                /// 12.
                /// </summary>
                public string IncTaxSchNo { get; set; }
            }

            /// <summary>
            /// Its country-code key is CountryCode, not CountryCodeExcludingIndia as in the other
            /// rows, so code that fills rows by a shared key name must use this one here.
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
                /// <summary>
                /// A long here, so the value is written as a bare number and cannot hold text.
                /// </summary>
                public long IncTaxSchNo { get; set; }
            }

            /// <summary>
            /// The same layout as the immovable-property row, except that NatureOfAsset replaces
            /// AddressOfProperty, IncDrvAsset replaces IncDrvProperty, and the country-code key is
            /// CountryCodeExcludingIndia.
            /// </summary>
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
                public long IncTaxSchNo { get; set; }
            }

            /// <summary>
            /// IncAccuredTaxFlag is a plain string with no ShouldSerialize method, so unlike the
            /// optional strings elsewhere it is written even when empty.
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
                /// <summary>
                /// Independent of each other; the flag above does not zero or hide either amount in
                /// this class.
                /// </summary>
                public long IncAccuredInAcc { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            /// <summary>
            /// Other trustees, settlor and beneficiaries each get a single name string and a single
            /// address string, so several people have to be combined into one value by the caller.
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
                /// <summary>
                /// Written even when empty, as in the signing-authority row; IncDrvFromTrust and
                /// IncOfferedAmt below are written whatever this holds.
                /// </summary>
                public string IncDrvTaxFlag { get; set; }
                public long IncDrvFromTrust { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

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
                /// <summary>
                /// A string here, so the offered amount is written quoted, for example "2500",
                /// while the signing-authority and trust rows declare it as long and write 2500.
                /// </summary>
                public string IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            public partial class ScheduleSHJSon
            {
              
                /// <summary>
                /// No null handling, so a null value is written as null under default settings,
                /// whereas ShrhldngStartUps below is omitted when null.
                /// </summary>
                public ShrhldngUnlistedCompanyJSon ShrhldngUnlistedCompany { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShrhldngStartUpsJson ShrhldngStartUps { get; set; }

                /// <summary>
                /// SHUnlistedCompanyFlag is written in every case, while each of the three lists is
                /// omitted when null, so an object carrying only the flag is possible.
                /// </summary>
                public class ShrhldngUnlistedCompanyJSon
                {
                    public string SHUnlistedCompanyFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }

                    /// <summary>
                    /// Aadhaar, NewShareholderPAN and NewShareholderAadhaar are dropped when null
                    /// or empty, while PAN and ShareholderName are written whatever they hold.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// These share figures are doubles, which Json.NET writes with a decimal
                        /// point: 100 shares become 100.0, whereas the long NumberOfSharesHeld in
                        /// DtlsSHEndPreviousYearUCJson writes 100.
                        /// </summary>
                        public double NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        /// <summary>
                        /// Stored as assigned; not computed from NumberOfSharesHeld times
                        /// IssuePricePerShare.
                        /// </summary>
                        public double AmountReceived { get; set; }
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// CeaseShareholderDate and CessationMode have no ShouldSerialize method,
                        /// so they are written, as null when unset under default settings, for
                        /// every row; only the new-shareholder identifiers below are dropped when
                        /// empty.
                        /// </summary>
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        public bool ShouldSerializeNewShareholderPAN()
                        {
                            if (string.IsNullOrEmpty(NewShareholderPAN))
                                return false;
                            else
                                return true;
                        }
                        public string NewShareholderAadhaar { get; set; }
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(NewShareholderAadhaar))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// ShareTypeOthers and Aadhaar are optional here, but ShareType has no
                    /// ShouldSerialize method, unlike DtlsSHEndPreviousYearUCJson where ShareType
                    /// is also dropped when empty.
                    /// </summary>
                    public class DtlsEquityShareEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        public string ApplicationDate { get; set; }
                        /// <summary>
                        /// All four figures are doubles, so whole values are written in the 100.0
                        /// form.
                        /// </summary>
                        public double NumberOfSharesApplied { get; set; }
                        public double ApplicationMoneyReceived { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double ProposedIssuePrice { get; set; }
                    }
                    /// <summary>
                    /// ShareType, ShareTypeOthers and Aadhaar are each dropped when null or empty;
                    /// ShareholderName, ResidentialStatus, PAN and AllotmentDate are written
                    /// whatever they hold.
                    /// </summary>
                    public class DtlsSHEndPreviousYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType))
                                return false;
                            else
                                return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// A long while the money figures are doubles, so 100 shares at a face
                        /// value of 10 serialize as 100 and 10.0.
                        /// </summary>
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                    }
                }

                public partial class ShrhldngStartUpsJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearSUJson> DtlsSHEndPreviousYearSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsShareAppMoneyAlltEndPrvYrJson> DtlsShareAppMoneyAlltEndPrvYr { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearSUJson> SHDtlsAnyTimePrevYearSU { get; set; }

                    /// <summary>
                    /// Differs from the unlisted-company row: PAN itself is optional, holders carry
                    /// ShareholderCategory instead of ResidentialStatus, and a long
                    /// PaidUpValuePerShare appears where that row has AmountReceived.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        /// <summary>
                        /// PAN and Aadhaar are both optional here, so a row can serialize with
                        /// neither key; nothing in this class requires at least one.
                        /// </summary>
                        public bool ShouldSerializePAN()
                        {
                            if (string.IsNullOrEmpty(PAN))
                                return false;
                            else
                                return true;
                        }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        public string AllotmentDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public long PaidUpValuePerShare { get; set; }
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        public bool ShouldSerializeNewShareholderPAN()
                        {
                            if (string.IsNullOrEmpty(NewShareholderPAN))
                                return false;
                            else
                                return true;
                        }
                        public string NewShareholderAadhaar { get; set; }
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(NewShareholderAadhaar))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// ProposedIssuePrice is a long here but a double in
                    /// DtlsEquityShareEndPrvYrJson, so this row can hold only whole-number prices
                    /// and writes them without a decimal point.
                    /// </summary>
                    public class DtlsShareAppMoneyAlltEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ApplicantCategory { get; set; }
                        public string ShareType { get; set; }
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType))
                                return false;
                            else
                                return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        public string ApplicationDate { get; set; }
                        public long NumberOfSharesApplied { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public long ProposedIssuePrice { get; set; }
                        /// <summary>
                        /// ShareApplicationMoney and ShareApplicationPremium are stored as
                        /// assigned, not computed from NumberOfSharesApplied and the prices.
                        /// </summary>
                        public long ShareApplicationMoney { get; set; }
                        public long ShareApplicationPremium { get; set; }
                    }
                    public partial class DtlsSHEndPreviousYearSUJson
                    {
                        /// <summary>
                        /// ShareType is dropped when null or empty, while ShareholderName and
                        /// ShareholderCategory are written whatever they hold.
                        /// </summary>
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType))
                                return false;
                            else
                                return true;
                        }
                    }
                }
            }
        }
    }
}

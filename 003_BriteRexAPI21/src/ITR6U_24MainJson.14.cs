/*
 * Defines the Newtonsoft.Json data shapes for the ScheduleFA, ScheduleSH and ScheduleAL parts of
 * the ITRJSon object nested in ITR6U_24MainJson. No method here reads input or computes a value;
 * each type only carries data between the program and its JSON text. A schedule object holds lists
 * or single child objects, and each child holds scalar fields. Output is trimmed two ways:
 * NullValueHandling.Ignore drops a property whose value is null, and each ShouldSerializeX method,
 * which Json.NET finds by naming convention and calls before writing property X, drops a string
 * that is null or empty. Numeric fields are value types, so under default settings they are
 * written even when never set, as 0.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Newtonsoft.Json;



namespace BriteRex.API21
{
    #region ScheduleFA

    public partial class ITR6U_24MainJson
    {
        public partial class ITRJSon
        {

            public partial class ScheduleFAJSon
            {
                /// <summary>
                /// A null list drops the DetailsImmovableProperty key from the output, while an
                /// empty list is still written, as "DetailsImmovableProperty": [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsImmovablePropertyJSon> DetailsImmovableProperty { get; set; }

                /// <summary>
                /// Same null rule as above: a null list removes the key, and an empty list is kept
                /// as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOthAssetsJSon> DetailsOthAssets { get; set; }

                /// <summary>
                /// Omitted only when null; each element is written with all its fields, because
                /// DetailsOfAccntsHvngSigningAuthJSon has no ShouldSerialize methods.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfAccntsHvngSigningAuthJSon> DetailsOfAccntsHvngSigningAuth { get; set; }
                /// <summary>
                /// Omitted when null, with the same rule as the lists above.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfTrustOutIndiaTrusteeJSon> DetailsOfTrustOutIndiaTrustee { get; set; }

                /// <summary>
                /// Omitted when null; the element type mixes long and string amounts, so see its
                /// IncOfferedAmt before changing how values are filled.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJSon> DetailsOfOthSourcesIncOutsideIndia { get; set; }
            }


            /// <summary>
            /// Carries no attributes or ShouldSerialize methods, so under default settings every
            /// string is written even when null (as null), and every long is written even when
            /// unset (as 0).
            /// </summary>
            public class DetailsForiegnBankJSon
            {
                /// <summary>
                /// CountryName and CountryCodeExcludingIndia are independent strings; nothing here
                /// checks that they name the same country.
                /// </summary>
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string Bankname { get; set; }
                public string AddressOfBank { get; set; }
                public string ZipCode { get; set; }
                public string ForeignAccountNumber { get; set; }
                public string OwnerStatus { get; set; }
                /// <summary>
                /// Kept as a string and written unchanged, so the date format in the JSON is
                /// whatever the caller stores; no parsing or checking happens here.
                /// </summary>
                public string AccOpenDate { get; set; }
                /// <summary>
                /// The three long amounts hold whole numbers only; a fractional amount must be
                /// rounded by the caller before assignment, since a long cannot keep the fraction.
                /// </summary>
                public long PeakBalanceDuringYear { get; set; }
                public long ClosingBalance { get; set; }
                public long IntrstAccured { get; set; }
            }



            /// <summary>
            /// Serialized like DetailsForiegnBankJSon: all twelve properties are written every
            /// time, with null strings and zero amounts included.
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
                /// <summary>
                /// PeakBalanceDuringPeriod, ClosingBalance and GrossAmtPaidCredited are longs,
                /// written as JSON integers such as 2500, never 2500.0.
                /// </summary>
                public long PeakBalanceDuringPeriod { get; set; }
                public long ClosingBalance { get; set; }
                public long GrossAmtPaidCredited { get; set; }
                /// <summary>
                /// NatureOfAmount is free text; no check links it to GrossAmtPaidCredited, so a
                /// zero amount can still carry a nature string.
                /// </summary>
                public string NatureOfAmount { get; set; }
            }

            /// <summary>
            /// All properties are written on every serialization; the five long amounts default to
            /// 0 when the caller leaves them unset.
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
                /// <summary>
                /// InitialValOfInvstmnt keeps its spelling as the JSON key, because no JsonProperty
                /// name overrides it; renaming the C# property changes the key written.
                /// </summary>
                public long InitialValOfInvstmnt { get; set; }
                public long PeakBalanceDuringPeriod { get; set; }
                public long ClosingBalance { get; set; }
                public long TotGrossAmtPaidCredited { get; set; }
                public long TotGrossProceeds { get; set; }
            }
            /// <summary>
            /// Holds two long amounts and six strings, all written every time, as with the other
            /// element types in this region.
            /// </summary>
            public class DtlsForeignCashValueInsuranceJSon
            {
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string FinancialInstName { get; set; }
                public string FinancialInstAddress { get; set; }
                public string ZipCode { get; set; }
                public string ContractDate { get; set; }
                /// <summary>
                /// CashValOrSurrenderVal is one long field; whichever of the two values the caller
                /// stores is written under this single key.
                /// </summary>
                public long CashValOrSurrenderVal { get; set; }
                public long TotGrossAmtPaidCredited { get; set; }
            }


            /// <summary>
            /// Has no attributes, so its fourteen properties are always written; absent JSON keys
            /// leave strings null and longs 0 when reading.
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
                /// <summary>
                /// TotalInvestment, IncFromInt and IncTaxAmt are whole-number longs; a value such
                /// as 1234.56 must be rounded before it is stored here.
                /// </summary>
                public long TotalInvestment { get; set; }
                public long IncFromInt { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                /// <summary>
                /// IncTaxSch and IncTaxSchNo are plain strings, so a schedule number like 5 is
                /// written quoted, as "5", not as a JSON number.
                /// </summary>
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }





            }


            /// <summary>
            /// Uses CountryCode, not CountryCodeExcludingIndia as the other element types do, so
            /// the key written for this list differs from theirs.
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
                /// <summary>
                /// IncDrvProperty is written as an integer even when 0; only NullValueHandling on
                /// the parent list can remove the whole element set.
                /// </summary>
                public long IncDrvProperty { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }
            }
            /// <summary>
            /// Mirrors DetailsImmovablePropertyJSon except for NatureOfAsset, IncDrvAsset and the
            /// CountryCodeExcludingIndia key; every property is written each time.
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
                /// <summary>
                /// IncDrvAsset is a long, so it is written as 0 when the caller leaves it unset.
                /// </summary>
                public long IncDrvAsset { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }
            }


            /// <summary>
            /// Every property is always written; no ShouldSerialize method removes an empty string
            /// here.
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
                /// <summary>
                /// IncAccuredTaxFlag is only a string; the amounts after it are written whatever
                /// its value, because no code ties them to the flag.
                /// </summary>
                public string IncAccuredTaxFlag { get; set; }
                public long IncAccuredInAcc { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }


            /// <summary>
            /// Seventeen properties, all written on every serialization; the name and address pairs
            /// are single strings, so several trustees or beneficiaries must be joined into one
            /// string by the caller.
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
                /// <summary>
                /// DateHeld is stored and written as text with no parsing.
                /// </summary>
                public string DateHeld { get; set; }
                /// <summary>
                /// IncDrvTaxFlag does not gate IncDrvFromTrust or IncOfferedAmt; both longs are
                /// still written, as 0 when unset.
                /// </summary>
                public string IncDrvTaxFlag { get; set; }
                public long IncDrvFromTrust { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }



            /// <summary>
            /// All eleven properties are written every time; null strings appear as null under
            /// default settings.
            /// </summary>
            public class DetailsOfOthSourcesIncOutsideIndiaJSon
            {
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string ZipCode { get; set; }
                public string NameOfPerson { get; set; }
                public string AddressOfPerson { get; set; }
                /// <summary>
                /// IncDerived is a long, written as a JSON integer.
                /// </summary>
                public long IncDerived { get; set; }
                public string NatureOfInc { get; set; }
                public string IncDrvTaxFlag { get; set; }
                /// <summary>
                /// IncOfferedAmt is a string here, unlike the long of the same name in the trust
                /// and signing-authority types, so 5000 is written as "5000" in quotes and a null
                /// is written as null.
                /// </summary>
                public string IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }
            #endregion


            #region ScheduleSH


            /// <summary>
            /// Groups the two shareholding blocks; each block holds up to three lists of detail
            /// rows, and each row trims its optional strings through ShouldSerialize methods.
            /// </summary>
            public class ScheduleSHJSon
            {
                /// <summary>
                /// Has no NullValueHandling attribute, so under default settings a null value is
                /// written as "ShrhldngUnlistedCompany": null instead of being dropped like
                /// ShrhldngStartUps.
                /// </summary>
                public ShrhldngUnlistedCompanyJSon ShrhldngUnlistedCompany { get; set; }

                /// <summary>
                /// Dropped from the output when null; an object with all lists null is written as
                /// an empty object {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShrhldngStartUpsJson ShrhldngStartUps { get; set; }
                /// <summary>
                /// Holds a flag string and three lists; each list is dropped when null, and the
                /// flag is dropped when null or empty.
                /// </summary>
                public class ShrhldngUnlistedCompanyJSon
                {
                    public string SHUnlistedCompanyFlag { get; set; }
                    /// <summary>
                    /// Json.NET calls this before writing SHUnlistedCompanyFlag; it returns false
                    /// for null or "", so the key is left out, while a single space " " is not
                    /// empty and is written.
                    /// </summary>
                    public Boolean ShouldSerializeSHUnlistedCompanyFlag()
                    {
                        if (string.IsNullOrEmpty(SHUnlistedCompanyFlag)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// Null drops the key; an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }
                    /// <summary>
                    /// Same rule: omitted when null, written as [] when empty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }
                    /// <summary>
                    /// Same rule: omitted when null, written as [] when empty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }
                    /// <summary>
                    /// PAN and ShareType are always written, while Aadhaar, NewShareholderPAN and
                    /// NewShareholderAadhaar are written only when non-empty.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so an empty Aadhaar leaves no key rather
                        /// than "Aadhaar": "".
                        /// </summary>
                        public Boolean ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        /// <summary>
                        /// The four share figures are doubles, which Json.NET writes with a decimal
                        /// point: 100 shares are written as 100.0, not 100 as the long field in
                        /// DtlsSHEndPreviousYearUCJson would give.
                        /// </summary>
                        public double NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// CeaseShareholderDate and CessationMode have no ShouldSerialize method,
                        /// so they are written even when null or empty.
                        /// </summary>
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        /// <summary>
                        /// NewShareholderPAN is dropped when null or empty, so a row whose shares
                        /// were not passed to a new holder carries no such key.
                        /// </summary>
                        public Boolean ShouldSerializeNewShareholderPAN()
                        {
                            if (string.IsNullOrEmpty(NewShareholderPAN)) return false;
                            else return true;
                        }
                        public string NewShareholderAadhaar { get; set; }
                        /// <summary>
                        /// Same empty-string rule as NewShareholderPAN; the two are tested
                        /// separately, so one can appear without the other.
                        /// </summary>
                        public Boolean ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(NewShareholderAadhaar)) return false;
                            else return true;
                        }
                    }
                    /// <summary>
                    /// ShareTypeOthers and Aadhaar are optional in the output; every other
                    /// property, including PAN, is always written.
                    /// </summary>
                    public class DtlsEquityShareEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string ShareTypeOthers { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so ShareTypeOthers appears only when the
                        /// caller fills it.
                        /// </summary>
                        public Boolean ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers)) return false;
                            else return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public Boolean ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        public string ApplicationDate { get; set; }
                        /// <summary>
                        /// The three money and count figures and FaceValuePerShare are doubles, so
                        /// whole values are written with ".0", for example 10.0.
                        /// </summary>
                        public double NumberOfSharesApplied { get; set; }
                        public double ApplicationMoneyReceived { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double ProposedIssuePrice { get; set; }
                    }
                    /// <summary>
                    /// ShareType, ShareTypeOthers and Aadhaar can each be left out on their own;
                    /// PAN, AllotmentDate and the numeric fields are always written.
                    /// </summary>
                    public class DtlsSHEndPreviousYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// Unlike SHDtlsAnyTimePrevYearUCJson, where ShareType is always written,
                        /// here an empty ShareType drops the key.
                        /// </summary>
                        public Boolean ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType)) return false;
                            else return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public Boolean ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers)) return false;
                            else return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public Boolean ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// NumberOfSharesHeld is a long here, written as 100 rather than 100.0; the
                        /// per-share prices and AmountReceived stay doubles.
                        /// </summary>
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                    }
                }
                /// <summary>
                /// Holds three lists, each dropped when null; unlike ShrhldngUnlistedCompanyJSon it
                /// has no flag property.
                /// </summary>
                public class ShrhldngStartUpsJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearSUJson> DtlsSHEndPreviousYearSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsShareAppMoneyAlltEndPrvYrJson> DtlsShareAppMoneyAlltEndPrvYr { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearSUJson> SHDtlsAnyTimePrevYearSU { get; set; }
                    /// <summary>
                    /// In this row type PAN is optional too, so a row can carry neither PAN nor
                    /// Aadhaar when both are empty.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so an empty PAN leaves no key in the row.
                        /// </summary>
                        public Boolean ShouldSerializePAN()
                        {
                            if (string.IsNullOrEmpty(PAN)) return false;
                            else return true;
                        }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Tested separately from PAN, so each identifier is written only when that
                        /// one is non-empty.
                        /// </summary>
                        public Boolean ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// NumberOfSharesHeld and PaidUpValuePerShare are longs and the two
                        /// per-share prices are doubles, so the same row mixes 10 and 10.0 styles
                        /// in the JSON.
                        /// </summary>
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public long PaidUpValuePerShare { get; set; }
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        /// <summary>
                        /// Dropped when null or empty, like the matching method in
                        /// SHDtlsAnyTimePrevYearUCJson.
                        /// </summary>
                        public Boolean ShouldSerializeNewShareholderPAN()
                        {
                            if (string.IsNullOrEmpty(NewShareholderPAN)) return false;
                            else return true;
                        }
                        public string NewShareholderAadhaar { get; set; }
                        /// <summary>
                        /// Dropped when null or empty; not tied to NewShareholderPAN.
                        /// </summary>
                        public Boolean ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(NewShareholderAadhaar)) return false;
                            else return true;
                        }
                    }
                    /// <summary>
                    /// ShareType, ShareTypeOthers and Aadhaar are optional in the output; the name,
                    /// category, PAN and all amounts are always written.
                    /// </summary>
                    public class DtlsShareAppMoneyAlltEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ApplicantCategory { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// An empty ShareType drops the key here, as in
                        /// DtlsSHEndPreviousYearUCJson.
                        /// </summary>
                        public Boolean ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType)) return false;
                            else return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so ShareTypeOthers appears only when
                        /// filled.
                        /// </summary>
                        public Boolean ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers)) return false;
                            else return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so Aadhaar appears only when filled.
                        /// </summary>
                        public Boolean ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        public string ApplicationDate { get; set; }
                        public long NumberOfSharesApplied { get; set; }
                        public double FaceValuePerShare { get; set; }
                        /// <summary>
                        /// ProposedIssuePrice is a long here but a double in
                        /// DtlsEquityShareEndPrvYrJson, so the same value is written as 50 in one
                        /// row type and 50.0 in the other.
                        /// </summary>
                        public long ProposedIssuePrice { get; set; }
                        /// <summary>
                        /// ShareApplicationMoney and ShareApplicationPremium are whole-number
                        /// longs, written as 0 when unset.
                        /// </summary>
                        public long ShareApplicationMoney { get; set; }
                        public long ShareApplicationPremium { get; set; }
                    }
                    /// <summary>
                    /// Like DtlsSHEndPreviousYearUCJson, with ShareholderCategory,
                    /// PaidUpValuePerShare and SharePremium added; the three string checks work the
                    /// same way.
                    /// </summary>
                    public class DtlsSHEndPreviousYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// An empty ShareType drops the key from this row.
                        /// </summary>
                        public Boolean ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType)) return false;
                            else return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so ShareTypeOthers appears only when
                        /// filled.
                        /// </summary>
                        public Boolean ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers)) return false;
                            else return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so Aadhaar appears only when filled.
                        /// </summary>
                        public Boolean ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        public string AllotmentDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public long PaidUpValuePerShare { get; set; }
                        /// <summary>
                        /// SharePremium is a long, always written, as 0 when unset.
                        /// </summary>
                        public long SharePremium { get; set; }
                    }
                }
            }
            #endregion


            #region ScheduleAL
            public partial class ScheduleALJSon
            {
                /// <summary>
                /// Dropped from the output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesUnlistedCompanyJSon AsstLiabilitiesUnlistedCompany { get; set; }

                /// <summary>
                /// Dropped from the output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesStartUpsJSon AsstLiabilitiesStartUps { get; set; }
                public partial class AsstLiabilitiesStartUpsJSon
                {
                    /// <summary>
                    /// ALStartUpsFlag sits beside nine lists; each list is dropped when null, and
                    /// the flag when null or empty.
                    /// </summary>
                    public string ALStartUpsFlag { get; set; }
                    /// <summary>
                    /// Returns false for null or "", so an empty flag leaves no key, while the
                    /// lists are judged only by null.
                    /// </summary>
                    public Boolean ShouldSerializeALStartUpsFlag()
                    {
                        if (string.IsNullOrEmpty(ALStartUpsFlag)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// Each list below is omitted when null and written as [] when empty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandResHouseSUJson> DtlsBldLandResHouseSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandNotResHouseSUJson> DtlsBldLandNotResHouseSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsLoansAdvancesSUJson> DtlsLoansAdvancesSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsCapitalContributionSUJson> DtlsCapitalContributionSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsVehiclestransportSUJson> DtlsVehiclestransportSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsJewelleryAcquiredSUJson> DtlsJewelleryAcquiredSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsArchaeologicalCollctSUJson> DtlsArchaeologicalCollctSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsLiabilitiesSUJson> DtlsLiabilitiesSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsAcqustSharesSecuritiesSUJson> DtlsAcqustSharesSecuritiesSU { get; set; }
                    /// <summary>
                    /// SharesSecuritiesTypeOthers and TransferDate are optional in the output; all
                    /// other properties are always written.
                    /// </summary>
                    public class DtlsAcqustSharesSecuritiesSUJson
                    {
                        public string EntityCompanyName { get; set; }
                        public string PAN { get; set; }
                        public string SharesSecuritiesType { get; set; }
                        public string SharesSecuritiesTypeOthers { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so the "others" text appears only when
                        /// filled.
                        /// </summary>
                        public Boolean ShouldSerializeSharesSecuritiesTypeOthers()
                        {
                            if (string.IsNullOrEmpty(SharesSecuritiesTypeOthers)) return false;
                            else return true;
                        }
                        public long NumSharesSecuritiesAcq { get; set; }
                        /// <summary>
                        /// AcquisitionCost is a double here, written with a decimal point, for
                        /// example 2500.0, while ClosingBalance is a long written as 2500.
                        /// </summary>
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        /// <summary>
                        /// TransferFlag is always written; TransferDate is judged only by its own
                        /// emptiness, with no check against the flag.
                        /// </summary>
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so a row with no transfer date carries no
                        /// TransferDate key.
                        /// </summary>
                        public Boolean ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate)) return false;
                            else return true;
                        }
                        public long ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// Every property is always written; no ShouldSerialize method trims this row.
                    /// </summary>
                    public class DtlsLiabilitiesSUJson
                    {
                        public string PersonName { get; set; }
                        public string PAN { get; set; }
                        public long OpeningBalance { get; set; }
                        /// <summary>
                        /// AmountReceived is a double while the other amounts are longs, so 1000 is
                        /// written as 1000.0 here and 1000 elsewhere in the row.
                        /// </summary>
                        public double AmountReceived { get; set; }
                        public long AmountPaid { get; set; }
                        public long InterestCredited { get; set; }
                        public long ClosingBalance { get; set; }
                        /// <summary>
                        /// InterestRate is a long and keeps whole numbers only; a rate such as 7.5
                        /// must be rounded by the caller before it is stored.
                        /// </summary>
                        public long InterestRate { get; set; }
                    }
                    /// <summary>
                    /// AssetParticularsOthers and TransferDate are optional in the output; the
                    /// other properties are always written.
                    /// </summary>
                    public class DtlsArchaeologicalCollctSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so the "others" text appears only when
                        /// filled.
                        /// </summary>
                        public Boolean ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers)) return false;
                            else return true;
                        }
                        /// <summary>
                        /// Quantity is a string, so it is written quoted, for example "2", not as a
                        /// number.
                        /// </summary>
                        public string Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so TransferDate is left out when empty,
                        /// whatever TransferFlag holds.
                        /// </summary>
                        public Boolean ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate)) return false;
                            else return true;
                        }
                        public long ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// Only TransferDate is optional in the output; Quantity is a string and
                    /// AcquisitionCost and ClosingBalance are longs.
                    /// </summary>
                    public class DtlsJewelleryAcquiredSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so TransferDate is left out when empty.
                        /// </summary>
                        public Boolean ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate)) return false;
                            else return true;
                        }
                        public long ClosingBalance { get; set; }
                    }
                    public partial class DtlsVehiclestransportSUJson
                    {
                        /// <summary>
                        /// AssetParticularsOthers and TransferDate are optional in the output; the
                        /// other six properties are always written.
                        /// </summary>
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so the "others" text appears only when
                        /// filled.
                        /// </summary>
                        public Boolean ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers)) return false;
                            else return true;
                        }
                        /// <summary>
                        /// RegNumVehicle is free text written unchanged; nothing here checks its
                        /// format.
                        /// </summary>
                        public string RegNumVehicle { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so TransferDate is left out when empty,
                        /// with no check against TransferFlag.
                        /// </summary>
                        public Boolean ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate)) return false;
                            else return true;
                        }
                    }
                }
            }
            #endregion
        }
    }
}

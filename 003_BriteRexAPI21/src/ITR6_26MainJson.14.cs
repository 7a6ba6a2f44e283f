/*
 * Defines plain data classes that Newtonsoft.Json turns into nested JSON and reads back; every
 * public property becomes a key with the property's exact name. None of these types has any logic,
 * so the JSON shape comes only from the property graph and two Json.NET rules. Properties marked
 * NullValueHandling.Ignore drop out of the output when null. A public bool ShouldSerializeX()
 * method, matched to property X by name, drops X when it returns false. Value-type amounts (long,
 * double) have no such guard, so they are always written, as 0 when unset.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema.Generation;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleFAJSon
            {
                /// <summary>
                /// Each list under this attribute is left out of the output entirely when null. An
                /// empty list is not null, so it is still written as [] and produces an empty array
                /// in the JSON.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignEquityDebtInterestJSon> DtlsForeignEquityDebtInterest { get; set; }
                /// <summary>
                /// Entries are written in list order. Nothing here checks for duplicates or empty
                /// entries, so whatever the caller adds is emitted as-is.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCashValueInsuranceJSon> DtlsForeignCashValueInsurance { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsFinancialInterestJSon> DetailsFinancialInterest { get; set; }
                /// <summary>
                /// The element type of this list uses the key CountryCode rather than
                /// CountryCodeExcludingIndia. Code that fills this list must set that differently
                /// named property.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsImmovablePropertyJSon> DetailsImmovableProperty { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOthAssetsJSon> DetailsOthAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfAccntsHvngSigningAuthJSon> DetailsOfAccntsHvngSigningAuth { get; set; }
                /// <summary>
                /// As with the other lists, a null value here makes the whole
                /// DetailsOfTrustOutIndiaTrustee key disappear rather than appear as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfTrustOutIndiaTrusteeJSon> DetailsOfTrustOutIndiaTrustee { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJSon> DetailsOfOthSourcesIncOutsideIndia { get; set; }
            }

            /// <summary>
            /// No attributes or ShouldSerialize methods sit in this class, so all eleven properties
            /// are written on every entry. Unset strings come out as null under default serializer
            /// settings, and unset longs come out as 0.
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
                /// <summary>
                /// The opening date is kept as a string and copied to the JSON untouched. No
                /// parsing or format check happens here, so the caller must supply the exact text
                /// expected downstream.
                /// </summary>
                public string AccOpenDate { get; set; }
                /// <summary>
                /// The three amounts are longs and hold whole numbers only. A zero balance is
                /// written as 0 rather than omitted.
                /// </summary>
                public long PeakBalanceDuringYear { get; set; }
                public long ClosingBalance { get; set; }
                public long IntrstAccured { get; set; }

            }
            /// <summary>
            /// Shaped like the bank entry but with a twelfth field, NatureOfAmount. It also has no
            /// conditional members, so every key is always present.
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
                /// Here the peak figure is PeakBalanceDuringPeriod, not the PeakBalanceDuringYear
                /// key used by the bank entry. Mapping code must not mix up the two names.
                /// </summary>
                public long PeakBalanceDuringPeriod { get; set; }
                public long ClosingBalance { get; set; }
                public long GrossAmtPaidCredited { get; set; }
                public string NatureOfAmount { get; set; }

            }

            /// <summary>
            /// Carries both an initial investment and running balances as longs. All twelve keys
            /// are emitted for each list entry regardless of value.
            /// </summary>
            public class DtlsForeignEquityDebtInterestJSon
            {
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string NameOfEntity { get; set; }
                public string AddressOfEntity { get; set; }
                public string ZipCode { get; set; }
                public string NatureOfEntity { get; set; }
                /// <summary>
                /// The acquisition date is plain text, like every other date in these classes.
                /// </summary>
                public string InterestAcquiringDate { get; set; }
                public long InitialValOfInvstmnt { get; set; }
                public long PeakBalanceDuringPeriod { get; set; }
                public long ClosingBalance { get; set; }
                public long TotGrossAmtPaidCredited { get; set; }
                public long TotGrossProceeds { get; set; }
            }

            /// <summary>
            /// This is the smallest entry type in the schedule, with eight keys. Each one is always
            /// written.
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
            /// IncTaxSch and IncTaxSchNo are free strings. Nothing here ties their values to
            /// IncTaxAmt, so any consistency between the three is up to the caller.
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
                public string IncTaxSchNo { get; set; }
            }

            /// <summary>
            /// This is the only entry type in the schedule whose country code key is CountryCode.
            /// The sibling classes use CountryCodeExcludingIndia, so the emitted JSON differs in
            /// that one key.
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
                /// The income amount is a long that defaults to 0. A property with no income is
                /// therefore written as 0, not left out.
                /// </summary>
                public long IncDrvProperty { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }
            }

            /// <summary>
            /// Mirrors the immovable-property entry except for NatureOfAsset, IncDrvAsset and the
            /// CountryCodeExcludingIndia key.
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
                public string IncTaxSchNo { get; set; }
            }

            /// <summary>
            /// Both IncAccuredTaxFlag and the amount fields are always written. A flag value does
            /// not suppress the amounts that follow it.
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
                /// This flag is a string and has no ShouldSerialize guard. When unset it is written
                /// as null rather than omitted.
                /// </summary>
                public string IncAccuredTaxFlag { get; set; }
                public long IncAccuredInAcc { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            /// <summary>
            /// The names and addresses of other trustees, settlor and beneficiaries are each a
            /// single string. Several people must therefore be packed into one value by the caller.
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
                /// As in the signing-authority entry, the flag does not control whether
                /// IncDrvFromTrust or the offered amounts are written; all of them always are.
                /// </summary>
                public string IncDrvTaxFlag { get; set; }
                public long IncDrvFromTrust { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            /// <summary>
            /// Each entry describes one payer, with IncDerived as a long that defaults to 0.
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

            /// <summary>
            /// Groups two sub-objects, each holding three lists of shareholder-related entries. Its
            /// nested classes are reached as ScheduleSHJSon.ShrhldngUnlistedCompanyJSon and
            /// ScheduleSHJSon.ShrhldngStartUpsJson.
            /// </summary>
            public class ScheduleSHJSon
            {
                /// <summary>
                /// This property has no NullValueHandling attribute, unlike its sibling below.
                /// Under default serializer settings a null value is written as an explicit null
                /// key instead of being omitted.
                /// </summary>
                public ShrhldngUnlistedCompanyJSon ShrhldngUnlistedCompany { get; set; }
                /// <summary>
                /// Omitted from the output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShrhldngStartUpsJson ShrhldngStartUps { get; set; }

                /// <summary>
                /// The flag is dropped when null or empty, and each list is dropped when null. If
                /// nothing is set, the object serializes as {}.
                /// </summary>
                public class ShrhldngUnlistedCompanyJSon
                {
                    public string SHUnlistedCompanyFlag { get; set; }

                    /// <summary>
                    /// Json.NET calls this by naming convention before writing
                    /// SHUnlistedCompanyFlag. For example, "" returns false and the key is skipped,
                    /// while "Y" returns true. A string of spaces is not empty to IsNullOrEmpty, so
                    /// it is written.
                    /// </summary>
                    public bool ShouldSerializeSHUnlistedCompanyFlag()
                    {
                        if (string.IsNullOrEmpty(this.SHUnlistedCompanyFlag)) { return false; } else { return true; }
                    }

                    /// <summary>
                    /// Omitted when null, like the two lists after it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }

                    /// <summary>
                    /// The share counts and amounts here are doubles. Json.NET writes whole doubles
                    /// with a fractional part, so 100 shares appear as 100.0, unlike the long count
                    /// in DtlsSHEndPreviousYearUCJson.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Drops the Aadhaar key when it is null or "". PAN has no such guard in
                        /// this class, so PAN is always written, even as null.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(this.Aadhaar)) { return false; } else { return true; }
                        }
                        public double NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// Both cessation fields are plain strings that are always written, unlike
                        /// the two new-shareholder identifiers below.
                        /// </summary>
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        /// <summary>
                        /// Json.NET pairs this method with NewShareholderPAN by name alone, so it
                        /// does not matter that the method sits above the property. If the property
                        /// is renamed without renaming the method, the pairing breaks and the key
                        /// is always written.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderPAN()
                        {
                            if (string.IsNullOrEmpty(this.NewShareholderPAN)) { return false; } else { return true; }
                        }
                        public string NewShareholderPAN { get; set; }
                        /// <summary>
                        /// Same rule for NewShareholderAadhaar: the key is written only when the
                        /// value is non-empty.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(this.NewShareholderAadhaar)) { return false; } else { return true; }
                        }
                        public string NewShareholderAadhaar { get; set; }
                    }

                    /// <summary>
                    /// ShareTypeOthers and Aadhaar are conditional in this class, while ShareType
                    /// and PAN are always present.
                    /// </summary>
                    public class DtlsEquityShareEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// Omits ShareTypeOthers when it is null or "". This keeps the key out of
                        /// entries that do not need a free-text share type.
                        /// </summary>
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(this.ShareTypeOthers)) { return false; } else { return true; }
                        }
                        public string ShareTypeOthers { get; set; }
                        public string PAN { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(this.Aadhaar)) { return false; } else { return true; }
                        }
                        public string Aadhaar { get; set; }
                        public string ApplicationDate { get; set; }
                        /// <summary>
                        /// Applied share counts and amounts are doubles here, while the start-up
                        /// counterpart uses longs for the count and price.
                        /// </summary>
                        public double NumberOfSharesApplied { get; set; }
                        public double ApplicationMoneyReceived { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double ProposedIssuePrice { get; set; }
                    }

                    /// <summary>
                    /// ShareType, ShareTypeOthers and Aadhaar are each written only when non-empty.
                    /// PAN and the numeric fields are always written.
                    /// </summary>
                    public class DtlsSHEndPreviousYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        /// <summary>
                        /// Unlike the any-time entry, an empty ShareType here removes the key
                        /// altogether.
                        /// </summary>
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(this.ShareType)) { return false; } else { return true; }
                        }
                        public string ShareType { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(this.ShareTypeOthers)) { return false; } else { return true; }
                        }
                        public string ShareTypeOthers { get; set; }
                        public string PAN { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(this.Aadhaar)) { return false; } else { return true; }
                        }
                        public string Aadhaar { get; set; }
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// The share count is a long in this class but a double in
                        /// SHDtlsAnyTimePrevYearUCJson. The same count therefore serializes as 100
                        /// here and as 100.0 there.
                        /// </summary>
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                    }
                }

                /// <summary>
                /// Has no flag property, only three lists that are each omitted when null. An
                /// instance with none set serializes as {}.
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
                    /// Differs from the unlisted-company counterpart in three ways: PAN is
                    /// conditional too, there is a ShareholderCategory field, and the share count
                    /// and paid-up value are longs.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// Omits PAN when it is null or "". This is the only PAN in the shareholder
                        /// classes with such a guard.
                        /// </summary>
                        public bool ShouldSerializePAN()
                        {
                            if (string.IsNullOrEmpty(this.PAN)) { return false; } else { return true; }
                        }
                        public string PAN { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(this.Aadhaar)) { return false; } else { return true; }
                        }
                        public string Aadhaar { get; set; }
                        public string AllotmentDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        /// <summary>
                        /// The paid-up value is a long while face value and issue price are
                        /// doubles. A fractional paid-up value cannot be held here.
                        /// </summary>
                        public long PaidUpValuePerShare { get; set; }
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        /// <summary>
                        /// Like the other guards, this returns false for null or "" so the key is
                        /// dropped.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderPAN()
                        {
                            if (string.IsNullOrEmpty(this.NewShareholderPAN)) { return false; } else { return true; }
                        }
                        public string NewShareholderPAN { get; set; }
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(this.NewShareholderAadhaar)) { return false; } else { return true; }
                        }
                        public string NewShareholderAadhaar { get; set; }
                    }

                    /// <summary>
                    /// ShareType, ShareTypeOthers and Aadhaar are conditional, and the rest are
                    /// always written.
                    /// </summary>
                    public class DtlsShareAppMoneyAlltEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ApplicantCategory { get; set; }
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(this.ShareType)) { return false; } else { return true; }
                        }
                        public string ShareType { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(this.ShareTypeOthers)) { return false; } else { return true; }
                        }
                        public string ShareTypeOthers { get; set; }
                        public string PAN { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(this.Aadhaar)) { return false; } else { return true; }
                        }
                        public string Aadhaar { get; set; }
                        public string ApplicationDate { get; set; }
                        /// <summary>
                        /// The count, proposed issue price, application money and premium are longs
                        /// here, while face value stays a double.
                        /// </summary>
                        public long NumberOfSharesApplied { get; set; }                        
                        public double FaceValuePerShare { get; set; }
                        /// <summary>
                        /// ProposedIssuePrice is a long in this class but a double in
                        /// DtlsEquityShareEndPrvYrJson, so the two emit different number formats.
                        /// </summary>
                        public long ProposedIssuePrice { get; set; }
                        public long ShareApplicationMoney { get; set; }
                        public long ShareApplicationPremium { get; set; }
                    }

                    /// <summary>
                    /// Adds a SharePremium long, not present in the unlisted-company end-of-year
                    /// entry. The rest mirrors that entry's conditional rules.
                    /// </summary>
                    public class DtlsSHEndPreviousYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(this.ShareType)) { return false; } else { return true; }
                        }
                        public string ShareType { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(this.ShareTypeOthers)) { return false; } else { return true; }
                        }
                        public string ShareTypeOthers { get; set; }
                        public string PAN { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(this.Aadhaar)) { return false; } else { return true; }
                        }
                        public string Aadhaar { get; set; }
                        public string AllotmentDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public long PaidUpValuePerShare { get; set; }
                        /// <summary>
                        /// Always written, and 0 when unset.
                        /// </summary>
                        public long SharePremium { get; set; }
                    }
                }

            }

            public partial class ScheduleALJSon
            {
                /// <summary>
                /// Both sub-objects are omitted when null, so an empty ScheduleALJSon serializes as
                /// {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesUnlistedCompanyJSon AsstLiabilitiesUnlistedCompany { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesStartUpsJSon AsstLiabilitiesStartUps { get; set; }

                public partial class AsstLiabilitiesStartUpsJSon
                {
                    /// <summary>
                    /// Written only when the guard below finds it non-empty.
                    /// </summary>
                    public string ALStartUpsFlag { get; set; }

                    /// <summary>
                    /// For example, ALStartUpsFlag = null or "" returns false and the key is left
                    /// out, while any non-empty text is written.
                    /// </summary>
                    public bool ShouldSerializeALStartUpsFlag()
                    {
                        if (string.IsNullOrEmpty(this.ALStartUpsFlag)) { return false; } else { return true; }
                    }

                    /// <summary>
                    /// Each of these nine lists is omitted when null and written as [] when empty.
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
                    /// SharesSecuritiesTypeOthers and TransferDate are conditional, and every other
                    /// key is always written.
                    /// </summary>
                    public class DtlsAcqustSharesSecuritiesSUJson
                    {
                        public string EntityCompanyName { get; set; }
                        public string PAN { get; set; }
                        public string SharesSecuritiesType { get; set; }
                        /// <summary>
                        /// The Others text is written only when non-empty. Nothing here checks
                        /// SharesSecuritiesType before deciding.
                        /// </summary>
                        public bool ShouldSerializeSharesSecuritiesTypeOthers()
                        {
                            if (string.IsNullOrEmpty(this.SharesSecuritiesTypeOthers)) { return false; } else { return true; }
                        }
                        public string SharesSecuritiesTypeOthers { get; set; }
                        public long NumSharesSecuritiesAcq { get; set; }
                        /// <summary>
                        /// AcquisitionCost is a double in this class but a long in the jewellery
                        /// and archaeological entries.
                        /// </summary>
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        /// <summary>
                        /// TransferFlag is always written, but it does not control TransferDate.
                        /// Only the emptiness of TransferDate itself decides whether that key
                        /// appears.
                        /// </summary>
                        public string TransferFlag { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so an entry with no transfer date carries
                        /// no TransferDate key.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(this.TransferDate)) { return false; } else { return true; }
                        }
                        public string TransferDate { get; set; }
                        public long ClosingBalance { get; set; }
                    }

                    /// <summary>
                    /// Has no conditional members, so all eight keys are always written.
                    /// </summary>
                    public class DtlsLiabilitiesSUJson
                    {
                        public string PersonName { get; set; }
                        public string PAN { get; set; }
                        public long OpeningBalance { get; set; }
                        /// <summary>
                        /// AmountReceived is a double while the other amounts are longs, so it is
                        /// written with a fractional part, such as 500.0.
                        /// </summary>
                        public double AmountReceived { get; set; }
                        public long AmountPaid { get; set; }
                        public long InterestCredited { get; set; }
                        public long ClosingBalance { get; set; }
                        /// <summary>
                        /// InterestRate is a long and holds whole numbers only.
                        /// </summary>
                        public long InterestRate { get; set; }
                    }

                    /// <summary>
                    /// AssetParticularsOthers and TransferDate are conditional, and the other keys
                    /// are always written.
                    /// </summary>
                    public class DtlsArchaeologicalCollctSUJson
                    {
                        public string AssetParticulars { get; set; }
                        /// <summary>
                        /// Omits the Others text when null or "".
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(this.AssetParticularsOthers)) { return false; } else { return true; }
                        }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Quantity is a string here, so it is copied to the JSON as text, not as a
                        /// number.
                        /// </summary>
                        public string Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(this.TransferDate)) { return false; } else { return true; }
                        }
                        public string TransferDate { get; set; }
                        public long ClosingBalance { get; set; }
                    }

                    public partial class DtlsJewelleryAcquiredSUJson
                    {
                        /// <summary>
                        /// Unlike the archaeological entry, this declaration has no
                        /// AssetParticularsOthers companion. AssetParticulars and Quantity are
                        /// plain strings that are always written.
                        /// </summary>
                        public string AssetParticulars { get; set; }
                        public string Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        /// <summary>
                        /// The same TransferDate guard as the other acquisition entries applies:
                        /// null or "" drops the key.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(this.TransferDate)) { return false; } else { return true; }
                        }
                        public string TransferDate { get; set; }
                        /// <summary>
                        /// The closing balance is always written, as 0 when unset.
                        /// </summary>
                        public long ClosingBalance { get; set; }
                    }
                }
            }
        }
    }
}

/*
 * Plain data classes, nested in ITRJSon inside ITR6UMainJson, that Json.NET writes to and reads
 * from nested JSON objects. None of them computes or checks anything. Schedule classes hold
 * section objects, sections hold lists of row classes, and each list becomes a JSON array of row
 * objects under its property name. Output is trimmed in two ways: a JsonProperty attribute with
 * NullValueHandling.Ignore drops a null member, and a public bool ShouldSerialize method named
 * after a property drops that property whenever it returns false. Callers must fill the properties
 * before serializing, since no defaults are supplied.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR6UMainJson
    {

        public partial class ITRJSon
        {
            public partial class DtlsForeignEquityDebtInterestJSon
            {
                /// <summary>
                /// No JsonProperty names are given, so each property maps to a JSON member spelled
                /// exactly like the property. The date is a plain string, so its format is whatever
                /// the caller assigns, with no parsing.
                /// </summary>
                public string InterestAcquiringDate { get; set; }
                /// <summary>
                /// The five amounts are long, a value type that cannot be null. An unset amount
                /// holds 0 and, under Json.NET's default settings, is written as 0 rather than left
                /// out.
                /// </summary>
                public long InitialValOfInvstmnt { get; set; }
                public long PeakBalanceDuringPeriod { get; set; }
                public long ClosingBalance { get; set; }
                public long TotGrossAmtPaidCredited { get; set; }
                public long TotGrossProceeds { get; set; }
            }

            /// <summary>
            /// A flat row with no attributes and no ShouldSerialize methods, so under default
            /// settings every member is written and an unset string appears as JSON null.
            /// </summary>
            public class DtlsForeignCashValueInsuranceJSon
            {
                public string CountryName { get; set; }
                /// <summary>
                /// CountryCode is a long here, so it is written as a JSON number, whereas the
                /// sibling row classes below declare CountryCode as a string and write it as a JSON
                /// string. Code that copies a country code between these classes must convert it.
                /// </summary>
                public long CountryCode { get; set; }
                public string FinancialInstName { get; set; }
                public string FinancialInstAddress { get; set; }
                /// <summary>
                /// Keeping ZipCode as a string preserves leading zeros and letters. A numeric type
                /// would turn "012345" into 12345.
                /// </summary>
                public string ZipCode { get; set; }
                public string ContractDate { get; set; }
                /// <summary>
                /// Both amounts are long, so only whole numbers fit and an unset one is written as
                /// 0.
                /// </summary>
                public long CashValOrSurrenderVal { get; set; }
                public long TotGrossAmtPaidCredited { get; set; }
            }

            /// <summary>
            /// A flat row with no attributes or ShouldSerialize methods, so every member is written
            /// under default settings. Text members that are never set appear as JSON null, and
            /// long members appear as 0.
            /// </summary>
            public class DetailsFinancialInterestJSon
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NatureOfEntity { get; set; }
                public string NameOfEntity { get; set; }
                public string AddressOfEntity { get; set; }
                public string NatureOfInt { get; set; }
                /// <summary>
                /// DateHeld is free text with no parsing, so the caller alone decides its format.
                /// </summary>
                public string DateHeld { get; set; }
                /// <summary>
                /// TotalInvestment, IncFromInt and IncTaxAmt are long, so any fractional amount
                /// must be rounded by the caller before assignment.
                /// </summary>
                public long TotalInvestment { get; set; }
                public long IncFromInt { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                /// <summary>
                /// IncTaxSchNo is a string in this class, but a long in
                /// DetailsImmovablePropertyJSon and DetailsOthAssetsJSon. The same member name is
                /// therefore written as a JSON string here and as a JSON number there.
                /// </summary>
                public string IncTaxSchNo { get; set; }

            }

            /// <summary>
            /// Has the same members and types as DetailsOthAssetsJSon, except that
            /// AddressOfProperty and IncDrvProperty take the place of NatureOfAsset and
            /// IncDrvAsset. A change to one class may need the matching change in the other.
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
                /// As a long, an unset IncTaxSchNo is written as 0, not omitted.
                /// </summary>
                public long IncTaxSchNo { get; set; }
            }
            /// <summary>
            /// Mirrors DetailsImmovablePropertyJSon member for member. Like it, the class has no
            /// conditional serialization, so every member is always written.
            /// </summary>
            public class DetailsOthAssetsJSon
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
                public long IncTaxSchNo { get; set; }
            }

            /// <summary>
            /// Every text member is always written, with null for unset ones under default
            /// settings. The three long members are written as 0 when unset.
            /// </summary>
            public class DetailsOfAccntsHvngSigningAuthJSon
            {
                public string NameOfInstitution { get; set; }
                public string AddressOfInstitution { get; set; }
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NameMentionedInAccnt { get; set; }
                /// <summary>
                /// The account number is a string, so leading zeros and separators survive, and no
                /// length or format is checked.
                /// </summary>
                public string InstitutionAccountNumber { get; set; }
                public long PeakBalanceOrInvestment { get; set; }
                /// <summary>
                /// The flag is free text and nothing ties it to IncAccuredInAcc or IncOfferedAmt. A
                /// flag can be written next to amounts still at their default of 0.
                /// </summary>
                public string IncAccuredTaxFlag { get; set; }
                public long IncAccuredInAcc { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }

            }

            /// <summary>
            /// Each name and address member is one string, even where it covers several people, so
            /// callers must join several names into one value themselves. No member is ever omitted
            /// under default settings.
            /// </summary>
            public class DetailsOfTrustOutIndiaTrusteeJSon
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
                /// <summary>
                /// Follows the same flag-plus-amount pattern as DetailsOfAccntsHvngSigningAuthJSon:
                /// a free-text flag, then long amounts that are written as 0 when unset.
                /// </summary>
                public string IncDrvTaxFlag { get; set; }
                public long IncDrvFromTrust { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            /// <summary>
            /// Follows the other foreign-income rows, but the amount it offers is held in a string.
            /// </summary>
            public class DetailsOfOthSourcesIncOutsideIndiaJSon
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NameOfPerson { get; set; }
                public string AddressOfPerson { get; set; }
                public long IncDerived { get; set; }
                public string NatureOfInc { get; set; }
                public string IncDrvTaxFlag { get; set; }
                /// <summary>
                /// IncOfferedAmt is a string here, but a long in DetailsOfAccntsHvngSigningAuthJSon
                /// and DetailsOfTrustOutIndiaTrusteeJSon. Here it is written as a JSON string, or
                /// as null when unset, rather than as a number defaulting to 0.
                /// </summary>
                public string IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            /// <summary>
            /// ShrhldngUnlistedCompany has no JsonProperty attribute, so when it is null it is
            /// written as JSON null under default settings. ShrhldngStartUps, by contrast, is left
            /// out entirely when null.
            /// </summary>
            public class ScheduleSHJSon
            {
                public ShrhldngUnlistedCompanyJSon ShrhldngUnlistedCompany { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShrhldngStartUpsJson ShrhldngStartUps { get; set; }

                /// <summary>
                /// The flag member is always written. Each of the three lists is omitted only when
                /// null; an empty but non-null list is still written as an empty JSON array [].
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
                    /// Unlike the start-up row SHDtlsAnyTimePrevYearSUJson, PAN here has no
                    /// ShouldSerialize method, so it is always written, as null when unset.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Json.NET calls this before writing Aadhaar and skips the property when
                        /// it returns false. Null and "" are both skipped, but a value of " " is
                        /// not empty and is written. Renaming the property without renaming this
                        /// method silently turns the omission off.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        /// <summary>
                        /// These four amounts are double, and Json.NET writes a whole double with a
                        /// decimal part, so 100 comes out as 100.0. DtlsSHEndPreviousYearUCJson
                        /// holds NumberOfSharesHeld as a long instead.
                        /// </summary>
                        public double NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// The cessation date and mode have no ShouldSerialize method, so they are
                        /// written as null when unset, while the two new-shareholder identifiers
                        /// after them are dropped when null or empty.
                        /// </summary>
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        /// <summary>
                        /// Drops NewShareholderPAN from the output when it is null or "", so a row
                        /// for a shareholder who has not ceased writes no empty identifier.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderPAN()
                        {
                            if (string.IsNullOrEmpty(NewShareholderPAN)) return false;
                            else return true;
                        }
                        public string NewShareholderAadhaar { get; set; }
                        /// <summary>
                        /// Applies the same null-or-empty test to NewShareholderAadhaar,
                        /// independently of the PAN test, so either identifier can appear alone.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(NewShareholderAadhaar)) return false;
                            else return true;
                        }
                    }

                    /// <summary>
                    /// Here ShareType has no ShouldSerialize method and is always written, while
                    /// only ShareTypeOthers and Aadhaar are dropped when null or empty.
                    /// </summary>
                    public class DtlsEquityShareEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string ShareTypeOthers { get; set; }
                        /// <summary>
                        /// Omits ShareTypeOthers when it is null or "". Nothing checks that it is
                        /// filled when ShareType calls for it.
                        /// </summary>
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers)) return false;
                            else return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        public string ApplicationDate { get; set; }
                        /// <summary>
                        /// All four amounts are double, whereas the start-up counterpart
                        /// DtlsShareAppMoneyAlltEndPrvYrJson uses long for share count and issue
                        /// price.
                        /// </summary>
                        public double NumberOfSharesApplied { get; set; }
                        public double ApplicationMoneyReceived { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double ProposedIssuePrice { get; set; }
                    }

                    /// <summary>
                    /// ShareType, ShareTypeOthers and Aadhaar are each dropped when null or empty.
                    /// The remaining members are always written.
                    /// </summary>
                    public class DtlsSHEndPreviousYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// Because ShareType is tested on its own, a row can write ShareTypeOthers
                        /// without ShareType, or the reverse.
                        /// </summary>
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType)) return false;
                            else return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers)) return false;
                            else return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// NumberOfSharesHeld is a long here but a double in
                        /// SHDtlsAnyTimePrevYearUCJson, so the same count is written as 100 here
                        /// and 100.0 there.
                        /// </summary>
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }

                    }

                }

                /// <summary>
                /// Has no flag member, unlike ShrhldngUnlistedCompanyJSon. It holds only the three
                /// lists, and each list is omitted when null.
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
                    /// Unlike the unlisted-company rows, PAN here has its own ShouldSerialize
                    /// method, so a row can carry only Aadhaar, only PAN, both, or neither.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        /// <summary>
                        /// Leaves PAN out when it is null or "". A whitespace-only PAN is still
                        /// written.
                        /// </summary>
                        public bool ShouldSerializePAN()
                        {
                            if (string.IsNullOrEmpty(PAN)) return false;
                            else return true;
                        }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        public string AllotmentDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        /// <summary>
                        /// PaidUpValuePerShare is a long, so it holds whole amounts only, while the
                        /// face and issue prices beside it are double.
                        /// </summary>
                        public long PaidUpValuePerShare { get; set; }
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        public bool ShouldSerializeNewShareholderPAN()
                        {
                            if (string.IsNullOrEmpty(NewShareholderPAN)) return false;
                            else return true;
                        }
                        public string NewShareholderAadhaar { get; set; }
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(NewShareholderAadhaar)) return false;
                            else return true;
                        }
                    }

                    /// <summary>
                    /// ShareType, ShareTypeOthers and Aadhaar are dropped when null or empty. The
                    /// four long amounts are always written, as 0 when unset.
                    /// </summary>
                    public class DtlsShareAppMoneyAlltEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ApplicantCategory { get; set; }
                        public string ShareType { get; set; }
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType)) return false;
                            else return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers)) return false;
                            else return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        public string ApplicationDate { get; set; }
                        public long NumberOfSharesApplied { get; set; }
                        public double FaceValuePerShare { get; set; }
                        /// <summary>
                        /// ProposedIssuePrice is a long here but a double in
                        /// DtlsEquityShareEndPrvYrJson, so a price such as 10.5 fits only there.
                        /// </summary>
                        public long ProposedIssuePrice { get; set; }
                        public long ShareApplicationMoney { get; set; }
                        public long ShareApplicationPremium { get; set; }
                    }

                    /// <summary>
                    /// Differs from SHDtlsAnyTimePrevYearSUJson by keeping PAN always written and
                    /// by adding SharePremium in place of the cessation members.
                    /// </summary>
                    public class DtlsSHEndPreviousYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType)) return false;
                            else return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers)) return false;
                            else return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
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
                        /// SharePremium is a long, written as 0 when unset.
                        /// </summary>
                        public long SharePremium { get; set; }
                    }
                }
            }

            public partial class ScheduleALJSon
            {
                /// <summary>
                /// Both sections are omitted when null, so a ScheduleALJSon with neither set
                /// serializes as an empty JSON object {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesUnlistedCompanyJSon AsstLiabilitiesUnlistedCompany { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesStartUpsJSon AsstLiabilitiesStartUps { get; set; }
                /// <summary>
                /// The flag is always written. Each of the nine lists is omitted only when null, so
                /// an empty list still appears as [].
                /// </summary>
                public class AsstLiabilitiesStartUpsJSon
                {
                    /// <summary>
                    /// Nothing in the class ties this flag to whether the lists are filled. Callers
                    /// must keep the two consistent.
                    /// </summary>
                    public string ALStartUpsFlag { get; set; }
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
                    /// Omits SharesSecuritiesTypeOthers and TransferDate when null or empty. Every
                    /// other member is always written.
                    /// </summary>
                    public class DtlsAcqustSharesSecuritiesSUJson
                    {
                        public string EntityCompanyName { get; set; }
                        public string PAN { get; set; }
                        public string SharesSecuritiesType { get; set; }
                        public string SharesSecuritiesTypeOthers { get; set; }
                        public bool ShouldSerializeSharesSecuritiesTypeOthers()
                        {
                            if (string.IsNullOrEmpty(SharesSecuritiesTypeOthers)) return false;
                            else return true;
                        }
                        public long NumSharesSecuritiesAcq { get; set; }
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        /// <summary>
                        /// TransferFlag is always written while TransferDate is dropped when empty.
                        /// The two are set independently, and no code here keeps them in step.
                        /// </summary>
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate)) return false;
                            else return true;
                        }
                        public long ClosingBalance { get; set; }

                    }

                    /// <summary>
                    /// Has no ShouldSerialize methods. AmountReceived is double while the other
                    /// amounts are long, and InterestRate is a long, so a rate such as 7.5 cannot
                    /// be stored.
                    /// </summary>
                    public class DtlsLiabilitiesSUJson
                    {
                        public string PersonName { get; set; }
                        public string PAN { get; set; }
                        public long OpeningBalance { get; set; }
                        public double AmountReceived { get; set; }
                        public long AmountPaid { get; set; }
                        public long InterestCredited { get; set; }
                        public long ClosingBalance { get; set; }
                        public long InterestRate { get; set; }

                    }

                    /// <summary>
                    /// Quantity is free text rather than a number, so it can carry units.
                    /// AssetParticularsOthers and TransferDate are dropped when null or empty.
                    /// </summary>
                    public class DtlsArchaeologicalCollctSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers)) return false;
                            else return true;
                        }
                        public string Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate)) return false;
                            else return true;
                        }
                        public long ClosingBalance { get; set; }
                    }

                    /// <summary>
                    /// Matches DtlsArchaeologicalCollctSUJson except that it has no
                    /// AssetParticularsOthers member.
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
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate)) return false;
                            else return true;
                        }
                        public long ClosingBalance { get; set; }
                    }

                    /// <summary>
                    /// Has a vehicle registration number but, unlike the jewellery and
                    /// archaeological rows, no ClosingBalance member.
                    /// </summary>
                    public class DtlsVehiclestransportSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers)) return false;
                            else return true;
                        }
                        public string RegNumVehicle { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate)) return false;
                            else return true;
                        }
                    }


                    /// <summary>
                    /// Every member, the amounts included, is a string, so amounts are written as
                    /// JSON strings and any unset member appears as null.
                    /// </summary>
                    public class DtlsCapitalContributionSUJson
                    {
                        public string EntityName { get; set; }
                        public string PAN { get; set; }
                        public string CapitalContributionDate { get; set; }
                        public string AmtContribution { get; set; }
                        public string AmtWithdrawn { get; set; }
                        public string AmtprofitLossDividend { get; set; }
                        public string ClosingBalance { get; set; }

                    }

                    /// <summary>
                    /// Only RepaymentDate is conditional, dropped when null or empty.
                    /// LoansAdvancesFlag is always written regardless.
                    /// </summary>
                    public class DtlsLoansAdvancesSUJson
                    {
                        public string PersonName { get; set; }
                        public string PAN { get; set; }
                        public string LoansAdvancesDate { get; set; }
                        public long AmtLoansAdvances { get; set; }
                        public long Amount { get; set; }
                        public string LoansAdvancesFlag { get; set; }
                        public string RepaymentDate { get; set; }
                        public bool ShouldSerializeRepaymentDate()
                        {
                            if (string.IsNullOrEmpty(RepaymentDate)) return false;
                            else return true;
                        }
                        public long ClosingBalance { get; set; }
                        /// <summary>
                        /// InterestRate is a double here, so 7.5 fits, unlike the long InterestRate
                        /// of DtlsLiabilitiesSUJson.
                        /// </summary>
                        public double InterestRate { get; set; }

                    }

                    /// <summary>
                    /// PinCode is an int here but a long in DtlsBldLandResHouseSUJson. Being
                    /// numeric, it loses leading zeros, so 012345 is stored as 12345.
                    /// </summary>
                    public class DtlsBldLandNotResHouseSUJson
                    {
                        public string Address { get; set; }
                        public int PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate)) return false;
                            else return true;
                        }
                    }

                    /// <summary>
                    /// Same members as DtlsBldLandNotResHouseSUJson apart from the wider PinCode
                    /// type. TransferDate is omitted when null or empty.
                    /// </summary>
                    public class DtlsBldLandResHouseSUJson
                    {
                        public string Address { get; set; }
                        public long PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate)) return false;
                            else return true;
                        }
                    }

                }
                public partial class AsstLiabilitiesUnlistedCompanyJSon
                {
                    /// <summary>
                    /// The flag is always written. Each list beside it is omitted only when null.
                    /// </summary>
                    public string ALUnlistedCompanyFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandResHouseUCJson> DtlsBldLandResHouseUC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandNotResHouseUCJson> DtlsBldLandNotResHouseUC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsListedEquitySharesUCJson> DtlsListedEquitySharesUC { get; set; }
                }
            }
        }
    }
}

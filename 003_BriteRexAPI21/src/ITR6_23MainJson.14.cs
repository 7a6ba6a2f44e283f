/*
 * Plain classes that Json.NET turns into and reads from nested JSON objects for several income-tax
 * return schedules, with each class standing for one JSON object and each list for a JSON array.
 * No property has an explicit name, so every C# property name becomes the JSON key exactly as
 * spelled, and renaming a property changes the output. Output is trimmed in two ways:
 * NullValueHandling.Ignore drops a list or object when it is null, and public ShouldSerializeX
 * methods, which Json.NET finds by name, drop a property when its value is null, empty or zero. No
 * class computes totals or checks values, so whoever fills these objects must supply consistent
 * numbers.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;
using System.Xml.Serialization;

namespace BriteRex.API21
{
    public partial class ITR6_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleTPSAJSon
            {
                /// <summary>
                /// One row in the list of tax payments. DateDep is a string and is written exactly
                /// as given, so the caller decides the date format.
                /// </summary>
                public class DtlsTaxesPaidJson
                {
                    public string BSRCode { get; set; }
                    public string BankBranchName { get; set; }
                    public string DateDep { get; set; }
                    /// <summary>
                    /// Held as a long, so it is written as a JSON number and any leading zeros in
                    /// the source value are lost. For example, "00042" becomes 42.
                    /// </summary>
                    public long SrlNoOfChaln { get; set; }
                    public long Amount { get; set; }
                }
            }
            /// <summary>
            /// Four amounts that are always written, as 0 when never set. TotBBSPayable is not
            /// derived from the other three here, so the caller must set it.
            /// </summary>
            public class Taxpayondividdeclarorpaid1JSon
            {
                public long AddLITPayUs115QA { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                public long TotBBSPayable { get; set; }
            }
            /// <summary>
            /// Holds rows per country, each with four income heads and a country total.
            /// </summary>
            public class ScheduleFSIJson
            {
                /// <summary>
                /// Only null is skipped. An empty list is still written as [], so the caller should
                /// leave the list null to drop the key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                /// <summary>
                /// The four income heads share ScheduleFSIIncType. TotalCountryWise uses its own
                /// type with the same four numbers, and nothing here adds the heads up to fill it.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public string TaxIdentificationNo { get; set; }

                    /// <summary>
                    /// These nested objects have no ignore attribute, so a null head is written as
                    /// null unless the serializer settings drop nulls.
                    /// </summary>
                    public ScheduleFSIIncType IncFromHP { get; set; }

                    public ScheduleFSIIncType IncFromBusiness { get; set; }

                    public ScheduleFSIIncType IncCapGain { get; set; }

                    public ScheduleFSIIncType IncOthSrc { get; set; }

                    public TotalcountrywiseJSon TotalCountryWise { get; set; }

                    /// <summary>
                    /// Numbers for one income head in one country. The four longs are always
                    /// written.
                    /// </summary>
                    public class ScheduleFSIIncType
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }

                        public long TaxPayableinInd { get; set; }

                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }

                        /// <summary>
                        /// Json.NET calls this before writing DTAAReliefUs90or90A and omits the key
                        /// when it returns false. Null and "" are both omitted, while " " is
                        /// written because it is not empty. Renaming the property without renaming
                        /// this method breaks the link without any error.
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
                    /// Has the same four numbers as ScheduleFSIIncType but no relief-section
                    /// string, so a country total never carries that key.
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
            /// Foreign tax relief, made of per-country rows and summary totals.
            /// </summary>
            public class ScheduleTR1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJSon> ScheduleTR { get; set; }

                /// <summary>
                /// The totals are plain fields and are not summed from ScheduleTR. If a row
                /// changes, the caller must recompute them.
                /// </summary>
                public long TotalTaxOutsideIndia { get; set; }

                public long TotalTaxReliefOutsideIndia { get; set; }

                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                public string TaxPaidOutsideIndFlg { get; set; }

                /// <summary>
                /// Omits the flag key when the flag is null or "", so a return with no flag set
                /// produces no key rather than an empty value.
                /// </summary>
                public bool ShouldSerializeTaxPaidOutsideIndFlg()
                {
                    if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg))
                        return false;
                    else
                        return true;
                }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// Unlike the string checks, this one tests for zero. 0 omits the key, 500 writes
                /// it, and -1 is also written because only exactly zero is suppressed.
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
                /// Omits the year key when it is null or "". Any non-empty text is written
                /// unchecked.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }

            }
            /// <summary>
            /// One country row for tax relief. It has no ShouldSerialize methods, so every property
            /// is written, including null strings, unless serializer settings say otherwise.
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
            /// Container for ten kinds of foreign-asset rows. Each list is dropped on its own when
            /// null, so a return can carry any mix of them.
            /// </summary>
            public class ScheduleFAJSon
            {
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
            /// One foreign bank account row. The class and property names give the JSON keys
            /// verbatim, so their spelling must match what the receiving side expects.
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
                /// Dates in these rows are strings passed through untouched, so no date formatting
                /// or validation happens here.
                /// </summary>
                public string AccOpenDate { get; set; }

                /// <summary>
                /// The balance fields are whole-number longs, so fractional amounts cannot be held.
                /// </summary>
                public long PeakBalanceDuringYear { get; set; }

                public long ClosingBalance { get; set; }

                public long IntrstAccured { get; set; }



            }


            /// <summary>
            /// One custodial account row. NatureOfAmount is free text written as given.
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

                public long GrossAmtPaidCredited { get; set; }
                public string NatureOfAmount { get; set; }

            }

            /// <summary>
            /// One row for an equity or debt interest. All four amount fields are always written,
            /// as 0 when unset.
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

                public long TotGrossProceeds { get; set; }
            }

            /// <summary>
            /// One insurance contract row. Apart from the two amount fields it is all strings.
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
            /// One financial-interest row. IncTaxSch and IncTaxSchNo are strings, so a schedule
            /// number is written as a JSON string and not as a number.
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
            /// One immovable property row. Its country key is CountryCode, not the
            /// CountryCodeExcludingIndia used by the sibling row types, so code that fills rows
            /// generically must special-case it.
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

                public string IncTaxSchNo { get; set; }


            }

            /// <summary>
            /// One row for other assets, laid out like the property row but with NatureOfAsset and
            /// IncDrvAsset.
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
            /// One row for accounts with signing authority. IncAccuredTaxFlag is a string flag, and
            /// the income amounts beside it are always written whatever the flag says.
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

                public long IncAccuredInAcc { get; set; }

                public long IncOfferedAmt { get; set; }

                public string IncOfferedSch { get; set; }

                public string IncOfferedSchNo { get; set; }


            }

            /// <summary>
            /// One trust row. Every party name and address is a single string, so several names
            /// must be joined by the caller.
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

                public string IncDrvTaxFlag { get; set; }

                public long IncDrvFromTrust { get; set; }

                public long IncOfferedAmt { get; set; }

                public string IncOfferedSch { get; set; }

                public string IncOfferedSchNo { get; set; }
            }

            /// <summary>
            /// One row for other income from outside the country.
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

                /// <summary>
                /// A string here, so the value goes out as a JSON string, while the same-named
                /// field in the trust and signing-authority rows is a long and goes out as a
                /// number.
                /// </summary>
                public string IncOfferedAmt { get; set; }

                public string IncOfferedSch { get; set; }

                public string IncOfferedSchNo { get; set; }


            }
            /// <summary>
            /// ShrhldngUnlistedCompany has no ignore attribute and is written as null when unset,
            /// while a null ShrhldngStartUps is dropped.
            /// </summary>
            public class ScheduleSHJSon
            {
                public ShrhldngUnlistedCompanyJSon ShrhldngUnlistedCompany { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShrhldngStartUpsJson ShrhldngStartUps { get; set; }


                /// <summary>
                /// Shareholding of an unlisted company. It holds a flag and three independent row
                /// lists, each dropped when null.
                /// </summary>
                public class ShrhldngUnlistedCompanyJSon
                {
                    public string SHUnlistedCompanyFlag { get; set; }
                    /// <summary>
                    /// Drops the flag key when it is null or "". The lists below are handled
                    /// separately by their attributes.
                    /// </summary>
                    public bool ShouldSerializeSHUnlistedCompanyFlag()
                    {
                        if (string.IsNullOrEmpty(SHUnlistedCompanyFlag))
                            return false;
                        else
                            return true;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }


                    /// <summary>
                    /// A shareholder at any time during the year, including cessation details. The
                    /// share counts and amounts here are doubles, so Json.NET writes whole values
                    /// with a decimal point, for example 100 as 100.0.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// The identity number keys in these rows are written only when non-empty.
                        /// PAN in this class has no such check and is always written.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// A double here but a long in DtlsSHEndPreviousYearUCJson, so the same key
                        /// prints as 100.0 in one array and 100 in the other.
                        /// </summary>
                        public double NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                        public string AllotmentDate { get; set; }
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        /// <summary>
                        /// The new shareholder's identifiers appear only when filled, so rows with
                        /// no cessation leave both keys out.
                        /// </summary>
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
                    /// A pending share application at year end. All its numbers are doubles, so
                    /// whole values are written with a trailing .0.
                    /// </summary>
                    public class DtlsEquityShareEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }

                        public string ShareType { get; set; }

                        public string ShareTypeOthers { get; set; }

                        /// <summary>
                        /// ShareTypeOthers is written only when non-empty. ShareType itself has no
                        /// check in this class and is always written.
                        /// </summary>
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

                        public double NumberOfSharesApplied { get; set; }

                        public double ApplicationMoneyReceived { get; set; }

                        public double FaceValuePerShare { get; set; }

                        public double ProposedIssuePrice { get; set; }


                    }

                    /// <summary>
                    /// Shareholder at year end. Unlike the any-time row, ShareType is conditional
                    /// here too, so a row with no share type has no ShareType key at all.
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
                        /// A long here, written without a decimal point, while the price and amount
                        /// fields that follow are doubles.
                        /// </summary>
                        public long NumberOfSharesHeld { get; set; }

                        public double FaceValuePerShare { get; set; }

                        public double IssuePricePerShare { get; set; }

                        public double AmountReceived { get; set; }


                    }
                }


                /// <summary>
                /// Start-up shareholding, with three row lists that are each dropped when null.
                /// There is no flag field, unlike the unlisted-company block.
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
                    /// A start-up shareholder at any time during the year. Unlike the
                    /// unlisted-company version, PAN is conditional here as well, so a row may
                    /// carry neither PAN nor Aadhaar.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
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

                        /// <summary>
                        /// PaidUpValuePerShare is a long while the face value and issue price
                        /// beside it are doubles, so a fractional paid-up value cannot be held.
                        /// </summary>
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
                    /// A start-up share application at year end. ProposedIssuePrice is a long here
                    /// but a double in DtlsEquityShareEndPrvYrJson, so the two arrays format the
                    /// same key differently.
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

                        /// <summary>
                        /// Share counts and money fields in this row are whole-number longs, unlike
                        /// the double fields of the unlisted-company application row.
                        /// </summary>
                        public long NumberOfSharesApplied { get; set; }

                        public double FaceValuePerShare { get; set; }

                        public long ProposedIssuePrice { get; set; }

                        public long ShareApplicationMoney { get; set; }

                        public long ShareApplicationPremium { get; set; }

                    }

                    /// <summary>
                    /// A start-up shareholder at year end. It has the same conditional keys as the
                    /// unlisted-company year-end row, plus paid-up value and premium.
                    /// </summary>
                    public class DtlsSHEndPreviousYearSUJson
                    {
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

                        public long NumberOfSharesHeld { get; set; }

                        public double FaceValuePerShare { get; set; }

                        public double IssuePricePerShare { get; set; }

                        public long PaidUpValuePerShare { get; set; }

                        /// <summary>
                        /// A plain long with no derivation. It is not computed from the issue price
                        /// and face value, so the caller must supply it.
                        /// </summary>
                        public long SharePremium { get; set; }


                    }
                }
            }

            public partial class ScheduleALJSon
            {
                /// <summary>
                /// Both asset-and-liability blocks are dropped when null, so a return can include
                /// either one, both or neither.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesUnlistedCompanyJSon AsstLiabilitiesUnlistedCompany { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesStartUpsJSon AsstLiabilitiesStartUps { get; set; }

                public partial class AsstLiabilitiesStartUpsJSon
                {
                    public string ALStartUpsFlag { get; set; }
                    /// <summary>
                    /// Omits the start-up flag key when it is null or "". The lists that follow are
                    /// controlled only by their null checks.
                    /// </summary>
                    public bool ShouldSerializeALStartUpsFlag()
                    {
                        if (string.IsNullOrEmpty(ALStartUpsFlag))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Row lists for buildings or land, split into two kinds. As elsewhere, null
                    /// drops the key and an empty list writes [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandResHouseSUJson> DtlsBldLandResHouseSU { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandNotResHouseSUJson> DtlsBldLandNotResHouseSU { get; set; }
                }
            }
        }
    }
}

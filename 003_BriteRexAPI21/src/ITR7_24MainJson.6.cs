/*
 * Nested data classes that Newtonsoft.Json maps to and from a JSON document, one class per object
 * level, holding whole amounts as long and codes, names and dates as strings. Nothing here
 * computes a value: totals sit beside their parts as plain properties and must be set by whoever
 * fills the object. The only methods are ShouldSerialize hooks, which the serializer finds by name
 * while writing and uses to drop a zero amount or a null or empty string. Lists marked with
 * NullValueHandling.Ignore are left out when null, so a caller sets only the collections it fills.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;
using System.Web;
using System.Xml.Serialization;
using System.Xml.Schema;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography.Xml;

namespace BriteRex.API21
{
    public partial class ITR7_24MainJson
    {
        public partial class ITR7Json
        {
            public partial class Schedule115BBIJson
            {
                /// <summary>
                /// All five amounts default to 0 and have no hooks, so an unset amount is written
                /// as 0 rather than omitted. Total is not derived from the other four; if it should
                /// equal their sum, the caller must set it.
                /// </summary>
                public long IncDeemedSec131c { get; set; }
                public long IncNotExemptSec131d { get; set; }
                public long IncNotExcludedSec111c { get; set; }
                public long IncAccInExcess { get; set; }
                public long Total { get; set; }

            }
            /// <summary>
            /// Holds a single list of per-country rows. The list has no NullValueHandling
            /// attribute, so under default serializer settings a null list is written as a JSON
            /// null instead of being left out.
            /// </summary>
            public class ScheduleFSIJson
            {
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                /// <summary>
                /// One row per country: four income-head objects plus a country total. Nothing here
                /// adds the heads into TotalCountryWise, so a row whose heads change keeps its old
                /// total until the caller updates it.
                /// </summary>
                public class ScheduleFSIDtlsJson
                {
                    /// <summary>
                    /// The JSON keys are the property names exactly, as no JsonProperty name is
                    /// given, so renaming a property here changes the key that is written and read.
                    /// </summary>
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// Kept as a string, so letters and leading zeros are written exactly as set;
                    /// no format check happens in this class.
                    /// </summary>
                    public string TaxIdentificationNo { get; set; }
                    public IncFromHPJson IncFromHP { get; set; }
                    public IncFromBusinessJson IncFromBusiness { get; set; }
                    public IncCapGainJson IncCapGain { get; set; }
                    public IncOthSrcJson IncOthSrc { get; set; }
                    public TotalCountryWiseJson TotalCountryWise { get; set; }

                    /// <summary>
                    /// This class and the three after it have identical members but are separate
                    /// types, so an instance of one cannot be assigned to a property typed as
                    /// another, and a change to one shape has to be repeated by hand to keep them
                    /// alike.
                    /// </summary>
                    public class IncFromHPJson
                    {
                        /// <summary>
                        /// Each amount is a long, so only whole units fit; a fractional figure has
                        /// to be rounded by the caller before it is stored here.
                        /// </summary>
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        /// <summary>
                        /// A free string with no hook or attribute, so whatever code text is set is
                        /// written unchanged and a null value is written as a JSON null.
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
                    /// Carries the same four amounts as the income heads but no relief-section
                    /// string, so the total object has one key fewer than each head.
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
            /// Only AmtTaxRefunded and AssmtYrTaxRelief have ShouldSerialize hooks; under default
            /// settings every other member is written even when 0 or null.
            /// </summary>
            public class ScheduleTR1Json
            {
                /// <summary>
                /// Rows are not summed into TotalTaxOutsideIndia or TotalTaxReliefOutsideIndia
                /// here; those totals hold whatever the caller assigns.
                /// </summary>
                public List<ScheduleTRJson> ScheduleTR { get; set; }
                public long TotalTaxOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                /// <summary>
                /// A flag stored as a string, so no set of allowed values is enforced; the caller's
                /// text is written as is.
                /// </summary>
                public string TaxPaidOutsideIndFlg { get; set; }

                /// <summary>
                /// Written only when non-zero, through the hook below. On reading, a missing key
                /// leaves the value at 0, so a stored 0 and an absent key come back the same.
                /// </summary>
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// Newtonsoft.Json calls this method, named ShouldSerialize plus the property name,
                /// before writing AmtTaxRefunded. Example: 0 returns false and the key is dropped;
                /// 1500 or -1500 returns true and the key is written. It has no effect on reading.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (AmtTaxRefunded != 0)
                    {
                        return true;
                    }
                    else
                    {
                        return false;
                    }
                }

                /// <summary>
                /// Stays null when its key is absent from the input, since nothing here gives it a
                /// default.
                /// </summary>
                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// Returns false for null or "", so the key is omitted. A string of spaces is not
                /// empty to String.IsNullOrEmpty, so " " returns true and is written unchanged.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (String.IsNullOrEmpty(AssmtYrTaxRelief))
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }
                /// <summary>
                /// One country row of the list above; its two amounts are independent of the totals
                /// in the parent class.
                /// </summary>
                public class ScheduleTRJson
                {
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public long TaxPaidOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndia { get; set; }
                    /// <summary>
                    /// A free string naming the relief basis; it is written as set, including null.
                    /// </summary>
                    public string ReliefClaimedUsSection { get; set; }
                }
            }
            /// <summary>
            /// Ten optional lists, each marked so a null list is left out of the output. An empty
            /// list is not null and is still written as []. When reading, a list whose key is
            /// absent stays null, so code that iterates these must check for null first.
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
            /// Dates such as AccOpenDate are plain strings, so no date parsing or formatting
            /// happens here; the caller's text goes out unchanged.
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
                /// <summary>
                /// Peak, closing and interest amounts are separate fields; nothing here checks that
                /// the closing balance is at most the peak.
                /// </summary>
                public long PeakBalanceDuringYear { get; set; }
                public long ClosingBalance { get; set; }
                public long IntrstAccured { get; set; }
            }
            /// <summary>
            /// Same pattern as the bank rows, with Status and NatureOfAmount as free strings whose
            /// values are not checked.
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
                /// <summary>
                /// Gross amount and its nature are independent: a non-zero amount with a null
                /// NatureOfAmount is still written, the string as null.
                /// </summary>
                public long GrossAmtPaidCredited { get; set; }
                public string NatureOfAmount { get; set; }
            }
            /// <summary>
            /// Holds initial, peak and closing values plus two gross totals, all stored as given
            /// and not derived from one another.
            /// </summary>
            public class DtlsForeignEquityDebtInterestJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string NameOfEntity { get; set; }
                public string AddressOfEntity { get; set; }
                public string ZipCode { get; set; }
                public string NatureOfEntity { get; set; }
                /// <summary>
                /// A date kept as text; its format is whatever the caller supplies.
                /// </summary>
                public string InterestAcquiringDate { get; set; }
                public long InitialValOfInvstmnt { get; set; }
                public long PeakBalanceDuringPeriod { get; set; }
                public long ClosingBalance { get; set; }
                public long TotGrossAmtPaidCredited { get; set; }
                public long TotGrossProceeds { get; set; }
            }
            /// <summary>
            /// The smallest row shape in this group, with one date string and two amounts.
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
            /// IncTaxAmt sits with IncTaxSch and IncTaxSchNo, but the three are independent; a zero
            /// amount does not stop the schedule strings being written.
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
                public long TotalInvestment { get; set; }
                public long IncFromInt { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }
            }
            /// <summary>
            /// Same tail of income, nature and schedule fields as the financial-interest rows, with
            /// a property address and ownership string in front.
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
            /// Mirrors the immovable-property shape, with NatureOfAsset in place of an address and
            /// IncDrvAsset as the income amount.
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
            /// Groups institution details, account holder name and number, and income fields into
            /// one row.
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
                /// <summary>
                /// A flag kept as a string; nothing here links it to IncAccuredInAcc or
                /// IncOfferedAmt, so a flag and amounts that disagree are written without
                /// complaint.
                /// </summary>
                public string IncAccuredTaxFlag { get; set; }
                public long IncAccuredInAcc { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }
            /// <summary>
            /// Every party name and address is a single string, so several trustees or
            /// beneficiaries share one field, joined in whatever way the caller chooses.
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
                /// <summary>
                /// Like the flag in the signing-authority rows, this is a free string not tied to
                /// the amounts that follow.
                /// </summary>
                public string IncDrvTaxFlag { get; set; }
                public long IncDrvFromTrust { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }
            /// <summary>
            /// Same flag, amount and schedule tail as the trust rows, for one named person per row.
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
            /// ShrhldngUnlistedCompany has no null-ignore attribute, unlike the lists inside it, so
            /// leaving it null writes a JSON null under default settings.
            /// </summary>
            public class ScheduleSHJson
            {
                public ShrhldngUnlistedCompanyJson ShrhldngUnlistedCompany { get; set; }
                /// <summary>
                /// Three optional lists; each is omitted when null and written as [] when empty.
                /// </summary>
                public class ShrhldngUnlistedCompanyJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }

                    public class DtlsSHEndPreviousYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// A string, so the identifier is written as set; no format or length check
                        /// is done here.
                        /// </summary>
                        public string PAN { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public long FaceValuePerShare { get; set; }
                        public long IssuePricePerShare { get; set; }
                        /// <summary>
                        /// AmountReceived is stored on its own and is not worked out from shares
                        /// held times issue price.
                        /// </summary>
                        public long AmountReceived { get; set; }
                    }
                    public class DtlsEquityShareEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string ShareTypeOthers { get; set; }
                        /// <summary>
                        /// Omits ShareTypeOthers when it is null or empty. The hook does not look
                        /// at ShareType, so a non-empty ShareTypeOthers is written whatever
                        /// ShareType holds.
                        /// </summary>
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (String.IsNullOrEmpty(ShareTypeOthers))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public string PAN { get; set; }
                        public string ApplicationDate { get; set; }
                        public long NumberOfSharesApplied { get; set; }
                        public long ApplicationMoneyReceived { get; set; }
                        public long FaceValuePerShare { get; set; }
                        /// <summary>
                        /// ProposedIssuePrice and FaceValuePerShare are separate amounts; no
                        /// relation between them is enforced.
                        /// </summary>
                        public long ProposedIssuePrice { get; set; }
                    }

                    /// <summary>
                    /// Extends the end-of-year shareholder fields with cessation date, mode and the
                    /// new holder's identifier, all free strings.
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
                        /// <summary>
                        /// Written even when null, as there is no hook or attribute on it, so a row
                        /// for a holder who did not cease still carries the key.
                        /// </summary>
                        public string NewShareholderPAN { get; set; }
                    }
                }

            }
            /// <summary>
            /// Mixes flat amounts with nested objects. Unset nested objects are written as null,
            /// and totals such as TotalTI, GrossIncome and TotalIncome are stored values, not
            /// computed from TIDeductions or TIAdditions.
            /// </summary>
            public class PartB_TIJson
            {
                public long VcCorpusSec11 { get; set; }
                public VoluntaryContributionsJson VoluntaryContributions { get; set; }
                /// <summary>
                /// Where a nested type is declared among the properties has no effect on the JSON;
                /// only the property VoluntaryContributions creates the nested object.
                /// </summary>
                public class VoluntaryContributionsJson
                {
                    public long TotIncFromVC { get; set; }
                    public long CorpusDonationUS80G { get; set; }
                    public long CorpusOtherThan80G { get; set; }
                }
                public long AggregateIncomeUs1112 { get; set; }
                public long AmtForCharitableUs111 { get; set; }

                /// <summary>
                /// This amount and the date below each have their own hook, so either can appear
                /// alone. Example: Number 0 with a date set writes only the date key.
                /// </summary>
                public long AmtForCharitableUs111Number { get; set; }
                public bool ShouldSerializeAmtForCharitableUs111Number()
                {
                    if (AmtForCharitableUs111Number != 0)
                    {
                        return true;
                    }
                    else { return false; }
                }
                public string AmtForCharitableUs111Date { get; set; }
                /// <summary>
                /// Drops the date key when it is null or empty; a non-empty value is written
                /// without any format check.
                /// </summary>
                public bool ShouldSerializeAmtForCharitableUs111Date()
                {
                    if (String.IsNullOrEmpty(AmtForCharitableUs111Date))
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }
                /// <summary>
                /// Stored as given; it is not derived from the aggregate or charitable amounts
                /// above.
                /// </summary>
                public long IncToBeApplied { get; set; }
                public TIDeductionsJson TIDeductions { get; set; }
                /// <summary>
                /// The amounts and strings here are independent; TotalDeductions is not summed from
                /// the others.
                /// </summary>
                public class TIDeductionsJson
                {
                    public long AmtAppliedtForCharitablePurpose { get; set; }
                    public long AmtAppForCharitablePurposeRepayment { get; set; }
                    public long AmtAppliedSpecifiedMode { get; set; }
                    public long AmtDeemedForCharitable { get; set; }
                    /// <summary>
                    /// A string flag; the DateOfFurnishing hook does not read it, so a date can be
                    /// written whatever the flag says.
                    /// </summary>
                    public string ExercisedBfDueDateFlag { get; set; }
                    public string DateOfFurnishing { get; set; }
                    /// <summary>
                    /// Omits DateOfFurnishing when it is null or empty, leaving the flag above as
                    /// the only trace of it.
                    /// </summary>
                    public bool ShouldSerializeDateOfFurnishing()
                    {
                        if (String.IsNullOrEmpty(DateOfFurnishing))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public long AmtAccumulatedForCharitable { get; set; }
                    public long AmtFulfilledUs11_2 { get; set; }
                    /// <summary>
                    /// Paired with the date below in the same loose way: the flag is always
                    /// written, the date only when non-empty.
                    /// </summary>
                    public string IsForm10Furnished { get; set; }
                    public string DateOfFurnishingForm10 { get; set; }
                    /// <summary>
                    /// Returns false for null or "", so an empty date key is dropped rather than
                    /// sent as an empty string.
                    /// </summary>
                    public bool ShouldSerializeDateOfFurnishingForm10()
                    {
                        if (String.IsNullOrEmpty(DateOfFurnishingForm10))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    /// <summary>
                    /// Holds whatever the caller sets; it starts at 0 and does not follow changes
                    /// to the amounts above.
                    /// </summary>
                    public long TotalDeductions { get; set; }
                }
                public TIAdditionsJson TIAdditions { get; set; }
                public class TIAdditionsJson
                {
                    /// <summary>
                    /// Additions are independent amounts; changing one does not change
                    /// TotalAdditions.
                    /// </summary>
                    public long IncChargeableUs115BBI { get; set; }
                    public ExemptionUs11_13DtlJson ExemptionUs11_13Dtl { get; set; }
                    /// <summary>
                    /// A wrapper with a single amount, so it is written as a nested object holding
                    /// one key rather than as a bare number.
                    /// </summary>
                    public class ExemptionUs11_13DtlJson
                    {
                        public long AnonymousDonationVC { get; set; }
                    }
                    public long IncChargeableUs12_2 { get; set; }
                    public long AmtDsllwblUs111RWS40AIA { get; set; }
                    public long AmtDsllwblUs111RWS40A3 { get; set; }
                    public long IncExp3BUS80G { get; set; }
                    public long IncExp1BUS80G { get; set; }
                    public long AnyOthrIncome { get; set; }
                    /// <summary>
                    /// Stored, not computed; the caller keeps it in step with the additions above.
                    /// </summary>
                    public long TotalAdditions { get; set; }
                }
                public long IncChargeableUs11_4 { get; set; }
                public long TotalTI { get; set; }
                public long IncomeFromHP { get; set; }
                public ProfBusGainJson ProfBusGain { get; set; }
                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }
                }
                public CapGainJson CapGain { get; set; }
                /// <summary>
                /// Totals here are stored, not derived. Example: ShortTerm.TotalShortTerm 100 and
                /// LongTerm.TotalLongTerm 50 leave ShortTermLongTermTotal at whatever the caller
                /// set, 0 by default, until it is assigned 150.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }
                    /// <summary>
                    /// Each bucket is its own amount; TotalShortTerm is not the sum of the four
                    /// above it unless the caller makes it so.
                    /// </summary>
                    public class ShortTermJson
                    {
                        public long ShortTerm15Per { get; set; }
                        public long ShortTerm30Per { get; set; }
                        public long ShortTermAppRate { get; set; }
                        public long ShortTermSplRateDTAA { get; set; }
                        public long TotalShortTerm { get; set; }
                    }
                    public LongTermJson LongTerm { get; set; }
                    /// <summary>
                    /// Same pattern as the short-term object: three buckets and a stored total.
                    /// </summary>
                    public class LongTermJson
                    {
                        public long LongTerm10Per { get; set; }
                        public long LongTerm20Per { get; set; }
                        public long LongTermSplRateDTAA { get; set; }
                        public long TotalLongTerm { get; set; }
                    }
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }
                }
                public IncFromOSJson IncFromOS { get; set; }
                /// <summary>
                /// A wrapper with one amount, written as a nested object.
                /// </summary>
                public class IncFromOSJson
                {
                    public long TotIncFromOS { get; set; }
                }
                public long TotIncNotPart7And11Abv { get; set; }
                public long GrossIncome { get; set; }
                public long CurrentYearLoss { get; set; }
                /// <summary>
                /// TotalIncome, GrossIncome and CurrentYearLoss are independent stored values; no
                /// relation between them is computed here.
                /// </summary>
                public long TotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long DonationsUs115BBC { get; set; }
                public long IncChargUs115BBIIncld13 { get; set; }
                public long AggIncothSpecInc115BBI { get; set; }
            }
            public partial class PartB_TI2Json
            {
                /// <summary>
                /// The two TotExemption amounts are stored like the single exemptions after them;
                /// nothing here adds those single amounts up.
                /// </summary>
                public long TotExemptionUs10_21to29 { get; set; }
                public long ExemptionUs1021 { get; set; }
                public long ExemptionUs10_23A { get; set; }
                public long ExemptionUs10_23AAA { get; set; }
                public long ExemptionUs10_23B { get; set; }
                public long ExemptionUs10_23EC { get; set; }
                public long ExemptionUs10_23ED { get; set; }
                public long ExemptionUs10_23EE { get; set; }
                public long ExemptionUs10_29A { get; set; }
                public long TotExemptionUs10_23Cto10_47 { get; set; }
                public long ExemptionUs10_23Ciiiab { get; set; }
                public long ExemptionUs10_23Ciiiac { get; set; }
                public long ExemptionUs10_23Ciiiad { get; set; }
                public long ExemptionUs10_23Ciiiae { get; set; }
                public long ExemptionUs10_23D { get; set; }
                public long ExemptionUs10_23DA { get; set; }
                public long ExemptionUs10_23FB { get; set; }
                public long ExemptionUs10_24 { get; set; }
                public long ExemptionUs10_46 { get; set; }
                public long ExemptionUs10_46A { get; set; }
                public long ExemptionUs10_46B { get; set; }
                public long ExemptionUs10_47 { get; set; }
                public long IncomeChargeable11_3 { get; set; }
                public long ExemptionUs13_A { get; set; }
                public long ExemptionUs13_B { get; set; }
                /// <summary>
                /// A single long here, unlike PartB_TIJson, where VoluntaryContributions is a
                /// nested object, so the two classes write differently shaped values under the same
                /// key name.
                /// </summary>
                public long VoluntaryContributions { get; set; }
                public long IncomeFromHP { get; set; }
                /// <summary>
                /// C# name lookup from this class does not reach the types nested inside
                /// PartB_TIJson, so editing those nested types does not change the shape of these
                /// three properties.
                /// </summary>
                public ProfBusGainJson ProfBusGain { get; set; }
                public CapGainJson CapGain { get; set; }
                public IncFromOSJson IncFromOS { get; set; }
                public long TotIncNotPart7And11Abv { get; set; }
                public long GrossIncome { get; set; }
                public long CurrentYearLoss { get; set; }
                /// <summary>
                /// Stored like every other amount here; it is not derived from GrossIncome and
                /// CurrentYearLoss.
                /// </summary>
                public long GrossTotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                /// <summary>
                /// Like the other amounts, defaults to 0 and is written even when unset.
                /// </summary>
                public long AggregateIncome { get; set; }
            }
        }
    }
}

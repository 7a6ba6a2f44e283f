/*
 * Holds plain data classes, nested under ITRJSon, that Newtonsoft.Json writes to and reads from
 * JSON. None of them has logic beyond serialization rules. ScheduleSHJSon and ScheduleALJSon each
 * hold section objects, and each section holds lists of row classes, so the class nesting matches
 * the JSON nesting. Output is trimmed in two ways. JsonProperty with NullValueHandling.Ignore
 * drops a section or list only when it is null. ShouldSerializeX methods, which the serializer
 * finds by name, drop a string when it is null or empty. Neither rule affects reading: a key
 * missing from the input leaves its property null or 0.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class DetailsOthAssetsJSon
            {
                /// <summary>
                /// DateOfAcq is plain text, so the serializer neither parses nor formats it;
                /// whatever string the caller stores appears unchanged in the JSON.
                /// </summary>
                public string DateOfAcq { get; set; }
                /// <summary>
                /// The amounts here are long, so only whole numbers fit, and under default settings
                /// an unset amount is still written, as 0.
                /// </summary>
                public long TotalInvestment { get; set; }
                public long IncDrvAsset { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                /// <summary>
                /// IncTaxSch and IncTaxSchNo have no ShouldSerialize hook, so under default
                /// settings a null value is written as an explicit JSON null rather than left out.
                /// </summary>
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }
            }

            /// <summary>
            /// Flat record with no serialization hooks or attributes. Under default settings every
            /// property is written: unset strings appear as null and unset amounts as 0.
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
                /// <summary>
                /// Whole-number amount; a fractional balance cannot be stored in this long.
                /// </summary>
                public long PeakBalanceOrInvestment { get; set; }
                /// <summary>
                /// The flag is text, not bool, so it is written as a JSON string exactly as stored;
                /// nothing here checks which values are allowed.
                /// </summary>
                public string IncAccuredTaxFlag { get; set; }
                public long IncAccuredInAcc { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            /// <summary>
            /// Flat record like the account details above. All names, addresses and the date are
            /// free text, and each is always written.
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
                /// DateHeld is stored and written as text with no date handling.
                /// </summary>
                public string DateHeld { get; set; }
                public string IncDrvTaxFlag { get; set; }
                public long IncDrvFromTrust { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            /// <summary>
            /// Flat record with every property always written. IncOfferedAmt here is the one amount
            /// in these classes typed as string.
            /// </summary>
            public class DetailsOfOthSourcesIncOutsideIndiaJSon
            {
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string ZipCode { get; set; }
                public string NameOfPerson { get; set; }
                public string AddressOfPerson { get; set; }
                /// <summary>
                /// Whole-number amount written as a JSON number.
                /// </summary>
                public long IncDerived { get; set; }
                public string NatureOfInc { get; set; }
                public string IncDrvTaxFlag { get; set; }
                /// <summary>
                /// Because this is a string, a value of 5000 is written as the JSON string "5000".
                /// The sibling classes use long and write the number 5000. Any reader of the
                /// combined JSON sees both shapes.
                /// </summary>
                public string IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            /// <summary>
            /// Container for the two shareholding sections. The unlisted-company section has no
            /// null handling, so under default settings a null value still produces the key with
            /// null. The start-up section is dropped when null.
            /// </summary>
            public class ScheduleSHJSon
            {
                /// <summary>
                /// Written even when null, unlike ShrhldngStartUps below.
                /// </summary>
                public ShrhldngUnlistedCompanyJSon ShrhldngUnlistedCompany { get; set; }
                /// <summary>
                /// With Ignore, a null ShrhldngStartUps leaves its key out of the output entirely.
                /// On reading, a JSON null is skipped rather than assigned.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShrhldngStartUpsJson ShrhldngStartUps { get; set; }

                /// <summary>
                /// Section holding a text flag and three row lists. Each part is left out
                /// independently: the flag when empty, and each list when null.
                /// </summary>
                public class ShrhldngUnlistedCompanyJSon
                {
                    public string SHUnlistedCompanyFlag { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json calls any public bool method named ShouldSerialize plus a
                    /// property name before writing that property, and leaves the key out when it
                    /// returns false. Both null and "" give false, so an empty flag disappears
                    /// rather than being written as "".
                    /// </summary>
                    public bool ShouldSerializeSHUnlistedCompanyFlag()
                    {
                        return !string.IsNullOrEmpty(SHUnlistedCompanyFlag);
                    }

                    /// <summary>
                    /// Ignore applies only to null. An empty list is not null and is written as [].
                    /// To leave the key out, the list must stay null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }

                    /// <summary>
                    /// Same null-only rule as the other lists in this section.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }

                    /// <summary>
                    /// Row class in which Aadhaar, NewShareholderPAN and NewShareholderAadhaar are
                    /// written only when non-empty. PAN, the cessation date and the cessation mode
                    /// are always written.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Leaves out the Aadhaar key when the value is null or ""; PAN above has
                        /// no such hook and is always written.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            return !string.IsNullOrEmpty(Aadhaar);
                        }
                        /// <summary>
                        /// These counts and prices are double. Newtonsoft.Json writes a whole
                        /// double with a decimal point, so 100 appears as 100.0, where the long
                        /// counts in other row classes appear as 100.
                        /// </summary>
                        public double NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// Cessation date and mode have no hook, so a shareholder with no cessation
                        /// still gets both keys, with null values under default settings.
                        /// </summary>
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        /// <summary>
                        /// The new-shareholder identifiers are each checked on their own, so either
                        /// one can appear without the other.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderPAN()
                        {
                            return !string.IsNullOrEmpty(NewShareholderPAN);
                        }
                        public string NewShareholderAadhaar { get; set; }
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            return !string.IsNullOrEmpty(NewShareholderAadhaar);
                        }
                    }

                    /// <summary>
                    /// Row for applications not yet allotted. ShareType is always written, but
                    /// ShareTypeOthers only when it holds text.
                    /// </summary>
                    public class DtlsEquityShareEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string ShareTypeOthers { get; set; }
                        /// <summary>
                        /// Drops ShareTypeOthers when null or empty, so a row whose ShareType needs
                        /// no extra text carries no empty key.
                        /// </summary>
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            return !string.IsNullOrEmpty(ShareTypeOthers);
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            return !string.IsNullOrEmpty(Aadhaar);
                        }
                        /// <summary>
                        /// ApplicationDate is free text with no date handling.
                        /// </summary>
                        public string ApplicationDate { get; set; }
                        /// <summary>
                        /// All amounts in this row are double, so whole values are written with a
                        /// trailing .0.
                        /// </summary>
                        public double NumberOfSharesApplied { get; set; }
                        public double ApplicationMoneyReceived { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double ProposedIssuePrice { get; set; }
                    }
                    /// <summary>
                    /// Unlike the other unlisted-company rows, here ShareType itself is also left
                    /// out when empty, as well as ShareTypeOthers and Aadhaar.
                    /// </summary>
                    public class DtlsSHEndPreviousYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// Returns false for null or "", which removes the ShareType key from this
                        /// row.
                        /// </summary>
                        public bool ShouldSerializeShareType()
                        {
                            return !string.IsNullOrEmpty(ShareType);
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            return !string.IsNullOrEmpty(ShareTypeOthers);
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Same empty check as in the sibling rows; PAN is always written.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            return !string.IsNullOrEmpty(Aadhaar);

                        }
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// NumberOfSharesHeld is long here but double in
                        /// SHDtlsAnyTimePrevYearUCJson, so the same 100 shares is written as 100
                        /// here and 100.0 there.
                        /// </summary>
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                    }
                }

                /// <summary>
                /// Start-up section with no flag, only three lists. Each list is left out when
                /// null, so a section with all three lists null is written as {}.
                /// </summary>
                public class ShrhldngStartUpsJson
                {
                    /// <summary>
                    /// Null list leaves the key out; empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearSUJson> DtlsSHEndPreviousYearSU { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsShareAppMoneyAlltEndPrvYrJson> DtlsShareAppMoneyAlltEndPrvYr { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearSUJson> SHDtlsAnyTimePrevYearSU { get; set; }

                    /// <summary>
                    /// Row in which PAN is conditional as well, unlike the unlisted-company
                    /// counterpart. Either identifier can therefore be absent from the output.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        /// <summary>
                        /// Leaves the PAN key out when it is null or empty.
                        /// </summary>
                        public bool ShouldSerializePAN()
                        {
                            return !string.IsNullOrEmpty(PAN);
                        }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            return !string.IsNullOrEmpty(Aadhaar);
                        }
                        public string AllotmentDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        /// <summary>
                        /// Paid-up value is a whole-number long, while face value and issue price
                        /// are doubles.
                        /// </summary>
                        public long PaidUpValuePerShare { get; set; }
                        /// <summary>
                        /// Cessation date and mode have no hook and are always written.
                        /// </summary>
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        /// <summary>
                        /// Each new-shareholder identifier is left out on its own when empty.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderPAN()
                        {
                            return !string.IsNullOrEmpty(NewShareholderPAN);
                        }
                        public string NewShareholderAadhaar { get; set; }
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            return !string.IsNullOrEmpty(NewShareholderAadhaar);
                        }
                    }

                    /// <summary>
                    /// Application-money row in which ShareType, ShareTypeOthers and Aadhaar are
                    /// each left out when empty. The money fields are all whole-number longs.
                    /// </summary>
                    public class DtlsShareAppMoneyAlltEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ApplicantCategory { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// Returns false for null or "", removing ShareType from the output.
                        /// </summary>
                        public bool ShouldSerializeShareType()
                        {
                            return !string.IsNullOrEmpty(ShareType);
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            return !string.IsNullOrEmpty(ShareTypeOthers);
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            return !string.IsNullOrEmpty(Aadhaar);

                        }
                        public string ApplicationDate { get; set; }
                        /// <summary>
                        /// Count, proposed price, money and premium are long, so fractions cannot
                        /// be stored; only FaceValuePerShare is double.
                        /// </summary>
                        public long NumberOfSharesApplied { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public long ProposedIssuePrice { get; set; }
                        public long ShareApplicationMoney { get; set; }
                        public long ShareApplicationPremium { get; set; }
                    }

                    /// <summary>
                    /// End-of-year start-up holding row; the same three conditional strings as the
                    /// application row.
                    /// </summary>
                    public class DtlsSHEndPreviousYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// Leaves ShareType out when null or empty.
                        /// </summary>
                        public bool ShouldSerializeShareType()
                        {
                            return !string.IsNullOrEmpty(ShareType);
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            return !string.IsNullOrEmpty(ShareTypeOthers);
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            return !string.IsNullOrEmpty(Aadhaar);
                        }
                        public string AllotmentDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        /// <summary>
                        /// Paid-up value and premium are whole-number longs, unlike the double face
                        /// value and issue price.
                        /// </summary>
                        public long PaidUpValuePerShare { get; set; }
                        public long SharePremium { get; set; }
                    }
                }
            }

            public partial class ScheduleALJSon
            {
                /// <summary>
                /// Both asset/liability sections are dropped when null, so a schedule with neither
                /// set serializes as {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesUnlistedCompanyJSon AsstLiabilitiesUnlistedCompany { get; set; }
                /// <summary>
                /// Dropped from the output when null; on reading, a JSON null is skipped.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesStartUpsJSon AsstLiabilitiesStartUps { get; set; }

                /// <summary>
                /// Start-up asset/liability section: a flag left out when empty, plus nine row
                /// lists each left out when null. An empty list is still written as [].
                /// </summary>
                public class AsstLiabilitiesStartUpsJSon
                {
                    public string ALStartUpsFlag { get; set; }
                    /// <summary>
                    /// Same empty-string rule as the other flags: null and "" both remove the key.
                    /// </summary>
                    public bool ShouldSerializeALStartUpsFlag()
                    {
                        return !string.IsNullOrEmpty(ALStartUpsFlag);
                    }

                    /// <summary>
                    /// Each list below follows the null-only rule on its own, so any mix of present
                    /// and absent lists can appear.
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
                    /// Row for shares or securities acquired. TransferFlag is always written, while
                    /// TransferDate and SharesSecuritiesTypeOthers appear only when non-empty.
                    /// </summary>
                    public class DtlsAcqustSharesSecuritiesSUJson
                    {
                        public string EntityCompanyName { get; set; }
                        public string PAN { get; set; }
                        public string SharesSecuritiesType { get; set; }
                        public string SharesSecuritiesTypeOthers { get; set; }
                        /// <summary>
                        /// Leaves the free-text type out when null or empty.
                        /// </summary>
                        public bool ShouldSerializeSharesSecuritiesTypeOthers()
                        {
                            return !string.IsNullOrEmpty(SharesSecuritiesTypeOthers);
                        }
                        public long NumSharesSecuritiesAcq { get; set; }
                        /// <summary>
                        /// AcquisitionCost is double here but long in the other asset rows, so a
                        /// whole cost is written as 1000.0 here and 1000 there.
                        /// </summary>
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        /// <summary>
                        /// The code does not link the flag and the date: a set flag with an empty
                        /// date writes the flag alone, and a date is written whatever the flag
                        /// holds.
                        /// </summary>
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            return !string.IsNullOrEmpty(TransferDate);
                        }
                        public long ClosingBalance { get; set; }
                    }

                    /// <summary>
                    /// Liability row with no hooks, so every field is always written.
                    /// AmountReceived is double while the other amounts are long.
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
                        /// <summary>
                        /// InterestRate is long here, so a rate such as 7.5 cannot be stored; the
                        /// loans row below uses double.
                        /// </summary>
                        public long InterestRate { get; set; }
                    }

                    /// <summary>
                    /// Archaeological and similar collections; AssetParticularsOthers and
                    /// TransferDate are left out when empty.
                    /// </summary>
                    public class DtlsArchaeologicalCollctSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            return !string.IsNullOrEmpty(AssetParticularsOthers);
                        }
                        /// <summary>
                        /// Quantity is text, so it is written as a JSON string, not a number.
                        /// </summary>
                        public string Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            return !string.IsNullOrEmpty(TransferDate);
                        }
                        public long ClosingBalance { get; set; }
                    }

                    /// <summary>
                    /// Jewellery row: it has no free-text "others" field, and only TransferDate is
                    /// conditional.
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
                        /// Leaves TransferDate out when null or empty; TransferFlag is always
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            return !string.IsNullOrEmpty(TransferDate);
                        }
                        public long ClosingBalance { get; set; }
                    }

                    /// <summary>
                    /// Vehicle row, with no ClosingBalance field, unlike the other asset rows.
                    /// </summary>
                    public class DtlsVehiclestransportSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            return !string.IsNullOrEmpty(AssetParticularsOthers);
                        }
                        /// <summary>
                        /// The registration number is free text and always written.
                        /// </summary>
                        public string RegNumVehicle { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            return !string.IsNullOrEmpty(TransferDate);
                        }
                    }

                    /// <summary>
                    /// Capital contribution row in which every field, including the amounts, is a
                    /// string. Amounts are written as JSON strings, and unset fields as null under
                    /// default settings.
                    /// </summary>
                    public class DtlsCapitalContributionSUJson
                    {
                        public string EntityName { get; set; }
                        public string PAN { get; set; }
                        public string CapitalContributionDate { get; set; }
                        /// <summary>
                        /// Text amounts: a contribution of 2500 is written as "2500", not 2500.
                        /// </summary>
                        public string AmtContribution { get; set; }
                        public string AmtWithdrawn { get; set; }
                        public string AmtprofitLossDividend { get; set; }
                        public string ClosingBalance { get; set; }
                    }

                    /// <summary>
                    /// Loans and advances row. Only RepaymentDate is conditional, and InterestRate
                    /// is double, so fractional rates are kept.
                    /// </summary>
                    public class DtlsLoansAdvancesSUJson
                    {
                        public string PersonName { get; set; }
                        public string PAN { get; set; }
                        public string LoansAdvancesDate { get; set; }
                        /// <summary>
                        /// AmtLoansAdvances and Amount are separate longs. Nothing here keeps them
                        /// consistent with each other or with ClosingBalance.
                        /// </summary>
                        public long AmtLoansAdvances { get; set; }
                        public long Amount { get; set; }
                        public string LoansAdvancesFlag { get; set; }
                        public string RepaymentDate { get; set; }
                        /// <summary>
                        /// Leaves RepaymentDate out when null or empty, so unrepaid rows carry no
                        /// date key.
                        /// </summary>
                        public bool ShouldSerializeRepaymentDate()
                        {
                            return !string.IsNullOrEmpty(RepaymentDate);
                        }
                        public long ClosingBalance { get; set; }
                        public double InterestRate { get; set; }
                    }

                    /// <summary>
                    /// Non-residential land/building row. PinCode is int here, so values above
                    /// 2,147,483,647 do not fit. In JSON it is written the same way as the long in
                    /// the residential row.
                    /// </summary>
                    public class DtlsBldLandNotResHouseSUJson
                    {
                        public string Address { get; set; }
                        public int PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        /// <summary>
                        /// The date is written only when non-empty, whatever TransferFlag holds.
                        /// </summary>
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            return !string.IsNullOrEmpty(TransferDate);
                        }
                    }

                    /// <summary>
                    /// Residential land/building row, the same shape as the non-residential one but
                    /// with a long PinCode.
                    /// </summary>
                    public class DtlsBldLandResHouseSUJson
                    {
                        public string Address { get; set; }
                        public long PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        /// <summary>
                        /// Same conditional transfer-date rule as the other asset rows.
                        /// </summary>
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            return !string.IsNullOrEmpty(TransferDate);
                        }
                    }
                }

                public partial class AsstLiabilitiesUnlistedCompanyJSon
                {
                    /// <summary>
                    /// Flag is left out of the output when null or empty, the same rule as
                    /// ALStartUpsFlag.
                    /// </summary>
                    public string ALUnlistedCompanyFlag { get; set; }
                    public bool ShouldSerializeALUnlistedCompanyFlag()
                    {
                        return !string.IsNullOrEmpty(ALUnlistedCompanyFlag);
                    }

                    /// <summary>
                    /// Each unlisted-company list is left out when null and written as [] when
                    /// empty. The lists are independent of one another and of the flag.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandResHouseUCJson> DtlsBldLandResHouseUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandNotResHouseUCJson> DtlsBldLandNotResHouseUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsListedEquitySharesUCJson> DtlsListedEquitySharesUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsUnListedEquitySharesUCJson> DtlsUnListedEquitySharesUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsOtherSecuritiesUCJson> DtlsOtherSecuritiesUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsCapitalContributionOthEntityUCJson> DtlsCapitalContributionOthEntityUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsLiabilitiesUCJson> DtlsLiabilitiesUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsVehiclestransportUCJson> DtlsVehiclestransportUC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsLoansAdvancesUCJson> DtlsLoansAdvancesUC { get; set; }

                }
            }
        }
    }
}

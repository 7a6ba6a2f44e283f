/*
 * Data classes nested under ITR6_22MainJson.ITRJSon that Newtonsoft.Json maps to and from JSON:
 * foreign tax relief rows, foreign asset lists, shareholding lists and rows of shares acquired.
 * They carry shape and no business logic. A caller fills the objects, and with the default
 * contract resolver the serializer writes each public property as a key of the same name, and each
 * nested class or List as an object or array. Null members marked NullValueHandling.Ignore are
 * dropped from the output. ShouldSerializeX methods, which Newtonsoft finds by name during
 * writing, drop blank strings or a zero amount. Neither affects reading, where a missing key
 * leaves null or 0.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
    public partial class ITR6_22MainJson
    {
        public partial class ITRJSon
        {
            #region Schedule FSI
            
            public partial class ScheduleFSIJson
            {
                public partial class ScheduleFSIDtlsJson
                {
                    public partial class TotalcountrywiseJSon
                    {
                        /// <summary>
                        /// Both amounts are plain longs with no ShouldSerialize method, so they are
                        /// always written, as 0 when never set; a value of 0 is indistinguishable
                        /// in the output from one that was not filled in.
                        /// </summary>
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                    }
                }

            }
            #endregion

            #region Schedule TR1
            /// <summary>
            /// Holds the row list together with summary amounts. Nothing here computes the totals
            /// from the rows; whoever builds the object must set them so they agree with
            /// ScheduleTR.
            /// </summary>
            public class ScheduleTR1JSon
            {
                /// <summary>
                /// With Ignore, a null list leaves the ScheduleTR key out entirely, but an empty
                /// list is still written as an empty array, so callers choose between the two by
                /// leaving it null or assigning new List.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJSon> ScheduleTR { get; set; }
                /// <summary>
                /// These four totals have no filter and are always emitted, 0 included, unlike
                /// AmtTaxRefunded below.
                /// </summary>
                public long TotalTaxOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }

                /// <summary>
                /// Free-text flag; only the ShouldSerialize method below controls whether it
                /// appears.
                /// </summary>
                public string TaxPaidOutsideIndFlg { get; set; }
                /// <summary>
                /// Newtonsoft calls this by reflection because its name is ShouldSerialize plus the
                /// property name. Renaming either side alone silently stops the filtering. Null and
                /// "" return false and the key is omitted. A value of " " is not empty, so it is
                /// still written.
                /// </summary>
                public bool ShouldSerializeTaxPaidOutsideIndFlg()    /* SerializeObjectFilter Serialize the Non blank */
                {
                    if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// A long cannot be null, so zero stands for "no refund" here.
                /// </summary>
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// Zero is the only value suppressed: AmtTaxRefunded = 0 omits the key, while 1500
                /// writes "AmtTaxRefunded": 1500. A negative amount is non-zero and is also
                /// written.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()    /* SerializeObjectFilter Serialize the Non blank */
                {
                    if (AmtTaxRefunded != 0)
                        return true;
                    else
                        return false;
                }

                /// <summary>
                /// A string, so an empty value is filtered by the method below rather than by a
                /// numeric check.
                /// </summary>
                public string AssmtYrTaxRelief { get; set; }
                public bool ShouldSerializeAssmtYrTaxRelief()    /* SerializeObjectFilter Serialize the Non blank */
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// One row of the ScheduleTR list. None of its members has a ShouldSerialize method or
            /// an Ignore attribute, so under default settings a null string is written as JSON null
            /// rather than omitted.
            /// </summary>
            public class ScheduleTRJSon
            {
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string TaxIdentificationNo { get; set; }
                /// <summary>
                /// The per-row amounts are not summed anywhere in this class; TotalTaxOutsideIndia
                /// on the parent is set independently.
                /// </summary>
                public long TaxPaidOutsideIndia { get; set; }
                public long TaxReliefOutsideIndia { get; set; }
                public string ReliefClaimedUsSection { get; set; }
            }
            #endregion

            #region Schedule FA - ASSETS OUTSIDE INDIA

            /// <summary>
            /// Container of ten independent lists, each dropped from output when null. Setting a
            /// list to null removes that section's key altogether, while an empty list produces an
            /// empty array. The row classes below each hold one entry and are plain property bags.
            /// </summary>
            public class ScheduleFAJSon
            {
                /// <summary>
                /// The key is spelled DetailsForiegnBank because the property name is used as is.
                /// Correcting the spelling would change the JSON key the output carries.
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
            /// Row for a bank account entry. Dates such as AccOpenDate are plain strings, so no
            /// date parsing or formatting is applied on either read or write; the caller supplies
            /// the exact text.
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
                public string AccOpenDate { get; set; }
                /// <summary>
                /// The three money fields are longs and always serialized, so a row with unknown
                /// balances writes 0 rather than leaving the key out.
                /// </summary>
                public long PeakBalanceDuringYear { get; set; }
                public long ClosingBalance { get; set; }
                public long IntrstAccured { get; set; }
            }
            /// <summary>
            /// Same layout as the bank row, plus an amount and a free-text NatureOfAmount
            /// describing it. Status here corresponds to OwnerStatus on the bank row but is written
            /// under a different key.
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
            /// Row for an equity or debt interest. It carries five separate long amounts, each
            /// written even when 0.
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
            /// The smallest asset row, holding one contract date and two amounts.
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
            /// IncTaxSchNo is a string here, so it is written quoted, whereas the same-named member
            /// on the property and other-asset rows is a long and written as a bare number.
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
                /// Nothing links IncTaxSch and IncTaxSchNo in code; both are emitted independently,
                /// null or not.
                /// </summary>
                public string IncTaxSchNo { get; set; }
            }

            /// <summary>
            /// This row uses CountryCode, unlike the CountryCodeExcludingIndia key found on the
            /// other asset rows, so code that fills several row types generically must set this one
            /// separately.
            /// </summary>
            public class DetailsImmovablePropertyJSon
            {
                public string CountryName { get; set; }
                /// <summary>
                /// The property name becomes the JSON key CountryCode.
                /// </summary>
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
                /// As a long, this writes 0 when unset, while the string counterpart on
                /// DetailsFinancialInterestJSon writes null.
                /// </summary>
                public long IncTaxSchNo { get; set; }
            }

            /// <summary>
            /// Row for other assets. Its shape matches the immovable-property row, with the
            /// asset-specific NatureOfAsset and IncDrvAsset.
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
            /// Row for accounts with signing authority. IncAccuredTaxFlag is a string flag with no
            /// filter, and the three amounts and schedule fields that follow it are always emitted
            /// whatever the flag holds.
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
                /// No method here ties this flag to IncAccuredInAcc or IncOfferedAmt; keeping them
                /// consistent is left to the caller.
                /// </summary>
                public string IncAccuredTaxFlag { get; set; }
                public long IncAccuredInAcc { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            /// <summary>
            /// Trust row. Each name and address field holds a single string, so several trustees or
            /// beneficiaries must be packed into one value by the caller.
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
            /// Row for other income earned outside the country. IncDerived is numeric, while
            /// IncOfferedAmt, unlike the long members of that name on the signing-authority and
            /// trust rows, is a string and is written quoted.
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
                /// Because it is a string, a value such as "2500" is written as "IncOfferedAmt":
                /// "2500", not as the number 2500.
                /// </summary>
                public string IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            #endregion


            #region Schedule SH
            /// <summary>
            /// Holds two shareholding blocks. Each block is a class with its own three lists, and
            /// the row classes are nested inside the block that uses them.
            /// </summary>
            public class ScheduleSHJSon
            {
                /// <summary>
                /// This member has no Ignore attribute, so under default settings a null value is
                /// written as "ShrhldngUnlistedCompany": null, whereas a null ShrhldngStartUps
                /// below is left out.
                /// </summary>
                public ShrhldngUnlistedCompanyJSon ShrhldngUnlistedCompany { get; set; }

                /// <summary>
                /// Omitted from output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShrhldngStartUpsJson ShrhldngStartUps { get; set; }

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
                    /// Row for a holder at any time in the year. Besides the holding it carries
                    /// cessation data, and the filters drop the optional Aadhaar and new-holder
                    /// identifiers when they are blank.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Only Aadhaar is filtered; PAN on the line above has no method and is
                        /// written even when null or empty.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// The four numeric members of this row are doubles. Newtonsoft writes a
                        /// whole double with a decimal part, so 100 shares appear as 100.0, while
                        /// the long NumberOfSharesHeld on DtlsSHEndPreviousYearUCJson writes 100.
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
                        /// When the holder has not ceased, leaving the new-holder fields null or ""
                        /// keeps both keys out of the output.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderPAN()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(NewShareholderPAN))
                                return false;
                            else
                                return true;
                        }
                        public string NewShareholderAadhaar { get; set; }
                        public bool ShouldSerializeNewShareholderAadhaar()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(NewShareholderAadhaar))
                                return false;
                            else
                                return true;
                        }

                    }
                    /// <summary>
                    /// Row for share application money. All four numeric fields are doubles here,
                    /// whereas DtlsShareAppMoneyAlltEndPrvYrJson declares NumberOfSharesApplied and
                    /// ProposedIssuePrice as longs.
                    /// </summary>
                    public class DtlsEquityShareEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string ShareTypeOthers { get; set; }
                        /// <summary>
                        /// ShareTypeOthers is written only when non-empty. ShareType on this row
                        /// has no filter and is always emitted.
                        /// </summary>
                        public bool ShouldSerializeShareTypeOthers()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        public string ApplicationDate { get; set; }
                        /// <summary>
                        /// Being a double, 500 is written as 500.0.
                        /// </summary>
                        public double NumberOfSharesApplied { get; set; }
                        public double ApplicationMoneyReceived { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double ProposedIssuePrice { get; set; }
                    }

                    /// <summary>
                    /// Row for holders at year end. Here ShareType is filtered too, so a row with a
                    /// blank ShareType writes no ShareType key at all.
                    /// </summary>
                    public class DtlsSHEndPreviousYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// Null or "" returns false and the key is omitted; any other text,
                        /// including whitespace, is written.
                        /// </summary>
                        public bool ShouldSerializeShareType()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(ShareType))
                                return false;
                            else
                                return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// A long, so a fractional count cannot be held; it is written without a
                        /// decimal point.
                        /// </summary>
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                    }

                }

                /// <summary>
                /// Start-up counterpart of ShrhldngUnlistedCompanyJSon. Its rows use
                /// ShareholderCategory or ApplicantCategory instead of ResidentialStatus, and they
                /// carry paid-up value and premium amounts.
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
                    /// On this row PAN is filtered as well as Aadhaar, so a holder with neither
                    /// identifier writes neither key.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        /// <summary>
                        /// Returns false for null or "" so the PAN key is dropped.
                        /// </summary>
                        public bool ShouldSerializePAN()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(PAN))
                                return false;
                            else
                                return true;
                        }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()    /* SerializeObjectFilter Serialize the Non blank */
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
                        /// PaidUpValuePerShare is a long although the neighbouring per-share values
                        /// are doubles, so it holds whole amounts only.
                        /// </summary>
                        public long PaidUpValuePerShare { get; set; }
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        public bool ShouldSerializeNewShareholderPAN()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(NewShareholderPAN))
                                return false;
                            else
                                return true;
                        }
                        public string NewShareholderAadhaar { get; set; }
                        public bool ShouldSerializeNewShareholderAadhaar()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(NewShareholderAadhaar))
                                return false;
                            else
                                return true;
                        }

                    }
                    /// <summary>
                    /// Row for share application money at a start-up. ShareApplicationMoney and
                    /// ShareApplicationPremium are set separately from the count and price; nothing
                    /// here multiplies NumberOfSharesApplied by ProposedIssuePrice to check them.
                    /// </summary>
                    public class DtlsShareAppMoneyAlltEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ApplicantCategory { get; set; }
                        public string ShareType { get; set; }
                        public bool ShouldSerializeShareType()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(ShareType))
                                return false;
                            else
                                return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        public string ApplicationDate { get; set; }
                        public long NumberOfSharesApplied { get; set; }
                        public double FaceValuePerShare { get; set; }
                        /// <summary>
                        /// A long here, while DtlsEquityShareEndPrvYrJson holds the same-named
                        /// price as a double; 250 writes as 250 here and as 250.0 there.
                        /// </summary>
                        public long ProposedIssuePrice { get; set; }
                        public long ShareApplicationMoney { get; set; }
                        public long ShareApplicationPremium { get; set; }
                    }

                    /// <summary>
                    /// Year-end start-up holder row. Like DtlsSHEndPreviousYearUCJson it filters
                    /// ShareType, ShareTypeOthers and Aadhaar, and adds PaidUpValuePerShare and
                    /// SharePremium as longs.
                    /// </summary>
                    public class DtlsSHEndPreviousYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        public bool ShouldSerializeShareType()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(ShareType))
                                return false;
                            else
                                return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()    /* SerializeObjectFilter Serialize the Non blank */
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
                        /// Always emitted, 0 when unset.
                        /// </summary>
                        public long SharePremium { get; set; }
                    }
                }
            }
            #endregion

            #region Schedule AL
            public partial class ScheduleALJSon
            {
                /// <summary>
                /// Both blocks are left out when null, so an object with neither set writes no keys
                /// from these two members.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesUnlistedCompanyJSon AsstLiabilitiesUnlistedCompany { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesStartUpsJSon AsstLiabilitiesStartUps { get; set; }

                public partial class AsstLiabilitiesStartUpsJSon
                {
                    /// <summary>
                    /// A plain string flag with no filter, written even when the lists below are
                    /// all null, which is the only way those lists are left out of the output.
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

                    public partial class DtlsAcqustSharesSecuritiesSUJson
                    {
                        /// <summary>
                        /// Row for shares or securities acquired. Only SharesSecuritiesTypeOthers
                        /// is filtered; the other strings are written as null when unset.
                        /// </summary>
                        public string EntityCompanyName { get; set; }
                        public string PAN { get; set; }
                        public string SharesSecuritiesType { get; set; }
                        public string SharesSecuritiesTypeOthers { get; set; }
                        /// <summary>
                        /// Null or "" omits the key. A single space still counts as a value and is
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeSharesSecuritiesTypeOthers()    /* SerializeObjectFilter Serialize the Non blank */
                        {
                            if (string.IsNullOrEmpty(SharesSecuritiesTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        public long NumSharesSecuritiesAcq { get; set; }
                        /// <summary>
                        /// AcquisitionCost is a double, so 1000 writes as 1000.0, while
                        /// NumSharesSecuritiesAcq as a long writes a bare integer.
                        /// </summary>
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        /// <summary>
                        /// TransferDate is not tied to this flag in code; both are always emitted,
                        /// so a row with no transfer still carries a TransferDate key, null or as
                        /// set.
                        /// </summary>
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                    }
                }
            }
            #endregion
        }
    }
}

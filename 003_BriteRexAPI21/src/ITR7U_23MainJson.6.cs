/*
 * Defines the nested data classes that Newtonsoft.Json turns into, and reads from, the JSON tree
 * under ITR7U_23MainJson.ITR7Json. That tree holds a foreign tax relief row, the foreign asset
 * schedule lists, the unlisted company shareholding lists and three Part B income computation
 * blocks. The classes hold no logic beyond Newtonsoft's conventions: a JsonProperty with
 * NullValueHandling.Ignore drops a null list, and a ShouldSerialize method drops an empty string,
 * or one number when it is zero. Amounts are long, while dates and flags are plain strings. The
 * caller fills the tree before serializing it, and Newtonsoft calls the ShouldSerialize methods
 * while it writes.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7U_23MainJson 
    {
        #region JSON
        public partial class ITR7Json
        {
            public partial class ScheduleTR1Json
            {
                public partial class ScheduleTRJson
                {
                    /// <summary>
                    /// One foreign tax relief row. None of its properties has a serialization rule,
                    /// so all five are always written, and under default settings a null string
                    /// comes out as JSON null.
                    /// </summary>
                    public string CountryCode { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    /// <summary>
                    /// Both amounts are long, so only whole values are held. An amount that is
                    /// never set stays 0 and is written as 0, so it looks the same as a reported
                    /// zero.
                    /// </summary>
                    public long TaxPaidOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndia { get; set; }
                    /// <summary>
                    /// Free text. Nothing in these classes checks its value against any list of
                    /// sections.
                    /// </summary>
                    public string ReliefClaimedUsSection { get; set; }
                }
            }

            #region ScheduleFAJson

            public partial class ScheduleFAJson
            {
                /// <summary>
                /// With NullValueHandling.Ignore, a null list leaves its key out of the output, but
                /// an empty list is still written as []. Each of the ten lists in this class works
                /// this way on its own. For example, if only DetailsForiegnBank is set, the JSON
                /// object holds only that key. When reading, a missing key leaves the list null, so
                /// code that reads these lists must check for null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }

                /// <summary>
                /// Same rule as the bank list: a null list omits the key, and a list that exists
                /// but is empty is written as an empty array.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set;}

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set;}

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set;}

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DetailsOthAssetsJson> DetailsOthAssets { get; set;}

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }

                /// <summary>
                /// This is the last of the ten lists. Adding a new list here without the attribute
                /// would write it as JSON null whenever it is unset.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }
            }

            public partial class DetailsForiegnBankJson
            {
                /// <summary>
                /// One foreign bank account row. No JsonProperty names are given, so each property
                /// name is the JSON key, and renaming a property changes the key it reads and
                /// writes.
                /// </summary>
                public string CountryName { get; set; }
                public string CountryCode{ get; set; }
                public string Bankname { get; set; }
                public string AddressOfBank { get; set; }
                public string ZipCode { get; set; }
                public string ForeignAccountNumber { get; set; }
                public string OwnerStatus { get; set;}
                /// <summary>
                /// A plain string. No date format is enforced here, so whatever text the caller
                /// sets is written as it is, and null is written as null.
                /// </summary>
                public string AccOpenDate { get; set; }
                /// <summary>
                /// The three amounts are long and start at 0, so an account with no figures still
                /// writes three zeros.
                /// </summary>
                public long PeakBalanceDuringYear { get; set; }
                public long ClosingBalance { get; set; }
                public long IntrstAccured { get; set; }
            }

            public partial class DtlsForeignCustodialAccJson
            {
                /// <summary>
                /// One custodial account row. It uses Status as its key where the bank row uses
                /// OwnerStatus, so the two classes are not interchangeable in JSON even though most
                /// fields match.
                /// </summary>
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
                /// The amount and its NatureOfAmount label are separate properties, and nothing
                /// here requires a label when the amount is non-zero.
                /// </summary>
                public long GrossAmtPaidCredited { get; set; }
                public string NatureOfAmount { get; set; }
            }

            public partial class DtlsForeignEquityDebtInterestJson
            {
                /// <summary>
                /// One row per foreign equity or debt interest. Its date, InterestAcquiringDate, is
                /// stored as a plain string like the other dates in this file.
                /// </summary>
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string NameOfEntity { get; set; }
                public string AddressOfEntity { get; set; }
                public string ZipCode { get; set; }
                public string NatureOfEntity { get; set; }
                public string InterestAcquiringDate { get; set; }
                /// <summary>
                /// The four value fields and TotGrossProceeds are independent longs. None of them
                /// is derived from another here.
                /// </summary>
                public long InitialValOfInvstmnt { get; set; }
                public long PeakBalanceDuringPeriod { get; set; }
                public long ClosingBalance { get; set; }
                public long TotGrossAmtPaidCredited { get; set; }
                public long TotGrossProceeds { get; set; }
            }

            public partial class DtlsForeignCashValueInsuranceJson
            {
                /// <summary>
                /// One cash value insurance contract row. It has only two amounts, and both are
                /// written even when they are 0.
                /// </summary>
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string FinancialInstName { get; set; }
                public string FinancialInstAddress { get; set; }
                public string ZipCode { get; set; }
                public string ContractDate { get; set; }
                /// <summary>
                /// A single long holds the cash value or surrender value. This class keeps no field
                /// that says which of the two it is.
                /// </summary>
                public long CashValOrSurrenderVal { get; set; }
                public long TotGrossAmtPaidCredited { get; set; }
            }

            public partial class DetailsFinancialInterestJson
            {
                /// <summary>
                /// One financial interest row. The trio IncTaxAmt, IncTaxSch and IncTaxSchNo is
                /// repeated with the same names in the immovable property and other asset rows.
                /// </summary>
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NatureOfEntity { get; set; }
                public string NameOfEntity { get; set; }
                public string AddressOfEntity { get; set; }
                public string NatureOfInt { get; set; }
                public string DateHeld { get; set; }
                /// <summary>
                /// TotalInvestment and IncFromInt are long amounts set by the caller. This class
                /// does not compute them.
                /// </summary>
                public long TotalInvestment { get; set; }
                public long IncFromInt { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }
            }

            public partial class DetailsImmovablePropertyJson
            {
                /// <summary>
                /// One immovable property row. It has the same layout as the financial interest row
                /// but no entity fields, and it uses AddressOfProperty and Ownership.
                /// </summary>
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string AddressOfProperty { get; set; }
                public string Ownership { get; set; }
                public string DateOfAcq { get; set; }
                public long TotalInvestment { get; set; }
                /// <summary>
                /// The income amount for this row is keyed IncDrvProperty, not IncFromInt, so code
                /// that maps rows from one kind to another must rename it.
                /// </summary>
                public long IncDrvProperty { get; set; }
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }
            }

            public partial class DetailsOthAssetsJson
            {
                /// <summary>
                /// One row for another kind of asset. Its shape matches the property row, with
                /// NatureOfAsset in place of the address.
                /// </summary>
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

            public partial class DetailsOfAccntsHvngSigningAuthJson
            {
                /// <summary>
                /// One row for an account held under signing authority. IncAccuredTaxFlag is a
                /// string flag that sits beside the amounts, and no code here ties the flag to the
                /// amounts, so the caller must keep them consistent.
                /// </summary>
                public string NameOfInstitution { get; set; }
                public string AddressOfInstitution { get; set; }
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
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

            public partial class DetailsOfTrustOutIndiaTrusteeJson
            {
                /// <summary>
                /// One row for a trust outside India where the filer is a trustee. All its names
                /// and addresses are single strings, so any multiple trustees or beneficiaries must
                /// be packed into one string by the caller.
                /// </summary>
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
                /// Like the other flags, IncDrvTaxFlag is written as given, including null. The
                /// three IncOffered fields below it have no skip rule either.
                /// </summary>
                public string IncDrvTaxFlag { get; set; }
                public long IncDrvFromTrust { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }

            public partial class DetailsOfOthSourcesIncOutsideIndiaJson
            {
                /// <summary>
                /// One row for income from other sources outside India. It uses the same IncOffered
                /// trio as the signing authority and trust rows.
                /// </summary>
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NameOfPerson { get; set; }
                public string AddressOfPerson { get; set; }
                public long IncDerived { get; set; }
                public string NatureOfInc { get; set; }
                /// <summary>
                /// A string flag with no check against IncDerived or IncOfferedAmt.
                /// </summary>
                public string IncDrvTaxFlag { get; set; }
                public long IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }
            #endregion

            #region ScheduleSHJson
            public partial class ScheduleSHJson
            {
                /// <summary>
                /// This object has no NullValueHandling attribute, so when it is null it is written
                /// as JSON null under default settings, unlike the three lists it contains.
                /// </summary>
                public ShrhldngUnlistedCompanyJson ShrhldngUnlistedCompany { get; set; }

                public partial class ShrhldngUnlistedCompanyJson
                {
                    /// <summary>
                    /// Each of the three shareholding lists is left out of the output when null and
                    /// written as [] when empty.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }

                    public partial class DtlsSHEndPreviousYearUCJson
                    {
                        /// <summary>
                        /// One row per shareholder at the end of the previous year. All fields are
                        /// written every time except Aadhaar.
                        /// </summary>
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Newtonsoft finds a public bool method named ShouldSerialize followed by
                        /// the property name and calls it for each instance while writing. When it
                        /// returns false, the key is left out. For example, an Aadhaar of null or
                        /// "" drops the key, while any other text writes it. Renaming the property
                        /// without renaming this method silently turns the rule off. Reading JSON
                        /// is not affected.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            // IsNullOrEmpty returns false for a whitespace-only string, so a value
                            // of " " is still written.
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Unlike Aadhaar, AcquisitionDate has no skip rule, so a null date is
                        /// written as null.
                        /// </summary>
                        public string AcquisitionDate { get; set; }
                        /// <summary>
                        /// These four long amounts are independent, and AmountReceived is not
                        /// computed from the share count and prices.
                        /// </summary>
                        public long NumberOfSharesHeld { get; set; }
                        public long FaceValuePerShare { get; set; }
                        public long IssuePricePerShare { get; set; }
                        public long AmountReceived { get; set; }
                    }

                    public partial class DtlsEquityShareEndPrvYrJson
                    {
                        /// <summary>
                        /// One application money row for shares applied for but not yet allotted.
                        /// It uses ApplicantName and the Application fields in place of the
                        /// shareholder fields.
                        /// </summary>
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string ShareTypeOthers { get; set;}
                        /// <summary>
                        /// ShareTypeOthers is omitted when null or empty. Nothing here checks
                        /// ShareType, so the caller decides when this text is needed.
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
                        /// <summary>
                        /// Same rule as the Aadhaar in the other two row types: the key is dropped
                        /// when the value is null or empty.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// ApplicationDate is written even when null. The four amounts after it are
                        /// plain longs that default to 0.
                        /// </summary>
                        public string ApplicationDate { get; set; }
                        public long NumberOfSharesApplied { get; set; }
                        public long ApplicationMoneyReceived { get; set; }
                        public long FaceValuePerShare { get; set; }
                        public long ProposedIssuePrice { get; set; }
                    }

                    public partial class SHDtlsAnyTimePrevYearUCJson
                    {
                        /// <summary>
                        /// One row per person who held shares at any time in the year, including
                        /// those who have since ceased. It carries both acquisition data and
                        /// cessation data.
                        /// </summary>
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// The shareholder's own Aadhaar is dropped when null or empty, like in the
                        /// other two row types.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        public long NumberOfSharesHeld { get; set; }
                        public long FaceValuePerShare { get; set; }
                        public long IssuePricePerShare { get; set; }
                        public long AmountReceived { get; set; }
                        public string AcquisitionDate { get; set; }
                        /// <summary>
                        /// CeaseShareholderDate, CessationMode and NewShareholderPAN are always
                        /// written, even as null. Only the new shareholder's Aadhaar has a skip
                        /// rule.
                        /// </summary>
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        public string NewShareholderAadhaar { get; set; }
                        /// <summary>
                        /// Applies the same empty check to the new holder's Aadhaar. A row for
                        /// someone who still holds shares and has no new holder therefore leaves
                        /// this key out.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(NewShareholderAadhaar))
                                return false;
                            else
                                return true;
                        }
                    }
                }
            }
            #endregion

            #region PartB_TIJson
            public partial class PartB_TIJson
            {
                /// <summary>
                /// This block mixes scalar amounts with nested objects. The nested objects have no
                /// NullValueHandling attribute, so a null one is written as null under default
                /// settings, and the caller must create them if the output needs an object.
                /// </summary>
                public long VcCorpusSec11 { get; set; }
                public VoluntaryContributionsJson VoluntaryContributions { get; set; }

                public long AggregateIncomeUs1112 { get; set; }
                public long AmtForCharitableUs111 { get; set; }

                /// <summary>
                /// This is the only long in the file with a skip rule: it is omitted when it is 0.
                /// For example, 0 leaves the key out, while 5 or -5 is written.
                /// </summary>
                public long AmtForCharitableUs111Number { get; set; }
                /// <summary>
                /// Checks against zero only, so any non-zero value, negative included, is written.
                /// </summary>
                public bool ShouldSerializeAmtForCharitableUs111Number()
                {
                    if (AmtForCharitableUs111Number != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// The date is dropped when null or empty. Its rule is separate from the Number
                /// rule, so one of the two can appear without the other.
                /// </summary>
                public string AmtForCharitableUs111Date { get; set; }
                public bool ShouldSerializeAmtForCharitableUs111Date()
                {
                    if (string.IsNullOrEmpty(AmtForCharitableUs111Date))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// A plain stored amount. No code in this block derives it from the deductions or
                /// additions.
                /// </summary>
                public long IncToBeApplied { get; set; }
                /// <summary>
                /// TIDeductions and TIAdditions resolve to the nested classes declared inside
                /// PartB_TIJson.
                /// </summary>
                public TIDeductionsJson TIDeductions { get; set; }
                public TIAdditionsJson TIAdditions { get; set; }

                public long IncChargeableUs11_4 { get; set; }
                /// <summary>
                /// TotalTI, GrossIncome, TotalIncome and the other totals are stored values, not
                /// sums computed here, so the caller must keep them consistent with their parts.
                /// </summary>
                public long TotalTI { get; set; }
                public long IncomeFromHP { get; set; }
                /// <summary>
                /// ProfBusGain, CapGain and IncFromOS resolve to the classes nested in
                /// PartB_TIJson. Classes with the same names in PartB_TI2Json are separate types.
                /// </summary>
                public ProfBusGainJson ProfBusGain { get; set; }
                public CapGainJson CapGain { get; set; }
                public IncFromOSJson IncFromOS { get; set; }
                public long TotIncNotPart7And11Abv { get; set; }
                public long GrossIncome { get; set; }
                public long CurrentYearLoss { get; set; }
                public long TotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long DonationsUs115BBC { get; set; }
                public long IncChargUs115BBIIncld13 { get; set; }
                /// <summary>
                /// The last scalar of this block. Like the rest, it is always written and defaults
                /// to 0.
                /// </summary>
                public long AggIncothSpecInc115BBI { get; set; }

                #region VoluntaryContributionsJson
                public partial class VoluntaryContributionsJson
                {
                    /// <summary>
                    /// Three stored amounts. TotIncFromVC is not computed from the two corpus
                    /// fields.
                    /// </summary>
                    public long TotIncFromVC { get; set; }
                    public long CorpusDonationUS80G { get; set; }
                    public long CorpusOtherThan80G { get; set; }
                }
                #endregion

                #region TIDeductionsJson
                public partial class TIDeductionsJson
                {
                    /// <summary>
                    /// Amounts applied, accumulated or deemed for charitable purposes. All of them
                    /// are written, including 0.
                    /// </summary>
                    public long AmtAppliedtForCharitablePurpose { get; set; }
                    public long AmtAppForCharitablePurposeRepayment { get; set; }
                    public long AmtAppliedSpecifiedMode { get; set; }
                    public long AmtDeemedForCharitable { get; set; }
                    /// <summary>
                    /// ExercisedBfDueDateFlag is always written. DateOfFurnishing below it has its
                    /// own rule and is written only when non-empty.
                    /// </summary>
                    public string ExercisedBfDueDateFlag { get; set; }
                    public string DateOfFurnishing { get; set; }
                    /// <summary>
                    /// Returns false for null or "", which leaves DateOfFurnishing out of the
                    /// output.
                    /// </summary>
                    public bool ShouldSerializeDateOfFurnishing()
                    {
                        if (string.IsNullOrEmpty(DateOfFurnishing))
                            return false;
                        else
                            return true;
                    }

                    public long AmtAccumulatedForCharitable { get; set; }
                    public long AmtFulfilledUs11_2 { get; set; }
                    /// <summary>
                    /// TotalDeductions is stored, not summed from the fields above.
                    /// </summary>
                    public long TotalDeductions { get; set; }
                }
                #endregion

                #region TIAdditionsJson
                public partial class TIAdditionsJson
                {
                    /// <summary>
                    /// The additions block: scalar amounts plus one nested detail object.
                    /// </summary>
                    public long IncChargeableUs115BBI { get; set; }
                    /// <summary>
                    /// A nested object holding a single amount. Because it has no null rule,
                    /// leaving it unset writes null rather than omitting the key.
                    /// </summary>
                    public ExemptionUs11_13DtlJson ExemptionUs11_13Dtl { get; set; }

                    public long IncChargeableUs12_2 { get; set; }
                    public long AmtDsllwblUs111RWS40AIA { get; set; }
                    public long AmtDsllwblUs111RWS40A3 { get; set; }
                    public long IncExp3BUS80G { get; set; }
                    public long IncExp1BUS80G { get; set; }
                    /// <summary>
                    /// TotalAdditions is stored as given, with no check against the other
                    /// additions.
                    /// </summary>
                    public long TotalAdditions { get; set; }

                    #region ExemptionUs11_13DtlJson

                    public partial class ExemptionUs11_13DtlJson
                    {
                        /// <summary>
                        /// The only field of ExemptionUs11_13DtlJson, so a created instance
                        /// serializes as an object with this one key.
                        /// </summary>
                        public long AnonymousDonationVC { get; set; }
                    }
                    #endregion
                }
                #endregion

                #region ProfBusGainJson
                public partial class ProfBusGainJson
                {
                    /// <summary>
                    /// A one-field wrapper. It makes the JSON hold a nested object with
                    /// ProfGainNoSpecBus, not a bare number.
                    /// </summary>
                    public long ProfGainNoSpecBus { get; set; }
                }
                #endregion

                #region CapGainJson
                public partial class CapGainJson
                {
                    /// <summary>
                    /// In this block ShortTermJson and LongTermJson are nested inside CapGainJson
                    /// itself.
                    /// </summary>
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    /// <summary>
                    /// ShortTermLongTermTotal, CapGains30Per115BBH and TotalCapGains are stored
                    /// values that the caller sets.
                    /// </summary>
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }

                    #region ShortTermJson
                    public partial class ShortTermJson
                    {
                        /// <summary>
                        /// Short term gains split by rate bucket. TotalShortTerm is stored, not
                        /// summed from the four buckets.
                        /// </summary>
                        public long ShortTerm15Per { get; set; }
                        public long ShortTerm30Per { get; set; }
                        public long ShortTermAppRate { get; set; }
                        public long ShortTermSplRateDTAA { get; set; }
                        public long TotalShortTerm { get; set; }
                    }
                    #endregion

                    #region LongTermJson
                    public partial class LongTermJson
                    {
                        /// <summary>
                        /// Long term gains split by rate bucket. As in the short term class,
                        /// TotalLongTerm is set by the caller.
                        /// </summary>
                        public long LongTerm10Per { get; set; }
                        public long LongTerm20Per { get; set; }
                        public long LongTermSplRateDTAA { get; set; }
                        public long TotalLongTerm { get; set; }
                    }
                    #endregion
                }
                #endregion

                #region IncFromOSJson

                public partial class IncFromOSJson
                {
                    /// <summary>
                    /// A one-field wrapper, written as a nested object.
                    /// </summary>
                    public long TotIncFromOS { get; set; }
                }
                #endregion
            }
            #endregion

            #region PartB_TI2Json
            public partial class PartB_TI2Json
            {
                /// <summary>
                /// Flat exemption amounts. TotExemptionUs10_21to29 and TotExemptionUs10_23Cto10_47
                /// are stored totals, so nothing here adds up the lines below them.
                /// </summary>
                public long TotExemptionUs10_21to29 { get; set; }
                public long ExemptionUs1021 { get; set; }
                public long ExemptionUs10_22B { get; set; }
                public long ExemptionUs10_23A { get; set; }
                public long ExemptionUs10_23AAA { get; set; }
                public long ExemptionUs10_23B { get; set; }
                public long ExemptionUs10_23EC { get; set; }
                public long ExemptionUs10_23ED { get; set; }
                public long ExemptionUs10_23EE { get; set; }
                public long ExemptionUs10_29A { get; set;}

                /// <summary>
                /// The second stored total, followed by its own exemption lines.
                /// </summary>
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
                public long ExemptionUs10_47 { get; set; }

                /// <summary>
                /// From here on the layout follows the income lines of PartB_TIJson, using this
                /// block's own nested types.
                /// </summary>
                public long IncomeChargeable11_3 { get; set; }
                public long ExemptionUs13_A { get; set; }
                public long ExemptionUs13_B { get; set; }
                public long VoluntaryContributions { get; set; }
                public long IncomeFromHP { get; set; }

                /// <summary>
                /// These resolve to PartB_TI2Json's own nested classes, which are separate types
                /// from the same-named ones in PartB_TIJson. An instance of one cannot be assigned
                /// to the other even though the JSON shape matches, so copying between them means
                /// mapping each field.
                /// </summary>
                public ProfBusGainJson ProfBusGain { get; set; }
                public CapGainJson CapGain { get; set; }
                public IncFromOSJson IncFromOS { get; set; }

                public long TotIncNotPart7And11Abv { get; set; }
                public long GrossIncome { get; set; }
                public long CurrentYearLoss { get; set; }

                /// <summary>
                /// GrossTotalIncome, AggregateIncome and the other amounts here are stored values,
                /// with no derivation in this class.
                /// </summary>
                public long GrossTotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public long AggregateIncome { get; set; }
                public long IncChrgbleMaxMarginalRates { get; set; }

                #region ProfBusGainJson
                public partial class ProfBusGainJson
                {
                    /// <summary>
                    /// A one-field wrapper, the same in shape as the one in PartB_TIJson.
                    /// </summary>
                    public long ProfGainNoSpecBus { get; set; }
                }
                #endregion

                #region CapGainJson
                public partial class CapGainJson
                {
                    /// <summary>
                    /// Here ShortTermJson and LongTermJson are declared beside CapGainJson in
                    /// PartB_TI2Json, and name lookup from inside CapGainJson finds them through
                    /// the enclosing class.
                    /// </summary>
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }
                }
                #endregion

                #region ShortTermJson
                public partial class ShortTermJson
                {
                    /// <summary>
                    /// Same fields as the PartB_TIJson short term class. TotalShortTerm is stored,
                    /// not computed.
                    /// </summary>
                    public long ShortTerm15Per { get; set; }
                    public long ShortTerm30Per { get; set; }
                    public long ShortTermAppRate { get; set; }
                    public long ShortTermSplRateDTAA { get; set; }
                    public long TotalShortTerm { get; set; }
                }
                #endregion

                #region LongTermJson
                public partial class LongTermJson
                {
                    /// <summary>
                    /// Same fields as the PartB_TIJson long term class.
                    /// </summary>
                    public long LongTerm10Per { get; set; }
                    public long LongTerm20Per { get; set; }
                    public long LongTermSplRateDTAA { get; set; }
                    public long TotalLongTerm { get; set; }
                }
                #endregion

                #region IncFromOSJson
                public partial class IncFromOSJson
                {
                    /// <summary>
                    /// A one-field wrapper for the other sources total.
                    /// </summary>
                    public long TotIncFromOS { get; set; }
                }
                #endregion
            }
            #endregion

            #region PartB_TI3Json
            public partial class PartB_TI3Json
            {
                /// <summary>
                /// Two nested objects. Neither has a null rule, so each is written as null when
                /// unset.
                /// </summary>
                public ReasonsOfClauseApplicabilityJson ReasonsOfClauseApplicability { get; set; }
                public ComputationIncChargeableJson ComputationIncChargeable { get; set; }

                #region ReasonsOfClauseApplicabilityJson
                public partial class ReasonsOfClauseApplicabilityJson
                {
                    /// <summary>
                    /// Four string flags, each with its own ShouldSerialize method. When none is
                    /// set, an instance serializes as {}.
                    /// </summary>
                    public string Clause15Sec2ProvisioFlag { get; set; }
                    /// <summary>
                    /// False for null or "", which drops the flag key. The three methods below
                    /// apply the same check to their own flags.
                    /// </summary>
                    public bool ShouldSerializeClause15Sec2ProvisioFlag()
                    {
                        if (string.IsNullOrEmpty(Clause15Sec2ProvisioFlag))
                            return false;
                        else
                            return true;
                    }
                    public string SubClauseiSec12AViolateFlag { get; set; }
                    /// <summary>
                    /// Drops SubClauseiSec12AViolateFlag when it is null or empty.
                    /// </summary>
                    public bool ShouldSerializeSubClauseiSec12AViolateFlag()
                    {
                        if (string.IsNullOrEmpty(SubClauseiSec12AViolateFlag))
                            return false;
                        else
                            return true;
                    }
                    public string SubClauseiiSec12AViolateFlag { get; set; }
                    /// <summary>
                    /// Drops SubClauseiiSec12AViolateFlag when it is null or empty.
                    /// </summary>
                    public bool ShouldSerializeSubClauseiiSec12AViolateFlag()
                    {
                        if (string.IsNullOrEmpty(SubClauseiiSec12AViolateFlag))
                            return false;
                        else
                            return true;
                    }
                    public string SubSec1Sec12AViolateFlag { get; set; }
                    /// <summary>
                    /// Drops SubSec1Sec12AViolateFlag when it is null or empty.
                    /// </summary>
                    public bool ShouldSerializeSubSec1Sec12AViolateFlag()
                    {
                        if (string.IsNullOrEmpty(SubSec1Sec12AViolateFlag))
                            return false;
                        else
                            return true;
                    }
                }
                #endregion

                #region ComputationIncChargeableJson
                public partial class ComputationIncChargeableJson
                {
                    /// <summary>
                    /// Stored amounts plus nested objects. SumTotal and TotalInc are not computed
                    /// from the other fields.
                    /// </summary>
                    public long TotIncPrevYr { get; set; }
                    public long TotExpIncur { get; set; }
                    /// <summary>
                    /// Resolves to the ExpDisallowedJson declared beside this class inside
                    /// PartB_TI3Json.
                    /// </summary>
                    public ExpDisallowedJson ExpDisallowed { get; set; }
                    public AdditionsJson Additions { get; set;}
                    public long IncChargSec114 { get; set; }
                    /// <summary>
                    /// A stored total with no summing logic in this class.
                    /// </summary>
                    public long SumTotal { get; set; }
                    public IncNotFormingJson IncNotForming { get; set; }
                    public long LossCurYrToBeSetOff { get; set; }
                    public long TotalInc { get; set; }
                    public long IncIncludedChargRateSpec { get; set; }
                    public long AnonymousDonation { get; set; }
                    public long IncChargSec115BBI { get; set; }
                    public long IncChagrgSec13 { get; set; }
                }
                #endregion

                #region ExpDisallowedJson

                public partial class ExpDisallowedJson
                {
                    /// <summary>
                    /// The only amount of ExpDisallowedJson. It is always written and defaults to
                    /// 0.
                    /// </summary>
                    public long ExpCorpusStandingCredit { get; set; }
                }
                #endregion
            }
            #endregion
        }
        #endregion
    }
}

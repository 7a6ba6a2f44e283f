/*
 * Declares a tree of nested data classes that Newtonsoft.Json writes to and reads from JSON, one
 * class per JSON object and one property per key. No member here computes or checks anything:
 * every amount and total is a long holding whatever the caller sets, and every nested object or
 * list stays null until assigned. Output is trimmed in two ways. JsonProperty attributes with
 * NullValueHandling.Ignore drop a null object or list, and ShouldSerialize methods, which
 * Newtonsoft finds by name and calls before writing the matching property, drop empty strings or
 * zero amounts. These hooks govern writing only; on reading, an absent key leaves the property at
 * its default of null or 0.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    //Main JSON
    public partial class ITR7U_23MainJson
    {
        // ITR7
        public partial class ITR7Json
        {
            //ITR Schedule J
            public partial class ITRScheduleJJson
            {
                //Schedule J A2
                public partial class ScheduleJ_A2Json
                {
                    public partial class ScheduleJ_A2DtlsJson
                    {
                        public long AppliedPY { get; set; }
                        public long Repayment { get; set; }
                        /// <summary>
                        /// FinacialYr is plain text, so any format the caller puts in is stored and
                        /// written unchanged.
                        /// </summary>
                        public string FinacialYr { get; set; }
                        /// <summary>
                        /// TotRepOfLoan and ClosingBlc are stored as given; no member derives them
                        /// from AppliedPY or Repayment.
                        /// </summary>
                        public long TotRepOfLoan { get; set; }
                        public long ClosingBlc { get; set; }
                    }
                }

            }

            //PART A BS
            public class PARTA_BSJson
            {
                /// <summary>
                /// Neither section has an attribute or ShouldSerialize method, so under default
                /// serializer settings an unassigned one is written as null rather than left out.
                /// </summary>
                public SourcesOfFundJson SourcesOfFund { get; set; }
                public ApplicationOfFundsJson ApplicationOfFunds { get; set; }

                /// <summary>
                /// This class sits directly in PARTA_BSJson. The
                /// ApplicationOfFunds.CurrentAssetsLoanAdv property does not use it. That property
                /// uses the same-named class nested in ApplicationOfFundsJson, because C# resolves
                /// a type name from the innermost enclosing class first. The two are distinct
                /// types, so an instance of one cannot be assigned where the other is expected,
                /// even though their JSON keys match.
                /// </summary>
                public class CurrentAssetsLoanAdvJson
                {
                    public CurrentAssetsJson CurrentAssets { get; set; }
                    public long LoansandAdvances { get; set; }
                    /// <summary>
                    /// Total and NetCurrAssets are stored values; nothing here adds current assets
                    /// to loans or subtracts liabilities to produce them.
                    /// </summary>
                    public long Total { get; set; }
                    public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions { get; set; }
                    public long NetCurrAssets { get; set; }

                    public class CurrLiabilitiesProviosionsJson
                    {
                        public CurrLiabilityJson CurrLiability { get; set; }
                        public long Provisions { get; set; }
                        /// <summary>
                        /// TotCurrLiabilitiesandprovisions is not summed from CurrLiability and
                        /// Provisions; the caller must keep it consistent.
                        /// </summary>
                        public long TotCurrLiabilitiesandprovisions { get; set; }

                        public class CurrLiabilityJson
                        {
                            public long SundryCreditor { get; set; }
                            public long OtherPayable { get; set; }
                            public long TotalCurrLiabilitiesProviosions { get; set; }
                        }
                    }

                    /// <summary>
                    /// This class has the same keys as the CurrentAssetsJson nested in
                    /// ApplicationOfFundsJson, but CashNCashEquivalents is declared last here. The
                    /// two may therefore emit the same keys in a different order.
                    /// </summary>
                    public class CurrentAssetsJson
                    {
                        public long Inventory { get; set; }
                        public long SundryDebtor { get; set; }
                        public long OtherCurrAssets { get; set; }
                        public long TotCurrAssets { get; set; }
                        public CashNCashEquivalentsJson CashNCashEquivalents { get; set; }
                        public class CashNCashEquivalentsJson
                        {
                            public long BalWithBanks { get; set; }
                            public long CashInHand { get; set; }
                            public long Others { get; set; }
                            /// <summary>
                            /// TotCashNCashEquivalents is stored as set. With BalWithBanks 700,
                            /// CashInHand 50 and Others 0 it holds 750 only if the caller writes
                            /// 750.
                            /// </summary>
                            public long TotCashNCashEquivalents { get; set; }
                        }
                    }
                }

                public class SourcesOfFundJson
                {
                    public OwnFundJson OwnFund { get; set; }
                    public LongTermBorrowingsJson LongTermBorrowings { get; set; }
                    public long Advances { get; set; }
                    /// <summary>
                    /// TotSourceFund is a plain stored value; no member adds OwnFund,
                    /// LongTermBorrowings and Advances together.
                    /// </summary>
                    public long TotSourceFund { get; set; }

                    public class OwnFundJson
                    {
                        public long Corpus80G { get; set; }
                        public long OtherCorpus { get; set; }
                        public long AccumulatedInc { get; set; }
                        public long AccumulatedIncUS10_11 { get; set; }
                        public long BalDeemedInc { get; set; }
                        /// <summary>
                        /// With Ignore, a null OtherReserve list leaves its key out of the output,
                        /// while an empty list is still written as an empty JSON array. On reading,
                        /// a JSON null is skipped, so the property stays null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherReserveAmountJson> OtherReserve { get; set; }
                        /// <summary>
                        /// TotalOtherReserve is kept apart from the list and is never recalculated
                        /// from its entries. Two entries of 100 and 250 leave it at whatever was
                        /// set, not 350. TotalFund is likewise stored, not summed.
                        /// </summary>
                        public long TotalOtherReserve { get; set; }
                        public long TotalFund { get; set; }

                        //Other Reserve
                        public class OtherReserveAmountJson
                        {
                            /// <summary>
                            /// Each list entry pairs free-text Nature with a whole-number Amount;
                            /// neither is validated.
                            /// </summary>
                            public string Nature { get; set; }
                            public long Amount { get; set; }
                        }
                    }

                    public class LongTermBorrowingsJson
                    {
                        public long SecuredLoan { get; set; }
                        public long UnSecuredLoan { get; set; }
                        /// <summary>
                        /// TotalLoanFund is not derived from SecuredLoan plus UnSecuredLoan.
                        /// </summary>
                        public long TotalLoanFund { get; set; }
                    }
                }

                public class ApplicationOfFundsJson
                {
                    public FixedAssetJson FixedAsset { get; set; }
                    public long Investements { get; set; }
                    /// <summary>
                    /// This property is typed as the CurrentAssetsLoanAdvJson nested just below,
                    /// not the one declared directly in PARTA_BSJson, because the nearer nested
                    /// name wins in C# lookup.
                    /// </summary>
                    public CurrentAssetsLoanAdvJson CurrentAssetsLoanAdv { get; set; }
                    public long AccBalAnyOthRes { get; set; }
                    /// <summary>
                    /// TotalApplicationOfFunds is a stored total; nothing sums FixedAsset,
                    /// Investements, CurrentAssetsLoanAdv and AccBalAnyOthRes into it.
                    /// </summary>
                    public long TotalApplicationOfFunds { get; set; }
                    public long OutOf5InvModesUS11_5 { get; set; }
                    public long OutOf5InvModesOthUS11_5 { get; set; }

                    public class FixedAssetJson
                    {
                        public long GrossBlock { get; set; }
                        public long Depreciation { get; set; }
                        /// <summary>
                        /// NetBlock is not computed as GrossBlock minus Depreciation. For example,
                        /// 10000 and 2500 give 7500 only if the caller sets it.
                        /// </summary>
                        public long NetBlock { get; set; }
                    }

                    /// <summary>
                    /// This class has the same keys as its namesake in PARTA_BSJson, and its
                    /// CurrentAssetsJson declares CashNCashEquivalents between SundryDebtor and
                    /// OtherCurrAssets rather than last.
                    /// </summary>
                    public class CurrentAssetsLoanAdvJson
                    {
                        public CurrentAssetsJson CurrentAssets { get; set; }
                        public long LoansandAdvances { get; set; }
                        public long Total { get; set; }
                        public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions { get; set; }
                        public long NetCurrAssets { get; set; }

                        public class CurrLiabilitiesProviosionsJson
                        {
                            public CurrLiabilityJson CurrLiability { get; set; }
                            public long Provisions { get; set; }
                            public long TotCurrLiabilitiesandprovisions { get; set; }

                            public class CurrLiabilityJson
                            {
                                public long SundryCreditor { get; set; }
                                public long OtherPayable { get; set; }
                                /// <summary>
                                /// TotalCurrLiabilitiesProviosions is stored alongside
                                /// SundryCreditor and OtherPayable, not added up from them.
                                /// </summary>
                                public long TotalCurrLiabilitiesProviosions { get; set; }
                            }
                        }

                        public class CurrentAssetsJson
                        {
                            public long Inventory { get; set; }
                            public long SundryDebtor { get; set; }
                            public CashNCashEquivalentsJson CashNCashEquivalents { get; set; }
                            public long OtherCurrAssets { get; set; }
                            /// <summary>
                            /// TotCurrAssets is not recalculated from Inventory, SundryDebtor, cash
                            /// and other current assets.
                            /// </summary>
                            public long TotCurrAssets { get; set; }
                            public class CashNCashEquivalentsJson
                            {
                                public long BalWithBanks { get; set; }
                                public long CashInHand { get; set; }
                                public long Others { get; set; }
                                public long TotCashNCashEquivalents { get; set; }
                            }
                        }
                    }
                }
            }

            //Schedule L_A Json
            public class ScheduleLAJson
            {
                public string RegisterUS29A { get; set; }
                /// <summary>
                /// Newtonsoft calls this method before writing RegisterUS29A and leaves the key out
                /// when it returns false. Both null and an empty string are dropped, so an empty
                /// string does not survive a round trip: nothing is written, and the property reads
                /// back as null.
                /// </summary>
                public bool ShouldSerializeRegisterUS29A()
                {
                    if (string.IsNullOrEmpty(RegisterUS29A))
                        return false;
                    else
                        return true;
                }
                public string RegisterNum { get; set; }
                /// <summary>
                /// This method applies the same null-or-empty rule as ShouldSerializeRegisterUS29A,
                /// for RegisterNum.
                /// </summary>
                public bool ShouldSerializeRegisterNum()
                {
                    if (string.IsNullOrEmpty(RegisterNum))
                        return false;
                    else
                        return true;
                }
                public string DateRegisterUS29A { get; set; }
                /// <summary>
                /// The date is held as text, so the only test before writing is null-or-empty; no
                /// date format is checked.
                /// </summary>
                public bool ShouldSerializeDateRegisterUS29A()
                {
                    if (string.IsNullOrEmpty(DateRegisterUS29A))
                        return false;
                    else
                        return true;
                }
                public string RecognizedByECI { get; set; }
                /// <summary>
                /// RecognizedByECI is dropped from the output when null or empty, by the same rule.
                /// </summary>
                public bool ShouldSerializeRecognizedByECI()
                {
                    if (string.IsNullOrEmpty(RecognizedByECI))
                        return false;
                    else
                        return true;
                }
                public string DateOfRecognition { get; set; }
                /// <summary>
                /// DateOfRecognition is text like DateRegisterUS29A and is omitted on the same
                /// null-or-empty test.
                /// </summary>
                public bool ShouldSerializeDateOfRecognition()
                {
                    if (string.IsNullOrEmpty(DateOfRecognition))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// BooksOfAccMaintained has no ShouldSerialize method, so unlike its neighbours it
                /// is always written, as null when unset under default settings.
                /// </summary>
                public string BooksOfAccMaintained { get; set; }
                public string AccountsAudited { get; set; }
                /// <summary>
                /// AccountsAudited is dropped when null or empty, independently of whether
                /// AuditDetailsSchLA is set.
                /// </summary>
                public bool ShouldSerializeAccountsAudited()
                {
                    if (string.IsNullOrEmpty(AccountsAudited))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// A null AuditDetailsSchLA drops the whole nested object from the output. Once it
                /// is assigned, all eight of its string fields are written, null ones included,
                /// since none has a ShouldSerialize method.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetailsSchLAJson AuditDetailsSchLA { get; set; }
                public class AuditDetailsSchLAJson
                {
                    /// <summary>
                    /// DateOfAudit and AuditDate are both plain strings; neither is parsed, and
                    /// nothing ties one to the other.
                    /// </summary>
                    public string DateOfAudit { get; set; }
                    public string AuditorName { get; set; }
                    public string AuditorMemNo { get; set; }
                    public string AudFrmName { get; set; }
                    public string AudFrmRegNo { get; set; }
                    public string AudFrmPAN { get; set; }
                    public string AudFrmAadhaar { get; set; }
                    public string AuditDate { get; set; }
                }
                public string ReportUs29 { get; set; }
                /// <summary>
                /// ReportUs29 and SubmissionDate, below it, are omitted when null or empty.
                /// </summary>
                public bool ShouldSerializeReportUs29()
                {
                    if (string.IsNullOrEmpty(ReportUs29))
                        return false;
                    else
                        return true;
                }
                public string SubmissionDate { get; set; }
                public bool ShouldSerializeSubmissionDate()
                {
                    if (string.IsNullOrEmpty(SubmissionDate))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// VoluntaryContribution has no ShouldSerialize method and is written even when
                /// null, while the two electoral-bond strings after it are dropped when null or
                /// empty.
                /// </summary>
                public string VoluntaryContribution { get; set; }
                public string VoluntaryContributionElecBond { get; set; }
                public bool ShouldSerializeVoluntaryContributionElecBond()
                {
                    if (string.IsNullOrEmpty(VoluntaryContributionElecBond))
                        return false;
                    else
                        return true;
                }
                public string DonExceElectoralBond { get; set; }
                public bool ShouldSerializeDonExceElectoralBond()
                {
                    if (string.IsNullOrEmpty(DonExceElectoralBond))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// The five amounts are always written, 0 included, because in this class only
                /// string properties have ShouldSerialize methods. No member checks that the
                /// aggregates add up to TotVCReceived.
                /// </summary>
                public long TotVCReceived { get; set; }
                public long AggregateVCUpto20000 { get; set; }
                public long AggregateVC2000Cash { get; set; }
                public long AggregateVC2000OtherThanCash { get; set; }
                public long AggregateVCMoreThan20000 { get; set; }
            }

            //Schedule ET Json
            public class ScheduleETJson
            {
                /// <summary>
                /// In this class only AuditReportDate can be dropped when null or empty. These four
                /// strings and ReportAsPerRule17CA are written even when unset.
                /// </summary>
                public string BooksOfAccMaintained { get; set; }
                public string VoluntaryContribution { get; set; }
                public string RecordsMaintainedWithPAN { get; set; }
                public string AccountsAudited { get; set; }
                public string AuditReportDate { get; set; }
                /// <summary>
                /// This method applies the same null-or-empty rule used in ScheduleLAJson.
                /// </summary>
                public bool ShouldSerializeAuditReportDate()
                {
                    if (string.IsNullOrEmpty(AuditReportDate))
                        return false;
                    else
                        return true;
                }
                public string ReportAsPerRule17CA { get; set; }
                /// <summary>
                /// VoluntaryContributionDtls has no attribute, so an unassigned value is written as
                /// null rather than omitted.
                /// </summary>
                public VoluntaryContributionDtlsJson VoluntaryContributionDtls { get; set; }
                public class VoluntaryContributionDtlsJson
                {
                    public long OpeningBalance { get; set; }
                    public long VoluntaryContributionDuringYr { get; set; }
                    /// <summary>
                    /// TotalAfterVoluntaryContribution is not computed from OpeningBalance plus
                    /// VoluntaryContributionDuringYr. For example, 1000 and 400 give 1400 only if
                    /// the caller stores it.
                    /// </summary>
                    public long TotalAfterVoluntaryContribution { get; set; }
                    public long AmtDistToPoliticalParties { get; set; }
                    public long AmtSpentOnManagingAffairs { get; set; }
                    public long Total { get; set; }
                    public long TotAmtExeUndSec13B { get; set; }
                    /// <summary>
                    /// Total, TotAmtExeUndSec13B and ClosingBalance are all stored values; nothing
                    /// here checks them against the amounts above.
                    /// </summary>
                    public long ClosingBalance { get; set; }
                }
            }

            //Schedule VC Json
            public class ScheduleVCJson
            {
                public LocalJson Local { get; set; }
                public ForeignJson Foreign { get; set; }
                /// <summary>
                /// TotalContribution is stored as set, not summed from Local and Foreign.
                /// </summary>
                public long TotalContribution { get; set; }
                public AnonymousDonationsJson AnonymousDonations { get; set; }
                /// <summary>
                /// LocalJson and ForeignJson share three corpus keys but are separate types, so
                /// values move between them only by copying each field.
                /// </summary>
                public class LocalJson
                {
                    public long CorpusFundDonation { get; set; }
                    public long CorpusFundDonationUS80G2b { get; set; }
                    public long CorpusFundDonationOther80G2b { get; set; }
                    public long GrantsReceivedFormGovt { get; set; }
                    public long GrantsReceivedFromCompanie { get; set; }
                    public long OtherSpecificGrants { get; set; }
                    public long OtherDonation { get; set; }
                    public long TotalOtherThanCorpusFund { get; set; }
                    public long VoluntaryContribution { get; set; }
                }
                public class ForeignJson
                {
                    public long CorpusFundDonation { get; set; }
                    public long CorpusFundDonationUS80G2b { get; set; }
                    public long CorpusFundDonationOther80G2b { get; set; }
                    public long OtherThanCorpusFund { get; set; }
                    public long ForeignContribution { get; set; }
                    public string PurposeOfContribution { get; set; }
                    /// <summary>
                    /// PurposeOfContribution is the only property of ForeignJson that can be
                    /// omitted; the five amounts are always written, 0 included.
                    /// </summary>
                    public bool ShouldSerializePurposeOfContribution()
                    {
                        if (string.IsNullOrEmpty(PurposeOfContribution))
                            return false;
                        else
                            return true;
                    }

                }
                public class AnonymousDonationsJson
                {
                    /// <summary>
                    /// These three amounts are stored independently; AnonymousDonations115BBC is
                    /// not derived from the other two.
                    /// </summary>
                    public long AggregateAnonymousDonations { get; set; }
                    public long TotalDonationsReceived { get; set; }
                    public long AnonymousDonations115BBC { get; set; }
                }

            }

            //Schedule VDA Json
            public class ScheduleVDAJson
            {
                /// <summary>
                /// A null ScheduleVDADtls list drops its key, but TotIncBusiness and TotIncCapGain
                /// are still written, and no member sums them from the list entries.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                public long TotIncBusiness { get; set; }
                public long TotIncCapGain { get; set; }
                public class ScheduleVDADtlsJson
                {
                    /// <summary>
                    /// Both dates and HeadUndIncTaxed are free text with no parsing or validation.
                    /// </summary>
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    public string HeadUndIncTaxed { get; set; }
                    public long AcquisitionCost { get; set; }
                    public long ConsidReceived { get; set; }
                    /// <summary>
                    /// IncomeFromVDA is not computed from ConsidReceived minus AcquisitionCost. For
                    /// example, 1000 received against a cost of 600 gives 400 only if the caller
                    /// sets it.
                    /// </summary>
                    public long IncomeFromVDA { get; set; }
                }
            }

            //Schedule AI Json
            public class ScheduleAIJson
            {
                public long RecptMainObj { get; set; }
                public long RecptsIncidentalObj { get; set; }
                public long Rent { get; set; }
                public long Commission { get; set; }
                public long DividendIncome { get; set; }
                public long InterestIncome { get; set; }
                public long AgricultureIncome { get; set; }
                public long NetConsdrnTrnsfrCapAsst { get; set; }
                /// <summary>
                /// A null OthersInc omits the key. Once OthersInc is set, its OthersIncDtls list
                /// has no attribute and is written as null if left unassigned.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                public long PassThroughIncome { get; set; }
                public long TotalofOtherIncomes { get; set; }
                /// <summary>
                /// TotalofOtherIncomes and TotalofAggregateIncomes are stored totals; no member
                /// adds up the income lines above them.
                /// </summary>
                public long TotalofAggregateIncomes { get; set; }
                public class OthersIncJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlsJson
                    {
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }

            }

            //Schedule A Json
            public class ScheduleAJson
            {
                public AppTowExpTrstInstJson AppTowExpTrstInst { get; set; }
                public ExpNotAllowedApplicationJson ExpNotAllowedApplication { get; set; }
                public SrcRevCapApplctnJson SrcRevCapApplctn { get; set; }
                /// <summary>
                /// TotAmtAppDrngPrevYr and TotAmountAllowedApplication use CapRevTot2Json while the
                /// other properties use CapRevTotJson. Both have the same three keys, so the JSON
                /// looks the same, but the C# types cannot be assigned to each other.
                /// </summary>
                public CapRevTot2Json TotAmtAppDrngPrevYr { get; set; }
                public CapRevTotJson AmountNotPaidPY { get; set; }
                public CapRevTotJson AmountPaidPY { get; set; }
                public CapRevTot2Json TotAmountAllowedApplication { get; set; }
                public class AppTowExpTrstInstJson
                {
                    public CapRevTotJson OtherThanCorpus { get; set; }
                    public CapRevTotJson Religious { get; set; }
                    public CapRevTotJson ReliefOfPoor { get; set; }
                    public CapRevTotJson Educational { get; set; }
                    public CapRevTotJson Yoga { get; set; }
                    public CapRevTotJson MedicalRelief { get; set; }
                    public CapRevTotJson PreservationOfEnvrmnt { get; set; }
                    public CapRevTotJson PreservationOfMonumentsEtc { get; set; }
                    public CapRevTotJson GeneralPublicUtility { get; set; }
                    public CapRevTotJson AppCantBeSpecIdentAbov { get; set; }
                    public CapRevTotJson CostNewAssetUs11_1A { get; set; }
                    /// <summary>
                    /// TotalA1toA11 is a stored total; no member adds up the eleven CapRevTotJson
                    /// properties above it.
                    /// </summary>
                    public CapRevTot2Json TotalA1toA11 { get; set; }
                }
                public class ExpNotAllowedApplicationJson
                {
                    /// <summary>
                    /// TotExpNotAllowedApplication is stored as set and is not summed from the
                    /// eight disallowance entries that follow.
                    /// </summary>
                    public CapRevTot2Json TotExpNotAllowedApplication { get; set; }
                    public CapRevTotJson DonFormingPartCorpusFund { get; set; }
                    public CapRevTotJson DonationTowardsOtherThanCorpus { get; set; }
                    public CapRevTotJson DonationNotSameObject { get; set; }
                    public CapRevTotJson DonationOtherThanTrust { get; set; }
                    public CapRevTotJson ApplctnOutIndiaApprvlObtnd { get; set; }
                    public CapRevTotJson ApplctnOutIndiaApprvlNotObtnd { get; set; }
                    public CapRevTotJson AppliedBeyondObject { get; set; }
                    public CapRevTotJson AnyOthrDisallowableExpenditure { get; set; }
                }
                public class SrcRevCapApplctnJson
                {
                    public CapRevTot2Json TotSrcRevCapApplctn { get; set; }
                    public CapRevTotJson IncDerFrmPrprty { get; set; }
                    public CapRevTotJson IncAccumulatedEarlierYr { get; set; }
                    public CapRevTotJson IncDeemdPrcdngYr { get; set; }
                    public CapRevTotJson EarlierYrIncUpto15Per { get; set; }
                    public CapRevTotJson Corpus { get; set; }
                    public CapRevTotJson BorrowedFund { get; set; }
                    /// <summary>
                    /// A null OthersInc omits the key. This OthersIncJson is its own class,
                    /// separate from ScheduleAIJson.OthersIncJson; it adds a TotOthersInc total and
                    /// carries a revenue and a capital amount in each entry.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    public class OthersIncJson
                    {
                        public CapRevTotJson TotOthersInc { get; set; }
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string OthNatOfInc { get; set; }
                            public long OthRevAmount { get; set; }
                            public long OthCapAmount { get; set; }

                        }
                    }
                }
                /// <summary>
                /// Total is not computed. For example, Revenue 300 and Capital 200 give Total 500
                /// only if the caller sets it.
                /// </summary>
                public class CapRevTotJson
                {
                    public long Revenue { get; set; }
                    public long Capital { get; set; }
                    public long Total { get; set; }
                }
                /// <summary>
                /// This class has the same keys as CapRevTotJson, so it serializes identically. It
                /// is kept as a separate type for the total fields of ScheduleAJson.
                /// </summary>
                public class CapRevTot2Json
                {
                    public long Revenue { get; set; }
                    public long Capital { get; set; }
                    public long Total { get; set; }
                }

            }

            //Schedule I-E Json
            public class ScheduleIE_IJson
            {
                /// <summary>
                /// The three amounts are plain longs and are always written, 0 included.
                /// </summary>
                public long TotRcptVoluntaryContr { get; set; }
                public long AppIncTwrdsObjInstn { get; set; }
                public long AccmltnOfInc { get; set; }
            }

            // ScheduleIEII
            public class ScheduleIE_IIJson
            {
                public long TotRcptVoluntaryContr { get; set; }
                public long AppIncTwrdsObjInstn { get; set; }
                public long AccmltnOfInc { get; set; }
                /// <summary>
                /// AnyIncomeTaxable and the four head text fields are always written, while each
                /// matching long amount is dropped when it is zero.
                /// </summary>
                public string AnyIncomeTaxable { get; set; }
                public string HPIncome { get; set; }
                public long IncomeFromHP { get; set; }
                /// <summary>
                /// Newtonsoft omits IncomeFromHP when this returns false. The test is != 0, so a
                /// negative amount such as -500 is still written while 0 is dropped. On reading, a
                /// missing key gives 0 again, so the value survives a round trip.
                /// </summary>
                public bool ShouldSerializeIncomeFromHP()
                {
                    if (IncomeFromHP != 0)
                        return true;
                    else
                        return false;
                }
                public string BPIncome { get; set; }
                public long IncomeFromBP { get; set; }
                /// <summary>
                /// IncomeFromBP follows the same zero-is-omitted rule as IncomeFromHP.
                /// </summary>
                public bool ShouldSerializeIncomeFromBP()
                {
                    if (IncomeFromBP != 0)
                        return true;
                    else
                        return false;
                }
                public string CGIncome { get; set; }
                public long IncomeFromCG { get; set; }
                /// <summary>
                /// IncomeFromCG is likewise omitted only when exactly zero.
                /// </summary>
                public bool ShouldSerializeIncomeFromCG()
                {
                    if (IncomeFromCG != 0)
                        return true;
                    else
                        return false;
                }
                public string OSIncome { get; set; }
                public long IncomeFromOS { get; set; }
                /// <summary>
                /// IncomeFromOS is likewise omitted only when exactly zero; any other value,
                /// positive or negative, is written.
                /// </summary>
                public bool ShouldSerializeIncomeFromOS()
                {
                    if (IncomeFromOS != 0)
                        return true;
                    else
                        return false;
                }

            }

            // Schedule_IE_III
            public partial class ScheduleIE_IIIJson
            {
                public List<ScheduleIEIIIDtlsJson> ScheduleIEIIIDtls { get; set; }

                public partial class ScheduleIEIIIDtlsJson
                {
                    public string ObjectiveOfInstitution { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    /// <summary>
                    /// PremisesBuildingName is left out when null or empty, the same rule
                    /// ScheduleLAJson uses for its strings.
                    /// </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        if (string.IsNullOrEmpty(PremisesBuildingName))
                            return false;
                        else
                            return true;
                    }
                    public string RoadStreetPostOffice { get; set; }
                }
            }

            // ITR Schedule R
            public class ITRScheduleRJson
            {
                /// <summary>
                /// ReconcilliationElmntJson, ReconcilliationElmnt2Json and
                /// ReconcilliationElmnt3Json have the same three keys but are distinct types. The
                /// properties at the end of this class each use a different one, so values must be
                /// copied field by field to move between them.
                /// </summary>
                public class ReconcilliationElmntJson
                {
                    public long CorpOutOf80G2b { get; set; }
                    public long OthCorpReceived { get; set; }
                    public long CorpOthThan { get; set; }
                }
                public class ReasonsOfDiffJson
                {
                    /// <summary>
                    /// TotalReasonsOfDiff is stored alongside PurchFixedAsset, Depreciation and
                    /// AnyOthReason and is not summed from them.
                    /// </summary>
                    public ReconcilliationElmnt2Json TotalReasonsOfDiff { get; set; }
                    public ReconcilliationElmnt2Json PurchFixedAsset { get; set; }
                    public ReconcilliationElmnt2Json Depreciation { get; set; }
                    public ReconcilliationElmnt2Json AnyOthReason { get; set; }
                }
                public class ReconcilliationElmnt2Json
                {
                    public long CorpOutOf80G2b { get; set; }
                    public long OthCorpReceived { get; set; }
                    public long CorpOthThan { get; set; }
                }
                public class ReconcilliationElmnt3Json
                {
                    public long CorpOutOf80G2b { get; set; }
                    public long OthCorpReceived { get; set; }
                    public long CorpOthThan { get; set; }
                }

                /// <summary>
                /// Neither these three properties nor their classes have attributes or
                /// ShouldSerialize methods, so under default settings an unset object is written as
                /// null and every amount is written, 0 included.
                /// </summary>
                public ReconcilliationElmntJson ClosngBalSchJ { get; set; }
                public ReasonsOfDiffJson ReasonsOfDiff { get; set; }
                public ReconcilliationElmnt3Json ClosngBalBalSheet { get; set; }
            }
        }
    }
}

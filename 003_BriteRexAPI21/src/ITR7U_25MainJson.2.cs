/*
 * Declares nested data classes that Newtonsoft.Json maps to and from JSON, one class per section
 * or sub-section, with amounts held as long and flags, names and dates held as string. The classes
 * only hold values: every total, net and closing figure is a plain property that no code here
 * computes, so whatever fills the parts must also set the matching figure. Output is trimmed in
 * two ways. ShouldSerializeX methods, which Json.NET finds by naming convention, drop string
 * properties that are null or empty, and JsonProperty with NullValueHandling.Ignore drops null
 * lists and objects. Neither affects reading, where an absent key leaves a string or object null
 * and a long at 0.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7U_25MainJson
    {
        public partial class ITR7Json
        {
            public partial class ITRScheduleJJson
            {
                public partial class ScheduleJ_A2Json
                {
                    /// <summary>
                    /// Plain long values, so each is written even when 0 and reads as 0 when its
                    /// key is absent; no ShouldSerialize method or null handling applies to value
                    /// types here.
                    /// </summary>
                    public long TotLoanBorrow { get; set; }
                    public long TotAppliedPY { get; set; }
                    public long TotRepayment { get; set; }
                    public long TotTotRepOfLoan { get; set; }
                    public long TotClosingBlc { get; set; }

                    /// <summary>
                    /// One detail entry: its long fields are always written, and only FinacialYr
                    /// can drop out of the output.
                    /// </summary>
                    public class ScheduleJ_A2DtlsJson
                    {
                        public long OpeningBlc { get; set; }
                        public long LoanBorrow { get; set; }
                        public long AppliedPY { get; set; }
                        public long Repayment { get; set; }
                        public string FinacialYr { get; set; }
                        /// <summary>
                        /// Json.NET calls this by name before writing FinacialYr and leaves the key
                        /// out when it returns false. Both null and "" are left out, but a
                        /// whitespace string such as " " is written as it is. Reading JSON never
                        /// calls this method.
                        /// </summary>
                        public bool ShouldSerializeFinacialYr()
                        {
                            if (string.IsNullOrEmpty(FinacialYr))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// TotRepOfLoan and ClosingBlc are stored, not derived: nothing here
                        /// computes them from OpeningBlc, LoanBorrow, AppliedPY or Repayment, so
                        /// the caller keeps them consistent.
                        /// </summary>
                        public long TotRepOfLoan { get; set; }
                        public long ClosingBlc { get; set; }
                    }
                }
            }
            /// <summary>
            /// Groups SourcesOfFund and ApplicationOfFunds, each carrying its own total property
            /// that no code here fills or compares. Neither reference property has null handling,
            /// so under default serializer settings an unset one is written as null.
            /// </summary>
            public class PARTA_BSJson
            {
                /// <summary>
                /// SourcesOfFund
                /// </summary>
                public SourcesOfFundJson SourcesOfFund { get; set; }

                /// <summary>
                /// ApplicationOfFunds
                /// </summary>
                public ApplicationOfFundsJson ApplicationOfFunds { get; set; }


                /// <summary>
                /// ApplicationOfFundsJson.CurrentAssetsLoanAdv does not bind to this class: inside
                /// ApplicationOfFundsJson the name CurrentAssetsLoanAdvJson resolves to the class
                /// nested there, which hides this one. A change to the shape written under
                /// ApplicationOfFunds therefore has to go into that inner class.
                /// </summary>
                public class CurrentAssetsLoanAdvJson
                {

                    public CurrentAssetsJson CurrentAssets { get; set; }
                    public long LoansandAdvances { get; set; }
                    public long Total { get; set; }
                    public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions { get; set; }
                    /// <summary>
                    /// Total and NetCurrAssets are stored figures; the class does not derive them
                    /// from CurrentAssets, LoansandAdvances or CurrLiabilitiesProviosions.
                    /// </summary>
                    public long NetCurrAssets { get; set; }

                    /// <summary>
                    /// Same keys as the like-named class under
                    /// ApplicationOfFundsJson.CurrentAssetsLoanAdvJson, but a distinct C# type, so
                    /// an instance of one cannot be assigned to a property of the other without
                    /// copying field by field.
                    /// </summary>
                    public class CurrLiabilitiesProviosionsJson
                    {
                        public CurrLiabilityJson CurrLiability { get; set; }
                        public long Provisions { get; set; }
                        public long TotCurrLiabilitiesandprovisions { get; set; }

                        public class CurrLiabilityJson
                        {
                            public long SundryCreditor { get; set; }
                            public long OtherPayable { get; set; }
                            public long TotalCurrLiabilitiesProviosions { get; set; }
                        }

                    }

                    /// <summary>
                    /// Carries the same five keys as the inner CurrentAssetsJson under
                    /// ApplicationOfFundsJson, declared in a different order; it is still a
                    /// separate type.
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
                            public long TotCashNCashEquivalents { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Holds FixedAsset and CurrentAssetsLoanAdv as nested objects beside flat long
                /// amounts. TotalApplicationOfFunds is stored and is not summed from the other
                /// members.
                /// </summary>
                public class ApplicationOfFundsJson
                {
                    public FixedAssetJson FixedAsset { get; set; }
                    public long Investements { get; set; }
                    /// <summary>
                    /// Binds to the CurrentAssetsLoanAdvJson nested just below in this class, not
                    /// to the like-named class in PARTA_BSJson, because C# looks up a nested type
                    /// name in the innermost enclosing class first.
                    /// </summary>
                    public CurrentAssetsLoanAdvJson CurrentAssetsLoanAdv { get; set; }
                    public long AccBalAnyOthRes { get; set; }
                    public long TotalApplicationOfFunds { get; set; }
                    /// <summary>
                    /// Both long amounts are always written, including when 0.
                    /// </summary>
                    public long OutOf5InvModesUS11_5 { get; set; }
                    public long OutOf5InvModesOthUS11_5 { get; set; }

                    /// <summary>
                    /// The type the CurrentAssetsLoanAdv property above actually uses; its nested
                    /// classes are likewise separate types from the outer ones of the same names.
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
                                public long TotalCurrLiabilitiesProviosions { get; set; }

                            }

                        }

                        /// <summary>
                        /// CashNCashEquivalents is a reference with no null handling, so an unset
                        /// one is written as null under default settings, while the long fields
                        /// beside it are written as 0.
                        /// </summary>
                        public class CurrentAssetsJson
                        {

                            public long Inventory { get; set; }
                            public long SundryDebtor { get; set; }
                            public CashNCashEquivalentsJson CashNCashEquivalents { get; set; }
                            public long OtherCurrAssets { get; set; }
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

                    /// <summary>
                    /// NetBlock is stored beside GrossBlock and Depreciation rather than derived:
                    /// with GrossBlock 1000 and Depreciation 200, a new instance still holds
                    /// NetBlock 0 until a caller sets it to 800.
                    /// </summary>
                    public class FixedAssetJson
                    {
                        public long GrossBlock { get; set; }
                        public long Depreciation { get; set; }
                        public long NetBlock { get; set; }

                    }
                }

                /// <summary>
                /// Holds OwnFund and LongTermBorrowings as nested objects next to flat longs;
                /// TotSourceFund is not summed from them here.
                /// </summary>
                public class SourcesOfFundJson
                {

                    public OwnFundJson OwnFund { get; set; }
                    public LongTermBorrowingsJson LongTermBorrowings { get; set; }
                    public long Advances { get; set; }
                    public long TotSourceFund { get; set; }

                    public class OwnFundJson
                    {
                        public long Corpus80G { get; set; }
                        public long OtherCorpus { get; set; }
                        public long AccumulatedInc { get; set; }
                        public long AccumulatedIncUS10_11 { get; set; }
                        public long BalDeemedInc { get; set; }
                        /// <summary>
                        /// A null list is left out of the output entirely, but an empty list is not
                        /// null and is still written as []. On reading, an absent key leaves the
                        /// list null, so code that loops over it must check for null first.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherReserveAmountJson> OtherReserve { get; set; }

                        /// <summary>
                        /// Nature has no ShouldSerialize method, so a null Nature is written as
                        /// null under default serializer settings.
                        /// </summary>
                        public class OtherReserveAmountJson
                        {
                            public string Nature { get; set; }
                            public long Amount { get; set; }

                        }
                        /// <summary>
                        /// Nothing here sums OtherReserve into TotalOtherReserve: with entries of
                        /// Amount 40 and 60, TotalOtherReserve keeps whatever value the caller
                        /// assigned, 0 by default.
                        /// </summary>
                        public long TotalOtherReserve { get; set; }
                        public long TotalFund { get; set; }
                    }

                    /// <summary>
                    /// TotalLoanFund is stored, not computed from SecuredLoan and UnSecuredLoan.
                    /// </summary>
                    public class LongTermBorrowingsJson
                    {
                        public long SecuredLoan { get; set; }
                        public long UnSecuredLoan { get; set; }
                        public long TotalLoanFund { get; set; }
                    }
                }
            }

            /// <summary>
            /// Each of the three properties is typed with a different class, although all three
            /// classes carry the same three long keys, so the JSON looks alike while C# keeps the
            /// types apart.
            /// </summary>
            public class ITRScheduleRJson
            {
                public ReconcilliationElmntJson ClosngBalSchJ { get; set; }
                public ReasonsOfDiffJson ReasonsOfDiff { get; set; }
                public ReconcilliationElmnt3Json ClosngBalBalSheet { get; set; }

                public class ReconcilliationElmntJson
                {
                    public long CorpOutOf80G2b { get; set; }
                    public long OthCorpReceived { get; set; }
                    public long CorpOthThan { get; set; }
                }
                /// <summary>
                /// All four members share ReconcilliationElmnt2Json, so one can be assigned from
                /// another; TotalReasonsOfDiff is stored and is not summed from the other three.
                /// </summary>
                public class ReasonsOfDiffJson
                {

                    public ReconcilliationElmnt2Json TotalReasonsOfDiff { get; set; }
                    public ReconcilliationElmnt2Json PurchFixedAsset { get; set; }
                    public ReconcilliationElmnt2Json Depreciation { get; set; }
                    public ReconcilliationElmnt2Json AnyOthReason { get; set; }
                }

                /// <summary>
                /// Same keys as ReconcilliationElmntJson and ReconcilliationElmnt3Json, yet not
                /// assignable to either without copying the three fields.
                /// </summary>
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
            }
            /// <summary>
            /// Each row's date fields are plain strings written as given; the class parses no date
            /// and checks no format.
            /// </summary>
            public class ScheduleVDAJson
            {
                /// <summary>
                /// A null list drops the ScheduleVDADtls key from the output; an empty list is
                /// still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                /// <summary>
                /// Both totals are stored longs that nothing here adds up from the rows.
                /// </summary>
                public long TotIncBusiness { get; set; }
                public long TotIncCapGain { get; set; }

                public class ScheduleVDADtlsJson
                {
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    public string HeadUndIncTaxed { get; set; }
                    public long AcquisitionCost { get; set; }
                    public long ConsidReceived { get; set; }
                    /// <summary>
                    /// IncomeFromVDA is stored, not computed here from AcquisitionCost or
                    /// ConsidReceived.
                    /// </summary>
                    public long IncomeFromVDA { get; set; }
                }

                
            }

            /// <summary>
            /// Most string members are paired with a ShouldSerialize method that drops them when
            /// null or empty; BooksOfAccMaintained and VoluntaryContribution have none and are
            /// always written.
            /// </summary>
            public class ScheduleLAJson
            {
                public string RegisterUS29A { get; set; }
                /// <summary>
                /// Same rule as the other ShouldSerialize methods: null or "" leaves RegisterUS29A
                /// out, any other value, whitespace included, is written.
                /// </summary>
                public bool ShouldSerializeRegisterUS29A()
                {
                    if (string.IsNullOrEmpty(RegisterUS29A))
                        return false;
                    else
                        return true;
                }
                public string RegisterNum { get; set; }
                public bool ShouldSerializeRegisterNum()
                {
                    if (string.IsNullOrEmpty(RegisterNum))
                        return false;
                    else
                        return true;
                }
                public string DateRegisterUS29A { get; set; }
                public bool ShouldSerializeDateRegisterUS29A()
                {
                    if (string.IsNullOrEmpty(DateRegisterUS29A))
                        return false;
                    else
                        return true;
                }
                public string RecognizedByECI { get; set; }
                public bool ShouldSerializeRecognizedByECI()
                {
                    if (string.IsNullOrEmpty(RecognizedByECI))
                        return false;
                    else
                        return true;
                }
                public string DateOfRecognition { get; set; }
                public bool ShouldSerializeDateOfRecognition()
                {
                    if (string.IsNullOrEmpty(DateOfRecognition))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// BooksOfAccMaintained has no ShouldSerialize method, unlike the strings around
                /// it, so it is written even when null (as null under default settings) or "" (as
                /// an empty string).
                /// </summary>
                public string BooksOfAccMaintained { get; set; }
                public string AccountsAudited { get; set; }
                public bool ShouldSerializeAccountsAudited()
                {
                    if (string.IsNullOrEmpty(AccountsAudited))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// The whole audit object is left out when null. When it is present, all eight of
                /// its strings are written, nulls included, because none of them has its own
                /// filter.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetailsSchLAJson AuditDetailsSchLA { get; set; }

                public class AuditDetailsSchLAJson
                {
                    public string DateOfAudit { get; set; }
                    public string AuditorName { get; set; }
                    public string AuditorMemNo { get; set; }
                    public string AudFrmName { get; set; }
                    public string AudFrmRegNo { get; set; }
                    public string AudFrmPAN { get; set; }
                    public string AudFrmAadhaar { get; set; }
                    public string AuditDate { get; set; }
                }
                /// <summary>
                /// ReportUs29 and SubmissionDate are each dropped only when null or empty.
                /// </summary>
                public string ReportUs29 { get; set; }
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
                /// VoluntaryContribution has no ShouldSerialize method and is always written;
                /// VoluntaryContributionElecBond just below is filtered.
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
                /// These five longs are always written and nothing here checks that the aggregates
                /// add up to TotVCReceived.
                /// </summary>
                public long TotVCReceived { get; set; }
                public long AggregateVCUpto20000 { get; set; }
                public long AggregateVC2000Cash { get; set; }
                public long AggregateVC2000OtherThanCash { get; set; }
                public long AggregateVCMoreThan20000 { get; set; }
            }

            /// <summary>
            /// Only AuditReportDate is filtered out when null or empty; the other four strings are
            /// always written, and VoluntaryContributionDtls is written as null when unset.
            /// </summary>
            public class ScheduleETJson
            {
                public string BooksOfAccMaintained { get; set; }
                public string VoluntaryContribution { get; set; }
                public string RecordsMaintainedWithPAN { get; set; }
                public string AccountsAudited { get; set; }

                public string AuditReportDate { get; set; }
                /// <summary>
                /// Leaves AuditReportDate out of the JSON when it is null or "", so that key is
                /// absent rather than empty in the output.
                /// </summary>
                public bool ShouldSerializeAuditReportDate()
                {
                    if (string.IsNullOrEmpty(AuditReportDate))
                        return false;
                    else
                        return true;
                }

                public string ReportAsPerRule17CA { get; set; }

                public VoluntaryContributionDtlsJson VoluntaryContributionDtls { get; set; }

                /// <summary>
                /// All eight amounts are stored; Total, TotalAfterVoluntaryContribution and
                /// ClosingBalance are not computed from the others here.
                /// </summary>
                public class VoluntaryContributionDtlsJson
                {
                    public long OpeningBalance { get; set; }
                    public long VoluntaryContributionDuringYr { get; set; }
                    public long TotalAfterVoluntaryContribution { get; set; }
                    public long AmtDistToPoliticalParties { get; set; }
                    public long AmtSpentOnManagingAffairs { get; set; }
                    public long Total { get; set; }
                    public long TotAmtExeUndSec13B { get; set; }
                    public long ClosingBalance { get; set; }
                }

               
            }

            /// <summary>
            /// Local, Foreign and AnonymousDonations are references with no null handling, so an
            /// unset one is written as null; TotalContribution is not summed from them.
            /// </summary>
            public class ScheduleVCJson
            {
                public LocalJson Local { get; set; }

                public ForeignJson Foreign { get; set; }
                public long TotalContribution { get; set; }
                public AnonymousDonationsJson AnonymousDonations { get; set; }

                /// <summary>
                /// Nine long amounts, always written; the two totals among them are stored values.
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
                    /// PurposeOfContribution is the only member of ForeignJson that can drop out;
                    /// the five longs above it are always written.
                    /// </summary>
                    public bool ShouldSerializePurposeOfContribution()
                    {
                        if (string.IsNullOrEmpty(PurposeOfContribution))
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// Four stored amounts; no relation between them is enforced here.
                /// </summary>
                public class AnonymousDonationsJson
                {
                    public long AggregateAnonymousDonations { get; set; }
                    public long TotalDonationsReceived { get; set; }
                    public long AnonymousDonations115BBC { get; set; }
                    public long AnonymousDonationsOthr115BBC { get; set; }
                }
            }

            /// <summary>
            /// Flat long amounts plus an optional OthersInc group; TotalofOtherIncomes and
            /// TotalofAggregateIncomes are stored, not added up here.
            /// </summary>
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
                /// OthersInc is left out when null. When it is present, its OthersIncDtls list has
                /// no null handling, so a null list inside is written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }

                public class OthersIncJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                    /// <summary>
                    /// One named extra income entry holding a single amount; Json.NET writes a null
                    /// OthNatOfInc as null under default settings.
                    /// </summary>
                    public class OthersIncDtlsJson
                    {
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }
                public long PassThroughIncome { get; set; }
                public long TotalofOtherIncomes { get; set; }
                public long TotalofAggregateIncomes { get; set; }
            }
            /// <summary>
            /// Every amount in this schedule is a Revenue, Capital and Total triple held in
            /// CapRevTotJson or CapRevTot2Json; no code here adds any of them up.
            /// </summary>
            public class ScheduleAJson
            {
                public AppTowExpTrstInstJson AppTowExpTrstInst { get; set; }
                public ExpNotAllowedApplicationJson ExpNotAllowedApplication { get; set; }

                public SrcRevCapApplctnJson SrcRevCapApplctn { get; set; }
                /// <summary>
                /// TotAmtAppDrngPrevYr and TotAmountAllowedApplication use CapRevTot2Json, while
                /// AmountNotPaidPY and AmountPaidPY use CapRevTotJson.
                /// </summary>
                public CapRevTot2Json TotAmtAppDrngPrevYr { get; set; }
                public CapRevTotJson AmountNotPaidPY { get; set; }
                public CapRevTotJson AmountPaidPY { get; set; }
                public CapRevTot2Json TotAmountAllowedApplication { get; set; }

                public class AppTowExpTrstInstJson
                {
                    public CapRevTotJson OtherThanCorpus { get; set; }
                    public CapRevTotJson OtherThanCorpus85 { get; set; }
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
                    /// TotalA1toA11 uses CapRevTot2Json while the items above use CapRevTotJson, so
                    /// both write the same keys but cannot be assigned to each other.
                    /// </summary>
                    public CapRevTot2Json TotalA1toA11 { get; set; }

                }

                public class ExpNotAllowedApplicationJson
                {
                    /// <summary>
                    /// The total here is a separate stored triple; it is not derived from the eight
                    /// members below it.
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
                    /// Inside SrcRevCapApplctnJson, OthersIncJson resolves to the nested class just
                    /// below, not to ScheduleAIJson.OthersIncJson; this one keeps separate revenue
                    /// and capital amounts per entry. A null OthersInc is left out of the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                   

                    public class OthersIncJson
                    {
                        public CapRevTotJson TotOthersInc { get; set; }
                        /// <summary>
                        /// Unlike the OthersInc property, this list has no null handling and is
                        /// written as null when unset.
                        /// </summary>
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
                /// Total is a stored field, not Revenue plus Capital: with Revenue 300 and Capital
                /// 200 it stays 0 until the caller sets it to 500.
                /// </summary>
                public class CapRevTotJson
                {
                    public long Revenue { get; set; }
                    public long Capital { get; set; }
                    public long Total { get; set; }
                }

                /// <summary>
                /// Writes the same three keys as CapRevTotJson; being a separate type, a value of
                /// one cannot be assigned where the other is declared.
                /// </summary>
                public class CapRevTot2Json
                {
                    public long Revenue { get; set; }
                    public long Capital { get; set; }
                    public long  Total { get; set; }
                }
            }

            /// <summary>
            /// Three long amounts, always written and never null-filtered.
            /// </summary>
            public class ScheduleIE_IJson
            {
                public long TotRcptVoluntaryContr { get; set; }


                public long AppIncTwrdsObjInstn { get; set; }
                public long AccmltnOfInc { get; set; }
            }
            /// <summary>
            /// Holds the same three amounts as ScheduleIE_IJson plus income strings; a
            /// ScheduleIE_IJson cannot be assigned here without copying fields.
            /// </summary>
            public class ScheduleIE_IIJson
            {
                public long TotRcptVoluntaryContr { get; set; }


                public long AppIncTwrdsObjInstn { get; set; }
                public long AccmltnOfInc { get; set; }
                /// <summary>
                /// AnyIncomeTaxable has no ShouldSerialize method and is always written, while the
                /// four income strings below are dropped when null or empty.
                /// </summary>
                public string AnyIncomeTaxable { get; set; }
                public string HPIncome { get; set; }
                /// <summary>
                /// With HPIncome null or "", Json.NET omits the key; with any other value,
                /// including " ", it writes it.
                /// </summary>
                public bool ShouldSerializeHPIncome()
                {
                    if (string.IsNullOrEmpty(HPIncome))
                        return false;
                    else
                        return true;
                }
                public string BPIncome { get; set; }
                public bool ShouldSerializeBPIncome()
                {
                    if (string.IsNullOrEmpty(BPIncome))
                        return false;
                    else
                        return true;
                }
                public string CGIncome { get; set; }
                public bool ShouldSerializeCGIncome()
                {
                    if (string.IsNullOrEmpty(CGIncome))
                        return false;
                    else
                        return true;
                }
                public string OSIncome { get; set; }
                public bool ShouldSerializeOSIncome()
                {
                    if (string.IsNullOrEmpty(OSIncome))
                        return false;
                    else
                        return true;
                }
            }
        }
    }
}

/*
 * Defines a tree of plain data classes that Newtonsoft.Json turns into nested JSON objects and
 * back, with one nested class per JSON object and one property per key. Nothing here computes or
 * checks values: every total, net figure and date is a settable property that the caller must
 * fill, and amounts are whole numbers held as long. Two mechanisms control what reaches the JSON.
 * Properties tagged with NullValueHandling.Ignore are dropped when null, and public
 * ShouldSerializeX methods, which the serializer finds by name, drop a property when its string is
 * null or empty or its number is zero. Nested object properties start out null, so a caller must
 * create each child object before setting its members.
 */
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7_23MainJson
    {
        public partial class ITR7Json
        {
            #region PART A BS
            public partial class PARTA_BSJson
            {
                /// <summary>
                /// Groups the fixed-asset block, investments, current items and the overall total.
                /// No total here is derived from its parts, so GrossBlock, Depreciation and
                /// NetBlock hold whatever the caller stores, even if they disagree.
                /// </summary>
                public class ApplicationOfFundsJson
                {
                    public class FixedAssetJson
                    {
                        public long GrossBlock { get; set; }
                        public long Depreciation { get; set; }
                        public long NetBlock { get; set; }
                    }
                    /// <summary>
                    /// Null until assigned. It has no Ignore attribute, so whether a null is
                    /// written as null or left out depends on the serializer settings in use; the
                    /// same applies to every untagged object or string property in this tree.
                    /// </summary>
                    public FixedAssetJson FixedAsset { get; set; }
                    public long Investements { get; set; }
                    public class CurrentAssetsLoanAdvJson
                    {
                        public class CurrentAssetsJson
                        {
                            public long Inventory { get; set; }
                            public long SundryDebtor { get; set; }
                            public class CashNCashEquivalentsJson
                            {
                                public long BalWithBanks { get; set; }
                                public long CashInHand { get; set; }
                                public long Others { get; set; }
                                /// <summary>
                                /// Stored as given rather than summed: with BalWithBanks 100,
                                /// CashInHand 20 and Others 5, this still reads 0 unless the caller
                                /// also sets it.
                                /// </summary>
                                public long TotCashNCashEquivalents { get; set; }
                            }
                            public CashNCashEquivalentsJson CashNCashEquivalents { get; set; }
                            public long OtherCurrAssets { get; set; }
                            public long TotCurrAssets { get; set; }
                        }
                        public CurrentAssetsJson CurrentAssets { get; set; }
                        public long LoansandAdvances { get; set; }
                        public long Total { get; set; }
                        /// <summary>
                        /// TotalCurrLiabilitiesProviosions lives inside CurrLiabilityJson, while
                        /// TotCurrLiabilitiesandprovisions lives one level up on this class, so the
                        /// two keys land at different depths in the JSON.
                        /// </summary>
                        public class CurrLiabilitiesProviosionsJson
                        {
                            public class CurrLiabilityJson
                            {
                                public long SundryCreditor { get; set; }
                                public long OtherPayable { get; set; }
                                public long TotalCurrLiabilitiesProviosions { get; set; }
                            }
                            public CurrLiabilityJson CurrLiability { get; set; }
                            public long Provisions { get; set; }
                            public long TotCurrLiabilitiesandprovisions { get; set; }
                        }
                        public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions { get; set; }
                        /// <summary>
                        /// A plain value with no link to Total or to CurrLiabilitiesProviosions;
                        /// whatever the caller stores is written unchanged.
                        /// </summary>
                        public long NetCurrAssets { get; set; }
                    }
                    public CurrentAssetsLoanAdvJson CurrentAssetsLoanAdv { get; set; }
                    public long AccBalAnyOthRes { get; set; }
                    public long TotalApplicationOfFunds { get; set; }
                    /// <summary>
                    /// Both longs default to 0 and have no ShouldSerialize method, so they are
                    /// written as 0 even when never set, like every unconditional long in this
                    /// tree.
                    /// </summary>
                    public long OutOf5InvModesUS11_5 { get; set; }
                    public long OutOf5InvModesOthUS11_5 { get; set; }
                }
                public class SourcesOfFundJson
                {
                    public class OwnFundJson
                    {
                        public long Corpus80G { get; set; }
                        public long OtherCorpus { get; set; }
                        public long AccumulatedInc { get; set; }
                        public long AccumulatedIncUS10_11 { get; set; }
                        public long BalDeemedInc { get; set; }
                        /// <summary>
                        /// Element type of the OtherReserve list; Nature has no ShouldSerialize
                        /// method, so an entry with no Nature is written with a null Nature under
                        /// default settings.
                        /// </summary>
                        public class OtherReserveAmountJson
                        {
                            public string Nature { get; set; }
                            public long Amount { get; set; }
                        }
                        /// <summary>
                        /// The attribute drops the OtherReserve key when the list is null, whatever
                        /// the global settings. An empty list is not null and is written as [].
                        /// TotalOtherReserve below is not computed from the entries.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<OtherReserveAmountJson> OtherReserve { get; set; }
                        public long TotalOtherReserve { get; set; }
                        public long TotalFund { get; set; }
                    }
                    public OwnFundJson OwnFund { get; set; }
                    public class LongTermBorrowingsJson
                    {
                        public long SecuredLoan { get; set; }
                        public long UnSecuredLoan { get; set; }
                        public long TotalLoanFund { get; set; }
                    }
                    public LongTermBorrowingsJson LongTermBorrowings { get; set; }
                    public long Advances { get; set; }
                    public long TotSourceFund { get; set; }
                }
            }
            #endregion
            /// <summary>
            /// ClosngBalSchJ, each ReasonsOfDiff entry and ClosngBalBalSheet carry the same three
            /// long keys but use three distinct classes. A value of one type cannot be assigned to
            /// another's property, so copying between them has to go field by field.
            /// </summary>
            public class ITRScheduleRJson
            {
                public class ReconcilliationElmntJson
                {
                    public long CorpOutOf80G2b { get; set; }
                    public long OthCorpReceived { get; set; }
                    public long CorpOthThan { get; set; }
                }

                public ReconcilliationElmntJson ClosngBalSchJ { get; set; }
                /// <summary>
                /// Each of the four reasons is its own ReconcilliationElmnt2Json object, null until
                /// created, and TotalReasonsOfDiff is not summed from the other three.
                /// </summary>
                public class ReasonsOfDiffJson
                {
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
                public ReasonsOfDiffJson ReasonsOfDiff { get; set; }
                public class ReconcilliationElmnt3Json
                {
                    public long CorpOutOf80G2b { get; set; }
                    public long OthCorpReceived { get; set; }
                    public long CorpOthThan { get; set; }
                }
                public ReconcilliationElmnt3Json ClosngBalBalSheet { get; set; }
            }

            public class ScheduleVDAJson
            {
                public class ScheduleVDADtlsJson
                {
                    /// <summary>
                    /// Both dates are plain strings, so their format is whatever the caller
                    /// supplies; nothing here parses them or checks that transfer follows
                    /// acquisition.
                    /// </summary>
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    public string HeadUndIncTaxed { get; set; }
                    public long AcquisitionCost { get; set; }
                    public long ConsidReceived { get; set; }
                    public long IncomeFromVDA { get; set; }
                }

                /// <summary>
                /// The list key is omitted when null, and an empty list is written as [].
                /// TotIncBusiness and TotIncCapGain below are not totalled from the entries'
                /// IncomeFromVDA.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                public long TotIncBusiness { get; set; }
                public long TotIncCapGain { get; set; }
            }
            /// <summary>
            /// Most strings here pair with a ShouldSerializeX method, so a blank answer disappears
            /// from the output. BooksOfAccMaintained and VoluntaryContribution have no such method
            /// and follow the serializer's ordinary null handling.
            /// </summary>
            public class ScheduleLAJson
            {
                public string RegisterUS29A { get; set; }
                /// <summary>
                /// Newtonsoft.Json calls this by name before writing RegisterUS29A. Null or ""
                /// returns false and the key is omitted, while " " (one space) is not empty and is
                /// written as is. Renaming the property without renaming this method silently ends
                /// the pairing. Reading is not affected: an absent key leaves the property null.
                /// </summary>
                public bool ShouldSerializeRegisterUS29A()
                {
                    if (String.IsNullOrEmpty(RegisterUS29A))
                        return false;
                    return true;
                }
                public string RegisterNum { get; set; }
                /// <summary>
                /// Same null-or-empty test for RegisterNum; every other ShouldSerialize method on a
                /// string in this class uses the identical check.
                /// </summary>
                public bool ShouldSerializeRegisterNum()
                {
                    if (String.IsNullOrEmpty(RegisterNum))
                        return false;
                    return true;
                }
                public string DateRegisterUS29A { get; set; }
                public bool ShouldSerializeDateRegisterUS29A()
                {
                    if (String.IsNullOrEmpty(DateRegisterUS29A))
                        return false;
                    return true;
                }
                public string RecognizedByECI { get; set; }
                public bool ShouldSerializeRecognizedByECI()
                {
                    if (String.IsNullOrEmpty(RecognizedByECI))
                        return false;
                    return true;
                }
                public string DateOfRecognition { get; set; }
                public bool ShouldSerializeDateOfRecognition()
                {
                    if (String.IsNullOrEmpty(DateOfRecognition))
                        return false;
                    return true;
                }
                public string BooksOfAccMaintained { get; set; }
                public string AccountsAudited { get; set; }
                public bool ShouldSerializeAccountsAudited()
                {
                    if (String.IsNullOrEmpty(AccountsAudited))
                        return false;
                    return true;
                }
                /// <summary>
                /// DateOfAudit and AuditDate are separate strings with no link between them, and
                /// none of these members has a ShouldSerialize method.
                /// </summary>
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
                /// A null AuditDetailsSchLA drops the whole key. An instance created but left empty
                /// is still written, with each member null under default settings.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AuditDetailsSchLAJson AuditDetailsSchLA { get; set; }
                public string ReportUs29 { get; set; }
                public bool ShouldSerializeReportUs29()
                {
                    if (String.IsNullOrEmpty(ReportUs29))
                        return false;
                    return true;
                }
                public string SubmissionDate { get; set; }
                public bool ShouldSerializeSubmissionDate()
                {
                    if (String.IsNullOrEmpty(SubmissionDate))
                        return false;
                    return true;
                }
                public string VoluntaryContribution { get; set; }
                public string VoluntaryContributionElecBond { get; set; }
                public bool ShouldSerializeVoluntaryContributionElecBond()
                {
                    if (String.IsNullOrEmpty(VoluntaryContributionElecBond))
                        return false;
                    return true;
                }
                public string DonExceElectoralBond { get; set; }
                public bool ShouldSerializeDonExceElectoralBond()
                {
                    if (String.IsNullOrEmpty(DonExceElectoralBond))
                        return false;
                    return true;
                }
                /// <summary>
                /// The five VC amounts are independent longs, each written as 0 when unset; nothing
                /// checks that the aggregates add up to TotVCReceived.
                /// </summary>
                public long TotVCReceived { get; set; }
                public long AggregateVCUpto20000 { get; set; }
                public long AggregateVC2000Cash { get; set; }
                public long AggregateVC2000OtherThanCash { get; set; }
                public long AggregateVCMoreThan20000 { get; set; }
            }

            /// <summary>
            /// Only AuditReportDate is written conditionally. The other four strings and
            /// VoluntaryContributionDtls follow the serializer's ordinary null handling.
            /// </summary>
            public class ScheduleETJson
            {
                /// <summary>
                /// OpeningBalance, TotalAfterVoluntaryContribution, Total and ClosingBalance are
                /// stored independently, so none is derived from the others here.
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

                public string BooksOfAccMaintained { get; set; }
                public string VoluntaryContribution { get; set; }
                public string RecordsMaintainedWithPAN { get; set; }
                public string AccountsAudited { get; set; }
                public string AuditReportDate { get; set; }
                public bool ShouldSerializeAuditReportDate()
                {
                    if (String.IsNullOrEmpty(AuditReportDate))
                        return false;
                    return true;
                }
                public string ReportAsPerRule17CA { get; set; }
                public VoluntaryContributionDtlsJson VoluntaryContributionDtls { get; set; }
            }

            /// <summary>
            /// Local and Foreign are separate classes that share the three corpus keys but differ
            /// in the rest, so one cannot stand in for the other.
            /// </summary>
            public class ScheduleVCJson
            {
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
                public LocalJson Local { get; set; }
                public class ForeignJson
                {
                    public long CorpusFundDonation { get; set; }
                    public long CorpusFundDonationUS80G2b { get; set; }
                    public long CorpusFundDonationOther80G2b { get; set; }
                    public long OtherThanCorpusFund { get; set; }
                    public long ForeignContribution { get; set; }
                    public string PurposeOfContribution { get; set; }
                    /// <summary>
                    /// Keeps PurposeOfContribution out of the Foreign object when it is null or
                    /// empty, while the long amounts beside it are always written.
                    /// </summary>
                    public bool ShouldSerializePurposeOfContribution()
                    {
                        if (string.IsNullOrEmpty(PurposeOfContribution))
                            return false;
                        return true;
                    }
                }
                public ForeignJson Foreign { get; set; }
                /// <summary>
                /// TotalContribution sits on ScheduleVCJson itself, outside Local and Foreign, and
                /// is not summed from either.
                /// </summary>
                public long TotalContribution { get; set; }
                public class AnonymousDonationsJson
                {
                    public long AggregateAnonymousDonations { get; set; }
                    public long TotalDonationsReceived { get; set; }
                    public long AnonymousDonations115BBC { get; set; }
                }
                public AnonymousDonationsJson AnonymousDonations { get; set; }
            }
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
                public class OthersIncJson
                {
                    public class OthersIncDtlsJson
                    {
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                }
                /// <summary>
                /// A null OthersInc drops the whole key. A non-null OthersInc whose OthersIncDtls
                /// list is null still writes that list under default settings, because the inner
                /// list has no Ignore attribute. This OthersIncJson is a different type from the
                /// one under SrcRevCapApplctnJson, which splits OthAmount into revenue and capital
                /// parts.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                public long PassThroughIncome { get; set; }
                public long TotalofOtherIncomes { get; set; }
                public long TotalofAggregateIncomes { get; set; }
            }
            /// <summary>
            /// Every line is a Revenue/Capital/Total triple, and Total is a separate stored value:
            /// after setting Revenue 300 and Capital 200, Total still reads 0.
            /// </summary>
            public class ScheduleAJson
            {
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
                    public CapRevTot2Json TotalA1toA11 { get; set; }
                }
                public AppTowExpTrstInstJson AppTowExpTrstInst { get; set; }
                public class ExpNotAllowedApplicationJson
                {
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
                public ExpNotAllowedApplicationJson ExpNotAllowedApplication { get; set; }
                public class SrcRevCapApplctnJson
                {
                    public CapRevTot2Json TotSrcRevCapApplctn { get; set; }
                    public CapRevTotJson IncDerFrmPrprty { get; set; }
                    public CapRevTotJson IncAccumulatedEarlierYr { get; set; }
                    public CapRevTotJson IncDeemdPrcdngYr { get; set; }
                    public CapRevTotJson EarlierYrIncUpto15Per { get; set; }
                    public CapRevTotJson Corpus { get; set; }
                    public CapRevTotJson BorrowedFund { get; set; }
                    public class OthersIncJson
                    {
                        public CapRevTotJson TotOthersInc { get; set; }
                        /// <summary>
                        /// The element type is written as OthersIncJson.OthersIncDtlsJson. Inside
                        /// this class, that resolves to the nested class declared just below, not
                        /// to the one under ScheduleAIJson.
                        /// </summary>
                        public List<OthersIncJson.OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string OthNatOfInc { get; set; }
                            public long OthRevAmount { get; set; }
                            public long OthCapAmount { get; set; }
                        }
                    }
                    /// <summary>
                    /// A null OthersInc drops the key from SrcRevCapApplctn, and TotOthersInc is
                    /// not recomputed from the list entries.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                }
                public SrcRevCapApplctnJson SrcRevCapApplctn { get; set; }
                /// <summary>
                /// Summary lines use CapRevTot2Json and item lines use CapRevTotJson. The two have
                /// the same members but are distinct types, so an item object cannot be assigned to
                /// a summary property without copying its fields.
                /// </summary>
                public class CapRevTot2Json
                {
                    public long Revenue { get; set; }
                    public long Capital { get; set; }
                    public long Total { get; set; }
                }
                public CapRevTot2Json TotAmtAppDrngPrevYr { get; set; }
                public class CapRevTotJson
                {
                    public long Revenue { get; set; }
                    public long Capital { get; set; }
                    public long Total { get; set; }
                }
                public CapRevTotJson AmountNotPaidPY { get; set; }
                public CapRevTotJson AmountPaidPY { get; set; }
                public CapRevTot2Json TotAmountAllowedApplication { get; set; }
            }
            public class ScheduleIE_IJson
            {
                public long TotRcptVoluntaryContr { get; set; }
                public long AppIncTwrdsObjInstn { get; set; }
                public long AccmltnOfInc { get; set; }
            }
            /// <summary>
            /// Repeats the three amounts of ScheduleIE_IJson on a separate type and adds one string
            /// and one amount per income head.
            /// </summary>
            public class ScheduleIE_IIJson
            {
                public long TotRcptVoluntaryContr { get; set; }
                public long AppIncTwrdsObjInstn { get; set; }
                public long AccmltnOfInc { get; set; }
                public string AnyIncomeTaxable { get; set; }
                public string HPIncome { get; set; }
                public long IncomeFromHP { get; set; }
                /// <summary>
                /// Newtonsoft.Json writes IncomeFromHP only when it is non-zero: 0 drops the key,
                /// while a negative amount such as -500 is written. The paired HPIncome string has
                /// no such method, so it appears regardless of this amount.
                /// </summary>
                public bool ShouldSerializeIncomeFromHP()
                {
                    if (IncomeFromHP != 0)
                        return true;
                    return false;

                }
                public string BPIncome { get; set; }
                public long IncomeFromBP { get; set; }
                /// <summary>
                /// Same zero test for IncomeFromBP, and likewise for CG and OS below. An omitted
                /// key reads back as 0, so after a round trip a zero amount and an absent one look
                /// the same.
                /// </summary>
                public bool ShouldSerializeIncomeFromBP()
                {
                    if (IncomeFromBP != 0)
                        return true;
                    return false;

                }
                public string CGIncome { get; set; }
                public long IncomeFromCG { get; set; }
                public bool ShouldSerializeIncomeFromCG()
                {
                    if (IncomeFromCG != 0)
                        return true;
                    return false;

                }
                public string OSIncome { get; set; }
                public long IncomeFromOS { get; set; }
                public bool ShouldSerializeIncomeFromOS()
                {
                    if (IncomeFromOS != 0)
                        return true;
                    return false;

                }
            }
            /// <summary>
            /// The list has no Ignore attribute, so a null list is written according to the
            /// serializer settings, while an empty list is written as [].
            /// </summary>
            public class ScheduleIE_IIIJson
            {
                public class ScheduleIEIIIDtlsJson
                {
                    public string ObjectiveOfInstitution { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    /// <summary>
                    /// Only PremisesBuildingName and RoadStreetPostOffice are written
                    /// conditionally; FlatDoorBlockNumber, AreaLocality, TownCityDistrict and
                    /// StateCode follow ordinary null handling.
                    /// </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        if (String.IsNullOrEmpty(PremisesBuildingName))
                            return false;
                        return true;
                    }
                    public string RoadStreetPostOffice { get; set; }
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        if (String.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;
                        return true;
                    }
                    public string AreaLocality { get; set; }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// PinCode is long here but int in ScheduleIEIVDtlsJson. Moving a value from
                    /// this class to that one needs a cast, and deserializing a number above
                    /// 2,147,483,647 into the int version fails.
                    /// </summary>
                    public long PinCode { get; set; }
                    public long TotRcptVoluntaryContr { get; set; }
                    public long GovtGrants { get; set; }
                    public long AmountAppliedObj { get; set; }
                    public long BalanceAccumulated { get; set; }
                }
                public List<ScheduleIEIIIDtlsJson> ScheduleIEIIIDtls { get; set; }
            }
            /// <summary>
            /// Uses the same address layout as ScheduleIE_IIIJson but has GrossAnnualReceipts in
            /// place of TotRcptVoluntaryContr and GovtGrants, so the two element types are not
            /// interchangeable.
            /// </summary>
            public class ScheduleIE_IVJson
            {
                public class ScheduleIEIVDtlsJson
                {
                    public string ObjectiveOfInstitution { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        if (String.IsNullOrEmpty(PremisesBuildingName))
                            return false;
                        return true;
                    }
                    public string RoadStreetPostOffice { get; set; }
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        if (String.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;
                        return true;
                    }
                    public string AreaLocality { get; set; }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    public int PinCode { get; set; }
                    public long GrossAnnualReceipts { get; set; }
                    public long AmountAppliedObj { get; set; }
                    public long BalanceAccumulated { get; set; }
                }
                public List<ScheduleIEIVDtlsJson> ScheduleIEIVDtls { get; set; }
            }
            public partial class ScheduleHPJson
            {
                public partial class PropertyDetailsJson
                {
                    /// <summary>
                    /// HPSNo is an int that defaults to 0 and is always written; nothing here keeps
                    /// the numbers unique across the PropertyDetails list.
                    /// </summary>
                    public int HPSNo { get; set; }
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    public double AssessePercentShareProp { get; set; }
                    /// <summary>
                    /// Writes the share only when it is not zero. 50.0 is written and 0.0 is
                    /// dropped, and since -0.0 compares equal to 0 it is dropped as well; an absent
                    /// key reads back as 0.
                    /// </summary>
                    public bool ShouldSerializeAssessePercentShareProp()
                    {
                        if (AssessePercentShareProp != 0)
                            return true;
                        return false;
                    }
                }
                /// <summary>
                /// A null list follows the serializer's null handling. PassThroghIncome and
                /// TotalIncomeChargeableUnHP are plain longs, written as 0 when unset and not
                /// derived from the property entries.
                /// </summary>
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }
            }
        }
    }
}

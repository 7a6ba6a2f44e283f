/*
 * Defines a tree of plain data classes that Newtonsoft.Json writes to, and reads from, a nested
 * JSON document. Each C# property name becomes the JSON key with the same spelling, because no
 * JsonProperty here sets a PropertyName. No method computes anything: every total, net and balance
 * field is stored exactly as a caller assigns it, and a long left unset is written as 0. Output is
 * trimmed in two ways: ShouldSerializeX methods drop strings that are null or empty, and
 * JsonProperty(NullValueHandling.Ignore) drops an object or list property that is null. Several
 * nested classes share a name or a shape but are distinct types, so values cannot be assigned
 * across them without copying field by field.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7_25MainJson
    {

        public partial class ITR7Json
        {
            public partial class PARTA_BSJson
            {


                public partial class CurrentAssetsLoanAdvJson
                {

                    public partial class CurrLiabilitiesProviosionsJson
                    {
                        public partial class CurrLiabilityJson
                        {



                              /// <summary>
                              /// Belongs to the CurrLiabilityJson nested under this
                              /// CurrentAssetsLoanAdvJson. That is a different type from the
                              /// CurrLiabilityJson under ApplicationOfFundsJson, so a value set on
                              /// one never appears on the other.
                              /// </summary>
                              public long TotalCurrLiabilitiesProviosions { get; set; }

                        }

                    }

                    /// <summary>
                    /// A separate type from
                    /// ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrentAssetsJson even
                    /// though it carries the same fields. An object of one cannot be assigned to a
                    /// property typed as the other, so mapping between them is field by field.
                    /// </summary>
                    public class CurrentAssetsJson
                    {

                        public long Inventory { get; set; }
                        public long SundryDebtor { get; set; }
                        public long OtherCurrAssets { get; set; }
                        /// <summary>
                        /// TotCurrAssets is not derived from Inventory, SundryDebtor or
                        /// OtherCurrAssets. With Inventory 100 and SundryDebtor 50 it stays 0, and
                        /// is written as 0, until a caller sets it.
                        /// </summary>
                        public long TotCurrAssets { get; set; }

                        public class CashNCashEquivalentsJson
                        {



                            public long BalWithBanks { get; set; }

                            public long CashInHand { get; set; }

                            public long Others { get; set; }

                            public long TotCashNCashEquivalents { get; set; }


                        }


                        /// <summary>
                        /// Not marked NullValueHandling.Ignore, so when this is left null the key
                        /// is written with a null value under default settings rather than omitted.
                        /// </summary>
                        public CashNCashEquivalentsJson CashNCashEquivalents { get; set; }

                    }


                }

                /// <summary>
                /// Holds the asset side as nested objects plus stored amounts. It contains its own
                /// CurrentAssetsLoanAdvJson, which is distinct from the same-named class declared
                /// directly under PARTA_BSJson.
                /// </summary>
                public class ApplicationOfFundsJson
                {
                    public class CurrentAssetsLoanAdvJson
                    {
                        /// <summary>
                        /// Code outside must qualify this as
                        /// ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrentAssetsJson to
                        /// tell it apart from the same-named class under
                        /// PARTA_BSJson.CurrentAssetsLoanAdvJson.
                        /// </summary>
                        public class CurrentAssetsJson
                        {

                            public long Inventory { get; set; }
                            public long SundryDebtor { get; set; }

                            public class CashNCashEquivalentsJson
                            {



                                public long BalWithBanks { get; set; }

                                public long CashInHand { get; set; }

                                public long Others { get; set; }

                                public long TotCashNCashEquivalents { get; set; }


                            }


                            public CashNCashEquivalentsJson CashNCashEquivalents { get; set; }
                            public long OtherCurrAssets { get; set; }
                            public long TotCurrAssets { get; set; }

                        }

                        /// <summary>
                        /// Groups a nested CurrLiability object with Provisions and a stored grand
                        /// total. The nested object is written as null when unset.
                        /// </summary>
                        public class CurrLiabilitiesProviosionsJson
                        {
                            public class CurrLiabilityJson
                            {

                                public long SundryCreditor { get; set; }
                                public long OtherPayable { get; set; }

                                /// <summary>
                                /// Stored, not summed from SundryCreditor and OtherPayable. With 70
                                /// and 30 assigned it remains 0 unless it is set to 100 explicitly.
                                /// </summary>
                                public long TotalCurrLiabilitiesProviosions { get; set; }

                            }

                            public CurrLiabilityJson CurrLiability { get; set; }

                            public long Provisions { get; set; }

                            /// <summary>
                            /// Because the JSON key is taken from the property name, renaming this
                            /// property changes the key the serializer writes and expects on
                            /// reading.
                            /// </summary>
                            public long TotCurrLiabilitiesandprovisions { get; set; }

                        }

                        public CurrentAssetsJson CurrentAssets { get; set; }

                        public long LoansandAdvances { get; set; }

                        public long Total { get; set; }

                        public CurrLiabilitiesProviosionsJson CurrLiabilitiesProviosions { get; set; }
                        /// <summary>
                        /// NetCurrAssets is an independent long: nothing subtracts
                        /// CurrLiabilitiesProviosions from Total. Because long is signed, a
                        /// negative value is written as a negative number.
                        /// </summary>
                        public long NetCurrAssets { get; set; }

                    }


                    /// <summary>
                    /// NetBlock is kept as assigned. GrossBlock 1000 and Depreciation 200 still
                    /// serialize NetBlock as 0 unless it is set to 800.
                    /// </summary>
                    public class FixedAssetJson
                    {
                        public long GrossBlock { get; set; }
                        public long Depreciation { get; set; }
                        public long NetBlock { get; set; }
                    }

                    public FixedAssetJson FixedAsset { get; set; }
                    public long Investements { get; set; }

                    public CurrentAssetsLoanAdvJson CurrentAssetsLoanAdv { get; set; }
                    public long AccBalAnyOthRes { get; set; }
                    /// <summary>
                    /// TotalApplicationOfFunds is a stored figure. None of FixedAsset,
                    /// Investements, CurrentAssetsLoanAdv or AccBalAnyOthRes feeds into it.
                    /// </summary>
                    public long TotalApplicationOfFunds { get; set; }


                    /// <summary>
                    /// Like every long property here, these are written as 0 when unset. An absent
                    /// source value and a true zero therefore look identical in the output.
                    /// </summary>
                    public long OutOf5InvModesUS11_5 { get; set; }

                    public long OutOf5InvModesOthUS11_5 { get; set; }
                }

                /// <summary>
                /// Holds the funding side as two nested objects plus stored amounts. The nested
                /// objects are written as null when unset.
                /// </summary>
                public class SourcesOfFundJson
                {

                    public class OwnFundJson
                    {
                        public long Corpus80G { get; set; }

                        public long OtherCorpus { get; set; }

                        public long AccumulatedInc { get; set; }

                        public long AccumulatedIncUS10_11 { get; set; }

                        public long BalDeemedInc { get; set; }

                        public class OtherReserveAmountJson
                        {
                            /// <summary>
                            /// Nature has no ShouldSerialize method, so an entry with a null Nature
                            /// is written with a null value instead of dropping the key.
                            /// </summary>
                            public string Nature { get; set; }


                            public long Amount { get; set; }

                        }

                        /// <summary>
                        /// A null OtherReserve leaves the key out, but an empty list is not null
                        /// and is still written as []. TotalOtherReserve below is not computed from
                        /// the entries' Amount values.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherReserveAmountJson> OtherReserve { get; set; }
                        public long TotalOtherReserve { get; set; }

                        /// <summary>
                        /// TotalFund is stored as assigned and is independent of the corpus,
                        /// accumulated income and reserve fields above.
                        /// </summary>
                        public long TotalFund { get; set; }
                    }
                    public class LongTermBorrowingsJson
                    {

                        public long SecuredLoan { get; set; }

                        public long UnSecuredLoan { get; set; }

                        /// <summary>
                        /// TotalLoanFund is not summed from SecuredLoan and UnSecuredLoan. With 400
                        /// and 100 assigned it stays 0 until set.
                        /// </summary>
                        public long TotalLoanFund { get; set; }
                    }

                    public OwnFundJson OwnFund { get; set; }
                    public LongTermBorrowingsJson LongTermBorrowings { get; set; }

                    public long Advances { get; set; }



                    /// <summary>
                    /// TotSourceFund is a plain stored value; nothing here ties it to OwnFund,
                    /// LongTermBorrowings or Advances.
                    /// </summary>
                    public long TotSourceFund { get; set; }



                }
            }

            /// <summary>
            /// Holds three groups of the same three amounts, each group in its own class: one
            /// closing balance, the reasons for difference, and a second closing balance.
            /// </summary>
            public class ITRScheduleRJson
            {
                public class ReconcilliationElmntJson
                {


                    public long CorpOutOf80G2b { get; set; }

                    public long OthCorpReceived { get; set; }

                    public long CorpOthThan { get; set; }

                }

                public class ReasonsOfDiffJson
                {

                    /// <summary>
                    /// All four reasons use ReconcilliationElmnt2Json, so they are interchangeable
                    /// with each other. They are not interchangeable with ClosngBalSchJ or
                    /// ClosngBalBalSheet, whose classes have identical fields but are separate
                    /// types.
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

                /// <summary>
                /// A third copy of the same three fields as a distinct type. An instance taken from
                /// ClosngBalSchJ cannot be assigned to ClosngBalBalSheet without copying each
                /// field.
                /// </summary>
                public class ReconcilliationElmnt3Json
                {


                    public long CorpOutOf80G2b { get; set; }

                    public long OthCorpReceived { get; set; }

                    public long CorpOthThan { get; set; }

                }

                /// <summary>
                /// These nested objects have no NullValueHandling attribute, so a null one is
                /// written as null.
                /// </summary>
                public ReconcilliationElmntJson ClosngBalSchJ { get; set; }

                public ReasonsOfDiffJson ReasonsOfDiff { get; set; }
                public ReconcilliationElmnt3Json ClosngBalBalSheet { get; set; }
            }

            /// <summary>
            /// Holds per-transfer rows and two stored totals. The totals are not derived from the
            /// rows' IncomeFromVDA values.
            /// </summary>
            public class ScheduleVDAJson
            {
                public class ScheduleVDADtlsJson
                {

                    /// <summary>
                    /// Dates are plain strings, so the serializer writes and reads them unchanged,
                    /// with no format check and no conversion to DateTime.
                    /// </summary>
                    public string DateofAcquisition { get; set; }

                    public string DateofTransfer { get; set; }

                    public string HeadUndIncTaxed { get; set; }

                    public long AcquisitionCost { get; set; }

                    public long ConsidReceived { get; set; }

                    public long IncomeFromVDA { get; set; }

                }

                /// <summary>
                /// A null list omits the key; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                public long TotIncBusiness { get; set; }
                public long TotIncCapGain { get; set; }
            }

            /// <summary>
            /// Holds registration, audit and contribution answers mostly as strings. Most are
            /// paired with a ShouldSerialize method, so a null or empty string drops the key from
            /// the output.
            /// </summary>
            public class ScheduleLAJson
            {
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
                public string RegisterUS29A { get; set; }
                /// <summary>
                /// Newtonsoft finds this method by the ShouldSerialize prefix plus the exact
                /// property name and calls it before writing RegisterUS29A. For null or "" it
                /// returns false and the key is omitted, while " " is not empty and is written. The
                /// method has no effect when reading JSON.
                /// </summary>
                public bool ShouldSerializeRegisterUS29A() { if (string.IsNullOrEmpty(RegisterUS29A)) return false; else return true; }

                public string RegisterNum { get; set; }
                public bool ShouldSerializeRegisterNum() { if (string.IsNullOrEmpty(RegisterNum)) return false; else return true; }

                public string DateRegisterUS29A { get; set; }
                public bool ShouldSerializeDateRegisterUS29A() { if (string.IsNullOrEmpty(DateRegisterUS29A)) return false; else return true; }

                public string RecognizedByECI { get; set; }
                public bool ShouldSerializeRecognizedByECI() { if (string.IsNullOrEmpty(RecognizedByECI)) return false; else return true; }

                public string DateOfRecognition { get; set; }
                public bool ShouldSerializeDateOfRecognition() { if (string.IsNullOrEmpty(DateOfRecognition)) return false; else return true; }

                /// <summary>
                /// BooksOfAccMaintained has no ShouldSerialize partner, so unlike its neighbours it
                /// is written even when null or empty.
                /// </summary>
                public string BooksOfAccMaintained { get; set; }

                public string AccountsAudited { get; set; }
                public bool ShouldSerializeAccountsAudited() { if (string.IsNullOrEmpty(AccountsAudited)) return false; else return true; }

                /// <summary>
                /// The audit details object is left out entirely when null. When it is present, all
                /// eight of its strings are written, null ones included, because none has a
                /// ShouldSerialize method.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetailsSchLAJson AuditDetailsSchLA { get; set; }

                public string ReportUs29 { get; set; }
                public bool ShouldSerializeReportUs29() { if (string.IsNullOrEmpty(ReportUs29)) return false; else return true; }

                public string SubmissionDate { get; set; }
                public bool ShouldSerializeSubmissionDate() { if (string.IsNullOrEmpty(SubmissionDate)) return false; else return true; }

                /// <summary>
                /// VoluntaryContribution is always written, while the next property,
                /// VoluntaryContributionElecBond, is dropped when null or empty.
                /// </summary>
                public string VoluntaryContribution { get; set; }
                public string VoluntaryContributionElecBond { get; set; }
                public bool ShouldSerializeVoluntaryContributionElecBond() { if (string.IsNullOrEmpty(VoluntaryContributionElecBond)) return false; else return true; }

                public string DonExceElectoralBond { get; set; }
                public bool ShouldSerializeDonExceElectoralBond() { if (string.IsNullOrEmpty(DonExceElectoralBond)) return false; else return true; }

                /// <summary>
                /// These five amounts are stored independently. For example, TotVCReceived is not
                /// computed from the AggregateVC fields and stays 0 unless assigned.
                /// </summary>
                public long TotVCReceived { get; set; }
                public long AggregateVCUpto20000 { get; set; }

                public long AggregateVC2000Cash { get; set; }

                public long AggregateVC2000OtherThanCash { get; set; }

                public long AggregateVCMoreThan20000 { get; set; }
            }

            /// <summary>
            /// Holds a few string answers plus one nested detail object. AuditReportDate is the
            /// only member suppressed when empty; every other string is written even if null.
            /// </summary>
            public class ScheduleETJson
            {
                public class VoluntaryContributionDtlsJson
                {

                    public long OpeningBalance { get; set; }

                    public long VoluntaryContributionDuringYr { get; set; }

                    /// <summary>
                    /// This and the other totals and ClosingBalance in this class are not computed.
                    /// With OpeningBalance 500 and VoluntaryContributionDuringYr 200, this property
                    /// is not set to 700 by the class.
                    /// </summary>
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
                /// <summary>
                /// Renaming AuditReportDate requires renaming this method to match. Otherwise
                /// Newtonsoft no longer links the two, and the date is written even when empty.
                /// </summary>
                public bool ShouldSerializeAuditReportDate() { if (string.IsNullOrEmpty(AuditReportDate)) return false; else return true; }

                public string ReportAsPerRule17CA { get; set; }

                /// <summary>
                /// Not marked to ignore nulls, so an unset VoluntaryContributionDtls is written as
                /// null.
                /// </summary>
                public VoluntaryContributionDtlsJson VoluntaryContributionDtls { get; set; }
            }

            /// <summary>
            /// Splits contributions into a Local group and a Foreign group, with a stored
            /// TotalContribution and an AnonymousDonations group. No figure is summed across the
            /// groups.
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

                    /// <summary>
                    /// These two totals are stored as assigned, not added up from the grant and
                    /// donation fields above.
                    /// </summary>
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
                    /// PurposeOfContribution is the only string in this schedule and the only
                    /// member dropped when null or empty; every long field is always written.
                    /// </summary>
                    public bool ShouldSerializePurposeOfContribution() { if (string.IsNullOrEmpty(PurposeOfContribution)) return false; else return true; }




                }
                public class AnonymousDonationsJson
                {

                    public long AggregateAnonymousDonations { get; set; }

                    public long TotalDonationsReceived { get; set; }

                    public long AnonymousDonations115BBC { get; set; }

                    public long AnonymousDonationsOthr115BBC { get; set; }

                }

                public LocalJson Local { get; set; }
                public ForeignJson Foreign { get; set; }
                public long TotalContribution { get; set; }
                public AnonymousDonationsJson AnonymousDonations { get; set; }
            }

            /// <summary>
            /// Lists receipt amounts by kind, an optional group of other incomes and two stored
            /// totals that nothing here computes.
            /// </summary>
            public class ScheduleAIJson
            {
                public class OthersIncJson
                {
                    public class OthersIncDtlsJson
                    {

                        public string OthNatOfInc { get; set; }

                        public long OthAmount { get; set; }

                    }

                    /// <summary>
                    /// This list has no ignore attribute. If OthersInc exists but its list is null,
                    /// the output holds OthersIncDtls as null.
                    /// </summary>
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                }

                public long RecptMainObj { get; set; }

                public long RecptsIncidentalObj { get; set; }

                public long Rent { get; set; }

                public long Commission { get; set; }

                public long DividendIncome { get; set; }

                public long InterestIncome { get; set; }

                public long AgricultureIncome { get; set; }

                public long NetConsdrnTrnsfrCapAsst { get; set; }

                /// <summary>
                /// OthersInc is left out when null. This OthersIncJson is a different type from the
                /// one nested in ScheduleAJson.SrcRevCapApplctnJson, whose entries carry two amount
                /// fields.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }

                public long PassThroughIncome { get; set; }

                public long TotalofOtherIncomes { get; set; }

                public long TotalofAggregateIncomes { get; set; }
            }

            /// <summary>
            /// Groups applications, disallowed expenses and sources of funds. Each is a revenue,
            /// capital and total triple held in one of two same-shaped classes.
            /// </summary>
            public class ScheduleAJson
            {
                public class CapRevTotJson
                {
                    public long Revenue { get; set; }
                    public long Capital { get; set; }
                    /// <summary>
                    /// Total is stored, not computed. Revenue 300 and Capital 200 leave Total at 0
                    /// until it is set to 500.
                    /// </summary>
                    public long Total { get; set; }
                }
                /// <summary>
                /// Same three fields as CapRevTotJson but a separate type. Totals such as
                /// TotalA1toA11 use this class while individual rows use CapRevTotJson, so one
                /// cannot be assigned to the other.
                /// </summary>
                public class CapRevTot2Json
                {
                    public long Revenue { get; set; }

                    public long Capital { get; set; }

                    public long Total { get; set; }
                }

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
                    /// Nothing here adds the rows above into this total.
                    /// </summary>
                    public CapRevTot2Json TotalA1toA11 { get; set; }
                }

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
                public class SrcRevCapApplctnJson
                {


                    /// <summary>
                    /// Its entries split each amount into OthRevAmount and OthCapAmount.
                    /// TotOthersInc is a stored triple that is not derived from them.
                    /// </summary>
                    public class OthersIncJson
                    {
                        public class OthersIncDtlsJson
                        {

                            public string OthNatOfInc { get; set; }

                            public long OthRevAmount { get; set; }

                            public long OthCapAmount { get; set; }

                        }
                        public CapRevTotJson TotOthersInc { get; set; }
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    }


                    public CapRevTot2Json TotSrcRevCapApplctn { get; set; }

                    public CapRevTotJson IncDerFrmPrprty { get; set; }

                    public CapRevTotJson IncAccumulatedEarlierYr { get; set; }

                    public CapRevTotJson IncDeemdPrcdngYr { get; set; }

                    public CapRevTotJson EarlierYrIncUpto15Per { get; set; }

                    public CapRevTotJson Corpus { get; set; }

                    public CapRevTotJson BorrowedFund { get; set; }

                    /// <summary>
                    /// Omitted when null. If it is present, TotOthersInc and OthersIncDtls inside
                    /// it are written as null when unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                }

                public AppTowExpTrstInstJson AppTowExpTrstInst { get; set; }

                public ExpNotAllowedApplicationJson ExpNotAllowedApplication { get; set; }

                public SrcRevCapApplctnJson SrcRevCapApplctn { get; set; }

                public CapRevTot2Json TotAmtAppDrngPrevYr { get; set; }

                public CapRevTotJson AmountNotPaidPY { get; set; }

                public CapRevTotJson AmountPaidPY { get; set; }

                /// <summary>
                /// These closing triples are independent of TotAmtAppDrngPrevYr, AmountNotPaidPY
                /// and AmountPaidPY; no arithmetic links them.
                /// </summary>
                public CapRevTot2Json TotAmountAllowedApplication { get; set; }


            }

            /// <summary>
            /// Three stored amounts, always written and 0 when unset.
            /// </summary>
            public class ScheduleIE_IJson
            {
                public long TotRcptVoluntaryContr { get; set; }

                public long AppIncTwrdsObjInstn { get; set; }

                public long AccmltnOfInc { get; set; }
            }

            public class ScheduleIE_IIJson
            {
                public long TotRcptVoluntaryContr { get; set; }

                public long AppIncTwrdsObjInstn { get; set; }

                public long AccmltnOfInc { get; set; }

                /// <summary>
                /// AnyIncomeTaxable is always written, while each of the four income-head strings
                /// below is dropped when null or empty.
                /// </summary>
                public string AnyIncomeTaxable { get; set; }

                public string HPIncome { get; set; }
                public bool ShouldSerializeHPIncome() { if (string.IsNullOrEmpty(HPIncome)) return false; else return true; }

                public string BPIncome { get; set; }
                public bool ShouldSerializeBPIncome() { if (string.IsNullOrEmpty(BPIncome)) return false; else return true; }

                public string CGIncome { get; set; }
                public bool ShouldSerializeCGIncome() { if (string.IsNullOrEmpty(CGIncome)) return false; else return true; }

                public string OSIncome { get; set; }
                public bool ShouldSerializeOSIncome() { if (string.IsNullOrEmpty(OSIncome)) return false; else return true; }
            }

            public class ScheduleIE_IIIJson
            {
                /// <summary>
                /// One address-and-amount row. Only PremisesBuildingName and RoadStreetPostOffice
                /// are dropped when empty; the other address strings are written as null if unset.
                /// </summary>
                public class ScheduleIEIIIDtlsJson
                {

                    public string ObjectiveOfInstitution { get; set; }

                    public string FlatDoorBlockNumber { get; set; }

                    public string PremisesBuildingName { get; set; }
                    public bool ShouldSerializePremisesBuildingName() { if (string.IsNullOrEmpty(PremisesBuildingName)) return false; else return true; }

                    public string RoadStreetPostOffice { get; set; }
                    public bool ShouldSerializeRoadStreetPostOffice() { if (string.IsNullOrEmpty(RoadStreetPostOffice)) return false; else return true; }

                    public string AreaLocality { get; set; }

                    public string TownCityDistrict { get; set; }

                    public string StateCode { get; set; }

                    /// <summary>
                    /// PinCode is held as a long and written as a JSON number, so leading zeros in
                    /// a source value are not kept.
                    /// </summary>
                    public long PinCode { get; set; }

                    public long TotRcptVoluntaryContr { get; set; }

                    public long GovtGrants { get; set; }

                    public long AmountAppliedObj { get; set; }

                    public long BalanceAccumulated { get; set; }



                }

                /// <summary>
                /// The list has no ignore attribute: a null list is written as null and an empty
                /// list as [].
                /// </summary>
                public List<ScheduleIEIIIDtlsJson> ScheduleIEIIIDtls { get; set; }
            }

            public class ScheduleIE_IVJson
            {
                /// <summary>
                /// Same address fields as the IE_III row but a distinct type, with
                /// GrossAnnualReceipts in place of the contribution and grant amounts.
                /// </summary>
                public class ScheduleIEIVDtlsJson
                {

                    public string ObjectiveOfInstitution { get; set; }

                    public string FlatDoorBlockNumber { get; set; }

                    public string PremisesBuildingName { get; set; }
                    public bool ShouldSerializePremisesBuildingName() { if (string.IsNullOrEmpty(PremisesBuildingName)) return false; else return true; }

                    public string RoadStreetPostOffice { get; set; }
                    public bool ShouldSerializeRoadStreetPostOffice() { if (string.IsNullOrEmpty(RoadStreetPostOffice)) return false; else return true; }

                    public string AreaLocality { get; set; }

                    public string TownCityDistrict { get; set; }

                    public string StateCode { get; set; }

                    /// <summary>
                    /// PinCode is an int here, unlike the long in ScheduleIEIIIDtlsJson, so copying
                    /// a value from that row into this one needs an explicit cast.
                    /// </summary>
                    public int PinCode { get; set; }

                    public long GrossAnnualReceipts { get; set; }

                    public long AmountAppliedObj { get; set; }

                    public long BalanceAccumulated { get; set; }



                }

                public List<ScheduleIEIVDtlsJson> ScheduleIEIVDtls { get; set; }

                /// <summary>
                /// SumGrossAnnualReceipts is not computed from the rows. With two rows of 1000 and
                /// 2500 it stays 0 unless it is set to 3500.
                /// </summary>
                public long SumGrossAnnualReceipts { get; set; }
            }
        }

    }
}

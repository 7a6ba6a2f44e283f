/*
 * Declares nested model classes whose public properties map onto the keys of a JSON document, so
 * Newtonsoft.Json can write a filled object tree out as text and read such text back into the same
 * tree. Nesting a class only groups types; the JSON shape comes from the properties that hold
 * child objects or lists, for example CashNCashEquivalents inside CurrentAssetsJson. Apart from
 * the serialization checks, nothing here computes or validates a value, and totals sit beside
 * their parts as plain settable numbers. Output is trimmed in three ways: NullValueHandling.Ignore
 * on some object and list properties, ShouldSerialize methods that drop null or empty strings, and
 * ShouldSerialize methods that drop numbers equal to zero. Under default serializer settings every
 * other property is written even when it holds null or 0, and with the default contract resolver
 * each key is the property name exactly as spelled, so renaming a property changes the JSON.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7U_22MainJson
    {
        #region master ITR7
        public partial class ITR7Json
        {
            #region Part A-BS
            public partial class PARTA_BSJson
            {
                #region ApplicationOfFundsJson
                public partial class ApplicationOfFundsJson
                {
                    #region FixedAsset
                    /// <summary>
                    /// Holds three amounts as independent longs; NetBlock is kept exactly as
                    /// assigned, and no code in this class derives it from GrossBlock or
                    /// Depreciation.
                    /// </summary>
                    public class FixedAssetJson
                    {
                        /// <summary>
                        /// A long member defaults to 0 when its key is missing from input and is
                        /// always written on output, so an unset amount appears as 0. A JSON null
                        /// for a long member fails to deserialize because long is not nullable.
                        /// </summary>
                        public long GrossBlock { get; set; }
                        public long Depreciation { get; set; }
                        public long NetBlock { get; set; }
                    }
                    #endregion
                    #region InvstmntUS11_5
                    /// <summary>
                    /// Three independent amounts with no total member in this class; each is always
                    /// serialized, zero included.
                    /// </summary>
                    public class InvstmntUS11_5Json
                    {
                        public long Invstmnt_Donation { get; set; }
                        public long Invstmnt_OtherCorpus { get; set; }
                        public long OtherInvestment { get; set; }
                    }
                    #endregion
                    #region CurrentAssetsLoanAdv
                    public partial class CurrentAssetsLoanAdvJson
                    {
                        #region CurrentAssets
                        /// <summary>
                        /// TotCurrAssets is a stored figure; nothing in this class derives it from
                        /// the sibling amounts or from the cash block.
                        /// </summary>
                        public class CurrentAssetsJson
                        {
                            public long Inventory { get; set; }
                            public long SundryDebtor { get; set; }
                            #region CashNCashEquivalents
                            /// <summary>
                            /// TotCashNCashEquivalents is kept as assigned and is not summed from
                            /// BalWithBanks, CashInHand and Others, so a caller that changes one of
                            /// them must also update the total itself.
                            /// </summary>
                            public class CashNCashEquivalentsJson
                            {
                                public long BalWithBanks { get; set; }
                                public long CashInHand { get; set; }
                                public long Others { get; set; }
                                public long TotCashNCashEquivalents { get; set; }
                            }
                            #endregion
                            /// <summary>
                            /// Has no NullValueHandling attribute, so an unset block is written as
                            /// "CashNCashEquivalents": null, and input without this key leaves it
                            /// null. Code that reads CashNCashEquivalents.BalWithBanks must
                            /// therefore test for null first.
                            /// </summary>
                            public CashNCashEquivalentsJson CashNCashEquivalents { get; set; }
                            public long OtherCurrAssets { get; set; }
                            public long TotCurrAssets { get; set; }
                        }
                        #endregion
                        #region CurrLiabilitiesProviosions
                        /// <summary>
                        /// Carries two totals at different levels, TotalCurrLiabilitiesProviosions
                        /// inside CurrLiability and TotCurrLiabilitiesandprovisions here. Each is
                        /// set independently, and each key is the property name exactly as spelled.
                        /// </summary>
                        public class CurrLiabilitiesProviosionsJson
                        {
                            #region CurrLiability
                            public class CurrLiabilityJson
                            {
                                public long SundryCreditor { get; set; }
                                public long OtherPayable { get; set; }
                                public long TotalCurrLiabilitiesProviosions { get; set; }
                            }
                            #endregion
                            /// <summary>
                            /// Written as null when unset, because there is no attribute or
                            /// ShouldSerialize method for it.
                            /// </summary>
                            public CurrLiabilityJson CurrLiability { get; set; }
                            public long Provisions { get; set; }
                            public long TotCurrLiabilitiesandprovisions { get; set; }
                        }
                        #endregion
                    }
                    #endregion
                }
                #endregion
                #region SourcesOfFundJson
                /// <summary>
                /// Own funds and long-term borrowings are child objects, while Advances and
                /// TotSourceFund sit directly on this class as always-written longs.
                /// </summary>
                public class SourcesOfFundJson
                {
                    #region OwnFund
                    public class OwnFundJson
                    {
                        public long Corpus80G { get; set; }
                        public long OtherCorpus { get; set; }
                        public long AccumulatedInc { get; set; }
                        public long AccumulatedIncUS10_11 { get; set; }
                        public long BalDeemedInc { get; set; }
                        #region OtherReserve
                        /// <summary>
                        /// One row of the reserve list: a free-text Nature and an Amount. Nature
                        /// has no ShouldSerialize method, so a row with a null Nature is written
                        /// with "Nature": null.
                        /// </summary>
                        public class OtherReserveAmountJson
                        {
                            public string Nature { get; set; }
                            public long Amount { get; set; }
                        }
                        #endregion
                        /// <summary>
                        /// A null list removes the OtherReserve key entirely, but an empty list
                        /// still writes []. TotalOtherReserve is a separate stored number and is
                        /// not summed from the rows: rows of 100 and 250 leave it at whatever was
                        /// assigned, not 350.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherReserveAmountJson> OtherReserve { get; set; }
                        public long TotalOtherReserve { get; set; }
                        public long TotalFund { get; set; }
                    }
                    #endregion
                    #region LongTermBorrowings
                    /// <summary>
                    /// TotalLoanFund is stored as assigned and is not derived from SecuredLoan and
                    /// UnSecuredLoan.
                    /// </summary>
                    public class LongTermBorrowingsJson
                    {
                        public long SecuredLoan { get; set; }
                        public long UnSecuredLoan { get; set; }
                        public long TotalLoanFund { get; set; }
                    }
                    #endregion
                    /// <summary>
                    /// Neither child object has null handling, so an unset OwnFund or
                    /// LongTermBorrowings appears as null in output rather than being left out.
                    /// </summary>
                    public OwnFundJson OwnFund { get; set; }
                    public LongTermBorrowingsJson LongTermBorrowings { get; set; }
                    public long Advances { get; set; }
                    public long TotSourceFund { get; set; }
                }
                #endregion
            }
            #endregion
            #region Schedule LA
            /// <summary>
            /// Mixes always-written members with string members that are dropped when null or
            /// empty. Json.NET finds each ShouldSerialize method by the exact name ShouldSerialize
            /// plus the property name, so if a property is renamed without its method, that member
            /// silently becomes always written.
            /// </summary>
            public class ScheduleLAJson
            {
                #region AuditDetailsSchLA
                /// <summary>
                /// Every member is a string, the two date members included, so no format or length
                /// is enforced here, and because there are no ShouldSerialize methods a null member
                /// is written as null.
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
                #endregion
                public string RegisterUS29A { get; set; }
                /// <summary>
                /// string.IsNullOrEmpty treats null and "" alike, so setting RegisterUS29A to ""
                /// drops the key just as null does. Any other text, even a single space, is
                /// written.
                /// </summary>
                public bool ShouldSerializeRegisterUS29A()
                {
                    // treat as ignore the null value while serializing the attribute
                    if (string.IsNullOrEmpty(RegisterUS29A))
                        return false;
                    else
                        return true;
                }
                public string RegisterNum { get; set; }
                /// <summary>
                /// Decided independently of RegisterUS29A: a RegisterNum that is set while
                /// RegisterUS29A is empty still appears in output.
                /// </summary>
                public bool ShouldSerializeRegisterNum()
                {
                    // treat as ignore the null value while serializing the attribute
                    if (string.IsNullOrEmpty(RegisterNum))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// A plain string, so whatever text is assigned is written as is; no date parsing
                /// or format check happens in this class.
                /// </summary>
                public string DateRegisterUS29A { get; set; }
                public bool ShouldSerializeDateRegisterUS29A()
                {
                    // treat as ignore the null value while serializing the attribute
                    if (string.IsNullOrEmpty(DateRegisterUS29A))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Has no ShouldSerialize method, so unlike its neighbours a null value is written
                /// as JSON null rather than omitted.
                /// </summary>
                public string BooksOfAccMaintained { get; set; }
                public string AccountsAudited { get; set; }
                /// <summary>
                /// Controls only this key. AuditDetailsSchLA below is governed by its own
                /// attribute, so the audit block can be emitted while AccountsAudited is omitted,
                /// and the other way round.
                /// </summary>
                public bool ShouldSerializeAccountsAudited()
                {
                    // treat as ignore the null value while serializing the attribute
                    if (string.IsNullOrEmpty(AccountsAudited))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// NullValueHandling.Ignore removes the whole block when the reference is null.
                /// Once an instance exists, all of its members are written, nulls included.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetailsSchLAJson AuditDetailsSchLA { get; set; }
                public string ReportUs29 { get; set; }
                public bool ShouldSerializeReportUs29()
                {
                    // treat as ignore the null value while serializing the attribute
                    if (string.IsNullOrEmpty(ReportUs29))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Another string date, dropped by its method when null or empty and otherwise
                /// written verbatim.
                /// </summary>
                public string SubmissionDate { get; set; }
                public bool ShouldSerializeSubmissionDate()
                {
                    // treat as ignore the null value while serializing the attribute
                    if (string.IsNullOrEmpty(SubmissionDate))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// No ShouldSerialize method, so it is always written, while the electoral-bond
                /// member below it is dropped when null or empty.
                /// </summary>
                public string VoluntaryContribution { get; set; }
                public string VoluntaryContributionElecBond { get; set; }
                public bool ShouldSerializeVoluntaryContributionElecBond()
                {
                    // treat as ignore the null value while serializing the attribute
                    if (string.IsNullOrEmpty(VoluntaryContributionElecBond))
                        return false;
                    else
                        return true;
                }
                public string DonExceElectoralBond { get; set; }
                public bool ShouldSerializeDonExceElectoralBond()
                {
                    // treat as ignore the null value while serializing the attribute
                    if (string.IsNullOrEmpty(DonExceElectoralBond))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// These five amounts have no ShouldSerialize methods and appear as 0 when unset.
                /// Nothing in this class relates the four aggregate members to TotVCReceived.
                /// </summary>
                public long TotVCReceived { get; set; }
                public long AggregateVCUpto20000 { get; set; }
                public long AggregateVC2000Cash { get; set; }
                public long AggregateVC2000OtherThanCash { get; set; }
                public long AggregateVCMoreThan20000 { get; set; }
            }
            #endregion
            #region Schedule ET
            /// <summary>
            /// Four plain string members are always written, nulls included; among the string
            /// members only AuditReportDate is dropped when null or empty.
            /// </summary>
            public class ScheduleETJson
            {
                #region VoluntaryContributionDtls
                /// <summary>
                /// Every amount, Total and ClosingBalance included, is stored as assigned. No code
                /// here computes one member from the others, so a caller that changes
                /// OpeningBalance must update any dependent figure itself.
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
                #endregion
                public string BooksOfAccMaintained { get; set; }
                public string VoluntaryContribution { get; set; }
                public string RecordsMaintainedWithPAN { get; set; }
                public string AccountsAudited { get; set; }
                public string AuditReportDate { get; set; }
                public bool ShouldSerializeAuditReportDate()
                {
                    // treat as ignore the null value while serializing the attribute
                    if (string.IsNullOrEmpty(AuditReportDate))
                        return false;
                    else
                        return true;
                }
                public string ReportAsPerRule17CA { get; set; }
                /// <summary>
                /// No null handling, so an unset details block is written as
                /// "VoluntaryContributionDtls": null.
                /// </summary>
                public VoluntaryContributionDtlsJson VoluntaryContributionDtls { get; set; }
            }
            #endregion
            #region Schedule VC
            /// <summary>
            /// Splits contributions into Local and Foreign child objects plus an AnonymousDonations
            /// block; TotalContribution is stored beside them and is not summed from them.
            /// </summary>
            public class ScheduleVCJson
            {
                #region Local
                /// <summary>
                /// All nine amounts are independent longs, and TotalOtherThanCorpusFund and
                /// VoluntaryContribution are stored values, not sums computed here.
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
                #endregion
                #region Foriegn
                /// <summary>
                /// Unlike LocalJson it carries a free-text PurposeOfContribution, the only member
                /// anywhere in this schedule that is dropped when null or empty.
                /// </summary>
                public class ForeignJson
                {
                    public long CorpusFundDonation { get; set; }
                    public long CorpusFundDonationUS80G2b { get; set; }
                    public long CorpusFundDonationOther80G2b { get; set; }
                    public long OtherThanCorpusFund { get; set; }
                    public long ForeignContribution { get; set; }

                    public string PurposeOfContribution { get; set; }
                    public bool ShouldSerializePurposeOfContribution()
                    {
                        // treat as ignore the null value while serializing the attribute
                        if (string.IsNullOrEmpty(PurposeOfContribution))
                            return false;
                        else
                            return true;
                    }
                }
                #endregion
                #region AnonymousDonations
                public class AnonymousDonationsJson
                {
                    public long AggregateAnonymousDonations { get; set; }
                    public long TotalDonationsReceived { get; set; }
                    public long AnonymousDonations115BBC { get; set; }
                }
                #endregion
                /// <summary>
                /// None of these three child objects has NullValueHandling.Ignore, so any one left
                /// unset appears as null in output.
                /// </summary>
                public LocalJson Local { get; set; }
                public ForeignJson Foreign { get; set; }
                public long TotalContribution { get; set; }
                public AnonymousDonationsJson AnonymousDonations { get; set; }
            }
            #endregion
            #region Schedule AI
            /// <summary>
            /// Income amounts are flat longs; free-form other incomes go into OthersInc as rows of
            /// a nature text and an amount.
            /// </summary>
            public class ScheduleAIJson
            {
                #region OthersInc
                /// <summary>
                /// The row type is nested inside this holder, so its full name is
                /// ScheduleAIJson.OthersIncJson.OthersIncDtlsJson. It is a different type from the
                /// same-named rows under ScheduleERJson and ScheduleECJson, even though all of them
                /// produce the same JSON keys.
                /// </summary>
                public class OthersIncJson
                {
                    /// <summary>
                    /// Has no null handling of its own: when OthersInc exists but this list is
                    /// null, the output carries "OthersIncDtls": null.
                    /// </summary>
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlsJson
                    {
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }
                #endregion
                public long RecptMainObj { get; set; }
                public long RecptsIncidentalObj { get; set; }
                public long Rent { get; set; }
                public long Commission { get; set; }
                public long DividendIncome { get; set; }
                public long InterestIncome { get; set; }
                public long AgricultureIncome { get; set; }
                public long NetConsdrnTrnsfrCapAsst { get; set; }
                /// <summary>
                /// Drops the whole OthersInc block when the reference is null; an instance with an
                /// empty list still writes {"OthersIncDtls":[]}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                public long PassThroughIncome { get; set; }
                /// <summary>
                /// TotalofOtherIncomes and TotalofAggregateIncomes are stored figures and are not
                /// recomputed from the amounts or rows above.
                /// </summary>
                public long TotalofOtherIncomes { get; set; }
                public long TotalofAggregateIncomes { get; set; }
            }
            #endregion
            #region Schedule ER
            /// <summary>
            /// Here OthersIncDtlsJson is declared at schedule level rather than inside
            /// OthersIncJson, so OthersIncJson and OtherExpensesJson both use it. Rows of other
            /// expenses are therefore written with the keys OthNatOfInc and OthAmount.
            /// </summary>
            public class ScheduleERJson
            {
                #region OthersInc
                public class OthersIncJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                }
                public class OthersIncDtlsJson
                {
                    public string OthNatOfInc { get; set; }
                    public long OthAmount { get; set; }
                }
                #endregion
                #region OtherExpenses
                /// <summary>
                /// The list property is named OthersIncDtls, so an expense list appears in JSON as
                /// OtherExpenses.OthersIncDtls.
                /// </summary>
                public class OtherExpensesJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                }
                #endregion
                #region ExpOnObjOfTrustInstn
                /// <summary>
                /// TotalB is stored as assigned; no code here adds up the category amounts into it.
                /// </summary>
                public class ExpOnObjOfTrustInstnJson
                {
                    public long OtherThanCorpus { get; set; }
                    public long Religious { get; set; }
                    public long ReliefOfPoor { get; set; }
                    public long Educational { get; set; }
                    public long Yoga { get; set; }
                    public long MedicalRelief { get; set; }
                    public long PreservationOfEnvrmnt { get; set; }
                    public long PreservationOfMonumentsEtc { get; set; }
                    public long GeneralPublicUtility { get; set; }
                    public long TotalB { get; set; }
                }
                #endregion
                public long Rent { get; set; }
                public long Repair { get; set; }
                public long Compensation { get; set; }
                public long Insurance { get; set; }
                public long WorkStafWelfareExp { get; set; }
                public long EntertainHospit { get; set; }
                public long Advertisement { get; set; }
                public long PrfnlCsulncyFee { get; set; }
                public long CovncTrvlExp { get; set; }
                public long RemunerationToTrustee { get; set; }
                public long RatesTaxPaidPayGovt { get; set; }
                public long Interest { get; set; }
                public long AuditFee { get; set; }
                /// <summary>
                /// The OtherExpenses block is left out when null. TotothRevExp below is not summed
                /// from its rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherExpensesJson OtherExpenses { get; set; }
                public long TotothRevExp { get; set; }
                public long TotalA { get; set; }
                /// <summary>
                /// Dropped as a whole when null. Once present, every category amount is written,
                /// zeros included.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExpOnObjOfTrustInstnJson ExpOnObjOfTrustInstn { get; set; }

                public long DonFormingPartCorpusFund { get; set; }
                public long AnyOthrDisallowableExpenditure { get; set; }
                /// <summary>
                /// TotRevExp, like TotalA and ExpTotal, is a plain stored number with no link in
                /// code to the amounts it sits beside.
                /// </summary>
                public long TotRevExp { get; set; }
                public long IncDerFrmPrprty { get; set; }
                public long IncDeemdPrcdngYr { get; set; }
                public long EarlierYrIncUpto15Per { get; set; }
                public long BorrowedFund { get; set; }
                /// <summary>
                /// The other-income rows share the schedule-level row type with OtherExpenses, so a
                /// row object can be moved between the two lists without conversion.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                public long ExpTotal { get; set; }
                public long TotAmtAppDrngYrRevAcc { get; set; }
                public long ExpNotAllowedApplication { get; set; }

                /// <summary>
                /// From here on the members are plain longs that are always written, zero included;
                /// TotAmountAllowedApplication is one more stored figure.
                /// </summary>
                public long DonationTowardsOtherThanCorpus { get; set; }
                public long DonationNotSameObject { get; set; }
                public long DonationOtherThanTrust { get; set; }
                public long ApplicationOutSideIndia { get; set; }
                public long AppliedBeyondObject { get; set; }
                public long IncAccumulatedEarlierYr { get; set; }
                public long Corpus { get; set; }
                public long AmountNotPaidPY { get; set; }
                public long AmountPaidPY { get; set; }
                public long TotAmountAllowedApplication { get; set; }
            }
            #endregion
            #region Schedule EC
            /// <summary>
            /// Declares two separate nested row types, both named OthersIncDtlsJson, one inside
            /// OtherCapitalExpJson and one inside OthersIncJson. A row built for one list cannot be
            /// added to the other without copying its two fields.
            /// </summary>
            public class ScheduleECJson
            {
                #region OtherCapitalExp
                public class OtherCapitalExpJson
                {
                    /// <summary>
                    /// C# resolves OthersIncDtlsJson to the type nested in the innermost enclosing
                    /// class, which here is OtherCapitalExpJson's own row type.
                    /// </summary>
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlsJson
                    {
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }
                #endregion
                #region OthersInc
                public class OthersIncJson
                {
                    /// <summary>
                    /// Resolves to OthersIncJson's own nested row type in the same way, so this
                    /// list and the capital-expense list hold different types with identical JSON
                    /// shape.
                    /// </summary>
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlsJson
                    {
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }
                #endregion
                public long AddCapWork { get; set; }
                public long AcqtFixAsst { get; set; }
                public long Exetnus111A { get; set; }
                /// <summary>
                /// Leaves out the OtherCapitalExp block when null; TotofOthCapExp and TotofCapExp
                /// are not summed from its rows or from the amounts above.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherCapitalExpJson OtherCapitalExp { get; set; }
                public long TotofOthCapExp { get; set; }
                public long TotofCapExp { get; set; }
                public long IncDerFrmPrprty { get; set; }
                public long IncAccumulatedEarlierYr { get; set; }
                public long IncDeemdPrcdngYr { get; set; }
                public long EarlierYrIncUpto15Per { get; set; }
                public long Corpus { get; set; }
                public long BorrowedFund { get; set; }
                /// <summary>
                /// Drops the OthersInc block when null; TotOthInc stays whatever was assigned.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                public long TotOthInc { get; set; }
                public long TotAmtAppDrngYrCapAcc { get; set; }
                public long AmountNotPaidPY { get; set; }
                public long AmountPaidPY { get; set; }
                public long TotAmountAllowedApplication { get; set; }
            }
            #endregion
            #region Schedule IE_I
            /// <summary>
            /// Three always-written amounts with no optional members.
            /// </summary>
            public class ScheduleIE_IJson
            {
                public long TotRcptVoluntaryContr { get; set; }
                public long AppIncTwrdsObjInstn { get; set; }
                public long AccmltnOfInc { get; set; }
            }
            #endregion
            #region Schedule IE_II
            /// <summary>
            /// Each income head is a string flag followed by an amount. The flag is always written
            /// and the amount is dropped when zero: HPIncome set with IncomeFromHP = 0 yields the
            /// HPIncome key and no IncomeFromHP key, while IncomeFromHP = 12000 writes
            /// "IncomeFromHP":12000.
            /// </summary>
            public class ScheduleIE_IIJson
            {
                public long TotRcptVoluntaryContr { get; set; }
                public long AppIncTwrdsObjInstn { get; set; }
                public long AccmltnOfInc { get; set; }
                /// <summary>
                /// Always written, nulls included, since no ShouldSerialize method exists for it.
                /// </summary>
                public string AnyIncomeTaxable { get; set; }
                public string HPIncome { get; set; }
                public long IncomeFromHP { get; set; }
                /// <summary>
                /// Only an exact zero is dropped; a negative amount is non-zero, so -500 still
                /// appears in the output.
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
                /// Same zero test for the business head; a null BPIncome flag is still written as
                /// null, independently of this amount.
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
                /// Reading input is unaffected: a missing IncomeFromCG key deserializes to 0, which
                /// this method then drops again on output, so a round trip keeps the key absent.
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
                /// Because a value written explicitly as 0 in the input is also dropped on the way
                /// back out, output cannot show whether the input had 0 or no key.
                /// </summary>
                public bool ShouldSerializeIncomeFromOS()
                {
                    if (IncomeFromOS != 0)
                        return true;
                    else
                        return false;
                }
            }
            #endregion
            #region Schedule IE_III
            /// <summary>
            /// Wraps a list of institution rows. The list has no null handling, so a null list is
            /// written as null and an empty list as [].
            /// </summary>
            public class ScheduleIE_IIIJson
            {
                #region ScheduleIEIIIDtls
                /// <summary>
                /// Among the address strings only PremisesBuildingName and RoadStreetPostOffice are
                /// dropped when null or empty; the other strings and all numeric members are always
                /// written.
                /// </summary>
                public class ScheduleIEIIIDtlsJson
                {
                    public string ObjectiveOfInstitution { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        // treat as ignore the null value while serializing the attribute
                        if (string.IsNullOrEmpty(PremisesBuildingName))
                            return false;
                        else
                            return true;
                    }
                    public string RoadStreetPostOffice { get; set; }
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        // treat as ignore the null value while serializing the attribute
                        if (string.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;
                        else
                            return true;
                    }
                    public string AreaLocality { get; set; }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// A long with no ShouldSerialize method, so an unset code is written as 0,
                    /// unlike the address PinCode under ScheduleHPJson, which is dropped at zero.
                    /// </summary>
                    public long PinCode { get; set; }
                    public long TotRcptVoluntaryContr { get; set; }
                    public long GovtGrants { get; set; }
                    public long AmountAppliedObj { get; set; }
                    public long BalanceAccumulated { get; set; }
                }
                #endregion
                public List<ScheduleIEIIIDtlsJson> ScheduleIEIIIDtls { get; set; }
            }
            #endregion
            #region Schedule IE_IV
            /// <summary>
            /// Rows share the address layout of ScheduleIE_IIIJson but carry GrossAnnualReceipts in
            /// place of TotRcptVoluntaryContr and GovtGrants, and hold PinCode as an int.
            /// </summary>
            public class ScheduleIE_IVJson
            {
                #region ScheduleIEIVDtls
                public class ScheduleIEIVDtlsJson
                {
                    public string ObjectiveOfInstitution { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        // treat as ignore the null value while serializing the attribute
                        if (string.IsNullOrEmpty(PremisesBuildingName))
                            return false;
                        else
                            return true;
                    }
                    public string RoadStreetPostOffice { get; set; }
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        // treat as ignore the null value while serializing the attribute
                        if (string.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;
                        else
                            return true;
                    }
                    public string AreaLocality { get; set; }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// An int, so an input number above 2,147,483,647 cannot be read into it and
                    /// Json.NET reports it as too large for an Int32; zero is always written.
                    /// </summary>
                    public int PinCode { get; set; }
                    public long GrossAnnualReceipts { get; set; }
                    public long AmountAppliedObj { get; set; }
                    public long BalanceAccumulated { get; set; }
                }
                #endregion
                /// <summary>
                /// No null handling: an unset list is written as null.
                /// </summary>
                public List<ScheduleIEIVDtlsJson> ScheduleIEIVDtls { get; set; }
            }
            #endregion
            #region ScheduleHP
            /// <summary>
            /// One PropertyDetails entry per property, each holding its address, ownership share,
            /// optional co-owner and tenant lists, and rent figures. PassThroghIncome and
            /// TotalIncomeChargeableUnHP sit beside the list and are stored values, not sums over
            /// it.
            /// </summary>
            public class ScheduleHPJson
            {
                #region PropertyDetails
                public class PropertyDetailsJson
                {
                    /// <summary>
                    /// An int that is always written; nothing here checks that serial numbers are
                    /// unique or in sequence.
                    /// </summary>
                    public int HPSNo { get; set; }
                    #region AddressDetailWithZipCode
                    /// <summary>
                    /// Carries both an int PinCode dropped at zero and a string ZipCode dropped
                    /// when null or empty, so an address can emit either one, both or neither.
                    /// </summary>
                    public class AddressDetailWithZipCodeJson
                    {
                        public string AddrDetail { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public int PinCode { get; set; }
                        /// <summary>
                        /// PinCode 0, the default for an unset int, removes the key; any other
                        /// value, such as 400001, is written.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            // treat as ignore the null value while serializing the attribute
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                    }
                    #endregion
                    /// <summary>
                    /// No null handling, so a property row without an address object is written
                    /// with "AddressDetailWithZipCode": null.
                    /// </summary>
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    /// <summary>
                    /// PropertyOwner and PropCoOwnedFlg are always written strings; nothing in code
                    /// ties PropCoOwnedFlg to whether CoOwners holds rows.
                    /// </summary>
                    public string PropertyOwner { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    public double AssessePercentShareProp { get; set; }
                    /// <summary>
                    /// Compares the double with 0 exactly: 50.5 or 0.01 is written, while 0 and
                    /// -0.0 are dropped, because -0.0 == 0 is true in C#.
                    /// </summary>
                    public bool ShouldSerializeAssessePercentShareProp()
                    {
                        if (AssessePercentShareProp != 0)
                            return true;
                        else
                            return false;
                    }
                    #region CoOwners
                    /// <summary>
                    /// The PAN and Aadhaar members are each dropped on their own when null or
                    /// empty, so a row may carry one, both or neither, while CoOwnersSNo and
                    /// NameCoOwner are always written.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            // treat as ignore the null value while serializing the attribute
                            if (string.IsNullOrEmpty(PAN_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            // treat as ignore the null value while serializing the attribute
                            if (string.IsNullOrEmpty(Aadhaar_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// Same exact-zero test as the owner's share; nothing here checks that the
                        /// owner's and co-owners' shares add up to any total.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty()
                        {
                            if (PercentShareProperty != 0)
                                return true;
                            else
                                return false;
                        }
                    }
                    #endregion
                    /// <summary>
                    /// A null list removes the CoOwners key, while an empty list still writes
                    /// "CoOwners":[].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    /// <summary>
                    /// The key is written with the lower-case first letter exactly as the property
                    /// is named, and the value is always written, nulls included.
                    /// </summary>
                    public string ifLetOut { get; set; }
                    #region TenantDetails
                    /// <summary>
                    /// Three identity strings, each dropped independently when null or empty;
                    /// TenantSNo and NameofTenant are always written.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        public bool ShouldSerializePANofTenant()
                        {
                            // treat as ignore the null value while serializing the attribute
                            if (string.IsNullOrEmpty(PANofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            // treat as ignore the null value while serializing the attribute
                            if (string.IsNullOrEmpty(AadhaarofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant()
                        {
                            // treat as ignore the null value while serializing the attribute
                            if (string.IsNullOrEmpty(PANTANofTenant))
                                return false;
                            else
                                return true;
                        }
                    }
                    #endregion
                    /// <summary>
                    /// Left out when null; an empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    #region Rentdetails
                    /// <summary>
                    /// All figures are stored as assigned: BalanceALV, ThirtyPercentOfBalance,
                    /// TotalDeduct and IncomeOfHP are not computed here, so a caller that changes
                    /// AnnualLetableValue or LocalTaxes must set the dependent members too.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        public long LocalTaxes { get; set; }
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        /// <summary>
                        /// The only member of this class dropped at zero; every other rent figure
                        /// is written even when 0.
                        /// </summary>
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (ArrearsUnrealizedRentRcvd != 0)
                                return true;
                            else
                                return false;
                        }
                        public long IncomeOfHP { get; set; }
                    }
                    #endregion
                    /// <summary>
                    /// No null handling, so a missing rent block is written as null.
                    /// </summary>
                    public RentdetailsJson Rentdetails { get; set; }
                }
                #endregion
                /// <summary>
                /// No null handling: an unset list is written as null, not omitted.
                /// </summary>
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }
            }
            #endregion
            #region ScheduleCG
            public partial class ScheduleCGJson
            {
                /// <summary>
                /// ShortTermCapGain and LongTermCapGain have no null handling and are written as
                /// null when unset, while DeducClaimInfo below is left out when null;
                /// IncChargeableHeadCapGain is always written.
                /// </summary>
                public ShortTermCapGainJson ShortTermCapGain { get; set; }
                public LongTermCapGainJson LongTermCapGain { get; set; }
                public long IncChargeableHeadCapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }
            }
            #endregion
        }
        #endregion
    }
}

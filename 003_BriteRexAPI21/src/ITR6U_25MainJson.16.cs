#pragma warning disable

using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleALJSon
            {
                public partial class AsstLiabilitiesUnlistedCompanyJSon
                {
                    /// <summary>
                    /// Holds one row of other securities in four stages: opening balance, acquired
                    /// during the year, transferred, and closing balance. Opening and closing
                    /// figures are always written. Acquisition and transfer figures and the
                    /// optional strings are left out when they hold their default. For example,
                    /// with ShrsAcqNumberOfSecurities = 0 and SaleConsideration = 0, the output has
                    /// no key for either, but OpenBalNumberOfSecurities = 0 is still written as 0.
                    /// </summary>
                    public class DtlsOtherSecuritiesUCJson
                    {
                        public string SecuritiesType { get; set; }
                        public string SecuritiesTypeOthers { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by its name and skips SecuritiesTypeOthers
                        /// when it returns false. Both null and "" therefore leave the key out
                        /// entirely. A string of spaces is not empty, so it is still written.
                        /// </summary>
                        public bool ShouldSerializeSecuritiesTypeOthers()
                        {
                            if (string.IsNullOrEmpty(SecuritiesTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// ListedUnlistedFlag and the opening-balance properties below have no
                        /// ShouldSerialize companion, so this class never filters them; a zero
                        /// count or cost is written as 0.
                        /// </summary>
                        public string ListedUnlistedFlag { get; set; }
                        public long OpenBalNumberOfSecurities { get; set; }
                        public double OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfSecurities { get; set; }
                        /// <summary>
                        /// Only exactly zero is dropped; a negative count such as -5 passes the !=
                        /// 0 test and is written.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqNumberOfSecurities()
                        {
                            if (ShrsAcqNumberOfSecurities != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// The date is kept as a raw string. Nothing here parses or checks its
                        /// format, and the paired method drops it only when it is null or empty.
                        /// </summary>
                        public string SubscriptionPurchaseDate { get; set; }
                        public bool ShouldSerializeSubscriptionPurchaseDate()
                        {
                            if (string.IsNullOrEmpty(SubscriptionPurchaseDate))
                                return false;
                            else
                                return true;
                        }
                        public double FaceValuePerShare { get; set; }
                        /// <summary>
                        /// The double is compared with 0 exactly, so 0.0 is left out while any
                        /// nonzero amount such as 0.01 is written.
                        /// </summary>
                        public bool ShouldSerializeFaceValuePerShare()
                        {
                            if (FaceValuePerShare != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// The issue and purchase prices are long here and hold whole numbers only,
                        /// while the face value beside them is a double.
                        /// </summary>
                        public long IssuePriceSecurity { get; set; }
                        public bool ShouldSerializeIssuePriceSecurity()
                        {
                            if (IssuePriceSecurity != 0)
                                return true;
                            else
                                return false;
                        }
                        public long PurchasePricePerSecurity { get; set; }
                        public bool ShouldSerializePurchasePricePerSecurity()
                        {
                            if (PurchasePricePerSecurity != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Transfer count and sale consideration are filtered independently. A row
                        /// can therefore show a nonzero count with no consideration key, or the
                        /// reverse, if only one is set.
                        /// </summary>
                        public long ShrsTrsNumberOfSecurities { get; set; }
                        public bool ShouldSerializeShrsTrsNumberOfSecurities()
                        {
                            if (ShrsTrsNumberOfSecurities != 0)
                                return true;
                            else
                                return false;
                        }
                        public long SaleConsideration { get; set; }
                        public bool ShouldSerializeSaleConsideration()
                        {
                            if (SaleConsideration != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Nothing in this class derives the closing figures from the opening,
                        /// acquired and transferred amounts. Whatever is assigned is written, 0
                        /// included, since neither closing property has a ShouldSerialize method.
                        /// </summary>
                        public long ClBalNumberOfSecurities { get; set; }
                        public double ClBalAcquisitionCost { get; set; }
                    }
                    /// <summary>
                    /// Holds one unlisted-company shareholding, identified by CompanyName and PAN,
                    /// with the same four stages as the securities row above. The same rule
                    /// applies: only the acquisition and transfer figures and the purchase date are
                    /// dropped at their default. Here the opening acquisition cost is a long while
                    /// the closing cost is a double, and the issue price per share is a double
                    /// while the purchase price stays long.
                    /// </summary>
                    public class DtlsUnListedEquitySharesUCJson
                    {
                        public string CompanyName { get; set; }
                        public string PAN { get; set; }
                        public long OpenBalNumberOfShares { get; set; }
                        public long OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { get; set; }
                        /// <summary>
                        /// As with the other counts, only exactly 0 is omitted; negative values are
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqNumberOfShares()
                        {
                            if (ShrsAcqNumberOfShares != 0)
                                return true;
                            else
                                return false;
                        }
                        public string SubscriptionPurchaseDate { get; set; }
                        /// <summary>
                        /// Skipped when null or empty; no date format is enforced on the string.
                        /// </summary>
                        public bool ShouldSerializeSubscriptionPurchaseDate()
                        {
                            if (string.IsNullOrEmpty(SubscriptionPurchaseDate))
                                return false;
                            else
                                return true;
                        }
                        public double FaceValuePerShare { get; set; }
                        public bool ShouldSerializeFaceValuePerShare()
                        {
                            if (FaceValuePerShare != 0)
                                return true;
                            else
                                return false;
                        }
                        public double IssuePricePerShare { get; set; }
                        /// <summary>
                        /// Exact comparison with 0: an issue price of 0.0 is omitted and 25.5 is
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeIssuePricePerShare()
                        {
                            if (IssuePricePerShare != 0)
                                return true;
                            else
                                return false;
                        }
                        public long PurchasePricePerShare { get; set; }
                        public bool ShouldSerializePurchasePricePerShare()
                        {
                            if (PurchasePricePerShare != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// A row with no transfer, where both ShrsTrsNumberOfShares and
                        /// SaleConsideration are 0, serializes with neither key.
                        /// </summary>
                        public long ShrsTrsNumberOfShares { get; set; }
                        public bool ShouldSerializeShrsTrsNumberOfShares()
                        {
                            if (ShrsTrsNumberOfShares != 0)
                                return true;
                            else
                                return false;
                        }
                        public long SaleConsideration { get; set; }
                        public bool ShouldSerializeSaleConsideration()
                        {
                            if (SaleConsideration != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// The closing count and cost have no filter and are always written, even
                        /// at 0.
                        /// </summary>
                        public long ClBalNumberOfShares { get; set; }
                        public double ClBalAcquisitionCost { get; set; }
                    }
                    /// <summary>
                    /// Holds listed equity movements in four stages, each a share count, a
                    /// share-type string and a cost or consideration. Unlike the two classes above,
                    /// the numeric properties here have no ShouldSerialize methods, so every count
                    /// and amount is written even when 0. Only the acquired, transferred and
                    /// closing share-type strings are dropped when null or empty. OpenBalShareType
                    /// has no such method and is always present.
                    /// </summary>
                    public class DtlsListedEquitySharesUCJson
                    {
                        public long OpenBalNumberOfShares { get; set; }
                        public string OpenBalShareType { get; set; }
                        public double OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { get; set; }
                        public string ShrsAcqShareType { get; set; }
                        /// <summary>
                        /// Returns false for null or "". In that case the row has no
                        /// ShrsAcqShareType key, while ShrsAcqNumberOfShares and
                        /// ShrsAcqAcquisitionCost still appear.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqShareType()
                        {
                            if (string.IsNullOrEmpty(ShrsAcqShareType))
                                return false;
                            else
                                return true;
                        }
                        public double ShrsAcqAcquisitionCost { get; set; }
                        public long ShrsTrsNumberOfShares { get; set; }
                        public string ShrsTrsShareType { get; set; }
                        /// <summary>
                        /// Same null-or-empty rule for the transfer stage; ShrsTrsSaleConsdr is
                        /// still written beside it.
                        /// </summary>
                        public bool ShouldSerializeShrsTrsShareType()
                        {
                            if (string.IsNullOrEmpty(ShrsTrsShareType))
                                return false;
                            else
                                return true;
                        }
                        public double ShrsTrsSaleConsdr { get; set; }
                        public long ClBalNumberOfShares { get; set; }
                        public string ClBalShareType { get; set; }
                        /// <summary>
                        /// Same rule for the closing stage; ClBalNumberOfShares and
                        /// ClBalAcquisitionCost stay in the output.
                        /// </summary>
                        public bool ShouldSerializeClBalShareType()
                        {
                            if (string.IsNullOrEmpty(ClBalShareType))
                                return false;
                            else
                                return true;
                        }
                        public double ClBalAcquisitionCost { get; set; }
                    }
                    /// <summary>
                    /// Holds one land or building entry with address, PIN code, acquisition date,
                    /// cost and purpose. No property is filtered, so every key is written.
                    /// </summary>
                    public class DtlsBldLandNotResHouseUCJson
                    {
                        public string Address { get; set; }
                        public int PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                    }
                    public class DtlsBldLandResHouseUCJson
                    {
                        public string Address { get; set; }
                        /// <summary>
                        /// PinCode is a long in this class but an int in
                        /// DtlsBldLandNotResHouseUCJson, which otherwise has the same five
                        /// properties.
                        /// </summary>
                        public long PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                    }
                }
            }
            /// <summary>
            /// Holds three strings and one long amount. No property is filtered here, so each
            /// string is passed to the serializer whatever it holds.
            /// </summary>
            public class DeductionUs10AAJSon
            {
                public string UndrtakAsPrSchedule10AA { get; set; }
                public long AmountDedSchedule10AA { get; set; }
                public string DateSEZAct { get; set; }
                public string DeductionUs10AAFlg { get; set; }
            }
            /// <summary>
            /// One row of a section string with its eligible amount and deduction figure; both
            /// amounts are written even at 0.
            /// </summary>
            public class DeductionUndChapVIAJSon
            {
                public string Section { get; set; }
                public long EligibleAmount { get; set; }
                public long DeductionAttribute { get; set; }
            }
            /// <summary>
            /// The long-term and short-term rows below have the same three properties and no
            /// filtering, so each key is always written.
            /// </summary>
            public class LongTermCapitalGainJSon
            {
                public string Section { get; set; }
                public long AmountUtilizedCG { get; set; }
                public long AmountUtilized { get; set; }
            }
            public class ShortTermCapitalGainJSon
            {
                public string Section { get; set; }
                public long AmountUtilizedCG { get; set; }
                public long AmountUtilized { get; set; }
            }
            public class ScheduleGSTJSon
            {
                /// <summary>
                /// A null list leaves out the TurnoverGrsRcptForGSTIN key. An empty but non-null
                /// list is not null, so it is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJSon> TurnoverGrsRcptForGSTIN { get; set; }
            }
            public class TurnoverGrsRcptForGSTINJSon
            {
                /// <summary>
                /// Each entry pairs one GSTINNo with its turnover amount, and both are always
                /// written.
                /// </summary>
                public string GSTINNo { get; set; }
                public long AmtTurnGrossRcptGSTIN { get; set; }
            }
            public class ScheduleFDJSon
            {
                /// <summary>
                /// Four payment and receipt totals on capital and revenue account; all four are
                /// written, zeros included.
                /// </summary>
                public long PaymntMadeOnCapitalAcc { get; set; }
                public long PaymntMadeOnRevenueAcc { get; set; }
                public long ReceiptsOnCapitalAcc { get; set; }
                public long ReceiptsOnRevenueAcc { get; set; }
            }
            /// <summary>
            /// Groups the income summary. ProfBusGain, CapGain, IncFromOS and
            /// DeductionsUndSchVIADtl are dropped when null, while every long total is written even
            /// at 0.
            /// </summary>
            public class PartB_TIJson
            {
                public long IncomeFromHP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfBusGainJSon ProfBusGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapGainJSon CapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOSJSon IncFromOS { get; set; }
                /// <summary>
                /// No property here is computed from the others. TotalTI, GrossTotalIncome and
                /// TotalIncome are stored and written exactly as assigned.
                /// </summary>
                public long TotalTI { get; set; }
                public long CurrentYearLoss { get; set; }
                public long BalanceAfterSetoffLosses { get; set; }
                public long BroughtFwdLossesSetoff { get; set; }
                public long GrossTotalIncome { get; set; }
                public long IncChargeTaxSplRate111A112 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsUndSchVIADtlJSon DeductionsUndSchVIADtl { get; set; }
                public long DeductionsUnder10Aor10AA { get; set; }
                public long TotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long IncChargeableTaxNormalRates { get; set; }
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public long LossesOfCurrentYearCarriedFwd { get; set; }
                public long DeemedTotIncSec115JB { get; set; }
            }
            public class ProfBusGainJSon
            {
                /// <summary>
                /// TotProfBusGain below is not derived from these amounts in this class; each long
                /// holds what was assigned.
                /// </summary>
                public long ProfGainNoSpecBus { get; set; }
                public long IncmForeignCompRule10TIA { get; set; }
                public long ProfGainSpecBus { get; set; }
                public long ProfGainSpecifiedBus { get; set; }
                public long IncChrgblTaxSplRate { get; set; }
                public long TotProfBusGain { get; set; }
            }
            public class CapGainJSon
            {
                /// <summary>
                /// With ShortTerm and LongTerm both null, only the three long totals remain.
                /// Assigning a fresh ShortTermJSon instead writes an object whose six keys are all
                /// 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermJSon ShortTerm { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermJSon LongTerm { get; set; }
                public long TotalCapGains { get; set; }
                public long ShortTermLongTermTotal { get; set; }
                public long CapGains30Per115BBH { get; set; }
            }
            public class ShortTermJSon
            {
                /// <summary>
                /// Short-term amounts are split by the percentages in their names. TotalShortTerm
                /// is an independent value, not a sum computed here.
                /// </summary>
                public long ShortTerm15Per { get; set; }
                public long ShortTerm20Per { get; set; }
                public long ShortTerm30Per { get; set; }
                public long ShortTermAppRate { get; set; }
                public long ShortTermSplRateDTAA { get; set; }
                public long TotalShortTerm { get; set; }
            }
            public class LongTermJSon
            {
                /// <summary>
                /// Same pattern for long-term amounts. Json.NET uses each property name unchanged
                /// as its key, so LongTerm12_5Per appears with the underscore.
                /// </summary>
                public long LongTerm10Per { get; set; }
                public long LongTerm12_5Per { get; set; }
                public long LongTerm20Per { get; set; }
                public long LongTermSplRateDTAA { get; set; }
                public long TotalLongTerm { get; set; }
            }
            public class IncFromOSJSon
            {
                /// <summary>
                /// TotIncFromOS is stored, not summed; all four amounts are always written.
                /// </summary>
                public long OtherSrcThanOwnRaceHorse { get; set; }
                public long IncChargblSplRate { get; set; }
                public long FromOwnRaceHorse { get; set; }
                public long TotIncFromOS { get; set; }
            }
            public class DeductionsUndSchVIADtlJSon
            {
                /// <summary>
                /// Three long figures with no filtering; TotDeductUndSchVIA is not computed from
                /// the two parts here.
                /// </summary>
                public long PartBchapterVIA { get; set; }
                public long PartCchapterVIA { get; set; }
                public long TotDeductUndSchVIA { get; set; }
            }
            public class PartB_TTIJSon
            {
                /// <summary>
                /// Each of the three child blocks is omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJSon ComputationOfTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPaidJSon TaxPaid { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJSon Refund { get; set; }
                /// <summary>
                /// AssetOutsideIndiaFlg has no filter in this class and is handed to the serializer
                /// even when null.
                /// </summary>
                public string AssetOutsideIndiaFlg { get; set; }
            }
            public class ComputationOfTaxLiabilityJSon
            {
                /// <summary>
                /// Nested blocks are omitted when null, while the long figures between them are
                /// always written. No arithmetic links GrossTaxPayable, TaxPayableAfterCredUs115JAA
                /// and NetTaxLiability here; each holds what was assigned.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPayableOnDeemedTIJSon TaxPayableOnDeemedTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPayableOnTIJSon TaxPayableOnTI { get; set; }
                public long GrossTaxPayable { get; set; }
                public long CredUs115JAATaxPaid { get; set; }
                public long TaxPayableAfterCredUs115JAA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReliefJSon TaxRelief { get; set; }
                public long NetTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IntrstPayJSon IntrstPay { get; set; }
                public long AggregateTaxInterestLiability { get; set; }
            }
            public class TaxPayableOnDeemedTIJSon
            {
                /// <summary>
                /// Four long tax figures; TotalTax is stored as given, not added up from the
                /// others.
                /// </summary>
                public long TaxDeemedTISec115JB { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                public long TotalTax { get; set; }
            }
            public class TaxPayableOnTIJSon
            {
                /// <summary>
                /// Eight long figures, all always written; GrossTaxLiability and TotalSurcharge are
                /// not derived in this class.
                /// </summary>
                public long TaxAtNormalRates { get; set; }
                public long TaxAtSpecialRates { get; set; }
                public long TaxPayableOnTotInc { get; set; }
                public long Surcharge25ofSI { get; set; }
                public long SurchargeOnTaxPayable { get; set; }
                public long TotalSurcharge { get; set; }
                public long EducationCess { get; set; }
                public long GrossTaxLiability { get; set; }
            }
            public class TaxReliefJSon
            {
                /// <summary>
                /// TotTaxRelief is stored as assigned; with Section90 = 100 and Section91 = 50 it
                /// stays 0 unless set.
                /// </summary>
                public long Section90 { get; set; }
                public long Section91 { get; set; }
                public long TotTaxRelief { get; set; }
            }
            public class IntrstPayJSon
            {
                /// <summary>
                /// Interest and fee amounts plus TotalIntrstPay; every key is written even at 0.
                /// </summary>
                public long IntrstPayUs234A { get; set; }
                public long IntrstPayUs234B { get; set; }
                public long IntrstPayUs234C { get; set; }
                public long LateFilingFee234F { get; set; }
                public long TotalIntrstPay { get; set; }
            }
            public class TaxPaidJSon
            {
                /// <summary>
                /// Unlike the child objects of the neighbouring blocks, TaxesPaid carries no
                /// NullValueHandling.Ignore, so this class does not drop it when null. Under
                /// Json.NET's default settings it is then written as "TaxesPaid": null.
                /// </summary>
                public TaxesPaidJSon TaxesPaid { get; set; }
                public long BalTaxPayable { get; set; }
                public long NetTaxPayable115TD { get; set; }
                public long TaxPayable115TD { get; set; }
                public long NetRefundAdjust { get; set; }
            }
            public class TaxesPaidJSon
            {
                /// <summary>
                /// TotalTaxesPaid is not summed here. With AdvanceTax 1000 and TDS 500, it stays 0
                /// unless it is set separately.
                /// </summary>
                public long AdvanceTax { get; set; }
                public long TDS { get; set; }
                public long TCS { get; set; }
                public long SelfAssessmentTax { get; set; }
                public long TotalTaxesPaid { get; set; }
            }
            public class RefundJSon
            {
                /// <summary>
                /// RefundDue is always written; BankAccountDtls is dropped only when null.
                /// </summary>
                public long RefundDue { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BankAccountDtlsJSon BankAccountDtls { get; set; }
            }
            public class BankAccountDtlsJSon
            {
                /// <summary>
                /// BankDtlsFlag has no filter. The two lists below are left out only when null; an
                /// empty list is written as [].
                /// </summary>
                public string BankDtlsFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BankDetailTypeJSon> AddtnlBankDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ForeignBankDetailsJSon> ForeignBankDetails { get; set; }
                /// <summary>
                /// One domestic account entry of five strings, none filtered. UseForRefund is a
                /// string rather than a bool, so its text is written exactly as stored.
                /// </summary>
                public class BankDetailTypeJSon
                {
                    public string IFSCCode { get; set; }
                    public string BankName { get; set; }
                    public string BankAccountNo { get; set; }
                    public string AccountType { get; set; }
                    public string UseForRefund { get; set; }
                }
                /// <summary>
                /// One foreign account entry of four strings; none has a filter, so all four keys
                /// are written.
                /// </summary>
                public class ForeignBankDetailsJSon
                {
                    public string SWIFTCode { get; set; }
                    public string BankName { get; set; }
                    public string CountryCode { get; set; }
                    public string IBAN { get; set; }
                }
            }
            public class ScheduleITJSon
            {
                /// <summary>
                /// The TaxPayment list is omitted when null. TotalTaxPayments is a separate stored
                /// value, not a sum of the list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJSon> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }
                /// <summary>
                /// One payment row. BSRCode, DateDep as a raw string, SrlNoOfChaln and Amt are
                /// always written; only PaymentType is optional.
                /// </summary>
                public class TaxPaymentJSon
                {
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Dropped when null or empty, so a row without a type serializes with four
                    /// keys instead of five.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType))
                            return false;
                        else
                            return true;
                    }
                }
            }
            public class ScheduleTDS2JSon
            {
                /// <summary>
                /// The row list is omitted when null; TotalTDSonOthThanSals is stored independently
                /// of it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJSon> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }
                /// <summary>
                /// One TDS credit row. The other person's PAN and Aadhaar, TANOfDeductor and
                /// DeductedYr are optional. GrossAmount, AmtCarriedFwd, HeadOfIncome, TDSSection
                /// and BroughtFwdTDSAmt are always written.
                /// </summary>
                public class TDSOthThanSalaryDtlsJSon
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// Each of the three string filters here returns true only for a non-empty
                    /// value. A row with none of them set therefore omits all three keys.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(PANofOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (string.IsNullOrEmpty(AadhaarOfOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    public string TANOfDeductor { get; set; }
                    public bool ShouldSerializeTANOfDeductor()
                    {
                        if (string.IsNullOrEmpty(TANOfDeductor))
                            return false;
                        else
                            return true;
                    }
                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// DeductedYr is a long tested with != 0, so 0 is left out while any nonzero
                    /// value, negatives included, is written. The TCS row below uses &gt; 0
                    /// instead.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// TaxDeductCreditDtls is dropped when null, like the other attributed
                    /// references.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public long AmtCarriedFwd { get; set; }
                    public string TDSSection { get; set; }
                }
            }
            public class ScheduleTDS3JSon
            {
                /// <summary>
                /// Same pattern as the TDS2 schedule: the list is omitted when null and the total
                /// is stored on its own.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJSon> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }
            }
            /// <summary>
            /// Same properties as the TDS2 row, plus optional PANOfBuyerTenant and
            /// AadhaarOfBuyerTenant. All four identity strings are filtered by the same
            /// null-or-empty test.
            /// </summary>
            public class TDS3onOthThanSalDtlsJSon
            {
                public string TDSCreditName { get; set; }
                public string PANofOtherPerson { get; set; }
                public bool ShouldSerializePANofOtherPerson()
                {
                    if (string.IsNullOrEmpty(PANofOtherPerson))
                        return false;
                    else
                        return true;
                }
                public string AadhaarOfOtherPerson { get; set; }
                public bool ShouldSerializeAadhaarOfOtherPerson()
                {
                    if (string.IsNullOrEmpty(AadhaarOfOtherPerson))
                        return false;
                    else
                        return true;
                }
                public string PANOfBuyerTenant { get; set; }
                public bool ShouldSerializePANOfBuyerTenant()
                {
                    if (string.IsNullOrEmpty(PANOfBuyerTenant))
                        return false;
                    else
                        return true;
                }
                public string AadhaarOfBuyerTenant { get; set; }
                public bool ShouldSerializeAadhaarOfBuyerTenant()
                {
                    if (string.IsNullOrEmpty(AadhaarOfBuyerTenant))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// DeductedYr is an int here but a long in the TDS2 row; the != 0 test still writes
                /// negative values.
                /// </summary>
                public int DeductedYr { get; set; }
                public bool ShouldSerializeDeductedYr()
                {
                    if (DeductedYr != 0)
                        return true;
                    else
                        return false;
                }
                public long BroughtFwdTDSAmt { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                public long GrossAmount { get; set; }
                public string HeadOfIncome { get; set; }
                public long AmtCarriedFwd { get; set; }
                public string TDSSection { get; set; }
            }
            public class ScheduleTCSJson
            {
                /// <summary>
                /// TCSDetails is omitted when null; TotalSchTCS is not computed from it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJson> TCSDetails { get; set; }
                public long TotalSchTCS { get; set; }
                /// <summary>
                /// One TCS row. EmployerOrDeductorOrCollectDetl, TCSCurrFYDtls and
                /// TCSClaimedThisYearDtls carry no null filter, so this class does not drop them
                /// when null.
                /// </summary>
                public class TCSDetailsJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// The &gt; 0 test omits both zero and negative years. For example, -1 is
                    /// dropped here, whereas the TDS rows above would write it.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }
                    public long BroughtFwdTCSAmt { get; set; }
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    public long AmtCarriedFwd { get; set; }
                    public class EmployerOrDeductorOrCollectDetlJson
                    {
                        public string TCSCreditName { get; set; }
                        public string TAN { get; set; }
                        public string PANofOtherPerson { get; set; }
                        /// <summary>
                        /// The negated check gives the same result as the other string filters:
                        /// true only for a non-empty value.
                        /// </summary>
                        public bool ShouldSerializePANofOtherPerson()
                        {
                            if (!string.IsNullOrEmpty(PANofOtherPerson))
                                return true;
                            else
                                return false;
                        }
                    }
                    public class TCSCurrFYDtlsJson
                    {
                        /// <summary>
                        /// Amounts collected in own and other hands, both longs and always written.
                        /// </summary>
                        public long TCSAmtCollOwnHands { get; set; }
                        public long TCSAmtCollOthrHands { get; set; }
                    }
                    public class TCSClaimedThisYearDtlsJson
                    {
                        /// <summary>
                        /// The own-hands amount is a plain long, always written, while the
                        /// other-hands part is a nested object.
                        /// </summary>
                        public long TCSAmtCollOwnHands { get; set; }
                        public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }
                        public class TCSAmtCollOthrHandsJson
                        {
                            public long TaxClaimedTCS { get; set; }
                            /// <summary>
                            /// Written only when positive. If TaxClaimedTCS is 0 and PANOfOthrPrsn
                            /// is empty, the nested object serializes as {}.
                            /// </summary>
                            public bool ShouldSerializeTaxClaimedTCS()
                            {
                                if (TaxClaimedTCS > 0)
                                    return true;
                                else
                                    return false;
                            }
                            public string PANOfOthrPrsn { get; set; }
                            /// <summary>
                            /// Same non-empty rule as the other PAN filters.
                            /// </summary>
                            public bool ShouldSerializePANOfOthrPrsn()
                            {
                                if (!string.IsNullOrEmpty(PANOfOthrPrsn))
                                    return true;
                                else
                                    return false;
                            }
                        }
                    }
                }
            }
            public partial class PartB_ATIJson
            {
                /// <summary>
                /// HeadOfInc has no null filter, so unlike ScheduleIT1 at the end it is not dropped
                /// when null. Every long below is always written and holds what was assigned; none
                /// is computed from the others here.
                /// </summary>
                public HeadOfIncJson HeadOfInc { get; set; }
                public long LatestTotInc { get; set; }
                public long UpdatedTotInc { get; set; }
                public long AmtPayable { get; set; }
                public long AmtRefundable { get; set; }
                public long LastAmtPayable { get; set; }
                public long Refund { get; set; }
                public long TotRefund { get; set; }
                public long FeeIncUS234F { get; set; }
                public long RegAssessementTAX { get; set; }
                public long AggrLiabilityRefund { get; set; }
                public long AggrLiabilityNoRefund { get; set; }
                public long AddtnlIncTax { get; set; }
                public long NetPayable { get; set; }
                public long TaxUS140B { get; set; }
                public long TaxDue10_11 { get; set; }
                /// <summary>
                /// ScheduleIT1 is left out of the output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }
            }
        }
    }
}

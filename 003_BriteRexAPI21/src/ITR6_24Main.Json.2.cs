/*
 * Plain data classes, nested inside ITR6_24MainJson.ITRJSon, that Json.NET maps to and from JSON.
 * They cover asset and liability rows, deduction and capital gain entries, total income and tax
 * computation parts, bank account lists, tax payment rows and TDS and TCS credit rows. The classes
 * hold no logic of their own, and each JSON key is the property name as written, because no
 * JsonProperty here sets a name. Output is trimmed in two ways: NullValueHandling.Ignore drops a
 * null child object or list, and public ShouldSerializeX methods, which Json.NET calls by naming
 * convention, drop empty strings or zero numbers. Properties with neither are written every time
 * under Json.NET's default settings, so an unset long appears as 0 and an unset string as null.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleALJSon
            {
                public partial class AsstLiabilitiesUnlistedCompanyJSon
                {
                    /// <summary>
                    /// A null list leaves the DtlsJewelleryArchCollectionsUC key out of the output
                    /// entirely. An empty list is not null, so it is written as []. When reading, a
                    /// JSON null for this key is skipped rather than assigned.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsJewelleryArchCollectionsUCJson> DtlsJewelleryArchCollectionsUC { get; set; }

                    /// <summary>
                    /// One row per item. Quantity and AcquisitionCost are long and have no
                    /// ShouldSerialize check, so an unset cost is written as 0 rather than omitted.
                    /// </summary>
                    public class DtlsJewelleryArchCollectionsUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Json.NET calls this before writing AssetParticularsOthers. Null or ""
                        /// returns false and the key is omitted, while a value such as " " is
                        /// non-empty and is written. It has no effect on reading.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers() { if (string.IsNullOrEmpty(AssetParticularsOthers)) return false; else return true; }
                        public long Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                    }

                    /// <summary>
                    /// Person-wise balance row. OpeningBalance, AmountReceived, AmountPaid,
                    /// InterestCredited and ClosingBalance are stored as given, and nothing here
                    /// computes ClosingBalance from the others.
                    /// </summary>
                    public class DtlsLoansAdvancesUCJson
                    {
                        public string PersonName { get; set; }
                        public string PAN { get; set; }
                        public long OpeningBalance { get; set; }
                        /// <summary>
                        /// AmountReceived and InterestRate are double while the other amounts are
                        /// long. Json.NET writes a double with a decimal point, so a received
                        /// amount of 1500 is emitted as 1500.0, while a long 1500 stays 1500.
                        /// </summary>
                        public double AmountReceived { get; set; }
                        public long AmountPaid { get; set; }
                        public long InterestCredited { get; set; }
                        public long ClosingBalance { get; set; }
                        public double InterestRate { get; set; }
                    }

                    /// <summary>
                    /// Vehicle row. AcquisitionCost is a double here but a long in the jewellery
                    /// row, so a whole cost such as 250000 is written as 250000.0.
                    /// </summary>
                    public class DtlsVehiclestransportUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Same test as the jewellery row: a null or empty AssetParticularsOthers
                        /// is left out, and any other string is written.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers() { if (string.IsNullOrEmpty(AssetParticularsOthers)) return false; else return true; }
                        public string RegNumVehicle { get; set; }
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                    }

                    /// <summary>
                    /// Has the same members and numeric types as DtlsLoansAdvancesUCJson, so both
                    /// serialize to the same key set. They are still separate types and cannot be
                    /// assigned to each other.
                    /// </summary>
                    public class DtlsLiabilitiesUCJson
                    {
                        public string PersonName { get; set; }
                        public string PAN { get; set; }
                        public long OpeningBalance { get; set; }
                        public double AmountReceived { get; set; }
                        public long AmountPaid { get; set; }
                        public long InterestCredited { get; set; }
                        public long ClosingBalance { get; set; }
                        public double InterestRate { get; set; }
                    }

                    /// <summary>
                    /// Every money field is long and is written every time. ClosingBalance is not
                    /// derived here: with opening 100, contributed 50 and withdrawn 20, the closing
                    /// value stays whatever was set, 0 if unset.
                    /// </summary>
                    public class DtlsCapitalContributionOthEntityUCJson
                    {
                        public string EntityName { get; set; }
                        public string PAN { get; set; }
                        public long OpeningBalance { get; set; }
                        public long AmtContributedDrgTheYr { get; set; }
                        public long AmtWithdrawnDrgTheYr { get; set; }
                        public long AmtprofitLossDividend { get; set; }
                        public long ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// The middle block of fields is conditional. Acquisition count, purchase date,
                    /// face value, issue price, purchase price, transfer count and sale
                    /// consideration are each dropped when zero or empty. The opening and closing
                    /// balance fields are written every time.
                    /// </summary>
                    public class DtlsOtherSecuritiesUCJson
                    {
                        public string SecuritiesType { get; set; }
                        public string SecuritiesTypeOthers { get; set; }
                        public bool ShouldSerializeSecuritiesTypeOthers() { if (string.IsNullOrEmpty(SecuritiesTypeOthers)) return false; else return true; }
                        public string ListedUnlistedFlag { get; set; }
                        public long OpenBalNumberOfSecurities { get; set; }
                        public double OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfSecurities { get; set; }
                        /// <summary>
                        /// Zero suppresses the key, and any non-zero value, including a negative
                        /// one, is written. The other numeric ShouldSerialize checks in this class
                        /// use the same != 0 test.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqNumberOfSecurities() { if (ShrsAcqNumberOfSecurities != 0) return true; else return false; }
                        public string SubscriptionPurchaseDate { get; set; }
                        public bool ShouldSerializeSubscriptionPurchaseDate() { if (string.IsNullOrEmpty(SubscriptionPurchaseDate)) return false; else return true; }
                        public double FaceValuePerShare { get; set; }
                        /// <summary>
                        /// The double comparison treats 0.0 and -0.0 as zero, so both are omitted,
                        /// while a small value such as 0.001 is written.
                        /// </summary>
                        public bool ShouldSerializeFaceValuePerShare() { if (FaceValuePerShare != 0) return true; else return false; }
                        public long IssuePriceSecurity { get; set; }
                        public bool ShouldSerializeIssuePriceSecurity() { if (IssuePriceSecurity != 0) return true; else return false; }
                        public long PurchasePricePerSecurity { get; set; }
                        public bool ShouldSerializePurchasePricePerSecurity() { if (PurchasePricePerSecurity != 0) return true; else return false; }
                        public long ShrsTrsNumberOfSecurities { get; set; }
                        public bool ShouldSerializeShrsTrsNumberOfSecurities() { if (ShrsTrsNumberOfSecurities != 0) return true; else return false; }
                        public long SaleConsideration { get; set; }
                        public bool ShouldSerializeSaleConsideration() { if (SaleConsideration != 0) return true; else return false; }
                        public long ClBalNumberOfSecurities { get; set; }
                        public double ClBalAcquisitionCost { get; set; }
                    }
                    /// <summary>
                    /// Unlisted equity row with the same conditional pattern as the securities row.
                    /// IssuePricePerShare is double while PurchasePricePerShare is long, so a price
                    /// of 10 is written as 10.0 and 10 respectively.
                    /// </summary>
                    public class DtlsUnListedEquitySharesUCJson
                    {
                        public string CompanyName { get; set; }
                        public string PAN { get; set; }
                        public long OpenBalNumberOfShares { get; set; }
                        public long OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { get; set; }
                        /// <summary>
                        /// With ShrsAcqNumberOfShares = 0 the key is absent. OpenBalNumberOfShares
                        /// and ClBalNumberOfShares have no such method and appear even when 0.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqNumberOfShares() { if (ShrsAcqNumberOfShares != 0) return true; else return false; }
                        public string SubscriptionPurchaseDate { get; set; }
                        public bool ShouldSerializeSubscriptionPurchaseDate() { if (string.IsNullOrEmpty(SubscriptionPurchaseDate)) return false; else return true; }
                        public double FaceValuePerShare { get; set; }
                        public bool ShouldSerializeFaceValuePerShare() { if (FaceValuePerShare != 0) return true; else return false; }
                        public double IssuePricePerShare { get; set; }
                        public bool ShouldSerializeIssuePricePerShare() { if (IssuePricePerShare != 0) return true; else return false; }
                        public long PurchasePricePerShare { get; set; }
                        public bool ShouldSerializePurchasePricePerShare() { if (PurchasePricePerShare != 0) return true; else return false; }
                        public long ShrsTrsNumberOfShares { get; set; }
                        public bool ShouldSerializeShrsTrsNumberOfShares() { if (ShrsTrsNumberOfShares != 0) return true; else return false; }
                        public long SaleConsideration { get; set; }
                        public bool ShouldSerializeSaleConsideration() { if (SaleConsideration != 0) return true; else return false; }
                        public long ClBalNumberOfShares { get; set; }
                        public double ClBalAcquisitionCost { get; set; }
                    }
                    /// <summary>
                    /// Listed equity row where only the acquired, transferred and closing share
                    /// type strings are conditional. OpenBalShareType has no check and is written
                    /// as null when unset, and all counts and costs are written, zero included.
                    /// </summary>
                    public class DtlsListedEquitySharesUCJson
                    {
                        public long OpenBalNumberOfShares { get; set; }
                        public string OpenBalShareType { get; set; }
                        public double OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { get; set; }
                        public string ShrsAcqShareType { get; set; }
                        /// <summary>
                        /// An empty or null type drops only this key. The matching
                        /// ShrsAcqNumberOfShares and ShrsAcqAcquisitionCost are still written, even
                        /// as 0.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqShareType() { if (string.IsNullOrEmpty(ShrsAcqShareType)) return false; else return true; }
                        public double ShrsAcqAcquisitionCost { get; set; }
                        public long ShrsTrsNumberOfShares { get; set; }
                        public string ShrsTrsShareType { get; set; }
                        public bool ShouldSerializeShrsTrsShareType() { if (string.IsNullOrEmpty(ShrsTrsShareType)) return false; else return true; }
                        public double ShrsTrsSaleConsdr { get; set; }
                        public long ClBalNumberOfShares { get; set; }
                        public string ClBalShareType { get; set; }
                        public bool ShouldSerializeClBalShareType() { if (string.IsNullOrEmpty(ClBalShareType)) return false; else return true; }
                        public double ClBalAcquisitionCost { get; set; }
                    }
                    /// <summary>
                    /// PinCode is int here but long in DtlsBldLandResHouseUCJson. This one holds at
                    /// most 2,147,483,647, and a larger JSON number fails when read into it.
                    /// </summary>
                    public class DtlsBldLandNotResHouseUCJson
                    {
                        public string Address { get; set; }
                        public int PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                    }
                    /// <summary>
                    /// Same five members as DtlsBldLandNotResHouseUCJson. An unset PinCode is
                    /// written as 0 in both, since neither class has a ShouldSerialize check.
                    /// </summary>
                    public class DtlsBldLandResHouseUCJson
                    {
                        public string Address { get; set; }
                        public long PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                    }
                }
            }
            /// <summary>
            /// All four members are written every time. The flag and date are plain strings, so
            /// their format is whatever the caller supplies, with no parsing or checking here.
            /// </summary>
            public class DeductionUs10AAJSon
            {
                public string UndrtakAsPrSchedule10AA { get; set; }
                public long AmountDedSchedule10AA { get; set; }
                public string DateSEZAct { get; set; }
                public string DeductionUs10AAFlg { get; set; }
            }

            /// <summary>
            /// One deduction entry keyed by the Section string. EligibleAmount and
            /// DeductionAttribute are independent longs, and no relation between them is enforced.
            /// </summary>
            public class DeductionUndChapVIAJSon
            {
                public string Section { get; set; }
                public long EligibleAmount { get; set; }
                public long DeductionAttribute { get; set; }
            }

            /// <summary>
            /// Same three members as ShortTermCapitalGainJSon below. Both amounts are written even
            /// when 0.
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

            /// <summary>
            /// The only member is the list. When that list is null, this object serializes as {}.
            /// </summary>
            public class ScheduleGSTJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJSon> TurnoverGrsRcptForGSTIN { get; set; }
            }
            /// <summary>
            /// One entry per GSTINNo string. Entries with the same number are kept as separate list
            /// items and not merged.
            /// </summary>
            public class TurnoverGrsRcptForGSTINJSon
            {
                public string GSTINNo { get; set; }
                public long AmtTurnGrossRcptGSTIN { get; set; }
            }
            /// <summary>
            /// Four longs with no checks, so an unfilled instance emits four zeros.
            /// </summary>
            public class ScheduleFDJSon
            {
                public long PaymntMadeOnCapitalAcc { get; set; }
                public long PaymntMadeOnRevenueAcc { get; set; }
                public long ReceiptsOnCapitalAcc { get; set; }
                public long ReceiptsOnRevenueAcc { get; set; }
            }

            /// <summary>
            /// The three child objects are omitted when null, while every long, totals included, is
            /// written. TotalTI, GrossTotalIncome and TotalIncome are stored values, not derived
            /// here from ProfBusGain, CapGain or IncFromOS.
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

            /// <summary>
            /// TotProfBusGain is kept beside its parts and is not recomputed on read or write.
            /// </summary>
            public class ProfBusGainJSon
            {
                public long ProfGainNoSpecBus { get; set; }
                public long ProfGainSpecBus { get; set; }
                public long ProfGainSpecifiedBus { get; set; }
                public long IncChrgblTaxSplRate { get; set; }
                public long TotProfBusGain { get; set; }
            }

            /// <summary>
            /// Either term block can be null and is then left out, but the three totals below are
            /// written every time.
            /// </summary>
            public class CapGainJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermJSon ShortTerm { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermJSon LongTerm { get; set; }

                public long TotalCapGains { get; set; }
                public long ShortTermLongTermTotal { get; set; }
                public long CapGains30Per115BBH { get; set; }
            }

            /// <summary>
            /// Rate-bucket amounts with TotalShortTerm stored beside them. Nothing adds the
            /// buckets, so the total is 0 unless set.
            /// </summary>
            public class ShortTermJSon
            {
                public long ShortTerm15Per { get; set; }
                public long ShortTerm30Per { get; set; }
                public long ShortTermAppRate { get; set; }
                public long ShortTermSplRateDTAA { get; set; }
                public long TotalShortTerm { get; set; }
            }

            /// <summary>
            /// Same pattern as the short-term block: three buckets and a separately stored
            /// TotalLongTerm.
            /// </summary>
            public class LongTermJSon
            {
                public long LongTerm10Per { get; set; }
                public long LongTerm20Per { get; set; }
                public long LongTermSplRateDTAA { get; set; }
                public long TotalLongTerm { get; set; }
            }

            /// <summary>
            /// TotIncFromOS is held beside the part amounts rather than summed from them.
            /// </summary>
            public class IncFromOSJSon
            {
                public long OtherSrcThanOwnRaceHorse { get; set; }
                public long IncChargblSplRate { get; set; }
                public long FromOwnRaceHorse { get; set; }
                public long TotIncFromOS { get; set; }
            }

            /// <summary>
            /// Nothing here adds the two parts. If PartBchapterVIA is 150000 and PartCchapterVIA is
            /// 20000 but TotDeductUndSchVIA was never set, the total is still written as 0.
            /// </summary>
            public class DeductionsUndSchVIADtlJSon
            {
                public long PartBchapterVIA { get; set; }
                public long PartCchapterVIA { get; set; }
                public long TotDeductUndSchVIA { get; set; }
            }

            /// <summary>
            /// ComputationOfTaxLiability, TaxPaid and Refund drop out when null.
            /// AssetOutsideIndiaFlg has no check and is written as null when unset.
            /// </summary>
            public class PartB_TTIJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJSon ComputationOfTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPaidJSon TaxPaid { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJSon Refund { get; set; }
                public string AssetOutsideIndiaFlg { get; set; }
            }

            /// <summary>
            /// The three nested blocks are optional. The five longs, including GrossTaxPayable and
            /// NetTaxLiability, are present in the output every time.
            /// </summary>
            public class ComputationOfTaxLiabilityJSon
            {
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

            /// <summary>
            /// TotalTax is stored beside the tax, Surcharge and EducationCess values and is not
            /// computed from them.
            /// </summary>
            public class TaxPayableOnDeemedTIJSon
            {
                public long TaxDeemedTISec115JB { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                public long TotalTax { get; set; }
            }

            /// <summary>
            /// Eight independent longs. TotalSurcharge and GrossTaxLiability are stored values with
            /// no link to the other fields enforced here.
            /// </summary>
            public class TaxPayableOnTIJSon
            {
                public long TaxAtNormalRates { get; set; }
                public long TaxAtSpecialRates { get; set; }
                public long TaxPayableOnTotInc { get; set; }
                public long Surcharge25ofSI { get; set; }
                public long SurchargeOnTaxPayable { get; set; }
                public long TotalSurcharge { get; set; }
                public long EducationCess { get; set; }
                public long GrossTaxLiability { get; set; }
            }

            /// <summary>
            /// TotTaxRelief is kept beside Section90 and Section91 and is not summed here.
            /// </summary>
            public class TaxReliefJSon
            {
                public long Section90 { get; set; }
                public long Section91 { get; set; }
                public long TotTaxRelief { get; set; }
            }

            /// <summary>
            /// Interest and fee amounts plus TotalIntrstPay. All five are written every time, with
            /// no derivation between them.
            /// </summary>
            public class IntrstPayJSon
            {
                public long IntrstPayUs234A { get; set; }
                public long IntrstPayUs234B { get; set; }
                public long IntrstPayUs234C { get; set; }
                public long LateFilingFee234F { get; set; }
                public long TotalIntrstPay { get; set; }
            }

            /// <summary>
            /// TaxesPaid carries no JsonProperty attribute. Unlike the nested objects elsewhere in
            /// this file, a null TaxesPaid is written as an explicit null under Json.NET's default
            /// settings.
            /// </summary>
            public class TaxPaidJSon
            {
                public TaxesPaidJSon TaxesPaid { get; set; }
                public long BalTaxPayable { get; set; }
                public long NetTaxPayable115TD { get; set; }
                public long TaxPayable115TD { get; set; }
                public long NetRefundAdjust { get; set; }
            }

            /// <summary>
            /// TotalTaxesPaid is stored beside AdvanceTax, TDS, TCS and SelfAssessmentTax and is
            /// not summed from them here.
            /// </summary>
            public class TaxesPaidJSon
            {
                public long AdvanceTax { get; set; }
                public long TDS { get; set; }
                public long TCS { get; set; }
                public long SelfAssessmentTax { get; set; }
                public long TotalTaxesPaid { get; set; }
            }

            /// <summary>
            /// RefundDue is written every time, and the bank block is omitted when null.
            /// </summary>
            public class RefundJSon
            {
                public long RefundDue { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BankAccountDtlsJSon BankAccountDtls { get; set; }
            }

            /// <summary>
            /// Holds two independent lists, one per nested row type, each omitted when null. Both
            /// lists may be present at once, and BankDtlsFlag is written every time.
            /// </summary>
            public class BankAccountDtlsJSon
            {
                public class BankDetailTypeJSon
                {
                    public string IFSCCode { get; set; }
                    public string BankName { get; set; }
                    public string BankAccountNo { get; set; }
                    public string AccountType { get; set; }
                }

                public class ForeignBankDetailsJSon
                {
                    public string SWIFTCode { get; set; }
                    public string BankName { get; set; }
                    public string CountryCode { get; set; }
                    public string IBAN { get; set; }
                }

                public string BankDtlsFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BankDetailTypeJSon> AddtnlBankDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ForeignBankDetailsJSon> ForeignBankDetails { get; set; }
            }

            /// <summary>
            /// A null TaxPayment list is left out while TotalTaxPayments is written every time, so
            /// an unfilled schedule serializes as just the total.
            /// </summary>
            public class ScheduleITJSon
            {
                public class TaxPaymentJSon
                {
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// PaymentType is the only conditional key in a payment row. BSRCode and
                    /// DateDep are written even when null.
                    /// </summary>
                    public bool ShouldSerializePaymentType() { if (string.IsNullOrEmpty(PaymentType)) return false; else return true; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJSon> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }
            }

            /// <summary>
            /// The row list is omitted when null, and TotalTDSonOthThanSals is written every time,
            /// with no link to the rows enforced here.
            /// </summary>
            public class ScheduleTDS2JSon
            {
                public class TDSOthThanSalaryDtlsJSon
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// The three identity strings in a row are each dropped independently when null
                    /// or empty. A row may therefore carry any mix of PANofOtherPerson,
                    /// AadhaarOfOtherPerson and TANOfDeductor.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson() { if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson() { if (string.IsNullOrEmpty(AadhaarOfOtherPerson)) return false; else return true; }
                    public string TANOfDeductor { get; set; }
                    public bool ShouldSerializeTANOfDeductor() { if (string.IsNullOrEmpty(TANOfDeductor)) return false; else return true; }
                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// DeductedYr is long here but int in TDS3onOthThanSalDtlsJSon. Both omit it
                    /// when 0 and write any other value, negatives included.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                    public long BroughtFwdTDSAmt { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public long AmtCarriedFwd { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJSon> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }
            }

            /// <summary>
            /// Defined as a sibling class rather than nested, with the same rules as
            /// ScheduleTDS2JSon: a null row list is dropped and the total is written every time.
            /// </summary>
            public class ScheduleTDS3JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJSon> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }
            }

            /// <summary>
            /// Like TDSOthThanSalDtlsJSon but without TANOfDeductor. It has four conditional
            /// identity strings covering the other person and the buyer or tenant.
            /// </summary>
            public class TDS3onOthThanSalDtlsJSon
            {
                public string TDSCreditName { get; set; }
                public string PANofOtherPerson { get; set; }
                public bool ShouldSerializePANofOtherPerson() { if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                public string AadhaarOfOtherPerson { get; set; }
                public bool ShouldSerializeAadhaarOfOtherPerson() { if (string.IsNullOrEmpty(AadhaarOfOtherPerson)) return false; else return true; }
                public string PANOfBuyerTenant { get; set; }
                public bool ShouldSerializePANOfBuyerTenant() { if (string.IsNullOrEmpty(PANOfBuyerTenant)) return false; else return true; }
                public string AadhaarOfBuyerTenant { get; set; }
                public bool ShouldSerializeAadhaarOfBuyerTenant() { if (string.IsNullOrEmpty(AadhaarOfBuyerTenant)) return false; else return true; }
                public int DeductedYr { get; set; }
                public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                public long BroughtFwdTDSAmt { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                public long GrossAmount { get; set; }
                public string HeadOfIncome { get; set; }
                public long AmtCarriedFwd { get; set; }
            }

            public partial class ScheduleTCSJson
            {
                public partial class TCSDetailsJson
                {
                    /// <summary>
                    /// These three child objects have no null handling attribute, so each is
                    /// written as null when unset under Json.NET's default settings.
                    /// </summary>
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Uses &gt; 0, unlike the != 0 test in the TDS rows. DeductedYr = -1 is
                    /// omitted here but would be written there, and 0 is omitted in both.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr() { if (DeductedYr > 0) return true; else return false; }
                    public long BroughtFwdTCSAmt { get; set; }
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    public long AmtCarriedFwd { get; set; }
                }

                /// <summary>
                /// A null TCSDetails drops the key, while TotalSchTCS is written every time.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJson> TCSDetails { get; set; }
                public long TotalSchTCS { get; set; }
            }
        }
    }
}

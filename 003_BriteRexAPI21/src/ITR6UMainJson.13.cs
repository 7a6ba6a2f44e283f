/*
 * Nested data classes that Newtonsoft.Json maps to and from a JSON document. By default each
 * property becomes a key of the same name, each child object a nested JSON object, and each List
 * an array. The classes hold no logic except rules that choose what to leave out when writing.
 * NullValueHandling.Ignore on object and list properties drops them when null. Public
 * ShouldSerializeX methods, which Json.NET finds by name and calls for each object being written,
 * drop property X when it is an empty string or zero. The enclosing classes are partial, so other
 * declarations may add members to them.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR6UMainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleALJSon
            {
                public partial class AsstLiabilitiesUnlistedCompanyJSon
                {

                    /// <summary>
                    /// A null list is left out of the output, but an empty list is still written as
                    /// []. Every list property below carries the same attribute and behaves the
                    /// same way.
                    /// </summary>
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
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsJewelleryArchCollectionsUCJson> DtlsJewelleryArchCollectionsUC { get; set; }

                    /// <summary>
                    /// One array entry. Only AssetParticularsOthers has a skip rule. Quantity and
                    /// AcquisitionCost are value types, so they are always written, including 0,
                    /// and null strings are written as null under default serializer settings.
                    /// </summary>
                    public class DtlsJewelleryArchCollectionsUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Json.NET pairs this method with AssetParticularsOthers by its name. Null
                        /// gives false and the key is absent; "x" gives true. A string of spaces is
                        /// not empty, so it is written. The method plays no part when reading JSON.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers))
                                return false;
                            else
                                return true;
                        }
                        public long Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        /// <summary>
                        /// The date is plain text. Nothing here parses or checks its format, so
                        /// whatever string is set is written unchanged.
                        /// </summary>
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }

                    }
                    /// <summary>
                    /// No property here has a skip rule, so every key is always written. Numeric
                    /// fields default to 0 and strings to null.
                    /// </summary>
                    public class DtlsLoansAdvancesUCJson
                    {
                        public string PersonName { get; set; }
                        public string PAN { get; set; }
                        public long OpeningBalance { get; set; }
                        /// <summary>
                        /// AmountReceived and InterestRate are double while the other amounts are
                        /// long. Only these two keep a fractional part: 7.5 is written as 7.5,
                        /// while the long fields hold whole numbers only.
                        /// </summary>
                        public double AmountReceived { get; set; }
                        public long AmountPaid { get; set; }
                        public long InterestCredited { get; set; }
                        /// <summary>
                        /// ClosingBalance is stored as given. Nothing in this class derives it from
                        /// the opening balance, receipts, payments or interest.
                        /// </summary>
                        public long ClosingBalance { get; set; }
                        public double InterestRate { get; set; }
                    }
                    /// <summary>
                    /// One vehicle entry. AssetParticularsOthers is dropped when null or empty;
                    /// every other key is always written.
                    /// </summary>
                    public class DtlsVehiclestransportUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Same test as the jewellery entry: null or "" hides the key, and any
                        /// other text, including whitespace, keeps it.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers))
                                return false;
                            else
                                return true;
                        }
                        public string RegNumVehicle { set; get; }
                        /// <summary>
                        /// AcquisitionCost is double here, so fractional costs survive, unlike the
                        /// long cost in the jewellery and land entries.
                        /// </summary>
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                    }
                    /// <summary>
                    /// Same property names and types as DtlsLoansAdvancesUCJson, but a separate
                    /// type. A change to one does not carry over to the other, and instances of one
                    /// cannot be put in the other's list.
                    /// </summary>
                    public class DtlsLiabilitiesUCJson
                    {
                        public string PersonName { get; set; }
                        public string PAN { get; set; }
                        public long OpeningBalance { set; get; }
                        public double AmountReceived { get; set; }
                        public long AmountPaid { get; set; }
                        public long InterestCredited { get; set; }
                        public long ClosingBalance { get; set; }
                        public double InterestRate { get; set; }
                    }
                    /// <summary>
                    /// One entry per entity. Every field is a string or long with no skip rule, so
                    /// all seven keys are always written.
                    /// </summary>
                    public class DtlsCapitalContributionOthEntityUCJson
                    {
                        public string EntityName { set; get; }
                        public string PAN { set; get; }
                        public long OpeningBalance { set; get; }
                        public long AmtContributedDrgTheYr { set; get; }
                        public long AmtWithdrawnDrgTheYr { get; set; }
                        public long AmtprofitLossDividend { get; set; }
                        /// <summary>
                        /// Stored as given. Nothing here computes it from opening balance,
                        /// contributions, withdrawals and profit or loss.
                        /// </summary>
                        public long ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// One securities entry. The opening and closing balances, SecuritiesType and
                    /// ListedUnlistedFlag are always written. The acquisition and transfer fields
                    /// below each have a skip rule. An entry with no activity during the year
                    /// therefore writes only the type, flag and the two balance pairs, plus
                    /// SecuritiesTypeOthers when it is non-empty.
                    /// </summary>
                    public class DtlsOtherSecuritiesUCJson
                    {
                        public string SecuritiesType { set; get; }
                        public string SecuritiesTypeOthers { get; set; }
                        //if null then don't generate
                        public bool ShouldSerializeSecuritiesTypeOthers()
                        {
                            // An empty string is treated like null, so "" also keeps the key out.
                            if (string.IsNullOrEmpty(SecuritiesTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        public string ListedUnlistedFlag { set; get; }

                        /// <summary>
                        /// The opening balance pair has no skip rule and is written even when both
                        /// values are 0.
                        /// </summary>
                        public long OpenBalNumberOfSecurities { get; set; }
                        public double OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfSecurities { set; get; }

                        /// <summary>
                        /// The value itself, not a flag, decides: 100 is written and 0 leaves the
                        /// key out. A genuine 0 can never appear in the output, while a negative
                        /// value is written.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqNumberOfSecurities()
                        {
                            if (ShrsAcqNumberOfSecurities == 0)
                                return false;
                            else
                                return true;
                        }
                        public string SubscriptionPurchaseDate { set; get; }

                        /// <summary>
                        /// Null or "" leaves the date out. The text is not checked, so any
                        /// non-empty string is written.
                        /// </summary>
                        public bool ShouldSerializeSubscriptionPurchaseDate()
                        {
                            if (string.IsNullOrEmpty(SubscriptionPurchaseDate))
                                return false;
                            else
                                return true;
                        }
                        public double FaceValuePerShare { set; get; }

                        /// <summary>
                        /// This is an exact comparison on a double. Both 0.0 and -0.0 compare equal
                        /// to 0 and are dropped, while 0.01 is written.
                        /// </summary>
                        public bool ShouldSerializeFaceValuePerShare()
                        {
                            if (FaceValuePerShare == 0)
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// This is a long, while the matching issue price in
                        /// DtlsUnListedEquitySharesUCJson is a double.
                        /// </summary>
                        public long IssuePriceSecurity { set; get; }
                        public bool ShouldSerializeIssuePriceSecurity()
                        {
                            if (IssuePriceSecurity == 0)
                                return false;
                            else
                                return true;
                        }

                        public long PurchasePricePerSecurity { set; get; }
                        public bool ShouldSerializePurchasePricePerSecurity()
                        {
                            if (PurchasePricePerSecurity == 0)
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// The transferred count follows the same zero rule as the acquired count.
                        /// Because each field is tested on its own, it is dropped even when
                        /// SaleConsideration is non-zero.
                        /// </summary>
                        public long ShrsTrsNumberOfSecurities { set; get; }
                        public bool ShouldSerializeShrsTrsNumberOfSecurities()
                        {
                            if (ShrsTrsNumberOfSecurities == 0)
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// Zero omits the key. Nothing here ties it to whether any securities were
                        /// transferred.
                        /// </summary>
                        public long SaleConsideration { set; get; }
                        public bool ShouldSerializeSaleConsideration()
                        {
                            if (SaleConsideration == 0)
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// The closing balance pair is always written. It is not derived from the
                        /// opening, acquired and transferred figures.
                        /// </summary>
                        public long ClBalNumberOfSecurities { get; set; }
                        public double ClBalAcquisitionCost { get; set; }
                    }
                    /// <summary>
                    /// The same pattern as DtlsOtherSecuritiesUCJson, keyed by CompanyName and PAN
                    /// with per-share field names. Balances are always written; acquisition and
                    /// transfer fields are written only when non-zero or non-empty.
                    /// </summary>
                    public class DtlsUnListedEquitySharesUCJson
                    {
                        public string CompanyName { set; get; }
                        public string PAN { set; get; }
                        public long OpenBalNumberOfShares { get; set; }
                        /// <summary>
                        /// The opening acquisition cost is a long here, while the closing one below
                        /// is a double.
                        /// </summary>
                        public long OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { set; get; }

                        /// <summary>
                        /// A count of 0 leaves ShrsAcqNumberOfShares out entirely rather than
                        /// writing 0.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqNumberOfShares()
                        {
                            if (ShrsAcqNumberOfShares == 0)
                                return false;
                            else
                                return true;
                        }
                        public string SubscriptionPurchaseDate { set; get; }

                        /// <summary>
                        /// An empty or null date is dropped. There is no link to whether
                        /// ShrsAcqNumberOfShares is non-zero.
                        /// </summary>
                        public bool ShouldSerializeSubscriptionPurchaseDate()
                        {
                            if (string.IsNullOrEmpty(SubscriptionPurchaseDate))
                                return false;
                            else
                                return true;
                        }
                        public double FaceValuePerShare { set; get; }

                        /// <summary>
                        /// An exact double comparison with 0, so only a value of exactly zero is
                        /// dropped.
                        /// </summary>
                        public bool ShouldSerializeFaceValuePerShare()
                        {
                            if (FaceValuePerShare == 0)
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// A double, unlike IssuePriceSecurity in the other securities entry. A
                        /// fraction such as 10.5 is written as is.
                        /// </summary>
                        public double IssuePricePerShare { set; get; }
                        public bool ShouldSerializeIssuePricePerShare()
                        {
                            if (IssuePricePerShare == 0)
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Zero omits the key; any other whole number, including a negative one, is
                        /// written.
                        /// </summary>
                        public long PurchasePricePerShare { set; get; }
                        public bool ShouldSerializePurchasePricePerShare()
                        {
                            if (PurchasePricePerShare == 0)
                                return false;
                            else
                                return true;
                        }
                        public long ShrsTrsNumberOfShares { set; get; }
                        /// <summary>
                        /// Zero omits the key; any other whole number is written.
                        /// </summary>
                        public bool ShouldSerializeShrsTrsNumberOfShares()
                        {
                            if (ShrsTrsNumberOfShares == 0)
                                return false;
                            else
                                return true;
                        }
                        public long SaleConsideration { set; get; }
                        /// <summary>
                        /// Zero omits the key. It is checked on its own, independently of
                        /// ShrsTrsNumberOfShares.
                        /// </summary>
                        public bool ShouldSerializeSaleConsideration()
                        {
                            if (SaleConsideration == 0)
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// The closing pair is always written, with the count as long and the cost
                        /// as double.
                        /// </summary>
                        public long ClBalNumberOfShares { set; get; }
                        public double ClBalAcquisitionCost { set; get; }
                    }

                    /// <summary>
                    /// Each share count is paired with a share-type string. The types for acquired,
                    /// transferred and closing shares are dropped when null or empty, but
                    /// OpenBalShareType is always written. The counts and costs have no skip rule,
                    /// so zeros are written.
                    /// </summary>
                    public class DtlsListedEquitySharesUCJson
                    {
                        public long OpenBalNumberOfShares { set; get; }

                        public string OpenBalShareType { set; get; }
                        public double OpenBalAcquisitionCost { set; get; }
                        public long ShrsAcqNumberOfShares { set; get; }

                        public string ShrsAcqShareType { set; get; }

                        /// <summary>
                        /// Only the type string is tested; ShrsAcqNumberOfShares is still written
                        /// when this returns false.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqShareType()
                        {
                            if (string.IsNullOrEmpty(ShrsAcqShareType))
                                return false;
                            else
                                return true;
                        }
                        public double ShrsAcqAcquisitionCost { set; get; }
                        public long ShrsTrsNumberOfShares { get; set; }

                        public string ShrsTrsShareType { set; get; }

                        /// <summary>
                        /// Same rule for the transferred type: null or "" drops the key, and the
                        /// count and sale figure are still written.
                        /// </summary>
                        public bool ShouldSerializeShrsTrsShareType()
                        {
                            if (string.IsNullOrEmpty(ShrsTrsShareType))
                                return false;
                            else
                                return true;
                        }
                        public double ShrsTrsSaleConsdr { set; get; }

                        public long ClBalNumberOfShares { set; get; }

                        public string ClBalShareType { set; get; }

                        /// <summary>
                        /// Same rule for the closing type.
                        /// </summary>
                        public bool ShouldSerializeClBalShareType()
                        {
                            if (string.IsNullOrEmpty(ClBalShareType))
                                return false;
                            else
                                return true;
                        }
                        public double ClBalAcquisitionCost { set; get; }
                    }
                    /// <summary>
                    /// One property entry with no skip rules. PinCode is an int here but a long in
                    /// DtlsBldLandResHouseUCJson. Both are written as JSON numbers, and the type
                    /// only changes the accepted range when reading.
                    /// </summary>
                    public class DtlsBldLandNotResHouseUCJson
                    {
                        public string Address { get; set; }
                        public int PinCode { set; get; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                    }
                    /// <summary>
                    /// Same five keys as the non-residential entry, all always written.
                    /// </summary>
                    public class DtlsBldLandResHouseUCJson
                    {
                        public string Address { get; set; }
                        public long PinCode { set; get; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                    }

                }

            }
            /// <summary>
            /// A flat record of two strings, a long and a flag string. Nothing here checks the date
            /// or flag text.
            /// </summary>
            public class DeductionUs10AAJSon
            {
                public string UndrtakAsPrSchedule10AA { set; get; }
                public long AmountDedSchedule10AA { set; get; }
                public string DateSEZAct { get; set; }
                public string DeductionUs10AAFlg { get; set; }
            }
            /// <summary>
            /// One entry per section: the Section string plus two long amounts, all always written.
            /// </summary>
            public class DeductionUndChapVIAJSon
            {
                public string Section { get; set; }
                public long EligibleAmount { set; get; }
                public long DeductionAttribute { get; set; }
            }
            /// <summary>
            /// The same shape as ShortTermCapitalGainJSon but a separate type, so the two cannot be
            /// swapped in a typed list.
            /// </summary>
            public class LongTermCapitalGainJSon
            {
                public string Section { set; get; }
                public long AmountUtilizedCG { get; set; }
                public long AmountUtilized { get; set; }
            }
            public class ShortTermCapitalGainJSon
            {
                public string Section { set; get; }
                public long AmountUtilizedCG { get; set; }
                public long AmountUtilized { get; set; }
            }
            /// <summary>
            /// It wraps a single list. When that list is null the object is written as {}.
            /// </summary>
            public class ScheduleGSTJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJSon> TurnoverGrsRcptForGSTIN { get; set; }
            }

            /// <summary>
            /// One entry: an identifier string and a whole-number amount, both always written.
            /// </summary>
            public class TurnoverGrsRcptForGSTINJSon
            {
                public string GSTINNo { get; set; }
                public long AmtTurnGrossRcptGSTIN { get; set; }
            }

            /// <summary>
            /// Four long amounts with no skip rules; each defaults to 0 and is always written.
            /// </summary>
            public class ScheduleFDJSon
            {
                public long PaymntMadeOnCapitalAcc { set; get; }
                public long PaymntMadeOnRevenueAcc { get; set; }
                public long ReceiptsOnCapitalAcc { get; set; }
                public long ReceiptsOnRevenueAcc { get; set; }
            }
            /// <summary>
            /// Totals are always written, while the three sub-objects and the deduction detail are
            /// dropped when null. None of the totals is computed here: TotalTI, GrossTotalIncome
            /// and TotalIncome hold whatever the caller set, not sums of the other fields.
            /// </summary>
            public class PartB_TIJson
            {
                public long IncomeFromHP { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfBusGainJSon ProfBusGain { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapGainJSon CapGain { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOSJSon IncFromOS { get; set; }
                public long TotalTI { get; set; }
                public long CurrentYearLoss { get; set; }
                public long BalanceAfterSetoffLosses { get; set; }
                public long BroughtFwdLossesSetoff { get; set; }
                public long GrossTotalIncome { get; set; }
                public long IncChargeTaxSplRate111A112 { get; set; }
                /// <summary>
                /// When null, the deduction breakdown is omitted, but DeductionsUnder10Aor10AA and
                /// the totals after it are still written.
                /// </summary>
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
            /// Five long fields, always written. TotProfBusGain is not computed from the others.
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
            /// ShortTerm and LongTerm are dropped when null, but TotalCapGains is always written,
            /// so a document with neither block still carries a total, defaulting to 0.
            /// </summary>
            public class CapGainJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermJSon ShortTerm { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermJSon LongTerm { set; get; }
                public long TotalCapGains { set; get; }
            }
            /// <summary>
            /// Rate-bucket fields plus TotalShortTerm, with no skip rules and no computed sum.
            /// </summary>
            public class ShortTermJSon
            {
                public long ShortTerm15Per { set; get; }
                public long ShortTerm30Per { set; get; }
                public long ShortTermAppRate { get; set; }
                public long ShortTermSplRateDTAA { get; set; }
                public long TotalShortTerm { set; get; }
            }
            /// <summary>
            /// Three bucket fields plus TotalLongTerm, all always written. The total is not derived
            /// here.
            /// </summary>
            public class LongTermJSon
            {
                public long LongTerm10Per { set; get; }
                public long LongTerm20Per { set; get; }
                public long LongTermSplRateDTAA { get; set; }
                public long TotalLongTerm { set; get; }
            }
            /// <summary>
            /// All four fields are always written. TotIncFromOS is not the sum of the others unless
            /// the caller makes it so.
            /// </summary>
            public class IncFromOSJSon
            {
                public long OtherSrcThanOwnRaceHorse { set; get; }
                public long IncChargblSplRate { get; set; }
                public long FromOwnRaceHorse { get; set; }
                public long TotIncFromOS { get; set; }
            }

            /// <summary>
            /// Two parts and a total, all long and always written.
            /// </summary>
            public class DeductionsUndSchVIADtlJSon
            {
                public long PartBchapterVIA { set; get; }
                public long PartCchapterVIA { get; set; }
                public long TotDeductUndSchVIA { get; set; }
            }
            /// <summary>
            /// Three optional sub-objects dropped when null. AssetOutsideIndiaFlg has no attribute,
            /// so a null flag is written as null under default settings.
            /// </summary>
            public class PartB_TTIJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJSon ComputationOfTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPaidJSon TaxPaid { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJSon Refund { get; set; }

                public string AssetOutsideIndiaFlg { set; get; }
            }
            /// <summary>
            /// Optional sub-objects are interleaved with long totals. A null sub-object is dropped,
            /// but the totals around it are still written, with 0 as the default.
            /// </summary>
            public class ComputationOfTaxLiabilityJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPayableOnDeemedTIJSon TaxPayableOnDeemedTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPayableOnTIJSon TaxPayableOnTI { set; get; }
                public long GrossTaxPayable { set; get; }
                public long CredUs115JAATaxPaid { get; set; }
                public long TaxPayableAfterCredUs115JAA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReliefJSon TaxRelief { get; set; }
                public long NetTaxLiability { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IntrstPayJSon IntrstPay { get; set; }
                public long AggregateTaxInterestLiability { get; set; }
            }
            /// <summary>
            /// Four long fields, always written. TotalTax is stored, not calculated.
            /// </summary>
            public class TaxPayableOnDeemedTIJSon
            {
                public long TaxDeemedTISec115JB { set; get; }
                public long Surcharge { set; get; }
                public long EducationCess { set; get; }
                public long TotalTax { set; get; }
            }
            /// <summary>
            /// Eight long fields with no skip rules. GrossTaxLiability is stored as given.
            /// </summary>
            public class TaxPayableOnTIJSon
            {
                public long TaxAtNormalRates { set; get; }
                public long TaxAtSpecialRates { set; get; }
                public long TaxPayableOnTotInc { set; get; }
                public long Surcharge25ofSI { set; get; }
                public long SurchargeOnTaxPayable { set; get; }
                public long TotalSurcharge { set; get; }
                public long EducationCess { set; get; }
                public long GrossTaxLiability { set; get; }
            }
            /// <summary>
            /// Two long fields and a total, all always written.
            /// </summary>
            public class TaxReliefJSon
            {
                public long Section90 { set; get; }
                public long Section91 { set; get; }
                public long TotTaxRelief { set; get; }
            }
            /// <summary>
            /// Five long fields, always written. TotalIntrstPay is not summed here.
            /// </summary>
            public class IntrstPayJSon
            {
                public long IntrstPayUs234A { set; get; }
                public long IntrstPayUs234B { set; get; }
                public long IntrstPayUs234C { set; get; }
                public long LateFilingFee234F { set; get; }
                public long TotalIntrstPay { set; get; }
            }
            /// <summary>
            /// TaxesPaid carries no NullValueHandling attribute, unlike the other child objects.
            /// When it is null it is written as "TaxesPaid": null under default settings instead of
            /// being dropped.
            /// </summary>
            public class TaxPaidJSon
            {
                public TaxesPaidJSon TaxesPaid { set; get; }
                public long BalTaxPayable { set; get; }
            }
            /// <summary>
            /// Five long fields, always written. TotalTaxesPaid is stored as given.
            /// </summary>
            public class TaxesPaidJSon
            {
                public long AdvanceTax { set; get; }
                public long TDS { set; get; }
                public long TCS { set; get; }
                public long SelfAssessmentTax { set; get; }
                public long TotalTaxesPaid { set; get; }
            }
            /// <summary>
            /// RefundDue is always written, and BankAccountDtls is dropped when null.
            /// </summary>
            public class RefundJSon
            {
                public long RefundDue { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BankAccountDtlsJSon BankAccountDtls { set; get; }
            }
            /// <summary>
            /// BankDtlsFlag is always written. The two lists are each dropped when null, and their
            /// entry types are nested here, so outside code names them through BankAccountDtlsJSon.
            /// </summary>
            public class BankAccountDtlsJSon
            {
                public string BankDtlsFlag { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AddtnlBankDetailsJSon> AddtnlBankDetails { set; get; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ForeignBankDetailsJSon> ForeignBankDetails { set; get; }
                /// <summary>
                /// Four strings with no skip rules; a null value is written as null under default
                /// settings.
                /// </summary>
                public class AddtnlBankDetailsJSon
                {
                    public string IFSCCode { set; get; }
                    public string BankName { set; get; }
                    public string BankAccountNo { set; get; }
                    public string UseForRefund { set; get; }
                }
                /// <summary>
                /// CountryCode is a long, so it is written as a JSON number; the other three fields
                /// are strings.
                /// </summary>
                public class ForeignBankDetailsJSon
                {
                    public string SWIFTCode { set; get; }
                    public string BankName { set; get; }
                    public long CountryCode { set; get; }
                    public string IBAN { set; get; }
                }
            }
            /// <summary>
            /// The list is dropped when null, but TotalTaxPayments is always written and is not
            /// computed from the entries.
            /// </summary>
            public class ScheduleITJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJSon> TaxPayment { get; set; }
                public long TotalTaxPayments { set; get; }
                /// <summary>
                /// One payment entry. BSRCode, DateDep, SrlNoOfChaln and Amt are always written,
                /// while PaymentType can be left out.
                /// </summary>
                public class TaxPaymentJSon
                {
                    public string BSRCode { set; get; }
                    public string DateDep { set; get; }
                    public long SrlNoOfChaln { set; get; }
                    public long Amt { set; get; }
                    public string PaymentType { get; set; }
                    //If null then don't generate
                    public bool ShouldSerializePaymentType()
                    {
                        // Empty is treated like null, so "" is dropped as well.
                        if (string.IsNullOrEmpty(PaymentType))
                            return false;
                        else
                            return true;
                    }
                }
            }
            /// <summary>
            /// The list is dropped when null. TotalTDSonOthThanSals is always written and holds the
            /// caller's value, not a sum of the entries.
            /// </summary>
            public class ScheduleTDS2JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJSon> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }
                /// <summary>
                /// One entry. The three identity strings and DeductedYr are written only when set,
                /// and the remaining amounts are always written.
                /// </summary>
                public class TDSOthThanSalaryDtlsJSon
                {
                    public string TDSCreditName { set; get; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// Null or "" drops the key, and the same test is repeated for the Aadhaar and
                    /// TAN fields below.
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
                    public long DeductedYr { set; get; }
                    /// <summary>
                    /// Zero means "not set" here, so 0 leaves DeductedYr out. Any non-zero long,
                    /// including a negative one, is written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr == 0)
                            return false;
                        else
                            return true;
                    }
                    public long BroughtFwdTDSAmt { set; get; }
                    /// <summary>
                    /// This type is nested directly in ITR6UMainJson, outside ITRJSon, which is why
                    /// it is qualified by that name. It is dropped when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR6UMainJson.TaxDeductCreditDtlsJSon TaxDeductCreditDtls { set; get; }
                    public long GrossAmount { set; get; }
                    public string HeadOfIncome { set; get; }
                    public long AmtCarriedFwd { set; get; }
                }
            }
            /// <summary>
            /// The list's element type is declared beside this class inside ITRJSon, not nested in
            /// it, so it is referenced without a ScheduleTDS3JSon prefix.
            /// </summary>
            public class ScheduleTDS3JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJSon> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }
            }
            public partial class TDS3onOthThanSalDtlsJSon
            {
                /// <summary>
                /// Fields of the entry type for ScheduleTDS3JSon's list. The class is partial, so
                /// more members may be declared elsewhere. All four identity strings and DeductedYr
                /// are omitted when empty or zero.
                /// </summary>
                public string TDSCreditName { set; get; }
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
                /// <summary>
                /// The buyer or tenant identifiers follow the same null-or-empty rule as the
                /// other-person fields above.
                /// </summary>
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
                /// DeductedYr is an int here but a long in TDSOthThanSalaryDtlsJSon. Both use the
                /// same zero test, so 0 is never written.
                /// </summary>
                public int DeductedYr { set; get; }
                public bool ShouldSerializeDeductedYr()
                {
                    if (DeductedYr == 0)
                        return false;
                    else
                        return true;
                }
            }
        }
    }
}

/*
 * Defines nested data classes that Newtonsoft.Json writes to and reads from JSON. They cover the
 * assets-and-liabilities schedule, with start-up rows and unlisted-company rows, plus deduction
 * and capital-gain rows, the GST and FD schedules, the total-income block PartB_TI and the
 * tax-computation block PartB_TTI. The serializer walks from each outer object into its child
 * objects and lists, using property names as keys, so renaming a class leaves the JSON unchanged
 * but renaming a property changes its key. Nothing here computes or checks values; every figure,
 * totals included, is set by the caller. Output is trimmed in two ways: JsonProperty with
 * NullValueHandling.Ignore drops null child objects and lists, and ShouldSerialize methods drop
 * empty strings and zero numbers.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleALJSon
            {
                public partial class AsstLiabilitiesStartUpsJSon
                {
                    public partial class DtlsJewelleryAcquiredSUJson
                    {
                        /// <summary>
                        /// The empty public constructor is what Newtonsoft.Json calls to create an
                        /// instance while reading JSON; every class below follows the same pattern.
                        /// </summary>
                        public DtlsJewelleryAcquiredSUJson() { }
                    }
                    /// <summary>
                    /// One vehicle row in the start-up section. Only AssetParticularsOthers and
                    /// TransferDate can be left out of the JSON. Every other property has no
                    /// ShouldSerialize method, so with default serializer settings an unset string
                    /// is written as null and an unset number as 0.
                    /// </summary>
                    public class DtlsVehiclestransportSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json finds this method by its name, ShouldSerialize followed
                        /// by the property name, and writes AssetParticularsOthers only when it
                        /// returns true, so both null and an empty string leave the key out.
                        /// Reading the JSON back gives null for the missing key, so an empty string
                        /// does not survive a round trip. Renaming the property without renaming
                        /// this method turns the omission off without any error.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers() { if (string.IsNullOrEmpty(this.AssetParticularsOthers)) return false; else return true; }
                        public string RegNumVehicle { get; set; }
                        /// <summary>
                        /// A whole-number amount, so a fractional cost cannot be held here; the
                        /// unlisted-company vehicle row keeps its cost as a double instead.
                        /// </summary>
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        /// <summary>
                        /// The date is dropped when null or empty, so a row can leave it unset.
                        /// Nothing here ties TransferFlag to whether TransferDate is filled.
                        /// </summary>
                        public bool ShouldSerializeTransferDate() { if (string.IsNullOrEmpty(this.TransferDate)) return false; else return true; }
                        public DtlsVehiclestransportSUJson() { }
                    }
                    /// <summary>
                    /// Every amount in this row is a string, so it is written as a quoted JSON
                    /// value, such as "5000" rather than 5000, and no numeric check happens here.
                    /// The unlisted-company counterpart holds its amounts as long. No property here
                    /// has a ShouldSerialize method.
                    /// </summary>
                    public class DtlsCapitalContributionSUJson
                    {
                        public string EntityName { get; set; }
                        public string PAN { get; set; }
                        public string CapitalContributionDate { get; set; }
                        public string AmtContribution { get; set; }
                        public string AmtWithdrawn { get; set; }
                        public string AmtprofitLossDividend { get; set; }
                        public string ClosingBalance { get; set; }
                        public DtlsCapitalContributionSUJson() { }
                    }
                    /// <summary>
                    /// Start-up loan row. AmtLoansAdvances and Amount are separate whole-number
                    /// keys, and both are always written. InterestRate is a double, so a rate such
                    /// as 7.5 keeps its fraction.
                    /// </summary>
                    public class DtlsLoansAdvancesSUJson
                    {
                        public string PersonName { get; set; }
                        public string PAN { get; set; }
                        public string LoansAdvancesDate { get; set; }
                        public long AmtLoansAdvances { get; set; }
                        public long Amount { get; set; }
                        public string LoansAdvancesFlag { get; set; }
                        public string RepaymentDate { get; set; }
                        /// <summary>
                        /// RepaymentDate follows the same rule as TransferDate above: it is left
                        /// out when null or empty, and reads back as null.
                        /// </summary>
                        public bool ShouldSerializeRepaymentDate() { if (string.IsNullOrEmpty(this.RepaymentDate)) return false; else return true; }
                        public long ClosingBalance { get; set; }
                        public double InterestRate { get; set; }
                        public DtlsLoansAdvancesSUJson() { }
                    }
                    /// <summary>
                    /// Start-up row for a building or land that is not a residential house. Only
                    /// TransferDate can be left out of the JSON.
                    /// </summary>
                    public class DtlsBldLandNotResHouseSUJson
                    {
                        public string Address { get; set; }
                        /// <summary>
                        /// PinCode is an int here but a long in the residential-house rows. A JSON
                        /// number outside the Int32 range cannot be read into this property. An
                        /// unset value is written as 0.
                        /// </summary>
                        public int PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate() { if (string.IsNullOrEmpty(this.TransferDate)) return false; else return true; }
                        public DtlsBldLandNotResHouseSUJson() { }
                    }
                    /// <summary>
                    /// Same shape and omission rule as the non-residential start-up row above,
                    /// except that PinCode is a long.
                    /// </summary>
                    public class DtlsBldLandResHouseSUJson
                    {
                        public string Address { get; set; }
                        public long PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate() { if (string.IsNullOrEmpty(this.TransferDate)) return false; else return true; }
                        public DtlsBldLandResHouseSUJson() { }
                    }
                }
                /// <summary>
                /// Holds ten optional lists, one per kind of holding, each typed by a row class
                /// nested inside this class. A null list is dropped from the JSON, while an empty
                /// list is still written as [], so a kind with no rows is left out only when its
                /// list is null.
                /// </summary>
                public class AsstLiabilitiesUnlistedCompanyJSon
                {
                    public string ALUnlistedCompanyFlag { get; set; }
                    /// <summary>
                    /// The flag is dropped when null or empty. Its value is not tied to whether any
                    /// of the lists below is filled.
                    /// </summary>
                    public bool ShouldSerializeALUnlistedCompanyFlag() { if (string.IsNullOrEmpty(this.ALUnlistedCompanyFlag)) return false; else return true; }
                    /// <summary>
                    /// NullValueHandling.Ignore applies to this property alone and leaves the key
                    /// out when the list is null. Because the attribute gives no name, the default
                    /// contract resolver uses the property name, DtlsBldLandResHouseUC, as the key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandResHouseUCJson> DtlsBldLandResHouseUC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandNotResHouseUCJson> DtlsBldLandNotResHouseUC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsListedEquitySharesUCJson> DtlsListedEquitySharesUC { get; set; }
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
                    /// With nothing set, an instance serializes as {}: the flag is skipped by its
                    /// ShouldSerialize method, and each of the ten null lists is skipped by
                    /// NullValueHandling.Ignore.
                    /// </summary>
                    public AsstLiabilitiesUnlistedCompanyJSon() { }

                    /// <summary>
                    /// Jewellery and collections row. Quantity and AcquisitionCost are whole
                    /// numbers, and only AssetParticularsOthers can be left out of the JSON.
                    /// </summary>
                    public class DtlsJewelleryArchCollectionsUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers() { if (string.IsNullOrEmpty(this.AssetParticularsOthers)) return false; else return true; }
                        public long Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public DtlsJewelleryArchCollectionsUCJson() { }
                    }
                    /// <summary>
                    /// AmountReceived and InterestRate are double, while the other amounts are
                    /// long, so only those two can carry fractions. Nothing here checks the
                    /// balances against one another, and every property is written even when it is
                    /// zero.
                    /// </summary>
                    public class DtlsLoansAdvancesUCJson
                    {
                        public string PersonName { get; set; }
                        public string PAN { get; set; }
                        public long OpeningBalance { get; set; }
                        public double AmountReceived { get; set; }
                        public long AmountPaid { get; set; }
                        public long InterestCredited { get; set; }
                        public long ClosingBalance { get; set; }
                        public double InterestRate { get; set; }
                        public DtlsLoansAdvancesUCJson() { }
                    }
                    /// <summary>
                    /// Unlike the start-up vehicle row, this row has no transfer fields and keeps
                    /// AcquisitionCost as a double. Only AssetParticularsOthers can be left out.
                    /// </summary>
                    public class DtlsVehiclestransportUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers() { if (string.IsNullOrEmpty(this.AssetParticularsOthers)) return false; else return true; }
                        public string RegNumVehicle { get; set; }
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public DtlsVehiclestransportUCJson() { }
                    }
                    /// <summary>
                    /// Has the same properties and types as DtlsLoansAdvancesUCJson but is a
                    /// separate class, so a change to one does not carry over to the other.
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
                        public DtlsLiabilitiesUCJson() { }
                    }
                    /// <summary>
                    /// All five amounts are long here, unlike the string amounts in the start-up
                    /// contribution row. None has a ShouldSerialize method, so zeros are still
                    /// written.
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
                        public DtlsCapitalContributionOthEntityUCJson() { }
                    }
                    /// <summary>
                    /// Opening and closing figures, SecuritiesType and ListedUnlistedFlag are
                    /// always written, even when zero or unset. The acquisition and transfer
                    /// figures between them are dropped when they are zero or empty.
                    /// </summary>
                    public class DtlsOtherSecuritiesUCJson
                    {
                        public string SecuritiesType { get; set; }
                        public string SecuritiesTypeOthers { get; set; }
                        public bool ShouldSerializeSecuritiesTypeOthers() { if (string.IsNullOrEmpty(this.SecuritiesTypeOthers)) return false; else return true; }
                        public string ListedUnlistedFlag { get; set; }
                        public long OpenBalNumberOfSecurities { get; set; }
                        public double OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfSecurities { get; set; }
                        /// <summary>
                        /// A zero count is treated as absent. With ShrsAcqNumberOfSecurities = 0
                        /// the key is left out, and with 150 it is written as 150. JSON that lacks
                        /// the key reads back as the default 0, so the value round-trips unchanged.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqNumberOfSecurities() { if (0 != this.ShrsAcqNumberOfSecurities) return true; else return false; }
                        public string SubscriptionPurchaseDate { get; set; }
                        public bool ShouldSerializeSubscriptionPurchaseDate() { if (string.IsNullOrEmpty(this.SubscriptionPurchaseDate)) return false; else return true; }
                        public double FaceValuePerShare { get; set; }
                        /// <summary>
                        /// The test is an exact comparison with 0.0, so both 0.0 and -0.0 are
                        /// omitted, while any nonzero value such as 0.01 is written.
                        /// </summary>
                        public bool ShouldSerializeFaceValuePerShare() { if (0.0 != this.FaceValuePerShare) return true; else return false; }
                        /// <summary>
                        /// The issue and purchase prices here are long, so a price such as 10.5
                        /// cannot be held. The unlisted-equity row keeps its issue price as a
                        /// double.
                        /// </summary>
                        public long IssuePriceSecurity { get; set; }
                        public bool ShouldSerializeIssuePriceSecurity() { if (0 != this.IssuePriceSecurity) return true; else return false; }
                        public long PurchasePricePerSecurity { get; set; }
                        public bool ShouldSerializePurchasePricePerSecurity() { if (0 != this.PurchasePricePerSecurity) return true; else return false; }
                        public long ShrsTrsNumberOfSecurities { get; set; }
                        public bool ShouldSerializeShrsTrsNumberOfSecurities() { if (0 != this.ShrsTrsNumberOfSecurities) return true; else return false; }
                        public long SaleConsideration { get; set; }
                        public bool ShouldSerializeSaleConsideration() { if (0 != this.SaleConsideration) return true; else return false; }
                        /// <summary>
                        /// The closing figures have no ShouldSerialize method, so a zero closing
                        /// balance is still written as 0. Nothing here derives the closing figures
                        /// from the opening, acquired and transferred ones.
                        /// </summary>
                        public long ClBalNumberOfSecurities { get; set; }
                        public double ClBalAcquisitionCost { get; set; }
                        public DtlsOtherSecuritiesUCJson() { }
                    }
                    /// <summary>
                    /// Follows the same omission rules as the other-securities row: CompanyName,
                    /// PAN, and the opening and closing figures are always written, while the
                    /// movement figures are dropped when zero or empty. OpenBalAcquisitionCost is
                    /// long, but ClBalAcquisitionCost is double.
                    /// </summary>
                    public class DtlsUnListedEquitySharesUCJson
                    {
                        public string CompanyName { get; set; }

                        public string PAN { get; set; }
                        public long OpenBalNumberOfShares { get; set; }
                        public long OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { get; set; }
                        public bool ShouldSerializeShrsAcqNumberOfShares() { if (0 != this.ShrsAcqNumberOfShares) return true; else return false; }
                        public string SubscriptionPurchaseDate { get; set; }
                        public bool ShouldSerializeSubscriptionPurchaseDate() { if (string.IsNullOrEmpty(this.SubscriptionPurchaseDate)) return false; else return true; }
                        public double FaceValuePerShare { get; set; }
                        public bool ShouldSerializeFaceValuePerShare() { if (0.0 != this.FaceValuePerShare) return true; else return false; }
                        public double IssuePricePerShare { get; set; }
                        /// <summary>
                        /// IssuePricePerShare is a double and is omitted only when it is exactly
                        /// 0.0. PurchasePricePerShare below is a long and is omitted at 0.
                        /// </summary>
                        public bool ShouldSerializeIssuePricePerShare() { if (0.0 != this.IssuePricePerShare) return true; else return false; }
                        public long PurchasePricePerShare { get; set; }
                        public bool ShouldSerializePurchasePricePerShare() { if (0 != this.PurchasePricePerShare) return true; else return false; }
                        public long ShrsTrsNumberOfShares { get; set; }
                        public bool ShouldSerializeShrsTrsNumberOfShares() { if (0 != this.ShrsTrsNumberOfShares) return true; else return false; }
                        public long SaleConsideration { get; set; }
                        public bool ShouldSerializeSaleConsideration() { if (0 != this.SaleConsideration) return true; else return false; }
                        public long ClBalNumberOfShares { get; set; }
                        public double ClBalAcquisitionCost { get; set; }
                        public DtlsUnListedEquitySharesUCJson() { }
                    }
                    /// <summary>
                    /// Every number in this row is written, even when zero. Only the share-type
                    /// strings for acquisitions, transfers and the closing balance drop out when
                    /// null or empty; OpenBalShareType has no such method and is always written.
                    /// </summary>
                    public class DtlsListedEquitySharesUCJson
                    {
                        public long OpenBalNumberOfShares { get; set; }
                        public string OpenBalShareType { get; set; }
                        public double OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { get; set; }
                        public string ShrsAcqShareType { get; set; }
                        public bool ShouldSerializeShrsAcqShareType() { if (string.IsNullOrEmpty(this.ShrsAcqShareType)) return false; else return true; }
                        public double ShrsAcqAcquisitionCost { get; set; }
                        public long ShrsTrsNumberOfShares { get; set; }
                        public string ShrsTrsShareType { get; set; }
                        public bool ShouldSerializeShrsTrsShareType() { if (string.IsNullOrEmpty(this.ShrsTrsShareType)) return false; else return true; }
                        public double ShrsTrsSaleConsdr { get; set; }
                        public long ClBalNumberOfShares { get; set; }
                        public string ClBalShareType { get; set; }
                        public bool ShouldSerializeClBalShareType() { if (string.IsNullOrEmpty(this.ClBalShareType)) return false; else return true; }
                        public double ClBalAcquisitionCost { get; set; }
                        public DtlsListedEquitySharesUCJson() { }
                    }
                    /// <summary>
                    /// Unlike the start-up land rows, this row has no transfer fields, so nothing
                    /// here can be omitted. PinCode is an int here and a long in the residential
                    /// row below.
                    /// </summary>
                    public class DtlsBldLandNotResHouseUCJson
                    {
                        public string Address { get; set; }
                        public int PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                        public DtlsBldLandNotResHouseUCJson() { }
                    }
                    /// <summary>
                    /// Same properties as the row above, with PinCode as a long.
                    /// </summary>
                    public class DtlsBldLandResHouseUCJson
                    {
                        public string Address { get; set; }
                        public long PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                        public DtlsBldLandResHouseUCJson() { }
                    }
                }
            }
            /// <summary>
            /// Single block with no omission rules. DateSEZAct and the flag are plain strings, so
            /// dates pass through in whatever text format the caller sets.
            /// </summary>
            public class DeductionUs10AAJSon
            {
                public string UndrtakAsPrSchedule10AA { get; set; }
                public long AmountDedSchedule10AA { get; set; }
                public string DateSEZAct { get; set; }
                public string DeductionUs10AAFlg { get; set; }
                public DeductionUs10AAJSon() { }
            }
            /// <summary>
            /// One row per Section string, holding two whole-number amounts. Nothing here checks
            /// DeductionAttribute against EligibleAmount.
            /// </summary>
            public class DeductionUndChapVIAJSon
            {
                public string Section { get; set; }
                public long EligibleAmount { get; set; }
                public long DeductionAttribute { get; set; }
                public DeductionUndChapVIAJSon() { }
            }
            /// <summary>
            /// Same properties as ShortTermCapitalGainJSon below, but a separate class. Both
            /// produce JSON of the same shape.
            /// </summary>
            public class LongTermCapitalGainJSon
            {
                public string Section { get; set; }
                public long AmountUtilizedCG { get; set; }
                public long AmountUtilized { get; set; }
                public LongTermCapitalGainJSon() { }
            }
            public class ShortTermCapitalGainJSon
            {
                public string Section { get; set; }
                public long AmountUtilizedCG { get; set; }
                public long AmountUtilized { get; set; }
                public ShortTermCapitalGainJSon() { }
            }
            /// <summary>
            /// A null TurnoverGrsRcptForGSTIN list removes the key and leaves {} for this object,
            /// while an empty list is written as an empty JSON array.
            /// </summary>
            public class ScheduleGSTJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJSon> TurnoverGrsRcptForGSTIN { get; set; }
                public ScheduleGSTJSon() { }
            }
            /// <summary>
            /// One row per GSTINNo, holding a whole-number turnover amount. Both properties are
            /// always written.
            /// </summary>
            public class TurnoverGrsRcptForGSTINJSon
            {
                public string GSTINNo { get; set; }
                public long AmtTurnGrossRcptGSTIN { get; set; }
                public TurnoverGrsRcptForGSTINJSon() { }
            }

            /// <summary>
            /// Four whole-number figures with no omission rules, so each is written as 0 when
            /// unset.
            /// </summary>
            public class ScheduleFDJSon
            {
                public long PaymntMadeOnCapitalAcc { get; set; }
                public long PaymntMadeOnRevenueAcc { get; set; }
                public long ReceiptsOnCapitalAcc { get; set; }
                public long ReceiptsOnRevenueAcc { get; set; }
                public ScheduleFDJSon() { }
            }

            /// <summary>
            /// Total-income block. Its three child objects and DeductionsUndSchVIADtl are dropped
            /// when null, and every long figure is always written, as 0 when unset. No figure is
            /// derived from another, so TotalTI, GrossTotalIncome and TotalIncome hold whatever the
            /// caller set.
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
                public PartB_TIJson() { }
            }
            /// <summary>
            /// The parts and their total sit side by side, and TotProfBusGain is not summed here.
            /// ProfGainSpecBus and ProfGainSpecifiedBus are distinct keys, so setting one leaves
            /// the other written as 0.
            /// </summary>
            public class ProfBusGainJSon
            {
                public long ProfGainNoSpecBus { get; set; }
                public long IncmForeignCompRule10TIA { get; set; }
                public long ProfGainSpecBus { get; set; }
                public long ProfGainSpecifiedBus { get; set; }
                public long IncChrgblTaxSplRate { get; set; }
                public long TotProfBusGain { get; set; }
                public ProfBusGainJSon() { }
            }
            /// <summary>
            /// ShortTerm and LongTerm are dropped when null, but the three totals below are always
            /// written and are not computed from those children.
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
                public CapGainJSon() { }
            }
            /// <summary>
            /// TotalShortTerm is stored as given, not summed from the four rate buckets above it.
            /// </summary>
            public class ShortTermJSon
            {
                public long ShortTerm20Per { get; set; }
                public long ShortTerm30Per { get; set; }
                public long ShortTermAppRate { get; set; }
                public long ShortTermSplRateDTAA { get; set; }
                public long TotalShortTerm { get; set; }
                public ShortTermJSon() { }
            }
            /// <summary>
            /// TotalLongTerm is stored as given, not summed from the two buckets.
            /// </summary>
            public class LongTermJSon
            {
                public long LongTerm12_5Per { get; set; }
                public long LongTermSplRateDTAA { get; set; }
                public long TotalLongTerm { get; set; }
                public LongTermJSon() { }

            }
            /// <summary>
            /// TotIncFromOS is a plain stored value. Nothing here adds the three parts before it.
            /// </summary>
            public class IncFromOSJSon
            {
                public long OtherSrcThanOwnRaceHorse { get; set; }
                public long IncChargblSplRate { get; set; }
                public long FromOwnRaceHorse { get; set; }
                public long TotIncFromOS { get; set; }
                public IncFromOSJSon() { }
            }
            /// <summary>
            /// TotDeductUndSchVIA is not derived from PartBchapterVIA and PartCchapterVIA, so the
            /// caller keeps the total consistent.
            /// </summary>
            public class DeductionsUndSchVIADtlJSon
            {
                public long PartBchapterVIA { get; set; }
                public long PartCchapterVIA { get; set; }
                public long TotDeductUndSchVIA { get; set; }
                public DeductionsUndSchVIADtlJSon() { }
            }
            /// <summary>
            /// Tax-computation block. Its three child objects are dropped when null, but
            /// AssetOutsideIndiaFlg has no ShouldSerialize method and is written as null when unset
            /// under default settings.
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
                public PartB_TTIJSon() { }
            }
            /// <summary>
            /// Holds four optional child objects and five long figures. GrossTaxPayable,
            /// NetTaxLiability, AggregateTaxInterestLiability and the rest are stored values, not
            /// calculated from the children.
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
                public ComputationOfTaxLiabilityJSon() { }
            }
            /// <summary>
            /// Four whole-number figures, always written. TotalTax is not summed from the others.
            /// </summary>
            public class TaxPayableOnDeemedTIJSon
            {
                public long TaxDeemedTISec115JB { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                public long TotalTax { get; set; }
                public TaxPayableOnDeemedTIJSon() { }
            }
            /// <summary>
            /// Every figure here is always written. Surcharge and cess totals are stored as given
            /// rather than derived.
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
                public TaxPayableOnTIJSon() { }
            }
            /// <summary>
            /// TotTaxRelief is a stored value, not Section90 plus Section91 computed here.
            /// </summary>
            public class TaxReliefJSon
            {
                public long Section90 { get; set; }
                public long Section91 { get; set; }
                public long TotTaxRelief { get; set; }
                public TaxReliefJSon() { }
            }
            /// <summary>
            /// Five charge amounts and their total, TotalIntrstPay, which the caller fills. All six
            /// are written even when zero.
            /// </summary>
            public class IntrstPayJSon
            {
                public long IntrstPayUs234A { get; set; }
                public long IntrstPayUs234B { get; set; }
                public long IntrstPayUs234C { get; set; }
                public long LateFilingFee234F { get; set; }
                public long FeeFurnish234I { get; set; }
                public long TotalIntrstPay { get; set; }
                public IntrstPayJSon() { }
            }
            /// <summary>
            /// TaxesPaid has no JsonProperty attribute, unlike the other child objects in this
            /// file, so under default settings a null value is written as "TaxesPaid": null instead
            /// of being dropped.
            /// </summary>
            public class TaxPaidJSon
            {
                public TaxesPaidJSon TaxesPaid { get; set; }
                public long BalTaxPayable { get; set; }
                public long NetTaxPayable115TD { get; set; }
                public long TaxPayable115TD { get; set; }
                public long NetRefundAdjust { get; set; }
                public TaxPaidJSon() { }
            }
            /// <summary>
            /// TotalTaxesPaid is stored as given. Nothing here adds AdvanceTax, TDS, TCS and
            /// SelfAssessmentTax.
            /// </summary>
            public class TaxesPaidJSon
            {
                public long AdvanceTax { get; set; }
                public long TDS { get; set; }
                public long TCS { get; set; }
                public long SelfAssessmentTax { get; set; }
                public long TotalTaxesPaid { get; set; }
                public TaxesPaidJSon() { }
            }
            /// <summary>
            /// RefundDue is always written, even when zero, while BankAccountDtls is dropped when
            /// null.
            /// </summary>
            public class RefundJSon
            {
                public long RefundDue { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BankAccountDtlsJSon BankAccountDtls { get; set; }
                public RefundJSon() { }
            }
            public partial class BankAccountDtlsJSon
            {
                /// <summary>
                /// The flag has no ShouldSerialize method, so it is written as null when unset
                /// under default settings.
                /// </summary>
                public string BankDtlsFlag { get; set; }
                /// <summary>
                /// A null AddtnlBankDetails list is left out, while an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BankDetailTypeJSon> AddtnlBankDetails { get; set; }
            }
        }
    }
}

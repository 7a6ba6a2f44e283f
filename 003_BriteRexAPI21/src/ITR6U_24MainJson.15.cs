/*
 * Nested data classes that Newtonsoft.Json writes to, or fills from, JSON for a return. They cover
 * the assets-and-liabilities schedule for start-ups and unlisted companies, several deduction and
 * capital-gain rows, GST turnover, the total-income and tax-computation parts, and refund bank
 * details. The classes hold no logic beyond serializer hints, and every property is a plain
 * auto-property. Two kinds of hint decide what is left out of the output. A JsonProperty attribute
 * with NullValueHandling.Ignore drops a null nested object or list, and a public ShouldSerializeX
 * method, which Json.NET finds by name, drops property X when it returns false. Figures are long
 * or double and dates and flags are strings, so no format or range is checked here.
 */
using Newtonsoft.Json;
using System.Collections.Generic;
using System.Xml.Serialization;

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleALJSon
            {
                //Start-Ups:
                public partial class AsstLiabilitiesStartUpsJSon
                {
                    public partial class DtlsVehiclestransportSUJson
                    {
                    }
                    /// <summary>
                    /// One capital-contribution row for a start-up. Every field, the amounts
                    /// included, is a string, so the caller's text is written verbatim as a JSON
                    /// string. Under Json.NET's default settings, a null field is written as JSON
                    /// null rather than left out.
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
                    }
                    /// <summary>
                    /// One loan or advance row for a start-up. The long amounts and the double
                    /// InterestRate have no guard, so they are written even when 0 unless
                    /// serializer settings suppress default values. RepaymentDate is the only
                    /// conditional field.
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
                        /// Json.NET calls this by name before it writes RepaymentDate. A null or
                        /// empty date returns false and the key is left out entirely. Any other
                        /// text, even a single space, is written as it stands: "" gives no
                        /// RepaymentDate key, while " " gives "RepaymentDate": " ".
                        /// </summary>
                        public bool ShouldSerializeRepaymentDate()
                        {
                            if (string.IsNullOrEmpty(RepaymentDate))
                                return false;
                            else
                                return true;
                        }
                        public long ClosingBalance { get; set; }
                        public double InterestRate { get; set; }
                    }
                    /// <summary>
                    /// A non-residential building or land row for a start-up. PinCode is an int
                    /// here but a long in the residential row. Both are written as JSON numbers, so
                    /// a leading zero in a pin code cannot be kept.
                    /// </summary>
                    public class DtlsBldLandNotResHouseSUJson
                    {
                        public string Address { get; set; }
                        public int PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        /// <summary>
                        /// Drops TransferDate when it is null or empty, so a row with no transfer
                        /// carries no date key. TransferFlag has no guard and is written whatever
                        /// its value.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Same shape as the non-residential start-up row, except that PinCode is a
                    /// long. The two are separate classes, so a change to one is not reflected in
                    /// the other.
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
                        /// <summary>
                        /// Same rule as the non-residential row: a null or empty TransferDate drops
                        /// the key, and any other text is written.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate))
                                return false;
                            else
                                return true;
                        }
                    }
                }
                /// <summary>
                /// Assets-and-liabilities schedule for an unlisted company. It holds a flag plus
                /// one list per asset or liability kind, and each list holds the row classes nested
                /// below it.
                /// </summary>
                public class AsstLiabilitiesUnlistedCompanyJSon
                {
                    public string ALUnlistedCompanyFlag { get; set; }
                    /// <summary>
                    /// Leaves ALUnlistedCompanyFlag out when it is null or empty, so a schedule
                    /// with only its lists set serializes without the flag key.
                    /// </summary>
                    public bool ShouldSerializeALUnlistedCompanyFlag()
                    {
                        if (string.IsNullOrEmpty(ALUnlistedCompanyFlag))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Each list here carries NullValueHandling.Ignore, so a null list omits its
                    /// key while an empty list is still written as []. Leaving a category unset and
                    /// setting it to an empty list therefore give different JSON. On reading, a
                    /// JSON null for a list is not assigned, and the property keeps its current
                    /// value.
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
                    /// One row of the DtlsJewelleryArchCollectionsUC list. Quantity,
                    /// AcquisitionCost and the strings other than AssetParticularsOthers have no
                    /// guard, so they are always written.
                    /// </summary>
                    public class DtlsJewelleryArchCollectionsUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// AssetParticularsOthers is written only when it holds text; null or ""
                        /// omits the key. AssetParticulars itself is written in either case.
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
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                    }
                    /// <summary>
                    /// Loan or advance row for an unlisted company, with opening, movement,
                    /// interest and closing figures. Nothing here derives ClosingBalance from the
                    /// other figures or checks them against each other, so each value is written
                    /// exactly as assigned.
                    /// </summary>
                    public class DtlsLoansAdvancesUCJson
                    {
                        public string PersonName { get; set; }
                        public string PAN { get; set; }
                        public long OpeningBalance { get; set; }
                        /// <summary>
                        /// AmountReceived is a double while the other amounts are long. A value
                        /// such as 1500.5 is therefore written with its fraction, whereas the long
                        /// fields can hold only whole numbers.
                        /// </summary>
                        public double AmountReceived { get; set; }
                        public long AmountPaid { get; set; }
                        public long InterestCredited { get; set; }
                        public long ClosingBalance { get; set; }
                        public double InterestRate { get; set; }
                    }
                    /// <summary>
                    /// Vehicle row for an unlisted company. Only AssetParticularsOthers is
                    /// conditional, and the other fields are always written.
                    /// </summary>
                    public class DtlsVehiclestransportUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Null or empty AssetParticularsOthers omits the key, while a
                        /// whitespace-only value is still written because the check is
                        /// IsNullOrEmpty.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers))
                                return false;
                            else
                                return true;
                        }
                        public string RegNumVehicle { get; set; }
                        /// <summary>
                        /// AcquisitionCost is a double here but a long in the
                        /// DtlsJewelleryArchCollectionsUC row, so only this row can carry a
                        /// fractional cost.
                        /// </summary>
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                    }
                    /// <summary>
                    /// Has the same members and types as DtlsLoansAdvancesUCJson but is a separate
                    /// class. Edits to one row type do not carry over to the other.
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
                    /// Capital-contribution row for an unlisted company. All amounts are long here,
                    /// whereas the start-up contribution row keeps them as strings, so a caller
                    /// filling both must convert differently for each.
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
                    /// Row for other securities with opening, acquired, transferred and closing
                    /// blocks. Each acquisition and transfer field is dropped when it is zero or
                    /// empty. A row with no movement in the year therefore carries only
                    /// SecuritiesType, ListedUnlistedFlag and the opening and closing figures, plus
                    /// SecuritiesTypeOthers when that is filled.
                    /// </summary>
                    public class DtlsOtherSecuritiesUCJson
                    {
                        public string SecuritiesType { get; set; }
                        public string SecuritiesTypeOthers { get; set; }
                        /// <summary>
                        /// Null or empty SecuritiesTypeOthers omits the key, and SecuritiesType is
                        /// written regardless.
                        /// </summary>
                        public bool ShouldSerializeSecuritiesTypeOthers()
                        {
                            if (string.IsNullOrEmpty(SecuritiesTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        public string ListedUnlistedFlag { get; set; }
                        public long OpenBalNumberOfSecurities { get; set; }
                        public double OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfSecurities { get; set; }
                        /// <summary>
                        /// Each numeric guard drops its field only when the value is exactly 0, and
                        /// the serializer calls every guard on its own. For example,
                        /// ShrsAcqNumberOfSecurities = 0 with PurchasePricePerSecurity = 250 writes
                        /// the price key but no acquired-count key.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqNumberOfSecurities()
                        {
                            if (ShrsAcqNumberOfSecurities != 0)
                                return true;
                            else
                                return false;
                        }
                        public string SubscriptionPurchaseDate { get; set; }
                        /// <summary>
                        /// A null or empty purchase date omits the key, even when the acquisition
                        /// count beside it is non-zero.
                        /// </summary>
                        public bool ShouldSerializeSubscriptionPurchaseDate()
                        {
                            if (string.IsNullOrEmpty(SubscriptionPurchaseDate))
                                return false;
                            else
                                return true;
                        }
                        public double FaceValuePerShare { get; set; }
                        /// <summary>
                        /// FaceValuePerShare is a double compared with 0. A value of 0.0 or -0.0
                        /// omits the key, while 0.01 is written.
                        /// </summary>
                        public bool ShouldSerializeFaceValuePerShare()
                        {
                            if (FaceValuePerShare != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// IssuePriceSecurity and PurchasePricePerSecurity are long, so a
                        /// fractional price cannot be held. Each is omitted when it is 0.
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
                        /// The transfer count and SaleConsideration have separate guards. A
                        /// transfer with a zero consideration therefore writes
                        /// ShrsTrsNumberOfSecurities but no SaleConsideration key.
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
                        /// The closing figures have no guard and are written even when 0.
                        /// </summary>
                        public long ClBalNumberOfSecurities { get; set; }
                        public double ClBalAcquisitionCost { get; set; }
                    }
                    /// <summary>
                    /// Unlisted equity row following the other-securities pattern, but keyed by
                    /// CompanyName and PAN. OpenBalAcquisitionCost is a long while
                    /// ClBalAcquisitionCost is a double, so only the closing cost can carry a
                    /// fraction.
                    /// </summary>
                    public class DtlsUnListedEquitySharesUCJson
                    {
                        public string CompanyName { get; set; }
                        public string PAN { get; set; }
                        public long OpenBalNumberOfShares { get; set; }
                        public long OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { get; set; }
                        /// <summary>
                        /// Omits ShrsAcqNumberOfShares when it is 0, so a row with no shares
                        /// acquired in the year writes no acquired-count key.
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
                        /// A null or empty SubscriptionPurchaseDate omits the key, independently of
                        /// the count and price guards.
                        /// </summary>
                        public bool ShouldSerializeSubscriptionPurchaseDate()
                        {
                            if (string.IsNullOrEmpty(SubscriptionPurchaseDate))
                                return false;
                            else
                                return true;
                        }
                        public double FaceValuePerShare { get; set; }
                        /// <summary>
                        /// FaceValuePerShare is a double, so 0.0 and -0.0 both drop the key.
                        /// </summary>
                        public bool ShouldSerializeFaceValuePerShare()
                        {
                            if (FaceValuePerShare != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// IssuePricePerShare is a double here while PurchasePricePerShare is a
                        /// long. Each is dropped only when exactly 0.
                        /// </summary>
                        public double IssuePricePerShare { get; set; }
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
                        /// The transfer count and SaleConsideration below are guarded separately. A
                        /// count with a zero consideration writes only the count.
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
                        /// The closing figures have no guard and are always written.
                        /// </summary>
                        public long ClBalNumberOfShares { get; set; }
                        public double ClBalAcquisitionCost { get; set; }
                    }
                    /// <summary>
                    /// Listed equity row. Every numeric figure is always written, and only the
                    /// share-type strings of the acquired, transferred and closing blocks are
                    /// dropped when null or empty. OpenBalShareType has no guard, so it is written
                    /// even when null.
                    /// </summary>
                    public class DtlsListedEquitySharesUCJson
                    {
                        public long OpenBalNumberOfShares { get; set; }
                        public string OpenBalShareType { get; set; }
                        public double OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { get; set; }
                        public string ShrsAcqShareType { get; set; }
                        /// <summary>
                        /// A null or empty ShrsAcqShareType omits the key, while
                        /// ShrsAcqNumberOfShares and ShrsAcqAcquisitionCost are still written, 0
                        /// included.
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
                        /// Same rule for the transferred block: an empty ShrsTrsShareType drops
                        /// only the type key, not the count or ShrsTrsSaleConsdr.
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
                        /// Same rule for the closing block: an empty ClBalShareType drops only the
                        /// type key.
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
                    /// Non-residential building or land row for an unlisted company. Unlike the
                    /// start-up version it has no transfer fields and no guards, so every field is
                    /// written. PinCode is an int here and a long in the residential row.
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
                    /// Residential counterpart with PinCode as a long. Every field is written, and
                    /// a null string appears as JSON null under default settings.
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
            /// Plain row with no guards, so every property is written. Under default settings a
            /// null string appears as JSON null, and AmountDedSchedule10AA is written even when 0.
            /// </summary>
            public class DeductionUs10AAJSon
            {
                public string UndrtakAsPrSchedule10AA { get; set; }
                public long AmountDedSchedule10AA { get; set; }
                public string DateSEZAct { get; set; }
                public string DeductionUs10AAFlg { get; set; }
            }
            /// <summary>
            /// One Chapter VIA row pairing a Section string with two long amounts. Nothing here
            /// checks DeductionAttribute against EligibleAmount.
            /// </summary>
            public class DeductionUndChapVIAJSon
            {
                public string Section { get; set; }
                public long EligibleAmount { get; set; }
                public long DeductionAttribute { get; set; }
            }
            /// <summary>
            /// The long-term and short-term capital-gain rows have identical members but separate
            /// types, so edits to one do not carry over to the other.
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
            /// A null TurnoverGrsRcptForGSTIN omits the key, while an empty list is written as [].
            /// </summary>
            public class ScheduleGSTJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJSon> TurnoverGrsRcptForGSTIN { get; set; }
            }
            /// <summary>
            /// One GSTIN and its turnover figure. The GSTIN string is written as given, without any
            /// format check here.
            /// </summary>
            public class TurnoverGrsRcptForGSTINJSon
            {
                public string GSTINNo { get; set; }
                public long AmtTurnGrossRcptGSTIN { get; set; }
            }
            /// <summary>
            /// Four long figures, each always written, 0 included.
            /// </summary>
            public class ScheduleFDJSon
            {
                public long PaymntMadeOnCapitalAcc { get; set; }
                public long PaymntMadeOnRevenueAcc { get; set; }
                public long ReceiptsOnCapitalAcc { get; set; }
                public long ReceiptsOnRevenueAcc { get; set; }
            }
            /// <summary>
            /// Total-income part. The nested objects are dropped when null, but every long figure
            /// is written, 0 included. No total here is computed from its parts, so TotalTI or
            /// GrossTotalIncome is written exactly as the caller set it, even if it disagrees with
            /// the nested amounts.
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
            /// ProfGainSpecBus and ProfGainSpecifiedBus are two distinct keys, and assigning one
            /// does not set the other. TotProfBusGain is not summed from them here.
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
            /// ShortTerm and LongTerm are dropped when null, while the three long totals are always
            /// written. TotalCapGains is not derived from the nested totals in this class.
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
            /// Short-term gain buckets. TotalShortTerm is a stored value, not computed from the
            /// buckets above it.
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
            /// Long-term gain buckets. TotalLongTerm is likewise stored as set, with no check
            /// against the buckets.
            /// </summary>
            public class LongTermJSon
            {
                public long LongTerm10Per { get; set; }
                public long LongTerm20Per { get; set; }
                public long LongTermSplRateDTAA { get; set; }
                public long TotalLongTerm { get; set; }
            }
            /// <summary>
            /// Income-from-other-sources figures. TotIncFromOS is written as assigned, without
            /// being summed here.
            /// </summary>
            public class IncFromOSJSon
            {
                public long OtherSrcThanOwnRaceHorse { get; set; }
                public long IncChargblSplRate { get; set; }
                public long FromOwnRaceHorse { get; set; }
                public long TotIncFromOS { get; set; }
            }
            /// <summary>
            /// Chapter VIA deduction totals. TotDeductUndSchVIA is not computed from
            /// PartBchapterVIA and PartCchapterVIA in this class.
            /// </summary>
            public class DeductionsUndSchVIADtlJSon
            {
                public long PartBchapterVIA { get; set; }
                public long PartCchapterVIA { get; set; }
                public long TotDeductUndSchVIA { get; set; }
            }
            /// <summary>
            /// Tax-computation part. The three nested objects are omitted when null, and
            /// AssetOutsideIndiaFlg is always written, as JSON null when unset under default
            /// settings.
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
            /// Links the tax on deemed and on ordinary income, credit, relief and interest. The
            /// nested objects are dropped when null, and the long figures are always written as
            /// assigned, none derived here.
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
            /// Tax on deemed total income with surcharge and cess. TotalTax is stored, not added up
            /// here.
            /// </summary>
            public class TaxPayableOnDeemedTIJSon
            {
                public long TaxDeemedTISec115JB { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                public long TotalTax { get; set; }
            }
            /// <summary>
            /// Tax on total income split by normal and special rates. GrossTaxLiability and
            /// TotalSurcharge are stored values, not derived from the fields beside them.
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
            /// Relief under two sections plus a total that this class does not compute.
            /// </summary>
            public class TaxReliefJSon
            {
                public long Section90 { get; set; }
                public long Section91 { get; set; }
                public long TotTaxRelief { get; set; }
            }
            /// <summary>
            /// Interest and late-fee figures. TotalIntrstPay is written as assigned, with no check
            /// against the items.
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
            /// Unlike its sibling properties, TaxesPaid has no NullValueHandling attribute. A null
            /// TaxesPaid is therefore written as JSON null under default settings rather than left
            /// out.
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
            /// Taxes-paid items and their total, each always written. TotalTaxesPaid is not summed
            /// here.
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
            /// RefundDue is always written, 0 included, while BankAccountDtls is dropped when null.
            /// </summary>
            public class RefundJSon
            {
                public long RefundDue { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BankAccountDtlsJSon BankAccountDtls { get; set; }
            }
            /// <summary>
            /// Bank details for a refund. Each list is omitted when null and written as [] when
            /// empty, and BankDtlsFlag is written regardless.
            /// </summary>
            public class BankAccountDtlsJSon
            {
                public string BankDtlsFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BankDetailTypeJSon> AddtnlBankDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ForeignBankDetailsJSon> ForeignBankDetails { get; set; }
                /// <summary>
                /// One domestic account row made entirely of strings. BankAccountNo and IFSCCode
                /// are kept as text, so leading zeros survive.
                /// </summary>
                public class BankDetailTypeJSon
                {
                    public string IFSCCode { get; set; }
                    public string BankName { get; set; }
                    public string BankAccountNo { get; set; }
                    public string AccountType { get; set; }
                }
                /// <summary>
                /// One foreign account row made entirely of strings, with no format check on
                /// SWIFTCode, IBAN or CountryCode here.
                /// </summary>
                public class ForeignBankDetailsJSon
                {
                    public string SWIFTCode { get; set; }
                    public string BankName { get; set; }
                    public string CountryCode { get; set; }
                    public string IBAN { get; set; }
                }
            }
        }
    }
}

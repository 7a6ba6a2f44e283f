/*
 * Declares the nested classes that Json.NET maps to and from JSON for the SH start-up shareholding
 * rows, Schedule AL (assets and liabilities for unlisted companies and start-ups), the 10AA and
 * Chapter VIA deduction rows, capital-gain set-off rows, Schedules GST and FD, and the PartB_TI
 * totals. The classes hold values and compute nothing. Serialization output is shaped in two ways.
 * [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] drops a list or nested object when
 * it is null. Public ShouldSerialize<Property>() methods, which Json.NET finds by name, drop a
 * single property when they return false. Neither affects reading JSON: an absent key leaves the
 * property at its default, null for strings and 0 for numbers.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6U_22MainJson
    {
        #region JsonClass
        public partial class ITRJSon
        {

            public partial class ScheduleSHJSon
            {
                public partial class ShrhldngStartUpsJson
                {
                    public partial class DtlsSHEndPreviousYearSUJson
                    {
                        public string ShareTypeOthers { get; set; }
                        /// <summary>
                        /// Json.NET calls this because its name is "ShouldSerialize" plus the
                        /// property name. IsNullOrEmpty makes both null and "" return false, so a
                        /// blank ShareTypeOthers is left out of the output entirely rather than
                        /// written as null or an empty string.
                        /// </summary>
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// PAN has no guard, so it is always written; a null value comes out as
                        /// JSON null unless the serializer settings say otherwise.
                        /// </summary>
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Same rule as ShareTypeOthers: an Aadhaar that is null or "" produces no
                        /// "Aadhaar" key, while any non-empty text, even whitespace, is written.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// None of these numeric members has a ShouldSerialize method, so an unset
                        /// value is written as 0. The count and the paid-up and premium amounts are
                        /// long, holding whole numbers only; the face value and issue price are
                        /// double.
                        /// </summary>
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public long PaidUpValuePerShare { get; set; }
                        public long SharePremium { get; set; }
                    }
                }
            }

            /// <summary>
            /// Holds two independent optional branches. The ignore rule drops whichever is null, so
            /// serializing an instance with only AsstLiabilitiesStartUps set emits just that key.
            /// Nothing here stops both from being set or requires either.
            /// </summary>
            public class ScheduleALJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesUnlistedCompanyJSon AsstLiabilitiesUnlistedCompany { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesStartUpsJSon AsstLiabilitiesStartUps { get; set; }

                /// <summary>
                /// A start-up's asset and liability rows, one list per category. ALStartUpsFlag is
                /// always written. Each list is dropped only when it is null; an empty list is
                /// still written as [].
                /// </summary>
                public class AsstLiabilitiesStartUpsJSon
                {
                    public string ALStartUpsFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandResHouseSUJson> DtlsBldLandResHouseSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandNotResHouseSUJson> DtlsBldLandNotResHouseSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsLoansAdvancesSUJson> DtlsLoansAdvancesSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsCapitalContributionSUJson> DtlsCapitalContributionSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsVehiclestransportSUJson> DtlsVehiclestransportSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsJewelleryAcquiredSUJson> DtlsJewelleryAcquiredSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsArchaeologicalCollctSUJson> DtlsArchaeologicalCollctSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsLiabilitiesSUJson> DtlsLiabilitiesSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsAcqustSharesSecuritiesSUJson> DtlsAcqustSharesSecuritiesSU { get; set; }


                    /// <summary>
                    /// One acquired share or security row for a start-up. Only the two optional
                    /// text fields, SharesSecuritiesTypeOthers and TransferDate, are guarded, so
                    /// every count and amount is written even when 0.
                    /// </summary>
                    public class DtlsAcqustSharesSecuritiesSUJson
                    {
                        public string EntityCompanyName { get; set; }
                        public string PAN { get; set; }
                        public string SharesSecuritiesType { get; set; }
                        public string SharesSecuritiesTypeOthers { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so the "others" description appears only
                        /// when text has been supplied.
                        /// </summary>
                        public bool ShouldSerializeSharesSecuritiesTypeOthers()
                        {
                            if (string.IsNullOrEmpty(SharesSecuritiesTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// The share count is long, but AcquisitionCost is double, so a cost such
                        /// as 1250.75 keeps its fraction, while the count must be whole.
                        /// </summary>
                        public long NumSharesSecuritiesAcq { get; set; }
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        /// <summary>
                        /// Drops TransferDate when it is blank. TransferFlag beside it is always
                        /// written and is not tied to this check. For example, TransferFlag "Y"
                        /// with TransferDate null writes the flag and omits the date.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate))
                                return false;
                            else
                                return true;
                        }
                        public long ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// Liability row for a start-up, with no ShouldSerialize methods, so every
                    /// member is written. AmountReceived is double while the other amounts are
                    /// long. InterestRate is long here, so it holds only whole numbers, unlike the
                    /// double InterestRate in DtlsLoansAdvancesSUJson.
                    /// </summary>
                    public class DtlsLiabilitiesSUJson
                    {
                        public string PersonName { get; set; }
                        public string PAN { get; set; }
                        public long OpeningBalance { get; set; }
                        public double AmountReceived { get; set; }
                        public long AmountPaid { get; set; }
                        public long InterestCredited { get; set; }
                        public long ClosingBalance { get; set; }
                        public long InterestRate { get; set; }

                    }
                    /// <summary>
                    /// An archaeological collection row. It uses the same transfer pattern as the
                    /// property, vehicle and jewellery rows, plus an optional "others" description
                    /// for AssetParticulars.
                    /// </summary>
                    public class DtlsArchaeologicalCollctSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Omits AssetParticularsOthers when it is null or "", in the same way as
                        /// the other *Others guards.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Quantity is kept as a string here, so it is written as a JSON string
                        /// such as "3" rather than the number 3.
                        /// </summary>
                        public string Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        /// <summary>
                        /// TransferDate appears only when non-empty. A row with no transfer simply
                        /// has no TransferDate key.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate))
                                return false;
                            else
                                return true;
                        }
                        public long ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// Jewellery row. Unlike the archaeological and vehicle rows, it has no
                    /// AssetParticularsOthers field, so AssetParticulars is its only description.
                    /// </summary>
                    public class DtlsJewelleryAcquiredSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        /// <summary>
                        /// Same blank-date rule: null or "" removes TransferDate from the output,
                        /// while Purpose, TransferFlag and ClosingBalance are still written.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate))
                                return false;
                            else
                                return true;
                        }
                        public long ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// Vehicle row for a start-up. It carries the registration number and transfer
                    /// details but, unlike the jewellery and archaeological rows, no
                    /// ClosingBalance.
                    /// </summary>
                    public class DtlsVehiclestransportSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// An empty "others" description is suppressed, so only rows that actually
                        /// use the free-text category carry the key.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers))
                                return false;
                            else
                                return true;
                        }
                        public string RegNumVehicle { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        /// <summary>
                        /// Omits TransferDate when blank. RegNumVehicle and Purpose have no guard
                        /// and are written even when null.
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
                    /// Every member here is a string, amounts included, so a contribution of 50000
                    /// is written as "50000". There are no guards, so unset members are written as
                    /// JSON null under default settings.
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
                    /// Loan or advance row for a start-up. AmtLoansAdvances and Amount are separate
                    /// long fields that are written independently, and only RepaymentDate is
                    /// optional.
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
                        /// Returns false when RepaymentDate is null or "", so a loan with no
                        /// repayment has no RepaymentDate key; LoansAdvancesFlag is still written.
                        /// </summary>
                        public bool ShouldSerializeRepaymentDate()
                        {
                            if (string.IsNullOrEmpty(RepaymentDate))
                                return false;
                            else
                                return true;
                        }
                        public long ClosingBalance { get; set; }
                        /// <summary>
                        /// InterestRate is double, so a rate such as 8.5 is kept exactly as
                        /// entered.
                        /// </summary>
                        public double InterestRate { get; set; }

                    }
                    /// <summary>
                    /// Start-up property row for land or buildings. PinCode is int here, which
                    /// holds values up to 2,147,483,647, whereas the matching residential class
                    /// uses long.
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
                        /// Same rule as the other transfer rows: the date key exists only when
                        /// TransferDate has text.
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
                    /// Residential counterpart of DtlsBldLandNotResHouseSUJson, with the same
                    /// members except that PinCode is long.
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
                        /// Blank TransferDate is omitted, so an untransferred house row serializes
                        /// without that key.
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
                /// Asset and liability rows for an unlisted company, built like the start-up
                /// branch. The flag is always written, and each of the ten lists is dropped only
                /// when null, while an empty list is written as [].
                /// </summary>
                public class AsstLiabilitiesUnlistedCompanyJSon
                {
                    public string ALUnlistedCompanyFlag { get; set; }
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
                    /// Jewellery and archaeological items share one row type here. Quantity is
                    /// long, unlike the string Quantity in the start-up rows, and there are no
                    /// transfer fields.
                    /// </summary>
                    public class DtlsJewelleryArchCollectionsUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Leaves AssetParticularsOthers out unless it holds text.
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
                    /// Has exactly the same members and types as DtlsLiabilitiesUCJson below, with
                    /// no guards, so every amount, including zeros, is written.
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
                    }
                    /// <summary>
                    /// Vehicle row for an unlisted company. AcquisitionCost is double here, while
                    /// the start-up vehicle row uses long, and there are no transfer or
                    /// closing-balance fields.
                    /// </summary>
                    public class DtlsVehiclestransportUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Returns true only for a non-empty description, so the key is emitted
                        /// only when the "others" category carries text.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers))
                                return false;
                            else
                                return true;
                        }
                        public string RegNumVehicle { get; set; }
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                    }

                    /// <summary>
                    /// Liability row. Unlike the start-up version, InterestRate is double, so
                    /// fractional rates survive serialization.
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
                    /// Capital contribution row with all amounts as long, so they are written as
                    /// JSON numbers, unlike the string amounts in DtlsCapitalContributionSUJson,
                    /// and a zero contribution is written as 0.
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
                    /// Other securities row. Its guards drop the acquisition and transfer details
                    /// when they are zero or blank, while the opening and closing balances are
                    /// always written. A row with no movement in the year therefore serializes as
                    /// just the type, the flag and the balances.
                    /// </summary>
                    public class DtlsOtherSecuritiesUCJson
                    {
                        public string SecuritiesType { get; set; }
                        public string SecuritiesTypeOthers { get; set; }
                        /// <summary>
                        /// Suppresses SecuritiesTypeOthers when null or "".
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
                        /// Numeric guard: zero means no acquisition. For example,
                        /// ShrsAcqNumberOfSecurities 0 writes no key, while 150 writes
                        /// "ShrsAcqNumberOfSecurities":150. Reading JSON without the key leaves the
                        /// default 0, so the value round-trips.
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
                        /// The purchase date is dropped when blank. This check is separate from the
                        /// share-count guard above, so a date can appear with a zero count, or a
                        /// count without a date.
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
                        /// Compares the double with 0, so both 0.0 and -0.0 are treated as unset
                        /// and omitted, while any other value, such as 10.0, is written.
                        /// </summary>
                        public bool ShouldSerializeFaceValuePerShare()
                        {
                            if (FaceValuePerShare != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// IssuePriceSecurity and PurchasePricePerSecurity are each guarded
                        /// separately, so a row can carry one, both or neither of them.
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
                        /// A transfer count of zero omits this key. SaleConsideration below has its
                        /// own guard, so a sale amount can appear even when this count is 0.
                        /// </summary>
                        public long ShrsTrsNumberOfSecurities { get; set; }
                        public bool ShouldSerializeShrsTrsNumberOfSecurities()
                        {
                            if (ShrsTrsNumberOfSecurities != 0)
                                return true;
                            else
                                return false;

                        }

                        /// <summary>
                        /// Omitted when 0; any non-zero long, negative values included, is written.
                        /// </summary>
                        public long SaleConsideration { get; set; }
                        public bool ShouldSerializeSaleConsideration()
                        {
                            if (SaleConsideration != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// The closing count and cost have no guard, so they are always written,
                        /// including 0 and 0.0.
                        /// </summary>
                        public long ClBalNumberOfSecurities { get; set; }
                        public double ClBalAcquisitionCost { get; set; }
                    }
                    /// <summary>
                    /// Unlisted equity share row with the same zero- and blank-suppression scheme
                    /// as DtlsOtherSecuritiesUCJson, keyed by company name and PAN instead of
                    /// security type. The opening and closing balances are always written.
                    /// </summary>
                    public class DtlsUnListedEquitySharesUCJson
                    {
                        public string CompanyName { get; set; }
                        public string PAN { get; set; }
                        public long OpenBalNumberOfShares { get; set; }
                        public long OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { get; set; }
                        /// <summary>
                        /// Acquired share count is omitted when 0 and written when non-zero, for
                        /// example 200.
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
                        /// Returns false for a null or empty date, so the key appears only when a
                        /// subscription or purchase date was set.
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
                        /// A double face value of exactly zero is treated as absent; 10.0 would be
                        /// written as 10.0.
                        /// </summary>
                        public bool ShouldSerializeFaceValuePerShare()
                        {
                            if (FaceValuePerShare != 0)
                                return true;
                            else
                                return false;
                        }
                        public double IssuePricePerShare { get; set; }
                        /// <summary>
                        /// IssuePricePerShare is double and omitted at zero; PurchasePricePerShare
                        /// below is long and omitted at zero. Each is checked independently.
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
                        public long ShrsTrsNumberOfShares { get; set; }
                        /// <summary>
                        /// The transfer count is dropped when 0, which keeps rows without a
                        /// transfer free of transfer keys, provided SaleConsideration is also 0.
                        /// </summary>
                        public bool ShouldSerializeShrsTrsNumberOfShares()
                        {
                            if (ShrsTrsNumberOfShares != 0)
                                return true;
                            else
                                return false;

                        }

                        public long SaleConsideration { get; set; }
                        /// <summary>
                        /// Omitted when SaleConsideration is 0.
                        /// </summary>
                        public bool ShouldSerializeSaleConsideration()
                        {
                            if (SaleConsideration != 0)
                                return true;
                            else
                                return false;
                        }
                        public long ClBalNumberOfShares { get; set; }
                        public double ClBalAcquisitionCost { get; set; }
                    }

                    /// <summary>
                    /// Listed equity row. Only the four share-type strings are optional. The counts
                    /// and costs have no guards, so a section with no activity still writes 0 for
                    /// ShrsAcqNumberOfShares, ShrsTrsSaleConsdr and the other amounts.
                    /// </summary>
                    public class DtlsListedEquitySharesUCJson
                    {
                        public long OpenBalNumberOfShares { get; set; }
                        public string OpenBalShareType { get; set; }
                        public double OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { get; set; }
                        public string ShrsAcqShareType { get; set; }
                        /// <summary>
                        /// Drops ShrsAcqShareType when blank, while ShrsAcqNumberOfShares and
                        /// ShrsAcqAcquisitionCost are still written even if 0.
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
                        /// Same blank rule for the transfer share type.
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
                        /// Same blank rule for the closing share type. OpenBalShareType has no such
                        /// method and is written as null when unset.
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
                    /// Unlisted-company property row with no transfer fields, so every member is
                    /// written. PinCode is int here, while the residential row uses long.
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
                    /// Residential property row for an unlisted company, identical except for the
                    /// long PinCode.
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
            /// Every member is always written: strings as null when unset, and
            /// AmountDedSchedule10AA as 0.
            /// </summary>
            public class DeductionUs10AAJSon
            {
                public string UndrtakAsPrSchedule10AA { get; set; }
                public long AmountDedSchedule10AA { get; set; }
                public string DateSEZAct { get; set; }
                public string DeductionUs10AAFlg { get; set; }
            }

            /// <summary>
            /// One Chapter VIA deduction line holding the section, the eligible amount and the
            /// deducted amount. Both amounts are long and written even when 0.
            /// </summary>
            public class DeductionUndChapVIAJSon
            {
                public string Section { get; set; }
                public long EligibleAmount { get; set; }
                public long DeductionAttribute { get; set; }
            }



            /// <summary>
            /// Has the same members as ShortTermCapitalGainJSon below. The two are kept as separate
            /// types, so a value of one cannot be assigned to a property typed as the other.
            /// </summary>
            public class LongTermCapitalGainJSon
            {
                public string Section { get; set; }
                public long AmountUtilizedCG { get; set; }
                public long AmountUtilized { get; set; }
            }
            /// <summary>
            /// Short-term counterpart with the same three members, all always written.
            /// </summary>
            public class ShortTermCapitalGainJSon
            {
                public string Section { get; set; }
                public long AmountUtilizedCG { get; set; }
                public long AmountUtilized { get; set; }
            }
            /// <summary>
            /// The GSTIN turnover list is dropped when null, so an instance with no list serializes
            /// as {}. An empty list still writes [].
            /// </summary>
            public class ScheduleGSTJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJSon> TurnoverGrsRcptForGSTIN { get; set; }
            }

            /// <summary>
            /// One GSTIN and its turnover or gross receipts amount as a whole-number long. Neither
            /// member is guarded.
            /// </summary>
            public class TurnoverGrsRcptForGSTINJSon
            {
                public string GSTINNo { get; set; }
                public long AmtTurnGrossRcptGSTIN { get; set; }
            }
            /// <summary>
            /// Four independent long amounts with no guards, so a default instance writes all four
            /// keys as 0.
            /// </summary>
            public class ScheduleFDJSon
            {
                public long PaymntMadeOnCapitalAcc { get; set; }
                public long PaymntMadeOnRevenueAcc { get; set; }
                public long ReceiptsOnCapitalAcc { get; set; }
                public long ReceiptsOnRevenueAcc { get; set; }
            }
            public partial class PartB_TIJson
            {
                /// <summary>
                /// IncomeFromHP and the long totals below are always written, 0 included. Only the
                /// three income-head objects and DeductionsUndSchVIADtl are dropped when null.
                /// </summary>
                public long IncomeFromHP { get; set; }


                /// <summary>
                /// When there is no business income, leaving ProfBusGain null removes the key
                /// completely, rather than writing null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfBusGainJSon ProfBusGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapGainJSon CapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOSJSon IncFromOS { get; set; }
                /// <summary>
                /// These totals are stored exactly as the caller sets them. No member here adds
                /// them up or checks them against one another, for example that TotalIncome matches
                /// GrossTotalIncome less the deductions.
                /// </summary>
                public long TotalTI { get; set; }
                public long CurrentYearLoss { get; set; }
                public long BalanceAfterSetoffLosses { get; set; }
                public long BroughtFwdLossesSetoff { get; set; }
                public long GrossTotalIncome { get; set; }
                public long IncChargeTaxSplRate111A112 { get; set; }
                /// <summary>
                /// Dropped when null, so a return without Chapter VIA detail carries no
                /// DeductionsUndSchVIADtl key, while DeductionsUnder10Aor10AA below is still
                /// written as a number.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsUndSchVIADtlJSon DeductionsUndSchVIADtl { get; set; }
                public long DeductionsUnder10Aor10AA { get; set; }
                /// <summary>
                /// TotalIncome and the two chargeable-rate splits are written independently, and
                /// nothing here requires the splits to sum to TotalIncome.
                /// </summary>
                public long TotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long IncChargeableTaxNormalRates { get; set; }
            }
            #endregion
        }
    }
}

/*
 * Declares the JSON shapes, written and read with Newtonsoft.Json, for rows of assets and
 * liabilities, deduction and capital-gain entries, turnover and payment figures, and nested income
 * and tax computation blocks. A caller fills these objects and hands the outer object to the
 * serializer. Json.NET walks the properties, and for each one it checks any matching public
 * ShouldSerializeX method and any JsonProperty NullValueHandling.Ignore attribute to decide
 * whether to write the key. Every property is a plain auto-property, so totals are stored exactly
 * as set and never derived from their parts. Date fields are strings, so whatever text the caller
 * sets is written unchanged.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
    public partial class ITR6_22MainJson
    {
        public partial class ITRJSon
        {
            #region " ***************Schedule AL************* "

            public partial class ScheduleALJSon
            {
                #region "***************** Schedule AL Start Ups **************************"
                public partial class AsstLiabilitiesStartUpsJSon
                {
                    public partial class DtlsAcqustSharesSecuritiesSUJson
                    {
                        /// <summary>
                        /// Json.NET calls this before writing TransferDate and leaves the key out
                        /// when it returns false. A null or "" value therefore produces no
                        /// TransferDate member at all, rather than null or an empty string. Reading
                        /// JSON back is not affected by this method.
                        /// </summary>
                        public bool ShouldSerializeTransferDate() { if (String.IsNullOrEmpty(TransferDate)) return false; else return true; }
                        /// <summary>
                        /// There is no ShouldSerialize partner for this property, so it is always
                        /// written, as 0 when it was never set.
                        /// </summary>
                        public long ClosingBalance { get; set; }

                    }

                    /// <summary>
                    /// One liability row under the SU group. No member has a ShouldSerialize method
                    /// or a NullValueHandling attribute, so every key is written on each
                    /// serialization: unset numbers go out as 0 and unset strings follow the
                    /// serializer's own null handling.
                    /// </summary>
                    public class DtlsLiabilitiesSUJson
                    {
                        public string PersonName { get; set; }
                        public string PAN { get; set; }
                        public long OpeningBalance { get; set; }
                        /// <summary>
                        /// This is a double while the other money fields in this row are long, so
                        /// only it can carry a fraction. For example, 1500.5 is written as 1500.5
                        /// here, whereas a long field can only hold 1500 or 1501.
                        /// </summary>
                        public double AmountReceived { get; set; }
                        public long AmountPaid { get; set; }
                        public long InterestCredited { get; set; }
                        public long ClosingBalance { get; set; }
                        /// <summary>
                        /// This is declared long here but double in DtlsLoansAdvancesSUJson and in
                        /// the UC liability and loan rows, so only this row writes the rate as a
                        /// JSON integer.
                        /// </summary>
                        public long InterestRate { get; set; }
                    }
                    /// <summary>
                    /// AssetParticularsOthers and TransferDate are the two conditional members:
                    /// each is omitted when null or empty. Every other property is always written.
                    /// </summary>
                    public class DtlsArchaeologicalCollctSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// This drops AssetParticularsOthers from the output only when it is null
                        /// or "". A value of " ", a single space, is not empty and is still
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers() { if (String.IsNullOrEmpty(AssetParticularsOthers)) return false; else return true; }
                        /// <summary>
                        /// Quantity is a string here but long in
                        /// DtlsJewelleryArchCollectionsUCJson. It is therefore written quoted, "3"
                        /// rather than 3.
                        /// </summary>
                        public string Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        /// <summary>
                        /// TransferFlag is written even when it is null; only the paired
                        /// TransferDate is suppressed. A row can therefore carry a flag with no
                        /// date key.
                        /// </summary>
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate() { if (String.IsNullOrEmpty(TransferDate)) return false; else return true; }
                        public long ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// This row has the same shape as the archaeological row without
                    /// AssetParticularsOthers, so TransferDate is its only conditional member.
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
                        public bool ShouldSerializeTransferDate() { if (String.IsNullOrEmpty(TransferDate)) return false; else return true; }
                        public long ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// Unlike the neighbouring SU rows, this one has no ClosingBalance member. Only
                    /// AssetParticularsOthers and TransferDate can be left out of the output.
                    /// </summary>
                    public class DtlsVehiclestransportSUJson
                    {

                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers() { if (String.IsNullOrEmpty(AssetParticularsOthers)) return false; else return true; }
                        /// <summary>
                        /// RegNumVehicle has no condition attached and is written as set.
                        /// </summary>
                        public string RegNumVehicle { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate() { if (String.IsNullOrEmpty(TransferDate)) return false; else return true; }
                    }
                    /// <summary>
                    /// Every amount in this row is a string, so Json.NET writes them as JSON
                    /// strings, for example "25000". DtlsCapitalContributionOthEntityUCJson holds
                    /// similar figures as long and writes 25000. None of the members here is
                    /// conditional.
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
                    /// This row holds both AmtLoansAdvances and Amount as separate long values, and
                    /// nothing links them. RepaymentDate is its only conditional member, and
                    /// InterestRate is a double.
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
                        public bool ShouldSerializeRepaymentDate() { if (String.IsNullOrEmpty(RepaymentDate)) return false; else return true; }
                        public long ClosingBalance { get; set; }
                        public double InterestRate { get; set; }
                    }
                    /// <summary>
                    /// PinCode is an int here but Int64 in DtlsBldLandResHouseSUJson. Both are
                    /// written as plain JSON integers, and an unset PinCode is written as 0, not
                    /// omitted.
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
                        public bool ShouldSerializeTransferDate() { if (String.IsNullOrEmpty(TransferDate)) return false; else return true; }
                    }
                    public class DtlsBldLandResHouseSUJson
                    {
                        public string Address { get; set; }
                        public Int64 PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }

                        /// <summary>
                        /// TransferFlag is always written, while the TransferDate below is dropped
                        /// when null or empty.
                        /// </summary>
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate() { if (String.IsNullOrEmpty(TransferDate)) return false; else return true; }
                    }
                }
                #endregion
                #region "AssetsAndLiablitiesUnlistedCompanySpecifier"
                /// <summary>
                /// This class groups the UC row lists under ALUnlistedCompanyFlag. Each list
                /// carries NullValueHandling.Ignore, so a null list loses its key. An empty list is
                /// not null, though, and still appears as []. The flag itself has no such attribute
                /// and is always written.
                /// </summary>
                public class AsstLiabilitiesUnlistedCompanyJSon
                {
                    public string ALUnlistedCompanyFlag { get; set; }
                    /// <summary>
                    /// Schedule UCBldLandResHouse
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandResHouseUCJson> DtlsBldLandResHouseUC { get; set; }
                    /// <summary>
                    /// Schedule UCBldLandNotResHouse
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandNotResHouseUCJson> DtlsBldLandNotResHouseUC { get; set; }
                    /// <summary>
                    /// Schedule UCListedEquityShares
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsListedEquitySharesUCJson> DtlsListedEquitySharesUC { get; set; }
                    /// <summary>
                    /// Schedule UCUnListedEquityShares
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsUnListedEquitySharesUCJson> DtlsUnListedEquitySharesUC { get; set; }
                    /// <summary>
                    /// Schedule UCOtherSecurities
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsOtherSecuritiesUCJson> DtlsOtherSecuritiesUC { get; set; }
                    /// <summary>
                    /// Schedule UCCapitalContributionOthEntity
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsCapitalContributionOthEntityUCJson> DtlsCapitalContributionOthEntityUC { get; set; }
                    /// <summary>
                    /// Schedule UCLiabilities
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsLiabilitiesUCJson> DtlsLiabilitiesUC { get; set; }
                    /// <summary>
                    /// Schedule UCVehiclestransport
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsVehiclestransportUCJson> DtlsVehiclestransportUC { get; set; }
                    /// <summary>
                    /// Schedule UCLoansAdvances
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsLoansAdvancesUCJson> DtlsLoansAdvancesUC { get; set; }
                    /// <summary>
                    /// Schedule UCJewelleryArchCollections
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsJewelleryArchCollectionsUCJson> DtlsJewelleryArchCollectionsUC { get; set; }


                    /// <summary>
                    /// Quantity is long in this row, unlike the string Quantity of the SU rows.
                    /// There are no transfer fields, and AssetParticularsOthers is the only member
                    /// that can be left out.
                    /// </summary>
                    public class DtlsJewelleryArchCollectionsUCJson
                    {
                        /// <summary>
                        /// Jewellery, Archeological Collections, Drawings, Paintings,Sculptures, Any other work of art
                        /// </summary>
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers() { if (String.IsNullOrEmpty(AssetParticularsOthers)) return false; else return true; }
                        public long Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }

                    }
                    /// <summary>
                    /// This row has the same members and types as DtlsLiabilitiesUCJson.
                    /// AmountReceived and InterestRate are its only double fields, and nothing in
                    /// it is conditional.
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
                    /// AcquisitionCost is a double here but long in DtlsVehiclestransportSUJson, so
                    /// a value like 350000.75 survives only in this row. Only
                    /// AssetParticularsOthers is conditional.
                    /// </summary>
                    public class DtlsVehiclestransportUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers() { if (String.IsNullOrEmpty(AssetParticularsOthers)) return false; else return true; }

                        public string RegNumVehicle { get; set; }
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }

                    }
                    /// <summary>
                    /// This matches DtlsLiabilitiesSUJson except that InterestRate is a double, so
                    /// a rate such as 8.25 is written with its fraction.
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
                    /// All amounts here are long and always written, and OpeningBalance has no
                    /// counterpart in DtlsCapitalContributionSUJson. ClosingBalance is stored as
                    /// given and is not computed from the other four figures.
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
                    /// The movements during the year are each dropped when they are exactly 0:
                    /// shares acquired, face value, issue price, purchase price, shares transferred
                    /// and sale consideration. The opening and closing balances are always written.
                    /// If only ShrsTrsNumberOfSecurities = 40 and SaleConsideration = 90000 are set
                    /// among the movements, those two are written and the other four movement keys
                    /// are absent.
                    /// </summary>
                    public class DtlsOtherSecuritiesUCJson
                    {
                        public string SecuritiesType { get; set; }
                        public string SecuritiesTypeOthers { get; set; }
                        /// <summary>
                        /// SecuritiesTypeOthers is left out when null or empty. ListedUnlistedFlag
                        /// below has no such check.
                        /// </summary>
                        public bool ShouldSerializeSecuritiesTypeOthers() { if (String.IsNullOrEmpty(SecuritiesTypeOthers)) return false; else return true; }
                        public string ListedUnlistedFlag { get; set; }
                        /// <summary>
                        /// This opening count is written even when 0, unlike the acquired and
                        /// transferred counts below.
                        /// </summary>
                        public long OpenBalNumberOfSecurities { get; set; }
                        public double OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfSecurities { get; set; }
                        public bool ShouldSerializeShrsAcqNumberOfSecurities() { if (ShrsAcqNumberOfSecurities != 0) return true; else return false; }
                        public string SubscriptionPurchaseDate { get; set; }
                        public bool ShouldSerializeSubscriptionPurchaseDate() { if (String.IsNullOrEmpty(SubscriptionPurchaseDate)) return false; else return true; }
                        public double FaceValuePerShare { get; set; }
                        /// <summary>
                        /// Because this compares a double with 0, both 0.0 and -0.0 count as zero
                        /// and are omitted. Any nonzero value, such as 0.01, is written.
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
                    /// This row uses the same zero-suppression as DtlsOtherSecuritiesUCJson. The
                    /// types differ between fields: IssuePricePerShare is a double and
                    /// PurchasePricePerShare is long, and OpenBalAcquisitionCost is long while
                    /// ClBalAcquisitionCost is a double.
                    /// </summary>
                    public class DtlsUnListedEquitySharesUCJson
                    {
                        public string CompanyName { get; set; }
                        public string PAN { get; set; }
                        public long OpenBalNumberOfShares { get; set; }
                        public long OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { get; set; }
                        public bool ShouldSerializeShrsAcqNumberOfShares() { if (ShrsAcqNumberOfShares != 0) return true; else return false; }
                        public string SubscriptionPurchaseDate { get; set; }
                        /// <summary>
                        /// A non-empty date string is written exactly as set; no date parsing or
                        /// formatting happens here.
                        /// </summary>
                        public bool ShouldSerializeSubscriptionPurchaseDate() { if (String.IsNullOrEmpty(SubscriptionPurchaseDate)) return false; else return true; }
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
                    /// Unlike the securities rows, the counts and amounts here are always written,
                    /// even as 0. Only the share-type strings for the acquired, transferred and
                    /// closing blocks are omitted when null or empty.
                    /// </summary>
                    public class DtlsListedEquitySharesUCJson
                    {
                        public long OpenBalNumberOfShares { get; set; }
                        /// <summary>
                        /// OpenBalShareType has no ShouldSerialize method, so it is written even
                        /// when the other three share types are dropped.
                        /// </summary>
                        public string OpenBalShareType { get; set; }
                        public double OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { get; set; }
                        public string ShrsAcqShareType { get; set; }
                        public bool ShouldSerializeShrsAcqShareType() { if (String.IsNullOrEmpty(ShrsAcqShareType)) return false; else return true; }
                        public double ShrsAcqAcquisitionCost { get; set; }
                        public long ShrsTrsNumberOfShares { get; set; }
                        public string ShrsTrsShareType { get; set; }
                        public bool ShouldSerializeShrsTrsShareType() { if (String.IsNullOrEmpty(ShrsTrsShareType)) return false; else return true; }
                        public double ShrsTrsSaleConsdr { get; set; }
                        public long ClBalNumberOfShares { get; set; }
                        public string ClBalShareType { get; set; }
                        public bool ShouldSerializeClBalShareType() { if (String.IsNullOrEmpty(ClBalShareType)) return false; else return true; }
                        public double ClBalAcquisitionCost { get; set; }
                    }
                    /// <summary>
                    /// Unlike DtlsBldLandNotResHouseSUJson, this row has no transfer fields, so
                    /// every member is always written. PinCode is an int here.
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
                    /// This row matches DtlsBldLandNotResHouseUCJson except that PinCode is Int64.
                    /// </summary>
                    public class DtlsBldLandResHouseUCJson
                    {
                        public string Address { get; set; }
                        public Int64 PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                    }
                }
                #endregion
            }
            #endregion

            /// <summary>
            /// Every member is always written. DateSEZAct is a string, so the serializer applies no
            /// date format and sends the caller's text as it is.
            /// </summary>
            public class DeductionUs10AAJSon
            {
                public string UndrtakAsPrSchedule10AA { get; set; }
                public long AmountDedSchedule10AA { get; set; }
                public string DateSEZAct { get; set; }
                public string DeductionUs10AAFlg { get; set; }

            }

            /// <summary>
            /// One entry per Section value. Nothing here requires DeductionAttribute to stay within
            /// EligibleAmount; the two are stored independently.
            /// </summary>
            public class DeductionUndChapVIAJSon
            {
                public string Section { get; set; }
                public long EligibleAmount { get; set; }
                public long DeductionAttribute { get; set; }
            }
            /// <summary>
            /// This type has the same members as ShortTermCapitalGainJSon, but the two are separate
            /// types. A member added to one is not picked up by the other.
            /// </summary>
            public class LongTermCapitalGainJSon
            {
                public string Section { get; set; }
                public long AmountUtilizedCG { get; set; }
                public long AmountUtilized { get; set; }
            }
            /// <summary>
            /// AmountUtilizedCG and AmountUtilized are stored independently, and both are always
            /// written.
            /// </summary>
            public class ShortTermCapitalGainJSon
            {
                public string Section { get; set; }
                public long AmountUtilizedCG { get; set; }
                public long AmountUtilized { get; set; }
            }
            /// <summary>
            /// Class for ScheduleGST Detail View
            /// </summary>
            public class ScheduleGSTJSon
            {
                /// <summary>
                /// A null list removes the TurnoverGrsRcptForGSTIN key entirely, while an empty
                /// list writes [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJSon> TurnoverGrsRcptForGSTIN { get; set; }

            }
            /// <summary>
            /// One turnover row. GSTINNo is written as set, with no format check in this class.
            /// </summary>
            public class TurnoverGrsRcptForGSTINJSon
            {
                public string GSTINNo { get; set; }
                public long AmtTurnGrossRcptGSTIN { get; set; }
            }
            /// <summary>
            /// Class for ScheduleFD Detail View
            /// </summary>
            public class ScheduleFDJSon
            {
                /// <summary>
                /// All four amounts are long and always written, as 0 when unset.
                /// </summary>
                public long PaymntMadeOnCapitalAcc { get; set; }
                public long PaymntMadeOnRevenueAcc { get; set; }
                public long ReceiptsOnCapitalAcc { get; set; }
                public long ReceiptsOnRevenueAcc { get; set; }
            }
            /// <summary>
            /// Class for Computation of Total Income
            /// </summary>
            public class PartB_TIJson
            {
                /// <summary>
                /// The scalar income figures in this class are always written. The three nested
                /// head objects below are dropped when null.
                /// </summary>
                public long IncomeFromHP { get; set; }
                /// <summary>
                /// Leaving this null removes the ProfBusGain key. An allocated object whose fields
                /// are all zero still writes each of its members as 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfBusGainJSon ProfBusGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapGainJSon CapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOSJSon IncFromOS { get; set; }
                /// <summary>
                /// TotalTI is not recomputed from the nested heads. If ProfBusGain.TotProfBusGain
                /// changes, TotalTI keeps its old value until the caller resets it.
                /// </summary>
                public long TotalTI { get; set; }
                public long CurrentYearLoss { get; set; }
                public long BalanceAfterSetoffLosses { get; set; }
                public long BroughtFwdLossesSetoff { get; set; }
                /// <summary>
                /// GrossTotalIncome is stored as given, so it stays consistent with TotalTI,
                /// CurrentYearLoss and BroughtFwdLossesSetoff only if the caller keeps it so.
                /// </summary>
                public long GrossTotalIncome { get; set; }
                public long IncChargeTaxSplRate111A112 { get; set; }

                /// <summary>
                /// A null DeductionsUndSchVIADtl omits the key, while DeductionsUnder10Aor10AA
                /// below is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsUndSchVIADtlJSon DeductionsUndSchVIADtl { get; set; }
                public long DeductionsUnder10Aor10AA { get; set; }
                /// <summary>
                /// TotalIncome is a plain stored value and is not derived from GrossTotalIncome and
                /// the deduction fields.
                /// </summary>
                public long TotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long IncChargeableTaxNormalRates { get; set; }

                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public long LossesOfCurrentYearCarriedFwd { get; set; }
                public long DeemedTotIncSec115JB { get; set; }
            }
            /// <summary>
            /// TotProfBusGain is not summed from the three profit fields above it. For example, 100
            /// + 0 + 50 leaves it at 0 unless the caller sets 150.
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
            /// ShortTerm and LongTerm are each dropped when null. TotalCapGains is stored
            /// separately and always written.
            /// </summary>
            public class CapGainJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermJSon ShortTerm { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermJSon LongTerm { get; set; }
                public long TotalCapGains { get; set; }
            }
            /// <summary>
            /// TotalShortTerm is independent of the four parts. ShortTerm15Per = 1000 and
            /// ShortTerm30Per = 500 leave it at 0 unless the caller sets 1500.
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
            /// TotalLongTerm is likewise stored as given and is not computed from LongTerm10Per,
            /// LongTerm20Per and LongTermSplRateDTAA.
            /// </summary>
            public class LongTermJSon
            {
                public long LongTerm10Per { get; set; }
                public long LongTerm20Per { get; set; }
                public long LongTermSplRateDTAA { get; set; }
                public long TotalLongTerm { get; set; }
            }
            /// <summary>
            /// TotIncFromOS is written as set and is not derived from the three fields above it.
            /// </summary>
            public class IncFromOSJSon
            {
                public long OtherSrcThanOwnRaceHorse { get; set; }
                public long IncChargblSplRate { get; set; }
                public long FromOwnRaceHorse { get; set; }
                public long TotIncFromOS { get; set; }
            }
            /// <summary>
            /// TotDeductUndSchVIA is not the computed sum of PartBchapterVIA and PartCchapterVIA;
            /// the caller supplies all three values.
            /// </summary>
            public class DeductionsUndSchVIADtlJSon
            {
                public long PartBchapterVIA { get; set; }
                public long PartCchapterVIA { get; set; }
                public long TotDeductUndSchVIA { get; set; }
            }
            /// <summary>
            /// Class for Computation of total Tax
            /// </summary>
            public class PartB_TTIJSon
            {
                /// <summary>
                /// Each of the three nested blocks is omitted when null. AssetOutsideIndiaFlg has
                /// no attribute and is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJSon ComputationOfTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPaidJSon TaxPaid { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJSon Refund { get; set; }
                public string AssetOutsideIndiaFlg { get; set; }
            }
            /// <summary>
            /// TaxPayableOnDeemedTI, TaxPayableOnTI, TaxRelief and IntrstPay are each dropped when
            /// null. The long results, such as GrossTaxPayable, NetTaxLiability and
            /// AggregateTaxInterestLiability, are always written and never calculated here.
            /// </summary>
            public class ComputationOfTaxLiabilityJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPayableOnDeemedTIJSon TaxPayableOnDeemedTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPayableOnTIJSon TaxPayableOnTI { get; set; }
                public long GrossTaxPayable { get; set; }
                public long CredUs115JAATaxPaid { get; set; }
                /// <summary>
                /// TaxPayableAfterCredUs115JAA is not derived from GrossTaxPayable minus
                /// CredUs115JAATaxPaid; the caller supplies all three values.
                /// </summary>
                public long TaxPayableAfterCredUs115JAA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReliefJSon TaxRelief { get; set; }
                public long NetTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IntrstPayJSon IntrstPay { get; set; }
                public long AggregateTaxInterestLiability { get; set; }
            }
            /// <summary>
            /// TotalTax is stored independently of TaxDeemedTISec115JB, Surcharge and
            /// EducationCess, and all four are always written.
            /// </summary>
            public class TaxPayableOnDeemedTIJSon
            {
                public long TaxDeemedTISec115JB { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                public long TotalTax { get; set; }
            }
            /// <summary>
            /// The surcharge and cess fields are stored as given. TotalSurcharge and
            /// GrossTaxLiability are not derived from the fields beside them.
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
            /// TotTaxRelief is not summed here. With Section90 = 200 and Section91 = 300 it stays
            /// at 0 until the caller sets 500.
            /// </summary>
            public class TaxReliefJSon
            {
                public long Section90 { get; set; }
                public long Section91 { get; set; }
                public long TotTaxRelief { get; set; }
            }
        }
    }

}

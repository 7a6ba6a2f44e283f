/*
 * Shapes the JSON for several return schedules as plain Newtonsoft.Json data classes nested inside
 * ITR6_23MainJson.ITRJSon. The assets-and-liabilities schedule is split into a start-up group and
 * an unlisted-company group, each holding lists of row classes; after it come flat classes for
 * deductions, capital-gain utilisation, GST turnover, a four-amount ScheduleFD and the Part B
 * income figures. No class computes anything. The only logic is the ShouldSerializeX methods,
 * which Json.NET finds by name and calls while writing to leave out blank strings or zero numbers,
 * plus NullValueHandling.Ignore on lists and nested objects so that unset ones vanish. Callers
 * fill properties and hand the root object to the serializer; instances share no state and need no
 * call order, and on reading, absent members keep their defaults.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
   #region  Main Schedule


    public partial class ITR6_23MainJson
    {
        public partial class ITRJSon
        {
            /// <summary>
            /// To have schedule in ITR if they have applicable value.
            /// </summary>
            public partial class ScheduleALJSon
            {
                #region Class for AsstLiabilitiesStartUps
                /// <summary>
                /// Class for AsstLiabilitiesStartUps
                /// </summary>
                /// 

                public partial class AsstLiabilitiesStartUpsJSon
                {
                    /// <summary>
                    /// Loans & Advances
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsLoansAdvancesSUJson> DtlsLoansAdvancesSU { get; set; }
                    /// <summary>
                    /// Capital Contribution In other entities
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsCapitalContributionSUJson> DtlsCapitalContributionSU { get; set; }
                    /// <summary>
                    /// VehiclesTransport
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsVehiclestransportSUJson> DtlsVehiclestransportSU { get; set; }
                    /// <summary>
                    /// Jewellery Acquired
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsJewelleryAcquiredSUJson> DtlsJewelleryAcquiredSU { get; set; }
                    /// <summary>
                    /// Archaeological Collections
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsArchaeologicalCollctSUJson> DtlsArchaeologicalCollctSU { get; set; }
                    /// <summary>
                    /// Liabilities Relating to the above assets during the year
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsLiabilitiesSUJson> DtlsLiabilitiesSU { get; set; }
                    /// <summary>
                    /// DtlsAcqustSharesSecuritiesSU
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsAcqustSharesSecuritiesSUJson> DtlsAcqustSharesSecuritiesSU { get; set; }

                    /// <summary>
                    /// One row of the DtlsAcqustSharesSecuritiesSU list. The numeric types matter
                    /// when copying values in. NumSharesSecuritiesAcq and ClosingBalance are Int64,
                    /// so assigning a double needs an explicit cast, which truncates toward zero
                    /// (12.9 becomes 12). AcquisitionCost is a double and keeps the fraction.
                    /// SharesSecuritiesTypeOthers and TransferDate have ShouldSerialize hooks and
                    /// drop out when blank; every other member is always written.
                    /// </summary>
                    public class DtlsAcqustSharesSecuritiesSUJson
                    {
                        /// <summary>
                        /// EntityCompanyName
                        /// </summary>
                        public string EntityCompanyName { get; set; }
                        /// <summary>
                        /// PAN
                        /// </summary>
                        public string PAN { get; set; }
                        /// <summary>
                        /// SharesSecuritiesType
                        /// </summary>
                        public string SharesSecuritiesType { get; set; }
                        /// <summary>
                        /// SharesSecuritiesTypeOthers
                        /// </summary>
                        public string SharesSecuritiesTypeOthers { get; set; }
                        /// <summary>
                        /// Json.NET calls this before writing SharesSecuritiesTypeOthers and omits
                        /// the key when it returns false. The hook is matched purely by the name
                        /// ShouldSerialize plus the property name, so renaming the property without
                        /// renaming this method leaves the field always written. Reading JSON is
                        /// not affected by it.
                        /// </summary>
                        public bool ShouldSerializeSharesSecuritiesTypeOthers()
                        {
                            // Null and "" both give false, so a row with
                            // SharesSecuritiesTypeOthers = "" serializes with no such key at all
                            // rather than an empty string; a value of " " is not empty and is
                            // written as-is.
                            if (String.IsNullOrEmpty(this.SharesSecuritiesTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// NumSharesSecuritiesAcq
                        /// </summary>
                        public Int64 NumSharesSecuritiesAcq { get; set; }
                        /// <summary>
                        /// AcquisitionCost
                        /// </summary>
                        public double AcquisitionCost { get; set; }
                        /// <summary>
                        /// AcquisitionDate
                        /// </summary>
                        public String AcquisitionDate { get; set; }
                        /// <summary>
                        /// TransferFlag
                        /// </summary>
                        public String TransferFlag { get; set; }
                        /// <summary>
                        /// Written only when ShouldSerializeTransferDate allows it. It is kept as a
                        /// string, so the serializer copies whatever text the caller stored without
                        /// any date parsing or formatting.
                        /// </summary>
                        public String TransferDate { get; set; }
                        /// <summary>
                        /// Returns true only for a non-empty TransferDate, so the property appears
                        /// only once some text has been set. TransferFlag beside it has no hook and
                        /// is always written, as null under Json.NET's default null handling if
                        /// never set.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            // TransferDate = null or "" returns false and the key is skipped; any
                            // other text, even a single space, returns true and is written
                            // verbatim.
                            if (String.IsNullOrEmpty(this.TransferDate))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// ClosingBalance
                        /// </summary>
                        public Int64 ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// One row of DtlsLiabilitiesSU. It has no ShouldSerialize hooks and no
                    /// attributes, so every member is written for every row, and a null PersonName
                    /// or PAN appears as JSON null under default settings. Only AmountReceived is a
                    /// double. OpeningBalance, AmountPaid, InterestCredited, ClosingBalance and
                    /// InterestRate are Int64, so an InterestRate of 7.5 cannot be stored here
                    /// without an explicit cast, which gives 7.
                    /// </summary>
                    public class DtlsLiabilitiesSUJson
                    {
                        /// <summary>
                        /// PersonName
                        /// </summary>
                        public string PersonName { get; set; }
                        /// <summary>
                        /// PAN
                        /// </summary>
                        public string PAN { get; set; }
                        /// <summary>
                        /// OpeningBalance
                        /// </summary>
                        public Int64 OpeningBalance { get; set; }
                        /// <summary>
                        /// AmountReceived
                        /// </summary>
                        public double AmountReceived { get; set; }
                        /// <summary>
                        /// AmountPaid
                        /// </summary>
                        public Int64 AmountPaid { get; set; }
                        /// <summary>
                        /// InterestCredited
                        /// </summary>
                        public Int64 InterestCredited { get; set; }
                        /// <summary>
                        /// ClosingBalance
                        /// </summary>
                        public Int64 ClosingBalance { get; set; }
                        /// <summary>
                        /// InterestRate
                        /// </summary>
                        public Int64 InterestRate { get; set; }
                    }
                    /// <summary>
                    /// Row of DtlsArchaeologicalCollctSU. Quantity is text, so it is written as a
                    /// JSON string even when it holds digits ("3", not 3). AssetParticularsOthers
                    /// and TransferDate are the two optional members, each dropped when null or
                    /// empty. AcquisitionCost and ClosingBalance are Int64 and always written, 0
                    /// included.
                    /// </summary>
                    public class DtlsArchaeologicalCollctSUJson
                    {
                        /// <summary>
                        /// AssetParticulars
                        /// </summary>
                        public string AssetParticulars { get; set; }
                        /// <summary>
                        /// AssetParticularsOthers
                        /// </summary>
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Decides per instance whether AssetParticularsOthers is emitted. It
                        /// returns false for null or "", so the key shows up only when the caller
                        /// has put text in it.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            // The test is IsNullOrEmpty rather than a whitespace test, so "  "
                            // still counts as content and is serialized.
                            if (String.IsNullOrEmpty(this.AssetParticularsOthers))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Quantity
                        /// </summary>
                        public string Quantity { get; set; }
                        /// <summary>
                        /// AcquisitionCost
                        /// </summary>
                        public Int64 AcquisitionCost { get; set; }
                        /// <summary>
                        /// AcquisitionDate
                        /// </summary>
                        public String AcquisitionDate { get; set; }
                        /// <summary>
                        /// Purpose
                        /// </summary>
                        public string Purpose { get; set; }
                        /// <summary>
                        /// TransferFlag
                        /// </summary>
                        public String TransferFlag { get; set; }
                        /// <summary>
                        /// A plain string with no summary. Whether it appears in the output is
                        /// governed by ShouldSerializeTransferDate below, not by any attribute.
                        /// </summary>
                        public String TransferDate { get; set; }
                        /// <summary>
                        /// Applies the same rule as the other TransferDate hooks in this group:
                        /// true only for a non-empty string. Deserialization ignores it, so JSON
                        /// without TransferDate leaves the property null.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            // A row read from JSON that lacks TransferDate has null here, so this
                            // returns false and writing the row again still omits the key; a round
                            // trip keeps the same shape.
                            if (String.IsNullOrEmpty(this.TransferDate))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// ClosingBalance
                        /// </summary>
                        public Int64 ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// Row of DtlsJewelleryAcquiredSU. Unlike the archaeological row it has no
                    /// AssetParticularsOthers member, so TransferDate is its only optional field.
                    /// Quantity is again a string, and AcquisitionCost and ClosingBalance are
                    /// Int64.
                    /// </summary>
                    public class DtlsJewelleryAcquiredSUJson
                    {
                        /// <summary>
                        /// AssetParticulars
                        /// </summary>
                        public string AssetParticulars { get; set; }
                        /// <summary>
                        /// Quantity
                        /// </summary>
                        public string Quantity { get; set; }
                        /// <summary>
                        /// AcquisitionCost
                        /// </summary>
                        public Int64 AcquisitionCost { get; set; }
                        /// <summary>
                        /// AcquisitionDate
                        /// </summary>
                        public String AcquisitionDate { get; set; }
                        /// <summary>
                        /// Purpose
                        /// </summary>
                        public string Purpose { get; set; }
                        /// <summary>
                        /// TransferFlag
                        /// </summary>
                        public String TransferFlag { get; set; }
                        /// <summary>
                        /// TransferDate
                        /// </summary>
                        public String TransferDate { get; set; }
                        /// <summary>
                        /// Json.NET asks this before writing TransferDate. A false answer removes
                        /// that key and leaves the other seven members written.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            // Empty string and null are treated alike here, so a present-but-empty
                            // TransferDate can never reach the JSON through this class.
                            if (String.IsNullOrEmpty(this.TransferDate))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// ClosingBalance
                        /// </summary>
                        public Int64 ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// Row of DtlsVehiclestransportSU. It carries no ClosingBalance member, and
                    /// AcquisitionCost is Int64. AssetParticularsOthers and TransferDate are
                    /// optional; AssetParticulars, RegNumVehicle, AcquisitionDate, Purpose and
                    /// TransferFlag are strings written on every row.
                    /// </summary>
                    public class DtlsVehiclestransportSUJson
                    {
                        /// <summary>
                        /// AssetParticulars
                        /// </summary>
                        public string AssetParticulars { get; set; }
                        /// <summary>
                        /// AssetParticularsOthers
                        /// </summary>
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Hook for AssetParticularsOthers. Json.NET pairs it with the property by
                        /// name, so both names must change together.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            // Returns false for null or "", which drops the key. For example,
                            // AssetParticularsOthers = null with AssetParticulars set yields
                            // output that names only AssetParticulars.
                            if (String.IsNullOrEmpty(this.AssetParticularsOthers))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// RegNumVehicle
                        /// </summary>
                        public string RegNumVehicle { get; set; }
                        /// <summary>
                        /// AcquisitionCost
                        /// </summary>
                        public Int64 AcquisitionCost { get; set; }
                        /// <summary>
                        /// AcquisitionDate
                        /// </summary>
                        public String AcquisitionDate { get; set; }
                        /// <summary>
                        /// Purpose
                        /// </summary>
                        public string Purpose { get; set; }
                        /// <summary>
                        /// TransferFlag
                        /// </summary>
                        public String TransferFlag { get; set; }
                        /// <summary>
                        /// TransferDate
                        /// </summary>
                        public String TransferDate { get; set; }
                        /// <summary>
                        /// Keeps TransferDate out of the vehicle row until it holds text. It has no
                        /// effect on TransferFlag, which is written regardless.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            // null gives false and the key is omitted; "" gives false and the key
                            // is omitted; anything longer gives true and is written unchanged.
                            if (String.IsNullOrEmpty(this.TransferDate))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Row of DtlsCapitalContributionSU. Every member, amounts included, is a
                    /// string. AmtContribution set to "5000" is therefore written as "5000" in
                    /// quotes, not as a number, and no numeric check or rounding happens here.
                    /// There are no hooks, so null members are written as null under default
                    /// settings.
                    /// </summary>
                    public class DtlsCapitalContributionSUJson
                    {
                        /// <summary>
                        /// EntityName
                        /// </summary>
                        public string EntityName { get; set; }
                        /// <summary>
                        /// PAN
                        /// </summary>
                        public string PAN { get; set; }
                        /// <summary>
                        /// CapitalContributionDate
                        /// </summary>
                        public string CapitalContributionDate { get; set; }
                        /// <summary>
                        /// AmtContribution
                        /// </summary>
                        public string AmtContribution { get; set; }
                        /// <summary>
                        /// AmtWithdrawn
                        /// </summary>
                        public string AmtWithdrawn { get; set; }
                        /// <summary>
                        /// AmtprofitLossDividend
                        /// </summary>
                        public string AmtprofitLossDividend { get; set; }
                        /// <summary>
                        /// ClosingBalance
                        /// </summary>
                        public string ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// Row of DtlsLoansAdvancesSU. AmtLoansAdvances, Amount and ClosingBalance are
                    /// Int64, while InterestRate is a double, so 8.25 survives. LoansAdvancesDate
                    /// is always written, but RepaymentDate only when it is non-empty.
                    /// </summary>
                    public class DtlsLoansAdvancesSUJson
                    {
                        /// <summary>
                        /// PersonName
                        /// </summary>
                        public string PersonName { get; set; }
                        /// <summary>
                        /// PAN
                        /// </summary>
                        public string PAN { get; set; }
                        /// <summary>
                        /// LoansAdvancesDate
                        /// </summary>
                        public string LoansAdvancesDate { get; set; }
                        /// <summary>
                        /// AmtLoansAdvances
                        /// </summary>
                        public Int64 AmtLoansAdvances { get; set; }
                        /// <summary>
                        /// Amount
                        /// </summary>
                        public Int64 Amount { get; set; }
                        /// <summary>
                        /// LoansAdvancesFlag
                        /// </summary>
                        public String LoansAdvancesFlag { get; set; }
                        /// <summary>
                        /// RepaymentDate
                        /// </summary>
                        public String RepaymentDate { get; set; }
                        /// <summary>
                        /// Json.NET calls this before emitting RepaymentDate and skips the key when
                        /// it returns false.
                        /// </summary>
                        public bool ShouldSerializeRepaymentDate()
                        {
                            // A row with RepaymentDate = "" serializes without RepaymentDate.
                            // LoansAdvancesFlag next to it has no hook and is written even when
                            // null.
                            if (String.IsNullOrEmpty(this.RepaymentDate))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// ClosingBalance
                        /// </summary>
                        public Int64 ClosingBalance { get; set; }
                        /// <summary>
                        /// InterestRate
                        /// </summary>
                        public double InterestRate { get; set; }
                    }
                    /// <summary>
                    /// Row shape with an address, an Int32 PinCode, acquisition data and an
                    /// optional TransferDate. Because PinCode is an integer, leading zeros cannot
                    /// be kept; the value is written as a bare JSON number. Address,
                    /// AcquisitionDate, Purpose and TransferFlag are strings without hooks.
                    /// </summary>
                    public class DtlsBldLandNotResHouseSUJson
                    {
                        /// <summary>
                        /// Address
                        /// </summary>
                        public string Address { get; set; }
                        /// <summary>
                        /// PinCode
                        /// </summary>
                        public Int32 PinCode { get; set; }
                        /// <summary>
                        /// AcquisitionDate
                        /// </summary>
                        public String AcquisitionDate { get; set; }
                        /// <summary>
                        /// AcquisitionCost
                        /// </summary>
                        public Int64 AcquisitionCost { get; set; }
                        /// <summary>
                        /// Purpose
                        /// </summary>
                        public string Purpose { get; set; }
                        /// <summary>
                        /// TransferFlag
                        /// </summary>
                        public String TransferFlag { get; set; }
                        /// <summary>
                        /// TransferDate
                        /// </summary>
                        public String TransferDate { get; set; }
                        /// <summary>
                        /// The only optional member of this row: returns true once TransferDate has
                        /// any non-empty text.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            // With TransferDate null, the row is written with Address, PinCode,
                            // AcquisitionDate, AcquisitionCost, Purpose and TransferFlag only.
                            if (String.IsNullOrEmpty(this.TransferDate))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Same members as DtlsBldLandNotResHouseSUJson, except that PinCode is Int64
                    /// here. Copying from this row to that one needs an explicit Int64-to-Int32
                    /// cast, which in an unchecked context silently keeps only the low 32 bits of a
                    /// large value.
                    /// </summary>
                    public class DtlsBldLandResHouseSUJson
                    {
                        /// <summary>
                        /// Address
                        /// </summary>
                        public string Address { get; set; }
                        /// <summary>
                        /// PinCode
                        /// </summary>
                        public Int64 PinCode { get; set; }
                        /// <summary>
                        /// AcquisitionDate
                        /// </summary>
                        public String AcquisitionDate { get; set; }
                        /// <summary>
                        /// AcquisitionCost
                        /// </summary>
                        public Int64 AcquisitionCost { get; set; }
                        /// <summary>
                        /// Purpose
                        /// </summary>
                        public string Purpose { get; set; }
                        /// <summary>
                        /// TransferFlag
                        /// </summary>
                        public String TransferFlag { get; set; }
                        /// <summary>
                        /// TransferDate
                        /// </summary>
                        public String TransferDate { get; set; }
                        /// <summary>
                        /// Json.NET hook for TransferDate in this row; the other members have no
                        /// hook and are always written.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            // null or "" returns false. The check looks only at TransferDate and
                            // ignores TransferFlag, so a flag without a date yields output with
                            // the flag and no date key.
                            if (String.IsNullOrEmpty(this.TransferDate))
                                return false;
                            else
                                return true;
                        }
                    }

                }
                #endregion

                #region Class for AsstLiabilitiesUnlistedCompany
                /// <summary>
                /// Class for AsstLiabilitiesUnlistedCompany
                /// </summary>
                /// 

                public class AsstLiabilitiesUnlistedCompanyJSon
                {
                    /// <summary>
                    /// Does an assessee who is resident, being a company (other than a company which has opted for the provisions of section 115BA) hold investments in unlisted or closely held foreign companies or have interests in an entity located in any iurisdiction which does not impose any tax or impose tax at a rate which is lower than twenty per cent ?
                    /// </summary>
                    public string ALUnlistedCompanyFlag { get; set; }
                    /// <summary>
                    /// Makes ALUnlistedCompanyFlag optional in the output. With
                    /// NullValueHandling.Ignore on all ten lists below, an instance with nothing
                    /// set serializes to {}, because every member of this class is either
                    /// hook-guarded or null-ignored.
                    /// </summary>
                    public bool ShouldSerializeALUnlistedCompanyFlag()
                    {
                        // "" counts as unset, and any non-empty answer text is written whatever
                        // its value. The lists are not checked here, so filled lists are emitted
                        // even when the flag is empty.
                        if (String.IsNullOrEmpty(this.ALUnlistedCompanyFlag))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// DtlsBldLandResHouseUC
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandResHouseUCJson> DtlsBldLandResHouseUC { get; set; }
                    /// <summary>
                    /// DtlsBldLandNotResHouseUC
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsBldLandNotResHouseUCJson> DtlsBldLandNotResHouseUC { get; set; }
                    /// <summary>
                    /// Listed Equity Shares
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsListedEquitySharesUCJson> DtlsListedEquitySharesUC { get; set; }
                    /// <summary>
                    /// UnListed Equity Shares
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsUnListedEquitySharesUCJson> DtlsUnListedEquitySharesUC { get; set; }
                    /// <summary>
                    /// Other Securities
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsOtherSecuritiesUCJson> DtlsOtherSecuritiesUC { get; set; }
                    /// <summary>
                    /// Capital Contribution in other entities
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsCapitalContributionOthEntityUCJson> DtlsCapitalContributionOthEntityUC { get; set; }
                    /// <summary>
                    /// DtlsLiabilitiesUC
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsLiabilitiesUCJson> DtlsLiabilitiesUC { get; set; }
                    /// <summary>
                    /// VehiclesTransport
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsVehiclestransportUCJson> DtlsVehiclestransportUC { get; set; }
                    /// <summary>
                    /// Loans & Advances
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsLoansAdvancesUCJson> DtlsLoansAdvancesUC { get; set; }
                    /// <summary>
                    /// DtlsJewelleryArchCollectionsUC
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsJewelleryArchCollectionsUCJson> DtlsJewelleryArchCollectionsUC { get; set; }


                    #region DtlsJewelleryArchCollectionsUCJson
                    /// <summary>
                    /// Row of DtlsJewelleryArchCollectionsUC. Quantity is Int64 here, unlike the
                    /// string Quantity of the start-up jewellery and archaeological rows, so values
                    /// move between them only through parsing or formatting. The row has no
                    /// transfer or closing-balance members, and AssetParticularsOthers is its one
                    /// optional field.
                    /// </summary>
                    public class DtlsJewelleryArchCollectionsUCJson
                    {
                        /// <summary>
                        /// AssetParticulars
                        /// </summary>
                        public string AssetParticulars { get; set; }
                        /// <summary>
                        /// AssetParticularsOthers
                        /// </summary>
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Json.NET checks this for each row before writing AssetParticularsOthers.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            // Blank text suppresses the key. Two rows that differ only in
                            // AssetParticularsOthers being null versus "" therefore produce
                            // identical JSON.
                            if (String.IsNullOrEmpty(this.AssetParticularsOthers))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Quantity
                        /// </summary>
                        public Int64 Quantity { get; set; }
                        /// <summary>
                        /// AcquisitionCost
                        /// </summary>
                        public Int64 AcquisitionCost { get; set; }
                        /// <summary>
                        /// AcquisitionDate
                        /// </summary>
                        public String AcquisitionDate { get; set; }
                        /// <summary>
                        /// Purpose
                        /// </summary>
                        public string Purpose { get; set; }
                    }
                    #endregion
                    #region DtlsLoansAdvancesUCJson
                    /// <summary>
                    /// Row of DtlsLoansAdvancesUC. It has the same eight members with the same
                    /// types as DtlsLiabilitiesUCJson: Int64 balances and amounts, with
                    /// AmountReceived and InterestRate as doubles. There are no hooks, so all eight
                    /// keys appear on every row.
                    /// </summary>
                    public class DtlsLoansAdvancesUCJson
                    {
                        /// <summary>
                        /// PersonName
                        /// </summary>
                        public string PersonName { get; set; }
                        /// <summary>
                        /// PAN
                        /// </summary>
                        public string PAN { get; set; }
                        /// <summary>
                        /// OpeningBalance
                        /// </summary>
                        public Int64 OpeningBalance { get; set; }
                        /// <summary>
                        /// AmountReceived
                        /// </summary>
                        public double AmountReceived { get; set; }
                        /// <summary>
                        /// AmountPaid
                        /// </summary>
                        public Int64 AmountPaid { get; set; }
                        /// <summary>
                        /// InterestCredited
                        /// </summary>
                        public Int64 InterestCredited { get; set; }
                        /// <summary>
                        /// ClosingBalance
                        /// </summary>
                        public Int64 ClosingBalance { get; set; }
                        /// <summary>
                        /// InterestRate
                        /// </summary>
                        public double InterestRate { get; set; }
                    }
                    #endregion
                    #region DtlsVehiclestransportUCJson
                    /// <summary>
                    /// Row of DtlsVehiclestransportUC. AcquisitionCost is a double here, while the
                    /// start-up vehicle row uses Int64, so copying from this row to that one needs
                    /// an explicit cast that drops the fraction (1234.9 becomes 1234). There are no
                    /// transfer members, and only AssetParticularsOthers is optional.
                    /// </summary>
                    public class DtlsVehiclestransportUCJson
                    {
                        /// <summary>
                        /// AssetParticulars
                        /// </summary>
                        public string AssetParticulars { get; set; }
                        /// <summary>
                        /// AssetParticularsOthers
                        /// </summary>
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Hook for AssetParticularsOthers. Returning false removes that key, while
                        /// RegNumVehicle, AcquisitionCost, AcquisitionDate and Purpose are still
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            // Same null-or-empty rule as the other AssetParticularsOthers hooks;
                            // whitespace-only text still passes and is serialized.
                            if (String.IsNullOrEmpty(this.AssetParticularsOthers))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// RegNumVehicle
                        /// </summary>
                        public string RegNumVehicle { get; set; }
                        /// <summary>
                        /// AcquisitionCost
                        /// </summary>
                        public double AcquisitionCost { get; set; }
                        /// <summary>
                        /// AcquisitionDate
                        /// </summary>
                        public String AcquisitionDate { get; set; }
                        /// <summary>
                        /// Purpose
                        /// </summary>
                        public string Purpose { get; set; }
                    }
                    #endregion
                    #region DtlsLiabilitiesUCJson
                    /// <summary>
                    /// Row of DtlsLiabilitiesUC. Unlike the start-up liability row, InterestRate is
                    /// a double, so 7.5 is kept as 7.5. All eight members are written every time,
                    /// since no hooks or attributes apply.
                    /// </summary>
                    public class DtlsLiabilitiesUCJson
                    {
                        /// <summary>
                        /// PersonName
                        /// </summary>
                        public string PersonName { get; set; }
                        /// <summary>
                        /// PAN
                        /// </summary>
                        public string PAN { get; set; }
                        /// <summary>
                        /// OpeningBalance
                        /// </summary>
                        public Int64 OpeningBalance { get; set; }
                        /// <summary>
                        /// AmountReceived
                        /// </summary>
                        public double AmountReceived { get; set; }
                        /// <summary>
                        /// AmountPaid
                        /// </summary>
                        public Int64 AmountPaid { get; set; }
                        /// <summary>
                        /// InterestCredited
                        /// </summary>
                        public Int64 InterestCredited { get; set; }
                        /// <summary>
                        /// ClosingBalance
                        /// </summary>
                        public Int64 ClosingBalance { get; set; }
                        /// <summary>
                        /// InterestRate
                        /// </summary>
                        public double InterestRate { get; set; }
                    }
                    #endregion
                    #region DtlsCapitalContributionOthEntityUCJson
                    /// <summary>
                    /// Row of DtlsCapitalContributionOthEntityUC. The amounts are Int64 and always
                    /// written as JSON numbers, 0 included, unlike the all-string start-up capital
                    /// contribution row. Converting from that row means parsing each string, e.g.
                    /// long.Parse("5000").
                    /// </summary>
                    public class DtlsCapitalContributionOthEntityUCJson
                    {
                        /// <summary>
                        /// EntityName
                        /// </summary>
                        public string EntityName { get; set; }
                        /// <summary>
                        /// PAN
                        /// </summary>
                        public string PAN { get; set; }
                        /// <summary>
                        /// OpeningBalance
                        /// </summary>
                        public Int64 OpeningBalance { get; set; }
                        /// <summary>
                        /// AmtContributedDrgTheYr
                        /// </summary>
                        public Int64 AmtContributedDrgTheYr { get; set; }
                        /// <summary>
                        /// AmtWithdrawnDrgTheYr
                        /// </summary>
                        public Int64 AmtWithdrawnDrgTheYr { get; set; }
                        /// <summary>
                        /// AmtprofitLossDividend
                        /// </summary>
                        public Int64 AmtprofitLossDividend { get; set; }
                        /// <summary>
                        /// ClosingBalance
                        /// </summary>
                        public Int64 ClosingBalance { get; set; }
                    }
                    #endregion
                    #region DtlsOtherSecuritiesUCJson
                    /// <summary>
                    /// Row of DtlsOtherSecuritiesUC. Opening and closing balances are always
                    /// written; the purchase and transfer members each have a hook that drops them
                    /// when zero or blank. For example, a row with only SecuritiesType,
                    /// ListedUnlistedFlag and the opening and closing count and cost set writes
                    /// those six keys and omits SecuritiesTypeOthers, ShrsAcqNumberOfSecurities,
                    /// SubscriptionPurchaseDate, FaceValuePerShare, IssuePriceSecurity,
                    /// PurchasePricePerSecurity, ShrsTrsNumberOfSecurities and SaleConsideration.
                    /// </summary>
                    public class DtlsOtherSecuritiesUCJson
                    {
                        /// <summary>
                        /// SecuritiesType
                        /// </summary>
                        public string SecuritiesType { get; set; }
                        /// <summary>
                        /// SecuritiesTypeOthers
                        /// </summary>
                        public string SecuritiesTypeOthers { get; set; }
                        /// <summary>
                        /// Json.NET hook for SecuritiesTypeOthers, matched to the property by name.
                        /// </summary>
                        public bool ShouldSerializeSecuritiesTypeOthers()
                        {
                            // Null or "" returns false. The check is independent of
                            // SecuritiesType, so a filled SecuritiesTypeOthers is written whatever
                            // SecuritiesType holds.
                            if (String.IsNullOrEmpty(this.SecuritiesTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// ListedUnlistedFlag
                        /// </summary>
                        public string ListedUnlistedFlag { get; set; }
                        /// <summary>
                        /// OpenBalNumberOfSecurities
                        /// </summary>
                        public Int64 OpenBalNumberOfSecurities { get; set; }
                        /// <summary>
                        /// OpenBalAcquisitionCost
                        /// </summary>
                        public double OpenBalAcquisitionCost { get; set; }
                        /// <summary>
                        /// ShrsAcqNumberOfSecurities
                        /// </summary>
                        public Int64 ShrsAcqNumberOfSecurities { get; set; }
                        /// <summary>
                        /// Unlike the string hooks, this one tests a number: Json.NET skips
                        /// ShrsAcqNumberOfSecurities whenever it equals 0.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqNumberOfSecurities()
                        {
                            // Negative counts are not 0 and are therefore written; -5 produces
                            // "ShrsAcqNumberOfSecurities": -5. Input JSON with the key set to 0
                            // and input without the key read back the same, since both leave 0.
                            if (this.ShrsAcqNumberOfSecurities != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// SubscriptionPurchaseDate
                        /// </summary>
                        public string SubscriptionPurchaseDate { get; set; }
                        /// <summary>
                        /// Drops SubscriptionPurchaseDate when it is blank. It is not tied to
                        /// ShrsAcqNumberOfSecurities, so a date can be written with a zero count or
                        /// a count without a date.
                        /// </summary>
                        public bool ShouldSerializeSubscriptionPurchaseDate()
                        {
                            // null and "" are both treated as absent; any other text is written
                            // unchanged.
                            if (String.IsNullOrEmpty(this.SubscriptionPurchaseDate))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// FaceValuePerShare
                        /// </summary>
                        public double FaceValuePerShare { get; set; }
                        /// <summary>
                        /// Hook for the double FaceValuePerShare. The comparison is against the
                        /// integer literal 0, which converts to 0.0.
                        /// </summary>
                        public bool ShouldSerializeFaceValuePerShare()
                        {
                            // 0.0 and -0.0 compare equal to 0 and are omitted. Any other value,
                            // even one as small as 0.0001, and also NaN, compares unequal and is
                            // written.
                            if (this.FaceValuePerShare != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// IssuePriceSecurity
                        /// </summary>
                        public Int64 IssuePriceSecurity { get; set; }
                        /// <summary>
                        /// IssuePriceSecurity is Int64 in this row, so only whole values can be
                        /// set; zero is omitted.
                        /// </summary>
                        public bool ShouldSerializeIssuePriceSecurity()
                        {
                            // IssuePriceSecurity = 10 returns true and is written as 10;
                            // IssuePriceSecurity = 0 returns false and the key is absent.
                            if (this.IssuePriceSecurity != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// PurchasePricePerSecurity
                        /// </summary>
                        public Int64 PurchasePricePerSecurity { get; set; }
                        /// <summary>
                        /// Zero-check hook for PurchasePricePerSecurity. IssuePriceSecurity and
                        /// PurchasePricePerSecurity are checked separately, so either, both or
                        /// neither may appear.
                        /// </summary>
                        public bool ShouldSerializePurchasePricePerSecurity()
                        {
                            // A value left at its default of 0 never reaches the output.
                            if (this.PurchasePricePerSecurity != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// ShrsTrsNumberOfSecurities
                        /// </summary>
                        public Int64 ShrsTrsNumberOfSecurities { get; set; }
                        /// <summary>
                        /// Leaves the transferred count out when it is 0. The closing balance below
                        /// has no hook and is written even at 0.
                        /// </summary>
                        public bool ShouldSerializeShrsTrsNumberOfSecurities()
                        {
                            // With 40 transferred, the count is written as 40; with none
                            // transferred (0), it is omitted while ClBalNumberOfSecurities is
                            // still written.
                            if (this.ShrsTrsNumberOfSecurities != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// SaleConsideration
                        /// </summary>
                        public Int64 SaleConsideration { get; set; }
                        /// <summary>
                        /// Hook for SaleConsideration. The property is Int64, so it holds whole
                        /// amounts only, and 0 drops the key.
                        /// </summary>
                        public bool ShouldSerializeSaleConsideration()
                        {
                            // There is no link to ShrsTrsNumberOfSecurities: a nonzero
                            // SaleConsideration is written even when the transferred count is 0
                            // and omitted.
                            if (this.SaleConsideration != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// ClBalNumberOfSecurities
                        /// </summary>
                        public Int64 ClBalNumberOfSecurities { get; set; }
                        /// <summary>
                        /// ClBalAcquisitionCost
                        /// </summary>
                        public double ClBalAcquisitionCost { get; set; }
                    }
                    #endregion
                    #region DtlsUnListedEquitySharesUCJson
                    /// <summary>
                    /// Row of DtlsUnListedEquitySharesUC. It follows DtlsOtherSecuritiesUCJson's
                    /// pattern of always-written balances and zero-or-blank-guarded trade members.
                    /// In place of the type and listed-flag members it carries CompanyName and PAN.
                    /// OpenBalAcquisitionCost is Int64 here and IssuePricePerShare is a double.
                    /// </summary>
                    public class DtlsUnListedEquitySharesUCJson
                    {
                        /// <summary>
                        /// CompanyName
                        /// </summary>
                        public string CompanyName { get; set; }
                        /// <summary>
                        /// PAN
                        /// </summary>
                        public string PAN { get; set; }
                        /// <summary>
                        /// OpenBalNumberOfShares
                        /// </summary>
                        public Int64 OpenBalNumberOfShares { get; set; }
                        /// <summary>
                        /// OpenBalAcquisitionCost
                        /// </summary>
                        public Int64 OpenBalAcquisitionCost { get; set; }
                        /// <summary>
                        /// ShrsAcqNumberOfShares
                        /// </summary>
                        public Int64 ShrsAcqNumberOfShares { get; set; }
                        /// <summary>
                        /// Skips ShrsAcqNumberOfShares when it is 0.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqNumberOfShares()
                        {
                            // Any nonzero value, negative included, is written; only exactly 0 is
                            // dropped.
                            if (this.ShrsAcqNumberOfShares != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// SubscriptionPurchaseDate
                        /// </summary>
                        public string SubscriptionPurchaseDate { get; set; }
                        /// <summary>
                        /// SubscriptionPurchaseDate appears only when it is non-empty.
                        /// </summary>
                        public bool ShouldSerializeSubscriptionPurchaseDate()
                        {
                            // Null and "" both yield false. Any other string is written without
                            // date validation.
                            if (String.IsNullOrEmpty(this.SubscriptionPurchaseDate))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// FaceValuePerShare
                        /// </summary>
                        public double FaceValuePerShare { get; set; }
                        /// <summary>
                        /// FaceValuePerShare is a double. Zero, positive or negative, is omitted;
                        /// every other value is written.
                        /// </summary>
                        public bool ShouldSerializeFaceValuePerShare()
                        {
                            // 10.0 returns true and is written as 10.0; 0.0 returns false and the
                            // key is absent.
                            if (this.FaceValuePerShare != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// IssuePricePerShare
                        /// </summary>
                        public double IssuePricePerShare { get; set; }
                        /// <summary>
                        /// IssuePricePerShare is a double in this row, unlike the Int64
                        /// IssuePriceSecurity of the other-securities row, so fractional prices are
                        /// kept.
                        /// </summary>
                        public bool ShouldSerializeIssuePricePerShare()
                        {
                            // 0 and -0.0 drop the key; 12.5 returns true and is written.
                            if (this.IssuePricePerShare != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// PurchasePricePerShare
                        /// </summary>
                        public Int64 PurchasePricePerShare { get; set; }
                        /// <summary>
                        /// PurchasePricePerShare is Int64 here, so a fractional price has to be
                        /// cast before assignment; zero is omitted.
                        /// </summary>
                        public bool ShouldSerializePurchasePricePerShare()
                        {
                            // Only an exact 0 is suppressed; every other value, negative included,
                            // is written.
                            if (this.PurchasePricePerShare != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// ShrsTrsNumberOfShares
                        /// </summary>
                        public Int64 ShrsTrsNumberOfShares { get; set; }
                        /// <summary>
                        /// The transferred share count is left out when it is 0.
                        /// ClBalNumberOfShares has no hook and is still written.
                        /// </summary>
                        public bool ShouldSerializeShrsTrsNumberOfShares()
                        {
                            // 0 is omitted; 25 is written as "ShrsTrsNumberOfShares": 25.
                            if (this.ShrsTrsNumberOfShares != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// SaleConsideration
                        /// </summary>
                        public Int64 SaleConsideration { get; set; }
                        /// <summary>
                        /// Zero-check hook for SaleConsideration, independent of the transferred
                        /// share count.
                        /// </summary>
                        public bool ShouldSerializeSaleConsideration()
                        {
                            // SaleConsideration = 0 yields no key, and reading such JSON back sets
                            // it to 0 again, so zero and absent cannot be told apart after a round
                            // trip.
                            if (this.SaleConsideration != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// ClBalNumberOfShares
                        /// </summary>
                        public Int64 ClBalNumberOfShares { get; set; }
                        /// <summary>
                        /// ClBalAcquisitionCost
                        /// </summary>
                        public double ClBalAcquisitionCost { get; set; }
                    }
                    #endregion
                    #region DtlsListedEquitySharesUCJson
                    /// <summary>
                    /// Shares held in a listed company
                    /// </summary>
                    public class DtlsListedEquitySharesUCJson
                    {
                        /// <summary>
                        /// OpenBalNumberOfShares
                        /// </summary>
                        public Int64 OpenBalNumberOfShares { get; set; }
                        /// <summary>
                        /// OpenBalShareType
                        /// </summary>
                        public string OpenBalShareType { get; set; }
                        /// <summary>
                        /// OpenBalAcquisitionCost
                        /// </summary>
                        public double OpenBalAcquisitionCost { get; set; }
                        /// <summary>
                        /// ShrsAcqNumberOfShares
                        /// </summary>
                        public Int64 ShrsAcqNumberOfShares { get; set; }
                        /// <summary>
                        /// ShrsAcqShareType
                        /// </summary>
                        public string ShrsAcqShareType { get; set; }
                        /// <summary>
                        /// In the listed-equity row the share counts and costs have no hooks and
                        /// are always written, but three of the share-type strings are optional.
                        /// This hook drops ShrsAcqShareType when it is blank.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqShareType()
                        {
                            // ShrsAcqNumberOfShares = 0 with ShrsAcqShareType = null writes
                            // "ShrsAcqNumberOfShares": 0 and no ShrsAcqShareType key.
                            // OpenBalShareType has no hook and is written even when null.
                            if (String.IsNullOrEmpty(this.ShrsAcqShareType))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// ShrsAcqAcquisitionCost
                        /// </summary>
                        public double ShrsAcqAcquisitionCost { get; set; }
                        /// <summary>
                        /// ShrsTrsNumberOfShares
                        /// </summary>
                        public Int64 ShrsTrsNumberOfShares { get; set; }
                        /// <summary>
                        /// ShrsTrsShareType
                        /// </summary>
                        public string ShrsTrsShareType { get; set; }
                        /// <summary>
                        /// Makes ShrsTrsShareType optional. ShrsTrsNumberOfShares and
                        /// ShrsTrsSaleConsdr beside it are always written.
                        /// </summary>
                        public bool ShouldSerializeShrsTrsShareType()
                        {
                            // null or "" returns false; the transferred count is not consulted.
                            if (String.IsNullOrEmpty(this.ShrsTrsShareType))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// ShrsTrsSaleConsdr
                        /// </summary>
                        public double ShrsTrsSaleConsdr { get; set; }
                        /// <summary>
                        /// ClBalNumberOfShares
                        /// </summary>
                        public Int64 ClBalNumberOfShares { get; set; }
                        /// <summary>
                        /// ClBalShareType
                        /// </summary>
                        public string ClBalShareType { get; set; }
                        /// <summary>
                        /// Makes ClBalShareType optional, checked the same way. ClBalNumberOfShares
                        /// and ClBalAcquisitionCost are written regardless.
                        /// </summary>
                        public bool ShouldSerializeClBalShareType()
                        {
                            // Whitespace-only text is non-empty and is therefore written.
                            if (String.IsNullOrEmpty(this.ClBalShareType))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// ClBalAcquisitionCost
                        /// </summary>
                        public double ClBalAcquisitionCost { get; set; }
                    }
                    #endregion
                    #region DtlsBldLandNotResHouseUCJson
                    /// <summary>
                    /// Row of DtlsBldLandNotResHouseUC: address, Int32 PinCode, acquisition date,
                    /// cost and purpose. It has no transfer members and no hooks, so all five keys
                    /// are written for each row.
                    /// </summary>
                    public class DtlsBldLandNotResHouseUCJson
                    {
                        /// <summary>
                        /// Address
                        /// </summary>
                        public string Address { get; set; }
                        /// <summary>
                        /// PinCode
                        /// </summary>
                        public Int32 PinCode { get; set; }
                        /// <summary>
                        /// AcquisitionDate
                        /// </summary>
                        public String AcquisitionDate { get; set; }
                        /// <summary>
                        /// AcquisitionCost
                        /// </summary>
                        public Int64 AcquisitionCost { get; set; }
                        /// <summary>
                        /// Purpose
                        /// </summary>
                        public string Purpose { get; set; }
                    }
                    #endregion
                    #region DtlsBldLandResHouseUCJson
                    /// <summary>
                    /// Row of DtlsBldLandResHouseUC with the same five members as the
                    /// non-residential row, except that PinCode is Int64. Values flow implicitly
                    /// from the Int32 field into this one, but the reverse needs a cast.
                    /// </summary>
                    public class DtlsBldLandResHouseUCJson
                    {
                        /// <summary>
                        /// Address
                        /// </summary>
                        public string Address { get; set; }
                        /// <summary>
                        /// PinCode
                        /// </summary>
                        public Int64 PinCode { get; set; }
                        /// <summary>
                        /// AcquisitionDate
                        /// </summary>
                        public String AcquisitionDate { get; set; }
                        /// <summary>
                        /// AcquisitionCost
                        /// </summary>
                        public Int64 AcquisitionCost { get; set; }
                        /// <summary>
                        /// Purpose
                        /// </summary>
                        public string Purpose { get; set; }
                    }
                    #endregion


                    
                }
                #endregion
            }
            /// <summary>
            /// Deduction under section 10AA
            /// </summary>
            public class DeductionUs10AAJSon
            {
                /// <summary>
                /// UndrtakAsPrSchedule10AA
                /// </summary>
                public String UndrtakAsPrSchedule10AA { get; set; }
                /// <summary>
                /// AmountDedSchedule10AA
                /// </summary>
                public Int64 AmountDedSchedule10AA { get; set; }
                /// <summary>
                /// DateSEZAct
                /// </summary>
                public String DateSEZAct { get; set; }
                /// <summary>
                /// DeductionUs10AAFlg
                /// </summary>
                public String DeductionUs10AAFlg { get; set; }
            }

            #region Class for DeductionUndChapVIA
            /// <summary>
            /// Class for DeductionUndChapVIA
            /// </summary>
            /// 
            public class DeductionUndChapVIAJSon
            {
                /// <summary>
                /// Section
                /// </summary>
                public String Section { get; set; }
                /// <summary>
                /// EligibleAmount
                /// </summary>
                public Int64 EligibleAmount { get; set; }
                /// <summary>
                /// DeductionAttribute
                /// </summary>
                public Int64 DeductionAttribute { get; set; }
            }
            #endregion

            #region Class for LongTermCapitalGain
            /// <summary>
            /// Class for LongTermCapitalGain.  Section 54EC Deduction
            /// </summary>
            public class LongTermCapitalGainJSon
            {
                /// <summary>
                /// Section
                /// </summary>
                public String Section { get; set; }
                /// <summary>
                /// AmountUtilizedCG
                /// </summary>
                public Int64 AmountUtilizedCG { get; set; }
                /// <summary>
                /// AmountUtilized
                /// </summary>
                public Int64 AmountUtilized { get; set; }
            }
            #endregion

            #region Class for ShortTermCapitalGain
            /// <summary>
            /// Class for ShortTermCapitalGain
            /// </summary>
            public class ShortTermCapitalGainJSon
            {
                /// <summary>
                /// Section
                /// </summary>
                public String Section { get; set; }
                /// <summary>
                /// AmountUtilizedCG
                /// </summary>
                public Int64 AmountUtilizedCG { get; set; }
                /// <summary>
                /// AmountUtilized
                /// </summary>
                public Int64 AmountUtilized { get; set; }
            }
            #endregion

            #region Class for ScheduleGST
            /// <summary>
            /// Class for ScheduleGST
            /// </summary>
            public class ScheduleGSTJSon
            {


                /// <summary>
                /// The only member of ScheduleGSTJSon. When the list is null the
                /// TurnoverGrsRcptForGSTIN key is left out, but an empty list is still written as
                /// []. Each element pairs a GSTIN string with an Int64 amount.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJSon> TurnoverGrsRcptForGSTIN { get; set; }
            }
            #endregion

            #region Class for TurnoverGrsRcptForGSTIN
            /// <summary>
            /// Class for TurnoverGrsRcptForGSTIN
            /// </summary>
            public class TurnoverGrsRcptForGSTINJSon
            {
                /// <summary>
                /// GSTINNo
                /// </summary>
                public String GSTINNo { get; set; }
                /// <summary>
                /// AmtTurnGrossRcptGSTIN
                /// </summary>
                public Int64 AmtTurnGrossRcptGSTIN { get; set; }
            }
            #endregion

            #region Class for ScheduleFD
            /// <summary>
            /// Class for ScheduleFD
            /// </summary>
            public class ScheduleFDJSon
            {
                /// <summary>
                /// PaymntMadeOnCapitalAcc
                /// </summary>
                public Int64 PaymntMadeOnCapitalAcc { get; set; }
                /// <summary>
                /// PaymntMadeOnRevenueAcc
                /// </summary>
                public Int64 PaymntMadeOnRevenueAcc { get; set; }
                /// <summary>
                /// ReceiptsOnCapitalAcc
                /// </summary>
                public Int64 ReceiptsOnCapitalAcc { get; set; }
                /// <summary>
                /// ReceiptsOnRevenueAcc
                /// </summary>
                public Int64 ReceiptsOnRevenueAcc { get; set; }
            }
            #endregion

            #region Class for PartB_TI
            /// <summary>
            /// Class for PartB_TI
            /// </summary>
            public class PartB_TIJson
            {
                /// <summary>
                /// IncomeFromHP
                /// </summary>
                public Int64 IncomeFromHP { get; set; }

                /// <summary>
                /// ProfBusGain is a nested object, and null omits its key. The Int64 totals around
                /// it are always written, 0 included.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfBusGainJSon ProfBusGain { get; set; }


                /// <summary>
                /// CapGain is omitted when null. When present, its own ShortTerm and LongTerm
                /// children are again dropped individually if null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapGainJSon CapGain { get; set; }

                /// <summary>
                /// IncFromOS follows the same null-omitting rule. Once the object exists, its four
                /// Int64 members are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOSJSon IncFromOS { get; set; }

                /// <summary>
                /// TotalTI
                /// </summary>
                public Int64 TotalTI { get; set; }
                /// <summary>
                /// CurrentYearLoss
                /// </summary>
                public Int64 CurrentYearLoss { get; set; }
                /// <summary>
                /// BalanceAfterSetoffLosses
                /// </summary>
                public Int64 BalanceAfterSetoffLosses { get; set; }
                /// <summary>
                /// BroughtFwdLossesSetoff
                /// </summary>
                public Int64 BroughtFwdLossesSetoff { get; set; }
                /// <summary>
                /// GrossTotalIncome
                /// </summary>
                public Int64 GrossTotalIncome { get; set; }
                /// <summary>
                /// IncChargeTaxSplRate111A112
                /// </summary>
                public Int64 IncChargeTaxSplRate111A112 { get; set; }

                /// <summary>
                /// DeductionsUndSchVIADtl is omitted when null; the flat DeductionsUnder10Aor10AA
                /// amount after it is written regardless.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsUndSchVIADtlJSon DeductionsUndSchVIADtl { get; set; }

                /// <summary>
                /// DeductionsUnder10Aor10AA
                /// </summary>
                public Int64 DeductionsUnder10Aor10AA { get; set; }
                /// <summary>
                /// TotalIncome
                /// </summary>
                public Int64 TotalIncome { get; set; }
                /// <summary>
                /// IncChargeableTaxSplRates
                /// </summary>
                public Int64 IncChargeableTaxSplRates { get; set; }
                /// <summary>
                /// IncChargeableTaxNormalRates
                /// </summary>
                public Int64 IncChargeableTaxNormalRates { get; set; }
                /// <summary>
                /// NetAgricultureIncomeOrOtherIncomeForRate
                /// </summary>
                public Int64 NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                /// <summary>
                /// LossesOfCurrentYearCarriedFwd
                /// </summary>
                public Int64 LossesOfCurrentYearCarriedFwd { get; set; }
                /// <summary>
                /// DeemedTotIncSec115JB
                /// </summary>
                public Int64 DeemedTotIncSec115JB { get; set; }
            }
            #endregion

            #region Class for ProfBusGain
            /// <summary>
            /// Class for ProfBusGain
            /// </summary>
            public class ProfBusGainJSon
            {
                /// <summary>
                /// ProfGainNoSpecBus
                /// </summary>
                public Int64 ProfGainNoSpecBus { get; set; }
                /// <summary>
                /// ProfGainSpecBus
                /// </summary>
                public Int64 ProfGainSpecBus { get; set; }
                /// <summary>
                /// ProfGainSpecifiedBus
                /// </summary>
                public Int64 ProfGainSpecifiedBus { get; set; }
                /// <summary>
                /// IncChrgblTaxSplRate
                /// </summary>
                public Int64 IncChrgblTaxSplRate { get; set; }
                /// <summary>
                /// TotProfBusGain
                /// </summary>
                public Int64 TotProfBusGain { get; set; }
            }
            #endregion

            #region Class for CapGain
            /// <summary>
            /// Class for CapGain
            /// </summary>
            public class CapGainJSon
            {

                /// <summary>
                /// ShortTerm is left out when null. A non-null ShortTermJSon always writes all five
                /// of its Int64 members.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermJSon ShortTerm { get; set; }

                /// <summary>
                /// LongTerm is left out when null. TotalCapGains, ShortTermLongTermTotal and
                /// CapGains30Per115BBH are plain Int64 values that appear whether or not the nested
                /// objects do. Nothing here derives TotalCapGains from the nested totals, so the
                /// caller sets each value.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermJSon LongTerm { get; set; }
                /// <summary>
                /// TotalCapGains
                /// </summary>
                public Int64 TotalCapGains { get; set; }
                /// <summary>
                /// ShortTermLongTermTotal
                /// </summary>
                public Int64 ShortTermLongTermTotal { get; set; }
                /// <summary>
                /// CapGains30Per115BBH
                /// </summary>
                public Int64 CapGains30Per115BBH { get; set; }
            }
            #endregion

            #region Class for ShortTerm
            /// <summary>
            /// Class for ShortTerm
            /// </summary>
            public class ShortTermJSon
            {
                /// <summary>
                /// ShortTerm15Per
                /// </summary>
                public Int64 ShortTerm15Per { get; set; }
                /// <summary>
                /// ShortTerm30Per
                /// </summary>
                public Int64 ShortTerm30Per { get; set; }
                /// <summary>
                /// ShortTermAppRate
                /// </summary>
                public Int64 ShortTermAppRate { get; set; }
                /// <summary>
                /// ShortTermSplRateDTAA
                /// </summary>
                public Int64 ShortTermSplRateDTAA { get; set; }
                /// <summary>
                /// TotalShortTerm
                /// </summary>
                public Int64 TotalShortTerm { get; set; }
            }
            #endregion

            #region Class for LongTerm
            /// <summary>
            /// Class for LongTerm
            /// </summary>
            public class LongTermJSon
            {
                /// <summary>
                /// LongTerm10Per
                /// </summary>
                public Int64 LongTerm10Per { get; set; }
                /// <summary>
                /// LongTerm20Per
                /// </summary>
                public Int64 LongTerm20Per { get; set; }
                /// <summary>
                /// LongTermSplRateDTAA
                /// </summary>
                public Int64 LongTermSplRateDTAA { get; set; }
                /// <summary>
                /// TotalLongTerm
                /// </summary>
                public Int64 TotalLongTerm { get; set; }
            }
            #endregion

            #region Class for IncFromOS
            /// <summary>
            /// Class for IncFromOS
            /// </summary>
            public class IncFromOSJSon
            {
                /// <summary>
                /// OtherSrcThanOwnRaceHorse
                /// </summary>
                public Int64 OtherSrcThanOwnRaceHorse { get; set; }
                /// <summary>
                /// IncChargblSplRate
                /// </summary>
                public Int64 IncChargblSplRate { get; set; }
                /// <summary>
                /// FromOwnRaceHorse
                /// </summary>
                public Int64 FromOwnRaceHorse { get; set; }
                /// <summary>
                /// TotIncFromOS
                /// </summary>
                public Int64 TotIncFromOS { get; set; }
            }
            #endregion
        }
    }
 #endregion
}

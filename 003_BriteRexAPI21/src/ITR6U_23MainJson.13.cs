/*
 * Plain Json.NET data classes that lay out how share-holding, share-application and
 * asset-and-liability rows nest inside ScheduleSHJSon and ScheduleALJSon, and which keys appear
 * when they are written. The serializer walks from a schedule to its holder objects, then to each
 * list and each row. A null holder or list drops its key through NullValueHandling.Ignore. Inside
 * a row, Json.NET calls each ShouldSerialize method by name to decide whether that one key is
 * written. No method holds state or touches another object, so rows can be filled in any order.
 * The checks run only at write time and have no effect on reading.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6U_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleSHJSon
            {
                public partial class ShrhldngStartUpsJson
                {
                    /// <summary>
                    /// A null list is left out of the output entirely because of
                    /// NullValueHandling.Ignore, but an empty non-null list is still written as [].
                    /// When reading, a missing key leaves the property null, so callers must
                    /// null-check before iterating.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsShareAppMoneyAlltEndPrvYrJson> DtlsShareAppMoneyAlltEndPrvYr { get; set; }
                    /// <summary>
                    /// Same handling: a null list omits the key. Each element is an
                    /// SHDtlsAnyTimePrevYearSUJson row, and each row decides its own optional keys
                    /// through its ShouldSerialize methods.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearSUJson> SHDtlsAnyTimePrevYearSU { get; set; }

                    /// <summary>
                    /// One shareholder row. Under default settings, string properties without a
                    /// ShouldSerialize method, such as ShareholderName and ShareType, are written
                    /// as JSON null when unset. PAN, Aadhaar and the two new-shareholder
                    /// identifiers are dropped instead when null or empty.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by the pattern ShouldSerialize plus the
                        /// property name and calls it while writing; returning false omits the key.
                        /// A PAN of null or "" is therefore absent from the output rather than
                        /// written as null or an empty string. Renaming PAN without renaming this
                        /// method silently disables the check.
                        /// </summary>
                        public bool ShouldSerializePAN()
                        {
                            if (string.IsNullOrEmpty(PAN))
                                return false;
                            return true;
                        }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Same rule for Aadhaar: the key is present only when the value has at
                        /// least one character. A whitespace-only value such as " " counts as
                        /// non-empty and is still written.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// Dates are plain strings, so no format is parsed or enforced here;
                        /// whatever text is set is written as-is.
                        /// </summary>
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// Value-type properties have no ShouldSerialize method, so they are always
                        /// written; an unset count appears as 0.
                        /// </summary>
                        public long NumberOfSharesHeld { get; set; }
                        /// <summary>
                        /// Json.NET writes doubles with a decimal point, so a face value of 10
                        /// becomes 10.0. The long PaidUpValuePerShare below is written as a bare
                        /// integer instead.
                        /// </summary>
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public long PaidUpValuePerShare { get; set; }

                        /// <summary>
                        /// The cessation fields are always written, even when null. The replacement
                        /// holder's PAN and Aadhaar below are written only when filled.
                        /// </summary>
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        /// <summary>
                        /// Example: with NewShareholderPAN left null this returns false and the key
                        /// vanishes, while CeaseShareholderDate and CessationMode still appear, as
                        /// null if unset.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderPAN()
                        {
                            if (string.IsNullOrEmpty(NewShareholderPAN))
                                return false;
                            return true;
                        }
                        public string NewShareholderAadhaar { get; set; }
                        /// <summary>
                        /// Mirrors the check above, applied to the replacement holder's Aadhaar.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(NewShareholderAadhaar))
                                return false;
                            return true;
                        }
                    }

                    /// <summary>
                    /// A share-application-money row. Here ShareType and ShareTypeOthers are
                    /// optional and omitted when empty. PAN has no ShouldSerialize method, so a
                    /// missing PAN is written as null rather than left out.
                    /// </summary>
                    public class DtlsShareAppMoneyAlltEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ApplicantCategory { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// Returns true only for a non-null, non-empty ShareType; otherwise the key
                        /// is dropped.
                        /// </summary>
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType))
                                return false;
                            return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        /// <summary>
                        /// This check is independent of the ShareType check above, so either key
                        /// can appear without the other.
                        /// </summary>
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Aadhaar is optional while PAN just above is always written, so a row can
                        /// carry only a PAN, or a null PAN and an Aadhaar.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// Kept as text with no date parsing, like every date in these classes.
                        /// </summary>
                        public string ApplicationDate { get; set; }
                        /// <summary>
                        /// The counts and money amounts in this row are longs, apart from the
                        /// double face value, so they are written as whole numbers; none is skipped
                        /// when zero.
                        /// </summary>
                        public long NumberOfSharesApplied { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public long ProposedIssuePrice { get; set; }
                        public long ShareApplicationMoney { get; set; }
                        public long ShareApplicationPremium { get; set; }
                    }

                    /// <summary>
                    /// Year-end shareholder row. It has the same shape as the any-time row but
                    /// without the cessation fields, and it adds SharePremium. ShareType and
                    /// ShareTypeOthers are optional here, while PAN is always written.
                    /// </summary>
                    public class DtlsSHEndPreviousYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// Unlike the any-time row, where ShareType is always written, this row
                        /// drops ShareType when it is null or empty.
                        /// </summary>
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType))
                                return false;
                            return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            return true;
                        }
                        public string AllotmentDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public long PaidUpValuePerShare { get; set; }
                        /// <summary>
                        /// Written as a whole number and always present, 0 included.
                        /// </summary>
                        public long SharePremium { get; set; }
                    }
                }
            }

            public partial class ScheduleALJSon
            {
                /// <summary>
                /// Each holder object is left out as a whole when null, so a schedule with neither
                /// set carries neither key. A non-null holder is written even if all of its lists
                /// are null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesUnlistedCompanyJSon AsstLiabilitiesUnlistedCompany { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesStartUpsJSon AsstLiabilitiesStartUps { get; set; }

                /// <summary>
                /// Start-up assets and liabilities: a flag plus nine row lists. The serializer
                /// writes the flag if it is non-empty, then each non-null list, and each row class
                /// filters its own optional keys.
                /// </summary>
                public class AsstLiabilitiesStartUpsJSon
                {
                    public string ALStartUpsFlag { get; set; }
                    /// <summary>
                    /// The flag is omitted when null or empty. The lists below are written
                    /// independently of it, so clearing the flag alone does not hide the rows.
                    /// </summary>
                    public bool ShouldSerializeALStartUpsFlag()
                    {
                        if (string.IsNullOrEmpty(ALStartUpsFlag))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// Lists are skipped only when null; assigning an empty list still writes [].
                    /// </summary>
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
                    /// Share or security acquisition row. TransferFlag is always written but
                    /// TransferDate only when non-empty, so a row with no transfer date still
                    /// carries its flag.
                    /// </summary>
                    public class DtlsAcqustSharesSecuritiesSUJson
                    {
                        public string EntityCompanyName { get; set; }
                        public string PAN { get; set; }
                        public string SharesSecuritiesType { get; set; }
                        public string SharesSecuritiesTypeOthers { get; set; }
                        /// <summary>
                        /// Dropped when null or empty. SharesSecuritiesType itself has no such
                        /// check and is always written.
                        /// </summary>
                        public bool ShouldSerializeSharesSecuritiesTypeOthers()
                        {
                            if (string.IsNullOrEmpty(SharesSecuritiesTypeOthers))
                                return false;
                            return true;
                        }
                        public long NumSharesSecuritiesAcq { get; set; }
                        /// <summary>
                        /// AcquisitionCost is a double here, unlike the long cost in the other
                        /// start-up row classes, so it is written with a decimal point.
                        /// </summary>
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        /// <summary>
                        /// Example: TransferFlag set and TransferDate null gives output with a
                        /// TransferFlag key but no TransferDate key.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// Always written; 0 when unset.
                        /// </summary>
                        public long ClosingBalance { get; set; }
                    }

                    /// <summary>
                    /// Liability row with no conditional keys. Every property is written: strings
                    /// as null when unset and numbers as 0.
                    /// </summary>
                    public class DtlsLiabilitiesSUJson
                    {
                        public string PersonName { get; set; }
                        public string PAN { get; set; }
                        public long OpeningBalance { get; set; }
                        /// <summary>
                        /// AmountReceived is a double while the other amounts are longs, so 500 is
                        /// written as 500.0 here but as 500 in AmountPaid.
                        /// </summary>
                        public double AmountReceived { get; set; }
                        public long AmountPaid { get; set; }
                        public long InterestCredited { get; set; }
                        public long ClosingBalance { get; set; }
                        /// <summary>
                        /// InterestRate is a long here and holds only whole numbers, unlike the
                        /// double rate in DtlsLoansAdvancesSUJson.
                        /// </summary>
                        public long InterestRate { get; set; }
                    }

                    /// <summary>
                    /// Archaeological collection row. AssetParticularsOthers and TransferDate are
                    /// its only optional keys. Quantity is text, so it is written as a JSON string
                    /// even when it holds digits.
                    /// </summary>
                    public class DtlsArchaeologicalCollctSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Dropped when null or empty, while AssetParticulars above is always
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers))
                                return false;
                            return true;
                        }
                        public string Quantity { get; set; }
                        /// <summary>
                        /// Cost is a long whole number and always written; the acquisition date
                        /// stays free text.
                        /// </summary>
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        /// <summary>
                        /// Same null-or-empty rule as the other rows' TransferDate checks.
                        /// TransferFlag is written regardless.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate))
                                return false;
                            return true;
                        }
                        public long ClosingBalance { get; set; }
                    }

                    /// <summary>
                    /// Jewellery row: like the archaeological row but with no Others field, so
                    /// every key except TransferDate is always written.
                    /// </summary>
                    public class DtlsJewelleryAcquiredSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string Quantity { get; set; }
                        /// <summary>
                        /// Always written, with 0 for an unset cost.
                        /// </summary>
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate))
                                return false;
                            return true;
                        }
                        public long ClosingBalance { get; set; }
                    }

                    /// <summary>
                    /// Vehicle row without a ClosingBalance. TransferDate and
                    /// AssetParticularsOthers are omitted when empty; everything else is always
                    /// written.
                    /// </summary>
                    public class DtlsVehiclestransportSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// The registration number is kept as text, so leading zeros and letters
                        /// survive unchanged.
                        /// </summary>
                        public string RegNumVehicle { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        /// <summary>
                        /// Example: a vehicle with TransferFlag set but no TransferDate is written
                        /// without the date key.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate))
                                return false;
                            return true;
                        }                        
                    }

                    /// <summary>
                    /// Capital contribution row in which every amount, ClosingBalance included, is
                    /// a string. Values are written as quoted JSON strings, e.g. "1000", and no
                    /// arithmetic or numeric check happens here.
                    /// </summary>
                    public class DtlsCapitalContributionSUJson
                    {
                        public string EntityName { get; set; }
                        public string PAN { get; set; }
                        public string CapitalContributionDate { get; set; }
                        /// <summary>
                        /// Because these are strings, an unset amount is written as null rather
                        /// than 0, unlike the long amounts in the other rows.
                        /// </summary>
                        public string AmtContribution { get; set; }
                        public string AmtWithdrawn { get; set; }
                        public string AmtprofitLossDividend { get; set; }
                        public string ClosingBalance { get; set; }
                    }

                    /// <summary>
                    /// Loans and advances row. Amounts are longs but InterestRate is a double, and
                    /// RepaymentDate is the only optional key.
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
                        /// Example: a RepaymentDate of null or "" leaves the key out of the output,
                        /// while LoansAdvancesFlag and ClosingBalance are still written.
                        /// </summary>
                        public bool ShouldSerializeRepaymentDate()
                        {
                            if (string.IsNullOrEmpty(RepaymentDate))
                                return false;
                            return true;
                        }
                        public long ClosingBalance { get; set; }
                        /// <summary>
                        /// Double, so a rate such as 7.5 is kept and written as 7.5.
                        /// </summary>
                        public double InterestRate { get; set; }
                    }

                    /// <summary>
                    /// Address row for DtlsBldLandNotResHouseSU entries. TransferDate is its only
                    /// optional key.
                    /// </summary>
                    public class DtlsBldLandNotResHouseSUJson
                    {
                        public string Address { get; set; }
                        /// <summary>
                        /// PinCode is an int here but a long in DtlsBldLandResHouseSUJson. Both are
                        /// written as bare numbers, and an unset PinCode is written as 0 rather
                        /// than omitted.
                        /// </summary>
                        public int PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }                        
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        /// <summary>
                        /// Omitted when null or empty; Purpose and TransferFlag are always written.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate))
                                return false;
                            return true;
                        }                        
                    }

                    /// <summary>
                    /// Same keys as the class above; only the PinCode type differs.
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
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate))
                                return false;
                            return true;
                        }                        
                    }
                }

                public partial class AsstLiabilitiesUnlistedCompanyJSon
                {
                    /// <summary>
                    /// Flag omitted when null or empty, as in the start-up holder. Its ten lists
                    /// are each left out only when null, whatever the flag holds.
                    /// </summary>
                    public string ALUnlistedCompanyFlag { get; set; }
                    public bool ShouldSerializeALUnlistedCompanyFlag()
                    {
                        if (string.IsNullOrEmpty(ALUnlistedCompanyFlag))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// Same null-only rule as the start-up lists: an empty list is written as [].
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
                    /// Jewellery and collection row with no transfer fields. Quantity is a long
                    /// here, written as a number, unlike the string Quantity in the start-up rows.
                    /// </summary>
                    public class DtlsJewelleryArchCollectionsUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Dropped when null or empty; AssetParticulars is always written.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers))
                                return false;
                            return true;
                        }
                        public long Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                    }

                    /// <summary>
                    /// Same shape as DtlsLiabilitiesUCJson below, and both write every key.
                    /// </summary>
                    public class DtlsLoansAdvancesUCJson
                    {
                        public string PersonName { get; set; }
                        public string PAN { get; set; }
                        public long OpeningBalance { get; set; }
                        /// <summary>
                        /// AmountReceived is a double while AmountPaid and the balances are longs,
                        /// so their JSON forms differ (500.0 against 500).
                        /// </summary>
                        public double AmountReceived { get; set; }
                        public long AmountPaid { get; set; }
                        public long InterestCredited { get; set; }
                        public long ClosingBalance { get; set; }
                        public double InterestRate { get; set; }
                    }

                    /// <summary>
                    /// Vehicle row without transfer fields. AssetParticularsOthers is its only
                    /// optional key.
                    /// </summary>
                    public class DtlsVehiclestransportUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers))
                                return false;
                            return true;
                        }
                        public string RegNumVehicle { get; set; }
                        /// <summary>
                        /// AcquisitionCost is a double here, so 250000 is written as 250000.0,
                        /// unlike the long cost in the start-up vehicle row.
                        /// </summary>
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                    }

                    /// <summary>
                    /// Every key is always written; unset strings appear as null and numbers as 0.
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
                    /// All amounts are longs and every key is always written, so a zero
                    /// contribution shows as 0.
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
                    /// Other-securities row with optional acquisition and transfer columns. Each
                    /// numeric column is written only when non-zero and each text column only when
                    /// non-empty. The opening and closing balances are always written.
                    /// </summary>
                    public class DtlsOtherSecuritiesUCJson
                    {
                        public string SecuritiesType { get; set; }
                        public string SecuritiesTypeOthers { get; set; }
                        public bool ShouldSerializeSecuritiesTypeOthers()
                        {
                            if (string.IsNullOrEmpty(SecuritiesTypeOthers))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// Always written as given; no check ties it to the other columns.
                        /// </summary>
                        public string ListedUnlistedFlag { get; set; }
                        public long OpenBalNumberOfSecurities { get; set; }
                        public double OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfSecurities { get; set; }
                        /// <summary>
                        /// Numeric form of the ShouldSerialize rule, where zero means absent.
                        /// Example: ShrsAcqNumberOfSecurities left at 0 drops the key, while the
                        /// OpenBal and ClBal figures still appear.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqNumberOfSecurities()
                        {
                            if (ShrsAcqNumberOfSecurities != 0)
                                return true;
                            return false;
                        }
                        public string SubscriptionPurchaseDate { get; set; }
                        /// <summary>
                        /// Text form of the same rule: the date key appears only when the string is
                        /// non-empty.
                        /// </summary>
                        public bool ShouldSerializeSubscriptionPurchaseDate()
                        {
                            if (string.IsNullOrEmpty(SubscriptionPurchaseDate))
                                return false;
                            return true;
                        }
                        public double FaceValuePerShare { get; set; }
                        /// <summary>
                        /// Compared with != 0, so both 0.0 and -0.0 omit the key. Any other value,
                        /// even a small one like 0.001, is written.
                        /// </summary>
                        public bool ShouldSerializeFaceValuePerShare()
                        {
                            if (FaceValuePerShare != 0)
                                return true;
                            return false;
                        }
                        public long IssuePriceSecurity { get; set; }
                        /// <summary>
                        /// Long, so the issue price is whole-numbered and dropped when 0.
                        /// </summary>
                        public bool ShouldSerializeIssuePriceSecurity()
                        {
                            if (IssuePriceSecurity != 0)
                                return true;
                            return false;
                        }
                        public long PurchasePricePerSecurity { get; set; }
                        public bool ShouldSerializePurchasePricePerSecurity()
                        {
                            if (PurchasePricePerSecurity != 0)
                                return true;
                            return false;
                        }
                        /// <summary>
                        /// The transfer columns follow the same zero-means-absent rule, so a row
                        /// that records only acquisitions writes no ShrsTrs or SaleConsideration
                        /// keys.
                        /// </summary>
                        public long ShrsTrsNumberOfSecurities { get; set; }
                        public bool ShouldSerializeShrsTrsNumberOfSecurities()
                        {
                            if (ShrsTrsNumberOfSecurities != 0)
                                return true;
                            return false;
                        }
                        public long SaleConsideration { get; set; }
                        public bool ShouldSerializeSaleConsideration()
                        {
                            if (SaleConsideration != 0)
                                return true;
                            return false;
                        }
                        /// <summary>
                        /// The closing balance is always written, even when 0, so every row carries
                        /// both ClBal values.
                        /// </summary>
                        public long ClBalNumberOfSecurities { get; set; }
                        public double ClBalAcquisitionCost { get; set; }
                    }

                    /// <summary>
                    /// Unlisted-equity row with the same optional-column pattern as the
                    /// other-securities row above. It is keyed by CompanyName and PAN instead of a
                    /// security type.
                    /// </summary>
                    public class DtlsUnListedEquitySharesUCJson
                    {
                        public string CompanyName { get; set; }
                        public string PAN { get; set; }
                        public long OpenBalNumberOfShares { get; set; }
                        /// <summary>
                        /// The opening acquisition cost is a long here, unlike the double
                        /// ClBalAcquisitionCost at the end of this row.
                        /// </summary>
                        public long OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { get; set; }
                        public bool ShouldSerializeShrsAcqNumberOfShares()
                        {
                            if (ShrsAcqNumberOfShares != 0)
                                return true;
                            return false;
                        }
                        public string SubscriptionPurchaseDate { get; set; }
                        public bool ShouldSerializeSubscriptionPurchaseDate()
                        {
                            if (string.IsNullOrEmpty(SubscriptionPurchaseDate))
                                return false;
                            return true;
                        }
                        public double FaceValuePerShare { get; set; }
                        public bool ShouldSerializeFaceValuePerShare()
                        {
                            if (FaceValuePerShare != 0)
                                return true;
                            return false;
                        }
                        /// <summary>
                        /// IssuePricePerShare is a double and PurchasePricePerShare a long; both
                        /// drop out at zero.
                        /// </summary>
                        public double IssuePricePerShare { get; set; }
                        public bool ShouldSerializeIssuePricePerShare()
                        {
                            if (IssuePricePerShare != 0)
                                return true;
                            return false;
                        }
                        public long PurchasePricePerShare { get; set; }
                        public bool ShouldSerializePurchasePricePerShare()
                        {
                            if (PurchasePricePerShare != 0)
                                return true;
                            return false;
                        }
                        public long ShrsTrsNumberOfShares { get; set; }
                        public bool ShouldSerializeShrsTrsNumberOfShares()
                        {
                            if (ShrsTrsNumberOfShares != 0)
                                return true;
                            return false;
                        }
                        /// <summary>
                        /// Dropped at 0 like the other transfer columns. The ClBal figures below
                        /// are always written.
                        /// </summary>
                        public long SaleConsideration { get; set; }
                        public bool ShouldSerializeSaleConsideration()
                        {
                            if (SaleConsideration != 0)
                                return true;
                            return false;
                        }
                        public long ClBalNumberOfShares { get; set; }
                        public double ClBalAcquisitionCost { get; set; }
                    }

                    /// <summary>
                    /// Listed-equity row without company identifiers. Number and cost columns are
                    /// always written, even when 0. Only the ShrsAcq, ShrsTrs and ClBal share-type
                    /// strings are optional; OpenBalShareType is always written.
                    /// </summary>
                    public class DtlsListedEquitySharesUCJson
                    {
                        public long OpenBalNumberOfShares { get; set; }
                        public string OpenBalShareType { get; set; }
                        public double OpenBalAcquisitionCost { get; set; }
                        public long ShrsAcqNumberOfShares { get; set; }
                        public string ShrsAcqShareType { get; set; }
                        /// <summary>
                        /// Example: if ShrsAcqShareType is "" the key is dropped, but
                        /// ShrsAcqNumberOfShares and ShrsAcqAcquisitionCost still appear, as 0 when
                        /// unset.
                        /// </summary>
                        public bool ShouldSerializeShrsAcqShareType()
                        {
                            if (string.IsNullOrEmpty(ShrsAcqShareType))
                                return false;
                            return true;
                        }
                        public double ShrsAcqAcquisitionCost { get; set; }
                        public long ShrsTrsNumberOfShares { get; set; }
                        public string ShrsTrsShareType { get; set; }
                        public bool ShouldSerializeShrsTrsShareType()
                        {
                            if (string.IsNullOrEmpty(ShrsTrsShareType))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// Sale consideration is a double and always written.
                        /// </summary>
                        public double ShrsTrsSaleConsdr { get; set; }
                        public long ClBalNumberOfShares { get; set; }
                        public string ClBalShareType { get; set; }
                        /// <summary>
                        /// Closing share type is optional, while both closing numbers below and
                        /// around it are always written.
                        /// </summary>
                        public bool ShouldSerializeClBalShareType()
                        {
                            if (string.IsNullOrEmpty(ClBalShareType))
                                return false;
                            return true;
                        }
                        public double ClBalAcquisitionCost { get; set; }
                    }

                    /// <summary>
                    /// Same fields as the start-up address row minus the transfer fields, so
                    /// nothing here is conditional. PinCode is an int, as in
                    /// DtlsBldLandNotResHouseSUJson.
                    /// </summary>
                    public class DtlsBldLandNotResHouseUCJson
                    {
                        public string Address { get; set; }
                        public int PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                    }
                }
            }
        }
    }
}

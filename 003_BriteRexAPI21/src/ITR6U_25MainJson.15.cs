/*
 * Defines the plain data classes that Newtonsoft.Json turns into, and reads from, two blocks of a
 * return's JSON. One block covers shareholding and the other covers assets and liabilities, each
 * split into an unlisted-company part and a start-up part. Every part holds lists of row classes,
 * one class per table. The classes hold no logic beyond deciding which members get written. Null
 * lists and blocks are dropped through per-property NullValueHandling.Ignore, and optional strings
 * are dropped through Json.NET's ShouldSerialize{Property} convention when they are null or empty.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        public partial class ITRJSon
        {
            /// <summary>
            /// Shareholding block. It has an unlisted-company part with a flag and three row lists,
            /// and a start-up part with three row lists and no flag. Both parts are set by the
            /// caller, and either may be left null.
            /// </summary>
            public class ScheduleSHJSon
            {
                /// <summary>
                /// This property has no JsonProperty attribute, so a null value follows the
                /// serializer's own NullValueHandling setting. Under the default Include setting it
                /// is written as "ShrhldngUnlistedCompany": null, not omitted like ShrhldngStartUps
                /// below.
                /// </summary>
                public ShrhldngUnlistedCompanyJSon ShrhldngUnlistedCompany { get; set; }
                /// <summary>
                /// Ignore drops the whole start-up key when the object is null, so a return with no
                /// start-up shareholding produces no key at all.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShrhldngStartUpsJson ShrhldngStartUps { get; set; }

                /// <summary>
                /// Unlisted-company shareholding: a flag string plus three optional tables, each
                /// keyed in JSON by the exact property name under the default contract resolver.
                /// </summary>
                public class ShrhldngUnlistedCompanyJSon
                {
                    public string SHUnlistedCompanyFlag { get; set; }
                    /// <summary>
                    /// Json.NET finds this method by name (ShouldSerialize plus the property name)
                    /// and skips the property when it returns false. Renaming the property without
                    /// renaming the method makes the serializer stop calling it, so the flag is
                    /// always written.
                    /// </summary>
                    public bool ShouldSerializeSHUnlistedCompanyFlag()
                    {
                        // string.IsNullOrEmpty treats null and "" alike, so both omit the key. A
                        // value of " " is not empty and is still written. The check runs only when
                        // serializing; reading JSON without the key leaves the property null.
                        if (string.IsNullOrEmpty(SHUnlistedCompanyFlag))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Ignore applies only to null. A list that exists but has no rows is still
                    /// written as an empty array [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }

                    /// <summary>
                    /// Row for a shareholder during the previous year, including one who later
                    /// stopped holding. The cessation fields and the new holder's identifiers
                    /// travel on the same row.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Aadhaar is optional on this row. If it is null or empty the key is left
                        /// out instead of written as null or "", while PAN, which has no such
                        /// method, is always written.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// The numeric members are value types, so they are never skipped. An unset
                        /// count or price is written as 0, and Json.NET writes a whole double such
                        /// as 100 as 100.0.
                        /// </summary>
                        public double NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                        /// <summary>
                        /// Dates are kept as raw strings. Nothing here parses or checks their
                        /// format, so whatever text the caller assigns is written unchanged.
                        /// </summary>
                        public string AllotmentDate { get; set; }
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        /// <summary>
                        /// The new holder's PAN and Aadhaar are written only when non-empty. A row
                        /// for a holder who did not cease can leave both null and neither key
                        /// appears.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderPAN()
                        {
                            if (string.IsNullOrEmpty(NewShareholderPAN))
                                return false;
                            else
                                return true;
                        }
                        public string NewShareholderAadhaar { get; set; }
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(NewShareholderAadhaar))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Row for share application money received and not yet allotted at year end.
                    /// It records applicant, share type and application amounts, not an allotment
                    /// date.
                    /// </summary>
                    public class DtlsEquityShareEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string ShareTypeOthers { get; set; }
                        /// <summary>
                        /// The free-text ShareTypeOthers is dropped when blank, so a row whose
                        /// ShareType is a listed category produces no ShareTypeOthers key.
                        /// </summary>
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// PAN has no ShouldSerialize method here, so a null PAN is written as
                        /// "PAN": null under default serializer settings.
                        /// </summary>
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        public string ApplicationDate { get; set; }
                        /// <summary>
                        /// Count and money fields here are doubles. An application for 500 shares
                        /// is written as 500.0, whereas the long share counts in other row classes
                        /// are written as 500.
                        /// </summary>
                        public double NumberOfSharesApplied { get; set; }
                        public double ApplicationMoneyReceived { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double ProposedIssuePrice { get; set; }
                    }
                    /// <summary>
                    /// Row for a shareholder holding shares at the end of the previous year in the
                    /// unlisted company. ShareType is optional here, unlike the any-time row above
                    /// where it is always written.
                    /// </summary>
                    public class DtlsSHEndPreviousYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// With ShareType null or empty the key is omitted. ShareTypeOthers has its
                        /// own check, so either, both or neither can appear.
                        /// </summary>
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType))
                                return false;
                            else
                                return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// NumberOfSharesHeld is a long in this class but a double in the any-time
                        /// row, so the same value 1000 is written as 1000 here and as 1000.0 there.
                        /// </summary>
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                    }
                }
                /// <summary>
                /// Start-up shareholding: three optional tables and, unlike the unlisted-company
                /// part, no flag property, so nothing here signals applicability apart from which
                /// lists are non-null.
                /// </summary>
                public class ShrhldngStartUpsJson
                {
                    /// <summary>
                    /// Each list is omitted when null and written as [] when empty, matching the
                    /// unlisted-company lists.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearSUJson> DtlsSHEndPreviousYearSU { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsShareAppMoneyAlltEndPrvYrJson> DtlsShareAppMoneyAlltEndPrvYr { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearSUJson> SHDtlsAnyTimePrevYearSU { get; set; }

                    /// <summary>
                    /// Start-up version of the any-time shareholder row. It carries a
                    /// ShareholderCategory in place of ResidentialStatus and a PaidUpValuePerShare,
                    /// and has no AmountReceived.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        /// <summary>
                        /// PAN is optional on this row, unlike the unlisted-company any-time row
                        /// where PAN is always written. A row with only Aadhaar set emits no PAN
                        /// key.
                        /// </summary>
                        public bool ShouldSerializePAN()
                        {
                            if (string.IsNullOrEmpty(PAN))
                                return false;
                            else
                                return true;
                        }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        public string AllotmentDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        /// <summary>
                        /// PaidUpValuePerShare is a long while FaceValuePerShare and
                        /// IssuePricePerShare are doubles. A face value of 10 is written as 10.0
                        /// and a paid-up value of 10 as 10.
                        /// </summary>
                        public long PaidUpValuePerShare { get; set; }
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        /// <summary>
                        /// Both new-holder identifiers are omitted when blank, so a row for a
                        /// holder who did not cease needs no placeholder values.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderPAN()
                        {
                            if (string.IsNullOrEmpty(NewShareholderPAN))
                                return false;
                            else
                                return true;
                        }
                        public string NewShareholderAadhaar { get; set; }
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(NewShareholderAadhaar))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Start-up row for share application money pending allotment. It splits the
                    /// amount into ShareApplicationMoney and ShareApplicationPremium, both longs.
                    /// </summary>
                    public class DtlsShareAppMoneyAlltEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ApplicantCategory { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// ShareType and ShareTypeOthers are each written only when non-empty, so a
                        /// row can carry only the free-text type, only the coded type, or both.
                        /// </summary>
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType))
                                return false;
                            else
                                return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Aadhaar is omitted when blank, while PAN directly above has no check and
                        /// is always written.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        public string ApplicationDate { get; set; }
                        public long NumberOfSharesApplied { get; set; }
                        public double FaceValuePerShare { get; set; }
                        /// <summary>
                        /// ProposedIssuePrice, ShareApplicationMoney and ShareApplicationPremium
                        /// are longs, so they hold whole numbers only. FaceValuePerShare stays a
                        /// double and is written with a decimal point.
                        /// </summary>
                        public long ProposedIssuePrice { get; set; }
                        public long ShareApplicationMoney { get; set; }
                        public long ShareApplicationPremium { get; set; }
                    }
                    /// <summary>
                    /// Start-up row for holders at year end. It adds PaidUpValuePerShare and
                    /// SharePremium, both longs, to the shape of the unlisted-company year-end row.
                    /// </summary>
                    public class DtlsSHEndPreviousYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType))
                                return false;
                            else
                                return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// As in the sibling rows, Aadhaar is dropped when null or empty, and a
                        /// whitespace-only value is still written.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar))
                                return false;
                            else
                                return true;
                        }
                        public string AllotmentDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public long PaidUpValuePerShare { get; set; }
                        /// <summary>
                        /// SharePremium is never omitted: an unset premium is written as 0.
                        /// </summary>
                        public long SharePremium { get; set; }
                    }
                }
            }

            public partial class ScheduleALJSon
            {
                /// <summary>
                /// Both asset-and-liability blocks carry Ignore, so a return with neither leaves
                /// both null and no key for either part is written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesUnlistedCompanyJSon AsstLiabilitiesUnlistedCompany { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AsstLiabilitiesStartUpsJSon AsstLiabilitiesStartUps { get; set; }

                /// <summary>
                /// Start-up assets and liabilities: a flag plus nine optional tables covering land
                /// and buildings, loans, capital contributions, vehicles, jewellery, collections,
                /// liabilities and acquired shares.
                /// </summary>
                public class AsstLiabilitiesStartUpsJSon
                {
                    public string ALStartUpsFlag { get; set; }
                    /// <summary>
                    /// Same ShouldSerialize convention as the other flags. A null or empty
                    /// ALStartUpsFlag leaves the key out, while the lists below are still written
                    /// if non-null.
                    /// </summary>
                    public bool ShouldSerializeALStartUpsFlag()
                    {
                        if (string.IsNullOrEmpty(ALStartUpsFlag))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// All nine lists use Ignore, so only the tables the caller actually fills are
                    /// written. An empty list still produces [].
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
                    /// Row for shares or securities acquired by the start-up. It records
                    /// acquisition cost and date, whether they were transferred, and the closing
                    /// balance.
                    /// </summary>
                    public class DtlsAcqustSharesSecuritiesSUJson
                    {
                        public string EntityCompanyName { get; set; }
                        public string PAN { get; set; }
                        public string SharesSecuritiesType { get; set; }
                        public string SharesSecuritiesTypeOthers { get; set; }
                        /// <summary>
                        /// SharesSecuritiesTypeOthers appears only when non-empty, so a standard
                        /// type needs no free-text value.
                        /// </summary>
                        public bool ShouldSerializeSharesSecuritiesTypeOthers()
                        {
                            if (string.IsNullOrEmpty(SharesSecuritiesTypeOthers))
                                return false;
                            else
                                return true;
                        }
                        public long NumSharesSecuritiesAcq { get; set; }
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        /// <summary>
                        /// TransferFlag is always written, even when null, but TransferDate is
                        /// omitted when blank. A row with TransferFlag set and no date emits the
                        /// flag alone.
                        /// </summary>
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// ClosingBalance is a long and always written, so an unset balance appears
                        /// as 0.
                        /// </summary>
                        public long ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// Start-up liability row. Balances, amount paid and interest are longs,
                    /// AmountReceived is a double and InterestRate is a long, so a rate of 9 is
                    /// written as 9 and cannot hold 9.5.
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
                    /// Row for archaeological or similar collections, with optional free-text
                    /// particulars and the same transfer flag and date pair as the other asset
                    /// rows.
                    /// </summary>
                    public class DtlsArchaeologicalCollctSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Quantity is a string in this class, so 5 is written as "5". In the
                        /// unlisted-company jewellery row Quantity is a long and is written as 5.
                        /// </summary>
                        public string Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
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
                    /// Jewellery row. It has no AssetParticularsOthers member, so its only
                    /// omissible member is TransferDate.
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
                        /// Skips TransferDate when null or empty. The check runs only on output and
                        /// has no effect when reading JSON into this class.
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
                    /// Vehicle row. It has no ClosingBalance, unlike the jewellery and collection
                    /// rows, so nothing about a remaining value is written for vehicles.
                    /// </summary>
                    public class DtlsVehiclestransportSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// RegNumVehicle has no ShouldSerialize method, so a missing registration
                        /// number is written as null and not omitted.
                        /// </summary>
                        public string RegNumVehicle { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Start-up capital contribution row. Every amount is a string, so 1000 is
                    /// written as "1000" and a null amount as null. This differs from the
                    /// unlisted-company contribution row, which uses longs.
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
                    /// Start-up loans and advances row. It holds both AmtLoansAdvances and Amount
                    /// as longs, a LoansAdvancesFlag, and an optional RepaymentDate.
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
                        /// RepaymentDate is left out when blank, so an unrepaid loan can leave it
                        /// null without writing an empty value.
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
                        /// InterestRate here is a double, so 7.5 is kept and written as 7.5, unlike
                        /// the long rate in the start-up liability row.
                        /// </summary>
                        public double InterestRate { get; set; }
                    }
                    /// <summary>
                    /// Land or building not used as a residential house. PinCode is an int here and
                    /// a long in the residential row, but both are written as bare JSON numbers.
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
                        /// Transfer date is emitted only for transferred property. TransferFlag is
                        /// always written.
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
                    /// Residential house row with the same members as the non-residential row,
                    /// differing only in the PinCode type.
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
                            else
                                return true;
                        }
                    }
                }
                public partial class AsstLiabilitiesUnlistedCompanyJSon
                {
                    /// <summary>
                    /// Flag for the unlisted-company asset part. It is omitted when null or empty,
                    /// on the same rule as ALStartUpsFlag.
                    /// </summary>
                    public string ALUnlistedCompanyFlag { get; set; }
                    public bool ShouldSerializeALUnlistedCompanyFlag()
                    {
                        if (string.IsNullOrEmpty(ALUnlistedCompanyFlag))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// This part has ten optional tables. Each is omitted when null and written as
                    /// [] when empty.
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
                    /// Unlisted-company jewellery and collections row. It has no transfer flag,
                    /// transfer date or closing balance, and Quantity is a long, so 3 is written as
                    /// 3.
                    /// </summary>
                    public class DtlsJewelleryArchCollectionsUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// AssetParticularsOthers is written only when non-empty, matching the
                        /// start-up vehicle and collection rows.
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
                    /// Unlisted-company loans and advances row. Its members have the same names and
                    /// types as DtlsLiabilitiesUCJson below, so both tables emit identically shaped
                    /// objects.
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
                        /// <summary>
                        /// InterestRate is a double, so fractional rates survive a round trip
                        /// through JSON.
                        /// </summary>
                        public double InterestRate { get; set; }
                    }
                    /// <summary>
                    /// Unlisted-company vehicle row. AcquisitionCost is a double here but a long in
                    /// the start-up vehicle row, so 500000 is written as 500000.0 here.
                    /// </summary>
                    public class DtlsVehiclestransportUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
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
                    /// Unlisted-company liability row. Unlike the start-up liability row, its
                    /// InterestRate is a double.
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
                    /// Unlisted-company capital contribution row. All amounts are longs and it adds
                    /// an OpeningBalance, whereas the start-up contribution row keeps its amounts
                    /// as strings and has no opening balance.
                    /// </summary>
                    public class DtlsCapitalContributionOthEntityUCJson
                    {
                        public string EntityName { get; set; }
                        public string PAN { get; set; }
                        public long OpeningBalance { get; set; }
                        public long AmtContributedDrgTheYr { get; set; }
                        public long AmtWithdrawnDrgTheYr { get; set; }
                        public long AmtprofitLossDividend { get; set; }
                        /// <summary>
                        /// ClosingBalance is always written. An unset value appears as 0, because a
                        /// long cannot be null and has no ShouldSerialize check.
                        /// </summary>
                        public long ClosingBalance { get; set; }
                    }
                }
            }
        }
    }
}

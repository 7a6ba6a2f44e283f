/*
 * Plain data classes nested in ITR6MainJson.ITRJSon that Newtonsoft.Json maps to and from JSON for
 * two schedules: shareholdings (ScheduleSHJSon) and assets and liabilities (ScheduleALJSon). The
 * row class DetailsOfOthSourcesIncOutsideIndiaJSon sits alongside them. Each schedule holds an
 * unlisted-company group and a start-ups group, and each group holds lists of row objects.
 * JsonProperty with NullValueHandling.Ignore drops a group or list that is null, and
 * ShouldSerialize methods, which Newtonsoft.Json finds by property name, drop a row string that is
 * null or empty. The classes keep no state beyond their properties and need no call order.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6MainJson
    {
        public partial class ITRJSon
        {
            //PART B Jason Classes ShreHolder START

            public partial class DetailsOfOthSourcesIncOutsideIndiaJSon
            {
                /// <summary>
                /// None of these properties has an attribute or a ShouldSerialize method, so each
                /// is written as it stands. Under default serializer settings a null string goes
                /// out as JSON null rather than being left out.
                /// </summary>
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NameOfPerson { get; set; }
                public string AddressOfPerson { get; set; }
                /// <summary>
                /// IncDerived is a long and goes out as a JSON integer, while IncOfferedAmt below
                /// is a string and goes out quoted. For example, 5000 is written as 5000 here but
                /// as "5000" there. Changing either type changes the JSON token that is written.
                /// </summary>
                public long IncDerived { get; set; }
                public string NatureOfInc { get; set; }
                public string IncDrvTaxFlag { get; set; }
                public string IncOfferedAmt { get; set; }
                public string IncOfferedSch { get; set; }
                public string IncOfferedSchNo { get; set; }
            }
            // Schedule SH
            public class ScheduleSHJSon
            {
                /// <summary>
                /// Unlike ShrhldngStartUps below, this property has no NullValueHandling attribute.
                /// Under default settings a null value is written as JSON null instead of being
                /// dropped.
                /// </summary>
                public ShrhldngUnlistedCompanyJSon ShrhldngUnlistedCompany { get; set; }
                /// <summary>
                /// When ShrhldngStartUps is null its key is left out of the JSON entirely, so the
                /// schedule can be written with only the unlisted-company group.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ShrhldngStartUpsJson ShrhldngStartUps { get; set; }
                /// <summary>
                /// Holds a flag and three row lists. NullValueHandling.Ignore tests only for null,
                /// so a list set to null is omitted but an empty List is still written as [].
                /// </summary>
                public class ShrhldngUnlistedCompanyJSon
                {
                    /// <summary>
                    /// The flag has no filter, so it is written on every serialization, as JSON
                    /// null when unset and as "" when empty.
                    /// </summary>
                    public string SHUnlistedCompanyFlag { get; set; }
                    /// <summary>
                    /// To keep this list out of the JSON, set it to null rather than clearing it,
                    /// because an empty list still produces a key with [] as its value.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearUCJson> SHDtlsAnyTimePrevYearUC { get; set; }
                    /// <summary>
                    /// One row of the SHDtlsAnyTimePrevYearUC list. Only Aadhaar, NewShareholderPAN
                    /// and NewShareholderAadhaar can be left out. ShareholderName,
                    /// ResidentialStatus, ShareType, PAN and the date and mode strings are written
                    /// even when null.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json calls this before writing Aadhaar and skips the key when
                        /// it returns false. Null or "" gives false, so the key is absent. A single
                        /// space is not empty, so it is written as " ". The method plays no part
                        /// when reading JSON, where a missing key leaves Aadhaar null.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        /// <summary>
                        /// NumberOfSharesHeld is a double here but a long in
                        /// DtlsSHEndPreviousYearUCJson. Newtonsoft.Json writes a whole double with
                        /// a decimal point, so 100 shares goes out as 100.0 from this class and as
                        /// 100 from that one.
                        /// </summary>
                        public double NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                        /// <summary>
                        /// Dates are plain strings. Nothing here parses or checks their format, so
                        /// whatever text is assigned is written unchanged.
                        /// </summary>
                        public string AllotmentDate { get; set; }
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        /// <summary>
                        /// Same rule as for Aadhaar. NewShareholderPAN appears in the JSON only
                        /// when a non-empty value has been set on the row.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderPAN()
                        {
                            if (string.IsNullOrEmpty(NewShareholderPAN)) return false;
                            else return true;
                        }
                        public string NewShareholderAadhaar { get; set; }
                        /// <summary>
                        /// This check is independent of the NewShareholderPAN one. A row can write
                        /// either of the two keys, both, or neither, depending only on which
                        /// strings are non-empty.
                        /// </summary>
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(NewShareholderAadhaar)) return false;
                            else return true;
                        }

                    }

                    /// <summary>
                    /// One row of the DtlsEquityShareEndPrvYr list. ShareType is always written,
                    /// while ShareTypeOthers and Aadhaar are written only when non-empty. All four
                    /// numeric fields are doubles.
                    /// </summary>
                    public class DtlsEquityShareEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        public string ShareTypeOthers { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so ShareTypeOthers is written only on rows
                        /// where it holds text. The plain ShareType key is written either way.
                        /// </summary>
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers)) return false;
                            else return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        public string ApplicationDate { get; set; }
                        /// <summary>
                        /// Shares applied and money amounts are doubles here, so 250 shares goes
                        /// out as 250.0. The start-ups row class DtlsShareAppMoneyAlltEndPrvYrJson
                        /// holds the same kind of count as a long, which gives 250.
                        /// </summary>
                        public double NumberOfSharesApplied { get; set; }
                        public double ApplicationMoneyReceived { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double ProposedIssuePrice { get; set; }
                    }

                    /// <summary>
                    /// One row of the DtlsSHEndPreviousYearUC list. Unlike the other two
                    /// unlisted-company row classes, even ShareType is filtered, so a row with an
                    /// empty ShareType carries no ShareType key at all.
                    /// </summary>
                    public class DtlsSHEndPreviousYearUCJson
                    {
                        public string ShareholderName { get; set; }
                        public string ResidentialStatus { get; set; }
                        public string ShareType { get; set; }
                        /// <summary>
                        /// Returns false for null or "", which removes the ShareType key from this
                        /// row's JSON. Code that reads the output must allow the key to be missing.
                        /// </summary>
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType)) return false;
                            else return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers)) return false;
                            else return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        public string AllotmentDate { get; set; }
                        /// <summary>
                        /// NumberOfSharesHeld is a long, so it holds whole counts only and is
                        /// written without a decimal point. FaceValuePerShare, IssuePricePerShare
                        /// and AmountReceived below are doubles and are written with one, for
                        /// example 10.0.
                        /// </summary>
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public double AmountReceived { get; set; }
                    }
                }
                /// <summary>
                /// The start-ups group has no flag property, unlike the unlisted-company group. It
                /// holds only three lists, and each list is omitted when null.
                /// </summary>
                public class ShrhldngStartUpsJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsSHEndPreviousYearSUJson> DtlsSHEndPreviousYearSU { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsShareAppMoneyAlltEndPrvYrJson> DtlsShareAppMoneyAlltEndPrvYr { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<SHDtlsAnyTimePrevYearSUJson> SHDtlsAnyTimePrevYearSU { get; set; }
                    /// <summary>
                    /// One row of the SHDtlsAnyTimePrevYearSU list. It differs from its
                    /// unlisted-company counterpart in several ways: ShareholderCategory takes the
                    /// place of ResidentialStatus, PAN is filtered as well as Aadhaar, there is no
                    /// AmountReceived, and a long PaidUpValuePerShare is added.
                    /// </summary>
                    public class SHDtlsAnyTimePrevYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        public string PAN { get; set; }
                        /// <summary>
                        /// PAN is dropped when null or "". Aadhaar is dropped under the same rule,
                        /// so a row with both unset carries neither identifier. Nothing in the
                        /// class requires one of them to be present.
                        /// </summary>
                        public bool ShouldSerializePAN()
                        {
                            if (string.IsNullOrEmpty(PAN)) return false;
                            else return true;
                        }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        public string AllotmentDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        /// <summary>
                        /// PaidUpValuePerShare is a long while the face value and issue price are
                        /// doubles. A paid-up value of 10 goes out as 10, but a face value of 10
                        /// goes out as 10.0, and a fractional paid-up value cannot be stored.
                        /// </summary>
                        public long PaidUpValuePerShare { get; set; }
                        public string CeaseShareholderDate { get; set; }
                        public string CessationMode { get; set; }
                        public string NewShareholderPAN { get; set; }
                        public bool ShouldSerializeNewShareholderPAN()
                        {
                            if (string.IsNullOrEmpty(NewShareholderPAN)) return false;
                            else return true;
                        }
                        public string NewShareholderAadhaar { get; set; }
                        public bool ShouldSerializeNewShareholderAadhaar()
                        {
                            if (string.IsNullOrEmpty(NewShareholderAadhaar)) return false;
                            else return true;
                        }
                    }
                    /// <summary>
                    /// One row of the DtlsShareAppMoneyAlltEndPrvYr list. ShareType,
                    /// ShareTypeOthers and Aadhaar are each written only when non-empty.
                    /// ApplicantName, ApplicantCategory, PAN and ApplicationDate are written even
                    /// when null.
                    /// </summary>
                    public class DtlsShareAppMoneyAlltEndPrvYrJson
                    {
                        public string ApplicantName { get; set; }
                        public string ApplicantCategory { get; set; }
                        public string ShareType { get; set; }
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType)) return false;
                            else return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers)) return false;
                            else return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        public string ApplicationDate { get; set; }
                        /// <summary>
                        /// The count and the three money fields are longs, but FaceValuePerShare is
                        /// a double. A face value of 10 with a proposed price of 15 goes out as
                        /// 10.0 and 15. The class does not derive the money or premium from the
                        /// other fields, so callers must set each one.
                        /// </summary>
                        public long NumberOfSharesApplied { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public long ProposedIssuePrice { get; set; }
                        public long ShareApplicationMoney { get; set; }
                        public long ShareApplicationPremium { get; set; }
                    }

                    /// <summary>
                    /// One row of the DtlsSHEndPreviousYearSU list. It has the same filtering as
                    /// the start-ups application-money row: ShareType, ShareTypeOthers and Aadhaar
                    /// are dropped when empty, and PAN is always written.
                    /// </summary>
                    public class DtlsSHEndPreviousYearSUJson
                    {
                        public string ShareholderName { get; set; }
                        public string ShareholderCategory { get; set; }
                        public string ShareType { get; set; }
                        public bool ShouldSerializeShareType()
                        {
                            if (string.IsNullOrEmpty(ShareType)) return false;
                            else return true;
                        }
                        public string ShareTypeOthers { get; set; }
                        public bool ShouldSerializeShareTypeOthers()
                        {
                            if (string.IsNullOrEmpty(ShareTypeOthers)) return false;
                            else return true;
                        }
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        public bool ShouldSerializeAadhaar()
                        {
                            if (string.IsNullOrEmpty(Aadhaar)) return false;
                            else return true;
                        }
                        public string AllotmentDate { get; set; }
                        public long NumberOfSharesHeld { get; set; }
                        public double FaceValuePerShare { get; set; }
                        public double IssuePricePerShare { get; set; }
                        public long PaidUpValuePerShare { get; set; }
                        /// <summary>
                        /// SharePremium is stored exactly as assigned. Nothing here computes it
                        /// from IssuePricePerShare and FaceValuePerShare, so a mismatch between
                        /// them is written as it stands.
                        /// </summary>
                        public long SharePremium { get; set; }
                    }
                }
            }
            //PART B Jason Classes ShreHolder END
            // PART B JSON Classes Asset Liabilities START
            public partial class ScheduleALJSon
            {
                /// <summary>
                /// Both groups of this schedule carry NullValueHandling.Ignore, so a null group
                /// leaves no key. The schedule can therefore be written with one group, both
                /// groups, or an empty object.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AsstLiabilitiesUnlistedCompanyJSon AsstLiabilitiesUnlistedCompany { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AsstLiabilitiesStartUpsJSon AsstLiabilitiesStartUps { get; set; }

                public partial class AsstLiabilitiesUnlistedCompanyJSon
                {
                    /// <summary>
                    /// The flag has no filter, so it is written even when null. The list properties
                    /// below disappear when null.
                    /// </summary>
                    public string ALUnlistedCompanyFlag { get; set; }
                    /// <summary>
                    /// Each list in this group is omitted when null, but written as [] when it is
                    /// an empty List. Setting a list to null is the only way to keep its key out of
                    /// the output.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsBldLandResHouseUCJson> DtlsBldLandResHouseUC { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsBldLandNotResHouseUCJson> DtlsBldLandNotResHouseUC { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsListedEquitySharesUCJson> DtlsListedEquitySharesUC { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsUnListedEquitySharesUCJson> DtlsUnListedEquitySharesUC { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsOtherSecuritiesUCJson> DtlsOtherSecuritiesUC { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsCapitalContributionOthEntityUCJson> DtlsCapitalContributionOthEntityUC { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsLiabilitiesUCJson> DtlsLiabilitiesUC { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsVehiclestransportUCJson> DtlsVehiclestransportUC { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsLoansAdvancesUCJson> DtlsLoansAdvancesUC { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsJewelleryArchCollectionsUCJson> DtlsJewelleryArchCollectionsUC { get; set; }
                    /// <summary>
                    /// One row of the DtlsJewelleryArchCollectionsUC list. Quantity is a long here,
                    /// so 3 goes out as 3, while the start-up jewellery and archaeological rows
                    /// hold Quantity as a string and write "3".
                    /// </summary>
                    public class DtlsJewelleryArchCollectionsUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        /// <summary>
                        /// Returns false for null or "", so AssetParticularsOthers appears only
                        /// when text has been set. AssetParticulars itself is always written.
                        /// </summary>
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers)) return false;
                            else return true;
                        }
                        public long Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                    }
                    /// <summary>
                    /// One row of the DtlsLoansAdvancesUC list. No field is filtered, so PAN is
                    /// written even when null. AmountReceived and InterestRate are doubles and the
                    /// other amounts are longs. ClosingBalance is set directly and is not computed
                    /// from the other amounts.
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
                    /// One row of the DtlsVehiclestransportUC list. AcquisitionCost is a double
                    /// here and a long in DtlsVehiclestransportSUJson, so 500000 goes out as
                    /// 500000.0 from this class and as 500000 from that one.
                    /// </summary>
                    public class DtlsVehiclestransportUCJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers)) return false;
                            else return true;
                        }
                        public string RegNumVehicle { get; set; }
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                    }
                    /// <summary>
                    /// Same properties and types as DtlsLoansAdvancesUCJson, but it is a separate
                    /// class. A change made to one does not carry over to the other.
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
                        /// <summary>
                        /// InterestRate is a double here and can hold 8.5. DtlsLiabilitiesSUJson
                        /// stores InterestRate as a long, which holds only whole values such as 8.
                        /// </summary>
                        public double InterestRate { get; set; }
                    }
                    public partial class DtlsCapitalContributionOthEntityUCJson
                    {
                        /// <summary>
                        /// Every amount is a long and nothing is filtered, so EntityName and PAN
                        /// are written even when null. ClosingBalance is stored as given, not
                        /// derived from the other balances.
                        /// </summary>
                        public string EntityName { get; set; }
                        public string PAN { get; set; }
                        public long OpeningBalance { get; set; }
                        public long AmtContributedDrgTheYr { get; set; }
                        public long AmtWithdrawnDrgTheYr { get; set; }
                        public long AmtprofitLossDividend { get; set; }
                        public long ClosingBalance { get; set; }
                    }
                }

                /// <summary>
                /// Holds a flag and nine row lists. Each list is omitted when null and written as
                /// [] when empty. The flag is not filtered.
                /// </summary>
                public class AsstLiabilitiesStartUpsJSon
                {
                    /// <summary>
                    /// ALStartUpsFlag is written on every serialization, as JSON null when unset.
                    /// </summary>
                    public string ALStartUpsFlag { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsBldLandResHouseSUJson> DtlsBldLandResHouseSU { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsBldLandNotResHouseSUJson> DtlsBldLandNotResHouseSU { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsLoansAdvancesSUJson> DtlsLoansAdvancesSU { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsCapitalContributionSUJson> DtlsCapitalContributionSU { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsVehiclestransportSUJson> DtlsVehiclestransportSU { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsJewelleryAcquiredSUJson> DtlsJewelleryAcquiredSU { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsArchaeologicalCollctSUJson> DtlsArchaeologicalCollctSU { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsLiabilitiesSUJson> DtlsLiabilitiesSU { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsAcqustSharesSecuritiesSUJson> DtlsAcqustSharesSecuritiesSU { get; set; }

                    /// <summary>
                    /// One row of the DtlsAcqustSharesSecuritiesSU list. SharesSecuritiesTypeOthers
                    /// and TransferDate are dropped when empty. Every other field, including PAN
                    /// and TransferFlag, is always written.
                    /// </summary>
                    public class DtlsAcqustSharesSecuritiesSUJson
                    {
                        public string EntityCompanyName { get; set; }
                        public string PAN { get; set; }
                        public string SharesSecuritiesType { get; set; }
                        public string SharesSecuritiesTypeOthers { get; set; }
                        public bool ShouldSerializeSharesSecuritiesTypeOthers()
                        {
                            if (string.IsNullOrEmpty(SharesSecuritiesTypeOthers)) return false;
                            else return true;
                        }
                        public long NumSharesSecuritiesAcq { get; set; }
                        public double AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        /// <summary>
                        /// TransferFlag and TransferDate are not linked. The flag is always
                        /// written, and TransferDate appears only when non-empty, whatever the flag
                        /// holds.
                        /// </summary>
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        /// <summary>
                        /// Returns false for null or "", which removes the TransferDate key. The
                        /// same check is repeated in each start-up asset row class that has a
                        /// TransferDate.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate)) return false;
                            else return true;
                        }
                        public long ClosingBalance { get; set; }
                    }


                    /// <summary>
                    /// Same shape as DtlsLiabilitiesUCJson except that InterestRate is a long.
                    /// Values copied between the two classes need an explicit conversion.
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
                        /// <summary>
                        /// Because InterestRate is a long, a rate of 8.5 cannot be held, and the
                        /// value goes out as a JSON integer such as 8.
                        /// </summary>
                        public long InterestRate { get; set; }
                    }

                    /// <summary>
                    /// One row of the DtlsArchaeologicalCollctSU list. AssetParticularsOthers and
                    /// TransferDate are dropped when empty. Quantity is a string.
                    /// </summary>
                    public class DtlsArchaeologicalCollctSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers)) return false;
                            else return true;
                        }
                        /// <summary>
                        /// Quantity is a string, so "5" is written quoted as "5", not as the number
                        /// 5. Nothing checks that the text is numeric.
                        /// </summary>
                        public string Quantity { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate)) return false;
                            else return true;
                        }
                        public long ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// One row of the DtlsJewelleryAcquiredSU list. Unlike the archaeological row
                    /// there is no AssetParticularsOthers, so TransferDate is the only key that can
                    /// be dropped.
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
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate)) return false;
                            else return true;
                        }
                        public long ClosingBalance { get; set; }
                    }
                    /// <summary>
                    /// One row of the DtlsVehiclestransportSU list. It has no ClosingBalance,
                    /// unlike the other start-up asset rows that carry TransferFlag.
                    /// AssetParticularsOthers and TransferDate are dropped when empty.
                    /// </summary>
                    public class DtlsVehiclestransportSUJson
                    {
                        public string AssetParticulars { get; set; }
                        public string AssetParticularsOthers { get; set; }
                        public bool ShouldSerializeAssetParticularsOthers()
                        {
                            if (string.IsNullOrEmpty(AssetParticularsOthers)) return false;
                            else return true;
                        }
                        public string RegNumVehicle { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string AcquisitionDate { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate)) return false;
                            else return true;
                        }
                    }

                    /// <summary>
                    /// One row of the DtlsCapitalContributionSU list. Every amount is a string and
                    /// none is filtered, so amounts go out quoted, for example "1000", and a null
                    /// amount is written as JSON null under default settings.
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
                    /// One row of the DtlsLoansAdvancesSU list. Only RepaymentDate can be left out.
                    /// LoansAdvancesFlag is always written, whether or not a repayment date is set.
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
                        /// Returns false for null or "", so RepaymentDate appears only when text
                        /// has been assigned.
                        /// </summary>
                        public bool ShouldSerializeRepaymentDate()
                        {
                            if (string.IsNullOrEmpty(RepaymentDate)) return false;
                            else return true;
                        }
                        public long ClosingBalance { get; set; }
                        public double InterestRate { get; set; }
                    }

                    /// <summary>
                    /// One row of the DtlsBldLandNotResHouseSU list. Only TransferDate can be left
                    /// out of the output.
                    /// </summary>
                    public class DtlsBldLandNotResHouseSUJson
                    {
                        public string Address { get; set; }
                        /// <summary>
                        /// PinCode is an int here and a long in DtlsBldLandResHouseSUJson. Both
                        /// produce the same JSON integer, but assigning the long value to this int
                        /// property needs a cast.
                        /// </summary>
                        public int PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                        public string TransferFlag { get; set; }
                        public string TransferDate { get; set; }
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate)) return false;
                            else return true;
                        }
                    }


                    /// <summary>
                    /// One row of the DtlsBldLandResHouseSU list. It has the same properties as the
                    /// not-residential row except for the long PinCode.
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
                        /// Returns false for null or "", so a row with no transfer date carries no
                        /// TransferDate key, while TransferFlag is still written.
                        /// </summary>
                        public bool ShouldSerializeTransferDate()
                        {
                            if (string.IsNullOrEmpty(TransferDate)) return false;
                            else return true;
                        }
                    }
                }
            }
            // PART B JSON Classes Asset Liabilities  END
        }
    }
}

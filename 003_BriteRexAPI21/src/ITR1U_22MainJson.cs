/*
 * Defines the object graph that Newtonsoft.Json writes out as, or reads back from, a return
 * document whose top level is an ITR object holding one ITR1 object. Every type here is a plain
 * holder of auto-properties; nothing computes totals, copies values between sections or checks
 * that figures agree, so the caller must fill derived fields such as totals, net amounts and
 * balances before serializing. What reaches the output is decided by two mechanisms the serializer
 * finds through reflection: JsonProperty attributes with NullValueHandling.Ignore, which drop a
 * property whose value is null, and public bool ShouldSerializeX methods, which the serializer
 * calls by name to decide whether property X is written. Several of those methods read sibling
 * properties, so their answer depends on what else is set on the same object when serialization
 * runs. The ShouldSerialize methods affect writing only; reading JSON back fills whichever
 * properties are present.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{

    /// <summary>
    /// Root of the graph. Its only property is ITR, so a serialized instance has the shape {"ITR":
    /// {"ITR1": {...}}}, and a document must carry both wrapper levels to deserialize into a
    /// populated ITR1Json.
    /// </summary>
    public class ITR1U_22MainJson
    {
        /// <summary>
        /// Has no NullValueHandling attribute, so under default serializer settings an unset ITR is
        /// written as "ITR": null instead of being left out, and nothing below it appears.
        /// </summary>
        public ITRJson ITR
        {
            get;
            set;
        }

        /// <summary>
        /// Wrapper holding the single ITR1 property; it also scopes every section type, so code
        /// outside refers to them as ITR1U_22MainJson.ITRJson.X. AddressdetailJson and
        /// EmployerordeductororcollectdetlJson are declared at this level because several schedules
        /// reuse them.
        /// </summary>
        public class ITRJson
        {
            public ITR1Json ITR1
            {
                get;
                set;
            }

            /// <summary>
            /// Lists the sections of the return in the order they are declared, which is the order
            /// Json.NET normally emits them, so moving a property here can move its block in the
            /// output. Sections without NullValueHandling.Ignore (creation info, form, personal
            /// info, filing status, Part A, income and deductions, tax computation, taxes paid,
            /// refund, Part B, 80GGA, 80D, verification) are written as null when unset; sections
            /// marked Ignore vanish from the output when left null.
            /// </summary>
            public class ITR1Json
            {
                public CreationinfoJson CreationInfo
                {
                    get;
                    set;
                }
                public Form_ITR1Json Form_ITR1
                {
                    get;
                    set;
                }
                public PersonalinfoJson PersonalInfo
                {
                    get;
                    set;
                }
                public FilingstatusJson FilingStatus
                {
                    get;
                    set;
                }
                public PartA_139_8AJson PartA_139_8A
                {
                    get;
                    set;
                }
                public ITR1_IncomedeductionsJson ITR1_IncomeDeductions
                {
                    get;
                    set;
                }
                public ITR1_TaxcomputationJSon ITR1_TaxComputation
                {
                    get;
                    set;
                }
                public TaxpaidJSon TaxPaid
                {
                    get;
                    set;
                }
                public RefundJSon Refund
                {
                    get;
                    set;
                }
                /// <summary>
                /// The attribute maps this property to the key "PartB-ATI", a name that cannot be a
                /// C# identifier because of the hyphen. Renaming the C# property does not change
                /// the key, but removing the attribute would emit "PartB_ATI" instead.
                /// </summary>
                [JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI
                {
                    get;
                    set;
                }
                /// <summary>
                /// Marked Ignore, so leaving Schedule80G null removes the whole schedule from the
                /// output. Assigning even an empty Schedule80gJSon writes the block, including its
                /// four total fields as 0, because only null is skipped.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80gJSon Schedule80G
                {
                    get;
                    set;
                }
                /// <summary>
                /// Carries no Ignore attribute, so a null value is written as "Schedule80GGA":
                /// null; only an assigned instance produces the schedule's fields and totals.
                /// </summary>
                public Schedule80ggaJSon Schedule80GGA
                {
                    get;
                    set;
                }
                /// <summary>
                /// Also without Ignore: null is written as a null token, and an instance writes
                /// every field of Sec80DSelfFamSrCtznHealth, including amounts left at 0.
                /// </summary>
                public Schedule80dJSon Schedule80D
                {
                    get;
                    set;
                }
                /// <summary>
                /// This and the following four schedules (other-than-salary TDS, TDS3 details, TCS
                /// and tax payments) all use Ignore, so each one appears only when the caller
                /// assigns an instance; their list and total fields are then written according to
                /// the rules inside each class.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TdsonsalariesJSon TDSonSalaries
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TdsonoththansalsJSon TDSonOthThanSals
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Scheduletds3dtlsJSon ScheduleTDS3Dtls
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduletcsJSon ScheduleTCS
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxpaymentsJSon TaxPayments
                {
                    get;
                    set;
                }
                /// <summary>
                /// Written even when null, because no Ignore attribute is present; the declaration
                /// block and the capacity and place strings appear only when an instance is
                /// assigned.
                /// </summary>
                public VerificationJSon Verification
                {
                    get;
                    set;
                }
                /// <summary>
                /// Omitted when null, so returns without a preparer produce no TaxReturnPreparer
                /// key; once assigned, all three fields are written, with ReImbFrmGov as 0 if left
                /// unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxreturnpreparerJSon TaxReturnPreparer
                {
                    get;
                    set;
                }

            }
            /// <summary>
            /// Metadata block with only string fields and no ShouldSerialize methods, so every
            /// property is written and unset ones appear as null. Nothing in this class fills
            /// Digest or JSONCreationDate; whatever strings the caller assigns are emitted as they
            /// are, with no format check.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo
                {
                    get;
                    set;
                }
                public string SWCreatedBy
                {
                    get;
                    set;
                }
                public string JSONCreatedBy
                {
                    get;
                    set;
                }
                public string JSONCreationDate
                {
                    get;
                    set;
                }
                public string Digest
                {
                    get;
                    set;
                }
                /// <summary>
                /// The initializer runs when the object is constructed, so a new instance
                /// serializes with "Delhi" unless the caller overwrites it. When deserializing, a
                /// document that lacks this key keeps "Delhi", while one that carries an explicit
                /// null replaces it with null.
                /// </summary>
                public string IntermediaryCity
                {
                    get;
                    set;
                } = "Delhi";
            }
            /// <summary>
            /// Form identification block; every property is a string written even when null.
            /// AssessmentYear has no default, so the caller must set it, while the two version
            /// fields start from the initializers below.
            /// </summary>
            public class Form_ITR1Json
            {
                public string FormName
                {
                    get;
                    set;
                }
                public string Description
                {
                    get;
                    set;
                }
                public string AssessmentYear
                {
                    get;
                    set;
                }
                /// <summary>
                /// Starts as "Ver1.0" through the initializer, so it is written with that value
                /// unless changed; like IntermediaryCity, a deserialized document overrides it only
                /// when it contains this key.
                /// </summary>
                public string SchemaVer
                {
                    get;
                    set;
                } = "Ver1.0";
                public string FormVer
                {
                    get;
                    set;
                } = "Ver1.0";
            }
            /// <summary>
            /// Identity, address and contact block. PAN, DOB and EmployerCategory are always
            /// written, null if unset, while the two Aadhaar fields are written only when they hold
            /// text; the name and address types below carry their own omission rules.
            /// </summary>
            public class PersonalinfoJson
            {
                public AssesseenameJson AssesseeName
                {
                    get;
                    set;
                }
                public string PAN
                {
                    get;
                    set;
                }
                public AddressJon Address
                {
                    get;
                    set;
                }
                public string DOB
                {
                    get;
                    set;
                }
                public string EmployerCategory
                {
                    get;
                    set;
                }
                public string AadhaarCardNo
                {
                    get;
                    set;
                }
                /// <summary>
                /// Json.NET calls this method because its name is ShouldSerialize followed by the
                /// exact property name, so renaming AadhaarCardNo without renaming this method
                /// silently turns the rule off. It returns false for both null and "", so an empty
                /// string is dropped too; a single space is not empty and is written.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    return true;
                }
                public string AadhaarEnrolmentId
                {
                    get;
                    set;
                }
                /// <summary>
                /// Evaluated independently of AadhaarCardNo, so if both fields hold text both are
                /// written; nothing here makes the two mutually exclusive.
                /// </summary>
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    return true;
                }
                /// <summary>
                /// Name block in which FirstName and MiddleName are dropped when null or empty,
                /// while SurNameOrOrgName has no rule and is always emitted, as null if the caller
                /// never set it. Example: FirstName "", MiddleName null and a surname set yields a
                /// name object with the surname alone.
                /// </summary>
                public class AssesseenameJson
                {
                    public string FirstName
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Same null-or-empty rule as the Aadhaar fields: an empty string set by a form
                    /// binding is treated exactly like an unset value and the key is omitted.
                    /// </summary>
                    public bool ShouldSerializeFirstName()
                    {
                        if (string.IsNullOrEmpty(FirstName))
                            return false;
                        return true;
                    }
                    public string MiddleName
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializeMiddleName()
                    {
                        if (string.IsNullOrEmpty(MiddleName))
                            return false;
                        return true;
                    }
                    public string SurNameOrOrgName
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Address block mixing three behaviours: ResidenceName, RoadOrStreet and ZipCode
                /// are dropped only when null; the other strings are written even when null; and
                /// the numeric fields are value types that always appear, as 0 when unset.
                /// </summary>
                public class AddressJon
                {
                    public string ResidenceNo
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// NullValueHandling.Ignore drops only null; unlike the ShouldSerialize methods
                    /// elsewhere, an empty string here is still written as "". Callers that want
                    /// the key absent must store null, not "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ResidenceName
                    {
                        get;
                        set;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string RoadOrStreet
                    {
                        get;
                        set;
                    }
                    public string LocalityOrArea
                    {
                        get;
                        set;
                    }
                    public string CityOrTownOrDistrict
                    {
                        get;
                        set;
                    }
                    public string StateCode
                    {
                        get;
                        set;
                    }
                    public string CountryCode
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Stored as int, so it is always written as a JSON number, 0 when unset, and
                    /// cannot preserve leading zeros. ZipCode below is a separate nullable string
                    /// that is omitted when null.
                    /// </summary>
                    public int PinCode
                    {
                        get;
                        set;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ZipCode
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Both contact numbers are value types and therefore always written. MobileNo
                    /// is long because a ten-digit number can exceed int's maximum of
                    /// 2,147,483,647; CountryCodeMobile stays int.
                    /// </summary>
                    public int CountryCodeMobile
                    {
                        get;
                        set;
                    }
                    public long MobileNo
                    {
                        get;
                        set;
                    }
                    public string EmailAddress
                    {
                        get;
                        set;
                    }

                }
            }
            /// <summary>
            /// Filing status block in which SeventhProvisio139 acts as a gate: when it equals
            /// exactly "N", seven dependent members (three flags, three amounts and
            /// clauseiv7provisio139i) are left out. The comparison is ordinal and case-sensitive,
            /// so "n", "" or null do not trigger the gate and the dependants are then judged by
            /// their own rules.
            /// </summary>
            public class FilingstatusJson
            {
                /// <summary>
                /// Int value, so it is always written and appears as 0 if the caller never sets it.
                /// </summary>
                public int ReturnFileSec
                {
                    get;
                    set;
                }
                public string NewTaxRegime
                {
                    get;
                    set;
                }
                /// <summary>
                /// Drops NewTaxRegime when it is null or "", so an unset regime choice produces no
                /// key instead of a null token.
                /// </summary>
                public bool ShouldSerializeNewTaxRegime()
                {
                    if (string.IsNullOrEmpty(NewTaxRegime))
                        return false;
                    return true;
                }

                /// <summary>
                /// Has no ShouldSerialize method of its own, so it is written even when null; its
                /// value is read by seven of the ShouldSerialize methods below, which means it must
                /// be set before serialization for those rules to work.
                /// </summary>
                public string SeventhProvisio139
                {
                    get;
                    set;
                }
                public string DepAmtAggAmtExcd1CrPrYrFlg
                {
                    get;
                    set;
                }
                /// <summary>
                /// Returns true for every value of SeventhProvisio139 except "N", so with the gate
                /// open an unset flag is written as null. Example: SeventhProvisio139 "Y" and the
                /// flag never assigned gives "DepAmtAggAmtExcd1CrPrYrFlg": null.
                /// </summary>
                public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    return true;
                }
                public long AmtSeventhProvisio139i
                {
                    get;
                    set;
                }
                /// <summary>
                /// Checks in order: gate "N" drops the amount; otherwise a positive amount is
                /// written; otherwise it is written only when the flag is exactly "Y". Traces: gate
                /// "Y", amount 0, flag "N" gives omitted; gate "Y", amount 0, flag "Y" gives 0
                /// written; gate "Y", amount 150000, flag "N" gives 150000 written; gate "N",
                /// amount 150000 gives omitted.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139i()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    if (AmtSeventhProvisio139i > 0)
                        return true;
                    if (DepAmtAggAmtExcd1CrPrYrFlg == "Y")
                        return true;
                    return false;
                }

                public string IncrExpAggAmt2LkTrvFrgnCntryFlg
                {
                    get;
                    set;
                }
                /// <summary>
                /// Same gate-only rule as the first flag: written, possibly as null, whenever
                /// SeventhProvisio139 is anything other than "N".
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    return true;
                }
                public long AmtSeventhProvisio139ii
                {
                    get;
                    set;
                }
                /// <summary>
                /// Unlike the first amount, this one ignores its own value: with the gate open it
                /// is written only when IncrExpAggAmt2LkTrvFrgnCntryFlg is exactly "Y". Example:
                /// gate "Y", amount 250000, flag "N" gives the amount omitted; gate "Y", amount 0,
                /// flag "Y" gives 0 written.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y")
                        return true;
                    return false;
                }
                public string IncrExpAggAmt1LkElctrctyPrYrFlg
                {
                    get;
                    set;
                }
                /// <summary>
                /// Gate-only rule again: written for any SeventhProvisio139 value except "N",
                /// including when this flag is itself null.
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    return true;
                }
                public long AmtSeventhProvisio139iii
                {
                    get;
                    set;
                }
                /// <summary>
                /// Follows the same pattern as the second amount: gate "N" drops it, and otherwise
                /// only a flag of exactly "Y" writes it, regardless of whether the amount is zero
                /// or positive. A flag of "y" leaves it out.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y")
                        return true;
                    return false;
                }
                public string clauseiv7provisio139i
                {
                    get;
                    set;
                }
                /// <summary>
                /// Written whenever the gate is not "N"; the method name keeps the property's
                /// lower-case spelling, which Json.NET needs for the name match.
                /// </summary>
                public bool ShouldSerializeclauseiv7provisio139i()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    return true;
                }

                /// <summary>
                /// Not tied to the SeventhProvisio139 gate: a non-null list is written even when
                /// the gate is "N". Null drops the key, while an assigned empty list writes [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls
                {
                    get;
                    set;
                }
                /// <summary>
                /// One entry of the clause details list; both members are always written once an
                /// entry exists, the amount as 0 when unset.
                /// </summary>
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature
                    {
                        get;
                        set;
                    }
                    public long clauseiv7provisio139iAmount
                    {
                        get;
                        set;
                    }
                }

                public string ReceiptNo
                {
                    get;
                    set;
                }
                /// <summary>
                /// Drops ReceiptNo when null or empty. None of these four reference fields is
                /// linked to ReturnFileSec in code, so the caller decides which to fill; each is
                /// emitted only when it holds text.
                /// </summary>
                public bool ShouldSerializeReceiptNo()
                {
                    if (string.IsNullOrEmpty(ReceiptNo))
                        return false;
                    return true;
                }
                public string NoticeNo
                {
                    get;
                    set;
                }
                /// <summary>
                /// Same null-or-empty rule as ReceiptNo, applied to NoticeNo on its own.
                /// </summary>
                public bool ShouldSerializeNoticeNo()
                {
                    if (string.IsNullOrEmpty(NoticeNo))
                        return false;
                    return true;
                }
                public string OrigRetFiledDate
                {
                    get;
                    set;
                }
                /// <summary>
                /// The date is kept as a string with no format check; an empty string is treated as
                /// absent and the key is omitted.
                /// </summary>
                public bool ShouldSerializeOrigRetFiledDate()
                {
                    if (string.IsNullOrEmpty(OrigRetFiledDate))
                        return false;
                    return true;
                }
                public string NoticeDateUnderSec
                {
                    get;
                    set;
                }
                /// <summary>
                /// Same rule for the notice date: written only when it holds text, and never
                /// validated here.
                /// </summary>
                public bool ShouldSerializeNoticeDateUnderSec()
                {
                    if (string.IsNullOrEmpty(NoticeDateUnderSec))
                        return false;
                    return true;
                }
            }
            /// <summary>
            /// Part A block for updated returns. Identity strings other than the Aadhaar pair are
            /// always written; the Aadhaar pair and the previous-filing flag for the 139(8A) case
            /// are dropped when empty, and the three nested blocks are dropped only when null.
            /// </summary>
            public class PartA_139_8AJson
            {
                public string PAN
                {
                    get;
                    set;
                }
                public string Name
                {
                    get;
                    set;
                }
                public string AadhaarCardNo
                {
                    get;
                    set;
                }
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    return true;
                }
                public string AadhaarEnrolmentId
                {
                    get;
                    set;
                }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    return true;
                }
                public string AssessmentYear
                {
                    get;
                    set;
                }
                /// <summary>
                /// Always written, null if unset; only its 139_8A counterpart below has an omission
                /// rule.
                /// </summary>
                public string PreviouslyFiledForThisAY
                {
                    get;
                    set;
                }
                public string PreviouslyFiledForThisAY_139_8A
                {
                    get;
                    set;
                }
                /// <summary>
                /// Returns false for null or "", so the key disappears unless the caller supplies a
                /// value; it is independent of PreviouslyFiledForThisAY.
                /// </summary>
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                        return false;
                    return true;
                }
                /// <summary>
                /// Omitted when null. When assigned, AcknowledgementNo and OrigRetFiledDate inside
                /// it are always written, while ITRForm follows its own empty-string rule.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A
                {
                    get;
                    set;
                }
                /// <summary>
                /// This and ITRFormUpdatingInc carry no rules and are written as null when unset.
                /// </summary>
                public string LaidOutIn_139_8A
                {
                    get;
                    set;
                }
                public string ITRFormUpdatingInc
                {
                    get;
                    set;
                }
                /// <summary>
                /// Omitted when null; when assigned, its reasons list is written even if null,
                /// because the list property has no Ignore attribute.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc
                {
                    get;
                    set;
                }
                /// <summary>
                /// Holds the reasons list plus two optional notice references. DateofNotice and DIN
                /// are dropped when null or empty, so an instance with only reasons serializes to
                /// just the list.
                /// </summary>
                public class UpdatingIncJson
                {
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Single reason entry; its one string is written as null if unset, because
                    /// there is no rule on it.
                    /// </summary>
                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome
                        {
                            get;
                            set;
                        }
                    }
                    public string DateofNotice
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializeDateofNotice()
                    {
                        if (string.IsNullOrEmpty(DateofNotice))
                            return false;
                        return true;
                    }
                    public string DIN
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializeDIN()
                    {
                        if (string.IsNullOrEmpty(DIN))
                            return false;
                        return true;
                    }
                }

                /// <summary>
                /// Always written, as null when unset.
                /// </summary>
                public string UpdatedReturnDuringPeriod
                {
                    get;
                    set;
                }
                /// <summary>
                /// Omitted when null. When present, UnabsorbedDepreciation is always written, while
                /// UDYear is skipped if left null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL
                {
                    get;
                    set;
                }
                public class RetrntoRedCarriedFLJson
                {
                    public string UnabsorbedDepreciation
                    {
                        get;
                        set;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UDYearJson UDYear
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Container for the yearly depreciation list; the list has no Ignore
                    /// attribute, so an assigned UDYear with a null list writes
                    /// "UnabsorbedDepreciationYearDtls": null.
                    /// </summary>
                    public class UDYearJson
                    {
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls
                        {
                            get;
                            set;
                        }
                        /// <summary>
                        /// One year entry: the year string is always written, while
                        /// ReturnFiledEffectFlg and ReturnType are each dropped when null or empty,
                        /// independently of each other.
                        /// </summary>
                        public class UnabsorbedDepreciationYearDtlsJson
                        {
                            public string UnabsorbedDepreciationYear
                            {
                                get;
                                set;
                            }
                            public string ReturnFiledEffectFlg
                            {
                                get;
                                set;
                            }
                            public bool ShouldSerializeReturnFiledEffectFlg()
                            {
                                if (string.IsNullOrEmpty(ReturnFiledEffectFlg))
                                    return false;
                                return true;
                            }
                            public string ReturnType
                            {
                                get;
                                set;
                            }
                            public bool ShouldSerializeReturnType()
                            {
                                if (string.IsNullOrEmpty(ReturnType))
                                    return false;
                                return true;
                            }
                        }

                    }
                }
                /// <summary>
                /// ITRForm is dropped when null or empty, but AcknowledgementNo and
                /// OrigRetFiledDate have no rules and are written as null if unset.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    public string ITRForm
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(ITRForm))
                            return false;
                        return true;
                    }
                    public string AcknowledgementNo
                    {
                        get;
                        set;
                    }
                    public string OrigRetFiledDate
                    {
                        get;
                        set;
                    }
                }
            }
            /// <summary>
            /// Income and deduction figures for the return. All amounts are long, so they default
            /// to 0 and are always written, and no property is derived from another: GrossSalary,
            /// NetSalary, IncomeFromSal, TotalIncomeOfHP, GrossTotIncome and TotalIncome hold
            /// exactly what the caller assigns. Optional detail blocks use Ignore and disappear
            /// when null.
            /// </summary>
            public class ITR1_IncomedeductionsJson
            {
                public long GrossSalary
                {
                    get;
                    set;
                }
                public long Salary
                {
                    get;
                    set;
                }
                public long PerquisitesValue
                {
                    get;
                    set;
                }
                public long ProfitsInSalary
                {
                    get;
                    set;
                }
                public long IncomeNotified89A
                {
                    get;
                    set;
                }
                /// <summary>
                /// Omitted when null. Nothing compares the sum of these entries with
                /// IncomeNotified89A, so the caller keeps the total and the list consistent.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncomeNotified89ATypeJson> IncomeNotified89AType
                {
                    get;
                    set;
                }
                /// <summary>
                /// Country and amount pair; it has the same shape as
                /// OthersIncDtlsOthSrcJson.NOT89AJson but is a separate type, so values must be
                /// copied field by field between them.
                /// </summary>
                public class IncomeNotified89ATypeJson
                {
                    public string NOT89ACountrycode
                    {
                        get;
                        set;
                    }
                    public long NOT89AAmount
                    {
                        get;
                        set;
                    }
                }
                public long IncomeNotifiedOther89A
                {
                    get;
                    set;
                }
                /// <summary>
                /// Dropped when null; an assigned block always writes TotalAllwncExemptUs10, as 0
                /// if unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Allwncexemptus10JSon AllwncExemptUs10
                {
                    get;
                    set;
                }
                public long Increliefus89A
                {
                    get;
                    set;
                }
                public long NetSalary
                {
                    get;
                    set;
                }
                public long DeductionUs16
                {
                    get;
                    set;
                }
                public long DeductionUs16ia
                {
                    get;
                    set;
                }
                public long EntertainmentAlw16ii
                {
                    get;
                    set;
                }
                public long ProfessionalTaxUs16iii
                {
                    get;
                    set;
                }
                public long IncomeFromSal
                {
                    get;
                    set;
                }
                public string TypeOfHP
                {
                    get;
                    set;
                }
                /// <summary>
                /// Written when TypeOfHP holds text, or when either GrossRentReceived or
                /// InterestPayable is non-zero even with TypeOfHP empty. Traces: TypeOfHP "" with
                /// rent 120000 writes "TypeOfHP": ""; TypeOfHP null with InterestPayable 200000
                /// writes null; all three empty or zero omits the key. The other house-property
                /// amounts such as AnnualValue are always written regardless.
                /// </summary>
                public bool ShouldSerializeTypeOfHP()
                {
                    if (!string.IsNullOrEmpty(TypeOfHP))
                    {
                        return true;
                    }
                    if (GrossRentReceived != 0 || InterestPayable != 0)
                    {
                        return true;
                    }
                    return false;
                }
                public long GrossRentReceived
                {
                    get;
                    set;
                }
                public long TaxPaidlocalAuth
                {
                    get;
                    set;
                }
                public long AnnualValue
                {
                    get;
                    set;
                }
                public long StandardDeduction
                {
                    get;
                    set;
                }
                public long InterestPayable
                {
                    get;
                    set;
                }
                public long ArrearsUnrealizedRentRcvd
                {
                    get;
                    set;
                }
                public long TotalIncomeOfHP
                {
                    get;
                    set;
                }
                public long IncomeOthSrc
                {
                    get;
                    set;
                }
                /// <summary>
                /// Omitted when null; once assigned, its list is written even if null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersincJson OthersInc
                {
                    get;
                    set;
                }
                /// <summary>
                /// Wrapper for the other-source income entries; the list property lacks an Ignore
                /// attribute.
                /// </summary>
                public class OthersincJson
                {
                    public List<OthersIncDtlsOthSrcJson> OthersIncDtlsOthSrc
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// One other-source entry. OthSrcNatureDesc and OthSrcOthAmount are always
                    /// written; the free-text nature is dropped when empty; NOT89A, DividendInc and
                    /// NOT89AInc each appear only when assigned.
                    /// </summary>
                    public class OthersIncDtlsOthSrcJson
                    {
                        public string OthSrcNatureDesc
                        {
                            get;
                            set;
                        }
                        /// <summary>
                        /// Omitted when null; an assigned empty list writes [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NOT89AJson> NOT89A
                        {
                            get;
                            set;
                        }
                        public class NOT89AJson
                        {
                            public string NOT89ACountrycode
                            {
                                get;
                                set;
                            }
                            public long NOT89AAmount
                            {
                                get;
                                set;
                            }
                        }
                        public string OthSrcOthNatOfInc
                        {
                            get;
                            set;
                        }
                        /// <summary>
                        /// Depends only on its own text, not on OthSrcNatureDesc: any non-empty
                        /// value is written whatever the nature code is, and an empty one is
                        /// dropped.
                        /// </summary>
                        public bool ShouldSerializeOthSrcOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthSrcOthNatOfInc))
                                return false;
                            return true;
                        }
                        public long OthSrcOthAmount
                        {
                            get;
                            set;
                        }
                        /// <summary>
                        /// Dropped when null. When set, its DateRange is dropped too if null, so an
                        /// empty DividendIncJson serializes to {}.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc
                        {
                            get;
                            set;
                        }
                        public class DividendIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange
                            {
                                get;
                                set;
                            }
                            /// <summary>
                            /// Five period buckets stored as long values, each always written once
                            /// DateRange exists, 0 when unset. No total of the buckets is computed
                            /// or compared with OthSrcOthAmount.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                public long Upto15Of6
                                {
                                    get;
                                    set;
                                }
                                public long Upto15Of9
                                {
                                    get;
                                    set;
                                }
                                public long Up16Of9To15Of12
                                {
                                    get;
                                    set;
                                }
                                public long Up16Of12To15Of3
                                {
                                    get;
                                    set;
                                }
                                public long Up16Of3To31Of3
                                {
                                    get;
                                    set;
                                }
                            }
                        }
                        /// <summary>
                        /// Same structure as DividendInc but for the 89A income; omitted when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NOT89AIncJson NOT89AInc
                        {
                            get;
                            set;
                        }
                        public class NOT89AIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange
                            {
                                get;
                                set;
                            }
                            /// <summary>
                            /// Same five buckets as the dividend DaterangeJSon, but declared
                            /// separately, so the two types are not interchangeable and assigning
                            /// one to the other does not compile.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                public long Upto15Of6
                                {
                                    get;
                                    set;
                                }
                                public long Upto15Of9
                                {
                                    get;
                                    set;
                                }
                                public long Up16Of9To15Of12
                                {
                                    get;
                                    set;
                                }
                                public long Up16Of12To15Of3
                                {
                                    get;
                                    set;
                                }
                                public long Up16Of3To31Of3
                                {
                                    get;
                                    set;
                                }
                            }
                        }
                    }
                }

                /// <summary>
                /// Long amounts, always written. GrossTotIncome is not derived from the head-wise
                /// incomes above; it holds whatever value the caller assigns.
                /// </summary>
                public long DeductionUs57iia
                {
                    get;
                    set;
                }
                public long Increliefus89AOS
                {
                    get;
                    set;
                }
                public long GrossTotIncome
                {
                    get;
                    set;
                }
                /// <summary>
                /// No Ignore attribute, so a null block is written as null; when assigned, every
                /// section amount is written, 0 if unset.
                /// </summary>
                public UsrdeductundchapviaJson UsrDeductUndChapVIA
                {
                    get;
                    set;
                }
                /// <summary>
                /// Deduction amounts as claimed, with three UsrType strings that the
                /// DeductundchapviaJson counterpart lacks. Each UsrType string is dropped when null
                /// or empty, while every amount, including TotalChapVIADeductions, is always
                /// written and never computed here.
                /// </summary>
                public class UsrdeductundchapviaJson
                {
                    public long Section80C
                    {
                        get;
                        set;
                    }
                    public long Section80CCC
                    {
                        get;
                        set;
                    }
                    public long Section80CCDEmployeeOrSE
                    {
                        get;
                        set;
                    }
                    public long Section80CCD1B
                    {
                        get;
                        set;
                    }
                    public long Section80CCDEmployer
                    {
                        get;
                        set;
                    }
                    public long Section80D
                    {
                        get;
                        set;
                    }
                    public string Section80DDUsrType
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Decided only by the string itself; it does not look at Section80DD. Example:
                    /// type "1" with Section80DD 0 still writes the type, and an empty type with
                    /// Section80DD 75000 omits it.
                    /// </summary>
                    public bool ShouldSerializeSection80DDUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80DDUsrType))
                            return false;
                        return true;
                    }
                    public long Section80DD
                    {
                        get;
                        set;
                    }
                    public string Section80DDBUsrType
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Same independent rule for the 80DDB type string; the amount below it is
                    /// written regardless.
                    /// </summary>
                    public bool ShouldSerializeSection80DDBUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80DDBUsrType))
                            return false;
                        return true;
                    }
                    public long Section80DDB
                    {
                        get;
                        set;
                    }
                    public long Section80E
                    {
                        get;
                        set;
                    }
                    public long Section80EE
                    {
                        get;
                        set;
                    }
                    public long Section80EEA
                    {
                        get;
                        set;
                    }
                    public long Section80EEB
                    {
                        get;
                        set;
                    }
                    public long Section80G
                    {
                        get;
                        set;
                    }
                    public long Section80GG
                    {
                        get;
                        set;
                    }
                    public long Section80GGA
                    {
                        get;
                        set;
                    }
                    public long Section80GGC
                    {
                        get;
                        set;
                    }
                    public string Section80UUsrType
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Same rule for the 80U type string, again separate from the Section80U
                    /// amount.
                    /// </summary>
                    public bool ShouldSerializeSection80UUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80UUsrType))
                            return false;
                        return true;
                    }
                    public long Section80U
                    {
                        get;
                        set;
                    }
                    public long Section80TTA
                    {
                        get;
                        set;
                    }
                    public long Section80TTB
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Holds the total as assigned; nothing sums the section fields above, so
                    /// changing one amount requires the caller to update this total too.
                    /// </summary>
                    public long TotalChapVIADeductions
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Parallel block of the same section amounts without the type strings. No link
                /// between the two blocks is made in code; the caller fills both.
                /// </summary>
                public DeductundchapviaJson DeductUndChapVIA
                {
                    get;
                    set;
                }
                /// <summary>
                /// Every field is a long that is always written, 0 when unset;
                /// TotalChapVIADeductions is again stored, not derived.
                /// </summary>
                public class DeductundchapviaJson
                {
                    public long Section80C
                    {
                        get;
                        set;
                    }
                    public long Section80CCC
                    {
                        get;
                        set;
                    }
                    public long Section80CCDEmployeeOrSE
                    {
                        get;
                        set;
                    }
                    public long Section80CCD1B
                    {
                        get;
                        set;
                    }
                    public long Section80CCDEmployer
                    {
                        get;
                        set;
                    }
                    public long Section80D
                    {
                        get;
                        set;
                    }
                    public long Section80DD
                    {
                        get;
                        set;
                    }
                    public long Section80DDB
                    {
                        get;
                        set;
                    }
                    public long Section80E
                    {
                        get;
                        set;
                    }
                    public long Section80EE
                    {
                        get;
                        set;
                    }
                    public long Section80EEA
                    {
                        get;
                        set;
                    }
                    public long Section80EEB
                    {
                        get;
                        set;
                    }
                    public long Section80G
                    {
                        get;
                        set;
                    }
                    public long Section80GG
                    {
                        get;
                        set;
                    }
                    public long Section80GGA
                    {
                        get;
                        set;
                    }
                    public long Section80GGC
                    {
                        get;
                        set;
                    }
                    public long Section80U
                    {
                        get;
                        set;
                    }
                    public long Section80TTA
                    {
                        get;
                        set;
                    }
                    public long Section80TTB
                    {
                        get;
                        set;
                    }
                    public long TotalChapVIADeductions
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Stored value only; it is not calculated from GrossTotIncome minus the deduction
                /// totals.
                /// </summary>
                public long TotalIncome
                {
                    get;
                    set;
                }
                /// <summary>
                /// Omitted when null; an assigned block always writes ExemptIncAgriOthUs10Total.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Exemptincagriothus10Json ExemptIncAgriOthUs10
                {
                    get;
                    set;
                }
                /// <summary>
                /// Its detail list is itself marked Ignore, so a block with a null list and a total
                /// writes only the total.
                /// </summary>
                public class Exemptincagriothus10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptIncAgriOthUs10DtlsJson> ExemptIncAgriOthUs10Dtls
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// One exempt-income entry: NatureDesc and OthAmount are always written,
                    /// OthNatOfInc only when it holds text.
                    /// </summary>
                    public class ExemptIncAgriOthUs10DtlsJson
                    {
                        public string NatureDesc
                        {
                            get;
                            set;
                        }
                        public string OthNatOfInc
                        {
                            get;
                            set;
                        }
                        /// <summary>
                        /// Uses only the text field, so any non-empty description is written
                        /// whatever NatureDesc is.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            return true;
                        }
                        public long OthAmount
                        {
                            get;
                            set;
                        }
                    }

                    /// <summary>
                    /// Not computed from the entries; the caller sets it to match the list.
                    /// </summary>
                    public long ExemptIncAgriOthUs10Total
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Exempt allowance details with a list that disappears when null and a total that
                /// is always written.
                /// </summary>
                public class Allwncexemptus10JSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsType> AllwncExemptUs10Dtls
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// One allowance entry. SalNatureDesc and SalOthAmount are always written;
                    /// SalOthNatOfInc follows the rule below, which differs from the other
                    /// free-text rules in this file.
                    /// </summary>
                    public class AllwncExemptUs10DtlsType
                    {
                        public string SalNatureDesc
                        {
                            get;
                            set;
                        }
                        public string SalOthNatOfInc
                        {
                            get;
                            set;
                        }
                        /// <summary>
                        /// Returns true only when SalNatureDesc is exactly "OTH"; for every other
                        /// nature both remaining branches return false, so the text is left out
                        /// whether filled or not. Traces: "OTH" with text null writes null; "OTH"
                        /// with text set writes the text; "oth" or any other code omits the key.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (SalNatureDesc == "OTH")
                                return true;
                            if (string.IsNullOrEmpty(SalOthNatOfInc))
                                return false;
                            return false;
                        }
                        public long SalOthAmount
                        {
                            get;
                            set;
                        }
                    }
                    public long TotalAllwncExemptUs10
                    {
                        get;
                        set;
                    }
                }
            }
            /// <summary>
            /// Tax computation figures, all long and always written; no step derives one from
            /// another, so GrossTaxLiability, NetTaxLiability and TotTaxPlusIntrstPay hold exactly
            /// what the caller supplies.
            /// </summary>
            public class ITR1_TaxcomputationJSon
            {
                public long TotalTaxPayable
                {
                    get;
                    set;
                }
                public long Rebate87A
                {
                    get;
                    set;
                }
                public long TaxPayableOnRebate
                {
                    get;
                    set;
                }
                public long EducationCess
                {
                    get;
                    set;
                }
                public long GrossTaxLiability
                {
                    get;
                    set;
                }
                public long Section89
                {
                    get;
                    set;
                }
                public long NetTaxLiability
                {
                    get;
                    set;
                }
                public long TotalIntrstPay
                {
                    get;
                    set;
                }
                /// <summary>
                /// No Ignore attribute, so an unset interest block is written as null.
                /// </summary>
                public IntrstpayJson IntrstPay
                {
                    get;
                    set;
                }
                /// <summary>
                /// Four long charges, always written; TotalIntrstPay on the parent is not summed
                /// from them.
                /// </summary>
                public class IntrstpayJson
                {
                    public long IntrstPayUs234A
                    {
                        get;
                        set;
                    }
                    public long IntrstPayUs234B
                    {
                        get;
                        set;
                    }
                    public long IntrstPayUs234C
                    {
                        get;
                        set;
                    }
                    public long LateFilingFee234F
                    {
                        get;
                        set;
                    }
                }
                public long TotTaxPlusIntrstPay
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// Taxes paid summary plus BalTaxPayable, all stored values; TaxesPaid is written as
            /// null if unset.
            /// </summary>
            public class TaxpaidJSon
            {
                public TaxespaidJson TaxesPaid
                {
                    get;
                    set;
                }
                /// <summary>
                /// Each amount is a long written even when 0; TotalTaxesPaid is not summed from the
                /// four components here.
                /// </summary>
                public class TaxespaidJson
                {
                    public long AdvanceTax
                    {
                        get;
                        set;
                    }
                    public long TDS
                    {
                        get;
                        set;
                    }
                    public long TCS
                    {
                        get;
                        set;
                    }
                    public long SelfAssessmentTax
                    {
                        get;
                        set;
                    }
                    public long TotalTaxesPaid
                    {
                        get;
                        set;
                    }
                }
                public long BalTaxPayable
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// Refund block. RefundDue is always written; BankAccountDtls has no Ignore attribute
            /// and becomes null in the output when unset.
            /// </summary>
            public class RefundJSon
            {
                public long RefundDue
                {
                    get;
                    set;
                }
                public BankaccountdtlsJson BankAccountDtls
                {
                    get;
                    set;
                }
                /// <summary>
                /// Its bank list has no Ignore attribute, so an assigned instance with a null list
                /// writes "AddtnlBankDetails": null.
                /// </summary>
                public class BankaccountdtlsJson
                {
                    public List<AddtnlbankdetailJson> AddtnlBankDetails
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// One account entry with four strings, each written as null when unset.
                    /// UseForRefund is free text, and nothing here limits how many accounts carry a
                    /// given value.
                    /// </summary>
                    public class AddtnlbankdetailJson
                    {
                        public string IFSCCode
                        {
                            get;
                            set;
                        }
                        public string BankName
                        {
                            get;
                            set;
                        }
                        public string BankAccountNo
                        {
                            get;
                            set;
                        }
                        public string UseForRefund
                        {
                            get;
                            set;
                        }
                    }
                }
            }
            /// <summary>
            /// Part B figures for updated returns, serialized under the key "PartB-ATI". All
            /// amounts are long and always written; ScheduleIT1 and ScheduleIT2 appear only when
            /// assigned.
            /// </summary>
            public class PartB_ATIJson
            {
                public HeadOfIncJson HeadOfInc
                {
                    get;
                    set;
                }
                /// <summary>
                /// Head-wise incomes with a Total field that is stored, not summed from the five
                /// heads.
                /// </summary>
                public class HeadOfIncJson
                {
                    public long Salaries
                    {
                        get;
                        set;
                    }
                    public long IncomeFromHP
                    {
                        get;
                        set;
                    }
                    public long IncomeFromBP
                    {
                        get;
                        set;
                    }
                    public long IncomeFromCG
                    {
                        get;
                        set;
                    }
                    public long IncomeFromOS
                    {
                        get;
                        set;
                    }
                    public long Total
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// These amounts, from LatestTotInc through TaxDue10_11, are independent stored
                /// values; none is computed from another in this class.
                /// </summary>
                public long LatestTotInc
                {
                    get;
                    set;
                }
                public long UpdatedTotInc
                {
                    get;
                    set;
                }

                public long AmtPayable
                {
                    get;
                    set;
                }
                public long AmtRefundable
                {
                    get;
                    set;
                }
                public long LastAmtPayable
                {
                    get;
                    set;
                }
                public long Refund
                {
                    get;
                    set;
                }
                public long TotRefund
                {
                    get;
                    set;
                }
                public long FeeIncUS234F
                {
                    get;
                    set;
                }
                public long RegAssessementTAX
                {
                    get;
                    set;
                }
                public long AggrLiabilityRefund
                {
                    get;
                    set;
                }
                public long AggrLiabilityNoRefund
                {
                    get;
                    set;
                }
                public long AddtnlIncTax
                {
                    get;
                    set;
                }
                public long NetPayable
                {
                    get;
                    set;
                }
                public long TaxUS140B
                {
                    get;
                    set;
                }
                public long TaxDue10_11
                {
                    get;
                    set;
                }
                /// <summary>
                /// Omitted when null. It and ScheduleIT2 share ITTaxPaymentsJson for their entries,
                /// so changing that type changes both schedules' output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1
                {
                    get;
                    set;
                }
                /// <summary>
                /// Payment list wrapper plus a Total that the caller keeps equal to the sum of the
                /// entries; no code here checks it.
                /// </summary>
                public class ScheduleIT1Json
                {
                    public TaxPayment1Json TaxPayment1
                    {
                        get;
                        set;
                    }
                    public long Total
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// The list property has no Ignore attribute, so TaxPayment1 with a null list
                    /// writes a null token.
                    /// </summary>
                    public class TaxPayment1Json
                    {
                        public List<ITTaxPaymentsJson> ITTaxPayments
                        {
                            get;
                            set;
                        }
                    }
                }
                /// <summary>
                /// Second payment schedule, also dropped when null; built the same way as
                /// ScheduleIT1.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2
                {
                    get;
                    set;
                }
                public class ScheduleIT2Json
                {
                    public TaxPayment2Json TaxPayment2
                    {
                        get;
                        set;
                    }
                    public long Total
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Wrapper for the second schedule's list, identical to TaxPayment1Json except
                    /// in name.
                    /// </summary>
                    public class TaxPayment2Json
                    {
                        public List<ITTaxPaymentsJson> ITTaxPayments
                        {
                            get;
                            set;
                        }
                    }
                }
                /// <summary>
                /// Shared payment row. slno, SrlNoOfChaln and Amt are long values always written;
                /// BSRCode and DateDep are strings written as null if unset, with no format check
                /// on the date.
                /// </summary>
                public class ITTaxPaymentsJson
                {
                    public long slno
                    {
                        get;
                        set;
                    }
                    public string BSRCode
                    {
                        get;
                        set;
                    }
                    public string DateDep
                    {
                        get;
                        set;
                    }
                    public long SrlNoOfChaln
                    {
                        get;
                        set;
                    }
                    public long Amt
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Long value, always written, 0 when unset.
                /// </summary>
                public long ReleifUS89
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// Donation schedule split into four categories, each omitted when null. Inside a
            /// category the DoneeWithPan list has no Ignore attribute, and all totals are longs
            /// that are always written; no category or grand total is derived from the donee rows.
            /// </summary>
            public class Schedule80gJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent
                {
                    get;
                    set;
                }
                /// <summary>
                /// Category totals here are stored separately from the rows; the cash plus
                /// other-mode split is not checked against TotDon100Percent.
                /// </summary>
                public class Don100percentJson
                {
                    public List<DoneewithpanJson> DoneeWithPan
                    {
                        get;
                        set;
                    }
                    public long TotDon100PercentCash
                    {
                        get;
                        set;
                    }
                    public long TotDon100PercentOtherMode
                    {
                        get;
                        set;
                    }
                    public long TotDon100Percent
                    {
                        get;
                        set;
                    }
                    public long TotEligibleDon100Percent
                    {
                        get;
                        set;
                    }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd
                {
                    get;
                    set;
                }
                /// <summary>
                /// Same layout as the 100 percent category, with its own total names; the rows use
                /// the shared DoneewithpanJson type.
                /// </summary>
                public class Don50percentnoapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan
                    {
                        get;
                        set;
                    }
                    public long TotDon50PercentNoApprReqdCash
                    {
                        get;
                        set;
                    }
                    public long TotDon50PercentNoApprReqdOtherMode
                    {
                        get;
                        set;
                    }
                    public long TotDon50PercentNoApprReqd
                    {
                        get;
                        set;
                    }
                    public long TotEligibleDon50Percent
                    {
                        get;
                        set;
                    }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd
                {
                    get;
                    set;
                }
                /// <summary>
                /// Same structure again for the approval-required 100 percent category; it is
                /// omitted when null like the others.
                /// </summary>
                public class Don100percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan
                    {
                        get;
                        set;
                    }
                    public long TotDon100PercentApprReqdCash
                    {
                        get;
                        set;
                    }
                    public long TotDon100PercentApprReqdOtherMode
                    {
                        get;
                        set;
                    }
                    public long TotDon100PercentApprReqd
                    {
                        get;
                        set;
                    }
                    public long TotEligibleDon100PercentApprReqd
                    {
                        get;
                        set;
                    }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentapprreqdJson Don50PercentApprReqd
                {
                    get;
                    set;
                }
                /// <summary>
                /// Fourth category, identical in shape; its DoneeWithPan list is written as null if
                /// unset once the category exists.
                /// </summary>
                public class Don50percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan
                    {
                        get;
                        set;
                    }
                    public long TotDon50PercentApprReqdCash
                    {
                        get;
                        set;
                    }
                    public long TotDon50PercentApprReqdOtherMode
                    {
                        get;
                        set;
                    }
                    public long TotDon50PercentApprReqd
                    {
                        get;
                        set;
                    }
                    public long TotEligibleDon50PercentApprReqd
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Schedule-wide totals, written even when 0; they are not summed from the four
                /// category blocks.
                /// </summary>
                public long TotalDonationsUs80GCash
                {
                    get;
                    set;
                }
                public long TotalDonationsUs80GOtherMode
                {
                    get;
                    set;
                }
                public long TotalDonationsUs80G
                {
                    get;
                    set;
                }
                public long TotalEligibleDonationsUs80G
                {
                    get;
                    set;
                }
                /// <summary>
                /// Shared donee row used by all four categories. Every member is written: strings
                /// as null when unset, amounts as 0, and AddressDetail as null if not assigned.
                /// </summary>
                public class DoneewithpanJson
                {
                    public string DoneeWithPanName
                    {
                        get;
                        set;
                    }
                    public string DoneePAN
                    {
                        get;
                        set;
                    }
                    public AddressdetailJson AddressDetail
                    {
                        get;
                        set;
                    }
                    public long DonationAmtCash
                    {
                        get;
                        set;
                    }
                    public long DonationAmtOtherMode
                    {
                        get;
                        set;
                    }
                    public long DonationAmt
                    {
                        get;
                        set;
                    }
                    public long EligibleDonationAmt
                    {
                        get;
                        set;
                    }
                }
            }
            /// <summary>
            /// 80GGA donations with a detail list dropped when null and four totals that are always
            /// written and never computed here.
            /// </summary>
            public class Schedule80ggaJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev
                {
                    get;
                    set;
                }
                /// <summary>
                /// One donation row; it reuses AddressdetailJson. Its cash date is the only member
                /// with an omission rule.
                /// </summary>
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    public string RelevantClauseUndrDedClaimed
                    {
                        get;
                        set;
                    }
                    public string NameOfDonee
                    {
                        get;
                        set;
                    }
                    public AddressdetailJson AddressDetail
                    {
                        get;
                        set;
                    }
                    public string DoneePAN
                    {
                        get;
                        set;
                    }
                    public long DonationAmtCash
                    {
                        get;
                        set;
                    }
                    public string DonationAmtCashDate
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Written when DonationAmtCash is any non-zero value and omitted when it is
                    /// exactly 0. Example: cash 5000 with the date unset writes
                    /// "DonationAmtCashDate": null; cash 0 with a date set omits the date.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (DonationAmtCash == 0)
                            return false;
                        return true;
                    }

                    public long DonationAmtOtherMode
                    {
                        get;
                        set;
                    }
                    public long DonationAmt
                    {
                        get;
                        set;
                    }
                    public long EligibleDonationAmt
                    {
                        get;
                        set;
                    }
                }

                public long TotalDonationAmtCash80GGA
                {
                    get;
                    set;
                }
                public long TotalDonationAmtOtherMode80GGA
                {
                    get;
                    set;
                }
                public long TotalDonationsUs80GGA
                {
                    get;
                    set;
                }
                public long TotalEligibleDonationAmt80GGA
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// Holds the single 80D detail block, written as null when unset.
            /// </summary>
            public class Schedule80dJSon
            {
                public Sec80dselffamsrctznhealthJSon Sec80DSelfFamSrCtznHealth
                {
                    get;
                    set;
                }

                /// <summary>
                /// Health deduction details. The two senior-citizen flags are strings always
                /// written, even when null, and every amount is a long written even when 0;
                /// EligibleAmountOfDedn is stored, not computed from the other amounts.
                /// </summary>
                public class Sec80dselffamsrctznhealthJSon
                {
                    public string SeniorCitizenFlag
                    {
                        get;
                        set;
                    }
                    public long SelfAndFamily
                    {
                        get;
                        set;
                    }
                    public long HealthInsPremSlfFam
                    {
                        get;
                        set;
                    }
                    public long PrevHlthChckUpSlfFam
                    {
                        get;
                        set;
                    }
                    public long SelfAndFamilySeniorCitizen
                    {
                        get;
                        set;
                    }
                    public long HlthInsPremSlfFamSrCtzn
                    {
                        get;
                        set;
                    }
                    public long PrevHlthChckUpSlfFamSrCtzn
                    {
                        get;
                        set;
                    }
                    public long MedicalExpSlfFamSrCtzn
                    {
                        get;
                        set;
                    }
                    public string ParentsSeniorCitizenFlag
                    {
                        get;
                        set;
                    }
                    public long Parents
                    {
                        get;
                        set;
                    }
                    public long HlthInsPremParents
                    {
                        get;
                        set;
                    }
                    public long PrevHlthChckUpParents
                    {
                        get;
                        set;
                    }
                    public long ParentsSeniorCitizen
                    {
                        get;
                        set;
                    }
                    public long HlthInsPremParentsSrCtzn
                    {
                        get;
                        set;
                    }
                    public long PrevHlthChckUpParentsSrCtzn
                    {
                        get;
                        set;
                    }
                    public long MedicalExpParentsSrCtzn
                    {
                        get;
                        set;
                    }
                    public long EligibleAmountOfDedn
                    {
                        get;
                        set;
                    }
                }
            }
            /// <summary>
            /// Salary TDS rows plus their total. The list has no Ignore attribute, so an assigned
            /// schedule with a null list writes null; TotalTDSonSalaries is not summed from the
            /// rows.
            /// </summary>
            public class TdsonsalariesJSon
            {
                public List<TdsonsalaryJson> TDSonSalary
                {
                    get;
                    set;
                }
                /// <summary>
                /// One employer row that reuses EmployerordeductororcollectdetlJson; both amounts
                /// are always written.
                /// </summary>
                public class TdsonsalaryJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl
                    {
                        get;
                        set;
                    }
                    public long IncChrgSal
                    {
                        get;
                        set;
                    }
                    public long TotalTDSSal
                    {
                        get;
                        set;
                    }
                }

                public long TotalTDSonSalaries
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// Non-salary TDS rows and their total, with the same null and summing behaviour as the
            /// salary schedule.
            /// </summary>
            public class TdsonoththansalsJSon
            {
                public List<TdsonoththansalJson> TDSonOthThanSal
                {
                    get;
                    set;
                }
                /// <summary>
                /// Row with DeductedYr as a free string and three amounts written even when 0;
                /// ClaimOutOfTotTDSOnAmtPaid is not checked against TotTDSOnAmtPaid.
                /// </summary>
                public class TdsonoththansalJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl
                    {
                        get;
                        set;
                    }
                    public long AmtForTaxDeduct
                    {
                        get;
                        set;
                    }
                    public string DeductedYr
                    {
                        get;
                        set;
                    }
                    public long TotTDSOnAmtPaid
                    {
                        get;
                        set;
                    }
                    public long ClaimOutOfTotTDSOnAmtPaid
                    {
                        get;
                        set;
                    }
                }
                public long TotalTDSonOthThanSals
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// TDS3 schedule; its total is declared before the list, so it is normally emitted
            /// first. The list has no Ignore attribute.
            /// </summary>
            public class Scheduletds3dtlsJSon
            {
                public long TotalTDS3Details
                {
                    get;
                    set;
                }
                public List<Tds3detailsJson> TDS3Details
                {
                    get;
                    set;
                }
                /// <summary>
                /// One tenant row. PAN and name strings are always written, the Aadhaar field only
                /// when it holds text, and the amounts as longs even when 0.
                /// </summary>
                public class Tds3detailsJson
                {
                    public string PANofTenant
                    {
                        get;
                        set;
                    }
                    public string AadhaarofTenant
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Drops the tenant Aadhaar when null or empty, independent of PANofTenant.
                    /// </summary>
                    public bool ShouldSerializeAadhaarofTenant()
                    {
                        if (string.IsNullOrEmpty(AadhaarofTenant))
                            return false;
                        return true;
                    }
                    public string NameOfTenant
                    {
                        get;
                        set;
                    }
                    public long GrsRcptToTaxDeduct
                    {
                        get;
                        set;
                    }
                    public string DeductedYr
                    {
                        get;
                        set;
                    }
                    public long TDSDeducted
                    {
                        get;
                        set;
                    }
                    public long TDSClaimed
                    {
                        get;
                        set;
                    }
                }
            }
            /// <summary>
            /// TCS schedule with its total declared ahead of the list; TotalSchTCS is not derived
            /// from the rows.
            /// </summary>
            public class ScheduletcsJSon
            {
                public long TotalSchTCS
                {
                    get;
                    set;
                }
                public List<TCSJson> TCS
                {
                    get;
                    set;
                }
                /// <summary>
                /// One collector row reusing the shared deductor type; CollectedYr is a free string
                /// and the three amounts are always written.
                /// </summary>
                public class TCSJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl
                    {
                        get;
                        set;
                    }
                    public long AmtTaxCollected
                    {
                        get;
                        set;
                    }
                    public string CollectedYr
                    {
                        get;
                        set;
                    }
                    public long TotalTCS
                    {
                        get;
                        set;
                    }
                    public long AmtTCSClaimedThisYear
                    {
                        get;
                        set;
                    }
                }
            }
            /// <summary>
            /// Tax payment rows plus their total; the list has no Ignore attribute, and
            /// TotalTaxPayments is not summed from the rows.
            /// </summary>
            public class TaxpaymentsJSon
            {
                public List<TaxpaymentJson> TaxPayment
                {
                    get;
                    set;
                }
                /// <summary>
                /// Payment row resembling ITTaxPaymentsJson but with a PaymentType string and no
                /// slno; the two types are separate and values are not shared between them.
                /// </summary>
                public class TaxpaymentJson
                {
                    public string PaymentType
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Drops PaymentType when null or empty, so rows without a type serialize with
                    /// only the four remaining fields.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType))
                            return false;
                        return true;
                    }
                    public string BSRCode
                    {
                        get;
                        set;
                    }
                    public string DateDep
                    {
                        get;
                        set;
                    }
                    public long SrlNoOfChaln
                    {
                        get;
                        set;
                    }
                    public long Amt
                    {
                        get;
                        set;
                    }
                }

                public long TotalTaxPayments
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// Verification details. Declaration is written as null when unset; Capacity and Place
            /// are strings written even when null.
            /// </summary>
            public class VerificationJSon
            {
                public DeclarationJson Declaration
                {
                    get;
                    set;
                }
                /// <summary>
                /// Three strings with no rules; each appears as null when unset.
                /// </summary>
                public class DeclarationJson
                {
                    public string AssesseeVerName
                    {
                        get;
                        set;
                    }
                    public string FatherName
                    {
                        get;
                        set;
                    }
                    public string AssesseeVerPAN
                    {
                        get;
                        set;
                    }
                }

                public string Capacity
                {
                    get;
                    set;
                }
                public string Place
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// Preparer details, emitted only when the parent's Ignore attribute lets them through;
            /// ReImbFrmGov is a long written even when 0.
            /// </summary>
            public class TaxreturnpreparerJSon
            {
                public string IdentificationNoOfTRP
                {
                    get;
                    set;
                }
                public string NameOfTRP
                {
                    get;
                    set;
                }
                public long ReImbFrmGov
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// Address shape reused by the 80G donee rows and the 80GGA rows. PinCode is long here,
            /// whereas AddressJon uses int, so a value is converted when copied between the two
            /// address types.
            /// </summary>
            public class AddressdetailJson
            {
                public string AddrDetail
                {
                    get;
                    set;
                }
                public string CityOrTownOrDistrict
                {
                    get;
                    set;
                }
                public string StateCode
                {
                    get;
                    set;
                }
                public long PinCode
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// Identification pair shared by the salary TDS, non-salary TDS and TCS rows; changing
            /// it changes all three schedules' output, and both strings are written as null when
            /// unset.
            /// </summary>
            public class EmployerordeductororcollectdetlJson
            {
                public string TAN
                {
                    get;
                    set;
                }
                public string EmployerOrDeductorOrCollecterName
                {
                    get;
                    set;
                }
            }
        }
    }
}

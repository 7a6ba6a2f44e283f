/*
 * Defines the object graph that Newtonsoft.Json writes out as, or reads back from, a nested return
 * document. The root holds ITR, which holds ITR4, which has one property per section of the form,
 * and ITR4Json reaches most of its section types as ITRJson.X siblings. Almost every class is a
 * bag of auto-properties, and output shape is controlled in two ways. NullValueHandling.Ignore
 * drops a value or whole section when it is null, and each ShouldSerializeX method is matched by
 * the serializer to property X by name and decides at write time whether X appears. Some of these
 * methods read sibling properties, so every related value must be set before serializing, and none
 * of the methods affects reading JSON back in.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    /// <summary>
    /// Root wrapper, so the output starts with a single ITR key. It sets no null handling of its
    /// own, so a null ITR is written or dropped according to the caller's serializer settings.
    /// </summary>
    public class ITR4U_23MainJson
    {
        public ITRJson ITR { get; set; }
        /// <summary>
        /// Holds the ITR4 section and also declares the section types that ITR4Json refers to, such
        /// as creation info, personal info, filing status and the schedules. Those types are
        /// therefore nested in ITRJson next to ITR4Json, not inside it, and are shared wherever the
        /// same shape recurs.
        /// </summary>
        public class ITRJson
        {
            public ITR4Json ITR4 { get; set; }
            /// <summary>
            /// Properties with NullValueHandling.Ignore are optional sections that disappear when
            /// left null. The unmarked ones are CreationInfo, Form_ITR4, PersonalInfo,
            /// FilingStatus, IncomeDeductions, TaxComputation, TaxPaid, Refund, PartB_ATI,
            /// Verification and ScheduleBP, and these are written as JSON null when unset unless
            /// the serializer settings ignore nulls globally.
            /// </summary>
            public class ITR4Json
            {
                public ITRJson.CreationinfoJson CreationInfo { get; set; }
                public ITRJson.Form_ITR4JSON Form_ITR4 { get; set; }
                public ITRJson.PersonalinfoJson PersonalInfo { get; set; }
                public ITRJson.FilingstatusJson FilingStatus { get; set; }
                /// <summary>
                /// Leaving this null removes the whole block from the output, together with every
                /// nested flag and list, so callers that do not file this kind of return need not
                /// build any of it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PartA_139_8AJson PartA_139_8A { get; set; }
                /// <summary>
                /// Fields without a hook, such as PAN, Name, AssessmentYear, LaidOutIn_139_8A and
                /// UpdatedReturnDuringPeriod, are written whenever this block is present. Only a
                /// few members are suppressed when empty.
                /// </summary>
                public class PartA_139_8AJson
                {
                    public string PAN { get; set; }
                    public string Name { get; set; }
                    public string AadhaarCardNo { get; set; }
                    /// <summary>
                    /// The serializer calls this before writing AadhaarCardNo. Both null and ""
                    /// return false, so the key is left out instead of appearing as null or an
                    /// empty string. Any other text, including whitespace, is written.
                    /// </summary>
                    public bool ShouldSerializeAadhaarCardNo()
                    {
                        if (string.IsNullOrEmpty(AadhaarCardNo))
                            return false;
                        else
                            return true;
                    }
                    public string AadhaarEnrolmentId { get; set; }
                    /// <summary>
                    /// Applies the same emptiness rule to the enrolment ID independently, so either
                    /// identifier can be filled while the unused one is left out of the output.
                    /// </summary>
                    public bool ShouldSerializeAadhaarEnrolmentId()
                    {
                        if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                            return false;
                        else
                            return true;
                    }
                    public string AssessmentYear { get; set; }
                    /// <summary>
                    /// PreviouslyFiledForThisAY has no ShouldSerialize method of its own, so it is
                    /// written on every pass, as null when unset under the default null setting.
                    /// </summary>
                    public string PreviouslyFiledForThisAY { get; set; }
                    /// <summary>
                    /// Bound by name to PreviouslyFiledForThisAY_139_8A declared just below, not to
                    /// the property above. The serializer pairs ShouldSerialize with the exact
                    /// property name, so where the method sits in the class does not matter.
                    /// Renaming either side breaks the pairing without any error, and the property
                    /// is then written unconditionally.
                    /// </summary>
                    public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                    {
                        if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                            return false;
                        else
                            return true;
                    }
                    public string PreviouslyFiledForThisAY_139_8A { get; set; }
                    /// <summary>
                    /// Optional details block that is omitted entirely when null. Inside it only
                    /// ITRForm has an emptiness check, so AcknowledgementNo and OrigRetFiledDate
                    /// are written whenever the block itself is, even if they are null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Applicable_139_8AJson Applicable_139_8A { get; set; }
                    public class Applicable_139_8AJson
                    {
                        public string ITRForm { get; set; }
                        public bool ShouldSerializeITRForm()
                        {
                            if (string.IsNullOrEmpty(ITRForm))
                                return false;
                            else
                                return true;
                        }
                        public string AcknowledgementNo { get; set; }
                        public string OrigRetFiledDate { get; set; }
                    }
                    public string LaidOutIn_139_8A { get; set; }
                    /// <summary>
                    /// Like LaidOutIn_139_8A above, this has neither a hook nor a null attribute,
                    /// so it is written even when the updating-income block below is absent.
                    /// </summary>
                    public string ITRFormUpdatingInc { get; set; }

                    /// <summary>
                    /// Optional block. Inside it the reasons list carries no null attribute, so a
                    /// present block with a null list writes ReasonsForUpdatingIncDtls as null,
                    /// while an empty list writes [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UpdatingIncJson UpdatingInc { get; set; }
                    public class UpdatingIncJson
                    {
                        /// <summary>
                        /// Each reason is wrapped in its own object, so two reasons serialize as
                        /// [{"ReasonsForUpdatingIncome":a},{"ReasonsForUpdatingIncome":b}] rather
                        /// than as a bare string array.
                        /// </summary>
                        public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                        public class ReasonsForUpdatingIncDtlsJson
                        {
                            public string ReasonsForUpdatingIncome { get; set; }
                        }
                        public string DateofNotice { get; set; }
                        /// <summary>
                        /// DateofNotice and DIN are checked separately, so a block with a DIN but
                        /// no date writes only DIN. Both are left out when null or "".
                        /// </summary>
                        public bool ShouldSerializeDateofNotice()
                        {
                            if (string.IsNullOrEmpty(DateofNotice))
                                return false;
                            else
                                return true;
                        }
                        public string DIN { get; set; }
                        public bool ShouldSerializeDIN()
                        {
                            if (string.IsNullOrEmpty(DIN))
                                return false;
                            else
                                return true;
                        }
                    }
                    public string UpdatedReturnDuringPeriod { get; set; }
                    /// <summary>
                    /// This attribute applies to RetrntoRedCarriedFL two lines down, because the
                    /// blank line in between does not detach it. A null value drops the whole
                    /// carried-forward block.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }
                    public class RetrntoRedCarriedFLJson
                    {
                        /// <summary>
                        /// Written whenever the enclosing block exists. UDYear and its list are
                        /// separately optional, so the flag can be sent without any year rows.
                        /// </summary>
                        public string UnabsorbedDepreciation { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UDYearJson UDYear { get; set; }
                        public class UDYearJson
                        {
                            /// <summary>
                            /// Only null is dropped. A list that has been created but holds no rows
                            /// is not null, so it serializes as [].
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                            public class UnabsorbedDepreciationYearDtlsJson
                            {
                                public string UnabsorbedDepreciationYear { get; set; }
                                public string ReturnFiledEffectFlg { get; set; }
                                /// <summary>
                                /// ReturnFiledEffectFlg is omitted when null or "".
                                /// UnabsorbedDepreciationYear and ReturnType in the same row have
                                /// no hook and are always written.
                                /// </summary>
                                public bool ShouldSerializeReturnFiledEffectFlg()
                                {
                                    if (string.IsNullOrEmpty(ReturnFiledEffectFlg))
                                        return false;
                                    else
                                        return true;
                                }
                                public string ReturnType { get; set; }
                            }
                        }
                    }
                }
                /// <summary>
                /// Computation block nested inside ITR4Json but written under the key PartB-ATI.
                /// Its amounts are long with no hooks, so zeros are written as 0 rather than
                /// omitted. No property derives one value from another, so HeadOfInc.Total,
                /// NetPayable and the other aggregates hold exactly what the caller stored.
                /// </summary>
                public class PartB_ATIJson
                {
                    public HeadOfIncJson HeadOfInc { get; set; }
                    public class HeadOfIncJson
                    {
                        public long Salaries { get; set; }
                        public long IncomeFromHP { get; set; }
                        public long IncomeFromBP { get; set; }
                        public long IncomeFromCG { get; set; }
                        public long IncomeFromOS { get; set; }
                        public long Total { get; set; }
                    }
                    public long LatestTotInc { get; set; }
                    public long UpdatedTotInc { get; set; }
                    public long AmtPayable { get; set; }
                    public long AmtRefundable { get; set; }
                    public long LastAmtPayable { get; set; }
                    public long Refund { get; set; }
                    public long TotRefund { get; set; }
                    public long FeeIncUS234F { get; set; }
                    public long RegAssessementTAX { get; set; }
                    public long AggrLiabilityRefund { get; set; }
                    public long AggrLiabilityNoRefund { get; set; }
                    public long AddtnlIncTax { get; set; }
                    public long NetPayable { get; set; }
                    public long TaxUS140B { get; set; }
                    public long TaxDue10_11 { get; set; }
                    /// <summary>
                    /// Optional. ScheduleIT1 and ScheduleIT2 below are independent of each other,
                    /// so either, both or neither may appear.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleIT1Json ScheduleIT1 { get; set; }
                    /// <summary>
                    /// ScheduleIT1Json and ScheduleIT2Json have the same shape. They differ only in
                    /// the wrapper property TaxPayment1 versus TaxPayment2, and that property name
                    /// becomes the JSON key. Each Total is stored as given and is not summed from
                    /// the list.
                    /// </summary>
                    public class ScheduleIT1Json
                    {
                        public TaxPayment1Json TaxPayment1 { get; set; }
                        public class TaxPayment1Json
                        {
                            public List<ITTaxPaymentsJson> ITTaxPayments { get; set; }

                        }
                        public long Total { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleIT2Json ScheduleIT2 { get; set; }
                    public class ScheduleIT2Json
                    {
                        public TaxPayment2Json TaxPayment2 { get; set; }
                        public class TaxPayment2Json
                        {
                            public List<ITTaxPaymentsJson> ITTaxPayments { get; set; }
                        }
                        public long Total { get; set; }
                    }
                    /// <summary>
                    /// Row type shared by both payment schedules, so a change here alters both
                    /// outputs. JSON keys follow the property names exactly, including the
                    /// lower-case slno, unless a contract resolver in the serializer settings
                    /// renames them.
                    /// </summary>
                    public class ITTaxPaymentsJson
                    {
                        public long slno { get; set; }
                        public string BSRCode { get; set; }
                        public string DateDep { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amt { get; set; }
                    }
                    /// <summary>
                    /// Written even when 0, like every other amount in this block.
                    /// </summary>
                    public long ReleifUS89 { get; set; }
                }
                public IncomedeductionsJson IncomeDeductions { get; set; }
                public TaxcomputationJson TaxComputation { get; set; }
                public TaxpaidJson TaxPaid { get; set; }
                public RefundJson Refund { get; set; }
                /// <summary>
                /// A C# identifier cannot contain a hyphen, so JsonProperty maps PartB_ATI to the
                /// key "PartB-ATI" for both writing and reading. Without it the key would be
                /// "PartB_ATI" and incoming "PartB-ATI" data would not bind. There is no null
                /// attribute here, so a null block is written as null.
                /// </summary>
                [JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                /// <summary>
                /// The schedules from here down that carry NullValueHandling.Ignore are left out
                /// when the caller never creates them. Verification and ScheduleBP have no such
                /// attribute and always produce a key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80gJson Schedule80G { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80dJson Schedule80D { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxexmpintincdtlsJson TaxExmpIntIncDtls { get; set; }
                public VerificationJson Verification { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }

                /// <summary>
                /// Not marked optional, so an ITR4 object without business details still writes
                /// "ScheduleBP": null under default settings.
                /// </summary>
                public SchedulebpJson ScheduleBP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleitJson ScheduleIT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduletcsJson ScheduleTCS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TdsonsalariesJson TDSonSalaries { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TdsonoththansalsJson TDSonOthThanSals { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Scheduletds3dtlsJson ScheduleTDS3Dtls { get; set; }
            }
            /// <summary>
            /// Creation metadata. It has no hooks, so every field is written, and Digest is carried
            /// as the caller sets it.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// The property initializer runs at construction. A new object serialized without
                /// setting IntermediaryCity therefore outputs "Delhi", and when reading JSON the
                /// value stays "Delhi" unless the input carries this key.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }
            public class Form_ITR4JSON
            {
                public string FormName { get; set; }
                public string AssessmentYear { get; set; }
                public string Description { get; set; }
                /// <summary>
                /// FormVer and SchemaVer are both preset to "Ver1.0" in the same way, and they stay
                /// at that value unless the caller or the incoming JSON replaces it.
                /// </summary>
                public string FormVer { get; set; } = "Ver1.0";
                public string SchemaVer { get; set; } = "Ver1.0";
            }
            /// <summary>
            /// AssesseeName and Address have no null attribute, so they are written as null when
            /// unset. DOB, PAN, EmployerCategory and Status are plain strings written on every
            /// pass.
            /// </summary>
            public class PersonalinfoJson
            {
                public AssesseenameJSON AssesseeName { get; set; }
                public AddressJSON Address { get; set; }
                public string PAN { get; set; }
                public string DOB { get; set; }
                public string EmployerCategory { get; set; }
                public string Status { get; set; }
                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Same emptiness rule as in the Part A block. The two Aadhaar hooks are separate
                /// methods, so changing one leaves the other unchanged.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    else
                        return true;
                }
                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// All three name parts are written even when null, so an absent middle name
                /// appears as "MiddleName": null under default settings.
                /// </summary>
                public class AssesseenameJSON
                {
                    public string FirstName { get; set; }
                    public string MiddleName { get; set; }
                    public string SurNameOrOrgName { get; set; }
                }
                /// <summary>
                /// Address lines are filtered twice. Empty values are dropped, and a non-empty
                /// value is written only if Shared.IsValidText accepts it, so a rejected line
                /// disappears from the output without raising an error. CityOrTownOrDistrict and
                /// StateCode skip both checks and are always written.
                /// </summary>
                public class AddressJSON
                {
                    public string ResidenceNo { get; set; }
                    public bool ShouldSerializeResidenceNo()
                    {
                        // The emptiness test comes first, so Shared.IsValidText is only ever
                        // called with a non-empty string. Both rejection paths return false and
                        // leave no ResidenceNo key at all.
                        if (string.IsNullOrEmpty(ResidenceNo))
                            return false;
                        else if (Shared.IsValidText(ResidenceNo))
                            return true;
                        else
                            return false;
                    }
                    public string ResidenceName { get; set; }
                    /// <summary>
                    /// ResidenceName uses the same two-step test, so a filled-in value can still be
                    /// left out if Shared.IsValidText returns false for it.
                    /// </summary>
                    public bool ShouldSerializeResidenceName()
                    {
                        if (string.IsNullOrEmpty(ResidenceName))
                            return false;
                        else if (Shared.IsValidText(ResidenceName))
                            return true;
                        else
                            return false;
                    }
                    public string RoadOrStreet { get; set; }
                    /// <summary>
                    /// RoadOrStreet is checked in the same order: emptiness first, then
                    /// Shared.IsValidText.
                    /// </summary>
                    public bool ShouldSerializeRoadOrStreet()
                    {
                        if (string.IsNullOrEmpty(RoadOrStreet))
                            return false;
                        else if (Shared.IsValidText(RoadOrStreet))
                            return true;
                        else
                            return false;
                    }
                    public string LocalityOrArea { get; set; }
                    /// <summary>
                    /// LocalityOrArea follows the same pattern. Its result does not depend on the
                    /// other address lines.
                    /// </summary>
                    public bool ShouldSerializeLocalityOrArea()
                    {
                        if (string.IsNullOrEmpty(LocalityOrArea))
                            return false;
                        else if (Shared.IsValidText(LocalityOrArea))
                            return true;
                        else
                            return false;
                    }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// CountryCode is dropped when null or "". It is not passed through
                    /// Shared.IsValidText.
                    /// </summary>
                    public bool ShouldSerializeCountryCode()
                    {
                        if (string.IsNullOrEmpty(CountryCode))
                            return false;
                        else
                            return true;
                    }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// PinCode is a long, so 0 stands for absent and is left out. Any other number,
                    /// including a negative one, is written. ZipCode below is judged by its own
                    /// string emptiness, so each of the two can appear on its own or together.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode == 0)
                            return false;
                        else
                            return true;
                    }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Optional phone block. When present, STDcode is a long with no hook, so it is
                    /// written even as 0.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PhoneJson Phone { get; set; }
                    public class PhoneJson
                    {
                        public long STDcode { get; set; }
                        public string PhoneNo { get; set; }
                        public bool ShouldSerializePhoneNo()
                        {
                            // Only the exact empty string suppresses PhoneNo. A null value returns
                            // true here, so it is written as null under default settings, unlike
                            // the IsNullOrEmpty checks used elsewhere.
                            if (PhoneNo == "")
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// CountryCodeMobile and MobileNo have no hook and are written even when 0.
                    /// Only the secondary pair below treats 0 as absent.
                    /// </summary>
                    public long CountryCodeMobile { get; set; }
                    public long MobileNo { get; set; }
                    public long CountryCodeMobileNoSec { get; set; }
                    /// <summary>
                    /// The secondary country code and number are checked independently. For
                    /// example, CountryCodeMobileNoSec = 0 with MobileNoSec = 12345 writes
                    /// MobileNoSec alone.
                    /// </summary>
                    public bool ShouldSerializeCountryCodeMobileNoSec()
                    {
                        if (CountryCodeMobileNoSec == 0)
                            return false;
                        else
                            return true;
                    }
                    public long MobileNoSec { get; set; }
                    public bool ShouldSerializeMobileNoSec()
                    {
                        if (MobileNoSec == 0)
                            return false;
                        else
                            return true;
                    }
                    public string EmailAddress { get; set; }
                    /// <summary>
                    /// The attribute removes only null, and the method also returns false for null
                    /// and "", so in practice the method decides. A value made only of spaces is
                    /// still written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string EmailAddressSec { get; set; }
                    public bool ShouldSerializeEmailAddressSec()
                    {
                        if (string.IsNullOrEmpty(EmailAddressSec))
                            return false;
                        else
                            return true;
                    }
                }
            }
            /// <summary>
            /// Mixes fields that are always written, such as ReturnFileSec, NewTaxRegime,
            /// OptingNewTaxRegime and SeventhProvisio139, with fields gated on their own emptiness
            /// or on sibling values. The SeventhProvisio139 group reads other properties during
            /// serialization, so those values must be final before the object is written.
            /// </summary>
            public class FilingstatusJson
            {
                /// <summary>
                /// Optional representative block. It is independent of AsseseeRepFlg further down,
                /// which has its own null rule.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AssesseeRepJson AssesseeRep { get; set; }
                public long ReturnFileSec { get; set; }
                public string NewTaxRegime { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NewTaxRegimeDtlsJson NewTaxRegimeDtls { get; set; }
                /// <summary>
                /// Written only when NewTaxRegimeDtls is non-null. Its Form10IEDtls has no null
                /// attribute, so it appears as null when unset. The Form10IEDtlsJson nested here
                /// and the one in OptedOutNewTaxRegimeDtlsJson are separate types with the same
                /// shape and cannot be assigned to each other.
                /// </summary>
                public class NewTaxRegimeDtlsJson
                {
                    public string AssessmentYear { get; set; }
                    public bool ShouldSerializeAssessmentYear()
                    {
                        if (string.IsNullOrEmpty(AssessmentYear))
                            return false;
                        else
                            return true;
                    }
                    public Form10IEDtlsJson Form10IEDtls { get; set; }
                    public class Form10IEDtlsJson
                    {
                        public string Form10IEDate { get; set; }
                        public long Form10IEAckNo { get; set; }
                    }
                }
                public string OptedOutNewTaxRegime { get; set; }
                /// <summary>
                /// OptedOutNewTaxRegime is dropped when null or "". The opted-out details block
                /// below is governed only by its own null attribute, not by this value.
                /// </summary>
                public bool ShouldSerializeOptedOutNewTaxRegime()
                {
                    if (string.IsNullOrEmpty(OptedOutNewTaxRegime))
                        return false;
                    else
                        return true;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public OptedOutNewTaxRegimeDtlsJson OptedOutNewTaxRegimeDtls { get; set; }
                public class OptedOutNewTaxRegimeDtlsJson
                {
                    /// <summary>
                    /// Unlike NewTaxRegimeDtls, this AssessmentYear has no emptiness hook and is
                    /// written whenever the block is present.
                    /// </summary>
                    public string AssessmentYear { get; set; }
                    public Form10IEDtlsJson Form10IEDtls { get; set; }
                    public class Form10IEDtlsJson
                    {
                        public string Form10IEDate { get; set; }
                        public long Form10IEAckNo { get; set; }
                    }
                }

                /// <summary>
                /// OptingNewTaxRegime is a long written even when 0. Form10IEDate and Form10IEAckNo
                /// at this level are separate from the copies inside the two details blocks, and
                /// they are dropped when "" or null and when 0 respectively.
                /// </summary>
                public long OptingNewTaxRegime { get; set; }
                public string Form10IEDate { get; set; }
                public bool ShouldSerializeForm10IEDate()
                {
                    if (string.IsNullOrEmpty(Form10IEDate))
                        return false;
                    else
                        return true;
                }
                public long Form10IEAckNo { get; set; }
                public bool ShouldSerializeForm10IEAckNo()
                {
                    if (Form10IEAckNo == 0)
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Master switch for the group below, and it is always written itself. Only the
                /// exact string "N" suppresses its dependants. "Y", null, "" and lower-case "n" all
                /// count as not "N", so the dependants then fall back to their own checks.
                /// </summary>
                public string SeventhProvisio139 { get; set; }
                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                /// <summary>
                /// When the switch is not "N" the flag is written even if null. The check reads
                /// SeventhProvisio139, not this flag's own value.
                /// </summary>
                public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }

                public long AmtSeventhProvisio139i { get; set; }
                /// <summary>
                /// Trace: switch "N" gives false at any amount. Switch "Y", amount 0, flag "N"
                /// gives false and the key is omitted. Switch "Y", amount 0, flag "Y" gives true,
                /// written as 0. Switch "Y", amount 250000, flag "N" gives true through the
                /// positive-amount branch. A negative amount with a flag other than "Y" is omitted.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139i()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else if (AmtSeventhProvisio139i > 0)
                        return true;
                    else if (DepAmtAggAmtExcd1CrPrYrFlg == "Y")
                        return true;
                    else
                        return false;
                }
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                /// <summary>
                /// Same switch-only rule as the first flag: written, possibly as null, unless
                /// SeventhProvisio139 is exactly "N".
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                public long AmtSeventhProvisio139ii { get; set; }
                /// <summary>
                /// Unlike clause (i), the amount is never consulted. Switch "Y", flag "N", amount
                /// 300000 gives an omitted key, while flag "Y", amount 0 writes 0. The result
                /// depends only on IncrExpAggAmt2LkTrvFrgnCntryFlg being exactly "Y".
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y")
                        return true;
                    else
                        return false;
                }
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                public long AmtSeventhProvisio139iii { get; set; }
                /// <summary>
                /// Same shape as clause (ii), but keyed on IncrExpAggAmt1LkElctrctyPrYrFlg, so a
                /// positive amount with that flag not "Y" is left out.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y")
                        return true;
                    else
                        return false;
                }
                public string clauseiv7provisio139i { get; set; }
                /// <summary>
                /// The text field follows the switch. The details list below is not tied to the
                /// switch and is dropped only when null, so rows set while SeventhProvisio139 is
                /// "N" are still written.
                /// </summary>
                public bool ShouldSerializeclauseiv7provisio139i()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public long clauseiv7provisio139iAmount { get; set; }
                }

                public string ReceiptNo { get; set; }
                /// <summary>
                /// ReceiptNo, NoticeNo, OrigRetFiledDate and NoticeDateUnderSec are each dropped on
                /// their own when null or "". No hook links one to another.
                /// </summary>
                public bool ShouldSerializeReceiptNo()
                {
                    if (string.IsNullOrEmpty(ReceiptNo))
                        return false;
                    else
                        return true;
                }
                public string NoticeNo { get; set; }
                public bool ShouldSerializeNoticeNo()
                {
                    if (string.IsNullOrEmpty(NoticeNo))
                        return false;
                    else
                        return true;
                }
                public string OrigRetFiledDate { get; set; }
                public bool ShouldSerializeOrigRetFiledDate()
                {
                    if (string.IsNullOrEmpty(OrigRetFiledDate))
                        return false;
                    else
                        return true;
                }
                public string NoticeDateUnderSec { get; set; }
                public bool ShouldSerializeNoticeDateUnderSec()
                {
                    if (string.IsNullOrEmpty(NoticeDateUnderSec))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dropped only when null. An empty string is written as "".
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string AsseseeRepFlg { get; set; }
            }

            /// <summary>
            /// Only RepAadhaar is optional. The name, capacity, address and PAN are written
            /// whenever the representative block exists.
            /// </summary>
            public class AssesseeRepJson
            {
                public string RepName { get; set; }
                public string RepCapacity { get; set; }
                public string RepAddress { get; set; }
                public string RepPAN { get; set; }
                public string RepAadhaar { get; set; }
                public bool ShouldSerializeRepAadhaar()
                {
                    if (string.IsNullOrEmpty(RepAadhaar))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// Income and deduction figures. Amounts are long and written even when 0. Nothing in
            /// this class adds them up, so GrossTotIncome, TotalIncome and the deduction totals are
            /// stored exactly as set.
            /// </summary>
            public class IncomedeductionsJson
            {
                public long IncomeFromBusinessProf { get; set; }
                public long GrossSalary { get; set; }
                public long Salary { get; set; }
                public long PerquisitesValue { get; set; }
                public long ProfitsInSalary { get; set; }
                public long IncomeNotified89A { get; set; }
                /// <summary>
                /// Optional list of country-wise amounts, left out when null. IncomeNotified89A and
                /// IncomeNotifiedOther89A beside it are plain longs that are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                public class IncomeNotified89ATypeJson
                {
                    public string NOT89ACountrycode { get; set; }
                    public long NOT89AAmount { get; set; }
                }
                public long IncomeNotifiedOther89A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Allwncexemptus10Json AllwncExemptUs10 { get; set; }
                /// <summary>
                /// The whole exemption block is optional. Inside it the detail list has no null
                /// attribute, and TotalAllwncExemptUs10 is stored, not summed from the rows.
                /// </summary>
                public class Allwncexemptus10Json
                {
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            // Tied to the sibling SalNatureDesc, not to its own value. When
                            // SalNatureDesc is exactly "OTH" the text is written even if null or
                            // empty. For any other code, including "oth" or null, it is omitted
                            // even when filled in.
                            if (SalNatureDesc != "OTH")
                                return false;
                            else
                                return true;
                        }
                        public long SalOthAmount { get; set; }
                    }
                    public long TotalAllwncExemptUs10 { get; set; }
                }
                public long Increliefus89A { get; set; }
                public long NetSalary { get; set; }
                public long DeductionUs16 { get; set; }
                public long DeductionUs16ia { get; set; }
                public long EntertainmntalwncUs16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long IncomeFromSal { get; set; }
                public string TypeOfHP { get; set; }
                /// <summary>
                /// Written when it has text, or when it is empty but GrossRentReceived or
                /// InterestPayable is non-zero. For example, TypeOfHP null with GrossRentReceived
                /// 120000 writes "TypeOfHP": null. Empty with both amounts 0 drops the key, and
                /// negative amounts also count as non-zero.
                /// </summary>
                public bool ShouldSerializeTypeOfHP()
                {
                    if (!string.IsNullOrEmpty(TypeOfHP))
                        return true;
                    else if (GrossRentReceived != 0 || InterestPayable != 0)
                        return true;
                    else
                        return false;
                }
                public long GrossRentReceived { get; set; }
                public long TaxPaidlocalAuth { get; set; }
                public long AnnualValue { get; set; }
                public long AnnualValue30Percent { get; set; }
                public long InterestPayable { get; set; }
                public long ArrearsUnrealizedRentRcvd { get; set; }
                public long TotalIncomeOfHP { get; set; }
                public long IncomeOthSrc { get; set; }
                /// <summary>
                /// Optional other-sources block. Each row may carry its own optional country list
                /// and dividend and date-range breakdowns.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }
                public class OthersincJson
                {
                    public List<OthersIncDtlsOthSrctype> OthersIncDtlsOthSrc { get; set; }
                    public class OthersIncDtlsOthSrctype
                    {
                        public string OthSrcNatureDesc { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NOT89AJson> NOT89A { get; set; }
                        public class NOT89AJson
                        {
                            public string NOT89ACountrycode { get; set; }
                            public long NOT89AAmount { get; set; }
                        }
                        public string OthSrcOthNatOfInc { get; set; }
                        public bool ShouldSerializeOthSrcOthNatOfInc()
                        {
                            // Same rule as SalOthNatOfInc: only when OthSrcNatureDesc is exactly
                            // "OTH" is the free text written, and it is omitted otherwise whatever
                            // it holds.
                            if (OthSrcNatureDesc != "OTH")
                                return false;
                            else
                                return true;
                        }
                        public long OthSrcOthAmount { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }
                        public class DividendIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }

                            public class DaterangeJSon
                            {
                                public long Upto15Of6 { get; set; }
                                public long Upto15Of9 { get; set; }
                                public long Up16Of9To15Of12 { get; set; }
                                public long Up16Of12To15Of3 { get; set; }
                                public long Up16Of3To31Of3 { get; set; }
                            }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NOT89AIncJson NOT89AInc { get; set; }
                        public class NOT89AIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }

                            /// <summary>
                            /// This DaterangeJSon is a different type from the one under
                            /// DividendInc despite the same name and keys, and it holds int values,
                            /// capped at 2,147,483,647. An object of one cannot be assigned to the
                            /// other.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                public int Upto15Of6 { get; set; }
                                public int Upto15Of9 { get; set; }
                                public int Up16Of9To15Of12 { get; set; }
                                public int Up16Of12To15Of3 { get; set; }
                                public int Up16Of3To31Of3 { get; set; }
                            }
                        }
                    }
                }
                public long DeductionUs57iia { get; set; }
                /// <summary>
                /// Declared int while the neighbouring amounts are long, so it has the smaller
                /// range.
                /// </summary>
                public int Increliefus89AOS { get; set; }
                public long GrossTotIncome { get; set; }
                /// <summary>
                /// UsrDeductUndChapVIA and DeductUndChapVIA below carry the same section amounts.
                /// This one also has three optional UsrType strings that vanish when null. No code
                /// here copies or compares values between the two.
                /// </summary>
                public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }
                public class UsrdeductundchapviaJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
                    public long Section80DD { get; set; }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80UUsrType { get; set; }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    public long TotalChapVIADeductions { get; set; }

                }
                public DeductundchapviaJson DeductUndChapVIA { get; set; }
                public class DeductundchapviaJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    public long Section80DD { get; set; }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }
                public long TotalIncome { get; set; }
            }
            /// <summary>
            /// No hooks or null attributes, so every figure is written, zeros included, and
            /// IntrstPay appears as null when unset.
            /// </summary>
            public class TaxcomputationJson
            {
                public long TotalTaxPayable { get; set; }
                public long Rebate87A { get; set; }
                public long TaxPayableOnRebate { get; set; }
                public long EducationCess { get; set; }
                public long GrossTaxLiability { get; set; }
                public long Section89 { get; set; }
                public long NetTaxLiability { get; set; }
                public IntrstpayJson IntrstPay { get; set; }
                public class IntrstpayJson
                {
                    public long IntrstPayUs234A { get; set; }
                    public long IntrstPayUs234B { get; set; }
                    public long IntrstPayUs234C { get; set; }
                    public long LateFilingFee234F { get; set; }
                }
                public long TotTaxPlusIntrstPay { get; set; }
            }
            /// <summary>
            /// TotalTaxesPaid and BalTaxPayable are stored values, not computed from the four
            /// payment kinds.
            /// </summary>
            public class TaxpaidJson
            {
                public TaxespaidJson TaxesPaid { get; set; }
                public class TaxespaidJson
                {
                    public long AdvanceTax { get; set; }
                    public long TDS { get; set; }
                    public long TCS { get; set; }
                    public long SelfAssessmentTax { get; set; }
                    public long TotalTaxesPaid { get; set; }
                }
                public long BalTaxPayable { get; set; }
            }
            /// <summary>
            /// BankAccountDtls and its list carry no null attribute, so an unset account section is
            /// written as null. UseForRefund is stored as the caller supplies it on each row.
            /// </summary>
            public class RefundJson
            {
                public long RefundDue { get; set; }
                public BankaccountdtlsJson BankAccountDtls { get; set; }
                public class BankaccountdtlsJson
                {
                    public List<AddtnlbankdetailJson> AddtnlBankDetails { get; set; }
                    public class AddtnlbankdetailJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string UseForRefund { get; set; }
                    }
                }
            }
            /// <summary>
            /// Each of the four donation categories is optional and uses the shared
            /// DoneewithpanJson row type, so changing that type alters every category. The grand
            /// totals at the bottom are always written and are not summed from the categories.
            /// </summary>
            public class Schedule80gJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }
                public class Don100percentJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }
                public class Don50percentnoapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }
                public class Don100percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentapprreqdJson Don50PercentApprReqd { get; set; }
                public class Don50percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }
                /// <summary>
                /// ArnNbr is dropped when null. AddressDetail uses the ITRJson-level
                /// AddressdetailJson, whose PinCode, unlike the personal address's, has no hook and
                /// is written even as 0.
                /// </summary>
                public class DoneewithpanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ArnNbr { get; set; }
                    public AddressdetailJson AddressDetail { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }
            /// <summary>
            /// Donee address with no hooks. All four fields are written on every pass.
            /// </summary>
            public class AddressdetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
            /// <summary>
            /// A single nested block of flags and amounts with no hooks. EligibleAmountOfDedn is
            /// stored as given.
            /// </summary>
            public class Schedule80dJson
            {
                public Sec80dselffamsrctznhealthJson Sec80DSelfFamSrCtznHealth { get; set; }
                public class Sec80dselffamsrctznhealthJson
                {
                    public string SeniorCitizenFlag { get; set; }
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    public long PrevHlthChckUpParents { get; set; }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    public long EligibleAmountOfDedn { get; set; }
                }
            }
            /// <summary>
            /// Optional exempt-income block. Its rows follow a different text rule from the salary
            /// and other-source rows.
            /// </summary>
            public class TaxexmpintincdtlsJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }
                public class OthersIncJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                    public class OthersIncDtlsJson
                    {
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Unlike SalOthNatOfInc and OthSrcOthNatOfInc, which depend on the nature
                        /// code, this checks only its own text. It is written whenever non-empty,
                        /// whatever NatureDesc holds.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long OthAmount { get; set; }
                    }
                    public long OthersTotalTaxExe { get; set; }
                }
            }
            /// <summary>
            /// Declaration fields, Capacity and Place are plain strings written even when null.
            /// </summary>
            public class VerificationJson
            {
                public DeclarationJson Declaration { get; set; }
                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }
                public string Capacity { get; set; }
                public string Place { get; set; }
            }
            /// <summary>
            /// Optional at the ITR4 level. When the block is present all three fields are written,
            /// including ReImbFrmGov as 0.
            /// </summary>
            public class TaxReturnPreparerJson
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }
            /// <summary>
            /// The nature-of-business lists are optional, but the Persumptive summary objects have
            /// no null attribute and appear as null when unset. The three Natofbus classes differ
            /// only in CodeAD, CodeADA or CodeAE, and that property name becomes the JSON key.
            /// </summary>
            public class SchedulebpJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Natofbus44adJson> NatOfBus44AD { get; set; }
                public class Natofbus44adJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAD { get; set; }
                    public string Description { get; set; }
                }
                public Persumptiveinc44adJson PersumptiveInc44AD { get; set; }
                public class Persumptiveinc44adJson
                {
                    public long GrsTrnOverBank { get; set; }
                    public long GrsTrnOverAnyOthMode { get; set; }
                    public long PersumptiveInc44AD6Per { get; set; }
                    public long PersumptiveInc44AD8Per { get; set; }
                    public long TotPersumptiveInc44AD { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Natofbus44adaJson> NatOfBus44ADA { get; set; }
                public class Natofbus44adaJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeADA { get; set; }
                    public string Description { get; set; }
                }
                public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }
                public class PersumptiveInc44ADAJson
                {
                    public long GrsReceipt { get; set; }
                    public long TotPersumptiveInc44ADA { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Natofbus44aeJson> NatOfBus44AE { get; set; }
                public class Natofbus44aeJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAE { get; set; }
                    public string Description { get; set; }
                }

                /// <summary>
                /// Optional list with one row per goods carriage. Its figures are long values
                /// written even when 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Goodsdtlsus44aeJson> GoodsDtlsUs44AE { get; set; }
                public class Goodsdtlsus44aeJson
                {
                    public string RegNumberGoodsCarriage { get; set; }
                    public string OwnedLeasedHiredFlag { get; set; }
                    public long TonnageCapacity { get; set; }
                    public long HoldingPeriod { get; set; }
                    public long PresumptiveIncome { get; set; }
                }
                public Persumptiveinc44aeJson PersumptiveInc44AE { get; set; }
                public class Persumptiveinc44aeJson
                {
                    public long TotPersumInc44AE { get; set; }
                    public long SalInterestByFirm { get; set; }
                    public long TotalPersumptiveInc { get; set; }
                    public long IncChargeableUnderBus { get; set; }
                }
                /// <summary>
                /// Optional per-GSTIN rows. TotalTurnoverGrsRcptGSTIN is always written and is not
                /// derived from them.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                public class TurnoverGrsRcptForGSTINJson
                {
                    public string GSTINNo { get; set; }
                    public long AmtTurnGrossRcptGSTIN { get; set; }
                }
                public long TotalTurnoverGrsRcptGSTIN { get; set; }
                public FinanclpartclrofbusinessJson FinanclPartclrOfBusiness { get; set; }
                /// <summary>
                /// TotCapLiabilities and TotalAssets are stored fields and are not sums of the
                /// items above them.
                /// </summary>
                public class FinanclpartclrofbusinessJson
                {
                    public long PartnerMemberOwnCapital { get; set; }
                    public long SecuredLoans { get; set; }
                    public long UnSecuredLoans { get; set; }
                    public long Advances { get; set; }
                    public long SundryCreditors { get; set; }
                    public long OthrCurrLiab { get; set; }
                    public long TotCapLiabilities { get; set; }
                    public long FixedAssets { get; set; }
                    public long Inventories { get; set; }
                    public long SundryDebtors { get; set; }
                    public long BalWithBanks { get; set; }
                    public long CashInHand { get; set; }
                    public long LoansAndAdvances { get; set; }
                    public long OtherAssets { get; set; }
                    public long TotalAssets { get; set; }
                }
            }
            /// <summary>
            /// Only PaymentType in each row has a hook, and it is dropped when null or "". The
            /// TaxPayment list itself is written even when null, and TotalTaxPayments is stored.
            /// </summary>
            public class ScheduleitJson
            {
                public List<TaxpaymentsJSon> TaxPayment { get; set; }
                public class TaxpaymentsJSon
                {
                    public string PaymentType { get; set; }
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType))
                            return false;
                        else
                            return true;
                    }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
                public long TotalTaxPayments { get; set; }
            }
            /// <summary>
            /// Each row uses the shared EmployerOrDeductorOrCollectDetlJson for deductor identity.
            /// The amounts are written even when 0.
            /// </summary>
            public class ScheduletcsJson
            {
                public List<TCSJson> TCS { get; set; }
                public class TCSJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long Amtfrom26AS { get; set; }
                    public long TotalTCS { get; set; }
                    public long AmtTCSClaimedThisYear { get; set; }
                }
                public long TotalSchTCS { get; set; }
            }
            /// <summary>
            /// Uses the same shared deductor type as the TCS rows. TotalTDSonSalaries is stored,
            /// not summed.
            /// </summary>
            public class TdsonsalariesJson
            {
                public List<TDSonSalaryJson> TDSonSalary { get; set; }
                public class TDSonSalaryJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }
                }
                public long TotalTDSonSalaries { get; set; }
            }
            public class TdsonoththansalsJson
            {
                public List<TDSonOthThanSalDtlsJson> TDSonOthThanSalDtls { get; set; }
                /// <summary>
                /// Only DeductedYr and BroughtFwdTDSAmt are optional in a row. The TAN, deducted,
                /// claimed, gross and carried-forward values are written on every pass.
                /// </summary>
                public class TDSonOthThanSalDtlsJson
                {
                    public string TANOfDeductor { get; set; }
                    public string DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (string.IsNullOrEmpty(DeductedYr))
                            return false;
                        else
                            return true;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// 0 stands for nothing brought forward. A row with TDSDeducted 5000 and
                    /// nothing brought forward writes no BroughtFwdTDSAmt key but still writes
                    /// "TDSCreditCarriedFwd": 0.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt == 0)
                            return false;
                        else
                            return true;
                    }
                    public long TDSDeducted { get; set; }
                    public long TDSClaimed { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public long TDSCreditCarriedFwd { get; set; }
                }
                public long TotalTDSonOthThanSals { get; set; }
            }
            public class Scheduletds3dtlsJson
            {
                public List<TDS3DetailsJson> TDS3Details { get; set; }
                /// <summary>
                /// Same row shape and hooks as the non-salary rows, except that tenant identifiers
                /// replace the TAN. PANofTenant is always written, and AadhaarofTenant is dropped
                /// when empty.
                /// </summary>
                public class TDS3DetailsJson
                {
                    public string PANofTenant { get; set; }
                    public string AadhaarofTenant { get; set; }
                    public bool ShouldSerializeAadhaarofTenant()
                    {
                        if (string.IsNullOrEmpty(AadhaarofTenant))
                            return false;
                        else
                            return true;
                    }
                    public string DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (string.IsNullOrEmpty(DeductedYr))
                            return false;
                        else
                            return true;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt == 0)
                            return false;
                        else
                            return true;
                    }
                    public long TDSDeducted { get; set; }
                    public long TDSClaimed { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public long TDSCreditCarriedFwd { get; set; }
                }
                public long TotalTDS3Details { get; set; }
            }
            /// <summary>
            /// Shared by TCS and TDS-on-salary rows, so any change alters both schedules. Both
            /// fields are written on every pass, even when null.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }

        }
    }
}

/*
 * Models an income tax return as nested classes that Json.NET converts to and from JSON, rooted so
 * that the output nests as ITR, then ITR4, then the form's sections. Callers build and fill the
 * object graph and then serialize it; nothing here computes, sums or validates amounts. Three
 * rules decide whether a member is written: numeric value types are always written, members marked
 * NullValueHandling.Ignore are dropped when null, and a public ShouldSerializeX method, which
 * Json.NET finds by its name, drops X when it returns false. Several of those methods read sibling
 * properties, so set related fields together before serializing.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    /// <summary>
    /// Root of the object graph. Its single ITR property produces the outer "ITR" key. The class
    /// holds no logic, so an unset ITR is written as null under default serializer settings, and
    /// the whole form is missing from the output.
    /// </summary>
    public class ITR4U_24MainJson
    {
        public ITRJson ITR { get; set; }

        /// <summary>
        /// Container for the form and for the section types. Most section classes are nested here
        /// rather than inside ITR4Json, so ITR4Json can name them without qualification.
        /// PartA_139_8AJson and PartB_ATIJson sit one level deeper, inside ITR4Json. The only
        /// instance member, ITR4, is declared at the end of this class.
        /// </summary>
        public class ITRJson
        {
            /// <summary>
            /// One return. Members with no attribute (CreationInfo, Form_ITR4, PersonalInfo,
            /// FilingStatus, IncomeDeductions, TaxComputation, TaxPaid, Refund, PartB_ATI,
            /// Verification, ScheduleBP) are written even when unset, as null under default
            /// settings. Attributed members are dropped when null, so an optional schedule is left
            /// out simply by not creating it.
            /// </summary>
            public class ITR4Json
            {
                public CreationinfoJson CreationInfo { get; set; }

                public Form_ITR4JSON Form_ITR4 { get; set; }

                public PersonalInfoJson PersonalInfo { get; set; }

                public FilingstatusJson FilingStatus { get; set; }

                /// <summary>
                /// Dropped when null, so the section appears only when the caller creates it. On
                /// deserialization the same attribute skips an incoming null and keeps the
                /// property's current value.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PartA_139_8AJson PartA_139_8A { get; set; }

                public IncomedeductionsJson IncomeDeductions { get; set; }

                public TaxcomputationJson TaxComputation { get; set; }

                public TaxpaidJson TaxPaid { get; set; }

                public RefundJson Refund { get; set; }

                /// <summary>
                /// A hyphen cannot appear in a C# identifier, so the attribute maps this property
                /// to the JSON key "PartB-ATI" for both reading and writing. There is no null
                /// handling here, so an unset value is written as null under default settings.
                /// </summary>
                [JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }

                /// <summary>
                /// Every schedule from here through ScheduleTDS3Dtls is dropped when null, except
                /// Verification and ScheduleBP. An empty but non-null schedule object is still
                /// written, with its long fields as 0 and its unguarded strings as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80gJson Schedule80G { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGCJson Schedule80GGC { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80DDJson Schedule80DD { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80UJson Schedule80U { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80dJson Schedule80D { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxexmpintincdtlsJson TaxExmpIntIncDtls { get; set; }

                public VerificationJson Verification { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }

                /// <summary>
                /// Unlike the optional schedules around it, ScheduleBP has no null handling. It is
                /// always written, as null under default settings when the caller leaves it unset.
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

                /// <summary>
                /// Optional parts are trimmed in two ways: nested objects carry
                /// NullValueHandling.Ignore, and several strings have ShouldSerialize methods that
                /// treat null and "" alike. PAN, Name, AssessmentYear, PreviouslyFiledForThisAY,
                /// LaidOutIn_139_8A, ITRFormUpdatingInc and UpdatedReturnDuringPeriod have neither,
                /// so they are always written. For these, an empty string comes out as "".
                /// </summary>
                public class PartA_139_8AJson
                {
                    public string PAN { get; set; }

                    public string Name { get; set; }

                    public string AadhaarCardNo { get; set; }
                    /// <summary>
                    /// Json.NET calls this method, by naming convention, before it writes
                    /// AadhaarCardNo. Returning false for null or "" removes the key entirely
                    /// instead of writing an empty value. AadhaarEnrolmentId uses the same rule on
                    /// its own, so both, one or neither of the two can appear.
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

                    public string AssessmentYear { get; set; }

                    public string PreviouslyFiledForThisAY { get; set; }
                    /// <summary>
                    /// This method guards PreviouslyFiledForThisAY_139_8A, the property declared
                    /// after it, not PreviouslyFiledForThisAY above it. Json.NET matches the method
                    /// by name, so its position in the class does not matter.
                    /// PreviouslyFiledForThisAY has no guard and is always written.
                    /// </summary>
                    public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                    {
                        if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                            return false;
                        else
                            return true;
                    }
                    public string PreviouslyFiledForThisAY_139_8A { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Applicable_139_8AJson Applicable_139_8A { get; set; }

                    public string LaidOutIn_139_8A { get; set; }

                    public string ITRFormUpdatingInc { get; set; }

                    /// <summary>
                    /// Dropped when null. UpdatedReturnDuringPeriod, on the next line, has no guard
                    /// and is written whatever UpdatingInc holds.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UpdatingIncJson UpdatingInc { get; set; }
                    public string UpdatedReturnDuringPeriod { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }

                    /// <summary>
                    /// ITRForm is dropped when null or empty. AcknowledgementNo and
                    /// OrigRetFiledDate have no guard, so they are written even when unset, as null
                    /// under default settings.
                    /// </summary>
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

                    /// <summary>
                    /// The reasons list has no null handling: an unset list is written as null and
                    /// an empty list as []. DateofNotice and DIN are each dropped on their own when
                    /// null or empty.
                    /// </summary>
                    public class UpdatingIncJson
                    {
                        public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }

                        public string DateofNotice { get; set; }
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
                        /// <summary>
                        /// Each list entry wraps one string, so the JSON is an array of objects
                        /// shaped {"ReasonsForUpdatingIncome": ...} rather than an array of bare
                        /// strings.
                        /// </summary>
                        public class ReasonsForUpdatingIncDtlsJson
                        {
                            public string ReasonsForUpdatingIncome { get; set; }
                        }
                    }

                    /// <summary>
                    /// UDYear and its inner list are each dropped when null. With UDYear unset,
                    /// this object serializes to UnabsorbedDepreciation alone, and that key is
                    /// written even when null.
                    /// </summary>
                    public class RetrntoRedCarriedFLJson
                    {
                        public string UnabsorbedDepreciation { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UDYearJson UDYear { get; set; }

                        public class UDYearJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }

                            public class UnabsorbedDepreciationYearDtlsJson
                            {
                                public string UnabsorbedDepreciationYear { get; set; }

                                public string ReturnFiledEffectFlg { get; set; }
                                /// <summary>
                                /// Within each year entry, only this flag is optional. It is
                                /// dropped when null or empty, while UnabsorbedDepreciationYear and
                                /// ReturnType are always written.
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
                /// Every amount is a long and is always written, 0 included, because value types
                /// here have neither null handling nor a ShouldSerialize method. No member derives
                /// one amount from another, so figures such as NetPayable or TotRefund must be
                /// worked out before they are assigned. HeadOfInc is always written. Only
                /// ScheduleIT1 and ScheduleIT2 can be omitted, when null.
                /// </summary>
                public class PartB_ATIJson
                {
                    public HeadOfIncJson HeadOfInc { get; set; }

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

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleIT1Json ScheduleIT1 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ScheduleIT2Json ScheduleIT2 { get; set; }

                    public long ReleifUS89 { get; set; }

                    /// <summary>
                    /// ScheduleIT1Json and ScheduleIT2Json have the same shape and share
                    /// ITTaxPaymentsJson for their entries. They are still separate types, and
                    /// their wrapper properties are named differently (TaxPayment1, TaxPayment2),
                    /// so the JSON keys differ. Total is stored as given and is not summed from the
                    /// entries.
                    /// </summary>
                    public class ScheduleIT1Json
                    {
                        public TaxPayment1Json TaxPayment1 { get; set; }

                        public long Total { get; set; }

                        public class TaxPayment1Json
                        {
                            public List<ITTaxPaymentsJson> ITTaxPayments { get; set; }
                        }
                    }

                    public class ScheduleIT2Json
                    {
                        public TaxPayment2Json TaxPayment2 { get; set; }

                        public long Total { get; set; }

                        public class TaxPayment2Json
                        {
                            public List<ITTaxPaymentsJson> ITTaxPayments { get; set; }
                        }
                    }

                    /// <summary>
                    /// Shared by both payment lists. Json.NET uses each property name as declared
                    /// for its key, so slno stays lower case in the output, and renaming any
                    /// property changes the JSON. SrlNoOfChaln and Amt are longs, so a serial
                    /// number with leading zeros loses them. DateDep is a free string with no
                    /// enforced format.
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
                    /// Total is a separate stored field, not computed from the five heads. When a
                    /// head changes, Total must be updated to match.
                    /// </summary>
                    public class HeadOfIncJson
                    {
                        public long Salaries { get; set; }

                        public long IncomeFromHP { get; set; }

                        public long IncomeFromBP { get; set; }

                        public long IncomeFromCG { get; set; }

                        public long IncomeFromOS { get; set; }

                        public long Total { get; set; }
                    }
                }
            }

            /// <summary>
            /// Every new instance starts with IntermediaryCity set to "Delhi" by its initializer,
            /// and that value is written unless the caller replaces it. On deserialization, a key
            /// present in the input overwrites the default, while a missing key leaves "Delhi" in
            /// place. The other strings have no default and are written as null when unset.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }

                public string SWCreatedBy { get; set; }

                public string JSONCreatedBy { get; set; }

                public string JSONCreationDate { get; set; }

                public string Digest { get; set; }

                public string IntermediaryCity { get; set; } = "Delhi";
            }

            /// <summary>
            /// FormVer and SchemaVer default to "Ver1.0" in the same way and follow the same
            /// overwrite rules on deserialization. FormName, AssessmentYear and Description start
            /// as null and are written as null when unset.
            /// </summary>
            public class Form_ITR4JSON
            {
                public string FormName { get; set; }

                public string AssessmentYear { get; set; }

                public string Description { get; set; }

                public string FormVer { get; set; } = "Ver1.0";
                public string SchemaVer { get; set; } = "Ver1.0";
            }

            /// <summary>
            /// The two Aadhaar fields are optional through ShouldSerialize methods. PAN, DOB,
            /// EmployerCategory and Status have no guard and are always written. AssesseeName and
            /// Address have no null handling, so leaving either unset writes null.
            /// </summary>
            public class PersonalInfoJson
            {
                public AssesseenameJSON AssesseeName { get; set; }

                public AddressJSON Address { get; set; }

                public string PAN { get; set; }

                public string DOB { get; set; }

                public string EmployerCategory { get; set; }

                public string Status { get; set; }

                public string AadhaarCardNo { get; set; }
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

                public class AssesseenameJSON
                {
                    public string FirstName { get; set; }

                    public string MiddleName { get; set; }

                    public string SurNameOrOrgName { get; set; }
                }

                /// <summary>
                /// Four free-text address lines pass a two-step test before they are written. The
                /// remaining fields are guarded by an emptiness or zero check, or are always
                /// written.
                /// </summary>
                public class AddressJSON
                {
                    public string ResidenceNo { get; set; }
                    /// <summary>
                    /// ResidenceNo is written only when it is non-empty and Shared.IsValidText
                    /// accepts it. Text that fails the check is left out of the JSON without
                    /// raising an error, and the property keeps its value in memory. ResidenceName,
                    /// RoadOrStreet and LocalityOrArea use the same test, each on its own value.
                    /// </summary>
                    public bool ShouldSerializeResidenceNo()
                    {
                        if (string.IsNullOrEmpty(ResidenceNo))
                            return false;
                        else if (Shared.IsValidText(ResidenceNo))
                            return true;
                        else
                            return false;
                    }
                    public string ResidenceName { get; set; }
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
                    public bool ShouldSerializeLocalityOrArea()
                    {
                        if (string.IsNullOrEmpty(LocalityOrArea))
                            return false;
                        else if (Shared.IsValidText(LocalityOrArea))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Unlike the address lines above, the city and the state code have no guard.
                    /// They are written even when null or empty.
                    /// </summary>
                    public string CityOrTownOrDistrict { get; set; }

                    public string StateCode { get; set; }

                    public string CountryCode { get; set; }
                    public bool ShouldSerializeCountryCode()
                    {
                        if (string.IsNullOrEmpty(CountryCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// A long cannot be null, so 0 is treated as absent: ShouldSerializePinCode
                    /// drops the key for 0 and writes any other value, negative values included, as
                    /// a number.
                    /// </summary>
                    public long PinCode { get; set; }

                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode == 0)
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// ZipCode is dropped when null or empty and is checked separately from
                    /// PinCode, so an address may carry PinCode, ZipCode, both or neither.
                    /// </summary>
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PhoneJson Phone { get; set; }
                    /// <summary>
                    /// CountryCodeMobile and MobileNo have no guard, so they are written even when
                    /// 0. The secondary pair below is guarded field by field: setting only
                    /// MobileNoSec writes MobileNoSec without CountryCodeMobileNoSec.
                    /// </summary>
                    public long CountryCodeMobile { get; set; }

                    public long MobileNo { get; set; }

                    public long CountryCodeMobileNoSec { get; set; }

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
                    /// This property has both the null attribute and a ShouldSerialize method. The
                    /// method is what drops an empty string, which the attribute alone would still
                    /// write as "". EmailAddress has neither and is always written.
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

                    public class PhoneJson
                    {
                        public long STDcode { get; set; }

                        public string PhoneNo { get; set; }
                        /// <summary>
                        /// The comparison is only with "", so an empty string is dropped but a null
                        /// PhoneNo passes the test and is written as null under default settings.
                        /// STDcode is a long and is always written, 0 included.
                        /// </summary>
                        public bool ShouldSerializePhoneNo()
                        {
                            if (PhoneNo == "")
                                return false;
                            else
                                return true;
                        }
                    }
                }
            }

            /// <summary>
            /// Many flags here depend on SeventhProvisio139. Every guard that reads it compares
            /// with exactly "N": that value hides the dependent fields, while any other value,
            /// including null, "n" or "Y", leaves them to their own checks. SeventhProvisio139
            /// itself is always written.
            /// </summary>
            public class FilingstatusJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AssesseeRepJson AssesseeRep { get; set; }
                /// <summary>
                /// ReturnFileSec is a long with no guard, so it is always written, 0 included.
                /// AssesseeRep, above it, is dropped when null.
                /// </summary>
                public long ReturnFileSec { get; set; }
                public string OptOutNewTaxRegime { get; set; }

                public bool ShouldSerializeOptOutNewTaxRegime()
                {
                    if (string.IsNullOrEmpty(OptOutNewTaxRegime))
                        return false;
                    else
                        return true;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string Form10IEADate { get; set; }

                /// <summary>
                /// Form10IEADate is dropped when null or empty, and Form10IEAAckNo is dropped when
                /// 0. Each is checked alone, so a date can appear without an acknowledgement
                /// number, and the reverse.
                /// </summary>
                public bool ShouldSerializeForm10IEADate()
                {
                    if (string.IsNullOrEmpty(Form10IEADate))
                        return false;
                    else
                        return true;
                }

                public long Form10IEAAckNo { get; set; }

                public bool ShouldSerializeForm10IEAAckNo()
                {
                    if (Form10IEAAckNo == 0)
                        return false;
                    else
                        return true;
                }


                public string SeventhProvisio139 { get; set; }

                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }

                /// <summary>
                /// This method does not look at the flag's own value. The flag is written whenever
                /// SeventhProvisio139 is not "N", even if the flag is null or empty.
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
                /// Checks run in order: "N" hides the amount; otherwise a positive amount is
                /// written; otherwise the amount is written only when DepAmtAggAmtExcd1CrPrYrFlg is
                /// "Y". With SeventhProvisio139 = "Y": amount 500000 with flag "N" writes 500000;
                /// amount 0 with flag "Y" writes 0; amount 0 with flag "N" drops the key. A
                /// negative amount falls through to the flag test.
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
                /// Like the other flag guards here, this one ignores the flag's own value and
                /// depends only on SeventhProvisio139 not being "N".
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
                /// Unlike clause i, this guard never looks at the amount. When SeventhProvisio139
                /// is not "N", the amount is written exactly when IncrExpAggAmt2LkTrvFrgnCntryFlg
                /// is "Y". A non-zero amount with flag "N" or a null flag is therefore dropped, and
                /// an amount of 0 with flag "Y" is written.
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
                /// Same pattern as clause ii, keyed on IncrExpAggAmt1LkElctrctyPrYrFlg: outside the
                /// "N" case, the amount appears only when that flag is exactly "Y", whatever the
                /// amount holds.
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
                /// The clause flag is written unless SeventhProvisio139 is "N". The details list
                /// that follows is governed only by null handling, so a non-null list is still
                /// written when SeventhProvisio139 is "N".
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

                /// <summary>
                /// ReceiptNo, NoticeNo, OrigRetFiledDate, NoticeDateUnderSec and ItrFilingDueDate
                /// each have their own guard and are dropped independently when null or empty. No
                /// guard checks one of them against another.
                /// </summary>
                public string ReceiptNo { get; set; }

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
               
                public string ItrFilingDueDate { get; set; }

                public bool ShouldSerializeItrFilingDueDate()
                {
                    if (string.IsNullOrEmpty(ItrFilingDueDate))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Only null is dropped here. An empty string is written as "", because this
                /// property has no ShouldSerialize method. Nothing links this flag to AssesseeRep;
                /// each is dropped only on its own null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string AsseseeRepFlg { get; set; }

                /// <summary>
                /// An entry in the clause details list. Both members are always written, the amount
                /// as 0 when unset.
                /// </summary>
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature { get; set; }

                    public long clauseiv7provisio139iAmount { get; set; }
                }
            }

            /// <summary>
            /// RepAadhaar is dropped when null or empty. RepName, RepCapacity, RepAddress and
            /// RepPAN have no guard and are always written.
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
            /// Flat set of income and deduction amounts, all stored as given and always written.
            /// The list and object members marked NullValueHandling.Ignore are the only parts that
            /// can disappear, apart from TypeOfHP, whose guard depends on two amounts.
            /// </summary>
            public class IncomedeductionsJson
            {
                public long IncomeFromBusinessProf { get; set; }

                public long GrossSalary { get; set; }

                public long Salary { get; set; }

                public long PerquisitesValue { get; set; }

                public long ProfitsInSalary { get; set; }

                public long IncomeNotified89A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }

                public long IncomeNotifiedOther89A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Allwncexemptus10Json AllwncExemptUs10 { get; set; }

                public long Increliefus89A { get; set; }

                public long NetSalary { get; set; }

                public long DeductionUs16 { get; set; }

                public long DeductionUs16ia { get; set; }

                public long EntertainmntalwncUs16ii { get; set; }

                public long ProfessionalTaxUs16iii { get; set; }

                public long IncomeFromSal { get; set; }

                public string TypeOfHP { get; set; }
                /// <summary>
                /// TypeOfHP is written when it is non-empty, or when GrossRentReceived or
                /// InterestPayable is non-zero. For example, a null TypeOfHP with InterestPayable
                /// 200000 is still written, as null under default settings, while a null TypeOfHP
                /// with both amounts 0 is dropped.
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

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }

                public long DeductionUs57iia { get; set; }

                /// <summary>
                /// This field is an int while its neighbours are longs. It holds at most
                /// 2,147,483,647, and a larger number in input JSON does not fit it.
                /// </summary>
                public int Increliefus89AOS { get; set; }

                public long GrossTotIncome { get; set; }

                /// <summary>
                /// Both deduction blocks have no null handling and are always written, as null when
                /// unset.
                /// </summary>
                public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }

                public DeductundchapviaJson DeductUndChapVIA { get; set; }

                public long TotalIncome { get; set; }

                /// <summary>
                /// Same shape as NOT89AJson further down, but a separate type, so instances of one
                /// cannot be assigned where the other is expected.
                /// </summary>
                public class IncomeNotified89ATypeJson
                {
                    public string NOT89ACountrycode { get; set; }

                    public long NOT89AAmount { get; set; }
                }

                /// <summary>
                /// TotalAllwncExemptUs10 is stored separately and is not summed from the detail
                /// list. The list itself has no null handling.
                /// </summary>
                public class Allwncexemptus10Json
                {
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }

                    public long TotalAllwncExemptUs10 { get; set; }

                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }

                        public string SalOthNatOfInc { get; set; }

                        /// <summary>
                        /// SalOthNatOfInc is written only when SalNatureDesc is exactly "OTH",
                        /// compared ordinally and case-sensitively, so "oth" or null hides it. The
                        /// guard ignores SalOthNatOfInc's own value, so with "OTH" a null
                        /// description is written as null.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (SalNatureDesc != "OTH")
                                return false;
                            else
                                return true;
                        }
                        public long SalOthAmount { get; set; }
                    }
                }

                public class OthersincJson
                {
                    /// <summary>
                    /// The detail list has no null handling and is written as null when unset. Each
                    /// entry can carry up to three optional parts, each dropped when null: NOT89A,
                    /// DividendInc and NOT89AInc.
                    /// </summary>
                    public List<OthersIncDtlsOthSrctype> OthersIncDtlsOthSrc { get; set; }

                    public class OthersIncDtlsOthSrctype
                    {
                        public string OthSrcNatureDesc { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NOT89AJson> NOT89A { get; set; }

                        public string OthSrcOthNatOfInc { get; set; }

                        /// <summary>
                        /// Uses the same exact "OTH" rule as the salary allowances, here keyed on
                        /// OthSrcNatureDesc. OthSrcOthAmount is always written.
                        /// </summary>
                        public bool ShouldSerializeOthSrcOthNatOfInc()
                        {
                            if (OthSrcNatureDesc != "OTH")
                                return false;
                            else
                                return true;
                        }

                        public long OthSrcOthAmount { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NOT89AIncJson NOT89AInc { get; set; }

                        public class NOT89AJson
                        {
                            public string NOT89ACountrycode { get; set; }

                            public long NOT89AAmount { get; set; }
                        }

                        /// <summary>
                        /// DateRange splits the amount into five date buckets, each a long and each
                        /// always written, 0 included, once DateRange exists. DateRange itself is
                        /// dropped when null.
                        /// </summary>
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

                        /// <summary>
                        /// Its DateRange has the same five keys as DividendInc's but declares them
                        /// as int, so each bucket holds at most 2,147,483,647. The two
                        /// DaterangeJSon classes are distinct types despite sharing a name.
                        /// </summary>
                        public class NOT89AIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }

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

                /// <summary>
                /// Same members as DeductundchapviaJson plus Section80DDBUsrType, which is dropped
                /// when null. The two classes are not related by inheritance, so values must be
                /// copied field by field between them.
                /// </summary>
                public class UsrdeductundchapviaJson
                {
                    public long Section80C { get; set; }

                    public long Section80CCC { get; set; }

                    public long Section80CCDEmployeeOrSE { get; set; }

                    public long Section80CCD1B { get; set; }

                    public long Section80CCDEmployer { get; set; }

                    public long Section80D { get; set; }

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

                    public long Section80U { get; set; }

                    public long Section80TTA { get; set; }

                    public long Section80TTB { get; set; }

                    public long AnyOthSec80CCH { get; set; }

                    public long TotalChapVIADeductions { get; set; }
                }

                /// <summary>
                /// All deduction amounts here are longs and always written. TotalChapVIADeductions
                /// is stored as given and is not summed from the sections.
                /// </summary>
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
            }

            /// <summary>
            /// Tax figures are stored as supplied; no member derives NetTaxLiability or
            /// TotTaxPlusIntrstPay from the others. IntrstPay has no null handling and is written
            /// as null when unset.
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

                public long TotTaxPlusIntrstPay { get; set; }

                /// <summary>
                /// Four amounts, each a long and always written, 0 included.
                /// </summary>
                public class IntrstpayJson
                {
                    public long IntrstPayUs234A { get; set; }

                    public long IntrstPayUs234B { get; set; }

                    public long IntrstPayUs234C { get; set; }

                    public long LateFilingFee234F { get; set; }
                }
            }

            /// <summary>
            /// BalTaxPayable and TotalTaxesPaid are independent stored values, kept consistent only
            /// by the caller. TaxesPaid is always written, as null when unset.
            /// </summary>
            public class TaxpaidJson
            {
                public TaxespaidJson TaxesPaid { get; set; }

                public long BalTaxPayable { get; set; }

                public class TaxespaidJson
                {
                    public long AdvanceTax { get; set; }

                    public long TDS { get; set; }

                    public long TCS { get; set; }

                    public long SelfAssessmentTax { get; set; }

                    public long TotalTaxesPaid { get; set; }
                }
            }

            /// <summary>
            /// RefundDue is always written. BankAccountDtls and its AddtnlBankDetails list have no
            /// null handling, so an unset one is written as null.
            /// </summary>
            public class RefundJson
            {
                public long RefundDue { get; set; }

                public BankaccountdtlsJson BankAccountDtls { get; set; }

                public class BankaccountdtlsJson
                {
                    public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }

                    public class BankDetailTypeJson
                    {
                        public string IFSCCode { get; set; }

                        public string BankName { get; set; }

                        public string BankAccountNo { get; set; }

                        public string AccountType { get; set; }
                        /// <summary>
                        /// AccountType is dropped when null or empty. IFSCCode, BankName and
                        /// BankAccountNo are always written.
                        /// </summary>
                        public bool ShouldSerializeAccountType()
                        {
                            if (string.IsNullOrEmpty(AccountType))
                                return false;
                            else
                                return true;
                        }
                    }
                }
            }

            /// <summary>
            /// Each of the four donation categories is dropped when null, so only the categories
            /// the caller creates appear. The four grand totals are longs that are always written
            /// and are not summed from the categories.
            /// </summary>
            public class Schedule80gJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentapprreqdJson Don50PercentApprReqd { get; set; }

                public long TotalDonationsUs80GCash { get; set; }

                public long TotalDonationsUs80GOtherMode { get; set; }

                public long TotalDonationsUs80G { get; set; }

                public long TotalEligibleDonationsUs80G { get; set; }

                /// <summary>
                /// The four category classes share DoneewithpanJson for their entries but keep
                /// their own total names, so each category's JSON keys differ even though the
                /// shapes match.
                /// </summary>
                public class Don100percentJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }

                    public long TotDon100PercentCash { get; set; }

                    public long TotDon100PercentOtherMode { get; set; }

                    public long TotDon100Percent { get; set; }

                    public long TotEligibleDon100Percent { get; set; }
                }

                public class Don50percentnoapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }

                    public long TotDon50PercentNoApprReqdCash { get; set; }

                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }

                    public long TotDon50PercentNoApprReqd { get; set; }

                    public long TotEligibleDon50Percent { get; set; }
                }

                public class Don100percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }

                    public long TotDon100PercentApprReqdCash { get; set; }

                    public long TotDon100PercentApprReqdOtherMode { get; set; }

                    public long TotDon100PercentApprReqd { get; set; }

                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }

                public class Don50percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }

                    public long TotDon50PercentApprReqdCash { get; set; }

                    public long TotDon50PercentApprReqdOtherMode { get; set; }

                    public long TotDon50PercentApprReqd { get; set; }

                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }

                /// <summary>
                /// Entry type shared by all four donation categories. AddressDetail uses
                /// AddressdetailJson, declared at the ITRJson level. Every member is always
                /// written, ArnNbr included. DonationAmt and EligibleDonationAmt are stored, not
                /// computed from the cash and other-mode amounts.
                /// </summary>
                public class DoneewithpanJson
                {
                    public string DoneeWithPanName { get; set; }

                    public string DoneePAN { get; set; }

                    public string ArnNbr { get; set; }

                    public AddressdetailJson AddressDetail { get; set; }

                    public long DonationAmtCash { get; set; }

                    public long DonationAmtOtherMode { get; set; }

                    public long DonationAmt { get; set; }

                    public long EligibleDonationAmt { get; set; }
                }
            }

            /// <summary>
            /// The details list is dropped when null. The four totals are always written and are
            /// not summed from the list.
            /// </summary>
            public class Schedule80GGCJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }

                public long TotalDonationAmtCash80GGC { get; set; }

                public long TotalDonationAmtOtherMode80GGC { get; set; }

                public long TotalDonationsUs80GGC { get; set; }

                public long TotalEligibleDonationAmt80GGC { get; set; }

                /// <summary>
                /// One donation record. Every member is always written. DonationDate is a free
                /// string with no enforced format.
                /// </summary>
                public class Schedule80GGCDetailsJson
                {
                    public string DonationDate { get; set; }

                    public long DonationAmtCash { get; set; }

                    public long DonationAmtOtherMode { get; set; }

                    public string TransactionRefNum { get; set; }

                    public string IFSCCode { get; set; }

                    public long DonationAmt { get; set; }

                    public long EligibleDonationAmt { get; set; }
                }
            }

            /// <summary>
            /// NatureOfDisability is dropped only when null, so "" is still written.
            /// DeductionAmount is always written. The dependent, Form 10IA and UDIDNum strings are
            /// each dropped independently when null or empty.
            /// </summary>
            public class Schedule80DDJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }

                public long DeductionAmount { get; set; }

                public string DependentType { get; set; }
                public bool ShouldSerializeDependentType()
                {
                    if (string.IsNullOrEmpty(DependentType))
                        return false;
                    else
                        return true;
                }
                public string DependentPan { get; set; }
                public bool ShouldSerializeDependentPan()
                {
                    if (string.IsNullOrEmpty(DependentPan))
                        return false;
                    else
                        return true;
                }
                public string DependentAadhaar { get; set; }
                public bool ShouldSerializeDependentAadhaar()
                {
                    if (string.IsNullOrEmpty(DependentAadhaar))
                        return false;
                    else
                        return true;
                }
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate))
                        return false;
                    else
                        return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum))
                        return false;
                    else
                        return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// Same rules as Schedule80DDJson for the fields it shares, without the dependent
            /// fields.
            /// </summary>
            public class Schedule80UJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }

                public long DeductionAmount { get; set; }

                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate()
                {
                    if (string.IsNullOrEmpty(Form10IAFilingDate))
                        return false;
                    else
                        return true;
                }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10IAAckNum))
                        return false;
                    else
                        return true;
                }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum()
                {
                    if (string.IsNullOrEmpty(UDIDNum))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// Address used inside donee entries. Unlike AddressJSON, its PinCode has no guard, so
            /// 0 is written as 0.
            /// </summary>
            public class AddressdetailJson
            {
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }

                public string StateCode { get; set; }

                public long PinCode { get; set; }
            }

            /// <summary>
            /// Sec80DSelfFamSrCtznHealth has no null handling. Inside it, every amount is a long
            /// that is always written, and EligibleAmountOfDedn is stored as given rather than
            /// derived from the other fields.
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
            /// OthersInc is dropped when null. OthersTotalTaxExe is stored separately and is not
            /// summed from the entries.
            /// </summary>
            public class TaxexmpintincdtlsJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncJson OthersInc { get; set; }

                public class OthersIncJson
                {
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                    public long OthersTotalTaxExe { get; set; }

                    public class OthersIncDtlsJson
                    {
                        public string NatureDesc { get; set; }

                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// Unlike the other-source and allowance entries, this description is
                        /// guarded only by its own emptiness, not by NatureDesc, so it is written
                        /// whenever it holds text.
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
                }
            }

            /// <summary>
            /// Verification and its Declaration have no null handling; every string here is
            /// written, as null when unset.
            /// </summary>
            public class VerificationJson
            {
                public DeclarationJson Declaration { get; set; }

                public string Capacity { get; set; }

                public string Place { get; set; }

                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }

                    public string FatherName { get; set; }

                    public string AssesseeVerPAN { get; set; }
                }
            }

            /// <summary>
            /// The section is dropped when null. Once present, all three members are written,
            /// ReImbFrmGov as 0 when unset.
            /// </summary>
            public class TaxReturnPreparerJson
            {
                public string IdentificationNoOfTRP { get; set; }

                public string NameOfTRP { get; set; }

                public long ReImbFrmGov { get; set; }
            }

            /// <summary>
            /// The business lists are dropped when null. The presumptive-income objects and
            /// FinanclPartclrOfBusiness have no null handling and are written as null when unset.
            /// TotalTurnoverGrsRcptGSTIN is always written and is not summed from the GSTIN list.
            /// </summary>
            public class SchedulebpJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Natofbus44adJson> NatOfBus44AD { get; set; }

                public Persumptiveinc44adJson PersumptiveInc44AD { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Natofbus44adaJson> NatOfBus44ADA { get; set; }

                public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Natofbus44aeJson> NatOfBus44AE { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Goodsdtlsus44aeJson> GoodsDtlsUs44AE { get; set; }

                public Persumptiveinc44aeJson PersumptiveInc44AE { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }

                public long TotalTurnoverGrsRcptGSTIN { get; set; }

                public FinanclpartclrofbusinessJson FinanclPartclrOfBusiness { get; set; }

                public class Natofbus44adJson
                {
                    public string NameOfBusiness { get; set; }

                    public string CodeAD { get; set; }

                    public string Description { get; set; }
                }

                /// <summary>
                /// Every turnover and income figure is a separate stored long.
                /// TotPersumptiveInc44AD is not computed from the two income fields above it.
                /// </summary>
                public class Persumptiveinc44adJson
                {
                    public long GrsTotalTrnOver { get; set; }

                    public long GrsTrnOverBank { get; set; }

                    public long GrsTotalTrnOverInCash { get; set; }

                    public long GrsTrnOverAnyOthMode { get; set; }

                    public long PersumptiveInc44AD6Per { get; set; }

                    public long PersumptiveInc44AD8Per { get; set; }

                    public long TotPersumptiveInc44AD { get; set; }
                }

                public class Natofbus44adaJson
                {
                    public string NameOfBusiness { get; set; }

                    public string CodeADA { get; set; }

                    public string Description { get; set; }
                }

                public class PersumptiveInc44ADAJson
                {
                    public long GrsReceipt { get; set; }

                    public long GrsTrnOverBank44ADA { get; set; }

                    public long GrsTotalTrnOverInCash44ADA { get; set; }

                    public long GrsTrnOverAnyOthMode44ADA { get; set; }

                    public long TotPersumptiveInc44ADA { get; set; }
                }

                public class Natofbus44aeJson
                {
                    public string NameOfBusiness { get; set; }

                    public string CodeAE { get; set; }

                    public string Description { get; set; }
                }

                /// <summary>
                /// One vehicle entry. All members are always written. The numeric fields are longs,
                /// so fractional values are not representable.
                /// </summary>
                public class Goodsdtlsus44aeJson
                {
                    public string RegNumberGoodsCarriage { get; set; }

                    public string OwnedLeasedHiredFlag { get; set; }

                    public long TonnageCapacity { get; set; }

                    public long HoldingPeriod { get; set; }

                    public long PresumptiveIncome { get; set; }
                }

                public class Persumptiveinc44aeJson
                {
                    public long TotPersumInc44AE { get; set; }

                    public long SalInterestByFirm { get; set; }

                    public long TotalPersumptiveInc { get; set; }

                    public long IncChargeableUnderBus { get; set; }
                }

                public class TurnoverGrsRcptForGSTINJson
                {
                    public string GSTINNo { get; set; }

                    public long AmtTurnGrossRcptGSTIN { get; set; }
                }

                /// <summary>
                /// Liabilities and assets are stored independently. TotCapLiabilities and
                /// TotalAssets are not computed or compared by any member.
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
            /// The entry type resembles ITTaxPaymentsJson but has PaymentType and no slno, and the
            /// two are separate types. PaymentType is dropped when null or empty. TotalTaxPayments
            /// is not summed from the list.
            /// </summary>
            public class ScheduleitJson
            {
                public List<TaxpaymentsJSon> TaxPayment { get; set; }

                public long TotalTaxPayments { get; set; }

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
            }

            /// <summary>
            /// Entries reuse EmployerOrDeductorOrCollectDetlJson for the collector's details.
            /// TotalSchTCS is stored as given.
            /// </summary>
            public class ScheduletcsJson
            {
                public List<TCSJson> TCS { get; set; }

                public long TotalSchTCS { get; set; }

                public class TCSJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                    public long Amtfrom26AS { get; set; }

                    public long TotalTCS { get; set; }

                    public long AmtTCSClaimedThisYear { get; set; }
                }
            }

            /// <summary>
            /// Entries reuse EmployerOrDeductorOrCollectDetlJson for the employer's details.
            /// TotalTDSonSalaries is not summed from the list.
            /// </summary>
            public class TdsonsalariesJson
            {
                public List<TDSonSalaryJson> TDSonSalary { get; set; }

                public long TotalTDSonSalaries { get; set; }

                public class TDSonSalaryJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                    public long IncChrgSal { get; set; }

                    public long TotalTDSSal { get; set; }
                }
            }

            public class TdsonoththansalsJson
            {
                public List<TDSonOthThanSalDtlsJson> TDSonOthThanSalDtls { get; set; }

                public long TotalTDSonOthThanSals { get; set; }

                public class TDSonOthThanSalDtlsJson
                {
                    public string TANOfDeductor { get; set; }

                    public string DeductedYr { get; set; }
                    /// <summary>
                    /// DeductedYr is dropped when null or empty, and BroughtFwdTDSAmt is dropped
                    /// when 0. The other amounts and HeadOfIncome are always written.
                    /// </summary>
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
            }

            public class Scheduletds3dtlsJson
            {
                public List<TDS3DetailsJson> TDS3Details { get; set; }

                public long TotalTDS3Details { get; set; }

                /// <summary>
                /// Mirrors TDSonOthThanSalDtlsJson with PANofTenant and AadhaarofTenant in place of
                /// TANOfDeductor. The tenant Aadhaar, the year and the brought-forward amount are
                /// optional by the same empty or zero rules.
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
            }

            /// <summary>
            /// Shared by TCS entries and salary TDS entries, so a change here alters both
            /// schedules' JSON. Both strings are always written.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJson
            {
                public string TAN { get; set; }

                public string EmployerOrDeductorOrCollecterName { get; set; }
            }

            /// <summary>
            /// The only instance member of ITRJson, placed after the nested types. Its name becomes
            /// the "ITR4" key under "ITR", and it has no null handling.
            /// </summary>
            public ITR4Json ITR4 { get; set; }
        }
    }
}

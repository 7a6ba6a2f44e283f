/*
 * Defines the classes that Newtonsoft.Json writes to, or reads from, a nested JSON document: the
 * root holds an ITR object, which holds an ITR3 object whose properties are the return's sections.
 * The classes only carry data. Output is shaped by two Json.NET mechanisms. A property marked
 * NullValueHandling.Ignore is left out when null. A public bool method named ShouldSerialize plus
 * a property name is called before that property is written, and the property is skipped when it
 * returns false. Neither mechanism affects reading: a missing key leaves the property at its
 * default.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3_26MainJson
    {
        /// <summary>
        /// Serialized under the key ITR. There is no Ignore setting here, so with default
        /// serializer settings a null value is written as an explicit null rather than dropped.
        /// </summary>
        public ITRJSon ITR { get; set; }

        public partial class ITRJSon
        {
            /// <summary>
            /// Nests the form one level deeper, giving {"ITR":{"ITR3":{...}}}. The section classes
            /// below are declared in ITRJSon beside ITR3JSon, and ITR3JSon reaches them through the
            /// enclosing scope.
            /// </summary>
            public ITR3JSon ITR3 { get; set; }

            /// <summary>
            /// Each property becomes one section keyed by its property name, except PartB_TI. The
            /// annotations split the sections into two groups. CreationInfo, Form_ITR3, PartA_GEN1,
            /// PartA_GEN2, PARTA_BS, PARTA_PL, ITR3ScheduleBP, ScheduleCYLA, ScheduleBFLA,
            /// ScheduleVIA, PartB_TI, PartB_TTI and Verification carry no Ignore setting, so they
            /// are always present, as null if unset under default settings. Every other section
            /// vanishes from the output when left null.
            /// </summary>
            public class ITR3JSon
            {
                public CreationinfoJSon CreationInfo { get; set; }
                public Form_ITR3JSon Form_ITR3 { get; set; }
                public Parta_GEN1JSon PartA_GEN1 { get; set; }
                public Parta_GEN2JSon PartA_GEN2 { get; set; }
                public PARTA_BSJSon PARTA_BS { get; set; }
                /// <summary>
                /// The manufacturing and trading accounts are Ignore-marked, so a return that sets
                /// neither emits no key for them at all instead of two nulls.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManufacturingaccountJSon ManufacturingAccount { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingaccountJSon TradingAccount { get; set; }
                public PARTA_PLJSon PARTA_PL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_OIJSon PARTA_OI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_QDJSon PARTA_QD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSJson ScheduleS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }
                /// <summary>
                /// ITR3ScheduleBP has no Ignore setting, so it is always written, unlike most
                /// schedules around it.
                /// </summary>
                public Itr3scheduleBPJSon ITR3ScheduleBP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleDPMJSon ScheduleDPM { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleDOAJSon ScheduleDOA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleDEPJSon ScheduleDEP { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleDCGJson ScheduleDCG { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleESRJSon ScheduleESR { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCGFor23JSon ScheduleCGFor23 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule112AJSon Schedule112A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115ADJSon Schedule115AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleVDAJson ScheduleVDA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleOSJSon ScheduleOS { get; set; }
                /// <summary>
                /// ScheduleCYLA and ScheduleBFLA carry no attribute and are always written, while
                /// ScheduleCFL right after them is dropped when null.
                /// </summary>
                public ScheduleCYLAJSon ScheduleCYLA { get; set; }
                public ScheduleBFLAJSon ScheduleBFLA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCFLJSon ScheduleCFL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR3ScheduleUDJSon ITR3ScheduleUD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleICDSJSon ScheduleICDS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule10AAJSon Schedule10AA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GJSon Schedule80G { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGAJson Schedule80GGA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGCJson Schedule80GGC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80CJson Schedule80C { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80DDJson Schedule80DD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80UJson Schedule80U { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EJson Schedule80E { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEJson Schedule80EE { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEAJson Schedule80EEA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEBJson Schedule80EEB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80DJson Schedule80D { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80RAJson Schedule80RA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IAJSon Schedule80_IA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IBJSon Schedule80_IB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_ICJSon Schedule80_IC { get; set; }
                /// <summary>
                /// ScheduleVIA is always emitted, while the individual Schedule80 sections above it
                /// each disappear when null.
                /// </summary>
                public ScheduleVIAJSon ScheduleVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAMTJSon ScheduleAMT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAMTCJSon ScheduleAMTC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSIJson ScheduleSI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSPIJSon ScheduleSPI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIFJSon ScheduleIF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleEIJSon ScheduleEI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SchedulePTIJson SchedulePTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTPSAJson ScheduleTPSA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFSIJson ScheduleFSI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTR1Json ScheduleTR1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFAJson ScheduleFA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule5A2014Json Schedule5A2014 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleALJson ScheduleAL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleGSTJson ScheduleGST { get; set; }
                /// <summary>
                /// The JSON key must be PartB-TI, which a C# identifier cannot spell, so the
                /// attribute supplies it. Renaming the property leaves the wire name unchanged, but
                /// editing this string changes it. The attribute sets only the name, so a null
                /// PartB_TI is still written.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// PartB_TTI uses its property name as the key and has no omission rule.
                /// </summary>
                public PartB_TTIJson PartB_TTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleITJson ScheduleIT { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS1Json ScheduleTDS1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS2Json ScheduleTDS2 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS3Json ScheduleTDS3 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS { get; set; }
                /// <summary>
                /// Verification has no Ignore setting and is always written, while ScheduleESOP
                /// after it is dropped when null.
                /// </summary>
                public VerificationJSon Verification { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleESOPJson ScheduleESOP { get; set; }
            }


            /// <summary>
            /// None of these properties has an omission rule, so every key is written on each
            /// serialization, with null values written as null under default settings.
            /// </summary>
            public class CreationinfoJSon
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// Initialized to Delhi, so the key carries Delhi unless code assigns another
                /// value. A deserialized document that lacks this key also keeps Delhi. Assigning
                /// null writes null rather than dropping the key.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }

            /// <summary>
            /// Identifies the form and its schema and form versions. These are plain strings with
            /// no omission rules, so each is always emitted.
            /// </summary>
            public class Form_ITR3JSon
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }

            /// <summary>
            /// Groups personal details and filing status. Neither sub-object is Ignore-marked, so
            /// both keys appear even when null.
            /// </summary>
            public class Parta_GEN1JSon
            {
                public PersonalinfoJSon PersonalInfo { get; set; }
                public FilingstatusJSon FilingStatus { get; set; }
            }

            /// <summary>
            /// PAN, Address, SecondaryAdd, DOB and Status are always written. AlternateAddress is
            /// dropped when null, and the commencement date and Aadhaar number are dropped when
            /// empty.
            /// </summary>
            public class PersonalinfoJSon
            {
                public AssesseenameJSon AssesseeName { get; set; }
                public string PAN { get; set; }
                public AddressJSon Address { get; set; }
                public string SecondaryAdd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AlternateAddressJSON AlternateAddress { get; set; }
                public string DOB { get; set; }
                public string Status { get; set; }
                public string DateofBusCommencement { get; set; }
                /// <summary>
                /// Omits the commencement date when it is null or empty. For example, a value of ""
                /// produces no DateofBusCommencement key at all, rather than an empty string.
                /// </summary>
                public bool ShouldSerializeDateofBusCommencement()
                {
                    if (string.IsNullOrEmpty(DateofBusCommencement))
                        return false;
                    else
                        return true;
                }
                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Same rule for the Aadhaar number: the key is present only with a non-empty
                /// value.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// SurNameOrOrgName has no rule and is always written, while the first and middle names
            /// are dropped when empty. An object with only SurNameOrOrgName set therefore
            /// serializes to {"SurNameOrOrgName":"..."}.
            /// </summary>
            public class AssesseenameJSon
            {
                public string FirstName { get; set; }
                public bool ShouldSerializeFirstName()
                {
                    if (string.IsNullOrEmpty(FirstName))
                        return false;
                    else
                        return true;
                }
                public string MiddleName { get; set; }
                public bool ShouldSerializeMiddleName()
                {
                    if (string.IsNullOrEmpty(MiddleName))
                        return false;
                    else
                        return true;
                }
                public string SurNameOrOrgName { get; set; }
            }
            /// <summary>
            /// Uses three omission styles. CityOrTownOrDistrict, StateCode, CountryCode,
            /// CountryCodeMobile, MobileNo and EmailAddress are always written. Zip code, secondary
            /// contacts and PIN are dropped when empty or zero. The street-level parts must also be
            /// accepted by Shared.IsValidText.
            /// </summary>
            public class AddressJSon
            {
                public string ResidenceNo { get; set; }
                /// <summary>
                /// Unlike the other street-level fields, this one goes straight to
                /// Shared.IsValidText without an empty check first. Whether it is written therefore
                /// depends on that helper alone, including for null or empty input.
                /// </summary>
                public bool ShouldSerializeResidenceNo()
                {
                    if (Shared.IsValidText(ResidenceNo))
                        return true;
                    else
                        return false;
                }
                public string ResidenceName { get; set; }
                /// <summary>
                /// Written only if the value is non-empty and Shared.IsValidText accepts it. A
                /// value the helper rejects is left out of the JSON. This method only decides
                /// inclusion and raises nothing, so the key simply disappears.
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
                /// <summary>
                /// Same rule as ResidenceName: first the empty check, then Shared.IsValidText.
                /// </summary>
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
                /// <summary>
                /// Same empty-then-IsValidText rule as the two fields above.
                /// </summary>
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
                /// CityOrTownOrDistrict, StateCode and CountryCode have no rule, so a null one is
                /// written as null.
                /// </summary>
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                /// <summary>
                /// Held as a number, so it is emitted without quotes. An unset PIN is therefore 0
                /// rather than null.
                /// </summary>
                public long PinCode { get; set; }
                /// <summary>
                /// Drops the default 0. For example, a PIN of 560001 is written as 560001, while an
                /// unset one produces no PinCode key.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode != 0)
                        return true;
                    else
                        return false;
                }
                public string ZipCode { get; set; }
                /// <summary>
                /// The zip code is a string, so it is dropped when null or empty rather than when
                /// zero.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// The whole phone object is dropped when null. Once it exists, its fields are
                /// written unconditionally.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PhoneJSon Phone { get; set; }
                /// <summary>
                /// CountryCodeMobile and MobileNo have no rule, so when unset they are written as 0
                /// rather than omitted.
                /// </summary>
                public long CountryCodeMobile { get; set; }
                public long MobileNo { get; set; }
                public long CountryCodeMobileNoSec { get; set; }
                /// <summary>
                /// The secondary mobile country code is dropped at 0, and any other value,
                /// including a negative one, is written.
                /// </summary>
                public bool ShouldSerializeCountryCodeMobileNoSec()
                {
                    if (CountryCodeMobileNoSec != 0)
                        return true;
                    else
                        return false;
                }
                public long MobileNoSec { get; set; }
                /// <summary>
                /// The secondary mobile number is checked on its own value only. A non-zero
                /// MobileNoSec is written even if CountryCodeMobileNoSec is 0 and was dropped.
                /// </summary>
                public bool ShouldSerializeMobileNoSec()
                {
                    if (MobileNoSec != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// The primary e-mail has no rule and is always written. The secondary one below is
                /// dropped when empty.
                /// </summary>
                public string EmailAddress { get; set; }
                public string EmailAddressSec { get; set; }
                public bool ShouldSerializeEmailAddressSec()
                {
                    if (string.IsNullOrEmpty(EmailAddressSec))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// Has the same address fields as the main address but no phone or e-mail. Here
            /// ResidenceNo and CountryCode also get omission rules, and the whole object is dropped
            /// from PersonalInfo when null.
            /// </summary>
            public class AlternateAddressJSON
            {
                public string ResidenceNo { get; set; }
                /// <summary>
                /// Checks for empty before calling Shared.IsValidText, so a null or "" value never
                /// reaches the helper.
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
                /// <summary>
                /// Same empty-then-IsValidText rule as ResidenceNo.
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
                /// Same empty-then-IsValidText rule as ResidenceNo.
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
                /// Same empty-then-IsValidText rule as ResidenceNo.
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
                /// <summary>
                /// CityOrTownOrDistrict and StateCode are always written, null included.
                /// </summary>
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                /// <summary>
                /// Unlike the main address, the country code here is dropped when null or empty.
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
                /// Written the other way round from the main address check, with the same effect: 0
                /// is dropped and any other value is written.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode == 0)
                        return false;
                    else
                        return true;
                }
                public string ZipCode { get; set; }
                /// <summary>
                /// Dropped when null or empty.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// Has no omission rules, so an STD code of 0 and a null PhoneNo are both written
            /// whenever a Phone object exists.
            /// </summary>
            public class PhoneJSon
            {
                public long STDcode { get; set; }
                public string PhoneNo { get; set; }
            }

            public partial class FilingstatusJSon
            {
                /// <summary>
                /// A long with no rule, so it is always written, as 0 if unset.
                /// </summary>
                public long ReturnFileSec { get; set; }
                /// <summary>
                /// Carries both the Ignore attribute and a ShouldSerialize method. The attribute
                /// covers only null, while the method also rejects "", so the method alone decides
                /// the outcome.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string IncFrmBusOrProf { get; set; }
                public bool ShouldSerializeIncFrmBusOrProf()
                {
                    if (string.IsNullOrEmpty(IncFrmBusOrProf))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Ignore-only, with no ShouldSerialize method: null is dropped, but an empty
                /// string is written as "".
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string Form10IEAEarlierAYOldRegime { get; set; }
                /// <summary>
                /// Has both mechanisms, so it is dropped when null or empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string Form10IEAAssYear { get; set; }
                public bool ShouldSerializeForm10IEAAssYear()
                {
                    if (string.IsNullOrEmpty(Form10IEAAssYear))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// An unset acknowledgement number is 0, and the method below drops it, so the key
                /// appears only with a real number.
                /// </summary>
                public long Form10IEAEarlierAYAckOldRegime { get; set; }
                public bool ShouldSerializeForm10IEAEarlierAYAckOldRegime()
                {
                    if (Form10IEAEarlierAYAckOldRegime == 0)
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Dropped when null or empty.
                /// </summary>
                public string F10IEAEarlierAYNewRegime { get; set; }
                public bool ShouldSerializeF10IEAEarlierAYNewRegime()
                {
                    if (string.IsNullOrEmpty(F10IEAEarlierAYNewRegime))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dropped when null or empty.
                /// </summary>
                public string AssYrF10IEANewTaxReg { get; set; }
                public bool ShouldSerializeAssYrF10IEANewTaxReg()
                {
                    if (string.IsNullOrEmpty(AssYrF10IEANewTaxReg))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Dropped at 0, like the old-regime acknowledgement above.
                /// </summary>
                public long Form10IEAEarlierAYAckNewRegime { get; set; }
                public bool ShouldSerializeForm10IEAEarlierAYAckNewRegime()
                {
                    if (Form10IEAEarlierAYAckNewRegime == 0)
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dropped when null or empty.
                /// </summary>
                public string F10IEACurrAYNewRegime { get; set; }
                public bool ShouldSerializeF10IEACurrAYNewRegime()
                {
                    if (string.IsNullOrEmpty(F10IEACurrAYNewRegime))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Has both the attribute and a method. As with IncFrmBusOrProf, the method's empty
                /// check makes the attribute redundant for output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string F10IEADateCurrAYNewTax { get; set; }
                public bool ShouldSerializeF10IEADateCurrAYNewTax()
                {
                    if (string.IsNullOrEmpty(F10IEADateCurrAYNewTax))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dropped at 0.
                /// </summary>
                public long F10IEAAckNoCurrAYNewTax { get; set; }
                public bool ShouldSerializeF10IEAAckNoCurrAYNewTax()
                {
                    if (F10IEAAckNoCurrAYNewTax == 0)
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dropped when null or empty.
                /// </summary>
                public string F10IEACurrAYOldRegime { get; set; }
                public bool ShouldSerializeF10IEACurrAYOldRegime()
                {
                    if (string.IsNullOrEmpty(F10IEACurrAYOldRegime))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Same double guard as F10IEADateCurrAYNewTax.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string F10IEADateCurrAYOldTax { get; set; }
                public bool ShouldSerializeF10IEADateCurrAYOldTax()
                {
                    if (string.IsNullOrEmpty(F10IEADateCurrAYOldTax))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dropped at 0.
                /// </summary>
                public long F10IEAAckNoCurrAYOldTax { get; set; }
                public bool ShouldSerializeF10IEAAckNoCurrAYOldTax()
                {
                    if (F10IEAAckNoCurrAYOldTax == 0)
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dropped when null or empty.
                /// </summary>
                public string OptOldRegimeCurrAY { get; set; }
                public bool ShouldSerializeOptOldRegimeCurrAY()
                {
                    if (string.IsNullOrEmpty(OptOldRegimeCurrAY))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Always written, null included. Its value also decides whether
                /// clauseiv7provisio139i is written.
                /// </summary>
                public string SeventhProvisio139 { get; set; }
                /// <summary>
                /// Each flag and amount pair below is checked on its own value only. Setting a flag
                /// does not force its amount to be written, and an amount is written even if its
                /// flag is empty.
                /// </summary>
                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                {
                    if (string.IsNullOrEmpty(DepAmtAggAmtExcd1CrPrYrFlg))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dropped at 0. For example, 150000 is written, while an unset amount produces no
                /// key.
                /// </summary>
                public long AmtSeventhProvisio139i { get; set; }
                public bool ShouldSerializeAmtSeventhProvisio139i()
                {
                    if (AmtSeventhProvisio139i != 0)
                        return true;
                    else
                        return false;
                }

                /// <summary>
                /// Dropped when null or empty, independent of the amount below it.
                /// </summary>
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (string.IsNullOrEmpty(IncrExpAggAmt2LkTrvFrgnCntryFlg))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dropped at 0.
                /// </summary>
                public long AmtSeventhProvisio139ii { get; set; }
                public bool ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (AmtSeventhProvisio139ii != 0)
                        return true;
                    else
                        return false;
                }

                /// <summary>
                /// Dropped when null or empty.
                /// </summary>
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    if (string.IsNullOrEmpty(IncrExpAggAmt1LkElctrctyPrYrFlg))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dropped at 0.
                /// </summary>
                public long AmtSeventhProvisio139iii { get; set; }
                public bool ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (AmtSeventhProvisio139iii != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// This field's own value is never checked for output.
                /// </summary>
                public string clauseiv7provisio139i { get; set; }
                /// <summary>
                /// Decides on SeventhProvisio139, not on clauseiv7provisio139i. The key is
                /// suppressed only when SeventhProvisio139 is exactly "N", by ordinal,
                /// case-sensitive comparison. Null, "", "Y" or lowercase "n" all let it through,
                /// and then clauseiv7provisio139i is written even if it is null.
                /// </summary>
                public bool ShouldSerializeclauseiv7provisio139i()
                {
                    if(SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dropped when null. An empty list is not null, so it is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iTypeJson> clauseiv7provisio139iDtls { get; set; }

                /// <summary>
                /// Dropped when null or empty, like the dates and receipt number after it.
                /// </summary>
                public string NoticeNo { get; set; }
                public bool ShouldSerializeNoticeNo()
                {
                    if (string.IsNullOrEmpty(NoticeNo))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dropped when null or empty.
                /// </summary>
                public string NoticeDate { get; set; }
                public bool ShouldSerializeNoticeDate()
                {
                    if (string.IsNullOrEmpty(NoticeDate))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dropped when null or empty.
                /// </summary>
                public string ReceiptNo { get; set; }
                public bool ShouldSerializeReceiptNo()
                {
                    if (string.IsNullOrEmpty(ReceiptNo))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dropped when null or empty.
                /// </summary>
                public string OrigRetFiledDate { get; set; }
                public bool ShouldSerializeOrigRetFiledDate()
                {
                    if (string.IsNullOrEmpty(OrigRetFiledDate))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// ResidentialStatus and ConditionsResStatus have no rule and are always written.
                /// </summary>
                public string ResidentialStatus { get; set; }
                public string ConditionsResStatus { get; set; }
            }

        }
    }
}

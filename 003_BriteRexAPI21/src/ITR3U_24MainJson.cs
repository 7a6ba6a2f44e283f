/*
 * Defines the object graph that Newtonsoft.Json maps to and from a document whose root holds an
 * ITR object, which in turn holds an ITR3 object made of many section objects. Serialization walks
 * from ITR3U_24MainJson through ITRJSon and ITR3JSon down into the section and detail classes. Two
 * mechanisms decide whether a member is written. NullValueHandling.Ignore attributes drop unset
 * object-valued sections, and ShouldSerialize methods, which Newtonsoft.Json finds by naming
 * convention, drop empty strings, zero numbers or values that other fields rule out. These
 * conditions only shape the JSON that is written; they play no part when JSON is read.
 */
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3U_24MainJson
    {
        /// <summary>
        /// ITR has no NullValueHandling attribute, so when it is unset the serializer's own null
        /// setting decides whether "ITR": null is written.
        /// </summary>
        public ITRJSon ITR { get; set; }
        public partial class ITRJSon
        {
            /// <summary>
            /// The JSON key is the property name "ITR3" itself, since no JsonProperty name is
            /// given.
            /// </summary>
            public ITR3JSon ITR3 { get; set; }
            /// <summary>
            /// Sections that have a NullValueHandling.Ignore attribute vanish from the output when
            /// null. Sections without it, such as CreationInfo, PARTA_BS, PARTA_PL, ScheduleCYLA or
            /// Verification, fall back to the serializer's null setting, so they can appear as null
            /// keys.
            /// </summary>
            public class ITR3JSon
            {
                /// <summary>
                /// CreationInfo, Form_ITR3 and both PartA_GEN sections carry no attribute, so an
                /// unset one is not dropped by this class.
                /// </summary>
                public CreationinfoJSon CreationInfo { get; set; }
                public Form_ITR3JSon Form_ITR3 { get; set; }
                public Parta_GEN1JSon PartA_GEN1 { get; set; }
                public Parta_GEN2JSon PartA_GEN2 { get; set; }
                public PartA_139_8AJson PartA_139_8A { get; set; }
                /// <summary>
                /// The JSON key contains a hyphen, which a C# identifier cannot hold, so the
                /// attribute maps "PartB-ATI" to this property for both reading and writing.
                /// </summary>
                [Newtonsoft.Json.JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                public PARTA_BSJSon PARTA_BS { get; set; }
                /// <summary>
                /// The property-level Ignore setting takes precedence over the serializer settings:
                /// a null ManufacturingAccount produces no key at all, and a document without the
                /// key leaves it null on read.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ManufacturingaccountJSon ManufacturingAccount { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TradingaccountJSon TradingAccount { get; set; }
                public PARTA_PLJSon PARTA_PL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PARTA_OIJSon PARTA_OI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PARTA_QDJSon PARTA_QD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleSJson ScheduleS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }
                /// <summary>
                /// ITR3ScheduleBP has no Ignore attribute, unlike most schedules around it, so an
                /// unset one follows the serializer's null setting.
                /// </summary>
                public Itr3scheduleBPJSon ITR3ScheduleBP { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDPMJSon ScheduleDPM { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDOAJSon ScheduleDOA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDEPJSon ScheduleDEP { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDCGJson ScheduleDCG { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleESRJSon ScheduleESR { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleCGFor23JSon ScheduleCGFor23 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule112AJSon Schedule112A { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule115ADJSon Schedule115AD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleVDAJson ScheduleVDA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleOSJSon ScheduleOS { get; set; }
                /// <summary>
                /// ScheduleCYLA and ScheduleBFLA lack the Ignore attribute that ScheduleCFL below
                /// has, so only these two can still show up as null keys.
                /// </summary>
                public ScheduleCYLAJSon ScheduleCYLA { get; set; }
                public ScheduleBFLAJSon ScheduleBFLA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleCFLJSon ScheduleCFL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ITR3ScheduleUDJSon ITR3ScheduleUD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleICDSJSon ScheduleICDS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule10AAJSon Schedule10AA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GJSon Schedule80G { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GGAJson Schedule80GGA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GGCJson Schedule80GGC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80DDJson Schedule80DD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80UJson Schedule80U { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80DJson Schedule80D { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80RAJson Schedule80RA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80_IAJSon Schedule80_IA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80_IBJSon Schedule80_IB { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80_ICJSon Schedule80_IC { get; set; }
                public ScheduleVIAJSon ScheduleVIA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleAMTJSon ScheduleAMT { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleAMTCJSon ScheduleAMTC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleSIJson ScheduleSI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleSPIJSon ScheduleSPI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleIFJSon ScheduleIF { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleEIJSon ScheduleEI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SchedulePTIJson SchedulePTI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTPSAJson ScheduleTPSA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleFSIJson ScheduleFSI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTR1Json ScheduleTR1 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleFAJson ScheduleFA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule5A2014Json Schedule5A2014 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleALJson ScheduleAL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleGSTJson ScheduleGST { get; set; }
                /// <summary>
                /// As with PartB-ATI, the hyphenated JSON key "PartB-TI" is mapped by name, while
                /// PartB_TTI on the next line keeps its property name as its key.
                /// </summary>
                [Newtonsoft.Json.JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                public PartB_TTIJson PartB_TTI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleITJson ScheduleIT { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS1Json ScheduleTDS1 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS2Json ScheduleTDS2 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS3Json ScheduleTDS3 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS { get; set; }
                /// <summary>
                /// Verification has no Ignore attribute, so it is written whenever the serializer's
                /// settings write nulls.
                /// </summary>
                public VerificationJSon Verification { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleESOPJson ScheduleESOP { get; set; }
            }
            /// <summary>
            /// None of these strings has a ShouldSerialize method, so each is written even when
            /// null or empty, subject only to the serializer's null setting.
            /// </summary>
            public class CreationinfoJSon
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// The initializer gives every new instance a non-null city, so the key is always
                /// written with that value unless the caller replaces it.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }
            public class Form_ITR3JSon
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }
            /// <summary>
            /// PersonalInfo and FilingStatus carry no Ignore attribute, so they are written even
            /// when unset.
            /// </summary>
            public class Parta_GEN1JSon
            {
                public PersonalinfoJSon PersonalInfo { get; set; }
                public FilingstatusJSon FilingStatus { get; set; }
            }
            /// <summary>
            /// Name, PAN, Address, DOB and Status are always written. The business-commencement
            /// date and the two identifier strings after them are written only when non-empty.
            /// </summary>
            public class PersonalinfoJSon
            {
                public AssesseenameJSon AssesseeName { get; set; }
                public string PAN { get; set; }
                public AddressJSon Address { get; set; }
                public string DOB { get; set; }
                public string Status { get; set; }
                public string DateofBusCommencement { get; set; }
                /// <summary>
                /// Newtonsoft.Json calls a public bool method named ShouldSerialize plus the
                /// property name before writing that property, and a false result omits the key.
                /// Null and "" both give false here, while a whitespace-only string such as " "
                /// passes and is written.
                /// </summary>
                public bool ShouldSerializeDateofBusCommencement()
                {
                    if (System.String.IsNullOrEmpty(this.DateofBusCommencement))
                        return false;
                    else
                        return true;
                }
                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Each identifier is checked on its own, so a return that fills only
                /// AadhaarEnrolmentId writes that key and omits AadhaarCardNo entirely.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (System.String.IsNullOrEmpty(this.AadhaarCardNo))
                        return false;
                    else
                        return true;
                }
                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (System.String.IsNullOrEmpty(this.AadhaarEnrolmentId))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// FirstName and MiddleName can disappear from the output when empty, but
            /// SurNameOrOrgName has no such method and is always written, as null if never set.
            /// </summary>
            public class AssesseenameJSon
            {
                public string FirstName { get; set; }
                public bool ShouldSerializeFirstName()
                {
                    if (System.String.IsNullOrEmpty(this.FirstName))
                        return false;
                    else
                        return true;
                }
                public string MiddleName { get; set; }
                public bool ShouldSerializeMiddleName()
                {
                    if (System.String.IsNullOrEmpty(this.MiddleName))
                        return false;
                    else
                        return true;
                }
                public string SurNameOrOrgName { get; set; }
            }
            public class AddressJSon
            {
                public string ResidenceNo { get; set; }
                /// <summary>
                /// Unlike the sibling methods below, this decision rests on Shared.IsValidText
                /// alone, with no IsNullOrEmpty check first, so what happens for null or empty
                /// ResidenceNo depends entirely on that helper.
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
                /// The IsNullOrEmpty test runs first and short-circuits, so Shared.IsValidText only
                /// ever receives non-empty text here. Its result then decides: for example, ""
                /// gives false without calling the helper.
                /// </summary>
                public bool ShouldSerializeResidenceName()
                {
                    if (System.String.IsNullOrEmpty(this.ResidenceName))
                        return false;
                    else if (Shared.IsValidText(ResidenceName))
                        return true;
                    else
                        return false;
                }
                public string RoadOrStreet { get; set; }
                public bool ShouldSerializeRoadOrStreet()
                {
                    if (System.String.IsNullOrEmpty(this.RoadOrStreet))
                        return false;
                    else if (Shared.IsValidText(RoadOrStreet))
                        return true;
                    else
                        return false;
                }
                public string LocalityOrArea { get; set; }
                public bool ShouldSerializeLocalityOrArea()
                {
                    if (System.String.IsNullOrEmpty(this.LocalityOrArea))
                        return false;
                    else if (Shared.IsValidText(LocalityOrArea))
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// CityOrTownOrDistrict, StateCode and CountryCode have no condition, so they are
                /// written on every serialization.
                /// </summary>
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                /// <summary>
                /// Being a long, an unset PinCode holds 0, and the method below treats 0 as absent.
                /// Only != 0 is tested, so a negative value would still be written.
                /// </summary>
                public long PinCode { get; set; }
                /// <summary>
                /// For example, PinCode = 0 omits the key entirely, while any other value writes it
                /// as a JSON number.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode != 0)
                        return true;
                    else
                        return false;
                }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (System.String.IsNullOrEmpty(this.ZipCode))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// A null Phone produces no key. A non-null Phone always writes both of its
                /// members.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PhoneJSon Phone { get; set; }
                /// <summary>
                /// CountryCodeMobile and MobileNo have no condition, so they are written as 0 when
                /// unset, unlike the secondary pair below.
                /// </summary>
                public long CountryCodeMobile { get; set; }
                public long MobileNo { get; set; }
                public long CountryCodeMobileNoSec { get; set; }
                /// <summary>
                /// The secondary code and number are tested independently. With
                /// CountryCodeMobileNoSec = 1 and MobileNoSec = 0, the code is written and the
                /// number is omitted.
                /// </summary>
                public bool ShouldSerializeCountryCodeMobileNoSec()
                {
                    if (CountryCodeMobileNoSec != 0)
                        return true;
                    else
                        return false;
                }
                public long MobileNoSec { get; set; }
                public bool ShouldSerializeMobileNoSec()
                {
                    if (MobileNoSec != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// EmailAddress is always written. Only EmailAddressSec is dropped when null or
                /// empty.
                /// </summary>
                public string EmailAddress { get; set; }
                public string EmailAddressSec { get; set; }
                public bool ShouldSerializeEmailAddressSec()
                {
                    if (System.String.IsNullOrEmpty(this.EmailAddressSec))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// Neither member is conditional, so STDcode is written as 0 when unset, and PhoneNo
            /// follows the serializer's null setting.
            /// </summary>
            public class PhoneJSon
            {
                public long STDcode { get; set; }
                public string PhoneNo { get; set; }
            }
            /// <summary>
            /// The class mixes always-written members (ReturnFileSec, SeventhProvisio139,
            /// ResidentialStatus, the stay counts, AggrPaymentTransac, NumberOfUsers,
            /// ForeignExchangeFlag, ItrFilingDueDate) with members dropped when empty or zero.
            /// </summary>
            public class FilingstatusJSon
            {
                public long ReturnFileSec { get; set; }
                public string OptOutNewTaxRegime { get; set; }
                public bool ShouldSerializeOptedOutNewTaxRegime()
                {
                    if (System.String.IsNullOrEmpty(this.OptOutNewTaxRegime))
                        return false;
                    else
                        return true;
                }
                public string Form10IEADate { get; set; }
                public bool ShouldSerializeForm10IEADate()
                {
                    if (System.String.IsNullOrEmpty(this.Form10IEADate))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// An acknowledgement number of 0 counts as absent and is omitted.
                /// </summary>
                public long Form10IEAAckNo { get; set; }
                public bool ShouldSerializeForm10IEAAckNo()
                {
                    if (Form10IEAAckNo != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// SeventhProvisio139 is always written and also controls whether
                /// clauseiv7provisio139i is written further down.
                /// </summary>
                public string SeventhProvisio139 { get; set; }
                /// <summary>
                /// Each flag and its matching amount are checked separately. A non-empty flag whose
                /// amount is 0 writes the flag and omits the amount, and the reverse is also
                /// possible.
                /// </summary>
                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                {
                    if (System.String.IsNullOrEmpty(this.DepAmtAggAmtExcd1CrPrYrFlg))
                        return false;
                    else
                        return true;
                }
                public long AmtSeventhProvisio139i { get; set; }
                public bool ShouldSerializeAmtSeventhProvisio139i()
                {
                    if (AmtSeventhProvisio139i != 0)
                        return true;
                    else
                        return false;
                }
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (System.String.IsNullOrEmpty(this.IncrExpAggAmt2LkTrvFrgnCntryFlg))
                        return false;
                    else
                        return true;
                }
                public long AmtSeventhProvisio139ii { get; set; }
                public bool ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (AmtSeventhProvisio139ii != 0)
                        return true;
                    else
                        return false;
                }
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    if (System.String.IsNullOrEmpty(this.IncrExpAggAmt1LkElctrctyPrYrFlg))
                        return false;
                    else
                        return true;
                }
                public long AmtSeventhProvisio139iii { get; set; }
                public bool ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (AmtSeventhProvisio139iii != 0)
                        return true;
                    else
                        return false;
                }
                public string clauseiv7provisio139i { get; set; }
                /// <summary>
                /// This method looks at SeventhProvisio139, not at its own property. The C# == is
                /// an ordinal, case-sensitive comparison, so only exactly "N" omits the key. A
                /// null, "", "n" or "Y" value writes clauseiv7provisio139i, even as null.
                /// </summary>
                public bool ShouldSerializeclauseiv7provisio139i()
                {
                    if (this.SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// A null list is omitted, but an empty list is still written as [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iTypeJson> clauseiv7provisio139iDtls { get; set; }
                /// <summary>
                /// The notice, receipt and original-filing fields are each dropped on their own
                /// when null or empty, so any subset of them may appear.
                /// </summary>
                public string NoticeNo { get; set; }
                public bool ShouldSerializeNoticeNo()
                {
                    if (System.String.IsNullOrEmpty(this.NoticeNo))
                        return false;
                    else
                        return true;
                }
                public string NoticeDate { get; set; }
                public bool ShouldSerializeNoticeDate()
                {
                    if (System.String.IsNullOrEmpty(this.NoticeDate))
                        return false;
                    else
                        return true;
                }
                public string ReceiptNo { get; set; }
                public bool ShouldSerializeReceiptNo()
                {
                    if (System.String.IsNullOrEmpty(this.ReceiptNo))
                        return false;
                    else
                        return true;
                }
                public string OrigRetFiledDate { get; set; }
                public bool ShouldSerializeOrigRetFiledDate()
                {
                    if (System.String.IsNullOrEmpty(this.OrigRetFiledDate))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// ResidentialStatus has no condition, while ConditionsResStatus is omitted when
                /// null or empty.
                /// </summary>
                public string ResidentialStatus { get; set; }
                public string ConditionsResStatus { get; set; }
                public bool ShouldSerializeConditionsResStatus()
                {
                    if (System.String.IsNullOrEmpty(this.ConditionsResStatus))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// A null JurisdictionResPrevYr produces no key.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public JurisdictionresprevyrJSon JurisdictionResPrevYr { get; set; }
                /// <summary>
                /// Both stay counts are written unconditionally, as 0 when unset.
                /// </summary>
                public long TotalPrStayIndiaPrevYr { get; set; }
                public long TotalPrStayIndia4PrecYr { get; set; }
                public string BenefitUs115HFlg { get; set; }
                public bool ShouldSerializeBenefitUs115HFlg()
                {
                    if (System.String.IsNullOrEmpty(this.BenefitUs115HFlg))
                        return false;
                    else
                        return true;
                }
                public string PortugeseCC5A { get; set; }
                public bool ShouldSerializePortugeseCC5A()
                {
                    if (System.String.IsNullOrEmpty(this.PortugeseCC5A))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// AsseseeRepFlg is always written, while AssesseeRep is omitted when null. Nothing
                /// ties the two together, so the flag can appear without the details.
                /// </summary>
                public string AsseseeRepFlg { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AssesseeRepJSon AssesseeRep { get; set; }
                /// <summary>
                /// Here the flag is dropped when empty and the detail object when null, each
                /// independently. The same pattern holds for the partner and unlisted-share pairs
                /// that follow.
                /// </summary>
                public string CompDirectorPrvYrFlg { get; set; }
                public bool ShouldSerializeCompDirectorPrvYrFlg()
                {
                    if (System.String.IsNullOrEmpty(this.CompDirectorPrvYrFlg))
                        return false;
                    else
                        return true;
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public CompDirectorPrvYrJSon CompDirectorPrvYr { get; set; }
                public string PartnerInFirmFlg { get; set; }
                public bool ShouldSerializePartnerInFirmFlg()
                {
                    if (System.String.IsNullOrEmpty(this.PartnerInFirmFlg))
                        return false;
                    else
                        return true;
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PartnerinfirmJSon PartnerInFirm { get; set; }
                public string HeldUnlistedEqShrPrYrFlg { get; set; }
                public bool ShouldSerializeHeldUnlistedEqShrPrYrFlg()
                {
                    if (System.String.IsNullOrEmpty(this.HeldUnlistedEqShrPrYrFlg))
                        return false;
                    else
                        return true;
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public HeldunlistedeqshrpryrJSon HeldUnlistedEqShrPrYr { get; set; }
                public string NriPEinIndia { get; set; }
                public bool ShouldSerializeNriPEinIndia()
                {
                    if (System.String.IsNullOrEmpty(this.NriPEinIndia))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Each of the two NRI strings is tested on its own.
                /// </summary>
                public string NriSEPinIndia { get; set; }
                public bool ShouldSerializeNriSEPinIndia()
                {
                    if (System.String.IsNullOrEmpty(this.NriSEPinIndia))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// AggrPaymentTransac and NumberOfUsers have no ShouldSerialize method, so 0 is
                /// written when they are unset.
                /// </summary>
                public long AggrPaymentTransac { get; set; }
                public long NumberOfUsers { get; set; }
                /// <summary>
                /// ForeignExchangeFlag is always written, while FiiFpiFlag and SebiRegnNo below are
                /// dropped when empty.
                /// </summary>
                public string ForeignExchangeFlag { get; set; }
                public string FiiFpiFlag { get; set; }
                public bool ShouldSerializeFiiFpiFlag()
                {
                    if (System.String.IsNullOrEmpty(this.FiiFpiFlag))
                        return false;
                    else
                        return true;
                }
                public string SebiRegnNo { get; set; }
                public bool ShouldSerializeSebiRegnNo()
                {
                    if (System.String.IsNullOrEmpty(this.SebiRegnNo))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// ItrFilingDueDate is written unconditionally. LEIDtls is omitted only when the
                /// whole object is null.
                /// </summary>
                public string ItrFilingDueDate { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LEIDtlsJson LEIDtls { get; set; }
                /// <summary>
                /// The type is nested inside FilingstatusJSon, which changes only its C# name and
                /// not its JSON shape. Both members of every list item are written, with the amount
                /// written as 0 when unset.
                /// </summary>
                public class clauseiv7provisio139iTypeJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public long clauseiv7provisio139iAmount { get; set; }
                }
                /// <summary>
                /// When LEIDtls is non-null but both of its strings are empty, the object is still
                /// written as {}.
                /// </summary>
                public class LEIDtlsJson
                {
                    public string LEINumber { get; set; }
                    public bool ShouldSerializeLEINumber()
                    {
                        if (System.String.IsNullOrEmpty(this.LEINumber))
                            return false;
                        else
                            return true;
                    }
                    public string ValidUptoDate { get; set; }
                    public bool ShouldSerializeValidUptoDate()
                    {
                        if (System.String.IsNullOrEmpty(this.ValidUptoDate))
                            return false;
                        else
                            return true;
                    }
                }
            }
            /// <summary>
            /// A non-null wrapper whose list is null serializes as {} rather than being dropped.
            /// </summary>
            public class JurisdictionresprevyrJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<JurisdictionresprevyrdtlsJSon> JurisdictionResPrevYrDtls { get; set; }
            }
            /// <summary>
            /// Each jurisdiction entry writes both strings with no condition.
            /// </summary>
            public class JurisdictionresprevyrdtlsJSon
            {
                public string JurisdictionResidence { get; set; }
                public string TIN { get; set; }
            }
            public partial class AssesseeRepJSon
            {
                /// <summary>
                /// RepName is always written. RepCapacity is written only when non-empty.
                /// </summary>
                public string RepName { get; set; }
                public string RepCapacity { get; set; }
                public bool ShouldSerializeRepCapacity()
                {
                    if (System.String.IsNullOrEmpty(this.RepCapacity))
                        return false;
                    else
                        return true;
                }
            }
        }

    }
}

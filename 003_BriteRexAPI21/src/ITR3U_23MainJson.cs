/*
 * Defines the object model that Newtonsoft.Json turns into one nested JSON document.
 * ITR3U_23MainJson holds ITR, which holds ITR3, whose properties are the document's top-level
 * sections; each section is a class whose property names become keys. The output shape is
 * controlled in two ways. Properties marked NullValueHandling.Ignore drop out when left null.
 * ShouldSerialize methods, which Json.NET calls by naming convention before writing the matching
 * property, drop empty strings, zero numbers, or values that fail a text check. Any property with
 * neither mechanism is always written, as null, 0 or an empty value.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using System.CodeDom;




namespace BriteRex.API21 {
    public partial class ITR3U_23MainJson {
        /// <summary>
        /// Root wrapper whose single property produces the outer ITR key; it has no ignore setting,
        /// so an unset value is written as null.
        /// </summary>
        public ITRJSon ITR { get; set; }
        public partial class ITRJSon
        {
            /// <summary>
            /// ITR3 is the only member here, so the JSON nests as ITR, then ITR3, then the sections
            /// below.
            /// </summary>
            public ITR3JSon ITR3 { get; set; }
            public class ITR3JSon
            {
                /// <summary>
                /// CreationInfo, Form_ITR3, the two PartA_GEN sections and PartA_139_8A carry no
                /// NullValueHandling attribute, so they are written as null when unset rather than
                /// skipped.
                /// </summary>
                public CreationinfoJSon CreationInfo { get; set; }
                public Form_ITR3JSon Form_ITR3 { get; set; }
                public Parta_GEN1JSon PartA_GEN1 { get; set; }
                public Parta_GEN2JSon PartA_GEN2 { get; set; }
                public PartA_139_8AJson PartA_139_8A { get; set; }
                /// <summary>
                /// A hyphen cannot appear in a C# identifier, so JsonProperty maps this
                /// underscore-named property to the key PartB-ATI on output and back on input; the
                /// attribute sets only the name.
                /// </summary>
                [JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                public PARTA_BSJSon PARTA_BS { get; set; }
                /// <summary>
                /// Most schedules from here use NullValueHandling.Ignore, so leaving one null
                /// removes its key entirely instead of writing null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManufacturingaccountJSon ManufacturingAccount { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingaccountJSon TradingAccount { get; set; }
                /// <summary>
                /// PARTA_PL has no ignore setting and appears as null whenever it is not assigned.
                /// The same holds for PARTA_BS, ITR3ScheduleBP, ScheduleCYLA, ScheduleBFLA,
                /// ScheduleVIA, PartB-ATI, PartB-TI, PartB_TTI and Verification.
                /// </summary>
                public PARTA_PLJSon PARTA_PL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_OIJSon PARTA_OI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_QDJSon PARTA_QD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSJson ScheduleS { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }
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
                public Schedule80DJson Schedule80D { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80RAJson Schedule80RA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IAJSon Schedule80_IA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IBJSon Schedule80_IB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_ICJSon Schedule80_IC { get; set; }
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
                /// Renamed like PartB-ATI; this attribute only sets the name, so null handling
                /// follows the serializer's settings and a null PartB_TI is not dropped by anything
                /// declared here.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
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
                public VerificationJSon Verification { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleESOPJson ScheduleESOP { get; set; }
            }


            /// <summary>
            /// Fields are plain strings written exactly as set. Only IntermediaryCity has an
            /// initializer, so it is emitted with that fixed city even if the caller never touches
            /// it, while the others come out null.
            /// </summary>
            public class CreationinfoJSon
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                /// <summary>
                /// Digest is written as whatever string the caller supplies; nothing in this class
                /// computes or checks it.
                /// </summary>
                public string Digest { get; set; }
                public string IntermediaryCity { get; set; } = "Delhi";
            }


            /// <summary>
            /// None of these fields has a ShouldSerialize method, so all five are always written,
            /// null included.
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
            /// Both parts have no ignore setting, so each appears as null when unset.
            /// </summary>
            public class Parta_GEN1JSon
            {
                public PersonalinfoJSon PersonalInfo { get; set; }
                public FilingstatusJSon FilingStatus { get; set; }
            }

            public class PersonalinfoJSon
            {
                public AssesseenameJSon AssesseeName { get; set; }
                public string PAN { get; set; }
                public AddressJSon Address { get; set; }
                /// <summary>
                /// DOB and Status have no ShouldSerialize counterpart and are written even when
                /// null or empty.
                /// </summary>
                public string DOB { get; set; }
                public string Status { get; set; }
                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Json.NET calls this before writing AadhaarCardNo and skips the key when it
                /// returns false. Both null and "" therefore leave the key out, rather than
                /// producing null or an empty string.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo() 
                { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }
                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId() 
                { if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true; }
                public string DateofBusCommencement { get; set; }
                public bool ShouldSerializeDateofBusCommencement() 
                { if (string.IsNullOrEmpty(DateofBusCommencement)) return false; else return true; }
            }
            /// <summary>
            /// FirstName and MiddleName drop out when null or empty. SurNameOrOrgName is always
            /// written, so it is the one name key guaranteed to appear.
            /// </summary>
            public class AssesseenameJSon
            {
                public string FirstName { get; set; }
                public bool ShouldSerializeFirstName() { if (string.IsNullOrEmpty(FirstName)) return false; else return true; }
                public string MiddleName { get; set; }
                public bool ShouldSerializeMiddleName() { if (string.IsNullOrEmpty(MiddleName)) return false; else return true; }
                public string SurNameOrOrgName { get; set; }
            }
            /// <summary>
            /// Address lines mix two gates, an emptiness test and Shared.IsValidText; the remaining
            /// fields use plain emptiness or zero tests, or none at all.
            /// </summary>
            public class AddressJSon
            {
                public string ResidenceNo { get; set; }
                /// <summary>
                /// Unlike its siblings, this check calls Shared.IsValidText without an empty test
                /// first, so whether a null or empty ResidenceNo is written rests entirely on what
                /// that helper returns.
                /// </summary>
                public bool ShouldSerializeResidenceNo() { if (Shared.IsValidText(ResidenceNo)) return true; else return false; }
                public string ResidenceName { get; set; }
                /// <summary>
                /// Null or empty is rejected before Shared.IsValidText is consulted, so the helper
                /// only sees non-empty text here; RoadOrStreet and LocalityOrArea repeat this
                /// pattern.
                /// </summary>
                public bool ShouldSerializeResidenceName() { if (string.IsNullOrEmpty(ResidenceName)) return false; else if (Shared.IsValidText(ResidenceName)) return true; else return false; }
                public string RoadOrStreet { get; set; }
                public bool ShouldSerializeRoadOrStreet() { if (string.IsNullOrEmpty(RoadOrStreet)) return false; else if (Shared.IsValidText(RoadOrStreet)) return true; else return false; }
                public string LocalityOrArea { get; set; }
                public bool ShouldSerializeLocalityOrArea() { if (string.IsNullOrEmpty(LocalityOrArea)) return false; else if (Shared.IsValidText(LocalityOrArea)) return true; else return false; }
                /// <summary>
                /// CityOrTownOrDistrict, StateCode and CountryCode have no checks and are always
                /// written, null included.
                /// </summary>
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                /// <summary>
                /// PinCode is a long, so 0 stands for unset. A value of 0 omits the key, while
                /// 123456 or any other non-zero value, negative included, is written.
                /// </summary>
                public bool ShouldSerializePinCode() { if (PinCode != 0) return true; else return false; }
                /// <summary>
                /// ZipCode has its own empty check, independent of PinCode, so both keys appear
                /// together when both are set.
                /// </summary>
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode() 
                { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }

                /// <summary>
                /// A null Phone drops the key. A non-null PhoneJSon writes STDcode and PhoneNo
                /// unconditionally, as 0 and null when left unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PhoneJSon Phone { get; set; }
                /// <summary>
                /// The primary mobile fields have no zero check and are always written, 0 when
                /// unset; only the secondary pair below is suppressed at 0.
                /// </summary>
                public long CountryCodeMobile { get; set; }
                public long MobileNo { get; set; }
                public long CountryCodeMobileNoSec { get; set; }
                public bool ShouldSerializeCountryCodeMobileNoSec() { if (CountryCodeMobileNoSec != 0) return true; else return false; }
                public long MobileNoSec { get; set; }
                public bool ShouldSerializeMobileNoSec() { if (MobileNoSec != 0) return true; else return false; }
                /// <summary>
                /// EmailAddress is always written, even when null; only EmailAddressSec is
                /// optional.
                /// </summary>
                public string EmailAddress { get; set; }
                public string EmailAddressSec { get; set; }
                public bool ShouldSerializeEmailAddressSec() { if (string.IsNullOrEmpty(EmailAddressSec)) return false; else return true; }
            }

            public class PhoneJSon
            {
                public long STDcode { get; set; }
                public string PhoneNo { get; set; }
            }

            /// <summary>
            /// Most flags here are strings dropped when null or empty, and most amounts are longs
            /// dropped when zero. A few fields have no check and always appear.
            /// </summary>
            public class FilingstatusJSon
            {
                /// <summary>
                /// ReturnFileSec has no zero check, so 0 is written explicitly.
                /// </summary>
                public long ReturnFileSec { get; set; }
                public string NewTaxRegime { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NewTaxRegimeDtlsJson NewTaxRegimeDtls { get; set; }
                /// <summary>
                /// NewTaxRegimeDtls and OptedOutNewTaxRegimeDtls each declare their own nested
                /// Form10IEDtlsJson with identical fields. They are distinct types, so an instance
                /// built for one cannot be assigned to the other's property.
                /// </summary>
                public class NewTaxRegimeDtlsJson
                {
                    public string AssessmentYear { get; set; }
                    public Form10IEDtlsJson Form10IEDtls { get; set; }
                    public class Form10IEDtlsJson
                    {
                        public string Form10IEDate { get; set; }
                        /// <summary>
                        /// Inside these nested details Form10IEAckNo is always written, while the
                        /// same-named field directly on FilingstatusJSon is suppressed at 0.
                        /// </summary>
                        public long Form10IEAckNo { get; set; }
                    }
                }
                public string OptedOutNewTaxRegime { get; set; }
                public bool ShouldSerializeOptedOutNewTaxRegime() { if (string.IsNullOrEmpty(OptedOutNewTaxRegime)) return false; else return true; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OptedOutNewTaxRegimeDtlsJson OptedOutNewTaxRegimeDtls { get; set; }
                public class OptedOutNewTaxRegimeDtlsJson
                {
                    public string AssessmentYear { get; set; }
                    public Form10IEDtlsJson Form10IEDtls { get; set; }
                    public class Form10IEDtlsJson
                    {
                        public string Form10IEDate { get; set; }
                        public long Form10IEAckNo { get; set; }
                    }
                }
                /// <summary>
                /// OptingNewTaxRegime is a long with no ShouldSerialize check, so 0 is written
                /// explicitly.
                /// </summary>
                public long OptingNewTaxRegime { get; set; }
                public string Form10IEDate { get; set; }
                public bool ShouldSerializeForm10IEDate() { if (string.IsNullOrEmpty(Form10IEDate)) return false; else return true; }
                public long Form10IEAckNo { get; set; }
                public bool ShouldSerializeForm10IEAckNo() { if (Form10IEAckNo != 0) return true; else return false; }

                /// <summary>
                /// SeventhProvisio139 has no check and is always written. Its value also decides
                /// whether clauseiv7provisio139i appears.
                /// </summary>
                public string SeventhProvisio139 { get; set; }
                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg() 
                { if (string.IsNullOrEmpty(DepAmtAggAmtExcd1CrPrYrFlg)) return false; else return true; }
                public long AmtSeventhProvisio139i { get; set; }
                public bool ShouldSerializeAmtSeventhProvisio139i() { if (AmtSeventhProvisio139i != 0) return true; else return false; }
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg() 
                { if (string.IsNullOrEmpty(IncrExpAggAmt2LkTrvFrgnCntryFlg)) return false; else return true; }
                public long AmtSeventhProvisio139ii { get; set; }
                public bool ShouldSerializeAmtSeventhProvisio139ii() { if (AmtSeventhProvisio139ii != 0) return true; else return false; }
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg() 
                { if (string.IsNullOrEmpty(IncrExpAggAmt1LkElctrctyPrYrFlg)) return false; else return true; }
                public long AmtSeventhProvisio139iii { get; set; }
                public bool ShouldSerializeAmtSeventhProvisio139iii() { if (AmtSeventhProvisio139iii != 0) return true; else return false; }
                public string clauseiv7provisio139i { get; set; }
                /// <summary>
                /// Unlike its neighbours, this test reads a different property. The key is
                /// suppressed only when SeventhProvisio139 is exactly "N", compared
                /// case-sensitively. For example "Y", "n", "" or null all leave it written, and its
                /// own value, even null, is output as is.
                /// </summary>
                public bool ShouldSerializeclauseiv7provisio139i() { if (SeventhProvisio139 == "N") return false; else return true; }
                /// <summary>
                /// The list is skipped only when null; an empty list is written as []. Entries are
                /// written in list order, each with both fields present.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public long clauseiv7provisio139iAmount { get; set; }
                }
                public string NoticeNo { get; set; }
                public bool ShouldSerializeNoticeNo() { if (string.IsNullOrEmpty(NoticeNo)) return false; else return true; }
                public string NoticeDate { get; set; }
                public bool ShouldSerializeNoticeDate() { if (string.IsNullOrEmpty(NoticeDate)) return false; else return true; }
                public string ReceiptNo { get; set; }
                public bool ShouldSerializeReceiptNo() { if (string.IsNullOrEmpty(ReceiptNo)) return false; else return true; }
                public string OrigRetFiledDate { get; set; }
                public bool ShouldSerializeOrigRetFiledDate() { if (string.IsNullOrEmpty(OrigRetFiledDate)) return false; else return true; }
                /// <summary>
                /// ResidentialStatus is always written; ConditionsResStatus only when non-empty.
                /// </summary>
                public string ResidentialStatus { get; set; }
                public string ConditionsResStatus { get; set; }
                public bool ShouldSerializeConditionsResStatus() { if (string.IsNullOrEmpty(ConditionsResStatus)) return false; else return true; }
                /// <summary>
                /// Dropped when null; a non-null wrapper is written together with its list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public JurisdictionresprevyrJSon JurisdictionResPrevYr { get; set; }
                /// <summary>
                /// Both stay counts are longs written even at 0.
                /// </summary>
                public long TotalPrStayIndiaPrevYr { get; set; }
                public long TotalPrStayIndia4PrecYr { get; set; }
                public string BenefitUs115HFlg { get; set; }
                public bool ShouldSerializeBenefitUs115HFlg() { if (string.IsNullOrEmpty(BenefitUs115HFlg)) return false; else return true; }
                public string PortugeseCC5A { get; set; }
                public bool ShouldSerializePortugeseCC5A() { if (string.IsNullOrEmpty(PortugeseCC5A)) return false; else return true; }
                /// <summary>
                /// AsseseeRepFlg has no ShouldSerialize method and is always written, whereas the
                /// AssesseeRep object is dropped when null. Nothing here ties the flag to whether
                /// the object is present.
                /// </summary>
                public string AsseseeRepFlg { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AssesseerepJSon AssesseeRep { get; set; }
                /// <summary>
                /// Each flag and its detail object, here and in the two pairs below, are gated
                /// separately: the flag by emptiness, the object by null. Setting one without the
                /// other is accepted.
                /// </summary>
                public string CompDirectorPrvYrFlg { get; set; }
                public bool ShouldSerializeCompDirectorPrvYrFlg() { if (string.IsNullOrEmpty(CompDirectorPrvYrFlg)) return false; else return true; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CompdirectorprvyrJSon CompDirectorPrvYr { get; set; }
                public string PartnerInFirmFlg { get; set; }
                public bool ShouldSerializePartnerInFirmFlg() { if (string.IsNullOrEmpty(PartnerInFirmFlg)) return false; else return true; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PartnerinfirmJSon PartnerInFirm { get; set; }
                public string HeldUnlistedEqShrPrYrFlg { get; set; }
                public bool ShouldSerializeHeldUnlistedEqShrPrYrFlg() { if (string.IsNullOrEmpty(HeldUnlistedEqShrPrYrFlg)) return false; else return true; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HeldunlistedeqshrpryrJSon HeldUnlistedEqShrPrYr { get; set; }
                public string NriPEinIndia { get; set; }
                public bool ShouldSerializeNriPEinIndia() { if (string.IsNullOrEmpty(NriPEinIndia)) return false; else return true; }
                public string NriSEPinIndia { get; set; }
                public bool ShouldSerializeNriSEPinIndia() { if (string.IsNullOrEmpty(NriSEPinIndia)) return false; else return true; }

                /// <summary>
                /// AggrPaymentTransac, NumberOfUsers and ForeignExchangeFlag have no checks and are
                /// always written. The two counts appear as 0 when unset.
                /// </summary>
                public long AggrPaymentTransac { get; set; }
                public long NumberOfUsers { get; set; }
                public string ForeignExchangeFlag { get; set; }
                public string FiiFpiFlag { get; set; }
                public bool ShouldSerializeFiiFpiFlag() { if (string.IsNullOrEmpty(FiiFpiFlag)) return false; else return true; }
                public string SebiRegnNo { get; set; }
                public bool ShouldSerializeSebiRegnNo() { if (string.IsNullOrEmpty(SebiRegnNo)) return false; else return true; }
            }

            /// <summary>
            /// Wrapper so that the list serializes under a JurisdictionResPrevYrDtls key inside
            /// JurisdictionResPrevYr, not as a bare array. The list has no ignore setting, so a
            /// wrapper holding a null list writes null for it.
            /// </summary>
            public class JurisdictionresprevyrJSon
            {
                public List<JurisdictionresprevyrdtlsJSon> JurisdictionResPrevYrDtls { get; set; }
            }
            /// <summary>
            /// Each entry always writes both fields, null included, in the order they appear in the
            /// list.
            /// </summary>
            public class JurisdictionresprevyrdtlsJSon
            {
                public string JurisdictionResidence { get; set; }
                public string TIN { get; set; }
            }
        }
    }
}

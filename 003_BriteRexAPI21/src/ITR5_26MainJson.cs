/*
 * Models the nested JSON document of an ITR-5 return so that Newtonsoft.Json can write it. The
 * root holds ITR, which holds ITR5, whose properties are the form's sections; the creation info,
 * form header and general part A section are declared as nested types here. The types hold no
 * logic beyond property initializers and Newtonsoft's ShouldSerialize convention. Under that
 * convention, a public bool method named ShouldSerialize plus a property name is called during
 * serialization, and a false result drops that property from the output. Optional members use it
 * or NullValueHandling.Ignore so that blank, zero or null values are left out rather than written,
 * while a caller fills the graph and hands the root to the serializer.
 */
namespace BriteRex.API21
{
public partial class ITR5_26MainJson
{
  
   /// <summary>
   /// Root of the serialized tree. No attribute guards it, so whether a null ITR is written rests
   /// on the serializer's own null setting.
   /// </summary>
   public ITRJson ITR { get; set; }


    #region ITR Json

    public partial class ITRJson
    {
        /// <summary>
        /// Single child of ITRJson. Its key is the plain property name ITR5, since no JsonProperty
        /// renames it.
        /// </summary>
        public ITR5Json ITR5 { get; set; }


        #region ITR5_Json

        public partial class ITR5Json
        {
            /// <summary>
            /// Header section. Its initializers run at construction, so a caller that never assigns
            /// IntermediaryCity still sends the initial value.
            /// </summary>
            public CreationInfoJson CreationInfo { get; set; }
            #region CreationInfoJson
            public class CreationInfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                /// <summary>
                /// Digest is held as plain text like the other header fields. Nothing in this type
                /// computes or checks it, so the caller must set it before serializing.
                /// </summary>
                public string Digest { get; set; }
                /// <summary>
                /// Only an initializer protects this value. Assigning null later is not filtered by
                /// any ShouldSerialize method or attribute here.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }
            #endregion

            /// <summary>
            /// Form header. All five string properties carry initializers, so a freshly constructed
            /// instance serializes complete without any assignment.
            /// </summary>
            public Form_ITR5Json Form_ITR5 { get; set; }
            #region Form_ITR5
            public class Form_ITR5Json
            {
                public string FormName { get; set; } = "ITR-5";
                public string Description { get; set; } = "For firms, AOPs and BOIs";
                /// <summary>
                /// These values are fixed literals. Nothing here derives them from the return's
                /// data, so any other value must be assigned by the caller.
                /// </summary>
                public string AssessmentYear { get; set; } = "2024";
                public string SchemaVer { get; set; } = "Ver1.0";
                public string FormVer { get; set; } = "Ver1.0";
            }
            #endregion

            /// <summary>
            /// Sections with no attribute, such as both general part A sections and the balance
            /// sheet, keep their key even when null under Newtonsoft's default settings. The
            /// attributed ones that follow drop out instead.
            /// </summary>
            public PartA_GEN1Json PartA_GEN1 { get; set; }
            public PartA_GEN2Json PartA_GEN2 { get; set; }
            public PARTA_BSJson PARTA_BS { get; set; }
            /// <summary>
            /// NullValueHandling.Ignore makes Newtonsoft skip the property whenever its value is
            /// null. Leaving an optional schedule unassigned therefore removes its key entirely
            /// instead of writing null.
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ManufacturingAccountJson ManufacturingAccount { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public TradingAccountJson TradingAccount { get; set; }
            public PARTA_PLJson PARTA_PL { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public PARTA_OIJSon PARTA_OI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public PARTA_QDJson PARTA_QD { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleHPJson ScheduleHP { get; set; }
            /// <summary>
            /// This and the other unattributed schedules (ScheduleDPM through ScheduleCG,
            /// ScheduleCYLA, ScheduleBFLA, ScheduleCFL and ScheduleVIA) are always emitted as keys.
            /// A null one appears as a null value under default settings.
            /// </summary>
            public CorpScheduleBPJson CorpScheduleBP { get; set; }
            public ScheduleDPMJson ScheduleDPM { get; set; }
            public ScheduleDOAJson ScheduleDOA { get; set; }
            public ScheduleDEPJson ScheduleDEP { get; set; }
            public ScheduleDCGJson ScheduleDCG { get; set; }
            public ScheduleESRJson ScheduleESR { get; set; }
            public ScheduleCGJson ScheduleCG { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule112AJson Schedule112A { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule115ADJson Schedule115AD { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleVDAJson ScheduleVDA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleOSJson ScheduleOS { get; set; }
            public ScheduleCYLAJson ScheduleCYLA { get; set; }
            public ScheduleBFLAJson ScheduleBFLA { get; set; }
            public ScheduleCFLJson ScheduleCFL { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ITRScheduleUDJson ITRScheduleUD { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleICDSJson ScheduleICDS { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule10AAJson Schedule10AA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80GJson Schedule80G { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80GGAJson Schedule80GGA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80GGCJson Schedule80GGC { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80IACJSon Schedule80IAC { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80LAJson Schedule80LA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80RAJson Schedule80RA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80_IAJson Schedule80_IA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80_IBJson Schedule80_IB { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80_ICJson Schedule80_IC { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule80PJson Schedule80P { get; set; }
            /// <summary>
            /// ScheduleVIA carries no attribute, so unlike the neighbouring deduction schedules it
            /// is not dropped when null.
            /// </summary>
            public ScheduleVIAJson ScheduleVIA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleAMTJson ScheduleAMT { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleAMTCJson ScheduleAMTC { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleSIJson ScheduleSI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleIFJson ScheduleIF { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleEIJson ScheduleEI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public SchedulePTIJson SchedulePTI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleTPSAJson ScheduleTPSA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public Schedule115TDJson Schedule115TD { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleFSIJson ScheduleFSI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleTR1Json ScheduleTR1 { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleFAJson ScheduleFA { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleGSTJson ScheduleGST { get; set; }
            /// <summary>
            /// A named JsonProperty maps this property to the key PartB-TI, because a hyphen cannot
            /// appear in a C# identifier. Only the key name changes, so a null value here is still
            /// written.
            /// </summary>
            [Newtonsoft.Json.JsonProperty("PartB-TI")]
            public PartB_TIJson PartB_TI { get; set; }
            /// <summary>
            /// No renaming attribute here, so the key keeps the underscore, unlike PartB-TI above.
            /// </summary>
            public PartB_TTIJson PartB_TTI { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleITJson ScheduleIT { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleTDS2Json ScheduleTDS2 { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleTDS3Json ScheduleTDS3 { get; set; }
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public ScheduleTCSJson ScheduleTCS { get; set; }
            /// <summary>
            /// Verification is dropped when null, like the tax payment schedules above it.
            /// </summary>
            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
            public VerificationJson Verification { get; set; }

            #region PartA_GEN1Json
            public partial class PartA_GEN1Json
            {
                /// <summary>
                /// OrgFirmInfo itself has no attribute, so it is emitted even when null. Its
                /// members decide individually whether they appear.
                /// </summary>
                public OrgFirmInfoJson OrgFirmInfo { get; set; }
                #region OrgFirmInfoJson
                /// <summary>
                /// Identity and contact block of the assessee. Each ShouldSerialize method tests
                /// its value at write time, not at assignment, so setting a member to an empty
                /// string just before serializing is enough to drop it.
                /// </summary>
                public class OrgFirmInfoJson
                {
                    public AssesseeNameJson AssesseeName { get; set; }
                    #region AssesseeNameJson
                    public class AssesseeNameJson
                    {
                        /// <summary>
                        /// SurNameOrOrgName is always written. Only the old name below is optional.
                        /// </summary>
                        public string SurNameOrOrgName { get; set; }
                        public string OrgOldName { get; set; }
                        /// <summary>
                        /// Null or "" gives false and omits OrgOldName. A single space is
                        /// non-empty, so " " is written.
                        /// </summary>
                        public bool ShouldSerializeOrgOldName()
                        {
                            if (string.IsNullOrEmpty(OrgOldName)) return false;
                            else return true;
                        }
                    }
                    #endregion
                    /// <summary>
                    /// PAN is written unconditionally; its content is not checked here.
                    /// </summary>
                    public string PAN { get; set; }
                    public string LLPINissuedByMCA { get; set; }
                    /// <summary>
                    /// Same empty test as OrgOldName: LLPINissuedByMCA appears only when it holds
                    /// at least one character.
                    /// </summary>
                    public bool ShouldSerializeLLPINissuedByMCA()
                    {
                        if (string.IsNullOrEmpty(LLPINissuedByMCA)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// Address has no attribute, so the key is present even when the object is
                    /// null.
                    /// </summary>
                    public AddressJson Address { get; set; }
                    #region AddressJson
                    /// <summary>
                    /// Primary address. Street-level text is filtered through Shared.IsValidText,
                    /// the pin code and secondary mobile fields through a zero test, and zip code
                    /// and secondary email through an empty test.
                    /// </summary>
                    public class AddressJson
                    {
                        public string ResidenceNo { get; set; }
                        /// <summary>
                        /// Relies on Shared.IsValidText alone, with no empty-string test first.
                        /// Whatever that method returns for null or "" decides whether ResidenceNo
                        /// is written.
                        /// </summary>
                        public bool ShouldSerializeResidenceNo()
                        {
                            if (Shared.IsValidText(ResidenceNo)) return true;

                            else return false;
                        }
                        public string ResidenceName { get; set; }
                        /// <summary>
                        /// Checks null or empty first, so Shared.IsValidText is only called with a
                        /// string of at least one character. A false result from either test omits
                        /// ResidenceName.
                        /// </summary>
                        public bool ShouldSerializeResidenceName()
                        {
                            if (string.IsNullOrEmpty(ResidenceName)) return false;

                            else if (Shared.IsValidText(ResidenceName)) return true;

                            else return false;
                        }
                        public string RoadOrStreet { get; set; }
                        /// <summary>
                        /// Same two-step test as ResidenceName: empty check, then
                        /// Shared.IsValidText.
                        /// </summary>
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (string.IsNullOrEmpty(RoadOrStreet)) return false;

                            else if (Shared.IsValidText(RoadOrStreet)) return true;

                            else return false;
                        }
                        public string LocalityOrArea { get; set; }
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            // Like ResidenceNo, this passes LocalityOrArea straight to
                            // Shared.IsValidText without the empty check used by the fields
                            // between them.
                            if (Shared.IsValidText(LocalityOrArea)) return true;

                            else return false;
                        }

                        /// <summary>
                        /// City, state and country codes have no ShouldSerialize method, so no
                        /// filtering is applied to them here.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }

                        /// <summary>
                        /// Declared as an int, so an unset pin code is 0 rather than null, and the
                        /// check below treats 0 as absent. Any non-zero value, such as 5 or even
                        /// -1, is written; 0 is omitted.
                        /// </summary>
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0) return true;

                            else return false;
                        }
                        /// <summary>
                        /// ZipCode is dropped when null or empty and written otherwise; its format
                        /// is not checked here.
                        /// </summary>
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode)) return false;

                            else return true;
                        }
                        /// <summary>
                        /// Landline block. It is omitted when null, but once an instance is present
                        /// both of its numbers are written, zeros included.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }
                        #region PhoneJson
                        public class PhoneJson
                        {
                            /// <summary>
                            /// Stored as long, so a leading zero in a typed code cannot survive
                            /// into the JSON value.
                            /// </summary>
                            public long STDcode { get; set; }
                            public long PhoneNo { get; set; }
                        }
                        #endregion
                        /// <summary>
                        /// Primary mobile fields have no ShouldSerialize method, so an unset value
                        /// is written as 0.
                        /// </summary>
                        public long CountryCodeMobile { get; set; }
                        public long MobileNo { get; set; }

                        public long CountryCodeMobileNoSec { get; set; }
                        /// <summary>
                        /// The secondary country code and number are tested separately. If only one
                        /// of them is non-zero, that one appears without the other.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            if (CountryCodeMobileNoSec != 0) return true;
                            else return false;
                        }
                        public long MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec()
                        {
                            if (MobileNoSec != 0) return true;
                            else return false;
                        }
                        /// <summary>
                        /// The primary email is always written. Only the secondary one is dropped
                        /// when null or empty.
                        /// </summary>
                        public string EmailAddress { get; set; }
                        public string EmailAddressSecondary { get; set; }
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            if (string.IsNullOrEmpty(EmailAddressSecondary)) return false;
                            else return true;
                        }
                    }
                    #endregion
                    /// <summary>
                    /// SecondaryAdd has no filter here, so its key is written whatever it holds.
                    /// </summary>
                    public string SecondaryAdd { get; set; }

                    /// <summary>
                    /// Omitted entirely when null. Once present, each optional member is filtered
                    /// by its own method below.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AlternateAddressJSON AlternateAddress { get; set; }
                    #region AlternateAddressJSON
                    /// <summary>
                    /// Unlike AddressJson, every text test here checks for null or empty before
                    /// calling Shared.IsValidText. CountryCode is optional here, and PinCode is a
                    /// long.
                    /// </summary>
                    public class AlternateAddressJSON
                    {
                        public string ResidenceNo { get; set; }
                        public bool ShouldSerializeResidenceNo()
                        {
                            if (string.IsNullOrEmpty(ResidenceNo)) return false;

                            else if (Shared.IsValidText(ResidenceNo)) return true;

                            else return false;
                        }
                        public string ResidenceName { get; set; }
                        public bool ShouldSerializeResidenceName()
                        {
                            if (string.IsNullOrEmpty(ResidenceName)) return false;

                            else if (Shared.IsValidText(ResidenceName)) return true;

                            else return false;
                        }
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (string.IsNullOrEmpty(RoadOrStreet)) return false;

                            else if (Shared.IsValidText(RoadOrStreet)) return true;

                            else return false;
                        }
                        public string LocalityOrArea { get; set; }
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            if (string.IsNullOrEmpty(LocalityOrArea)) return false;

                            else if (Shared.IsValidText(LocalityOrArea)) return true;

                            else return false;
                        }

                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// CountryCode is dropped when null or empty here, whereas AddressJson
                        /// always writes its CountryCode.
                        /// </summary>
                        public bool ShouldSerializeCountryCode()
                        {
                            if (string.IsNullOrEmpty(CountryCode)) return false;

                            else return true;
                        }
                        /// <summary>
                        /// Stored as long where AddressJson uses int. Both treat 0 as absent: 0 is
                        /// omitted, anything else is written.
                        /// </summary>
                        public long PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode == 0) return false;

                            else return true;
                        }
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode)) return false;

                            else return true;
                        }
                    }
                    #endregion
                    /// <summary>
                    /// The incorporation date is kept as text and always written, while
                    /// DateofBusCommencement below is dropped when null or empty. Neither value is
                    /// parsed or checked as a date here.
                    /// </summary>
                    public string DateOFFormOrIncorp { get; set; }
                    public string DateofBusCommencement { get; set; }
                    public bool ShouldSerializeDateofBusCommencement()
                    {
                        if (string.IsNullOrEmpty(DateofBusCommencement)) return false;
                        else return true;
                    }

                    /// <summary>
                    /// StatusOrCompanyType is always written; SubStatus below is omitted when null
                    /// or empty.
                    /// </summary>
                    public string StatusOrCompanyType { get; set; }
                    public string SubStatus { get; set; }
                    public bool ShouldSerializeSubStatus()
                    {
                        if (string.IsNullOrEmpty(SubStatus)) return false;
                        else return true;
                    }
                }
                #endregion
                /// <summary>
                /// FilingStatus has no attribute, so its key appears even when the object is null.
                /// </summary>
                public FilingStatusJson FilingStatus { get; set; }
                #region FilingStatusJson
                public partial class FilingStatusJson
                {
                    /// <summary>
                    /// ReturnFileSec has neither an attribute nor a ShouldSerialize method, so it
                    /// is always emitted.
                    /// </summary>
                    public ReturnFileSecJson ReturnFileSec { get; set; }

                    /// <summary>
                    /// Most flags and reference strings in this type follow one pattern: a
                    /// ShouldSerialize method returns false for null or "". An unset flag therefore
                    /// disappears from the JSON instead of being sent as an empty string.
                    /// </summary>
                    public string BusinessTrustFlag { get; set; }
                    public bool ShouldSerializeBusinessTrustFlag()
                    {
                        if (string.IsNullOrEmpty(BusinessTrustFlag)) return false;
                        else return true;
                    }
                    public string InvstmntFundRefrdSec115UB { get; set; }
                    public bool ShouldSerializeInvstmntFundRefrdSec115UB()
                    {
                        if (string.IsNullOrEmpty(InvstmntFundRefrdSec115UB)) return false;
                        else return true;
                    }

                    /// <summary>
                    /// Numeric, with 0 meaning "not supplied", so ShouldSerializeReceiptNo omits
                    /// it. Any other value, negative included, is written.
                    /// </summary>
                    public long ReceiptNo { get; set; }
                    

                    public bool ShouldSerializeReceiptNo()
                    {
                        if (ReceiptNo == 0) return false;
                        else return true;
                    }
                    /// <summary>
                    /// Filtered by the same null-or-empty test as the flags; the date text is not
                    /// validated.
                    /// </summary>
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (string.IsNullOrEmpty(OrigRetFiledDate)) return false;
                        else return true;
                    }

                    public string ResidentialStatus { get; set; }
                    public bool ShouldSerializeResidentialStatus()
                    {
                        if (string.IsNullOrEmpty(ResidentialStatus)) return false;
                        else return true;
                    }
                    public string ForeignExchangeFlag { get; set; }
                    public bool ShouldSerializeForeignExchangeFlag()
                    {
                        if (string.IsNullOrEmpty(ForeignExchangeFlag)) return false;
                        else return true;
                    }
                    public string StartUpDPIITFlag { get; set; }
                    public bool ShouldSerializeStartUpDPIITFlag()
                    {
                        if (string.IsNullOrEmpty(StartUpDPIITFlag)) return false;
                        else return true;
                    }
                    public string RecgnNumAllottedByDPIIT { get; set; }
                    public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                    {
                        if (string.IsNullOrEmpty(RecgnNumAllottedByDPIIT)) return false;
                        else return true;
                    }
                    public string InterMinisterialCertFlag { get; set; }
                    public bool ShouldSerializeInterMinisterialCertFlag()
                    {
                        if (string.IsNullOrEmpty(InterMinisterialCertFlag)) return false;
                        else return true;
                    }
                    public string CertificationNumber { get; set; }
                    public bool ShouldSerializeCertificationNumber()
                    {
                        if (string.IsNullOrEmpty(CertificationNumber)) return false;
                        else return true;
                    }
                    public string ifMSME { get; set; }
                    public bool ShouldSerializeifMSME()
                    {
                        if (string.IsNullOrEmpty(ifMSME)) return false;
                        else return true;
                    }
                    public string RegNumMSMEDAct2006 { get; set; }
                    public bool ShouldSerializeRegNumMSMEDAct2006()
                    {
                        if (string.IsNullOrEmpty(RegNumMSMEDAct2006)) return false;
                        else return true;
                    }
                    public string NRI_PE { get; set; }
                    public bool ShouldSerializeNRI_PE()
                    {
                        if (string.IsNullOrEmpty(NRI_PE)) return false;
                        else return true;
                    }
                    public string FiiFpiFlag { get; set; }
                    public bool ShouldSerializeFiiFpiFlag()
                    {
                        if (string.IsNullOrEmpty(FiiFpiFlag)) return false;
                        else return true;
                    }

                    public string NriSEPinIndia { get; set; }
                    public bool ShouldSerializeNriSEPinIndia()
                    {
                        if (string.IsNullOrEmpty(NriSEPinIndia)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// AggrPaymentTransac and NumberOfUsers are longs whose zero value is treated
                    /// as absent. A genuine count of 0 therefore cannot be sent through these
                    /// properties; it simply vanishes from the output.
                    /// </summary>
                    public long AggrPaymentTransac { get; set; }
                    public bool ShouldSerializeAggrPaymentTransac()
                    {
                        if (AggrPaymentTransac == 0) return false;
                        else return true;
                    }
                    public long NumberOfUsers { get; set; }
                    public bool ShouldSerializeNumberOfUsers()
                    {
                        if (NumberOfUsers == 0) return false;
                        else return true;

                    }
                    public string SebiRegnNo { get; set; }
                    public bool ShouldSerializeSebiRegnNo()
                    {
                        if (string.IsNullOrEmpty(SebiRegnNo)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// AsseseeRepFlg has neither a ShouldSerialize method nor an attribute, so it
                    /// is emitted even when null. The AssesseeRep object below is dropped when
                    /// null, and nothing here ties the flag to the object.
                    /// </summary>
                    public string AsseseeRepFlg { get; set; }



                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }
                    public string PartnerInFirmFlg { get; set; }
                    public bool ShouldSerializePartnerInFirmFlg()
                    {
                        if (string.IsNullOrEmpty(PartnerInFirmFlg)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// Same arrangement as AsseseeRepFlg: the flag is always written, while the
                    /// HeldUnlistedEqShrPrYr object below is dropped when null, independently of
                    /// the flag.
                    /// </summary>
                    public string HeldUnlistedEqShrPrYrFlg { get; set; }



                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }

                    /// <summary>
                    /// Carries both NullValueHandling.Ignore and a ShouldSerialize method. Either
                    /// one skips null, and the method also skips "".
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string IncFrmBusOrProf { get; set; }
                    public bool ShouldSerializeIncFrmBusOrProf()
                    {
                        if (string.IsNullOrEmpty(IncFrmBusOrProf)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// Only the attribute guards Form10IEAEarlierAYOldRegime, so null is left out
                    /// but an empty string is written, unlike the fields around it.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string Form10IEAEarlierAYOldRegime { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string Form10IEAAssYear { get; set; }
                    public bool ShouldSerializeForm10IEAAssYear()
                    {
                        if (string.IsNullOrEmpty(Form10IEAAssYear)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// Acknowledgement numbers are longs with 0 as the absent value, paired with
                    /// string fields that use the empty test. Each member is judged alone, so a
                    /// flag can be written with no acknowledgement number and vice versa.
                    /// </summary>
                    public long Form10IEAEarlierAYAckOldRegime { get; set; }
                    public bool ShouldSerializeForm10IEAEarlierAYAckOldRegime()
                    {
                        if (Form10IEAEarlierAYAckOldRegime == 0) return false;
                        else return true;
                    }
                    public string F10IEAEarlierAYNewRegime { get; set; }
                    public bool ShouldSerializeF10IEAEarlierAYNewRegime()
                    {
                        if (string.IsNullOrEmpty(F10IEAEarlierAYNewRegime)) return false;
                        else return true;
                    }
                    public string AssYrF10IEANewTaxReg { get; set; }
                    public bool ShouldSerializeAssYrF10IEANewTaxReg()
                    {
                        if (string.IsNullOrEmpty(AssYrF10IEANewTaxReg)) return false;
                        else return true;
                    }

                    /// <summary>
                    /// Same zero test as the old-regime acknowledgement above: 0 omits it, any
                    /// other value is written.
                    /// </summary>
                    public long Form10IEAEarlierAYAckNewRegime { get; set; }
                    public bool ShouldSerializeForm10IEAEarlierAYAckNewRegime()
                    {
                        if (Form10IEAEarlierAYAckNewRegime == 0) return false;
                        else return true;
                    }
                    public string F10IEACurrAYNewRegime { get; set; }
                    public bool ShouldSerializeF10IEACurrAYNewRegime()
                    {
                        if (string.IsNullOrEmpty(F10IEACurrAYNewRegime)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// Same double guard as IncFrmBusOrProf: the attribute skips null and the
                    /// method also skips "".
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string F10IEADateCurrAYNewTax { get; set; }
                    public bool ShouldSerializeF10IEADateCurrAYNewTax()
                    {
                        if (string.IsNullOrEmpty(F10IEADateCurrAYNewTax)) return false;
                        else return true;
                    }
                    public long F10IEAAckNoCurrAYNewTax { get; set; }
                    public bool ShouldSerializeF10IEAAckNoCurrAYNewTax()
                    {
                        if (F10IEAAckNoCurrAYNewTax == 0) return false;
                        else return true;
                    }
                    public string F10IEACurrAYOldRegime { get; set; }
                    public bool ShouldSerializeF10IEACurrAYOldRegime()
                    {
                        if (string.IsNullOrEmpty(F10IEACurrAYOldRegime)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// Date text for the current-year old-regime entry, guarded the same two ways
                    /// as its new-regime counterpart.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string F10IEADateCurrAYOldTax { get; set; }
                    public bool ShouldSerializeF10IEADateCurrAYOldTax()
                    {
                        if (string.IsNullOrEmpty(F10IEADateCurrAYOldTax)) return false;
                        else return true;
                    }
                    public long F10IEAAckNoCurrAYOldTax { get; set; }
                    public bool ShouldSerializeF10IEAAckNoCurrAYOldTax()
                    {
                        if (F10IEAAckNoCurrAYOldTax == 0) return false;
                        else return true;
                    }
                    /// <summary>
                    /// OptOldRegimeCurrAY has no filter, so unlike the optional fields above it,
                    /// the key is always present in the output.
                    /// </summary>
                    public string OptOldRegimeCurrAY { get; set; }
                }
                #endregion
            }
            #endregion
        }
        #endregion
    }
    #endregion
}
}

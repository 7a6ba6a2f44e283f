/*
 * Describes a tax-return document as nested classes that Newtonsoft.Json maps to JSON keys: the
 * root holds ITR, ITR holds ITR6, and ITR6's properties are the return's sections and schedules. A
 * caller fills the tree and the serializer walks it; reading JSON back fills the same properties.
 * Optional members are kept out of the output in two ways: reference-typed sections carry
 * NullValueHandling.Ignore, and scalar members have a ShouldSerialize method that the serializer
 * calls before writing that property. These methods test for a null or empty string or a zero
 * number, and they affect writing only, not reading. They read only their own property, plus the
 * Shared.IsValidText helper for some address lines, so call order does not matter.
 */
namespace BriteRex.API21
{
    public partial class ITR6_25MainJson
    {
        /// <summary>
        /// Serializes under the key "ITR". This wrapper level, with the ITR6 level below it, is why
        /// the form data sits two objects deep in the output.
        /// </summary>
        public ITRJSon ITR { get; set; }

        public partial class ITRJSon
        {
            /// <summary>
            /// Adds the second wrapper level, under the key "ITR6", which holds every section of
            /// the form.
            /// </summary>
            public ITR6JSon ITR6 { get; set; }

            /// <summary>
            /// Lists every section the form can carry. Sections with NullValueHandling.Ignore
            /// vanish from the output when left null. Sections without the attribute follow the
            /// serializer's own null handling, so under Newtonsoft's default settings a null one is
            /// written as a JSON null key rather than dropped.
            /// </summary>
            public class ITR6JSon
            {
                /// <summary>
                /// CreationInfo, Form_ITR6, PartA_GEN1 and PartA_GEN2For6 have no null-handling
                /// attribute, so a caller that leaves one unset still gets its key in the output
                /// (as null under default settings).
                /// </summary>
                public CreationInfoJSon CreationInfo { get; set; }
                public Form_ITR6JSon Form_ITR6 { get; set; }
                public PartA_GEN1JSon PartA_GEN1 { get; set; }
                public PartA_GEN2For6JSon PartA_GEN2For6 { get; set; }
                /// <summary>
                /// Both balance-sheet properties, this one and PARTA_BSIndAS, lack the Ignore
                /// attribute, so each is written whether or not it was filled.
                /// </summary>
                public PARTA_BSFor6FrmAY13JSon PARTA_BSFor6FrmAY13 { get; set; }
                public PARTA_BSIndASJSon PARTA_BSIndAS { get; set; }
                /// <summary>
                /// The manufacturing and trading accounts, in both the plain and the IndAS forms,
                /// are skipped when null, so a caller sets only the pair that applies.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ManufacturingAccountJSon ManufacturingAccount { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public TradingAccountJSon TradingAccount { get; set; }
                /// <summary>
                /// PARTA_PL and PARTA_PLIndAS, like the balance sheets, are always emitted because
                /// they have no Ignore attribute.
                /// </summary>
                public PARTA_PLJSon PARTA_PL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ManufacturingAccountIndASJSon ManufacturingAccountIndAS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public TradingAccountIndASJSon TradingAccountIndAS { get; set; }
                public PARTA_PLIndASJSon PARTA_PLIndAS { get; set; }
                /// <summary>
                /// PARTA_OI, PARTA_QD and PARTA_OL are dropped when null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public PARTA_OIJSon PARTA_OI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public PARTA_QDJSon PARTA_QD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public PARTA_OL PARTA_OL { get; set; }


                /// <summary>
                /// From here on, most schedules carry NullValueHandling.Ignore, so an unset
                /// schedule produces no key at all.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleHPJSon ScheduleHP { get; set; }
                /// <summary>
                /// CorpScheduleBP is the one schedule in this run without the Ignore attribute, so
                /// its key appears even when it is null.
                /// </summary>
                public CorpScheduleBPJSon CorpScheduleBP { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleDPMJSon ScheduleDPM { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleDOAJSon ScheduleDOA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleDEPJSon ScheduleDEP { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleDCGJSon ScheduleDCG { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleESRJSon ScheduleESR { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleCGJSon ScheduleCG { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public Schedule112AJSon Schedule112A { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public Schedule115ADJSon Schedule115AD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleVDAJson ScheduleVDA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleOSJSon ScheduleOS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleCYLAJSon ScheduleCYLA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleBFLAJSon ScheduleBFLA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleCFLJson ScheduleCFL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ITRScheduleUDJSon ITRScheduleUD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleICDSJson ScheduleICDS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public Schedule10AAJSon Schedule10AA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public Schedule80GJSon Schedule80G { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public Schedule80GGAJSon Schedule80GGA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public Schedule80GGCJSon Schedule80GGC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public Schedule80IACJSon Schedule80IAC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public Schedule80LAJson Schedule80LA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public Schedule80RAJSon Schedule80RA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public Schedule80_IAJSon Schedule80_IA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public Schedule80_IBJSon Schedule80_IB { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public Schedule80_ICJSon Schedule80_IC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleVIAJSon ScheduleVIA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleSIJSon ScheduleSI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleIFJSon ScheduleIF { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleEIJSon ScheduleEI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public SchedulePTIJson SchedulePTI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleMATJSon ScheduleMAT { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleMATCJSon ScheduleMATC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleBBSJSon ScheduleBBS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleTPSAJSon ScheduleTPSA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public Schedule115TDJson Schedule115TD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleFSIJson ScheduleFSI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleTR1JSon ScheduleTR1 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleFAJSon ScheduleFA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleSHJSon ScheduleSH { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleALJSon ScheduleAL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleGSTJSon ScheduleGST { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleFDJSon ScheduleFD { get; set; }
                /// <summary>
                /// The JSON key contains a hyphen, which a C# identifier cannot hold, so the name
                /// is mapped explicitly. The C# name uses an underscore instead.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(PropertyName = "PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// Unlike PartB_TI above, this property has no rename, so its key keeps the
                /// underscore as written. It also lacks the Ignore attribute and is always emitted.
                /// </summary>
                public PartB_TTIJSon PartB_TTI { get; set; }
                /// <summary>
                /// The tax-payment and deduction schedules (IT, TDS2, TDS3, TCS) are each omitted
                /// when null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleITJSon ScheduleIT { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleTDS2JSon ScheduleTDS2 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleTDS3JSon ScheduleTDS3 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public ScheduleTCSJson ScheduleTCS { get; set; }
               
                /// <summary>
                /// Verification is the last ITR6 property and is left out of the output when null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)] public VerificationJSon Verification { get; set; }

            }
            /// <summary>
            /// All six members are plain strings with no ShouldSerialize methods, so each key is
            /// written even when its value is null or empty.
            /// </summary>
            public class CreationInfoJSon
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string IntermediaryCity { get; set; }
                public string Digest { get; set; }
            }

            /// <summary>
            /// Holds five strings with no omission rules; every key is emitted whatever its value.
            /// </summary>
            public class Form_ITR6JSon
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }

            public partial class PartA_GEN1JSon
            {

                /// <summary>
                /// Both parts of the general section lack null-handling attributes, so their keys
                /// appear even when unset.
                /// </summary>
                public OrgfirmInfoJSon OrgFirmInfo { get; set; }
                public FilingStatusJSon FilingStatus { get; set; }

                /// <summary>
                /// The JSON key comes from the property name OrgFirmInfo, not from this class name,
                /// so the difference in capital letters between the two does not show in the
                /// output.
                /// </summary>
                public class OrgfirmInfoJSon
                {
                    public AssesseeNameJSon AssesseeName { get; set; }
                    public string PAN { get; set; }
                    public string CINissuedByMCA { get; set; }
                    /// <summary>
                    /// Newtonsoft looks for a public bool method named ShouldSerialize followed by
                    /// the property name and calls it before writing that property. Returning false
                    /// leaves the key out. Here both null and "" return false, so an empty CIN can
                    /// never be written as an empty string.
                    /// </summary>
                    public bool ShouldSerializeCINissuedByMCA()
                    {
                        return !string.IsNullOrEmpty(CINissuedByMCA);
                    }
                    /// <summary>
                    /// Address has no Ignore attribute, so a null address is still emitted as a
                    /// key.
                    /// </summary>
                    public AddressJSon Address { get; set; }
                    /// <summary>
                    /// The incorporation date is always written, while the business-commencement
                    /// date below is dropped when null or empty.
                    /// </summary>
                    public string DateOFFormOrIncorp { get; set; }
                    public string DateofBusCommencement { get; set; }
                    public bool ShouldSerializeDateofBusCommencement()
                    {
                        return !string.IsNullOrEmpty(DateofBusCommencement);
                    }
                    public string StatusOrCompanyType { get; set; }
                    /// <summary>
                    /// StatusOrCompanyType and DomesticCompFlg have no ShouldSerialize method and
                    /// are always written.
                    /// </summary>
                    public string DomesticCompFlg { get; set; }

                    /// <summary>
                    /// Mixes three omission rules. Some lines are decided by Shared.IsValidText,
                    /// some by an empty check followed by that helper, and the numeric fields are
                    /// decided by a test for zero. Fields with no rule are always written.
                    /// </summary>
                    public class AddressJSon
                    {
                        public string ResidenceNo { get; set; }
                        /// <summary>
                        /// The value goes straight to Shared.IsValidText, null included, so whether
                        /// a missing house number is written depends entirely on that helper.
                        /// </summary>
                        public bool ShouldSerializeResidenceNo()
                        {
                            return Shared.IsValidText(ResidenceNo);
                        }
                        public string ResidenceName { get; set; }
                        public bool ShouldSerializeResidenceName()
                        {
                            // Null or empty text returns false before Shared.IsValidText is
                            // reached, so the helper only ever sees non-empty text for this field
                            // and for RoadOrStreet.
                            if (string.IsNullOrEmpty(ResidenceName))
                                return false;
                            else return Shared.IsValidText(ResidenceName);
                        }
                        public string RoadOrStreet { get; set; }
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (string.IsNullOrEmpty(RoadOrStreet))
                                return false;
                            else return Shared.IsValidText(RoadOrStreet);
                        }
                        public string LocalityOrArea { get; set; }
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            // Like ResidenceNo, this hands the raw value to Shared.IsValidText
                            // without an empty check first.
                            return Shared.IsValidText(LocalityOrArea);
                        }
                        /// <summary>
                        /// City, state code and country code have no ShouldSerialize method, so
                        /// each is written even when null.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// Stored as an int, so "no PIN" can only be shown as 0, and 0 is what
                        /// suppresses the key.
                        /// </summary>
                        public int PinCode { get; set; }
                        public bool ShouldSerializePinCode()
                        {
                            // For example, PinCode 0 returns false and no PinCode key is written,
                            // while PinCode 123456 returns true and is written as a number.
                            return PinCode != 0 ? true : false;
                        }
                        /// <summary>
                        /// ZipCode is a string and is omitted when null or empty. It is independent
                        /// of PinCode, so both can appear if both are filled.
                        /// </summary>
                        public string ZipCode { get; set; }
                        public bool ShouldSerializeZipCode()
                        {
                            return !string.IsNullOrEmpty(ZipCode);
                        }
                        /// <summary>
                        /// A null Phone is skipped. A non-null one is written in full, because
                        /// PhoneJSon has no omission rules of its own.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public PhoneJSon Phone { get; set; }
                        public int CountryCodeMobile { get; set; }

                        /// <summary>
                        /// A mobile country code of 0 is left out, but MobileNo below has no such
                        /// method and is always written, even as 0.
                        /// </summary>
                        public bool ShouldSerializeCountryCodeMobile()
                        {
                            return CountryCodeMobile != 0 ? true : false;
                        }
                        public long MobileNo { get; set; }
                        /// <summary>
                        /// Both numbers are longs with no checks, so setting Phone at all emits
                        /// STDcode and PhoneNo, with 0 for any part left unset.
                        /// </summary>
                        public class PhoneJSon
                        {
                            public long STDcode { get; set; }
                            public long PhoneNo { get; set; }
                        }


                        /// <summary>
                        /// The secondary country code and secondary number are checked separately.
                        /// With MobileNoSec 9000000000 and CountryCodeMobileNoSec 0, only
                        /// MobileNoSec is written.
                        /// </summary>
                        public long CountryCodeMobileNoSec { get; set; }
                        public bool ShouldSerializeCountryCodeMobileNoSec()
                        {
                            return CountryCodeMobileNoSec != 0 ? true : false;
                        }
                        public long MobileNoSec { get; set; }
                        public bool ShouldSerializeMobileNoSec()
                        {
                            return MobileNoSec != 0 ? true : false;
                        }

                        /// <summary>
                        /// The primary email is always written, while the secondary one is dropped
                        /// when null or empty.
                        /// </summary>
                        public string EmailAddress { get; set; }
                        public string EmailAddressSecondary { get; set; }
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            return !string.IsNullOrEmpty(EmailAddressSecondary);
                        }
                    }

                    /// <summary>
                    /// The organisation name is always written. The old name appears only when it
                    /// has text.
                    /// </summary>
                    public class AssesseeNameJSon
                    {
                        public string SurNameOrOrgName { get; set; }
                        public string OrgOldName { get; set; }

                        public bool ShouldSerializeOrgOldName()
                        {
                            return !string.IsNullOrEmpty(OrgOldName);
                        }
                    }
                }


                public partial class FilingStatusJSon
                {
                    /// <summary>
                    /// ReturnFileSec has no attribute and is always emitted. Most of the other
                    /// filing fields that follow are conditional.
                    /// </summary>
                    public ReturnFileSecJSon ReturnFileSec { get; set; }
                    /// <summary>
                    /// A receipt number of 0 counts as absent, so the key is written only for a
                    /// nonzero value.
                    /// </summary>
                    public long ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        return ReceiptNo != 0 ? true : false;
                    }
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        return !string.IsNullOrEmpty(OrigRetFiledDate);
                    }
                    public string NoticeDateUnderSec { get; set; }
                    public bool ShouldSerializeNoticeDateUnderSec()
                    {
                        return !string.IsNullOrEmpty(NoticeDateUnderSec);
                    }
                    public string UniqueNumNoticeUs { get; set; }
                    public bool ShouldSerializeUniqueNumNoticeUs()
                    {
                        return !string.IsNullOrEmpty(UniqueNumNoticeUs);
                    }
                    /// <summary>
                    /// ResidentialStatus is always written.
                    /// </summary>
                    public string ResidentialStatus { get; set; }
                    /// <summary>
                    /// The 115BA fields (the flag, the year, the receipt number and the form date)
                    /// each have their own check. None depends on another, so any subset may
                    /// appear.
                    /// </summary>
                    public string Section115BA { get; set; }
                    public bool ShouldSerializeSection115BA()
                    {
                        return !string.IsNullOrEmpty(Section115BA);
                    }
                    public string Section115BAAY { get; set; }
                    public bool ShouldSerializeSection115BAAY()
                    {
                        return !string.IsNullOrEmpty(Section115BAAY);
                    }
                    public long ReceiptNo115BA { get; set; }
                    public bool ShouldSerializeReceiptNo115BA()
                    {
                        return ReceiptNo115BA != 0 ? true : false;
                    }
                    /// <summary>
                    /// The JSON key begins with a digit, which no C# identifier can, so the
                    /// property is renamed in code and mapped back here. The ShouldSerialize method
                    /// below uses the C# name, BAFormFiledDate.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(PropertyName = "115BAFormFiledDate")]
                    public string BAFormFiledDate { get; set; }
                    public bool ShouldSerializeBAFormFiledDate()
                    {
                        return !string.IsNullOrEmpty(BAFormFiledDate);
                    }
                    /// <summary>
                    /// The current-year fields follow the same pattern: strings are omitted when
                    /// null or empty, and the receipt number when it is 0.
                    /// </summary>
                    public string Section115CurrAY { get; set; }
                    public bool ShouldSerializeSection115CurrAY()
                    {
                        return !string.IsNullOrEmpty(Section115CurrAY);
                    }
                    public string SectionCurrAY { get; set; }
                    public bool ShouldSerializeSectionCurrAY()
                    {
                        return !string.IsNullOrEmpty(SectionCurrAY);
                    }
                    public string Section115CurrAYDate { get; set; }
                    public bool ShouldSerializeSection115CurrAYDate()
                    {
                        return !string.IsNullOrEmpty(Section115CurrAYDate);
                    }
                    public long Section115CurrAYRecNo { get; set; }
                    public bool ShouldSerializeSection115CurrAYRecNo()
                    {
                        return Section115CurrAYRecNo != 0 ? true : false;
                    }
                    /// <summary>
                    /// GrossReceipt is kept as a string, so it is omitted when empty rather than
                    /// when zero.
                    /// </summary>
                    public string GrossReceipt { get; set; }
                    public bool ShouldSerializeGrossReceipt()
                    {
                        return !string.IsNullOrEmpty(GrossReceipt);
                    }
                    /// <summary>
                    /// ResidentSec90, NRI_PE and NriSEPinIndia are each written only when they hold
                    /// text.
                    /// </summary>
                    public string ResidentSec90 { get; set; }
                    public bool ShouldSerializeResidentSec90()
                    {
                        return !string.IsNullOrEmpty(ResidentSec90);
                    }
                    public string NRI_PE { get; set; }
                    public bool ShouldSerializeNRI_PE()
                    {
                        return !string.IsNullOrEmpty(NRI_PE);
                    }
                    public string NriSEPinIndia { get; set; }
                    public bool ShouldSerializeNriSEPinIndia()
                    {
                        return !string.IsNullOrEmpty(NriSEPinIndia);
                    }
                    public long AggrPaymentTransac { get; set; }
                    public bool ShoulSerializeAggrPaymentTransac()
                    {
                        return AggrPaymentTransac != 0 ? true : false;
                    }
                    public long NumberOfUsers { get; set; }
                    public bool ShoulSerializeNumberOfUsers()
                    {
                        return NumberOfUsers != 0 ? true : false;
                    }
                    /// <summary>
                    /// The registration details (the law, the act description, the number and the
                    /// date) are checked one by one, so a partly filled registration emits only its
                    /// filled keys.
                    /// </summary>
                    public string RegistratedLaw { get; set; }
                    public bool ShouldSerializeRegistratedLaw()
                    {
                        return !string.IsNullOrEmpty(RegistratedLaw);
                    }
                    public string ActDesc { get; set; }
                    public bool ShouldSerializeActDesc()
                    {
                        return !string.IsNullOrEmpty(ActDesc);
                    }
                    public string ActRegNo { get; set; }
                    public bool ShouldSerializeActRegNo()
                    {
                        return !string.IsNullOrEmpty(ActRegNo);
                    }
                    public string ActRegDate { get; set; }
                    public bool ShouldSerializeActRegDate()
                    {
                        return !string.IsNullOrEmpty(ActRegDate);
                    }
                    /// <summary>
                    /// FinancialStmtFlag is always written, while IsIfsc is conditional.
                    /// </summary>
                    public string FinancialStmtFlag { get; set; }
                    public string IsIfsc { get; set; }
                    public bool ShouldSerializeIsIfsc()
                    {
                        return !string.IsNullOrEmpty(IsIfsc);
                    }
                    /// <summary>
                    /// UnderLiquidation and FiiFpiFlag are always written. SebiRegnNo appears only
                    /// when it holds text.
                    /// </summary>
                    public string UnderLiquidation { get; set; }
                    public string FiiFpiFlag { get; set; }
                    public string SebiRegnNo { get; set; }
                    public bool ShouldSerializeSebiRegnNo()
                    {
                        return !string.IsNullOrEmpty(SebiRegnNo);
                    }
                    /// <summary>
                    /// Both flags are always written. The representative details below are written
                    /// only when AssesseeRep is non-null, regardless of the flag's value.
                    /// </summary>
                    public string Sec581AFlag { get; set; }
                    public string AsseseeRepFlg { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }
                    /// <summary>
                    /// The startup flag is always written, while the recognition number,
                    /// certificate flag, certificate number and Form 2 details are each
                    /// conditional.
                    /// </summary>
                    public string StartUpDPIITFlag { get; set; }
                    public string RecgnNumAllottedByDPIIT { get; set; }
                    public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                    {
                        return !string.IsNullOrEmpty(RecgnNumAllottedByDPIIT);
                    }
                    public string InterMinisterialCertFlag { get; set; }
                    public bool ShouldSerializeInterMinisterialCertFlag()
                    {
                        return !string.IsNullOrEmpty(InterMinisterialCertFlag);
                    }
                    public string CertificationNumber { get; set; }
                    public bool ShouldSerializeCertificationNumber()
                    {
                        return !string.IsNullOrEmpty(CertificationNumber);
                    }
                    public string Form2AccordPara5DPIITFlag { get; set; }
                    public bool ShouldSerializeForm2AccordPara5DPIITFlag()
                    {
                        return !string.IsNullOrEmpty(Form2AccordPara5DPIITFlag);
                    }
                    public string DateOfFilingForm2 { get; set; }
                    public bool ShouldSerializeDateOfFilingForm2()
                    {
                        return !string.IsNullOrEmpty(DateOfFilingForm2);
                    }
                    /// <summary>
                    /// ItrFilingDueDate is omitted when null or empty.
                    /// </summary>
                    public string ItrFilingDueDate { get; set; }
                    public bool ShouldSerializeItrFilingDueDate()
                    {
                        return !string.IsNullOrEmpty(ItrFilingDueDate);
                    }
                    /// <summary>
                    /// LEIDtls has no attribute. If it is set with both members empty, both are
                    /// suppressed and it is written as an empty object, {}. If it is null, it
                    /// follows the serializer's null handling.
                    /// </summary>
                    public LEIDtlsJSon LEIDtls { get; set; }
                    public string ifMSME { get; set; }
                    /// <summary>
                    /// The method name keeps the property's own spelling, lower-case i included,
                    /// because the serializer finds it by that exact name.
                    /// </summary>
                    public bool ShouldSerializeifMSME()
                    {
                        return !string.IsNullOrEmpty(ifMSME);
                    }
                    /// <summary>
                    /// The registration number and the 44AB condition are each written only when
                    /// they hold text.
                    /// </summary>
                    public string RegNumMSMEDAct2006 { get; set; }
                    public bool ShouldSerializeRegNumMSMEDAct2006()
                    {
                        return !string.IsNullOrEmpty(RegNumMSMEDAct2006);
                    }
                    public string Cndnfor44AB { get; set; }
                    public bool ShouldSerializeCndnfor44AB()
                    {
                        return !string.IsNullOrEmpty(Cndnfor44AB);
                    }

                    /// <summary>
                    /// Both members are dropped when null or empty, which is what lets a filled but
                    /// blank instance serialize as {}.
                    /// </summary>
                    public class LEIDtlsJSon
                    {
                        public string LEINumber { get; set; }
                        public bool ShouldSerializeLEINumber()
                        {
                            return !string.IsNullOrEmpty(LEINumber);
                        }
                        public string ValidUptoDate { get; set; }
                        public bool ShouldSerializeValidUptoDate()
                        {
                            return !string.IsNullOrEmpty(ValidUptoDate);
                        }
                        
                    }

                    public partial class AssesseeRepJson
                    {
                        /// <summary>
                        /// The five representative fields have no omission rules, so all five keys
                        /// are written whenever AssesseeRep itself is non-null.
                        /// </summary>
                        public string RepName { get; set; }
                        public string RepCapacity { get; set; }
                        public string RepAddress { get; set; }
                        public string RepPAN { get; set; }
                        public string RepAadhaar { get; set; }
                    }
                }
            }
        }

    }
}

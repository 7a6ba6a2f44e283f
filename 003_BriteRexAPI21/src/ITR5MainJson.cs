/*
 * Models one return document as a tree of plain Newtonsoft.Json data classes. ITR5MainJson holds
 * ITR, which holds ITR5, whose properties are the sections written under it, so serializing an
 * ITR5MainJson yields nested objects keyed "ITR" then "ITR5". The classes carry no logic beyond
 * rules that decide what gets written: NullValueHandling.Ignore drops a null object or list, and
 * each ShouldSerializeX method drops a null or empty string or a zero number. Newtonsoft.Json
 * finds each such method by name and calls it before writing X. Callers build the tree, fill the
 * sections they need and pass the root to the serializer; reading JSON back fills the same tree
 * and ignores the ShouldSerialize methods.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5MainJson
    {
        /// <summary>
        /// The only root property. It has no NullValueHandling.Ignore, so with default serializer
        /// settings a null ITR is written as "ITR": null rather than left out.
        /// </summary>
        public ITRJson ITR
        {
            get; set;
        }

        public partial class ITRJson
        {
            /// <summary>
            /// The nested class names never reach the JSON; only property names become keys.
            /// Renaming this property changes the output, while renaming ITR5Json does not.
            /// </summary>
            public ITR5Json ITR5
            {
                get; set;
            }
            public partial class ITR5Json
            {
                /// <summary>
                /// Sections without NullValueHandling.Ignore, like this one, are written as null
                /// when unset under default settings. Sections with the attribute vanish from the
                /// output instead, so adding or removing it changes whether a key is present at
                /// all.
                /// </summary>
                public CreationInfoJson CreationInfo
                {
                    get; set;
                }

                /// <summary>
                /// Assigning a new Form_ITR5Json is enough to emit a complete header block, because
                /// every property of that class starts with a value.
                /// </summary>
                public Form_ITR5Json Form_ITR5
                {
                    get; set;
                }
                /// <summary>
                /// PartA_GEN1 and PartA_GEN2 are both defined below; their fields decide for
                /// themselves whether they are written.
                /// </summary>
                public PartA_GEN1Json PartA_GEN1
                {
                    get; set;
                }
                public PartA_GEN2Json PartA_GEN2
                {
                    get; set;
                }
                public PARTA_BSJson PARTA_BS
                {
                    get; set;
                }
                public ManufacturingAccountJson ManufacturingAccount
                {
                    get; set;
                }
                public TradingAccountJson TradingAccount
                {
                    get; set;
                }
                public PARTA_PLJson PARTA_PL
                {
                    get; set;
                }
                public PARTA_OIJSon PARTA_OI
                {
                    get; set;
                }
                /// <summary>
                /// Unlike the sections above it, a null PARTA_QD is left out of the output rather
                /// than written as null. The same attribute recurs on most of the schedules that
                /// follow.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_QDJson PARTA_QD
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP
                {
                    get; set;
                }
                /// <summary>
                /// CorpScheduleBP through ScheduleCFL carry no attribute, so each appears in the
                /// output, as null if unset, whatever the attributed schedules around them hold.
                /// </summary>
                public CorpScheduleBPJson CorpScheduleBP
                {
                    get; set;
                }
                public ScheduleDPMJson ScheduleDPM
                {
                    get; set;
                }
                public ScheduleDOAJson ScheduleDOA
                {
                    get; set;
                }
                public ScheduleDEPJson ScheduleDEP
                {
                    get; set;
                }
                public ScheduleDCGJson ScheduleDCG
                {
                    get; set;
                }
                public ScheduleESRJson ScheduleESR
                {
                    get; set;
                }
                public ScheduleCGJson ScheduleCG
                {
                    get; set;
                }
                /// <summary>
                /// Schedule112A and Schedule115AD are dropped when null, while ScheduleCG just
                /// above is still written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule112AJson Schedule112A
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115ADJson Schedule115AD
                {
                    get; set;
                }
                public ScheduleOSJson ScheduleOS
                {
                    get; set;
                }
                public ScheduleCYLAJson ScheduleCYLA
                {
                    get; set;
                }
                public ScheduleBFLAJson ScheduleBFLA
                {
                    get; set;
                }
                public ScheduleCFLJson ScheduleCFL
                {
                    get; set;
                }
                /// <summary>
                /// ITRScheduleUD is written even when null, unlike ScheduleICDS and the other
                /// attributed schedules that follow it.
                /// </summary>
                public ITRScheduleUDJson ITRScheduleUD
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleICDSJson ScheduleICDS
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule10AAJson Schedule10AA
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GJson Schedule80G
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80GGAJson Schedule80GGA
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80RAJson Schedule80RA
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IAJson Schedule80_IA
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_IBJson Schedule80_IB
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80_ICJson Schedule80_IC
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80PJson Schedule80P
                {
                    get; set;
                }
                /// <summary>
                /// ScheduleVIA has no attribute, so it is written even when the attributed
                /// schedules around it are null and omitted.
                /// </summary>
                public ScheduleVIAJson ScheduleVIA
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAMTJson ScheduleAMT
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAMTCJson ScheduleAMTC
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSIJson ScheduleSI
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIFJson ScheduleIF
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleEIJson ScheduleEI
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SchedulePTIJson SchedulePTI
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTPSAJson ScheduleTPSA
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFSIJson ScheduleFSI
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTR1Json ScheduleTR1
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFAJson ScheduleFA
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleGSTJson ScheduleGST
                {
                    get; set;
                }
                /// <summary>
                /// The explicit name is needed because the key contains a hyphen, which a C#
                /// identifier cannot hold; without it the key would be PartB_TI. The attribute sets
                /// only the name, so a null PartB_TI is still written as null.
                /// </summary>
                [JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI
                {
                    get; set;
                }
                /// <summary>
                /// Written under its plain property name, underscore included, unlike PartB_TI just
                /// above.
                /// </summary>
                public PartB_TTIJson PartB_TTI
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleITJson ScheduleIT
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS2Json ScheduleTDS2
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS3Json ScheduleTDS3
                {
                    get; set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS
                {
                    get; set;
                }
                /// <summary>
                /// The last section in declaration order; it is dropped when null like most of the
                /// schedules before it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public VerificationJson Verification
                {
                    get; set;
                }

                /// <summary>
                /// All plain strings with no ShouldSerialize methods, so an unset one is written as
                /// null under default settings rather than omitted.
                /// </summary>
                public class CreationInfoJson
                {
                    public string SWVersionNo
                    {
                        get; set;
                    }
                    public string SWCreatedBy
                    {
                        get; set;
                    }
                    public string JSONCreatedBy
                    {
                        get; set;
                    }
                    public string JSONCreationDate
                    {
                        get; set;
                    }
                    /// <summary>
                    /// Only a string slot; nothing in this class computes or checks it, so whatever
                    /// the caller stores is written as given.
                    /// </summary>
                    public string Digest
                    {
                        get; set;
                    }
                    /// <summary>
                    /// Every new instance starts with "Delhi", which is written unless changed.
                    /// When JSON without this key is read in, the initializer value stays in place.
                    /// </summary>
                    public string IntermediaryCity
                    {
                        get; set;
                    } = "Delhi";
                }

                /// <summary>
                /// Header values come from initializers, so a fresh instance serializes as a full
                /// block. A caller overwrites them when other values are needed, and reading JSON
                /// that carries these keys replaces them.
                /// </summary>
                public class Form_ITR5Json
                {
                    public string FormName
                    {
                        get; set;
                    } = "ITR-5";
                    public string Description
                    {
                        get; set;
                    } = "For firms, AOPs and BOIs";
                    /// <summary>
                    /// Held as a string, so it is written in quotes rather than as a JSON number.
                    /// </summary>
                    public string AssessmentYear
                    {
                        get; set;
                    } = "2021";
                    /// <summary>
                    /// SchemaVer and FormVer start equal but are separate fields; changing one
                    /// leaves the other as it was.
                    /// </summary>
                    public string SchemaVer
                    {
                        get; set;
                    } = "Ver1.0";
                    public string FormVer
                    {
                        get; set;
                    } = "Ver1.0";
                }

                /// <summary>
                /// Both properties are plain object references without null handling, so an unset
                /// one is written as null.
                /// </summary>
                public class PartA_GEN1Json
                {
                    public OrgFirmInfoJson OrgFirmInfo
                    {
                        get; set;
                    }
                    public FilingStatusJson FilingStatus
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Required fields such as PAN and StatusOrCompanyType have no check and are
                    /// always written. Optional ones pair with a ShouldSerialize method that drops
                    /// them when empty.
                    /// </summary>
                    public class OrgFirmInfoJson
                    {
                        public AssesseeNameJson AssesseeName
                        {
                            get; set;
                        }
                        /// <summary>
                        /// Always written, as null when unset, while the optional string fields
                        /// around it go through ShouldSerialize checks.
                        /// </summary>
                        public string PAN
                        {
                            get; set;
                        }
                        public string LLPINissuedByMCA
                        {
                            get; set;
                        }
                        /// <summary>
                        /// Newtonsoft.Json links this method to LLPINissuedByMCA by name, so the
                        /// two must be renamed together. It returns false for both null and "", so
                        /// an empty value yields no key rather than an empty string.
                        /// </summary>
                        public bool ShouldSerializeLLPINissuedByMCA()
                        {
                            return !string.IsNullOrEmpty(LLPINissuedByMCA);
                        }

                        public AddressJson Address
                        {
                            get; set;
                        }
                        /// <summary>
                        /// Dates are kept as strings with no parsing or format check here, so the
                        /// text is written exactly as set.
                        /// </summary>
                        public string DateOFFormOrIncorp
                        {
                            get; set;
                        }
                        public string DateofBusCommencement
                        {
                            get; set;
                        }
                        /// <summary>
                        /// Same rule as for LLPINissuedByMCA: an unset commencement date drops the
                        /// key instead of writing null or "".
                        /// </summary>
                        public bool ShouldSerializeDateofBusCommencement()
                        {
                            return !string.IsNullOrEmpty(DateofBusCommencement);
                        }

                        public string StatusOrCompanyType
                        {
                            get; set;
                        }
                        /// <summary>
                        /// SubStatus is optional in the same way, while StatusOrCompanyType above
                        /// has no check and is always written.
                        /// </summary>
                        public string SubStatus
                        {
                            get; set;
                        }
                        public bool ShouldSerializeSubStatus()
                        {
                            return !string.IsNullOrEmpty(SubStatus);
                        }

                        /// <summary>
                        /// SurNameOrOrgName is always written; only OrgOldName can be dropped.
                        /// </summary>
                        public class AssesseeNameJson
                        {

                            public string SurNameOrOrgName
                            {
                                get; set;
                            }
                            public string OrgOldName
                            {
                                get; set;
                            }
                            /// <summary>
                            /// An empty OrgOldName is omitted, so leaving it unset and setting it
                            /// to "" give the same output.
                            /// </summary>
                            public bool ShouldSerializeOrgOldName()
                            {
                                return !string.IsNullOrEmpty(OrgOldName);
                            }
                        }
                        /// <summary>
                        /// Mixes two ways of dropping optional data: ShouldSerialize methods for
                        /// strings and numbers, and NullValueHandling.Ignore for the nested Phone
                        /// object. Fields with neither, such as ResidenceNo, LocalityOrArea or
                        /// StateCode, are always written.
                        /// </summary>
                        public class AddressJson
                        {
                            public string ResidenceNo
                            {
                                get; set;
                            }
                            public string ResidenceName
                            {
                                get; set;
                            }
                            public bool ShouldSerializeResidenceName()
                            {
                                return !string.IsNullOrEmpty(ResidenceName);
                            }
                            public string RoadOrStreet
                            {
                                get; set;
                            }
                            public bool ShouldSerializeRoadOrStreet()
                            {
                                return !string.IsNullOrEmpty(RoadOrStreet);
                            }

                            public string LocalityOrArea
                            {
                                get; set;
                            }
                            public string CityOrTownOrDistrict
                            {
                                get; set;
                            }
                            /// <summary>
                            /// StateCode and CountryCode are plain strings with no check, so both
                            /// appear even when null.
                            /// </summary>
                            public string StateCode
                            {
                                get; set;
                            }
                            public string CountryCode
                            {
                                get; set;
                            }
                            /// <summary>
                            /// An int, so an unset pin code is 0 rather than null;
                            /// ShouldSerializePinCode below turns that 0 into a missing key.
                            /// </summary>
                            public int PinCode
                            {
                                get; set;
                            }
                            /// <summary>
                            /// Because 0 doubles as "not set", a real value of 0 can never be
                            /// written. For example, PinCode = 123456 writes "PinCode": 123456,
                            /// while PinCode = 0 omits the key. ZipCode below follows the string
                            /// rule instead.
                            /// </summary>
                            public bool ShouldSerializePinCode()
                            {
                                return PinCode != 0;
                            }
                            public string ZipCode
                            {
                                get; set;
                            }
                            public bool ShouldSerializeZipCode()
                            {
                                return !string.IsNullOrEmpty(ZipCode);
                            }

                            /// <summary>
                            /// When Phone is null the whole block disappears; when present, both of
                            /// its numbers are written.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public PhoneJson Phone
                            {
                                get; set;
                            }
                            /// <summary>
                            /// Unlike the secondary mobile fields, CountryCodeMobile and MobileNo
                            /// have no ShouldSerialize method, so an unset value is written as 0.
                            /// </summary>
                            public long CountryCodeMobile
                            {
                                get; set;
                            }
                            /// <summary>
                            /// A long rather than an int: a value such as 9876543210 exceeds int's
                            /// maximum of 2,147,483,647 but fits in a long.
                            /// </summary>
                            public long MobileNo
                            {
                                get; set;
                            }
                            public long CountryCodeMobileNoSec
                            {
                                get; set;
                            }
                            /// <summary>
                            /// A zero secondary country code is dropped independently of
                            /// MobileNoSec; setting one and not the other writes only the non-zero
                            /// field.
                            /// </summary>
                            public bool ShouldSerializeCountryCodeMobileNoSec()
                            {
                                return CountryCodeMobileNoSec != 0;
                            }
                            public long MobileNoSec
                            {
                                get; set;
                            }
                            public bool ShouldSerializeMobileNoSec()
                            {
                                return MobileNoSec != 0;
                            }
                            public string EmailAddress
                            {
                                get; set;
                            }
                            public string EmailAddressSecondary
                            {
                                get; set;
                            }
                            /// <summary>
                            /// Null or empty drops the secondary address, while EmailAddress above
                            /// is always written.
                            /// </summary>
                            public bool ShouldSerializeEmailAddressSecondary()
                            {
                                return !string.IsNullOrEmpty(EmailAddressSecondary);
                            }

                            /// <summary>
                            /// Both numbers are always written once Phone itself is set, 0 for an
                            /// unset one. Whether the block appears at all depends only on Phone
                            /// being non-null.
                            /// </summary>
                            public class PhoneJson
                            {
                                public long STDcode
                                {
                                    get; set;
                                }
                                public long PhoneNo
                                {
                                    get; set;
                                }
                            }

                        }
                    }

                    /// <summary>
                    /// Pairs several flag strings with optional detail objects: AsseseeRepFlg with
                    /// AssesseeRep, HeldUnlistedEqShrPrYrFlg with HeldUnlistedEqShrPrYr, and
                    /// PartnerInFirmFlg with PartnerInFirm. Nothing in this class ties a flag's
                    /// value to whether its detail object is set.
                    /// </summary>
                    public class FilingStatusJson
                    {
                        /// <summary>
                        /// No null handling here, so an unset ReturnFileSec is written as null.
                        /// </summary>
                        public ReturnFileSecJson ReturnFileSec
                        {
                            get; set;
                        }
                        /// <summary>
                        /// BusinessTrustFlag and InvstmntFundRefrdSec115UB have no check and are
                        /// written even when null.
                        /// </summary>
                        public string BusinessTrustFlag
                        {
                            get; set;
                        }
                        public string InvstmntFundRefrdSec115UB
                        {
                            get; set;
                        }
                        public long ReceiptNo
                        {
                            get; set;
                        }
                        /// <summary>
                        /// A zero receipt number counts as absent and is dropped, just as an empty
                        /// OrigRetFiledDate below is. ReceiptNo = 0 writes nothing; ReceiptNo =
                        /// 12345 writes "ReceiptNo": 12345.
                        /// </summary>
                        public bool ShouldSerializeReceiptNo()
                        {
                            return ReceiptNo != 0;
                        }
                        public string OrigRetFiledDate
                        {
                            get; set;
                        }
                        public bool ShouldSerializeOrigRetFiledDate()
                        {
                            return !string.IsNullOrEmpty(OrigRetFiledDate);
                        }
                        /// <summary>
                        /// ResidentialStatus, ForeignExchangeFlag and StartUpDPIITFlag are always
                        /// written; only the number that follows the startup flag is optional.
                        /// </summary>
                        public string ResidentialStatus
                        {
                            get; set;
                        }
                        public string ForeignExchangeFlag
                        {
                            get; set;
                        }
                        public string StartUpDPIITFlag
                        {
                            get; set;
                        }
                        public string RecgnNumAllottedByDPIIT
                        {
                            get; set;
                        }
                        /// <summary>
                        /// The recognition number is dropped when empty, whatever StartUpDPIITFlag
                        /// holds.
                        /// </summary>
                        public bool ShouldSerializeRecgnNumAllottedByDPIIT()
                        {
                            return !string.IsNullOrEmpty(RecgnNumAllottedByDPIIT);
                        }
                        /// <summary>
                        /// The flag is always written, and the certificate number below only when
                        /// non-empty; nothing here checks that they agree.
                        /// </summary>
                        public string InterMinisterialCertFlag
                        {
                            get; set;
                        }
                        public string CertificationNumber
                        {
                            get; set;
                        }

                        public bool ShouldSerializeCertificationNumber()
                        {
                            return !string.IsNullOrEmpty(CertificationNumber);
                        }
                        public string NRI_PE
                        {
                            get; set;
                        }
                        /// <summary>
                        /// NRI_PE is dropped when null or empty.
                        /// </summary>
                        public bool ShouldSerializeNRI_PE()
                        {
                            return !string.IsNullOrEmpty(NRI_PE);
                        }
                        /// <summary>
                        /// FiiFpiFlag is always written, and SebiRegnNo below is omitted when
                        /// empty.
                        /// </summary>
                        public string FiiFpiFlag
                        {
                            get; set;
                        }
                        public string SebiRegnNo
                        {
                            get; set;
                        }
                        public bool ShouldSerializeSebiRegnNo()
                        {
                            return !string.IsNullOrEmpty(SebiRegnNo);
                        }
                        /// <summary>
                        /// The key is written exactly as this property is spelled, which differs
                        /// from AssesseeRep below; correcting the spelling would change the output
                        /// key.
                        /// </summary>
                        public string AsseseeRepFlg
                        {
                            get; set;
                        }
                        /// <summary>
                        /// Dropped when null, so a filing with no representative writes no
                        /// AssesseeRep key at all.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AssesseeRepJson AssesseeRep
                        {
                            get; set;
                        }
                        public string PartnerInFirmFlg
                        {
                            get; set;
                        }
                        /// <summary>
                        /// Both flags are always written. The detail objects follow with
                        /// HeldUnlistedEqShrPrYr first, so keys come out in declaration order
                        /// rather than in the order of the flags.
                        /// </summary>
                        public string HeldUnlistedEqShrPrYrFlg
                        {
                            get; set;
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr
                        {
                            get; set;
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PartnerInFirmJson PartnerInFirm
                        {
                            get; set;
                        }
                        /// <summary>
                        /// IncomeTaxSec is a long with no ShouldSerialize check, so it is always
                        /// written, as 0 when unset. Every other field in this class is optional.
                        /// </summary>
                        public class ReturnFileSecJson
                        {
                            public long IncomeTaxSec
                            {
                                get; set;
                            }
                            public string NewTaxRegime
                            {
                                get; set;
                            }
                            public bool ShouldSerializeNewTaxRegime()
                            {
                                return !string.IsNullOrEmpty(NewTaxRegime);
                            }
                            public string Form10IFDate
                            {
                                get; set;
                            }
                            public bool ShouldSerializeForm10IFDate()
                            {
                                return !string.IsNullOrEmpty(Form10IFDate);
                            }
                            public long Form10IFAckNo
                            {
                                get; set;
                            }
                            /// <summary>
                            /// A zero acknowledgement number is treated as missing, matching how an
                            /// empty Form10IFDate is handled above.
                            /// </summary>
                            public bool ShouldSerializeForm10IFAckNo()
                            {
                                return Form10IFAckNo != 0;
                            }
                            public string NoticeNo
                            {
                                get; set;
                            }
                            /// <summary>
                            /// NoticeNo and NoticeDate are checked separately, so one can be
                            /// written without the other.
                            /// </summary>
                            public bool ShouldSerializeNoticeNo()
                            {
                                return !string.IsNullOrEmpty(NoticeNo);
                            }
                            public string NoticeDate
                            {
                                get; set;
                            }
                            public bool ShouldSerializeNoticeDate()
                            {
                                return !string.IsNullOrEmpty(NoticeDate);
                            }
                        }
                        /// <summary>
                        /// Every field except RepAadhaar is always written once AssesseeRep is set,
                        /// as null when unset.
                        /// </summary>
                        public class AssesseeRepJson
                        {
                            public string RepName
                            {
                                get; set;
                            }
                            public string RepCapacity
                            {
                                get; set;
                            }
                            public string RepAddress
                            {
                                get; set;
                            }
                            public string RepPAN
                            {
                                get; set;
                            }
                            public string RepAadhaar
                            {
                                get; set;
                            }
                            public bool ShouldSerializeRepAadhaar()
                            {
                                return !string.IsNullOrEmpty(RepAadhaar);
                            }
                        }

                        /// <summary>
                        /// The list has no null handling, so an instance with no list writes
                        /// "PartnerInFirmDtls": null, while an empty list writes [].
                        /// </summary>
                        public class PartnerInFirmJson
                        {
                            public List<PartnerInFirmDtlsJson> PartnerInFirmDtls
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Both fields are plain strings written as null when unset; neither
                            /// has a ShouldSerialize method.
                            /// </summary>
                            public class PartnerInFirmDtlsJson
                            {
                                public string NameOfFirm
                                {
                                    get; set;
                                }
                                public string PAN
                                {
                                    get; set;
                                }
                            }
                        }
                        /// <summary>
                        /// Like PartnerInFirmJson, a null list here is written as null and an empty
                        /// list as [].
                        /// </summary>
                        public class HeldUnlistedEqShrPrYrJson
                        {
                            public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Opening and closing balances are always written, as 0 when unset.
                            /// The per-year acquisition and transfer fields are dropped when zero
                            /// or empty.
                            /// </summary>
                            public class HeldUnlistedEqShrPrYrDtlsJson
                            {
                                public string NameOfCompany
                                {
                                    get; set;
                                }
                                public string CompanyType
                                {
                                    get; set;
                                }
                                public string PAN
                                {
                                    get; set;
                                }
                                /// <summary>
                                /// PAN is optional in this row, unlike the PAN fields elsewhere in
                                /// the tree that are always written.
                                /// </summary>
                                public bool ShouldSerializePAN()
                                {
                                    return !string.IsNullOrEmpty(PAN);
                                }
                                /// <summary>
                                /// OpngBalNumberOfShares and OpngBalCostOfAcquisition have no
                                /// check, so a zero opening balance is written as 0.
                                /// </summary>
                                public long OpngBalNumberOfShares
                                {
                                    get; set;
                                }
                                public long OpngBalCostOfAcquisition
                                {
                                    get; set;
                                }
                                public long ShrAcqDurYrNumberOfShares
                                {
                                    get; set;
                                }
                                public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                                {
                                    return ShrAcqDurYrNumberOfShares != 0;
                                }
                                public string DateOfSubscrPurchase
                                {
                                    get; set;
                                }
                                public bool ShouldSerializeDateOfSubscrPurchase()
                                {
                                    return !string.IsNullOrEmpty(DateOfSubscrPurchase);
                                }
                                /// <summary>
                                /// Doubles are compared with != 0, so 0.0 and -0.0 are both
                                /// omitted, while any other value, including a fraction like 0.5,
                                /// is written.
                                /// </summary>
                                public double FaceValuePerShare
                                {
                                    get; set;
                                }
                                public bool ShouldSerializeFaceValuePerShare()
                                {
                                    return FaceValuePerShare != 0;
                                }
                                public double IssuePricePerShare
                                {
                                    get; set;
                                }
                                public bool ShouldSerializeIssuePricePerShare()
                                {
                                    return IssuePricePerShare != 0;
                                }
                                public double PurchasePricePerShare
                                {
                                    get; set;
                                }
                                public bool ShouldSerializePurchasePricePerShare()
                                {
                                    return PurchasePricePerShare != 0;
                                }
                                /// <summary>
                                /// The transfer count and sale consideration are checked
                                /// separately, so a row can carry one without the other.
                                /// </summary>
                                public long ShrTrnfNumberOfShares
                                {
                                    get; set;
                                }
                                public bool ShouldSerializeShrTrnfNumberOfShares()
                                {
                                    return ShrTrnfNumberOfShares != 0;
                                }
                                public double ShrTrnfSaleConsideration
                                {
                                    get; set;
                                }
                                public bool ShouldSerializeShrTrnfSaleConsideration()
                                {
                                    return ShrTrnfSaleConsideration != 0;
                                }
                                /// <summary>
                                /// The class stores closing figures as given; it does not compute
                                /// them from the opening, acquired and transferred counts.
                                /// </summary>
                                public long ClsngBalNumberOfShares
                                {
                                    get; set;
                                }
                                /// <summary>
                                /// A double, unlike the long OpngBalCostOfAcquisition, so it can
                                /// hold a fractional part that the opening figure cannot.
                                /// </summary>
                                public double ClsngBalCostOfAcquisition
                                {
                                    get; set;
                                }
                            }
                        }
                    }
                }

                public partial class PartA_GEN2Json
                {
                    /// <summary>
                    /// LiableSec44AAflg and IncDclrdUs are always written; the three threshold
                    /// fields that follow are dropped when empty.
                    /// </summary>
                    public string LiableSec44AAflg
                    {
                        get; set;
                    }
                    public string IncDclrdUs
                    {
                        get; set;
                    }
                    public string TotalSalesExcOneCr
                    {
                        get; set;
                    }
                    public bool ShouldSerializeTotalSalesExcOneCr()
                    {
                        return !string.IsNullOrEmpty(TotalSalesExcOneCr);
                    }
                    public string AgrOFAllAmtsRcvd
                    {
                        get; set;
                    }
                    public bool ShouldSerializeAgrOFAllAmtsRcvd()
                    {
                        return !string.IsNullOrEmpty(AgrOFAllAmtsRcvd);
                    }
                    public string AgrOFAllPayMade
                    {
                        get; set;
                    }
                    public bool ShouldSerializeAgrOFAllPayMade()
                    {
                        return !string.IsNullOrEmpty(AgrOFAllPayMade);
                    }
                    /// <summary>
                    /// Both flags are always written. AuditInfo below is omitted when null,
                    /// whatever these flags hold.
                    /// </summary>
                    public string LiableSec44ABflg
                    {
                        get; set;
                    }
                    public string AuditedByAccountantFlg
                    {
                        get; set;
                    }

                    /// <summary>
                    /// A null AuditInfo removes the whole auditor block from the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditInfoJson AuditInfo
                    {
                        get; set;
                    }
                    /// <summary>
                    /// The flag is always written; AuditDetails92E below disappears when null.
                    /// </summary>
                    public string LiableSec92Eflg
                    {
                        get; set;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AuditDetails92EJson AuditDetails92E
                    {
                        get; set;
                    }
                    /// <summary>
                    /// AccountAuditFlag is always written, while the two lists after it are dropped
                    /// when null.
                    /// </summary>
                    public string AccountAuditFlag
                    {
                        get; set;
                    }
                    /// <summary>
                    /// A null list drops the key, but an empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditDetailsJson> AuditDetails
                    {
                        get; set;
                    }
                    /// <summary>
                    /// Same rule as AuditDetails: null omits the key, and an empty list writes [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditReportDetailsJson> AuditReportDetails
                    {
                        get; set;
                    }
                    public string PrevYrMemPartChange
                    {
                        get; set;
                    }
                    /// <summary>
                    /// An empty PrevYrMemPartChange is dropped, and PrevYrMemPart below is dropped
                    /// when null; the two are checked independently.
                    /// </summary>
                    public bool ShouldSerializePrevYrMemPartChange()
                    {
                        return !string.IsNullOrEmpty(PrevYrMemPartChange);
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PrevYrMemPartJson PrevYrMemPart
                    {
                        get; set;
                    }
                    /// <summary>
                    /// A null list leaves out the whole key; each element is written with every one
                    /// of its own fields.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerOrMemberInfoJson> PartnerOrMemberInfo
                    {
                        get; set;
                    }
                    /// <summary>
                    /// The key is spelled exactly as this property is, so changing the spelling
                    /// changes the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PvtDiscretioneryTrustJson PvtDiscretioneryTrust
                    {
                        get; set;
                    }
                    /// <summary>
                    /// The last property in this class; it is omitted when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NatOfBusJson NatOfBus
                    {
                        get; set;
                    }

                    /// <summary>
                    /// Holds a single date string, written as null when unset once the parent
                    /// object is present.
                    /// </summary>
                    public class AuditDetails92EJson
                    {
                        public string DateOfAudit
                        {
                            get; set;
                        }
                    }
                    /// <summary>
                    /// Only AudFrmRegNo and AudFrmAadhaar are optional; the remaining auditor
                    /// fields are always written when AuditInfo is set.
                    /// </summary>
                    public class AuditInfoJson
                    {
                        public string AuditReportFurnishDate
                        {
                            get; set;
                        }
                        public string AuditorName
                        {
                            get; set;
                        }
                        public string AuditorMemNo
                        {
                            get; set;
                        }
                        public string AudFrmName
                        {
                            get; set;
                        }
                        public string AudFrmRegNo
                        {
                            get; set;
                        }
                        public bool ShouldSerializeAudFrmRegNo()
                        {
                            return !string.IsNullOrEmpty(AudFrmRegNo);
                        }
                        public string AudFrmPAN
                        {
                            get; set;
                        }
                        public string AudFrmAadhaar
                        {
                            get; set;
                        }
                        public bool ShouldSerializeAudFrmAadhaar()
                        {
                            return !string.IsNullOrEmpty(AudFrmAadhaar);
                        }
                        public string AuditDate
                        {
                            get; set;
                        }
                    }
                    /// <summary>
                    /// All three strings are always written for each list element, as null when
                    /// unset.
                    /// </summary>
                    public class AuditDetailsJson
                    {
                        public string AuditedSection
                        {
                            get; set;
                        }
                        public string AuditFlag
                        {
                            get; set;
                        }
                        public string DateOfAudit
                        {
                            get; set;
                        }
                    }
                    public partial class AuditReportDetailsJson
                    {
                        /// <summary>
                        /// AuditReportAct, AuditReportSection and OtherITActFlag are always
                        /// written.
                        /// </summary>
                        public string AuditReportAct
                        {
                            get; set;
                        }
                        public string AuditReportActOthers
                        {
                            get; set;
                        }
                        /// <summary>
                        /// The free-text field beside AuditReportAct is dropped when empty, so rows
                        /// that leave it blank carry no such key.
                        /// </summary>
                        public bool ShouldSerializeAuditReportActOthers()
                        {
                            return !string.IsNullOrEmpty(AuditReportActOthers);
                        }
                        public string AuditReportSection
                        {
                            get; set;
                        }
                        public string OtherITActFlag
                        {
                            get; set;
                        }
                    }
                }
            }
        }
    }
}

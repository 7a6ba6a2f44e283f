/*
 * Defines a tree of plain data classes that Newtonsoft.Json writes to, or reads from, a JSON
 * document with a single ITR key at the root, a single ITR3 key inside it, and the form's sections
 * inside that. No method here computes a figure. The only logic decides what gets written.
 * Properties marked with NullValueHandling.Ignore are dropped when null. ShouldSerialize{Property}
 * methods, which Json.NET finds by name and calls before writing each property, drop empty
 * strings, zero numbers, or text that fails Shared.IsValidText. These checks read the object's
 * state at the moment of serialization, so callers must set every value before serializing the
 * root.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3_24MainJson
    {
        /// <summary>
        /// The only property of the root. Under default serializer settings a null here is written
        /// as "ITR": null, because this property has no ignore setting.
        /// </summary>
        public ITRJSon ITR { get; set; }
        public partial class ITRJSon
        {
            public ITR3JSon ITR3 { get; set; }
            /// <summary>
            /// Holds one property per form section. Each JSON key is the property name, except
            /// PartB_TI, which is renamed. Sections without an ignore attribute are written even
            /// when null.
            /// </summary>
            public class ITR3JSon
            {
                /// <summary>
                /// CreationInfo, Form_ITR3, PartA_GEN1, PartA_GEN2 and PARTA_BS have no attribute.
                /// Under default settings each one appears in the output, as an explicit null if
                /// the caller never assigned it.
                /// </summary>
                public CreationinfoJSon CreationInfo { get; set; }
                public Form_ITR3JSon Form_ITR3 { get; set; }
                public Parta_GEN1JSon PartA_GEN1 { get; set; }
                public Parta_GEN2JSon PartA_GEN2 { get; set; }
                public PARTA_BSJSon PARTA_BS { get; set; }
                /// <summary>
                /// Any section marked with NullValueHandling.Ignore disappears from the output when
                /// left null, so a caller leaves a schedule out by not assigning it. The attribute
                /// only acts on null; an assigned but empty object is still written as {}.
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
                /// Like the early sections, ITR3ScheduleBP has no ignore attribute, so it is always
                /// present in the output, as null if unassigned.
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
                /// ScheduleCYLA and ScheduleBFLA carry no attribute and are written even when null,
                /// unlike the ScheduleCFL property that follows them.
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
                /// <summary>
                /// ScheduleVIA is another always-written section; a null here produces
                /// "ScheduleVIA": null.
                /// </summary>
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
                /// The key "PartB-TI" contains a hyphen and cannot be a C# identifier, so this
                /// attribute maps the underscore property to it for both writing and reading. No
                /// null handling is set, so a null is still written.
                /// </summary>
                [Newtonsoft.Json.JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// No rename applies here, so this key keeps its underscore as "PartB_TTI", while
                /// the section just above is keyed with a hyphen.
                /// </summary>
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
                /// Verification has no ignore attribute and is always written.
                /// </summary>
                public VerificationJSon Verification { get; set; }
                /// <summary>
                /// ScheduleESOP is declared after Verification, so under Json.NET's default
                /// declaration-order output it appears after Verification in the written JSON.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleESOPJson ScheduleESOP { get; set; }
            }

            /// <summary>
            /// Six string fields, none with an ignore rule, so each is written even when null.
            /// Digest is only stored here; nothing in this class computes it.
            /// </summary>
            public class CreationinfoJSon
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// The initializer gives every new instance this value, so the key is written with
                /// it unless the caller overwrites it. When deserializing JSON that lacks the key,
                /// the default stays in place.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }

            /// <summary>
            /// Five plain strings with no pruning; any left unset are written as null.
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
            /// Groups the personal-information block and the filing-status block. Neither property
            /// has an ignore rule, so both keys appear even when null.
            /// </summary>
            public class Parta_GEN1JSon
            {
                public PersonalinfoJSon PersonalInfo { get; set; }
                public FilingstatusJSon FilingStatus { get; set; }
            }

            /// <summary>
            /// PAN, DOB, Status, Address and AssesseeName are always written. Only the three
            /// optional identifiers and dates below are pruned when empty.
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
                /// Json.NET calls this by naming convention before writing DateofBusCommencement.
                /// Returning false omits the key entirely, rather than writing null or "".
                /// Whitespace-only text such as " " is not empty, so it is still written.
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
                /// Same empty-string rule for AadhaarCardNo: null and "" drop the key, and any
                /// other text, including blanks, is written.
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
                /// AadhaarEnrolmentId follows the same rule, and it is checked independently of
                /// AadhaarCardNo, so both, one or neither may appear.
                /// </summary>
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// The two given names are pruned when empty. The surname field has no guard and is
            /// always present.
            /// </summary>
            public class AssesseenameJSon
            {
                public string FirstName { get; set; }
                /// <summary>
                /// A missing first name (null or "") removes the FirstName key rather than writing
                /// an empty value.
                /// </summary>
                public bool ShouldSerializeFirstName()
                {
                    if (string.IsNullOrEmpty(FirstName))
                        return false;
                    else
                        return true;
                }
                public string MiddleName { get; set; }
                /// <summary>
                /// MiddleName is dropped on null or "", independently of FirstName.
                /// </summary>
                public bool ShouldSerializeMiddleName()
                {
                    if (string.IsNullOrEmpty(MiddleName))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// No ShouldSerialize method exists for this property, so it is written even when
                /// null.
                /// </summary>
                public string SurNameOrOrgName { get; set; }
            }

            /// <summary>
            /// Uses three pruning rules side by side: a plain empty-string check, a check that also
            /// consults Shared.IsValidText, and a non-zero check for numeric fields. Fields without
            /// any of these are always written.
            /// </summary>
            public class AddressJSon
            {
                public string ResidenceNo { get; set; }
                /// <summary>
                /// Unlike its siblings, this method runs no empty check before Shared.IsValidText,
                /// so whether a null or "" ResidenceNo is written depends entirely on what
                /// IsValidText returns for those values.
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
                /// Null or "" returns false before IsValidText is called, so IsValidText never
                /// receives an empty value here; for any other text its result decides.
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
                /// RoadOrStreet uses the same two-step rule: it is dropped when empty, and
                /// otherwise written only if Shared.IsValidText accepts it.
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
                /// LocalityOrArea uses the same two-step rule as the street and residence name.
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
                /// The city, state code and country code have no guard and are always written, as
                /// null when unset.
                /// </summary>
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                /// <summary>
                /// PinCode is a long and so can never be null; its default of 0 serves as "not
                /// set".
                /// </summary>
                public long PinCode { get; set; }
                /// <summary>
                /// A PinCode of 0 is omitted. Any other value, including a negative one, is
                /// written, because the test is != 0 rather than &gt; 0.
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
                /// ZipCode is a string and is pruned when null or "", unlike the numeric PinCode,
                /// which is pruned at zero.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Phone is left out entirely when null. When assigned, both of its fields are
                /// written.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PhoneJSon Phone { get; set; }
                /// <summary>
                /// CountryCodeMobile and MobileNo have no guard, so an unset value shows up as 0 in
                /// the output.
                /// </summary>
                public long CountryCodeMobile { get; set; }
                public long MobileNo { get; set; }
                public long CountryCodeMobileNoSec { get; set; }
                /// <summary>
                /// The secondary country code is omitted only when it is 0.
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
                /// Checked independently of CountryCodeMobileNoSec, so a non-zero secondary code
                /// with a zero MobileNoSec writes the code alone.
                /// </summary>
                public bool ShouldSerializeMobileNoSec()
                {
                    if (MobileNoSec != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// The primary email is always written, even as null. Only the secondary address
                /// below is pruned.
                /// </summary>
                public string EmailAddress { get; set; }
                public string EmailAddressSec { get; set; }
                /// <summary>
                /// EmailAddressSec is dropped when null or "".
                /// </summary>
                public bool ShouldSerializeEmailAddressSec()
                {
                    if (string.IsNullOrEmpty(EmailAddressSec))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// STDcode is a long and is written as 0 when unset, since this class has no
            /// ShouldSerialize methods.
            /// </summary>
            public class PhoneJSon
            {
                public long STDcode { get; set; }
                public string PhoneNo { get; set; }
            }

            /// <summary>
            /// Most members are pruned one at a time by empty-string or non-zero checks. The only
            /// rule that reads another property is the one for clauseiv7provisio139i, which depends
            /// on SeventhProvisio139.
            /// </summary>
            public class FilingstatusJSon
            {
                /// <summary>
                /// ReturnFileSec has no guard and is written as 0 when unset.
                /// </summary>
                public long ReturnFileSec { get; set; }
                public string OptOutNewTaxRegime { get; set; }
                public bool ShouldSerializeOptedOutNewTaxRegime()
                {
                    if (string.IsNullOrEmpty(OptOutNewTaxRegime))
                        return false;
                    else
                        return true;
                }

                public string Form10IEADate { get; set; }
                /// <summary>
                /// Form10IEADate is omitted when null or "".
                /// </summary>
                public bool ShouldSerializeForm10IEADate()
                {
                    if (string.IsNullOrEmpty(Form10IEADate))
                        return false;
                    else
                        return true;
                }
                public long Form10IEAAckNo { get; set; }
                /// <summary>
                /// The acknowledgement number is dropped at 0, separately from the date above, so
                /// either one can appear without the other.
                /// </summary>
                public bool ShouldSerializeForm10IEAAckNo()
                {
                    if (Form10IEAAckNo != 0)
                        return true;
                    else
                        return false;
                }

                /// <summary>
                /// SeventhProvisio139 is always written. Its value also decides whether
                /// clauseiv7provisio139i is written further down.
                /// </summary>
                public string SeventhProvisio139 { get; set; }
                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                /// <summary>
                /// This flag is omitted when null or "".
                /// </summary>
                public bool ShouldSerializeDepAmtAggAmtExcd1CrPrYrFlg()
                {
                    if (string.IsNullOrEmpty(DepAmtAggAmtExcd1CrPrYrFlg))
                        return false;
                    else
                        return true;
                }
                public long AmtSeventhProvisio139i { get; set; }
                /// <summary>
                /// Flag and amount are pruned independently, so a set flag with a zero amount
                /// writes the flag alone, and a non-zero amount with an empty flag writes the
                /// amount alone.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139i()
                {
                    if (AmtSeventhProvisio139i != 0)
                        return true;
                    else
                        return false;
                }
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                /// <summary>
                /// Same empty-string rule as the first flag.
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (string.IsNullOrEmpty(IncrExpAggAmt2LkTrvFrgnCntryFlg))
                        return false;
                    else
                        return true;
                }
                public long AmtSeventhProvisio139ii { get; set; }
                /// <summary>
                /// The amount paired with the flag above is omitted only at 0.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (AmtSeventhProvisio139ii != 0)
                        return true;
                    else
                        return false;
                }
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                /// <summary>
                /// Same empty-string rule again.
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    if (string.IsNullOrEmpty(IncrExpAggAmt1LkElctrctyPrYrFlg))
                        return false;
                    else
                        return true;
                }
                public long AmtSeventhProvisio139iii { get; set; }
                /// <summary>
                /// The third amount is likewise dropped only when it equals 0.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (AmtSeventhProvisio139iii != 0)
                        return true;
                    else
                        return false;
                }
                public string clauseiv7provisio139i { get; set; }
                /// <summary>
                /// The key is dropped only when SeventhProvisio139 is exactly "N"; the ==
                /// comparison is ordinal and case-sensitive. Null, "", "n" or "Y" all cause the key
                /// to be written, and the property's own value is not checked, so in those cases a
                /// null is written as null.
                /// </summary>
                public bool ShouldSerializeclauseiv7provisio139i()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// The detail list is dropped only when null. An empty list is not null and is
                /// written as [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iTypeJson> clauseiv7provisio139iDtls { get; set; }
                /// <summary>
                /// One detail entry, holding a nature string and a long amount. Neither is pruned,
                /// so an unset amount is written as 0.
                /// </summary>
                public class clauseiv7provisio139iTypeJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public long clauseiv7provisio139iAmount { get; set; }
                }
                public string NoticeNo { get; set; }
                /// <summary>
                /// NoticeNo is omitted when null or "".
                /// </summary>
                public bool ShouldSerializeNoticeNo()
                {
                    if (string.IsNullOrEmpty(NoticeNo))
                        return false;
                    else
                        return true;
                }
                public string NoticeDate { get; set; }
                /// <summary>
                /// NoticeDate is omitted when empty, independently of NoticeNo.
                /// </summary>
                public bool ShouldSerializeNoticeDate()
                {
                    if (string.IsNullOrEmpty(NoticeDate))
                        return false;
                    else
                        return true;
                }
                public string ReceiptNo { get; set; }
                /// <summary>
                /// ReceiptNo is omitted when empty.
                /// </summary>
                public bool ShouldSerializeReceiptNo()
                {
                    if (string.IsNullOrEmpty(ReceiptNo))
                        return false;
                    else
                        return true;
                }
                public string OrigRetFiledDate { get; set; }
                /// <summary>
                /// OrigRetFiledDate is omitted when empty.
                /// </summary>
                public bool ShouldSerializeOrigRetFiledDate()
                {
                    if (string.IsNullOrEmpty(OrigRetFiledDate))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// ResidentialStatus has no guard and is always written.
                /// </summary>
                public string ResidentialStatus { get; set; }
                public string ConditionsResStatus { get; set; }
                /// <summary>
                /// ConditionsResStatus is dropped when null or "".
                /// </summary>
                public bool ShouldSerializeConditionsResStatus()
                {
                    if (string.IsNullOrEmpty(ConditionsResStatus))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// This nested block is skipped when null. If assigned with a null inner list, it
                /// is written as {}.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public JurisdictionresprevyrJSon JurisdictionResPrevYr { get; set; }
                /// <summary>
                /// Both stay counts are longs with no guard, so they are written as 0 when unset.
                /// </summary>
                public long TotalPrStayIndiaPrevYr { get; set; }
                public long TotalPrStayIndia4PrecYr { get; set; }
                public string BenefitUs115HFlg { get; set; }
                /// <summary>
                /// BenefitUs115HFlg is omitted when null or "".
                /// </summary>
                public bool ShouldSerializeBenefitUs115HFlg()
                {
                    if (string.IsNullOrEmpty(BenefitUs115HFlg))
                        return false;
                    else
                        return true;
                }
                public string PortugeseCC5A { get; set; }
                /// <summary>
                /// PortugeseCC5A is omitted when null or "".
                /// </summary>
                public bool ShouldSerializePortugeseCC5A()
                {
                    if (string.IsNullOrEmpty(PortugeseCC5A))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// AsseseeRepFlg is always written. The AssesseeRep object beside it is omitted
                /// only when null, and no code links the two.
                /// </summary>
                public string AsseseeRepFlg { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AssesseeRepJSon AssesseeRep { get; set; }
                public string CompDirectorPrvYrFlg { get; set; }

                /// <summary>
                /// The flag is dropped when empty. The CompDirectorPrvYr object below is dropped
                /// when null, and the two are decided separately.
                /// </summary>
                public bool ShouldSerializeCompDirectorPrvYrFlg()
                {
                    if (string.IsNullOrEmpty(CompDirectorPrvYrFlg))
                        return false;
                    else
                        return true;
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public CompDirectorPrvYrJSon CompDirectorPrvYr { get; set; }
                public string PartnerInFirmFlg { get; set; }
                /// <summary>
                /// Same pairing: PartnerInFirmFlg is pruned on empty text, and the PartnerInFirm
                /// object on null.
                /// </summary>
                public bool ShouldSerializePartnerInFirmFlg()
                {
                    if (string.IsNullOrEmpty(PartnerInFirmFlg))
                        return false;
                    else
                        return true;
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PartnerinfirmJSon PartnerInFirm { get; set; }
                public string HeldUnlistedEqShrPrYrFlg { get; set; }
                /// <summary>
                /// Same pairing for HeldUnlistedEqShrPrYrFlg and its detail object.
                /// </summary>
                public bool ShouldSerializeHeldUnlistedEqShrPrYrFlg()
                {
                    if (string.IsNullOrEmpty(HeldUnlistedEqShrPrYrFlg))
                        return false;
                    else
                        return true;
                }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public HeldunlistedeqshrpryrJSon HeldUnlistedEqShrPrYr { get; set; }
                public string NriPEinIndia { get; set; }
                /// <summary>
                /// NriPEinIndia is omitted when null or "".
                /// </summary>
                public bool ShouldSerializeNriPEinIndia()
                {
                    if (string.IsNullOrEmpty(NriPEinIndia))
                        return false;
                    else
                        return true;
                }
                public string NriSEPinIndia { get; set; }
                /// <summary>
                /// NriSEPinIndia is omitted when null or "".
                /// </summary>
                public bool ShouldSerializeNriSEPinIndia()
                {
                    if (string.IsNullOrEmpty(NriSEPinIndia))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// AggrPaymentTransac, NumberOfUsers and ForeignExchangeFlag have no guard, so they
                /// are written as 0 or null when unset.
                /// </summary>
                public long AggrPaymentTransac { get; set; }
                public long NumberOfUsers { get; set; }
                public string ForeignExchangeFlag { get; set; }
                public string FiiFpiFlag { get; set; }
                /// <summary>
                /// FiiFpiFlag is omitted when null or "".
                /// </summary>
                public bool ShouldSerializeFiiFpiFlag()
                {
                    if (string.IsNullOrEmpty(FiiFpiFlag))
                        return false;
                    else
                        return true;
                }
                public string SebiRegnNo { get; set; }
                /// <summary>
                /// SebiRegnNo is omitted when null or "", independently of FiiFpiFlag.
                /// </summary>
                public bool ShouldSerializeSebiRegnNo()
                {
                    if (string.IsNullOrEmpty(SebiRegnNo))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// ItrFilingDueDate is always written, even as null.
                /// </summary>
                public string ItrFilingDueDate { get; set; }
                /// <summary>
                /// The LEI block is skipped when null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LEIDtlsJson LEIDtls { get; set; }
                /// <summary>
                /// Both members are pruned when empty, so an assigned instance with both values
                /// empty is written as {} rather than being removed.
                /// </summary>
                public class LEIDtlsJson
                {
                    public string LEINumber { get; set; }
                    public bool ShouldSerializeLEINumber()
                    {
                        if (string.IsNullOrEmpty(LEINumber))
                            return false;
                        else
                            return true;
                    }
                    public string ValidUptoDate { get; set; }
                    public bool ShouldSerializeValidUptoDate()
                    {
                        if (string.IsNullOrEmpty(ValidUptoDate))
                            return false;
                        else
                            return true;
                    }
                }
            }

            /// <summary>
            /// A wrapper around the jurisdiction list, which is itself ignored when null.
            /// </summary>
            public class JurisdictionresprevyrJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<JurisdictionresprevyrdtlsJSon> JurisdictionResPrevYrDtls { get; set; }
            }

            /// <summary>
            /// One jurisdiction entry. Both strings are always written, as null when unset.
            /// </summary>
            public class JurisdictionresprevyrdtlsJSon
            {
                public string JurisdictionResidence { get; set; }
                public string TIN { get; set; }
            }

            /// <summary>
            /// RepName and RepAddress are always written. RepCapacity, RepPAN and RepAadhaar are
            /// each dropped when null or "".
            /// </summary>
            public class AssesseeRepJSon
            {
                public string RepName { get; set; }
                public string RepCapacity { get; set; }
                public bool ShouldSerializeRepCapacity()
                {
                    if (string.IsNullOrEmpty(RepCapacity))
                        return false;
                    else
                        return true;
                }
                public string RepAddress { get; set; }
                public string RepPAN { get; set; }
                public bool ShouldSerializeRepPAN()
                {
                    if (string.IsNullOrEmpty(RepPAN))
                        return false;
                    else
                        return true;
                }
                public string RepAadhaar { get; set; }
                public bool ShouldSerializeRepAadhaar()
                {
                    if (string.IsNullOrEmpty(RepAadhaar))
                        return false;
                    else
                        return true;
                }
            }
        }
    }
}

/*
 * Defines the object model that Newtonsoft.Json turns into, or reads from, a nested JSON return
 * document: one ITR object holding one ITR1 object, which holds every section and schedule.
 * Nothing here computes a value. Callers fill every amount, total and flag, and the serializer
 * decides what to emit from three rules in this code. Properties marked NullValueHandling.Ignore
 * vanish when null, and a public bool ShouldSerializeX method, found by its name, suppresses
 * property X when it returns false. Value-typed fields with neither rule are always written, so an
 * unset long appears as 0. Several nested types are embedded in more than one section, so a change
 * to one of them alters every place that uses it.
 */
using System.Collections.Generic;
using BriteRex;

namespace BriteRex.API21
{
    /// <summary>
    /// Root type handed to the serializer. No attribute in this code sets a PropertyName, so every
    /// JSON key is the C# property name exactly as spelled, and renaming a property renames the key
    /// in the output.
    /// </summary>
    public class ITR1_26MainJson
    {
        /// <summary>
        /// This property carries no ignore attribute. If it is left null, the output is just an ITR
        /// key with a null value, unless the serializer settings drop nulls globally.
        /// </summary>
        public ITRJson ITR { get; set; }
        /// <summary>
        /// Serves as a container for every section type and every shared type; ITR1Json only wires
        /// instances of them together.
        /// </summary>
        public class ITRJson
        {
            /// <summary>
            /// The single child of ITR. Like ITR itself, it is written as null rather than omitted
            /// when it is unset.
            /// </summary>
            public ITR1Json ITR1 { get; set; }

            /// <summary>
            /// Splits its members into two groups. CreationInfo through Refund, and Verification,
            /// have no attribute and are written even when null. The schedules and
            /// TaxReturnPreparer are dropped entirely when null, so a caller leaves out an optional
            /// schedule by never creating it.
            /// </summary>
            public class ITR1Json
            {
                /// <summary>
                /// The header blocks from here to Refund are always emitted. If a caller forgets to
                /// create one, the output contains a null for that key instead of losing the key.
                /// </summary>
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR1Json Form_ITR1 { get; set; }
                public PersonalinfoJson PersonalInfo { get; set; }
                public FilingstatusJson FilingStatus { get; set; }
                /// <summary>
                /// The income, tax computation, tax paid and refund blocks only store figures.
                /// Nothing in these types checks that a stored total matches the parts it sits
                /// beside.
                /// </summary>
                public ITR1_IncomedeductionsJson ITR1_IncomeDeductions { get; set; }
                public ITR1_TaxcomputationJSon ITR1_TaxComputation { get; set; }

                public TaxpaidJSon TaxPaid { get; set; }
                public RefundJSon Refund { get; set; }
                /// <summary>
                /// The ignore rule acts on the reference only. A Schedule80G instance whose amounts
                /// are all zero is still written in full, with every zero.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80gJSon Schedule80G { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80ggaJSon Schedule80GGA { get; set; }        
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GGCJSon Schedule80GGC { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80dJSon Schedule80D { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80DDJSon Schedule80DD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80UJSon Schedule80U { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80EJSon Schedule80E { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80EEJson Schedule80EE { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80EEAJSon Schedule80EEA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80EEBJSon Schedule80EEB { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80CJSon Schedule80C { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleUs24BJSon ScheduleUs24B { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleEA10_13AJSon ScheduleEA10_13A { get; set; }
                /// <summary>
                /// Only the wrapper object is dropped when null. The lists inside TdsonsalariesJSon
                /// and TdsonoththansalsJSon carry no attribute, so a wrapper with a null list
                /// writes that list as null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TdsonsalariesJSon TDSonSalaries { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TdsonoththansalsJSon TDSonOthThanSals { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Scheduletds3dtlsJSon ScheduleTDS3Dtls { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduletcsJSon ScheduleTCS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TaxpaymentsJSon TaxPayments { get; set; }
                /// <summary>
                /// When set, LTCG112A is written as three plain amounts. Nothing here feeds
                /// LongCap112A into GrossTotIncomeIncLTCG112A; the caller must keep the two
                /// consistent.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LTCG112AJSon LTCG112A { get; set; }
                /// <summary>
                /// Verification sits among the optional schedules but has no ignore attribute. An
                /// unset Verification is therefore written as null rather than omitted.
                /// </summary>
                public VerificationJSon Verification { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TaxreturnpreparerJSon TaxReturnPreparer { get; set; }
            }

            /// <summary>
            /// Metadata strings that the caller supplies. Digest is only a string slot, and nothing
            /// in this type fills it.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// The property initializer runs at construction, so the value is written unless a
                /// caller overwrites it. Assigning null writes a null, because no rule suppresses
                /// this field. When reading JSON that lacks the key, the default stays in place.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }
            public class Form_ITR1Json
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                /// <summary>
                /// SchemaVer and FormVer start with the same default text. The constructor sets
                /// them and the serializer never derives them, so a caller targeting a different
                /// schema version must assign them.
                /// </summary>
                public string SchemaVer { get; set; } = "Ver1.0";
                public string FormVer { get; set; } = "Ver1.0";
            }
            /// <summary>
            /// Mixes strings that are always written (PAN, SecondaryAdd, DOB, EmployerCategory)
            /// with AadhaarCardNo, which is skipped when null or empty. Address and
            /// AlternateAddress are written as null when unset.
            /// </summary>
            public class PersonalinfoJson
            {
                public AssesseenameJson AssesseeName { get; set; }
                public string PAN { get; set; }
                public AddressJon Address { get; set; }
                public string SecondaryAdd { get; set; }
                public AlternateAddressJon AlternateAddress { get; set; }
                public string DOB { get; set; }
                public string EmployerCategory { get; set; }
                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Json.NET pairs this method with AadhaarCardNo by the name ShouldSerialize
                /// followed by the exact property name. If either side is renamed, the pairing
                /// silently breaks and the field is always written. Null and "" both suppress the
                /// field; a string of spaces does not.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) { return false; } return true; }
                /// <summary>
                /// FirstName and MiddleName are dropped when null or empty. SurNameOrOrgName has no
                /// rule, so it is always written, as null if unset.
                /// </summary>
                public class AssesseenameJson
                {
                    public string FirstName { get; set; }
                    public bool ShouldSerializeFirstName() { if (string.IsNullOrEmpty(FirstName)) { return false; } return true; }
                    public string MiddleName { get; set; }
                    public bool ShouldSerializeMiddleName() { if (string.IsNullOrEmpty(MiddleName)) { return false; } return true; }
                    public string SurNameOrOrgName { get; set; }
                }
                /// <summary>
                /// The optional address lines here pass through Shared.IsValidText rather than the
                /// string.IsNullOrEmpty test used through most of this file. Whether a line is
                /// emitted depends entirely on that method's verdict.
                /// </summary>
                public class AddressJon
                {
                    public string ResidenceNo { get; set; }
                    public bool ShouldSerializeResidenceNo() { if (Shared.IsValidText(ResidenceNo)) { return true; } return false; }
                    /// <summary>
                    /// Two rules guard ResidenceName: the attribute drops a null, and the method
                    /// drops whatever Shared.IsValidText rejects. The field is written only if both
                    /// let it through.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string ResidenceName { get; set; }
                    public bool ShouldSerializeResidenceName() { if (Shared.IsValidText(ResidenceName)) { return true; } return false; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string RoadOrStreet { get; set; }
                    public bool ShouldSerializeRoadOrStreet() { if (Shared.IsValidText(RoadOrStreet)) { return true; } return false; }
                    public string LocalityOrArea { get; set; }
                    public bool ShouldSerializeLocalityOrArea() { if (Shared.IsValidText(LocalityOrArea)) { return true; } return false; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// PinCode is an int with no rule, so an unset code is written as 0. ZipCode,
                    /// by contrast, is dropped only when null, and an empty string is still
                    /// written.
                    /// </summary>
                    public int PinCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// The primary contact fields CountryCodeMobile, MobileNo and EmailAddress have
                    /// no rule and are always emitted: the numbers as 0 when unset, the email as
                    /// null.
                    /// </summary>
                    public int CountryCodeMobile { get; set; }
                    public long MobileNo { get; set; }
                    public string EmailAddress { get; set; }
                    public long CountryCodeMobileNoSec { get; set; }
                    /// <summary>
                    /// Each secondary number is tested on its own and emitted only when nonzero.
                    /// For example, CountryCodeMobileNoSec = 0 with a nonzero MobileNoSec writes
                    /// MobileNoSec without its country code.
                    /// </summary>
                    public bool ShouldSerializeCountryCodeMobileNoSec() { if (CountryCodeMobileNoSec == 0) { return false; } return true; }
                    public long MobileNoSec { get; set; }
                    public bool ShouldSerializeMobileNoSec() { if (MobileNoSec == 0) { return false; } return true; }
                    public string EmailAddressSec { get; set; }
                    /// <summary>
                    /// EmailAddressSec is suppressed for null or "" only, so a blank secondary
                    /// email made of spaces is still written.
                    /// </summary>
                    public bool ShouldSerializeEmailAddressSec() { if (string.IsNullOrEmpty(EmailAddressSec)) { return false; } return true; }
                }
                /// <summary>
                /// Has the same address layout as AddressJon but no contact fields. Here ZipCode
                /// also has an IsValidText check, on top of the null rule that is the only guard on
                /// AddressJon's ZipCode.
                /// </summary>
                public class AlternateAddressJon
                {
                    public string ResidenceNo { get; set; }
                    public bool ShouldSerializeResidenceNo() { if (Shared.IsValidText(ResidenceNo)) { return true; } return false; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string ResidenceName { get; set; }
                    public bool ShouldSerializeResidenceName() { if (Shared.IsValidText(ResidenceName)) { return true; } return false; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string RoadOrStreet { get; set; }
                    public bool ShouldSerializeRoadOrStreet() { if (Shared.IsValidText(RoadOrStreet)) { return true; } return false; }
                    public string LocalityOrArea { get; set; }
                    public bool ShouldSerializeLocalityOrArea() { if (Shared.IsValidText(LocalityOrArea)) { return true; } return false; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public int PinCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode() { if (Shared.IsValidText(ZipCode)) { return true; } return false; }
                }
            }
            /// <summary>
            /// Several members are gated on SeventhProvisio139. When it equals "N" exactly, the
            /// related flags and amounts are suppressed. Any other value lets them through,
            /// including null, "" and a lowercase "n", because == compares strings ordinally and
            /// case-sensitively.
            /// </summary>
            public class FilingstatusJson
            {
                /// <summary>
                /// ReturnFileSec is an int with no rule, so it is always written, as 0 when unset.
                /// OptOutNewTaxRegime is omitted when null or empty.
                /// </summary>
                public int ReturnFileSec { get; set; }
                public string OptOutNewTaxRegime { get; set; }
                public bool ShouldSerializeOptOutNewTaxRegime() { if (string.IsNullOrEmpty(OptOutNewTaxRegime)) { return false; } return true; }
                public string SeventhProvisio139 { get; set; }
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                /// <summary>
                /// This flag is hidden only when SeventhProvisio139 is "N". A null
                /// SeventhProvisio139 therefore still emits the flag, as null if it too is unset.
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg() { if (SeventhProvisio139 == "N") { return false; } return true; }
                public long AmtSeventhProvisio139ii { get; set; }
                
                /// <summary>
                /// The amount needs two conditions: SeventhProvisio139 must not be "N", and the
                /// matching flag must be exactly "Y". For example, SeventhProvisio139 = "Y" with
                /// the flag "N" or null omits the amount. SeventhProvisio139 = "Y" with the flag
                /// "Y" writes it, even when the amount is 0.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139ii() { if (SeventhProvisio139 == "N") { return false; } else if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y") { return true ; } return false; }
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg() { if (SeventhProvisio139 == "N") { return false; } return true; }
                public long AmtSeventhProvisio139iii { get; set; }
                /// <summary>
                /// Follows the same two-step test as AmtSeventhProvisio139ii, but keyed on
                /// IncrExpAggAmt1LkElctrctyPrYrFlg. Each amount follows only its own flag.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139iii() { if (SeventhProvisio139 == "N") { return false; } else if (IncrExpAggAmt1LkElctrctyPrYrFlg== "Y") { return true; } return false; }

                public string clauseiv7provisio139i { get; set; }
                /// <summary>
                /// clauseiv7provisio139i is hidden only by SeventhProvisio139 being "N". Its detail
                /// list below is not gated at all.
                /// </summary>
                public bool ShouldSerializeclauseiv7provisio139i() { if (SeventhProvisio139 == "N") { return false; } return true; }
                /// <summary>
                /// The detail list is dropped only when null; it does not look at
                /// SeventhProvisio139. A caller who sets SeventhProvisio139 to "N" must also leave
                /// this list null to keep the details out. An empty list is written as [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }

                /// <summary>
                /// Both members of a detail row have no rule, so each row always writes its nature
                /// text (possibly null) and its amount (possibly 0).
                /// </summary>
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public long clauseiv7provisio139iAmount { get; set; }
                }

                /// <summary>
                /// The receipt, notice and date strings that follow are each written only when they
                /// are non-empty. No check ties them to ReturnFileSec.
                /// </summary>
                public string ReceiptNo { get; set; }
                public bool ShouldSerializeReceiptNo() { if (string.IsNullOrEmpty(ReceiptNo)) { return false; } return true; }
                public string NoticeNo { get; set; }
                public bool ShouldSerializeNoticeNo() { if (string.IsNullOrEmpty(NoticeNo)) { return false; } return true; }
                public string OrigRetFiledDate { get; set; }
                public bool ShouldSerializeOrigRetFiledDate() { if (string.IsNullOrEmpty(OrigRetFiledDate)) { return false; } return true; }
                public string NoticeDateUnderSec { get; set; }
                public bool ShouldSerializeNoticeDateUnderSec() { if (string.IsNullOrEmpty(NoticeDateUnderSec)) { return false; } return true; }
                /// <summary>
                /// AsseseeRepFlg is always written, while AssesseeRep is dropped when null. Nothing
                /// in this code makes one depend on the other, so the caller keeps them in step.
                /// </summary>
                public string AsseseeRepFlg { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AssesseeRepJson AssesseeRep { get; set; }
                public string ItrFilingDueDate { get; set; }
                public bool ShouldSerializeItrFilingDueDate() { if (string.IsNullOrEmpty(ItrFilingDueDate)) { return false; } return true; }
            }
            /// <summary>
            /// RepName is always written. The email is dropped when null or empty, and each mobile
            /// field is dropped when 0, independently of the others.
            /// </summary>
            public class AssesseeRepJson
            {
                public string RepName { get; set; }
                public string RepEmailID { get; set; }
                public bool ShouldSerializeRepEmailID() { if (string.IsNullOrEmpty(RepEmailID)) { return false; } return true; }
                public long CountryCodeRepMobileNo { get; set; }
                public bool ShouldSerializeCountryCodeRepMobileNo() { if (CountryCodeRepMobileNo == 0) { return false; } return true; }
                public long RepMobileNo { get; set; }
                public bool ShouldSerializeRepMobileNo() { if (RepMobileNo == 0) { return false; } return true; }
            }
            /// <summary>
            /// Every amount here is a long and is always written, as 0 when unset. Totals such as
            /// NetSalary, IncomeFromSal, GrossTotIncome and TotalIncome hold whatever the caller
            /// computed; nothing here recomputes or checks them.
            /// </summary>
            public class ITR1_IncomedeductionsJson
            {
                public long GrossSalary { get; set; }
                public long Salary { get; set; }
                public long PerquisitesValue { get; set; }
                public long ProfitsInSalary { get; set; }

                /// <summary>
                /// The exempt-allowance block disappears when null. When present, it writes its
                /// total even if its detail list is null and therefore omitted.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Allwncexemptus10JSon AllwncExemptUs10 { get; set; }
                public long NetSalary { get; set; }
                public long DeductionUs16 { get; set; }
                public long DeductionUs16ia { get; set; }
                public long EntertainmentAlw16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long IncomeFromSal { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }
                public long IncomeOthSrc { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }
                public long DeductionUs57iia { get; set; }
                public long GrossTotIncome { get; set; }
                public long GrossTotIncomeIncLTCG112A { get; set; }
                /// <summary>
                /// The two blocks below are written together and share section names, but they are
                /// distinct types: UsrDeductUndChapVIA also carries detail lists and text fields,
                /// while DeductUndChapVIA holds only amounts. Nothing here links their values.
                /// </summary>
                public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }
                public DeductundchapviaJson DeductUndChapVIA { get; set; }
                public long TotalIncome { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Exemptincagriothus10Json ExemptIncAgriOthUs10 { get; set; }

                /// <summary>
                /// Entry for one property. HPSNo is an int that is always written, as 0 if the
                /// caller forgets to number the rows.
                /// </summary>
                public class PropertyDetailsJson
                {
                    public int HPSNo { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    /// <summary>
                    /// PropertyOwner is always written. PropertyOwnerOther is guarded twice, by the
                    /// null attribute and by the null-or-empty method, so it appears only when it
                    /// has at least one character.
                    /// </summary>
                    public string PropertyOwner { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }
                    public bool ShouldSerializePropertyOwnerOther() { if (string.IsNullOrEmpty(PropertyOwnerOther)) { return false; } return true; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// AsseseeShareProperty is a double with no rule, so it is always written, as 0
                    /// when unset. Co-owner shares, by contrast, vanish at 0.
                    /// </summary>
                    public double AsseseeShareProperty { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    /// <summary>
                    /// ifLetOut is a plain string, and neither TenantDetails nor Rentdetails checks
                    /// it. Each of those is dropped only when the caller leaves it null.
                    /// </summary>
                    public string ifLetOut { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }
                    /// <summary>
                    /// Co-owner row. CoOwnersSNo and NameCoOwner are always written; the two
                    /// identifiers are each dropped when null or empty.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        public bool ShouldSerializePAN_CoOwner() { if (string.IsNullOrEmpty(PAN_CoOwner)) { return false; } return true; }
                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner() { if (string.IsNullOrEmpty(Aadhaar_CoOwner)) { return false; } return true; }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// The double is compared to 0 exactly. A share of 0.0 is dropped, while
                        /// any tiny nonzero remainder from arithmetic is still written.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty() { if (PercentShareProperty == 0) { return false; } return true; }
                    }
                    /// <summary>
                    /// A tenant row always writes its number and name. The three identifier fields
                    /// are tested independently, so any subset of them can appear.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        public bool ShouldSerializePANofTenant() { if (string.IsNullOrEmpty(PANofTenant)) { return false; } return true; }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant() { if (string.IsNullOrEmpty(AadhaarofTenant)) { return false; } return true; }
                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant() { if (string.IsNullOrEmpty(PANTANofTenant)) { return false; } return true; }

                    }
                    /// <summary>
                    /// Only RentNotRealized, LocalTaxes and ArrearsUnrealizedRentRcvd can vanish,
                    /// each when exactly 0. A negative value counts as nonzero and is written. The
                    /// intermediate and final figures are stored, not derived.
                    /// </summary>
                    public class RentdetailsJson
                    {
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        public bool ShouldSerializeRentNotRealized() { if (RentNotRealized != 0) { return true; } return false; }
                        public long LocalTaxes { get; set; }
                        public bool ShouldSerializeLocalTaxes() { if (LocalTaxes != 0) { return true; } return false; }
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long AnnualOfPropOwned { get; set; }
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public ScheduleUs24BJSon Section24B { get; set; }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd() { if (ArrearsUnrealizedRentRcvd != 0) { return true; } return false; }
                        public long IncomeOfHP { get; set; }
                    }
                }
                /// <summary>
                /// TotalAllwncExemptUs10 is not summed from AllwncExemptUs10Dtls; the caller
                /// supplies both. A null list is omitted while the total is still written.
                /// </summary>
                public class Allwncexemptus10JSon
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsType> AllwncExemptUs10Dtls { get; set; }
                    public long TotalAllwncExemptUs10 { get; set; }
                    /// <summary>
                    /// A detail row always writes its description and amount; neither field has a
                    /// rule.
                    /// </summary>
                    public class AllwncExemptUs10DtlsType
                    {
                        public string SalNatureDesc { get; set; }
                        public long SalOthAmount { get; set; }
                    }
                }
                /// <summary>
                /// OthersIncDtlsOthSrc has no ignore attribute, so an OthersInc object created
                /// without a list writes the list as null.
                /// </summary>
                public class OthersincJson
                {
                    public List<OthersIncDtlsOthSrcJson> OthersIncDtlsOthSrc { get; set; }
                    /// <summary>
                    /// OthSrcNatureDesc and OthSrcOthAmount are always written. OthSrcOthNatOfInc
                    /// is dropped when null or empty, and DividendInc is dropped when null.
                    /// </summary>
                    public class OthersIncDtlsOthSrcJson
                    {
                        public string OthSrcNatureDesc { get; set; }
                        public string OthSrcOthNatOfInc { get; set; }
                        public bool ShouldSerializeOthSrcOthNatOfInc() { if (string.IsNullOrEmpty(OthSrcOthNatOfInc)) { return false; } return true; }
                        public long OthSrcOthAmount { get; set; }

                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }
                        /// <summary>
                        /// When DividendInc is present but its DateRange is null, the output is an
                        /// empty object for DividendInc.
                        /// </summary>
                        public class DividendIncJson
                        {
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }
                            /// <summary>
                            /// All five date-bucket amounts are always written once a DateRange
                            /// exists, with zeros for the buckets the caller left unset.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                public long Upto15Of6 { get; set; }
                                public long Upto15Of9 { get; set; }
                                public long Up16Of9To15Of12 { get; set; }
                                public long Up16Of12To15Of3 { get; set; }
                                public long Up16Of3To31Of3 { get; set; }
                            }
                        }
                    }
                }
                /// <summary>
                /// Each section amount is a long and is always written. The text fields and the two
                /// detail lists are the only members here that can be omitted.
                /// </summary>
                public class UsrdeductundchapviaJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<PensionContributionFundJson> PensionContribution80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<PRANDtlsJson> PRANDtls { get; set; }
                    public long Section80D { get; set; }
                    public long Section80DD { get; set; }
                    /// <summary>
                    /// Section80DDBUsrType and NameOfSpecDisease80DDB are tested separately, so
                    /// either may be emitted without the other; Section80DDB itself is always
                    /// written.
                    /// </summary>
                    public string Section80DDBUsrType { get; set; }
                    public bool ShouldSerializeSection80DDBUsrType() { if (string.IsNullOrEmpty(Section80DDBUsrType)) { return false; } return true; }
                    public string NameOfSpecDisease80DDB { get; set; }
                    public bool ShouldSerializeNameOfSpecDisease80DDB() { if (string.IsNullOrEmpty(NameOfSpecDisease80DDB)) { return false; } return true; }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    /// <summary>
                    /// The acknowledgement number is dropped when null or empty; Section80GG and
                    /// Section80GGA on either side are always written.
                    /// </summary>
                    public string Form10BAAckNum { get; set; }
                    public bool ShouldSerializeForm10BAAckNum() { if (string.IsNullOrEmpty(Form10BAAckNum)) { return false; } return true; }                    
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    /// <summary>
                    /// TotalChapVIADeductions is a stored figure, not a sum taken here; it must be
                    /// kept equal to the section amounts by the caller.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                    /// <summary>
                    /// Every field of a pension fund row is written regardless of value, with null
                    /// text and zero amounts included.
                    /// </summary>
                    public class PensionContributionFundJson
                    {
                        public string TypeofIdentifier { get; set; }
                        public string NameofIdentifier { get; set; }
                        public long Amount { get; set; }

                    }
                    /// <summary>
                    /// PRANNum is this row's only member. A row whose PRANNum is null or empty
                    /// therefore serializes as an empty object {} inside the PRANDtls list.
                    /// </summary>
                    public class PRANDtlsJson
                    {
                        public string PRANNum { get; set; }
                        public bool ShouldSerializePRANNum() { if (string.IsNullOrEmpty(PRANNum)) { return false; } return true; }
                    }
                }
                /// <summary>
                /// Mirrors the section amounts of UsrdeductundchapviaJson without its text and list
                /// members. All values are longs with no rule, so every section appears, as 0 if
                /// unset.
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
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }
                /// <summary>
                /// ExemptIncAgriOthUs10Total is not derived from the detail list. A null list is
                /// dropped while the total is still written.
                /// </summary>
                public class Exemptincagriothus10Json
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<ExemptIncAgriOthUs10DtlsJson> ExemptIncAgriOthUs10Dtls { get; set; }
                    public long ExemptIncAgriOthUs10Total { get; set; }
                    public class ExemptIncAgriOthUs10DtlsJson
                    {
                        /// <summary>
                        /// Category and OthAmount are always written. SubCategory and Description
                        /// are each dropped when null or empty.
                        /// </summary>
                        public string Category { get; set; }
                        public string SubCategory { get; set; }
                        public bool ShouldSerializeSubCategory() { if (string.IsNullOrEmpty(SubCategory)) { return false; } return true; }
                        public string Description { get; set; }
                        public bool ShouldSerializeDescription() { if (string.IsNullOrEmpty(Description)) { return false; } return true; }
                        public long OthAmount { get; set; }

                    }
                }
            }
            /// <summary>
            /// Stores the tax computation as caller-supplied figures with no arithmetic here.
            /// TotalIntrstPay is kept separately from the parts in IntrstPay, and IntrstPay has no
            /// ignore attribute, so an unset one is written as null.
            /// </summary>
            public class ITR1_TaxcomputationJSon
            {
                public long TotalTaxPayable { get; set; }
                public long Rebate87A { get; set; }
                public long TaxPayableOnRebate { get; set; }
                public long EducationCess { get; set; }
                public long GrossTaxLiability { get; set; }
                public long Section89 { get; set; }
                public long NetTaxLiability { get; set; }
                public long TotalIntrstPay { get; set; }
                public IntrstpayJson IntrstPay { get; set; }
                public long TotTaxPlusIntrstPay { get; set; }
                /// <summary>
                /// All five interest and fee amounts are always written, as 0 when the caller
                /// leaves them unset.
                /// </summary>
                public class IntrstpayJson
                {
                    public long IntrstPayUs234A { get; set; }
                    public long IntrstPayUs234B { get; set; }
                    public long IntrstPayUs234C { get; set; }
                    public long LateFilingFee234F { get; set; }
                    public long FeeFurnish234I { get; set; }

                }
            }
            /// <summary>
            /// TotalTaxesPaid and BalTaxPayable are stored, not computed from AdvanceTax, TDS, TCS
            /// and SelfAssessmentTax. TaxesPaid is written as null if never created.
            /// </summary>
            public class TaxpaidJSon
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
            /// RefundDue and BankAccountDtls are always written. AddtnlBankDetails has no ignore
            /// attribute either, so a bank block without a list writes the list as null.
            /// </summary>
            public class RefundJSon
            {
                public long RefundDue { get; set; }
                public BankaccountdtlsJson BankAccountDtls { get; set; }
                public class BankaccountdtlsJson
                {
                    public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }
                    /// <summary>
                    /// BankName, BankAccountNo and UseForRefund are always written. IFSCCode and
                    /// AccountType are each dropped when null or empty.
                    /// </summary>
                    public class BankDetailTypeJson
                    {
                        public string IFSCCode { get; set; }
                        public bool ShouldSerializeIFSCCode() { if (string.IsNullOrEmpty(IFSCCode)) { return false; } return true; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string AccountType { get; set; }
                        public bool ShouldSerializeAccountType() { if (string.IsNullOrEmpty(AccountType)) { return false; } return true; }
                        public string UseForRefund { get; set; }
                    }
                }
            }
            /// <summary>
            /// The four donation categories are each dropped when null and share DoneewithpanJson
            /// for their rows. The four schedule totals are stored and not summed from the
            /// categories.
            /// </summary>
            public class Schedule80gJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don50percentapprreqdJson Don50PercentApprReqd { get; set; }
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }
                /// <summary>
                /// DoneeWithPan has no ignore attribute in this category or the three after it. A
                /// category created without its list therefore writes the list as null next to its
                /// totals.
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
                /// Donee row shared by all four 80G categories. ArnNbr and AddressDetail are always
                /// written. TransactionRefNum and IFSCCode are each dropped when null or empty, and
                /// DonationAmt is stored apart from its cash and other-mode parts.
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
                    public string TransactionRefNum { get; set; }
                    public bool ShouldSerializeTransactionRefNum() { if (string.IsNullOrEmpty(TransactionRefNum)) { return false; } return true; }
                    public string IFSCCode { get; set; }
                    public bool ShouldSerializeIFSCCode() { if (string.IsNullOrEmpty(IFSCCode)) { return false; } return true; }
                }

            }
            /// <summary>
            /// The detail list is dropped when null; the four totals are always written and are not
            /// derived from the rows.
            /// </summary>
            public class Schedule80ggaJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }
                public class DonationDtlsSciRsrchRuralDevJson
                {
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    public string NameOfDonee { get; set; }
                    /// <summary>
                    /// AddressDetail uses the shared AddressdetailJson, the same type the 80G donee
                    /// rows use.
                    /// </summary>
                    public AddressdetailJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// The cash date is kept only when a cash amount exists; the test looks at
                    /// DonationAmtCash, not at the date itself. For example, DonationAmtCash = 0
                    /// with a date filled drops the date, and a nonzero cash amount with a null
                    /// date writes a null date.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate() { if (DonationAmtCash == 0) { return false; } return true; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }

            }
            /// <summary>
            /// Has the same total structure as 80GGA. The detail list is dropped only when null.
            /// </summary>
            public class Schedule80GGCJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }
                public long TotalDonationAmtCash80GGC { get; set; }
                public long TotalDonationAmtOtherMode80GGC { get; set; }
                public long TotalDonationsUs80GGC { get; set; }
                public long TotalEligibleDonationAmt80GGC { get; set; }
                /// <summary>
                /// The date, amounts and party fields are always written. TransactionRefNum and
                /// IFSCCode are each dropped when null or empty.
                /// </summary>
                public class Schedule80GGCDetailsJson
                {
                    public string DonationDate { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public string TransactionRefNum { get; set; }
                    public bool ShouldSerializeTransactionRefNum() { if (string.IsNullOrEmpty(TransactionRefNum)) { return false; } return true; }
                    public string IFSCCode { get; set; }
                    public bool ShouldSerializeIFSCCode() { if (string.IsNullOrEmpty(IFSCCode)) { return false; } return true; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                    public string PoliticalPartyName { get; set; }
                    public string PoliticalPartyPAN { get; set; }
                }
            }
            /// <summary>
            /// Sec80DSelfFamSrCtznHealth has no ignore attribute, so an 80D schedule created
            /// without it is written with a null in its place.
            /// </summary>
            public class Schedule80dJSon
            {
                public Sec80dselffamsrctznhealthJSon Sec80DSelfFamSrCtznHealth { get; set; }
                /// <summary>
                /// The two flag strings and every amount are always written. Only the four
                /// insurance detail blocks can be omitted, each when null, and none of them depends
                /// on a flag value.
                /// </summary>
                public class Sec80dselffamsrctznhealthJSon
                {
                    public string SeniorCitizenFlag { get; set; }
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Sec80DSelfFamHIDtlsJson Sec80DSelfFamHIDtls { get; set; }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Sec80DSelfFamSrCtznHIDtlsJson Sec80DSelfFamSrCtznHIDtls { get; set; }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Sec80DParentsHIDtlsJson Sec80DParentsHIDtls { get; set; }
                    public long PrevHlthChckUpParents { get; set; }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Sec80DParentsSrCtznHIDtlsJson Sec80DParentsSrCtznHIDtls { get; set; }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    public long EligibleAmountOfDedn { get; set; }
                }
                /// <summary>
                /// The four insurance detail wrappers are separate types with the same shape and
                /// share Sch80DInsDtlsJson for rows. Their TotalPayments is stored, not summed from
                /// the list.
                /// </summary>
                public class Sec80DSelfFamHIDtlsJson
                {
                    public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                    public long TotalPayments { get; set; }
                }
                public class Sec80DSelfFamSrCtznHIDtlsJson
                {
                    public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                    public long TotalPayments { get; set; }
                }
                public class Sec80DParentsHIDtlsJson
                {
                    public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                    public long TotalPayments { get; set; }
                }
                public class Sec80DParentsSrCtznHIDtlsJson
                {
                    public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }
                    public long TotalPayments { get; set; }
                }
                /// <summary>
                /// An insurance row writes all three fields unconditionally, with null text and
                /// zero amounts included.
                /// </summary>
                public class Sch80DInsDtlsJson
                {
                    public string InsurerName { get; set; }
                    public string PolicyNo { get; set; }
                    public long HealthInsAmt { get; set; }
                }
            }
            /// <summary>
            /// NatureOfDisability is dropped only when null. TypeOfDisability is dropped when null
            /// or empty. DeductionAmount is always written, and the dependent and form fields are
            /// each dropped when null or empty.
            /// </summary>
            public class Schedule80DDJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string TypeOfDisability { get; set; }
                public bool ShouldSerializeTypeOfDisability() { if (string.IsNullOrEmpty(TypeOfDisability)) { return false; } return true; }
                public long DeductionAmount { get; set; }
                public string DependentType { get; set; }
                public bool ShouldSerializeDependentType() { if (string.IsNullOrEmpty(DependentType)) { return false; } return true; }
                public string DependentPan { get; set; }
                public bool ShouldSerializeDependentPan() { if (string.IsNullOrEmpty(DependentPan)) { return false; } return true; }
                public string DependentAadhaar { get; set; }
                public bool ShouldSerializeDependentAadhaar() { if (string.IsNullOrEmpty(DependentAadhaar)) { return false; } return true; }
                public string Form10IAFilingDate { get; set; }
                public bool ShouldSerializeForm10IAFilingDate() { if (string.IsNullOrEmpty(Form10IAFilingDate)) { return false; } return true; }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum() { if (string.IsNullOrEmpty(Form10IAAckNum)) { return false; } return true; }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum() { if (string.IsNullOrEmpty(UDIDNum)) { return false; } return true; }
            }
            /// <summary>
            /// Unlike 80DD, NatureOfDisability here has only the null rule, so an empty string is
            /// written. TypeOfDisability and the two identifiers are dropped when null or empty.
            /// </summary>
            public class Schedule80UJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string NatureOfDisability { get; set; }
                public string TypeOfDisability { get; set; }
                public bool ShouldSerializeTypeOfDisability() { if (string.IsNullOrEmpty(TypeOfDisability)) { return false; } return true; }
                public long DeductionAmount { get; set; }
                public string Form10IAAckNum { get; set; }
                public bool ShouldSerializeForm10IAAckNum() { if (string.IsNullOrEmpty(Form10IAAckNum)) { return false; } return true; }
                public string UDIDNum { get; set; }
                public bool ShouldSerializeUDIDNum() { if (string.IsNullOrEmpty(UDIDNum)) { return false; } return true; }
            }
            /// <summary>
            /// Schedule80EJSon, Schedule80EEJson, Schedule80EEAJSon and Schedule80EEBJSon share one
            /// loan-row pattern in four distinct types. In each, only the detail list (when null)
            /// and the row's DateofLoan (when null or empty) can be omitted, and the total interest
            /// is stored, not summed.
            /// </summary>
            public class Schedule80EJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Schedule80EDtlsJson> Schedule80EDtls { get; set; }
                public long TotalInterest80E { get; set; }
                public class Schedule80EDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan() { if (string.IsNullOrEmpty(DateofLoan)) { return false; } return true; }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80E { get; set; }
                }

            }
            public class Schedule80EEJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Schedule80EEDtlsJson> Schedule80EEDtls { get; set; }
                public long TotalInterest80EE { get; set; }
                public class Schedule80EEDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan() { if (string.IsNullOrEmpty(DateofLoan)) { return false; } return true; }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80EE { get; set; }
                }

            }
            public class Schedule80EEAJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Schedule80EEADtlsJson> Schedule80EEADtls { get; set; }
                /// <summary>
                /// PropStmpDtyVal is the one schedule-level amount the other loan schedules lack;
                /// like the total, it is always written.
                /// </summary>
                public long PropStmpDtyVal { get; set; }
                public long TotalInterest80EEA { get; set; }
                public class Schedule80EEADtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan() { if (string.IsNullOrEmpty(DateofLoan)) { return false; } return true; }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80EEA { get; set; }
                }

            }
            public class Schedule80EEBJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Schedule80EEBDtlsJson> Schedule80EEBDtls { get; set; }
                public long TotalInterest80EEB { get; set; }
                public class Schedule80EEBDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan() { if (string.IsNullOrEmpty(DateofLoan)) { return false; } return true; }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    /// <summary>
                    /// VehicleRegNo is the one row field the other loan schedules lack. It has no
                    /// rule, so it is written as null when unset.
                    /// </summary>
                    public string VehicleRegNo { get; set; }
                    public long Interest80EEB { get; set; }
                }

            }
            /// <summary>
            /// Rows carry only an amount and an identifier, both always written. TotalAmt is stored
            /// apart from the rows.
            /// </summary>
            public class Schedule80CJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Schedule80CDtlsJson> Schedule80CDtls { get; set; }
                public long TotalAmt { get; set; }
                public class Schedule80CDtlsJson
                {
                    public long Amount { get; set; }
                    public string IdentificationNo { get; set; }   
                }

            }
            /// <summary>
            /// Differs from AddressdetailJson: it adds CountryCode and ZipCode and drops PinCode
            /// when 0. A foreign address can therefore set only ZipCode and emit neither a zero PIN
            /// nor an empty zip.
            /// </summary>
            public class AddressDetailWithZipCodeJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                public bool ShouldSerializePinCode() { if (PinCode == 0) { return false; } return true; }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) { return false; } return true; }
            }
            /// <summary>
            /// Used both as a top-level schedule and inside each property's rent details. The row
            /// list is dropped when null, and DateofLoan is dropped when null or empty.
            /// </summary>
            public class ScheduleUs24BJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ScheduleUs24BDtlsJson> Section24BDtls { get; set; }
                public long TotalInterestUs24B { get; set; }
                public class ScheduleUs24BDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan() { if (string.IsNullOrEmpty(DateofLoan)) { return false; } return true; }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long InterestUs24B { get; set; }
                }
            }
            /// <summary>
            /// Placeofwork is dropped only when null. Every amount, including the derived-looking
            /// Sal40Or50Per and EligbleExmpAllwncUs13A, is a stored value that the caller must
            /// compute.
            /// </summary>
            public class ScheduleEA10_13AJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string Placeofwork { get; set; }
                public long ActlHRARecv { get; set; }
                public long ActlRentPaid { get; set; }
                public long DtlsSalUsSec171 { get; set; }
                public long BasicSalary { get; set; }
                public long DearnessAllwnc { get; set; }
                public long ActlRentPaid10Per { get; set; }
                public long Sal40Or50Per { get; set; }
                public long EligbleExmpAllwncUs13A { get; set; }
            }
            /// <summary>
            /// The TDSonSalary list has no ignore attribute, so a schedule without rows writes a
            /// null list. TotalTDSonSalaries is stored, not summed.
            /// </summary>
            public class TdsonsalariesJSon
            {
                public List<TdsonsalaryJson> TDSonSalary { get; set; }
                public long TotalTDSonSalaries { get; set; }
                public class TdsonsalaryJson
                {
                    /// <summary>
                    /// Deductor identity uses the shared EmployerordeductororcollectdetlJson, the
                    /// same type used by the non-salary and collection rows.
                    /// </summary>
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }
                }
            }
            /// <summary>
            /// Rows hold the section, year and amounts as given. ClaimOutOfTotTDSOnAmtPaid is not
            /// checked against TotTDSOnAmtPaid.
            /// </summary>
            public class TdsonoththansalsJSon
            {
                public List<TdsonoththansalJson> TDSonOthThanSal { get; set; }
                public long TotalTDSonOthThanSals { get; set; }
                public class TdsonoththansalJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public string TDSSection { get; set; }
                    public long AmtForTaxDeduct { get; set; }
                    public string DeductedYr { get; set; }
                    public long TotTDSOnAmtPaid { get; set; }
                    public long ClaimOutOfTotTDSOnAmtPaid { get; set; }
                }

            }
            /// <summary>
            /// TotalTDS3Details is stored apart from the TDS3Details list, and that list has no
            /// ignore attribute.
            /// </summary>
            public class Scheduletds3dtlsJSon
            {
                public long TotalTDS3Details { get; set; }
                public List<Tds3detailsJson> TDS3Details { get; set; }
                public class Tds3detailsJson
                {
                    /// <summary>
                    /// PANofTenant is always written. AadhaarofTenant is dropped when null or
                    /// empty, so a row can carry either identifier or both.
                    /// </summary>
                    public string PANofTenant { get; set; }
                    public string AadhaarofTenant { get; set; }
                    public bool ShouldSerializeAadhaarofTenant() { if (string.IsNullOrEmpty(AadhaarofTenant)) { return false; } return true; }
                    public string TDSSection { get; set; }
                    public string NameOfTenant { get; set; }
                    public long GrsRcptToTaxDeduct { get; set; }
                    public string DeductedYr { get; set; }
                    public long TDSDeducted { get; set; }
                    public long TDSClaimed { get; set; }
                }
            }
            /// <summary>
            /// TotalSchTCS is stored, not derived from the rows. Each row reuses the shared
            /// deductor type and writes all of its amounts.
            /// </summary>
            public class ScheduletcsJSon
            {
                public long TotalSchTCS { get; set; }
                public List<TCSJson> TCS { get; set; }
                public class TCSJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long AmtTaxCollected { get; set; }
                    public string CollectedYr { get; set; }
                    public long TotalTCS { get; set; }
                    public long AmtTCSClaimedThisYear { get; set; }
                }
            }
            /// <summary>
            /// TaxPayment has no ignore attribute, so a created schedule with no rows writes a null
            /// list. TotalTaxPayments is stored, not summed.
            /// </summary>
            public class TaxpaymentsJSon
            {
                public List<TaxpaymentJson> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }
                public class TaxpaymentJson
                {
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// PaymentType is the only optional field in a payment row; BSRCode, DateDep,
                    /// SrlNoOfChaln and Amt are always written.
                    /// </summary>
                    public bool ShouldSerializePaymentType() { if (string.IsNullOrEmpty(PaymentType)) { return false; }  return true; }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
            }
            /// <summary>
            /// Three amounts, all always written once the object exists. LongCap112A is stored and
            /// not derived from TotSaleCnsdrn and TotCstAcqisn.
            /// </summary>
            public class LTCG112AJSon
            {
                public long TotSaleCnsdrn { get; set; }
                public long TotCstAcqisn { get; set; }
                public long LongCap112A { get; set; }
            }
            /// <summary>
            /// Capacity and Place are always written, and Declaration is written as null if the
            /// caller never creates it.
            /// </summary>
            public class VerificationJSon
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
            /// Emitted only when TaxReturnPreparer is set on ITR1Json. When it is set, all three
            /// fields are written, including a zero ReImbFrmGov.
            /// </summary>
            public class TaxreturnpreparerJSon
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }

            }
            /// <summary>
            /// Shared by 80G donee rows and 80GGA rows. Its PinCode has no zero rule, so an unset
            /// PIN is written as 0, unlike AddressDetailWithZipCodeJson.
            /// </summary>
            public class AddressdetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
            /// <summary>
            /// Shared by the salary TDS, non-salary TDS and TCS rows. Both fields are always
            /// written, so a change here reaches all three schedules.
            /// </summary>
            public class EmployerordeductororcollectdetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
        }
    }
}

/*
 * Declares a tree of data-only classes, all nested inside ITR6Prefill, that together describe one
 * prefill record rooted at Rootobject. None of the types has methods, constructors or validation;
 * every member is a public auto-property, so some other code fills the tree and later code reads
 * it. Many branches are typed object or object[], which keep whatever value is assigned without a
 * declared shape, while the typed branches descend through several levels of small wrapper
 * classes. Several classes share an identical shape under different names, such as Tenantdetail
 * and Tenantdetail1, and they remain separate types that cannot be assigned to one another. Unset
 * numeric members read as 0 and unset reference members read as null, so readers must null-check
 * each level before descending.
 */
namespace BriteRex.API21
{
    /// <summary>
    /// Serves only as a container for the nested types and has no members of its own, so outside
    /// code refers to them as ITR6Prefill.Rootobject and so on.
    /// </summary>
    public class ITR6Prefill
    {
        #region root::Root object

        /// <summary>
        /// Each property is one section of the record; only some sections have a typed class, and
        /// the rest are object with no declared shape.
        /// </summary>
        public class Rootobject
        {
            /// <summary>
            /// Typed object, so whatever is assigned is kept as is and callers must cast or inspect
            /// it before use; the same holds for every other object-typed section here.
            /// </summary>
            public object partAGEN2 { get; set; }
            public Personalinfo personalInfo { get; set; }
            /// <summary>
            /// Distinct from personalInfo.orgFirmInfo: this one is untyped, while the nested one
            /// uses Orgfirminfo.
            /// </summary>
            public object orgFirmInfo { get; set; }
            public object ais { get; set; }
            public object form10DA { get; set; }
            /// <summary>
            /// form3CDJson holds an Auditdetail directly under its one property, whereas auditInfo
            /// below goes through the Auditinfo wrapper first; both paths end in the same
            /// Auditdetail class.
            /// </summary>
            public form3CDJson form3CD { get; set; }
            public object scheduleAL { get; set; }
            public object form3CE { get; set; }
            public object formCCBA { get; set; }
            public Auditinfo auditInfo { get; set; }
            public Form26as form26as { get; set; }
            public object form10IBICID { get; set; }
            /// <summary>
            /// Uses Incdeductionsothinccpc1, which has the same three members as
            /// Incdeductionsothinccpc under insights but is a separate type, so arrays from the two
            /// places cannot be assigned to each other.
            /// </summary>
            public Incdeductionsothinccpc1[] incDeductionsOthIncCPC { get; set; }
            public object otherSourceIncome { get; set; }
            public object form10IE { get; set; }
            public object form10CCE { get; set; }
            public object formCCBD { get; set; }
            public object form10CCF { get; set; }
            public object formCCBC { get; set; }
            public object formCCBB { get; set; }
            public object form10CCD { get; set; }
            public object form67 { get; set; }
            public object assesseeRep { get; set; }
            public object itba { get; set; }
            public object form66 { get; set; }
            public object form10E { get; set; }
            public object form64D { get; set; }
            public Verification verification { get; set; }
            /// <summary>
            /// Entries here are Bankaccountdtl1, whose details are untyped, unlike the
            /// Bankaccountdtl entries under lastFiledITR.
            /// </summary>
            public Bankaccountdtl1[] bankAccountDtls { get; set; }
            public object form56F { get; set; }
            public object form64A { get; set; }
            /// <summary>
            /// Repeats several members of form26as (typeOfHP, grossRent, intrstFrmTermDeposit,
            /// incomeDeductionsOthersInc) through parallel classes with matching shapes; nothing
            /// keeps the two copies in step.
            /// </summary>
            public Insights insights { get; set; }
            public object form10CCB { get; set; }
            public Form29b form29b { get; set; }
            public object form10IF { get; set; }
            public Schedulecfl scheduleCFL { get; set; }
            public object form10BOR10BB { get; set; }
            public object natOfBus { get; set; }
            public object filingReturn { get; set; }
            /// <summary>
            /// Filingstatus1 carries uniqueNo and noticeDateUnderSec; the personal and last-filed
            /// branches each use their own filing status class with different members.
            /// </summary>
            public Filingstatus1 filingStatus { get; set; }
            public object form24q { get; set; }
            /// <summary>
            /// The deepest branch of the tree; most of the classes from the LastFiledITR region
            /// onward are reached only from here.
            /// </summary>
            public Lastfileditr lastFiledITR { get; set; }
            public object form3CEA { get; set; }
            public object form3CEB { get; set; }
        }

        #endregion
        #region root::PersonalInfo

        /// <summary>
        /// Dates and identifiers here are strings, so no format is checked when they are set; dob
        /// keeps whatever text it is given.
        /// </summary>
        public class Personalinfo
        {
            public string fatherName { get; set; }
            /// <summary>
            /// Typed Orgfirminfo, whose name sits one level further down as
            /// AssesseeName.SurNameOrOrgName.
            /// </summary>
            public Orgfirminfo orgFirmInfo { get; set; }
            public Address address { get; set; }
            public Filingstatus filingStatus { get; set; }
            public string assesseVerPan { get; set; }
            /// <summary>
            /// Assesseename1 differs from Assesseename only in the casing of its one property,
            /// surNameOrOrgName against SurNameOrOrgName.
            /// </summary>
            public Assesseename1 assesseeName { get; set; }
            public string dob { get; set; }
            public string pan { get; set; }
            public string assesseeVerName { get; set; }
            /// <summary>
            /// status and capacity are free text; capacity also appears on Verification and the two
            /// are set independently.
            /// </summary>
            public string status { get; set; }
            public string capacity { get; set; }
        }

        public class Orgfirminfo
        {
            public Assesseename AssesseeName { get; set; }
            public string DateOFFormOrIncorp { get; set; }
            public string StatusOrCompanyType { get; set; }
        }

        public class Assesseename
        {
            public string SurNameOrOrgName { get; set; }
        }

        /// <summary>
        /// Mixes string and numeric codes: zipCode, stateCode and countryCode are strings, while
        /// pinCode and the two mobile country codes are int.
        /// </summary>
        public class Address
        {
            public string zipCode { get; set; }
            public string localityOrArea { get; set; }
            public int countryCodeMobileNoSec { get; set; }
            public string residenceNo { get; set; }
            public string cityOrTownOrDistrict { get; set; }
            /// <summary>
            /// The mobile numbers are long because a ten-digit number such as 9,876,543,210 exceeds
            /// the int maximum of 2,147,483,647; an unset number reads as 0, not null.
            /// </summary>
            public long mobileNo { get; set; }
            public string emailAddressSecondary { get; set; }
            public long mobileNoSec { get; set; }
            public string emailAddress { get; set; }
            public int countryCodeMobile { get; set; }
            /// <summary>
            /// Phone declares no members, so nothing about a phone number is held beyond whether
            /// this reference is null.
            /// </summary>
            public Phone phone { get; set; }
            public string countryCode { get; set; }
            public string roadOrStreet { get; set; }
            /// <summary>
            /// Stored as a number, so a leading zero is not kept: a code written 012345 reads back
            /// as 12345.
            /// </summary>
            public int pinCode { get; set; }
            public string stateCode { get; set; }
            public string residenceName { get; set; }
        }

        public class Phone
        {
        }

        public class Filingstatus
        {
            public string residentialStatus { get; set; }
        }

        public class Assesseename1
        {
            public string surNameOrOrgName { get; set; }
        }

        #endregion

        #region root::form3CD

        /// <summary>
        /// Only wraps one Auditdetail under a property named Auditinfo, which shares its spelling
        /// with the Auditinfo class but is not of that type.
        /// </summary>
        public class form3CDJson
        {
            public Auditdetail Auditinfo { get; set; }
        }


        #endregion
        #region root::AuditInfo

        public class Auditinfo
        {
            public Auditdetail AuditDetails { get; set; }
        }

        /// <summary>
        /// Every member is a string, including the date fields and flag fields, so no date parsing
        /// or flag values are checked here.
        /// </summary>
        public class Auditdetail
        {
            public string AuditDate { get; set; }
            public string AuditedSection { get; set; }
            public string DateOfAudit { get; set; }
            public string AuditFlag { get; set; }
            public string AckNum44AB { get; set; }
            public string AuditReportFurnishDate { get; set; }
            public string LiableSec44ABflg { get; set; }
            public string AuditAccountantFlg { get; set; }
            public string AuditorName { get; set; }
            public string AuditorMemNo { get; set; }
            public string Udin { get; set; }
            public string AudFrmRegNo { get; set; }
        }

        #endregion

        #region root::form26as

        /// <summary>
        /// typeOfHP and grossRent appear both here and on each Propertydetail, and nothing keeps
        /// the two levels consistent.
        /// </summary>
        public class Form26as
        {
            public Scheduletcs scheduleTCS { get; set; }
            public Schedulehp scheduleHP { get; set; }
            public string typeOfHP { get; set; }
            public Tdsonoththansals tdsOnOthThanSals { get; set; }
            /// <summary>
            /// An int amount tops out at 2,147,483,647; the long members nearby, such as
            /// intrstFrmTermDeposit, hold far larger values.
            /// </summary>
            public int grossRent { get; set; }
            public Scheduleos scheduleOS { get; set; }
            public Persumptiveinc44ada persumptiveInc44ADA { get; set; }
            public Incomedeductionsothersinc[] incomeDeductionsOthersInc { get; set; }
            public int grsTrnOverAnyOthMode { get; set; }
            public long intrstFrmTermDeposit { get; set; }
        }

        /// <summary>
        /// tcs is an array, so one record can list several entries, each with its own tan and name.
        /// </summary>
        public class Scheduletcs
        {
            public Tc[] tcs { get; set; }
        }

        public class Tc
        {
            /// <summary>
            /// amtTCSClaimedThisYear and amtfrm26AS are separate ints; nothing here requires the
            /// claimed amount to match or stay below the other.
            /// </summary>
            public int amtTCSClaimedThisYear { get; set; }
            public int amtfrm26AS { get; set; }
            public Employerordeductororcollectdetl employerOrDeductorOrCollectDetl { get; set; }
        }

        /// <summary>
        /// Same two members as Employerordeductororcollectdetl1 used by Tdsonoththansal, yet the
        /// two are distinct types.
        /// </summary>
        public class Employerordeductororcollectdetl
        {
            public string tan { get; set; }
            public string employerOrDeductorOrCollecterName { get; set; }
        }

        public class Schedulehp
        {
            public Propertydetail[] propertyDetails { get; set; }
        }

        public class Propertydetail
        {
            /// <summary>
            /// tsn_id is long, so identifiers above 2,147,483,647 fit; its snake_case name differs
            /// from the camelCase of its siblings.
            /// </summary>
            public long tsn_id { get; set; }
            public string typeOfHP { get; set; }
            public int grossRent { get; set; }
            /// <summary>
            /// A property can list several tenants; panTANofTenant and panOfTenant are kept as two
            /// separate strings.
            /// </summary>
            public Tenantdetail[] tenantDetails { get; set; }
        }

        public class Tenantdetail
        {
            public string panTANofTenant { get; set; }
            public string panOfTenant { get; set; }
            public string nameOfTenant { get; set; }
        }

        public class Tdsonoththansals
        {
            public Tdsonoththansal[] tdSonOthThanSal { get; set; }
        }

        /// <summary>
        /// grossAmount is long while the figures in taxDeductCreditDtls are int, so the gross side
        /// allows larger values than the tax side.
        /// </summary>
        public class Tdsonoththansal
        {
            public Taxdeductcreditdtls taxDeductCreditDtls { get; set; }
            public long grossAmount { get; set; }
            public Employerordeductororcollectdetl1 employerOrDeductorOrCollectDetl { get; set; }
        }

        /// <summary>
        /// taxClaimedOwnHands and taxDeductedOwnHands are independent ints; no relation between
        /// them is enforced.
        /// </summary>
        public class Taxdeductcreditdtls
        {
            public int taxClaimedOwnHands { get; set; }
            public int taxDeductedOwnHands { get; set; }
        }

        public class Employerordeductororcollectdetl1
        {
            public string tan { get; set; }
            public string employerOrDeductorOrCollecterName { get; set; }
        }

        /// <summary>
        /// Scheduleos and Scheduleos1 nest the same one-field shape under different type names.
        /// </summary>
        public class Scheduleos
        {
            public Incoththanownracehorse incOthThanOwnRaceHorse { get; set; }
        }

        public class Incoththanownracehorse
        {
            public int rentFromMachPlantBldgs { get; set; }
        }

        public class Persumptiveinc44ada
        {
            public int grsReceipt { get; set; }
        }

        /// <summary>
        /// othSrcOthAmount is long here and in Incomedeductionsothersinc1, but int in the two
        /// Incdeductionsothinccpc classes that use the same member name.
        /// </summary>
        public class Incomedeductionsothersinc
        {
            public long othSrcOthAmount { get; set; }
            public string othSrcNatureDesc { get; set; }
        }
        #endregion
        #region root::Verification
        /// <summary>
        /// The verifier name and PAN appear both here, inside declaration, and on Personalinfo,
        /// spelled assesseeVerPAN here and assesseVerPan there; each copy is set on its own.
        /// </summary>
        public class Verification
        {
            public Declaration declaration { get; set; }
            public string capacity { get; set; }
        }

        public class Declaration
        {
            public string fatherName { get; set; }
            public string assesseeVerPAN { get; set; }
            public string assesseeVerName { get; set; }
        }

        #endregion

        #region root::insights
        /// <summary>
        /// Holds its own copies of the nested classes (Schedulehp1, Scheduleos1,
        /// Incomedeductionsothersinc1), so a value moved between this branch and form26as must be
        /// rebuilt field by field.
        /// </summary>
        public class Insights
        {
            public Schedulehp1 scheduleHP { get; set; }
            /// <summary>
            /// Each entry adds itrAy, which the form26as list lacks, and keeps the amount as int.
            /// </summary>
            public Incdeductionsothinccpc[] incDeductionsOthIncCPC { get; set; }
            public string typeOfHP { get; set; }
            public int grossRent { get; set; }
            public Scheduleos1 scheduleOS { get; set; }
            public long intrstFrmTermDeposit { get; set; }
            public Incomedeductionsothersinc1[] incomeDeductionsOthersInc { get; set; }
        }

        public class Schedulehp1
        {
            public Propertydetail1[] propertyDetails { get; set; }
        }

        /// <summary>
        /// Same four members as Propertydetail; only the tenant element type differs.
        /// </summary>
        public class Propertydetail1
        {
            public long tsn_id { get; set; }
            public string typeOfHP { get; set; }
            public int grossRent { get; set; }
            public Tenantdetail1[] tenantDetails { get; set; }
        }

        public class Tenantdetail1
        {
            public string panTANofTenant { get; set; }
            public string panOfTenant { get; set; }
            public string nameOfTenant { get; set; }
        }

        public class Scheduleos1
        {
            public Incoththanownracehorse1 incOthThanOwnRaceHorse { get; set; }
        }

        public class Incoththanownracehorse1
        {
            public int rentFromMachPlantBldgs { get; set; }
        }

        /// <summary>
        /// itrAy is a string with no format checked.
        /// </summary>
        public class Incdeductionsothinccpc
        {
            public string itrAy { get; set; }
            public int othSrcOthAmount { get; set; }
            public string othSrcNatureDesc { get; set; }
        }

        public class Incomedeductionsothersinc1
        {
            public long othSrcOthAmount { get; set; }
            public string othSrcNatureDesc { get; set; }
        }

        #endregion
        #region root::Form29b 

        public class Form29b
        {
            public Schedulemat ScheduleMAT { get; set; }
        }

        /// <summary>
        /// plAcntPrepAsperAGM and plAcntPrepSchedVICompAct are strings rather than bools, so any
        /// flag text is kept unchecked.
        /// </summary>
        public class Schedulemat
        {
            /// <summary>
            /// deducts and additions each hold an Others figure as long, while the 115JB credited
            /// and debited amounts are int.
            /// </summary>
            public Deducts deducts { get; set; }
            public string plAcntPrepAsperAGM { get; set; }
            public Deductionsprofus115jb deductionsProfUs115JB { get; set; }
            public Additionsprofus115jb additionsProfUs115JB { get; set; }
            public Additions additions { get; set; }
            public string plAcntPrepSchedVICompAct { get; set; }
        }

        public class Deducts
        {
            public long Others { get; set; }
        }

        /// <summary>
        /// Deductionsprofus115jb and Additionsprofus115jb share both member names and types but are
        /// separate classes.
        /// </summary>
        public class Deductionsprofus115jb
        {
            public int amountsCredited { get; set; }
            public int amountsDebited { get; set; }
        }

        public class Additionsprofus115jb
        {
            public int amountsCredited { get; set; }
            public int amountsDebited { get; set; }
        }

        public class Additions
        {
            public long Others { get; set; }
            public long DepreciatAttribToRevalAsset { get; set; }
        }
        #endregion
        #region root::CFL

        /// <summary>
        /// An array of per-year rows; the rows are neither ordered nor deduplicated by
        /// AssessmentYear here.
        /// </summary>
        public class Schedulecfl
        {
            public Carryfwdlossdetail[] CarryFwdLossDetail { get; set; }
        }

        /// <summary>
        /// Each loss bucket is its own int, and AssessmentYear and DateOfFiling are strings;
        /// LossFrmSpecBusCF and LossFrmSpecifiedBusCF are two separate members despite their
        /// similar names.
        /// </summary>
        public class Carryfwdlossdetail
        {
            public int OthSrcLossRaceHorseCF { get; set; }
            public int StcgLossCF { get; set; }
            public int LossFrmInsuCF { get; set; }
            public string AssessmentYear { get; set; }
            public int LossFrmSpecBusCF { get; set; }
            public string DateOfFiling { get; set; }
            public int LtcgLossCF { get; set; }
            public int BroughtFrwrdBusLoss { get; set; }
            public int LossFrmSpecifiedBusCF { get; set; }
            public int HpLossCF { get; set; }
        }
        #endregion
        #region root::Filingstatus1
        public class Filingstatus1
        {
            public string uniqueNo { get; set; }
            public string noticeDateUnderSec { get; set; }
        }

        #endregion

        #region root::LastFiledITR

        /// <summary>
        /// Several members (foreignBankDetails, goodsDtlsUs44AE, natOfBus44AE,
        /// turnoverGrsRcptForGSTIN) are object arrays whose element shape is not declared.
        /// </summary>
        public class Lastfileditr
        {
            public object[] foreignBankDetails { get; set; }
            public Schedulesh scheduleSH { get; set; }
            /// <summary>
            /// Auditinfo1 holds LiableSec44AAflg and untyped report entries; it shares no members
            /// with Auditinfo.
            /// </summary>
            public Auditinfo1 AuditInfo { get; set; }
            public Scheduledoa scheduleDOA { get; set; }
            public Orgfirminfo1 orgFirmInfo { get; set; }
            public Partagen2for6 partAGEN2For6 { get; set; }
            public object[] goodsDtlsUs44AE { get; set; }
            public object[] natOfBus44AE { get; set; }
            public string assetOutIndiaFlag { get; set; }
            public Scheduleud[] scheduleUD { get; set; }
            public Manufacturingaccount manufacturingAccount { get; set; }
            public Scheduleamtc scheduleAMTC { get; set; }
            public Scheduleal scheduleAL { get; set; }
            /// <summary>
            /// totalNumOfMonths is a plain int; no range is enforced.
            /// </summary>
            public int totalNumOfMonths { get; set; }
            public Natofbus natOfBus { get; set; }
            public Schedulehp2 scheduleHP { get; set; }
            public Filingstatus2 filingStatus { get; set; }
            public Partaoi partAOI { get; set; }
            public Scheduleei scheduleEI { get; set; }
            public Scheduledpm scheduleDPM { get; set; }
            public object[] turnoverGrsRcptForGSTIN { get; set; }
            public Schedulematc scheduleMATC { get; set; }
            public Schedulefa scheduleFA { get; set; }
            /// <summary>
            /// These entries carry typed addtnlBankDetails, unlike the root's bankAccountDtls whose
            /// details are object.
            /// </summary>
            public Bankaccountdtl[] bankAccountDtls { get; set; }
        }

        /// <summary>
        /// The start-up side holds only object arrays, while the unlisted-company side has a typed
        /// row class for shareholders.
        /// </summary>
        public class Schedulesh
        {
            public Shrhldngstartups ShrhldngStartUps { get; set; }
            public Shrhldngunlistedcompany ShrhldngUnlistedCompany { get; set; }
        }

        public class Shrhldngstartups
        {
            public object[] DtlsSHEndPreviousYearSU { get; set; }
            public object[] DtlsShareAppMoneyAlltEndPrvYr { get; set; }
        }

        public class Shrhldngunlistedcompany
        {
            public string ShunlistedCompanyFlag { get; set; }
            public Dtlsshendpreviousyearuc[] DtlsSHEndPreviousYearUC { get; set; }
            public object[] DtlsEquityShareEndPrvYr { get; set; }
        }

        public class Dtlsshendpreviousyearuc
        {
            public string ResidentialStatus { get; set; }
            public int IssuePricePerShare { get; set; }
            /// <summary>
            /// AmountReceived and NumberOfSharesHeld are float, which holds whole numbers exactly
            /// only up to 16,777,216; a count of 123,456,789 is stored as 123,456,792, while the
            /// price and face value members are int.
            /// </summary>
            public float AmountReceived { get; set; }
            public float NumberOfSharesHeld { get; set; }
            public int FaceValuePerShare { get; set; }
            public string ShareholderName { get; set; }
            public string AllotmentDate { get; set; }
            public string Pan { get; set; }
            public string ShareType { get; set; }
        }


        public class Auditinfo1
        {
            public string LiableSec44AAflg { get; set; }
            public object[] AuditReportDetails { get; set; }
        }

        /// <summary>
        /// Each asset group reaches its opening value through fixed per-rate wrapper classes, so a
        /// rate not declared as a property, such as Rate15 under Building, has no slot.
        /// </summary>
        public class Scheduledoa
        {
            public Ships ships { get; set; }
            public Intangibleassets intangibleAssets { get; set; }
            public Land land { get; set; }
            public Building building { get; set; }
            public Furniturefittings furnitureFittings { get; set; }
           
        }

        public class Ships
        {
            public Rate20 Rate20 { get; set; }
        }

        /// <summary>
        /// Depreciationdetail through Depreciationdetail8 each have the single int WdvfirstDay;
        /// they differ only by name, so each parent has its own type.
        /// </summary>
        public class Rate20
        {
            public Depreciationdetail DepreciationDetail { get; set; }
        }

        public class Depreciationdetail
        {
            public int WdvfirstDay { get; set; }
        }
        public class Intangibleassets
        {
            public Rate25 Rate25 { get; set; }
        }

        public class Rate25
        {
            public Depreciationdetail1 DepreciationDetail { get; set; }
        }

        public class Depreciationdetail1
        {
            public int WdvfirstDay { get; set; }
        }
        /// <summary>
        /// Land has no rate level: its DepreciationDetail hangs directly off Land, unlike Ships,
        /// Intangibleassets and Building.
        /// </summary>
        public class Land
        {
            public Depreciationdetail2 DepreciationDetail { get; set; }
        }

        public class Depreciationdetail2
        {
            public int WdvfirstDay { get; set; }
        }

        public class Building
        {
            public Rate5 Rate5 { get; set; }
            public Rate10 Rate10 { get; set; }
            public Rate40 Rate40 { get; set; }
        }

        public class Rate5
        {
            public Depreciationdetail3 DepreciationDetail { get; set; }
        }

        public class Depreciationdetail3
        {
            public int WdvfirstDay { get; set; }
        }

        public class Rate10
        {
            public Depreciationdetail4 DepreciationDetail { get; set; }
        }

        public class Depreciationdetail4
        {
            public int WdvfirstDay { get; set; }
        }

        public class Rate40
        {
            public Depreciationdetail5 DepreciationDetail { get; set; }
        }

        public class Depreciationdetail5
        {
            public int WdvfirstDay { get; set; }
        }

        public class Furniturefittings
        {
            /// <summary>
            /// Typed Rate101, not the Rate10 class used under Building, though both wrap a single
            /// WdvfirstDay.
            /// </summary>
            public Rate101 Rate10 { get; set; }
        }

        public class Rate101
        {
            public Depreciationdetail6 DepreciationDetail { get; set; }
        }

        public class Depreciationdetail6
        {
            public int WdvfirstDay { get; set; }
        }

        /// <summary>
        /// LlpinissuedByMCA, DateofBusCommencement and SubStatus are object, while CinissuedByMCA
        /// and StatusOrCompanyType are strings.
        /// </summary>
        public class Orgfirminfo1
        {
            public object LlpinissuedByMCA { get; set; }
            public string CinissuedByMCA { get; set; }
            public object DateofBusCommencement { get; set; }
            public object SubStatus { get; set; }
            public string StatusOrCompanyType { get; set; }
        }

        /// <summary>
        /// HoldingStatus splits into subsidiary and holding entries, and each kind of entry, like
        /// shareholders and key persons, has its own address class.
        /// </summary>
        public class Partagen2for6
        {
            public Natureofcomp NatureOfComp { get; set; }
            public Shareholderinfo[] ShareHolderInfo { get; set; }
            public Keyperson[] KeyPersons { get; set; }
            public object[] FrnCompUltimatePrntCompDtls { get; set; }
            public Holdingstatus HoldingStatus { get; set; }
            public object[] OwnershipInfo { get; set; }
            public object[] FrnCompImmediatePrntCompDtls { get; set; }
        }

        /// <summary>
        /// Every member is a string flag, stored as given.
        /// </summary>
        public class Natureofcomp
        {
            public string CompWithIRDARegisterFlg { get; set; }
            public string NonBankFIICompFlg { get; set; }
            public string CompanyUnlistedFlag { get; set; }
            public string CompLes40PercSharGovRBIFlg { get; set; }
            public string BankCompUs5Flg { get; set; }
            public string RbicompFlg { get; set; }
            public string PubSectCompUs236AFlg { get; set; }
            public string SchedBankOfRBIActFlg { get; set; }
        }

        /// <summary>
        /// NatOfCompFlg sits beside the two arrays; nothing here ties the flag to which array is
        /// filled.
        /// </summary>
        public class Holdingstatus
        {
            public Subsidiarycompdetail[] SubsidiaryCompDetail { get; set; }
            public string NatOfCompFlg { get; set; }
            public Holdingcompdetail[] HoldingCompDetail { get; set; }
        }

        public class Subsidiarycompdetail
        {
            public Compdetails CompDetails { get; set; }
        }

        public class Compdetails
        {
            public string CompPAN { get; set; }
            public string CompName { get; set; }
            public Addressdetailwithzipcode AddressDetailWithZipCode { get; set; }
            /// <summary>
            /// CompSharePercent is float, so a value like 33.33 is held approximately rather than
            /// as an exact decimal.
            /// </summary>
            public float CompSharePercent { get; set; }
        }

        /// <summary>
        /// Addressdetailwithzipcode through Addressdetailwithzipcode3 share the same five members;
        /// each owner class has its own copy, so addresses cannot be assigned across them.
        /// </summary>
        public class Addressdetailwithzipcode
        {
            public string countryCode { get; set; }
            public int pinCode { get; set; }
            public string addrDetail { get; set; }
            public string stateCode { get; set; }
            public string cityOrTownOrDistrict { get; set; }
        }

        public class Holdingcompdetail
        {
            public Compdetails1 CompDetails { get; set; }
        }

        /// <summary>
        /// Same members as Compdetails but with its own address class, so a Compdetails cannot
        /// stand where a Compdetails1 is expected.
        /// </summary>
        public class Compdetails1
        {
            public string CompPAN { get; set; }
            public string CompName { get; set; }
            public Addressdetailwithzipcode1 AddressDetailWithZipCode { get; set; }
            public float CompSharePercent { get; set; }
        }

        public class Addressdetailwithzipcode1
        {
            public string countryCode { get; set; }
            public int pinCode { get; set; }
            public string addrDetail { get; set; }
            public string stateCode { get; set; }
            public string cityOrTownOrDistrict { get; set; }
        }

        public class Shareholderinfo
        {
            public string ShareHolderInfoName { get; set; }
            /// <summary>
            /// PercentageOfShare is float; no check keeps the shares of all holders summing to 100.
            /// </summary>
            public float PercentageOfShare { get; set; }
            public Addressdetailwithzipcode2 AddressDetailWithZipCode { get; set; }
            public string ShareHolderPAN { get; set; }
        }

        public class Addressdetailwithzipcode2
        {
            public string countryCode { get; set; }
            public int pinCode { get; set; }
            public string addrDetail { get; set; }
            public string stateCode { get; set; }
            public string cityOrTownOrDistrict { get; set; }
        }

        public class Keyperson
        {
            public string Designation { get; set; }
            public string PersonName { get; set; }
            public string KeyPerPAN { get; set; }
            public string DirectorIdNo { get; set; }
            public Addressdetailwithzipcode3 AddressDetailWithZipCode { get; set; }
        }

        public class Addressdetailwithzipcode3
        {
            public string countryCode { get; set; }
            public int pinCode { get; set; }
            public string addrDetail { get; set; }
            public string stateCode { get; set; }
            public string cityOrTownOrDistrict { get; set; }
        }

        public class Manufacturingaccount
        {
            public Openinginventory openingInventory { get; set; }
        }

        public class Openinginventory
        {
            public int OpngStckRawMat { get; set; }
            public int OpngStckWrkinPrgrs { get; set; }
        }

        /// <summary>
        /// Declares no members, so scheduleAMTC carries no values even when set.
        /// </summary>
        public class Scheduleamtc
        {
        }

        /// <summary>
        /// Unlisted-company details use typed row classes, while the start-up side and
        /// ImmovableDetails are object arrays.
        /// </summary>
        public class Scheduleal
        {
            public Asstliabilitiesunlistedcompany AsstLiabilitiesUnlistedCompany { get; set; }
            public Asstliabilitiesstartups AsstLiabilitiesStartUps { get; set; }
            public object[] ImmovableDetails { get; set; }
        }

        public class Asstliabilitiesunlistedcompany
        {
            public object[] DtlsCapitalContributionOthEntityUC { get; set; }
            public Dtlsvehiclestransportuc[] DtlsVehiclestransportUC { get; set; }
            public Dtlsbldlandnotreshouseuc[] DtlsBldLandNotResHouseUC { get; set; }
            public Dtlsothersecuritiesuc[] DtlsOtherSecuritiesUC { get; set; }
            public Dtlsloansadvancesuc[] DtlsLoansAdvancesUC { get; set; }
            public object[] DtlsJewelleryArchCollectionsUC { get; set; }
            public Dtlsunlistedequitysharesuc[] DtlsUnListedEquitySharesUC { get; set; }
            public Dtlsliabilitiesuc[] DtlsLiabilitiesUC { get; set; }
            public Dtlsbldlandreshouseuc[] DtlsBldLandResHouseUC { get; set; }
            public object[] DtlsListedEquitySharesUC { get; set; }
        }

        /// <summary>
        /// OpeningBalance is int here but long in Dtlsloansadvancesuc, so a liability above
        /// 2,147,483,647 does not fit while a loan of the same size does.
        /// </summary>
        public class Dtlsliabilitiesuc
        {
            public string PersonName { get; set; }
            public int OpeningBalance { get; set; }
            public string Pan { get; set; }
        }

        public class Dtlsvehiclestransportuc
        {
            public string AssetParticulars { get; set; }
            public int AcquisitionCost { get; set; }
            public string AcquisitionDate { get; set; }
            public string RegNumVehicle { get; set; }
            public string AssetParticularsOthers { get; set; }
        }

        /// <summary>
        /// Dtlsbldlandnotreshouseuc and Dtlsbldlandreshouseuc have identical members;
        /// AcquisitionDate is text and PinCode a number.
        /// </summary>
        public class Dtlsbldlandnotreshouseuc
        {
            public string Address { get; set; }
            public string AcquisitionDate { get; set; }
            public int AcquisitionCost { get; set; }
            public string Purpose { get; set; }
            public int PinCode { get; set; }
        }

        public class Dtlsothersecuritiesuc
        {
            /// <summary>
            /// OpenBalAcquisitionCost is float while the matching cost in
            /// Dtlsunlistedequitysharesuc is long.
            /// </summary>
            public float OpenBalAcquisitionCost { get; set; }
            public string SecuritiesType { get; set; }
            public string ListedUnlistedFlag { get; set; }
            public int OpenBalNumberOfSecurities { get; set; }
        }

        public class Dtlsloansadvancesuc
        {
            public string PersonName { get; set; }
            public long OpeningBalance { get; set; }
            public string Pan { get; set; }
        }

        public class Dtlsunlistedequitysharesuc
        {
            public string CompanyName { get; set; }
            public int OpenBalNumberOfShares { get; set; }
            public long OpenBalAcquisitionCost { get; set; }
            public string Pan { get; set; }
        }

        public class Dtlsbldlandreshouseuc
        {
            public string Address { get; set; }
            public string AcquisitionDate { get; set; }
            public int AcquisitionCost { get; set; }
            public string Purpose { get; set; }
            public int PinCode { get; set; }
        }

        public class Asstliabilitiesstartups
        {
            public object[] DtlsCapitalContributionSU { get; set; }
            public object[] DtlsVehiclestransportSU { get; set; }
            public object[] DtlsBldLandResHouseSU { get; set; }
            public object[] DtlsArchaeologicalCollctSU { get; set; }
            public object[] DtlsAcqustSharesSecuritiesSU { get; set; }
            public object[] DtlsJewelleryAcquiredSU { get; set; }
            public object[] DtlsBldLandNotResHouseSU { get; set; }
            public object[] DtlsLoansAdvancesSU { get; set; }
            public object[] DtlsLiabilitiesSU { get; set; }
        }

        public class Natofbus
        {
            /// <summary>
            /// An array, so several trade names and codes can be listed.
            /// </summary>
            public Natureofbusiness[] NatureOfBusiness { get; set; }
        }

        public class Natureofbusiness
        {
            public string TradeName1 { get; set; }
            public string Code { get; set; }
        }
        /// <summary>
        /// Unlike Schedulehp and Schedulehp1, its propertyDetails are untyped objects.
        /// </summary>
        public class Schedulehp2
        {
            public object[] propertyDetails { get; set; }
        }

        /// <summary>
        /// All flags are strings, including IsIfsc and UnderLiquidation.
        /// </summary>
        public class Filingstatus2
        {
            public string AsseseeRepFlg { get; set; }
            public string Sec581AFlag { get; set; }
            public string FiiFpiFlag { get; set; }
            public string UnderLiquidation { get; set; }
            public string StartUpDPIITFlag { get; set; }
            public string FinancialStmtFlag { get; set; }
            public string IsIfsc { get; set; }
        }

        public class Partaoi
        {
            public string MethodOfAcct { get; set; }
            public Methodofvalclgstk MethodOfValClgStk { get; set; }
            public string ChangeInAcctMethFlg { get; set; }
        }

        public class Methodofvalclgstk
        {
            public string ValRawMaterial { get; set; }
            public string ValFinishedGoods { get; set; }
        }

        /// <summary>
        /// unabAgriLossPrev8 is a single int, and excNetAgriInc holds an untyped list.
        /// </summary>
        public class Scheduleei
        {
            public int unabAgriLossPrev8 { get; set; }
            public Excnetagriinc excNetAgriInc { get; set; }
        }

        public class Excnetagriinc
        {
            public object[] excNetAgriIncDtls { get; set; }
        }

        public class Scheduledpm
        {
            public Plantmachinery PlantMachinery { get; set; }
        }

        /// <summary>
        /// Rate40 here is typed Rate401 rather than the Rate40 class under Building; Rate45 and
        /// Rate15 each use a differently shaped detail class.
        /// </summary>
        public class Plantmachinery
        {
            public Rate401 Rate40 { get; set; }
            public Rate30 Rate30 { get; set; }
            public Rate45 Rate45 { get; set; }
            public Rate15 Rate15 { get; set; }
        }
        public class Rate401
        {
            public Depreciationdetail7 DepreciationDetail { get; set; }
        }

        public class Depreciationdetail7
        {
            public int WdvfirstDay { get; set; }
        }

        public class Rate30
        {
            public Depreciationdetail8 DepreciationDetail { get; set; }
        }

        public class Depreciationdetail8
        {
            public int WdvfirstDay { get; set; }
        }

        public class Rate45
        {
            /// <summary>
            /// Lower-case depreciationDetail, unlike the PascalCase DepreciationDetail on its
            /// sibling rate classes.
            /// </summary>
            public Depreciationdetail9 depreciationDetail { get; set; }
        }

        /// <summary>
        /// Only wdvfirstDay is typed; the other twelve members are object and keep whatever is
        /// assigned.
        /// </summary>
        public class Depreciationdetail9
        {
            public object totalDepreciation { get; set; }
            public object capGainUs50 { get; set; }
            public object fullRateDeprAmt { get; set; }
            public object depDisAllowUs38_2 { get; set; }
            public object wdvlastDay { get; set; }
            public object realizationTotalPeriod { get; set; }
            public object proportionateAggDepreciation { get; set; }
            public object addlnDeprOnLessThan180DayAdditions { get; set; }
            public object addlnDeprOnGT180DayAdditions { get; set; }
            public int wdvfirstDay { get; set; }
            public object depreciationAtFullRate { get; set; }
            public object netAggregateDepreciation { get; set; }
            public object expdrOnTrforSaleAsset { get; set; }
        }

        public class Rate15
        {
            public Depreciationdetail10 DepreciationDetail { get; set; }
        }

        public class Depreciationdetail10
        {
            /// <summary>
            /// WdvfirstDay is long here, while every other opening-value member in the depreciation
            /// classes is int.
            /// </summary>
            public long WdvfirstDay { get; set; }
        }

        public class Schedulematc
        {
            public Utilmatcredavl[] UtilMATCredAvl { get; set; }
        }

        public class Utilmatcredavl
        {
            public string AssYr { get; set; }
            /// <summary>
            /// MatcredGross is long but MatcredSetOff is int; no rule keeps the set-off at or below
            /// the gross.
            /// </summary>
            public long MatcredGross { get; set; }
            public int MatcredSetOff { get; set; }
        }
        /// <summary>
        /// Every member is an object array; none of the row shapes is declared.
        /// </summary>
        public class Schedulefa
        {
            public object[] detailsImmovableProperty { get; set; }
            public object[] detailsForiegnBank { get; set; }
            public object[] detailsOfTrustOutIndiaTrustee { get; set; }
            public object[] detailsFinancialInterest { get; set; }
            public object[] detailsOfAccntsHvngSigningAuth { get; set; }
            public object[] dtlsForeignCashValueInsurance { get; set; }
            public object[] detailsOfOthSourcesIncOutsideIndia { get; set; }
            public object[] dtlsForeignCustodialAcc { get; set; }
            public object[] dtlsForeignEquityDebtInterest { get; set; }
            public object[] detailsOthAssets { get; set; }
        }

        public class Scheduleud
        {
            public string AssYr { get; set; }
            /// <summary>
            /// AmtBFUD and AmtBFUAllow are independent ints, and AssYr is a string with no format
            /// checked.
            /// </summary>
            public int AmtBFUD { get; set; }
            public int AmtBFUAllow { get; set; }
        }

        public class Bankaccountdtl
        {
            public Addtnlbankdetail[] addtnlBankDetails { get; set; }
            public string bankDtlsFlag { get; set; }
        }

        public class Addtnlbankdetail
        {
            /// <summary>
            /// All four members are strings, including useForRefund, which stays as text rather
            /// than a bool.
            /// </summary>
            public string useForRefund { get; set; }
            public string bankAccountNo { get; set; }
            public string bankName { get; set; }
            public string ifsccode { get; set; }
        }

        public class Incdeductionsothinccpc1
        {
            public string itrAy { get; set; }
            public int othSrcOthAmount { get; set; }
            public string othSrcNatureDesc { get; set; }
        }

        /// <summary>
        /// addtnlBankDetails is object[] here, so its entries need casting, unlike the
        /// Addtnlbankdetail rows in Bankaccountdtl.
        /// </summary>
        public class Bankaccountdtl1
        {
            public object[] addtnlBankDetails { get; set; }
        }

        #endregion


    }

}

/*
 * Plain data classes that Newtonsoft Json.NET maps to and from JSON, with no logic beyond property
 * storage. The classes nested under ITR7Json shape a tax-collected-at-source schedule and a
 * verification block for output. ITRPreFill shapes a prefill payload that is read in. While
 * writing, the serializer calls each ShouldSerialize hook it finds by name; when a hook returns
 * false, that key is left out entirely rather than written as zero or null. On reading, the hooks
 * play no part, and any member whose key the JSON lacks keeps its default value.
 */
namespace BriteRex.API21
{
    using Newtonsoft.Json;
    using Newtonsoft.Json.Converters;

    public partial class ITR7_26MainJson
    {

    public partial class ITR7Json
    {
        public partial class ScheduleTCSJson
        {
            /// <summary>
            /// One TCS schedule entry: who collected, which year, the amount brought forward,
            /// current-year collections, what is claimed now and the amount carried forward.
            /// Nothing here links these amounts; each is stored and written exactly as set, so any
            /// balance between brought-forward, claimed and carried-forward figures must be kept by
            /// whoever fills the object.
            /// </summary>
            public class TCSDetailsJson
            {
                public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl
                { get; set; }
                /// <summary>
                /// An int that stays 0 when never assigned, which is the case its ShouldSerialize
                /// hook filters out.
                /// </summary>
                public int DeductedYr
                { get; set; }

                /// <summary>
                /// Json.NET pairs this with DeductedYr by the name "ShouldSerialize" plus the
                /// property name. A value of 0 or below drops the key, so an unset year is omitted
                /// rather than written as 0; any positive value, for example 1, is written as is.
                /// </summary>
                public bool ShouldSerializeDeductedYr()
                {
                    if (DeductedYr > 0)
                        return true;
                    else
                        return false;
                }

                /// <summary>
                /// This has no hook, so it is always written, including as 0 when it was never set.
                /// </summary>
                public long BroughtFwdTCSAmt
                { get; set; }
                public TCSCurrFYDtlsJson TCSCurrFYDtls
                { get; set; }
                public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls
                { get; set; }
                /// <summary>
                /// This is always written, like BroughtFwdTCSAmt; a zero carried forward still
                /// produces the key.
                /// </summary>
                public long AmtCarriedFwd
                { get; set; }
                /// <summary>
                /// The collector's identity for the entry. TCSCreditName and TAN have no hooks, so
                /// a null value is still emitted as a null under the serializer's default null
                /// handling.
                /// </summary>
                public class EmployerOrDeductorOrCollectDetlJson
                {
                    public string TCSCreditName
                    { get; set; }
                    public string TAN
                    { get; set; }
                    public string PANofOtherPerson
                    { get; set; }
                    /// <summary>
                    /// The key is dropped for null or "". A string holding only spaces is not
                    /// caught by IsNullOrEmpty, so it is still written.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(PANofOtherPerson))
                            return (true);
                        else
                            return false;
                    }

                }
                /// <summary>
                /// Current-year collections split by own hands and other hands. Both are plain
                /// longs with no hooks, so both keys always appear, 0 included.
                /// </summary>
                public class TCSCurrFYDtlsJson
                {
                    public long TCSAmtCollOwnHands
                    { get; set; }
                    public long TCSAmtCollOthrHands
                    { get; set; }

                }

                /// <summary>
                /// Here TCSAmtCollOthrHands is a nested object, but in TCSCurrFYDtlsJson the same
                /// property name is a plain long. The same key therefore serializes as a number in
                /// one block and as an object in the other, and the two cannot share values
                /// directly.
                /// </summary>
                public class TCSClaimedThisYearDtlsJson
                {
                    public long TCSAmtCollOwnHands
                    { get; set; }
                    public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands
                    { get; set; }
                    public class TCSAmtCollOthrHandsJson
                    {
                        public long TaxClaimedTCS
                        { get; set; }
                        /// <summary>
                        /// The amount is omitted when it is 0 or negative. If this is 0 and
                        /// PANOfOthrPrsn is null or empty, both hooks return false and the parent
                        /// writes TCSAmtCollOthrHands as an empty object {}. Only a null
                        /// TCSAmtCollOthrHands reference yields a null there.
                        /// </summary>
                        public bool ShouldSerializeTaxClaimedTCS()
                        {
                            if (TaxClaimedTCS > 0)
                                return true;
                            else 
                                return false;
                        }
                        public string PANOfOthrPrsn
                        { get; set; }  
                        /// <summary>
                        /// The key is dropped for null or "" only; a whitespace-only PAN is still
                        /// written.
                        /// </summary>
                        public bool ShouldSerializePANOfOthrPrsn()
                        {
                            if (!string.IsNullOrEmpty(PANOfOthrPrsn))
                                return true;
                            else
                                return false;
                        }
                    }

                }
            }

        }

        /// <summary>
        /// The verification block. Date and Place are free strings that are neither parsed nor
        /// checked, so whatever text they hold is written verbatim.
        /// </summary>
        public class VerificationJson
        {
            public DeclarationJson Declaration
            { get; set; }
            public string Date
            { get; set; }
            public string Place
            { get; set; }
            /// <summary>
            /// The declarant's details. None of these properties has a hook, so all four keys are
            /// written on every serialization, with null values where unset.
            /// </summary>
            public class DeclarationJson
            {
                public string AssesseeVerName
                { get; set; }
                public string FatherName
                { get; set; }

                public string AssesseeVerPAN
                { get; set; }
                public string Capacity
                { get; set; }
            }


        }
    }
}

    /// <summary>
    /// A holder type for the prefill shapes. An instance carries no state and the constructor does
    /// nothing, so the nested types are used directly, with Rootobject as the type to deserialize
    /// into.
    /// </summary>
    public class ITRPreFill
    {
        public ITRPreFill()
        {
        }

        /// <summary>
        /// The top-level prefill document. Members typed object accept any JSON shape: Json.NET
        /// fills them with a JToken (JObject, JArray or JValue), or null when the value is null or
        /// the key is absent. Typed members are mapped field by field. On read, Json.NET matches
        /// keys to these camel-case names, falling back to a case-insensitive match.
        /// </summary>
        public class Rootobject
        {
            public object partAGEN2 { get; set; }
            public Personalinfo personalInfo { get; set; }
            public object orgFirmInfo { get; set; }
            public object ais { get; set; }
            public object form10DA { get; set; }
            public object form3CD { get; set; }
            public object scheduleAL { get; set; }
            public object form3CE { get; set; }
            public object formCCBA { get; set; }
            public object auditInfo { get; set; }
            public Form26as form26as { get; set; }
            public object form10IBICID { get; set; }
            /// <summary>
            /// This uses Incdeductionsothinccpc1, whereas Insights uses Incdeductionsothinccpc. The
            /// two have identical members but are distinct types, so moving data between them means
            /// copying member by member.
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
            /// Bankaccountdtl1 has no bankDtlsFlag, unlike Bankaccountdtl under lastFiledITR. With
            /// default settings, such a key at this level is dropped on read.
            /// </summary>
            public Bankaccountdtl1[] bankAccountDtls { get; set; }
            public object form56F { get; set; }
            public object form64A { get; set; }
            public Insights insights { get; set; }
            public object form10CCB { get; set; }
            public object form29b { get; set; }
            public object form10IF { get; set; }
            public object scheduleCFL { get; set; }
            public object form10BOR10BB { get; set; }
            public object natOfBus { get; set; }
            public object filingReturn { get; set; }
            /// <summary>
            /// The key name filingStatus maps to three different types depending on position:
            /// Filingstatus1 here, Filingstatus in Personalinfo and Filingstatus2 in Lastfileditr.
            /// Each keeps only its own fields.
            /// </summary>
            public Filingstatus1 filingStatus { get; set; }
            public object form24q { get; set; }
            public Lastfileditr lastFiledITR { get; set; }
            public object form3CEA { get; set; }
            public object form3CEB { get; set; }
        }

        /// <summary>
        /// The assessee's identity and contact data. dob and the other date-like values are kept as
        /// raw strings, with no date parsing.
        /// </summary>
        public class Personalinfo
        {
            public string fatherName { get; set; }
            /// <summary>
            /// Orgfirminfo and Assesseename use Pascal-case members. Camel-case JSON keys still
            /// bind on read through Json.NET's case-insensitive fallback, but writing these types
            /// back out emits the Pascal-case names.
            /// </summary>
            public Orgfirminfo orgFirmInfo { get; set; }
            public Address address { get; set; }
            public Assesseename1 assesseeName { get; set; }
            public string portugeseCC5A { get; set; }
            public string assesseeVerName { get; set; }
            public string capacity { get; set; }
            public Filingstatus filingStatus { get; set; }
            public string assesseVerPan { get; set; }
            public string dob { get; set; }
            public string aadhaarCardNo { get; set; }
            public string pan { get; set; }
            public string status { get; set; }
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
        /// zipCode is a string while pinCode and the phone numbers are longs. Numeric fields lose
        /// any leading zero, and with default settings a JSON null sent for one of them makes
        /// deserialization throw instead of yielding 0.
        /// </summary>
        public class Address
        {
            public string zipCode { get; set; }
            public string localityOrArea { get; set; }
            public long countryCodeMobileNoSec { get; set; }
            public string residenceNo { get; set; }
            public string cityOrTownOrDistrict { get; set; }
            public long mobileNo { get; set; }
            public string emailAddressSecondary { get; set; }
            public string emailAddress { get; set; }
            public long countryCodeMobile { get; set; }
            public Phone phone { get; set; }
            public string countryCode { get; set; }
            public string roadOrStreet { get; set; }
            public long pinCode { get; set; }
            public string stateCode { get; set; }
            public string residenceName { get; set; }
        }

        public class Phone
        {
            public long stDcode { get; set; }
        }

        /// <summary>
        /// The three name parts of an assessee. On write, surNameOrOrgName and middleName are each
        /// dropped by their hooks when null or empty.
        /// </summary>
        public class Assesseename1
        {
            public string firstName { get; set; }
            public bool ShouldSerializeFirstName()
            {
                if (string.IsNullOrEmpty(firstName))
                    return false;
                else
                    return true;
            }
            public string surNameOrOrgName { get; set; }
            /// <summary>
            /// The method name matches surNameOrOrgName exactly, so Json.NET applies it: an empty
            /// or null surname is omitted instead of being written.
            /// </summary>
            public bool ShouldSerializesurNameOrOrgName()
            {
                if (string.IsNullOrEmpty(surNameOrOrgName))
                    return false;
                else
                    return true;
            }
            public string middleName { get; set; }
            /// <summary>
            /// The same rule for middleName: null or "" drops the key, which lets a person with no
            /// middle name serialize without one.
            /// </summary>
            public bool ShouldSerializemiddleName()
            {
                if (string.IsNullOrEmpty(middleName))
                    return false;
                else
                    return true;
            }
        }

        public class Filingstatus
        {
            public string residentialStatus { get; set; }
        }

        /// <summary>
        /// Figures taken from Form 26AS data. grossRent, grsTrnOverAnyOthMode and
        /// intrstFrmTermDeposit default to 0 when their keys are absent, so a missing amount and a
        /// real zero look the same after reading.
        /// </summary>
        public class Form26as
        {
            public Tdsonoththansals tdsOnOthThanSals { get; set; }
            public long grossRent { get; set; }
            public Scheduleos scheduleOS { get; set; }
            public Persumptiveinc44ada persumptiveInc44ADA { get; set; }
            public Incomedeductionsothersinc[] incomeDeductionsOthersInc { get; set; }
            public long grsTrnOverAnyOthMode { get; set; }
            public long intrstFrmTermDeposit { get; set; }
        }

        public class Tdsonoththansals
        {
            /// <summary>
            /// This stays null when the key is missing, so callers must check it before iterating
            /// over the entries.
            /// </summary>
            public Tdsonoththansal[] tdSonOthThanSal { get; set; }
        }

        public class Tdsonoththansal
        {
            public Taxdeductcreditdtls taxDeductCreditDtls { get; set; }
            public long grossAmount { get; set; }
            public Employerordeductororcollectdetl employerOrDeductorOrCollectDetl { get; set; }
        }

        public class Taxdeductcreditdtls
        {
            public long taxClaimedOwnHands { get; set; }
            public long taxDeductedOwnHands { get; set; }
        }

        public class Employerordeductororcollectdetl
        {
            public string tan { get; set; }
            public string employerOrDeductorOrCollecterName { get; set; }
        }

        public class Scheduleos
        {
            public Incfromownhorse incFromOwnHorse { get; set; }
            public Incoththanownracehorse incOthThanOwnRaceHorse { get; set; }
        }

        /// <summary>
        /// An empty class: whatever the JSON holds under incFromOwnHorse is discarded on read, and
        /// the only thing left to observe is whether the reference is non-null.
        /// </summary>
        public class Incfromownhorse
        {
        }

        public class Incoththanownracehorse
        {
            public long rentFromMachPlantBldgs { get; set; }
            public long dividendGross { get; set; }
            public long ltryPzzlChrgblUs115BB { get; set; }
            public long DividendOthThan22e { get; set; }
            public Othersinc othersInc { get; set; }
            /// <summary>
            /// An untyped array, so each element arrives as a JToken. Callers must convert the
            /// elements themselves before using them as amounts.
            /// </summary>
            public object[] OthersGrossDtls { get; set; }
            public long intrstFrmOthers { get; set; }
        }

        public class Othersinc
        {
            public Othersincdtl[] othersIncDtls { get; set; }
        }

        public class Othersincdtl
        {
            public long othAmount { get; set; }
            public string othNatOfInc { get; set; }
        }

        public class Persumptiveinc44ada
        {
            public long grsReceipt { get; set; }
        }

        public class Incomedeductionsothersinc
        {
            public long othSrcOthAmount { get; set; }
            public string othSrcNatureDesc { get; set; }
        }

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

        /// <summary>
        /// Income-from-other-sources lines grouped under insights. Entries in
        /// incDeductionsOthIncCPC carry an itrAy string that tags their year, while
        /// incomeDeductionsOthersInc entries have only an amount and a nature.
        /// </summary>
        public class Insights
        {
            public Incdeductionsothinccpc[] incDeductionsOthIncCPC { get; set; }
            public Incomedeductionsothersinc1[] incomeDeductionsOthersInc { get; set; }
        }

        public class Incdeductionsothinccpc
        {
            public string itrAy { get; set; }
            public long othSrcOthAmount { get; set; }
            public string othSrcNatureDesc { get; set; }
        }

        public class Incomedeductionsothersinc1
        {
            public long othSrcOthAmount { get; set; }
            public string othSrcNatureDesc { get; set; }
        }

        public class Filingstatus1
        {
            public string receiptNo { get; set; }
            public long returnFileSec { get; set; }
            public string origRetFiledDate { get; set; }
        }

        /// <summary>
        /// A snapshot of the last filed return. Many schedules are object[] and keep their raw
        /// JSON, while others map to typed classes that are often empty or partial, so only the
        /// members declared on those classes survive reading.
        /// </summary>
        public class Lastfileditr
        {
            public Jurisdictionresprevyr jurisdictionResPrevYr { get; set; }
            public object[] foreignBankDetails { get; set; }
            public Usrdeductundchapviatype usrDeductUndChapVIAType { get; set; }
            /// <summary>
            /// Yes/no style indicators here and elsewhere in this class are strings, and nothing
            /// here converts them to bool, so comparisons must use their text.
            /// </summary>
            public string benefitUs115HFlg { get; set; }
            public string ForeignExchangeFlag { get; set; }
            public Scheduleamtc scheduleAMTC { get; set; }
            public Scheduleal scheduleAL { get; set; }
            public long totalNumOfMonths { get; set; }
            public object[] natOfBus44ADA { get; set; }
            public Schedulehp scheduleHP { get; set; }
            public string compDirectorPrvYrFlg { get; set; }
            public Schedulefa scheduleFA { get; set; }
            public Bankaccountdtl[] bankAccountDtls { get; set; }
            public object[] natOfBus44AD { get; set; }
            public Auditinfo AuditInfo { get; set; }
            public Scheduledoa scheduleDOA { get; set; }
            public object[] goodsDtlsUs44AE { get; set; }
            public object[] natOfBus44AE { get; set; }
            public string PartnerInFirmFlg { get; set; }
            public Schedule80d schedule80D { get; set; }
            public string assetOutIndiaFlag { get; set; }
            public Compdirectorprvyr compDirectorPrvYr { get; set; }
            public object[] scheduleUD { get; set; }
            public Schedulespi scheduleSPI { get; set; }
            public Manufacturingaccount manufacturingAccount { get; set; }
            public Natofbus natOfBus { get; set; }
            public Filingstatus2 filingStatus { get; set; }
            public Partaoi partAOI { get; set; }
            public string heldUnlistedEqShrPrYrFlg { get; set; }
            public Scheduleei scheduleEI { get; set; }
            public Scheduledpm scheduleDPM { get; set; }
            public Scheduleif scheduleIF { get; set; }
            public object[] turnoverGrsRcptForGSTIN { get; set; }
            public Heldunlistedeqshrpryr heldUnlistedEqShrPrYr { get; set; }
            public Schedule5a2014 schedule5A2014 { get; set; }
        }

        public class Jurisdictionresprevyr
        {
            public object[] jurisdictionResPrevYrDtls { get; set; }
        }

        public class Usrdeductundchapviatype
        {
            public long section80DDB { get; set; }
            public long section80DD { get; set; }
            public long section80U { get; set; }
        }

        public class Scheduleamtc
        {
        }

        public class Scheduleal
        {
            public object[] ImmovableDetails { get; set; }
            public object[] InterestHeldInaAsset { get; set; }
        }

        public class Schedulehp
        {
            public object[] propertyDetails { get; set; }
        }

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

        public class Auditinfo
        {
            public string IncDclrdUs { get; set; }
            public string TotalSalesExcOneCr { get; set; }
            public string LiableSec44AAflg { get; set; }
            public object[] AuditReportDetails { get; set; }
        }

        /// <summary>
        /// Depreciation buckets keyed by asset class and rate. Every DepreciationDetail type
        /// reached from here is empty, so their figures are dropped on read. Only Rate45 under
        /// Scheduledpm keeps any depreciation fields.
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

        public class Rate20
        {
            public Depreciationdetail DepreciationDetail { get; set; }
        }

        public class Depreciationdetail
        {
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
        }

        public class Land
        {
            public Depreciationdetail2 DepreciationDetail { get; set; }
        }

        public class Depreciationdetail2
        {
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
        }

        public class Rate10
        {
            public Depreciationdetail4 DepreciationDetail { get; set; }
        }

        public class Depreciationdetail4
        {
        }

        public class Rate40
        {
            public Depreciationdetail5 DepreciationDetail { get; set; }
        }

        public class Depreciationdetail5
        {
        }

        public class Furniturefittings
        {
            /// <summary>
            /// The property name Rate10 matches the one in Building, but the type here is Rate101.
            /// The two cannot be assigned to each other even though both hold only an empty detail.
            /// </summary>
            public Rate101 Rate10 { get; set; }
        }

        public class Rate101
        {
            public Depreciationdetail6 DepreciationDetail { get; set; }
        }

        public class Depreciationdetail6
        {
        }

        public class Schedule80d
        {
            public Sec80dselffamsrctznhealth Sec80DSelfFamSrCtznHealth { get; set; }
        }

        public class Sec80dselffamsrctznhealth
        {
            public string SeniorCitizenFlag { get; set; }
            public string ParentSeniorCitizenFlag { get; set; }
        }

        public class Compdirectorprvyr
        {
            public object[] compDirectorPrvYrDtls { get; set; }
        }

        public class Schedulespi
        {
            public object[] specifiedPerson { get; set; }
        }

        public class Manufacturingaccount
        {
            public Openinginventory openingInventory { get; set; }
        }

        public class Openinginventory
        {
            public long OpngStckRawMat { get; set; }
            public long OpngStckWrkinPrgrs { get; set; }
        }

        public class Natofbus
        {
            public Natureofbusiness[] NatureOfBusiness { get; set; }
        }

        public class Natureofbusiness
        {
            public string TradeName1 { get; set; }
            public string Code { get; set; }
        }

        public class Filingstatus2
        {
            public string AsseseeRepFlg { get; set; }
        }

        public class Partaoi
        {
            public Methodofvalclgstk MethodOfValClgStk { get; set; }
        }

        public class Methodofvalclgstk
        {
        }

        public class Scheduleei
        {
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

        public class Plantmachinery
        {
            /// <summary>
            /// As with furniture, Rate40 under plant and machinery uses Rate401, which is distinct
            /// from Building's Rate40.
            /// </summary>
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
        }

        public class Rate30
        {
            public Depreciationdetail8 DepreciationDetail { get; set; }
        }

        public class Depreciationdetail8
        {
        }

        public class Rate45
        {
            /// <summary>
            /// Camel-cased, unlike the other DepreciationDetail members. Reading matches the key
            /// either way, but writing emits "depreciationDetail" here and "DepreciationDetail"
            /// elsewhere.
            /// </summary>
            public Depreciationdetail9 depreciationDetail { get; set; }
        }

        /// <summary>
        /// Every member is typed object, so each value keeps its JSON form (number, string or null)
        /// as a JToken or null. Callers must convert explicitly before doing arithmetic.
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
            public object wdvfirstDay { get; set; }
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
        }

        public class Scheduleif
        {
            public object[] partnerFirmDetails { get; set; }
        }

        public class Heldunlistedeqshrpryr
        {
            public object[] heldUnlistedEqShrPrYrDtls { get; set; }
        }

        public class Schedule5a2014
        {
        }

        /// <summary>
        /// A bank entry within the last filed return. It holds a string bankDtlsFlag and a list of
        /// accounts, each with useForRefund kept as a string marker rather than a bool.
        /// </summary>
        public class Bankaccountdtl
        {
            public Addtnlbankdetail[] addtnlBankDetails { get; set; }
            public string bankDtlsFlag { get; set; }
        }

        public class Addtnlbankdetail
        {
            public string useForRefund { get; set; }
            public string bankAccountNo { get; set; }
            public string bankName { get; set; }
            public string ifsccode { get; set; }
        }

        /// <summary>
        /// The same members as Incdeductionsothinccpc, repeated as a separate type for
        /// Rootobject.incDeductionsOthIncCPC. itrAy is kept as a string, and the amount defaults to
        /// 0 when its key is absent.
        /// </summary>
        public class Incdeductionsothinccpc1
        {
            public string itrAy { get; set; }
            public long othSrcOthAmount { get; set; }
            public string othSrcNatureDesc { get; set; }
        }

        /// <summary>
        /// The same account list as Bankaccountdtl but without bankDtlsFlag. Addtnlbankdetail1
        /// duplicates Addtnlbankdetail field for field as a separate type.
        /// </summary>
        public class Bankaccountdtl1
        {
            public Addtnlbankdetail1[] addtnlBankDetails { get; set; }
        }

        public class Addtnlbankdetail1
        {
            public string useForRefund { get; set; }
            public string bankAccountNo { get; set; }
            public string bankName { get; set; }
            public string ifsccode { get; set; }
        }


    }
}

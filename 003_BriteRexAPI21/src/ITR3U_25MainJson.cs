/*
 * Defines the nested classes that Json.NET turns into parts of an income-tax return JSON: filing
 * status, residence and directorship lists, audit information, nature of business, the 139(8A)
 * updated-return block and the balance sheet. The classes hold data only: callers fill in the
 * properties and the serializer walks the object tree. Two mechanisms shape the output.
 * JsonProperty with NullValueHandling.Ignore drops a null object, list or string. Public
 * ShouldSerializeX methods, which Json.NET calls by name before writing property X, drop null or
 * empty strings and, for some long fields, zero values. Properties with neither mechanism are
 * always written, so an unset long appears as 0.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3U_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class FilingstatusJSon
            {
                public string NriSEPinIndia { get; set; }
                /// <summary>
                /// Json.NET finds
                /// this method by its exact name "ShouldSerialize" + property name, so renaming
                /// either side without the other silently turns the check off. When it returns
                /// false, the key is left out entirely rather than written as null or "".
                /// </summary>
                public bool ShouldSerializeNriSEPinIndia()
                {
                    // IsNullOrEmpty treats null and "" alike but not whitespace, so a value of " "
                    // makes this return true and the key is written with the spaces.
                    if (string.IsNullOrEmpty(NriSEPinIndia)) return false; else return true;
                }
                /// <summary>
                /// AggrPaymentTransac and NumberOfUsers have no condition, so an unset value is
                /// sent as 0 rather than being left out.
                /// </summary>
                public long AggrPaymentTransac { get; set; }

                public long NumberOfUsers { get; set; }

                /// <summary>
                /// No ShouldSerialize method or attribute applies here, so with Json.NET's default
                /// null handling a null value is written as JSON null and "" is written as an empty
                /// string.
                /// </summary>
                public string ForeignExchangeFlag { get; set; }

                /// <summary>
                /// Dropped when null or "". SebiRegnNo below has its own separate check, so the two
                /// keys can appear in any combination.
                /// </summary>
                public string FiiFpiFlag { get; set; }
                public bool ShouldSerializeFiiFpiFlag()
                {
                    if (string.IsNullOrEmpty(FiiFpiFlag)) return false; else return true;
                }

                public string SebiRegnNo { get; set; }
                public bool ShouldSerializeSebiRegnNo()
                {
                    if (string.IsNullOrEmpty(SebiRegnNo)) return false; else return true;
                }

                /// <summary>
                /// Written unconditionally and exactly as set; nothing in this class checks that
                /// the text is a well-formed date.
                /// </summary>
                public string ItrFilingDueDate { get; set; }

                /// <summary>
                /// When LEIDtls is null the whole key is dropped. When it is an object whose two
                /// strings are both empty, the key is still written, as {}.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LEIDtlsJson LEIDtls { get; set; }

                public class clauseiv7provisio139iTypeJson
                {
                    public string clauseiv7provisio139iNature { get; set; }

                    public long clauseiv7provisio139iAmount { get; set; }
                }


                /// <summary>
                /// Each member is dropped on its own when null or empty. For example, LEINumber
                /// "abc" with ValidUptoDate "" serializes as {"LEINumber":"abc"}.
                /// </summary>
                public class LEIDtlsJson
                {
                    public string LEINumber { get; set; }
                    public bool ShouldSerializeLEINumber()
                    {
                        if (string.IsNullOrEmpty(LEINumber)) return false; else return true;
                    }


                    public string ValidUptoDate { get; set; }
                    public bool ShouldSerializeValidUptoDate()
                    {
                        if (string.IsNullOrEmpty(ValidUptoDate)) return false; else return true;
                    }
                }
            }

            
            /// <summary>
            /// The attribute only affects a null list: a null JurisdictionResPrevYrDtls drops the
            /// key, while an empty list is written as [].
            /// </summary>
            public class JurisdictionresprevyrJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<JurisdictionresprevyrdtlsJSon> JurisdictionResPrevYrDtls { get; set; }
            }

            /// <summary>
            /// Neither member is conditional, so every list entry carries both keys, with null
            /// values written as null under default settings.
            /// </summary>
            public class JurisdictionresprevyrdtlsJSon
            {
                public string JurisdictionResidence { get; set; }

                public string TIN { get; set; }
            }

            
            /// <summary>
            /// RepName and RepAddress are always written. The capacity, PAN and Aadhaar keys appear
            /// only when they hold non-empty text.
            /// </summary>
            public class AssesseeRepJSon
            {
                public string RepName { get; set; }

                public string RepCapacity { get; set; }
                public bool ShouldSerializeRepCapacity()
                {
                    if (string.IsNullOrEmpty(RepCapacity)) return false; else return true;
                }

                public string RepAddress { get; set; }

                public string RepPAN { get; set; }
                public bool ShouldSerializeRepPAN()
                {
                    if (string.IsNullOrEmpty(RepPAN)) return false; else return true;
                }

                public string RepAadhaar { get; set; }
                public bool ShouldSerializeRepAadhaar()
                {
                    if (string.IsNullOrEmpty(RepAadhaar)) return false; else return true;
                }
            }

            
            /// <summary>
            /// Same rule as the other list wrappers: a null list is omitted, and an empty one is
            /// written as [].
            /// </summary>
            public class CompDirectorPrvYrJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<CompDirectorPrvYrDtlsJSon> CompDirectorPrvYrDtls { get; set; }
            }

            /// <summary>
            /// The ShouldSerializePAN and ShouldSerializeDIN methods here control only this class's
            /// properties. Json.NET matches them per type, so the same method names in other
            /// classes act independently.
            /// </summary>
            public class CompDirectorPrvYrDtlsJSon
            {
                public string NameOfCompany { get; set; }

                public string CompanyType { get; set; }

                public string PAN { get; set; }
                public bool ShouldSerializePAN()
                {
                    if (string.IsNullOrEmpty(PAN)) return false; else return true;
                }

                /// <summary>
                /// SharesTypes, CompanyType and NameOfCompany have no condition and appear in every
                /// entry.
                /// </summary>
                public string SharesTypes { get; set; }

                public string DIN { get; set; }
                public bool ShouldSerializeDIN()
                {
                    if (string.IsNullOrEmpty(DIN)) return false; else return true;
                }
            }

            /// <summary>
            /// A null list is omitted. Entries use PartnerinfirmdtlJSon, which has no conditions,
            /// so its PAN is written even when empty.
            /// </summary>
            public class PartnerinfirmJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<PartnerinfirmdtlJSon> PartnerInFirmDtls { get; set; }
            }

            public class PartnerinfirmdtlJSon
            {
                public string NameOfFirm { get; set; }

                public string PAN { get; set; }
            }

            /// <summary>
            /// A null list is omitted and an empty list is written as [].
            /// </summary>
            public class HeldunlistedeqshrpryrJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<HeldunlistedeqshrpryrdtlJSon> HeldUnlistedEqShrPrYrDtls { get; set; }
            }

            /// <summary>
            /// The opening and closing balances are always written, even as 0, while each
            /// acquisition and transfer field is dropped when it is zero or empty. Example: opening
            /// 100 shares at cost 5000, no purchases, no transfers, closing 100 at 5000. This
            /// writes the name, type, PAN if set and the four balance keys, and omits the date and
            /// all six acquisition, per-share and transfer long fields.
            /// </summary>
            public class HeldunlistedeqshrpryrdtlJSon
            {
                public string NameOfCompany { get; set; }

                public string CompanyType { get; set; }

                public string PAN { get; set; }
                public bool ShouldSerializePAN()
                {
                    if (string.IsNullOrEmpty(PAN)) return false; else return true;
                }


                public long OpngBalNumberOfShares { get; set; }

                public long OpngBalCostOfAcquisition { get; set; }

                /// <summary>
                /// The test is != 0, so a negative count is still written and only exactly zero is
                /// dropped. An explicit 0 can never appear for this key.
                /// </summary>
                public long ShrAcqDurYrNumberOfShares { get; set; }
                public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                {
                    if (ShrAcqDurYrNumberOfShares != 0) return true; else return false;
                }

                public string DateOfSubscrPurchase { get; set; }
                public bool ShouldSerializeDateOfSubscrPurchase()
                {
                    if (string.IsNullOrEmpty(DateOfSubscrPurchase)) return false; else return true;
                }

                /// <summary>
                /// Per-share amounts are stored as long, so only whole numbers can be held and
                /// written.
                /// </summary>
                public long FaceValuePerShare { get; set; }
                public bool ShouldSerializeFaceValuePerShare()
                {
                    if (FaceValuePerShare != 0) return true; else return false;
                }

                public long IssuePricePerShare { get; set; }
                public bool ShouldSerializeIssuePricePerShare()
                {
                    if (IssuePricePerShare != 0) return true; else return false;
                }

                public long PurchasePricePerShare { get; set; }
                public bool ShouldSerializePurchasePricePerShare()
                {
                    if (PurchasePricePerShare != 0) return true; else return false;
                }

                public long ShrTrnfNumberOfShares { get; set; }
                public bool ShouldSerializeShrTrnfNumberOfShares()
                {
                    if (ShrTrnfNumberOfShares != 0) return true; else return false;
                }
                /// <summary>
                /// Checked separately from ShrTrnfNumberOfShares, so a non-zero consideration
                /// paired with zero shares writes the consideration key alone.
                /// </summary>
                public long ShrTrnfSaleConsideration { get; set; }
                public bool ShouldSerializeShrTrnfSaleConsideration()
                {
                    if (ShrTrnfSaleConsideration != 0) return true; else return false;
                }

                /// <summary>
                /// The closing figures are stored as given. Nothing in this class derives them from
                /// the opening balance plus acquisitions minus transfers.
                /// </summary>
                public long ClsngBalNumberOfShares { get; set; }

                public long ClsngBalCostOfAcquisition { get; set; }
            }

            /// <summary>
            /// Both children carry NullValueHandling.Ignore, so an instance with neither set
            /// serializes as {}.
            /// </summary>
            public class Parta_GEN2JSon
            {
                /// <summary>
                /// 3.Whether Liable For Audit under Section 44AB
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AuditinfoJSon AuditInfo { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NatofbusJSon NatOfBus { get; set; }
            }

            /// <summary>
            /// LiableSec44AAflg, IncDclrdUs, LiableSec44ABflg and LiableSec92Eflg are
            /// unconditional. Every other member is dropped when null, and those with
            /// ShouldSerialize methods are also dropped when empty or zero, so the output carries
            /// only the audit details actually filled in.
            /// </summary>
            public class AuditinfoJSon
            {
                public string LiableSec44AAflg { get; set; }

                public string IncDclrdUs { get; set; }

                /// <summary>
                /// These three amounts are held as strings, not numbers, so whatever text the
                /// caller sets is written verbatim and no numeric check takes place.
                /// </summary>
                public string TotalSalesExcOneCr { get; set; }
                public bool ShouldSerializeTotalSalesExcOneCr()
                {
                    if (string.IsNullOrEmpty(TotalSalesExcOneCr)) return false; else return true;
                }

                public string AgrOFAllAmtsRcvd { get; set; }
                public bool ShouldSerializeAgrOFAllAmtsRcvd()
                {
                    if (string.IsNullOrEmpty(AgrOFAllAmtsRcvd)) return false; else return true;
                }

                public string AgrOFAllPayMade { get; set; }
                public bool ShouldSerializeAgrOFAllPayMade()
                {
                    if (string.IsNullOrEmpty(AgrOFAllPayMade)) return false; else return true;
                }

                public string LiableSec44ABflg { get; set; }

                /// <summary>
                /// Only the attribute applies here: null drops the key, but "" is still written as
                /// an empty string, unlike the neighbouring fields that have ShouldSerialize
                /// methods.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string Cndnfor44AB { get; set; }

                /// <summary>
                /// Dropped when null; when present, its four keys are written even if their values
                /// are null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public BiiDetailsJSon BiiDetails { get; set; }

                public string AuditAccountantFlg { get; set; }
                public bool ShouldSerializeAuditAccountantFlg()
                {
                    if (string.IsNullOrEmpty(AuditAccountantFlg)) return false; else return true;
                }

                /// <summary>
                /// The date fields in this class are plain strings that are omitted when empty;
                /// their format is whatever the caller supplies.
                /// </summary>
                public string AuditReportFurnishDate { get; set; }
                public bool ShouldSerializeAuditReportFurnishDate()
                {
                    if (string.IsNullOrEmpty(AuditReportFurnishDate)) return false; else return true;
                }

                public string AuditorName { get; set; }
                public bool ShouldSerializeAuditorName()
                {
                    if (string.IsNullOrEmpty(AuditorName)) return false; else return true;
                }

                public string AuditorMemNo { get; set; }
                public bool ShouldSerializeAuditorMemNo()
                {
                    if (string.IsNullOrEmpty(AuditorMemNo)) return false; else return true;
                }

                public string AudFrmName { get; set; }
                public bool ShouldSerializeAudFrmName()
                {
                    if (string.IsNullOrEmpty(AudFrmName)) return false; else return true;
                }

                public string AudFrmRegNo { get; set; }
                public bool ShouldSerializeAudFrmRegNo()
                {
                    if (string.IsNullOrEmpty(AudFrmRegNo)) return false; else return true;
                }

                public string AudFrmPAN { get; set; }
                public bool ShouldSerializeAudFrmPAN()
                {
                    if (string.IsNullOrEmpty(AudFrmPAN)) return false; else return true;
                }

                public string AudFrmAadhaar { get; set; }
                public bool ShouldSerializeAudFrmAadhaar()
                {
                    if (string.IsNullOrEmpty(AudFrmAadhaar)) return false; else return true;
                }

                public string AuditDate { get; set; }
                public bool ShouldSerializeAuditDate()
                {
                    if (string.IsNullOrEmpty(AuditDate)) return false; else return true;
                }

                /// <summary>
                /// The acknowledgement number is held as a long, so 0 is treated as "not given" and
                /// the key is omitted. Any leading zeros in such a number cannot be kept in a long.
                /// </summary>
                public long AckNum44AB { get; set; }
                public bool ShouldSerializeAckNum44AB()
                {
                    if (AckNum44AB != 0) return true; else return false;
                }

                public string UDIN { get; set; }
                public bool ShouldSerializeUDIN()
                {
                    if (string.IsNullOrEmpty(UDIN)) return false; else return true;
                }

                /// <summary>
                /// 3.Whether Liable For Audit under Section 92E
                /// </summary>
                public string LiableSec92Eflg { get; set; }


                public string AccountAuditFlag { get; set; }
                public bool ShouldSerializeAccountAuditFlag()
                {
                    if (string.IsNullOrEmpty(AccountAuditFlag)) return false; else return true;
                }

                /// <summary>
                /// AuditDetails92E, AuditDetails and AuditReportDetails are each dropped only when
                /// null; an empty list is still written as [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AuditDetails92EJSon AuditDetails92E { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<AuditdetailJSon> AuditDetails { get; set; }

                /// <summary>
                /// 3.Whether Any Report From Other Prescribed Authority Under Any Act
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }

                /// <summary>
                /// C# names cannot begin with a digit, so each property takes its JSON key from
                /// JsonProperty, and renaming the C# property does not change the output. None of
                /// them has a ShouldSerialize method, so null values are written as null under
                /// default settings.
                /// </summary>
                public class BiiDetailsJSon
                {
                    [Newtonsoft.Json.JsonProperty("44AD")]
                    public string Us44AD { get; set; }

                    [Newtonsoft.Json.JsonProperty("44ADA")]
                    public string Us44ADA { get; set; }

                    [Newtonsoft.Json.JsonProperty("44AE")]
                    public string Us44AE { get; set; }

                    [Newtonsoft.Json.JsonProperty("44BB")]
                    public string Us44BB { get; set; }
                }
            }

            /// <summary>
            /// Both members drop out when unset, so an instance with neither member filled
            /// serializes as {}. The containing AuditDetails92E key is dropped only when the object
            /// itself is null.
            /// </summary>
            public class AuditDetails92EJSon
            {
                public string DateOfAudit { get; set; }
                public bool ShouldSerializeDateOfAudit()
                {
                    if (string.IsNullOrEmpty(DateOfAudit)) return false; else return true;
                }

                public long AckNum92E { get; set; }
                public bool ShouldSerializeAckNum92E()
                {
                    if (AckNum92E != 0) return true; else return false;
                }

            }

            /// <summary>
            /// Every member has a non-empty check, so each AuditReportDetails entry carries only
            /// the keys that were filled in, and an entry with nothing set is written as {}.
            /// </summary>
            public class AuditReportDetailsJSon
            {
                public string AuditReportAct { get; set; }
                public bool ShouldSerializeAuditReportAct()
                {
                    if (string.IsNullOrEmpty(AuditReportAct)) return false; else return true;
                }

                public string AuditReportActOthers { get; set; }
                public bool ShouldSerializeAuditReportActOthers()
                {
                    if (string.IsNullOrEmpty(AuditReportActOthers)) return false; else return true;
                }

                public string AuditedSection { get; set; }
                public bool ShouldSerializeAuditedSection()
                {
                    if (string.IsNullOrEmpty(AuditedSection)) return false; else return true;
                }

                public string OtherITActFlag { get; set; }
                public bool ShouldSerializeOtherITActFlag()
                {
                    if (string.IsNullOrEmpty(OtherITActFlag)) return false; else return true;
                }

                public string OthAuditDtlsOthThanITAct { get; set; }
                public bool ShouldSerializeOthAuditDtlsOthThanITAct()
                {
                    if (string.IsNullOrEmpty(OthAuditDtlsOthThanITAct)) return false; else return true;
                }

                public string DateOfAudit { get; set; }
                public bool ShouldSerializeDateOfAudit()
                {
                    if (string.IsNullOrEmpty(DateOfAudit)) return false; else return true;
                }
            }

            /// <summary>
            /// Each entry of AuditDetails is trimmed the same way: empty strings and a zero
            /// AckNumOth are left out.
            /// </summary>
            public class AuditdetailJSon
            {
                public string AuditedSection { get; set; }
                public bool ShouldSerializeAuditedSection()
                {
                    if (string.IsNullOrEmpty(AuditedSection)) return false; else return true;
                }

                public string AuditFlag { get; set; }
                public bool ShouldSerializeAuditFlag()
                {
                    if (string.IsNullOrEmpty(AuditFlag)) return false; else return true;
                }

                public string OthAuditDtls { get; set; }
                public bool ShouldSerializeOthAuditDtls()
                {
                    if (string.IsNullOrEmpty(OthAuditDtls)) return false; else return true;
                }

                /// <summary>
                /// This property has both the attribute and a method. The method already returns
                /// false for null, and it also drops "", which the attribute alone would write.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public string DateOfAudit { get; set; }
                public bool ShouldSerializeDateOfAudit()
                {
                    if (string.IsNullOrEmpty(DateOfAudit)) return false; else return true;
                }

                /// <summary>
                /// As with the other acknowledgement numbers, 0 means absent and removes the key.
                /// </summary>
                public long AckNumOth { get; set; }
                public bool ShouldSerializeAckNumOth()
                {
                    if (AckNumOth != 0) return true; else return false;
                }
            }

            public class NatofbusJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<NatureofbusinessJSon> NatureOfBusiness { get; set; }
            }

            /// <summary>
            /// Code is the only unconditional member, so every NatureOfBusiness entry has a Code
            /// key even when it is null. The trade name and description are omitted when empty.
            /// </summary>
            public class NatureofbusinessJSon
            {
                public string Code { get; set; }

                public string TradeName1 { get; set; }
                public bool ShouldSerializeTradeName1()
                {
                    if (string.IsNullOrEmpty(TradeName1)) return false; else return true;
                }

                public string Description { get; set; }
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(Description)) return false; else return true;
                }
            }


            /// <summary>
            /// PAN, Name, PreviouslyFiledForThisAY, LaidOutIn_139_8A, ITRFormUpdatingInc,
            /// UpdatedReturnDuringPeriod and AssessmentYear have no condition. The Aadhaar fields
            /// and PreviouslyFiledForThisAY_139_8A are dropped when empty, and the three nested
            /// objects are dropped when null.
            /// </summary>
            public class PartA_139_8AJson
            {
                public string PAN { get; set; }

                public string Name { get; set; }

                public string AadhaarCardNo { get; set; }
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true;
                }

                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId)) return false; else return true;
                }

                /// <summary>
                /// This property has no ShouldSerialize method of its own and is always written.
                /// The method just below is named for PreviouslyFiledForThisAY_139_8A and tests
                /// that property, so Json.NET applies it only to the _139_8A key.
                /// </summary>
                public string PreviouslyFiledForThisAY { get; set; }
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A)) return false; else return true;
                }

                /// <summary>
                /// Dropped when null or empty by the method above, which Json.NET links to this
                /// property by name wherever it sits in the class.
                /// </summary>
                public string PreviouslyFiledForThisAY_139_8A { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }

                public string LaidOutIn_139_8A { get; set; }

                public string ITRFormUpdatingInc { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }

                public string UpdatedReturnDuringPeriod { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }

                /// <summary>
                /// Every new instance starts as "2021", so the key is written with that value
                /// unless a caller overwrites it.
                /// </summary>
                public string AssessmentYear { get; set; } = "2021";

                /// <summary>
                /// ReasonsForUpdatingIncDtls has no attribute, so under default settings a null
                /// list is written as null rather than omitted. DateofNotice and DIN are dropped
                /// when empty.
                /// </summary>
                public class UpdatingIncJson
                {
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }
                    }
                    public string DateofNotice { get; set; }
                    public bool ShouldSerializeDateofNotice()
                    {
                        if (string.IsNullOrEmpty(DateofNotice)) return false; else return true;
                    }

                    public string DIN { get; set; }
                    public bool ShouldSerializeDIN()
                    {
                        if (string.IsNullOrEmpty(DIN)) return false; else return true;
                    }
                }

                /// <summary>
                /// UnabsorbedDepreciation is always written, while UDYear and its inner list are
                /// each dropped only when null.
                /// </summary>
                public class RetrntoRedCarriedFLJson
                {
                    public string UnabsorbedDepreciation { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public UDYearJson UDYear { get; set; }

                    public class UDYearJson
                    {
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                        /// <summary>
                        /// ReturnFiledEffectFlg is the only conditional member, so the year and
                        /// ReturnType keys appear in every entry.
                        /// </summary>
                        public class UnabsorbedDepreciationYearDtlsJson
                        {
                            public string UnabsorbedDepreciationYear { get; set; }

                            public string ReturnFiledEffectFlg { get; set; }
                            public bool ShouldSerializeReturnFiledEffectFlg()
                            {
                                if (string.IsNullOrEmpty(ReturnFiledEffectFlg)) return false; else return true;
                            }

                            public string ReturnType { get; set; }
                        }
                    }
                }

                /// <summary>
                /// ITRForm is dropped when empty, but AcknowledgementNo and OrigRetFiledDate are
                /// always written and appear as null when unset under default settings.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    public string ITRForm { get; set; }
                    public bool ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(ITRForm)) return false; else return true;
                    }

                    public string AcknowledgementNo { get; set; }

                    public string OrigRetFiledDate { get; set; }
                }
            }

            /// <summary>
            /// FundSrc and FundApply carry no attribute, so leaving either one null writes JSON
            /// null for it. Only NoBooksOfAccBS is omitted when null.
            /// </summary>
            public class PARTA_BSJSon
            {
                public FundSrcJSon FundSrc { get; set; }

                public FundapplyJSon FundApply { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NobooksofaccbsJSon NoBooksOfAccBS { get; set; }
            }

            /// <summary>
            /// The sources of funds are stored as whole-number longs. TotFundSrc is a plain stored
            /// value: nothing here adds PropFund, LoanFunds, DeferredTax and Advances into it or
            /// checks it against them.
            /// </summary>
            public class FundSrcJSon
            {
                public PropfundJSon PropFund { get; set; }

                public LoanfundsJSon LoanFunds { get; set; }

                public long DeferredTax { get; set; }

                public AdvancesJson Advances { get; set; }

                public long TotFundSrc { get; set; }

                /// <summary>
                /// TotalAdvances is stored, not derived. For example, FromPrsn 300 and FromOthers
                /// 200 make it 500 only if the caller sets 500.
                /// </summary>
                public class AdvancesJson
                {
                    public long FromPrsn { get; set; }

                    public long FromOthers { get; set; }

                    public long TotalAdvances { get; set; }
                }
            }

            /// <summary>
            /// TotPropFund is stored as given alongside PropCap and the reserves object, and it is
            /// not computed from them.
            /// </summary>
            public class PropfundJSon
            {
                public long PropCap { get; set; }

                public ResrnsurpJSon ResrNSurp { get; set; }

                public long TotPropFund { get; set; }
            }

            /// <summary>
            /// Each reserve and TotResrNSurp are written even when 0, since none has a condition.
            /// </summary>
            public class ResrnsurpJSon
            {
                public long RevResr { get; set; }

                public long CapResr { get; set; }

                public long StatResr { get; set; }

                public long OthResr { get; set; }

                public long TotResrNSurp { get; set; }
            }
            /// <summary>
            /// The loan tree runs from LoanFunds to SecrLoan to RupeeLoan, and each level keeps its
            /// own stored total: TotLoanFund, TotSecrLoan and TotRupeeLoan.
            /// </summary>
            public class LoanfundsJSon
            {
                public SecrloanJSon SecrLoan { get; set; }

                public UnsecrloanJSon UnsecrLoan { get; set; }

                public long TotLoanFund { get; set; }
            }

            public class SecrloanJSon
            {
                public long ForeignCurrLoan { get; set; }

                public RupeeloanJSon RupeeLoan { get; set; }

                public long TotSecrLoan { get; set; }
            }

            public class RupeeloanJSon
            {
                public long FrmBank { get; set; }

                public long FrmOthrs { get; set; }

                public long TotRupeeLoan { get; set; }
            }
            /// <summary>
            /// The field names match RupeeloanJSon, but these are a separate type, written under
            /// the UnsecrLoan key with TotUnSecrLoan as their total.
            /// </summary>
            public class UnsecrloanJSon
            {
                public long FrmBank { get; set; }

                public long FrmOthrs { get; set; }

                public long TotUnSecrLoan { get; set; }
            }
            /// <summary>
            /// No member is conditional, so the output always has the same set of keys. A nested
            /// object left null is written as null, and TotFundApply is stored rather than summed
            /// here.
            /// </summary>
            public class FundapplyJSon
            {
                public FixedassetJSon FixedAsset { get; set; }

                public InvestmentsJSon Investments { get; set; }

                public CurrassetloanadvJSon CurrAssetLoanAdv { get; set; }

                public MiscadjustJSon MiscAdjust { get; set; }
                public long TotFundApply { get; set; }
            }

            /// <summary>
            /// NetBlock is stored rather than computed. For example, GrossBlock 1000 and
            /// Depreciation 250 give NetBlock 750 only if the caller sets 750.
            /// </summary>
            public class FixedassetJSon
            {
                public long GrossBlock { get; set; }

                public long Depreciation { get; set; }

                public long NetBlock { get; set; }

                public long CapWrkProg { get; set; }

                public long TotFixedAsset { get; set; }
            }

            /// <summary>
            /// TotInvestments, TotLongTermInv and TotTradeInv are caller-supplied totals written
            /// exactly as set.
            /// </summary>
            public class InvestmentsJSon
            {
                public LongterminvJson LongTermInv { get; set; }

                public TradeinvJSon TradeInv { get; set; }

                public long TotInvestments { get; set; }
            }

            public class LongterminvJson
            {
                public long GovtOthSecQuoted { get; set; }

                public long GovOthSecUnQoted { get; set; }

                public long TotLongTermInv { get; set; }
            }

            public class TradeinvJSon
            {
                public long EquityShares { get; set; }

                public long PreferShares { get; set; }

                public long Debenture { get; set; }

                public long TotTradeInv { get; set; }
            }

            /// <summary>
            /// Groups current assets, loans and advances, and current liabilities in one object.
            /// NetCurrAsset and TotCurrAssetLoanAdv are stored as given and are not worked out from
            /// the child totals here.
            /// </summary>
            public class CurrassetloanadvJSon
            {
                public CurrassetJSon CurrAsset { get; set; }

                public LoanadvJSon LoanAdv { get; set; }

                public long TotCurrAssetLoanAdv { get; set; }

                public CurrliabilitiesprovJSon CurrLiabilitiesProv { get; set; }

                public long NetCurrAsset { get; set; }
            }
            public class CurrassetJSon
            {
                public InventoriesJSon Inventories { get; set; }

                public long SndryDebtors { get; set; }

                public CashorbankbalJSon CashOrBankBal { get; set; }

                public long OthCurrAsset { get; set; }

                public long TotCurrAsset { get; set; }
            }

            /// <summary>
            /// The JSON key is the property name exactly as spelled, TotInventries, so renaming the
            /// property changes the output key.
            /// </summary>
            public class InventoriesJSon
            {
                public long StoresConsumables { get; set; }

                public long RawMatl { get; set; }

                public long StkInProcess { get; set; }

                public long FinOrTradGood { get; set; }

                public long TotInventries { get; set; }
            }
            /// <summary>
            /// TotCashOrBankBal is not derived here from CashinHand and BankBal.
            /// </summary>
            public class CashorbankbalJSon
            {
                public long CashinHand { get; set; }

                public long BankBal { get; set; }

                public long TotCashOrBankBal { get; set; }
            }
            public class LoanadvJSon
            {
                public long AdvRecoverable { get; set; }

                public long Deposits { get; set; }

                public long BalWithRevAuth { get; set; }

                public long TotLoanAdv { get; set; }
            }

            /// <summary>
            /// Holds current liabilities and provisions side by side, with
            /// TotCurrLiabilitiesProvision as a third stored value that is not computed from them.
            /// </summary>
            public class CurrliabilitiesprovJSon
            {
                public CurrliabilitiesJSon CurrLiabilities { get; set; }

                public ProvisionsJSon Provisions { get; set; }

                public long TotCurrLiabilitiesProvision { get; set; }
            }

            public class CurrliabilitiesJSon
            {
                public long SundryCred { get; set; }

                public long LiabForLeasedAsset { get; set; }

                public long AccrIntonLeasedAsset { get; set; }

                public long AccrIntNotDue { get; set; }

                public long TotCurrLiabilities { get; set; }
            }

            /// <summary>
            /// All four longs are written unconditionally, appearing as 0 when unset.
            /// </summary>
            public class ProvisionsJSon
            {
                public long ITProvision { get; set; }

                public long ELSuperAnnGratProvision { get; set; }

                public long OthProvision { get; set; }

                public long TotProvisions { get; set; }
            }

            public partial class MiscadjustJSon
            {
                /// <summary>
                /// Both longs are always written and appear as 0 when unset, since neither has a
                /// ShouldSerialize method.
                /// </summary>
                public long MiscExpndr { get; set; }

                public long DefTaxAsset { get; set; }
            }
        }
    }
}

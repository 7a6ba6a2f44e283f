/*
 * Defines the object shapes that Newtonsoft.Json turns into the JSON keys of one return:
 * filing-status details, the Part A general block, the updated-return block and the opening of the
 * balance sheet. Each C# property name is written unchanged as its JSON key, so renaming a
 * property changes the output. Class names never appear in the JSON. Optional fields are left out
 * in two ways. Nested objects and lists use NullValueHandling.Ignore, which drops them only when
 * null. Strings, and one number, use a ShouldSerialize method that Json.NET finds by name and
 * calls before writing that property.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        public partial class ITRJSon
        {
            #region PartA_Gen1


            public partial class PartA_GEN1JSon
            {
                public partial class FilingStatusJSon
                {
                    public partial class LEIDtlsJSon
                    {
                        /// <summary>
                        /// Json.NET pairs this method with ValidUptoDate because its name is
                        /// ShouldSerialize plus that property's name. It returns false for both
                        /// null and "", so the key is left out entirely rather than written as null
                        /// or as an empty string. A value of only spaces is still written, because
                        /// IsNullOrEmpty does not trim.
                        /// </summary>
                        public bool ShouldSerializeValidUptoDate()
                        {
                            if (string.IsNullOrEmpty(ValidUptoDate))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Of the five representative fields, only RepAadhaar can be dropped. RepName,
                    /// RepCapacity, RepAddress and RepPAN are written even when unset, which gives
                    /// null under default serializer settings.
                    /// </summary>
                    public class AssesseeRepJson
                    {
                        public string RepName { get; set; }
                        public string RepCapacity { get; set; }
                        public string RepAddress { get; set; }
                        public string RepPAN { get; set; }
                        public string RepAadhaar { get; set; }
                        /// <summary>
                        /// RepAadhaar is left out when it is null or empty, by the same
                        /// name-matched rule used throughout this file.
                        /// </summary>
                        public bool ShouldSerializeRepAadhaar()
                        {
                            if (string.IsNullOrEmpty(RepAadhaar))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// IncomeTaxSec is an int with no condition attached, so an object that was
                    /// never filled in still writes 0 for it.
                    /// </summary>
                    public class ReturnFileSecJSon
                    {
                        public int IncomeTaxSec { get; set; }
                    }

                }
            }

            #endregion PartA_Gen1

            #region PartA_Gen2
            /// <summary>
            /// Optional nested objects and lists in this block are controlled by attributes, and
            /// optional strings by ShouldSerialize methods. A list attribute only drops null. An
            /// empty list is still written as [], so set the list to null when there are no rows
            /// and the key should be absent.
            /// </summary>
            public class PartA_GEN2For6JSon
            {

                /// <summary>
                /// These three flags have no omission rule. They are written on every pass, as null
                /// when unset under default settings.
                /// </summary>
                public string LiableSec44AAflg { get; set; }
                public string IncDclrdUs { get; set; }
                public string TotalSalesExcOneCr { get; set; }

                /// <summary>
                /// An empty TotalSalesExcOneCr is treated as "not answered" and the key is dropped.
                /// Deserializing JSON without this key leaves the property null.
                /// </summary>
                public bool ShouldSerializeTotalSalesExcOneCr()
                {
                    if (string.IsNullOrEmpty(TotalSalesExcOneCr))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// AgrOFAllAmtsRcvd and AgrOFAllPayMade below follow the same rule: each is dropped
                /// on its own whenever it is null or empty, with no link to the other fields.
                /// </summary>
                public string AgrOFAllAmtsRcvd { get; set; }
                public bool ShouldSerializeAgrOFAllAmtsRcvd()
                {
                    if (string.IsNullOrEmpty(AgrOFAllAmtsRcvd))
                        return false;
                    else
                        return true;
                }
                public string AgrOFAllPayMade { get; set; }
                public bool ShouldSerializeAgrOFAllPayMade()
                {
                    if (string.IsNullOrEmpty(AgrOFAllPayMade))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Both flags are always written, so callers should set them even when no audit
                /// details follow.
                /// </summary>
                public string LiableSec44ABflg { get; set; }
                public string AuditedByAccountantFlg { get; set; }
                /// <summary>
                /// When AuditInfo is null the whole audit object is left out. When it is set, it is
                /// written and each of its inner fields applies its own rule.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditInfoJSon AuditInfo { get; set; }
                /// <summary>
                /// LiableSec92Eflg is written without a condition, while AuditDetails92E next to it
                /// is dropped whenever it is null.
                /// </summary>
                public string LiableSec92Eflg { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetails92EJson AuditDetails92E { get; set; }
                public string AccountAuditFlag { get; set; }
                /// <summary>
                /// AuditDetails and AuditReportDetails are dropped only when null. For example, a
                /// list with zero items is written as "AuditDetails": [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditDetailsJSon> AuditDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }
                /// <summary>
                /// HoldingStatus has no attribute, unlike its neighbours. When it is null the key
                /// is still written with a null value under default settings.
                /// </summary>
                public HoldingstatusJson HoldingStatus { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BusOrganisationJSon> BusOrganisation { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<KeyPersonsJSon> KeyPersons { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ShareHolderInfoJSon> ShareHolderInfo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OwnershipInfoJSon> OwnershipInfo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<FrnCompImmediatePrntCompDtlsJSon> FrnCompImmediatePrntCompDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<FrnCompUltimatePrntCompDtlsJSon> FrnCompUltimatePrntCompDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatureOfCompJSon NatureOfComp { get; set; }

                /// <summary>
                /// NatOfBus is dropped when null. When set, it adds one extra level of nesting:
                /// {"NatOfBus":{"NatureOfBusiness":[...]}}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatOfBusJson NatOfBus { get; set; }

                #region  NatOfBusJson

                /// <summary>
                /// This is only a wrapper, so the list sits under its own key inside NatOfBus. Its
                /// list is also dropped when null.
                /// </summary>
                public class NatOfBusJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }
                    public class NatureOfBusinessJson
                    {
                        /// <summary>
                        /// Code is always written. TradeName1 and Description beside it are
                        /// optional.
                        /// </summary>
                        public string Code { get; set; }
                        public string TradeName1 { get; set; }
                        /// <summary>
                        /// A business row with a blank trade name is written with no TradeName1 key
                        /// at all.
                        /// </summary>
                        public bool ShouldSerializeTradeName1()
                        {
                            if (string.IsNullOrEmpty(TradeName1))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public string Description { get; set; }
                        /// <summary>
                        /// Description is dropped on the same null-or-empty test.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description))
                                return false;
                            else
                                return true;

                        }
                    }
                }
                #endregion

                /// <summary>
                /// AckNum92E is a long with no ShouldSerialize method, so an unset value is written
                /// as 0. AckNum44AB in AuditInfoJSon, by contrast, is dropped at 0.
                /// </summary>
                public class AuditDetails92EJson
                {
                    public string DateOfAudit { get; set; }
                    public long AckNum92E { get; set; }
                }

                /// <summary>
                /// The auditor's name, membership number, firm PAN, report date and audit date are
                /// always written. The firm name, firm registration number, firm Aadhaar and UDIN
                /// are each dropped when null or empty.
                /// </summary>
                public class AuditInfoJSon
                {
                    public string AuditReportFurnishDate { get; set; }
                    public string AuditorName { get; set; }
                    public string AuditorMemNo { get; set; }
                    public string AudFrmName { get; set; }
                    /// <summary>
                    /// AudFrmName and AudFrmRegNo are tested separately, so one can appear without
                    /// the other.
                    /// </summary>
                    public bool ShouldSerializeAudFrmName()
                    {
                        if (string.IsNullOrEmpty(AudFrmName))
                            return false;
                        else
                            return true;
                    }
                    public string AudFrmRegNo { get; set; }
                    public bool ShouldSerializeAudFrmRegNo()
                    {
                        if (string.IsNullOrEmpty(AudFrmRegNo))
                            return false;
                        else
                            return true;
                    }
                    public string AudFrmPAN { get; set; }
                    public string AudFrmAadhaar { get; set; }
                    /// <summary>
                    /// AudFrmAadhaar is left out on the same null-or-empty test.
                    /// </summary>
                    public bool ShouldSerializeAudFrmAadhaar()
                    {
                        if (string.IsNullOrEmpty(AudFrmAadhaar))
                            return false;
                        else

                            return true;
                    }
                    public string AuditDate { get; set; }
                    /// <summary>
                    /// Here the omission test is on a number rather than a string. The method
                    /// returns true for any nonzero value, so 0 drops the key while 123 is written,
                    /// and so is a negative such as -1.
                    /// </summary>
                    public long AckNum44AB { get; set; }
                    public bool ShouldSerializeAckNum44AB()
                    {
                        if (AckNum44AB != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// UDIN is dropped when it is null or empty, which makes the key optional in
                    /// the output.
                    /// </summary>
                    public string UDIN { get; set; }
                    public bool ShouldSerializeUDIN()
                    {
                        if (string.IsNullOrEmpty(UDIN))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// Each entry records one audit under some section. AnyOtherSection is the only
                /// optional field. AckNumOth is always written, as 0 when unset.
                /// </summary>
                public class AuditDetailsJSon
                {
                    public string AuditedSection { get; set; }
                    public string AnyOtherSection { get; set; }
                    /// <summary>
                    /// An entry with no AnyOtherSection text carries no such key, which matters
                    /// when AuditedSection alone identifies the section.
                    /// </summary>
                    public bool ShouldSerializeAnyOtherSection()
                    {
                        if (string.IsNullOrEmpty(AnyOtherSection))
                            return false;
                        else
                            return true;
                    }
                    public string AuditFlag { get; set; }
                    public string DateOfAudit { get; set; }
                    public long AckNumOth { get; set; }
                }
                /// <summary>
                /// AuditReportActOthers is dropped when empty. The act, section, flag and date keys
                /// are written on every entry.
                /// </summary>
                public class AuditReportDetailsJSon
                {
                    public string AuditReportAct { get; set; }
                    public string AuditReportActOthers { get; set; }
                    public bool ShouldSerializeAuditReportActOthers()
                    {
                        if (string.IsNullOrEmpty(AuditReportActOthers))
                            return false;
                        else
                            return true;
                    }
                    public string AuditReportSection { get; set; }
                    public string OtherITActFlag { get; set; }
                    public string AuditReportDate { get; set; }
                }
                /// <summary>
                /// The address object is dropped when null. The type, company name, PAN and date
                /// strings are always written, as null when unset.
                /// </summary>
                public class BusOrganisationJSon
                {
                    public string BusOrgType { get; set; }
                    public string CompName { get; set; }
                    public string BusOrgPAN { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public string DateOfBusinessOrg { get; set; }
                }
                /// <summary>
                /// The flag is dropped when empty, and each company list is dropped only when null.
                /// An empty list still prints as [].
                /// </summary>
                public class HoldingstatusJson
                {
                    public string NatOfCompFlg { get; set; }
                    public bool ShouldSerializeNatOfCompFlg()
                    {
                        if (string.IsNullOrEmpty(NatOfCompFlg))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// HoldingCompDetail and SubsidiaryCompDetail have the same shape, but their
                    /// null handling differs one level down.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<HoldingCompDetailJSon> HoldingCompDetail { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SubsidiaryCompDetailJSon> SubsidiaryCompDetail { get; set; }

                    #region HoldingCompDetailJSon
                    /// <summary>
                    /// CompDetails is dropped when null. Inside it, AddressDetailWithZipCode has no
                    /// attribute, so a null address is still written as null.
                    /// </summary>
                    public class HoldingCompDetailJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CompDetailsJSon CompDetails { get; set; }
                        public class CompDetailsJSon
                        {
                            public string CompName { get; set; }
                            public string CompPAN { get; set; }
                            /// <summary>
                            /// The PAN is optional per holding company, and an empty string removes
                            /// the key.
                            /// </summary>
                            public bool ShouldSerializeCompPAN()
                            {
                                if (string.IsNullOrEmpty(CompPAN))
                                    return false;
                                else
                                    return true;
                            }
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                            /// <summary>
                            /// CompSharePercent is a double and is always written. A percentage
                            /// that was never set appears as zero.
                            /// </summary>
                            public double CompSharePercent { get; set; }
                        }
                    }
                    #endregion
                    #region SubsidiaryCompDetailJSon

                    /// <summary>
                    /// Unlike the holding-company entry, CompDetails here has no NullValueHandling
                    /// attribute. An entry whose CompDetails is null is written as
                    /// {"CompDetails":null} rather than {}.
                    /// </summary>
                    public class SubsidiaryCompDetailJSon
                    {
                        public Compdetails1JSon CompDetails { get; set; }
                        public class Compdetails1JSon
                        {
                            public string CompName { get; set; }
                            public string CompPAN { get; set; }
                            /// <summary>
                            /// This is the same optional-PAN rule as the holding company, tested
                            /// independently for each subsidiary.
                            /// </summary>
                            public bool ShouldSerializeCompPAN()
                            {
                                if (string.IsNullOrEmpty(CompPAN))
                                    return false;
                                else
                                    return true;
                            }
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                            public double CompSharePercent { get; set; }
                        }
                    }

                    #endregion
                }
                /// <summary>
                /// A key person has three optional identifiers: PAN, Aadhaar and director id. Each
                /// is dropped on its own when null or empty, so a row may carry any combination of
                /// them. Name and designation are always written.
                /// </summary>
                public class KeyPersonsJSon
                {
                    public string PersonName { get; set; }
                    public string Designation { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public string KeyPerPAN { get; set; }
                    public bool ShouldSerializeKeyPerPAN()
                    {
                        if (string.IsNullOrEmpty(KeyPerPAN))
                            return false;
                        else
                            return true;
                    }
                    public string KeyPersnAadhaar { get; set; }
                    public bool ShouldSerializeKeyPersnAadhaar()
                    {
                        if (string.IsNullOrEmpty(KeyPersnAadhaar))
                            return false;
                        else
                            return true;
                    }
                    public string DirectorIdNo { get; set; }
                    public bool ShouldSerializeDirectorIdNo()
                    {
                        if (string.IsNullOrEmpty(DirectorIdNo))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// A shareholder row always writes its name and PercentageOfShare, with 0 when
                /// unset. PAN and Aadhaar are dropped when empty.
                /// </summary>
                public class ShareHolderInfoJSon
                {
                    public string ShareHolderInfoName { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public double PercentageOfShare { get; set; }
                    public string ShareHolderPAN { get; set; }
                    public bool ShouldSerializeShareHolderPAN()
                    {
                        if (string.IsNullOrEmpty(ShareHolderPAN))
                            return false;
                        else
                            return true;
                    }
                    public string ShareHolderAadhaar { get; set; }
                    public bool ShouldSerializeShareHolderAadhaar()
                    {
                        if (string.IsNullOrEmpty(ShareHolderAadhaar))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// The owner rows have the same shape and rules as the shareholder rows: name and
                /// share are always written, and PAN and Aadhaar are optional.
                /// </summary>
                public class OwnershipInfoJSon
                {
                    public string OwnerName { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public double PercentageOfShare { get; set; }
                    public string OwnerPAN { get; set; }
                    public bool ShouldSerializeOwnerPAN()
                    {
                        if (string.IsNullOrEmpty(OwnerPAN))
                            return false;
                        else
                            return true;
                    }
                    public string OwnerAadhaar { get; set; }
                    public bool ShouldSerializeOwnerAadhaar()
                    {
                        if (string.IsNullOrEmpty(OwnerAadhaar))
                            return false;
                        else
                            return true;
                    }


                }
                /// <summary>
                /// For an immediate parent company, only PAN is optional. CountryOfResidence and
                /// TaxpayerRegNumber are written even when null.
                /// </summary>
                public class FrnCompImmediatePrntCompDtlsJSon
                {
                    public string Name { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public string CountryOfResidence { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN()
                    {
                        if (string.IsNullOrEmpty(PAN))
                            return false;
                        else
                            return true;
                    }
                    public string TaxpayerRegNumber { get; set; }
                }
                /// <summary>
                /// The ultimate parent has the same fields and rules as the immediate parent. The
                /// two lists serialize independently of each other.
                /// </summary>
                public class FrnCompUltimatePrntCompDtlsJSon
                {
                    public string Name { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public string CountryOfResidence { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN()
                    {
                        if (string.IsNullOrEmpty(PAN))
                            return false;
                        else
                            return true;
                    }
                    public string TaxpayerRegNumber { get; set; }
                }
                /// <summary>
                /// All eight flags are plain strings with no omission rule, so each is written as
                /// null when unset. The whole object is dropped only when NatureOfComp itself is
                /// null.
                /// </summary>
                public class NatureOfCompJSon
                {
                    public string PubSectCompUs2_36AFlg { get; set; }
                    public string RBICompFlg { get; set; }
                    public string CompLes40PercSharGovRBIFlg { get; set; }
                    public string BankCompUs5Flg { get; set; }
                    public string SchedBankOfRBIActFlg { get; set; }
                    public string CompWithIRDARegisterFlg { get; set; }
                    public string NonBankFIICompFlg { get; set; }
                    public string CompanyUnlistedFlag { get; set; }
                }
                /// <summary>
                /// This address type is shared by every entry above that carries an address.
                /// Changing it changes the JSON of all of them at once.
                /// </summary>
                public class AddressDetailWithZipCodeGen2JSon
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// PinCode is an int and is always written, as 0 when unset. ZipCode is dropped
                    /// when null or empty, so an address can carry both keys or only PinCode.
                    /// </summary>
                    public int PinCode { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }
                }



            }
            #endregion PartA_Gen2

            #region PartA_139_8A


            /// <summary>
            /// This is the header of an updated return. PAN, Name, PreviouslyFiledForThisAY,
            /// LaidOutIn_139_8A, ITRFormUpdatingInc and UpdatedReturnDuringPeriod are always
            /// written. The three nested objects are dropped when null.
            /// </summary>
            public class PartA_139_8AJson
            {
                public string PAN { get; set; }
                public string Name { get; set; }
                /// <summary>
                /// The initializer runs on construction, so a new object writes "2022" unless the
                /// caller changes it. When deserializing, a missing key keeps "2022", but an
                /// explicit null in the JSON replaces it with null.
                /// </summary>
                public string AssessmentYear { get; set; } = "2022";
                public string PreviouslyFiledForThisAY { get; set; }
                public string PreviouslyFiledForThisAY_139_8A { get; set; }
                /// <summary>
                /// The 139_8A variant of the earlier-filing answer is dropped when empty. The plain
                /// PreviouslyFiledForThisAY above is not.
                /// </summary>
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// When Applicable_139_8A is null it leaves no key. When it is set, its ITRForm
                /// field decides on its own whether it appears.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }
                public string LaidOutIn_139_8A { get; set; }
                public string ITRFormUpdatingInc { get; set; }
                /// <summary>
                /// UpdatingInc is dropped when null. Its reasons list has no attribute, so an
                /// UpdatingInc with a null list writes "ReasonsForUpdatingIncDtls": null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }
                public string UpdatedReturnDuringPeriod { get; set; }
                /// <summary>
                /// When RetrntoRedCarriedFL is null the whole carried-forward block is left out.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }


                #region UpdatingIncJson
                public class UpdatingIncJson
                {
                    /// <summary>
                    /// The reasons list has no omission rule. An empty list is written as [], and a
                    /// null list as null.
                    /// </summary>
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }

                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }
                    }

                    public string DateofNotice { get; set; }
                    /// <summary>
                    /// DateofNotice is omitted when null or empty. DIN is tested on its own below.
                    /// </summary>
                    public bool ShouldSerializeDateofNotice()
                    {
                        if (string.IsNullOrEmpty(DateofNotice))
                            return false;
                        else
                            return true;
                    }
                    public string DIN { get; set; }
                    /// <summary>
                    /// DIN is dropped on the same null-or-empty test, separately from DateofNotice.
                    /// </summary>
                    public bool ShouldSerializeDIN()
                    {
                        if (string.IsNullOrEmpty(DIN))
                            return false;
                        else
                            return true;
                    }
                }
                #endregion

                #region RetrntoRedCarriedFLJson
                /// <summary>
                /// UnabsorbedDepreciation is always written. UDYear is dropped when null, so the
                /// year list appears only when the caller supplies a UDYear object.
                /// </summary>
                public class RetrntoRedCarriedFLJson
                {
                    public string UnabsorbedDepreciation { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UDYearJson UDYear { get; set; }

                    #region UDYearJson
                    public class UDYearJson
                    {
                        /// <summary>
                        /// This list has no attribute. A UDYear whose list is null writes
                        /// "UnabsorbedDepreciationYearDtls": null.
                        /// </summary>
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }

                        public class UnabsorbedDepreciationYearDtlsJson
                        {
                            public string UnabsorbedDepreciationYear { get; set; }
                            public string ReturnFiledEffectFlg { get; set; }

                            /// <summary>
                            /// In each year row, ReturnFiledEffectFlg is dropped when empty.
                            /// UnabsorbedDepreciationYear and ReturnType are written for every row.
                            /// </summary>
                            public bool ShouldSerializeReturnFiledEffectFlg()
                            {
                                if (string.IsNullOrEmpty(ReturnFiledEffectFlg))
                                    return false;
                                else
                                    return true;
                            }
                            public string ReturnType { get; set; }
                        }
                    }
                    #endregion
                }
                #endregion

                #region Applicable_139_8AJson
                /// <summary>
                /// ITRForm can be left out, while AcknowledgementNo and OrigRetFiledDate are
                /// written whenever this object is present.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    public string ITRForm { get; set; }
                    public bool ShouldSerializeITRForm()
                    {
                        if (string.IsNullOrEmpty(ITRForm))
                            return false;
                        else
                            return true;
                    }
                    public string AcknowledgementNo { get; set; }
                    public string OrigRetFiledDate { get; set; }
                }
                #endregion

            }
            #endregion PartA_139_8A

            #region PARTA_BST_J

            /// <summary>
            /// The balance-sheet figures are long values. Every amount field is written, as 0 when
            /// unset, because none of them has a ShouldSerialize method. Totals such as TotalAssets
            /// are stored as given. Nothing here adds them up from their parts, so the caller has
            /// to keep them consistent.
            /// </summary>
            public class PARTA_BSFor6FrmAY13JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EquityandliablitiesJSon EquityAndLiablities { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AssetsJSon Assets { get; set; }
                public long TotalAssets { get; set; }
            }
            /// <summary>
            /// The four sections are dropped when null. TotEquityAndLiabilities is always written
            /// and is not derived from them.
            /// </summary>
            public class EquityandliablitiesJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShareHolderFundJSon ShareHolderFund { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShareAppMoneyAllotJSon ShareAppMoneyAllot { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NonCurrLiabilitiesJSon NonCurrLiabilities { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentLiabilitiesJSon CurrentLiabilities { get; set; }
                public long TotEquityAndLiabilities { get; set; }

            }
            /// <summary>
            /// TotShareHolderFund is not computed here. For example, a share capital total of 100
            /// and reserves of 50 are not turned into 150; the caller sets that value.
            /// </summary>
            public class ShareHolderFundJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShareCapitalJSon ShareCapital { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ResrNSurpJSon ResrNSurp { get; set; }
                public long MoneyRecvdAgainstShares { get; set; }
                public long TotShareHolderFund { get; set; }

            }
            /// <summary>
            /// Each of the four amounts is written as given, 0 included. TotShareCapital is not
            /// checked against the other three.
            /// </summary>
            public class ShareCapitalJSon
            {
                public long Authorised { get; set; }
                public long IssuedSubsPaidUp { get; set; }
                public long SubscribedNotFullyPaid { get; set; }
                public long TotShareCapital { get; set; }

            }
            /// <summary>
            /// Named reserves are separate long fields. Any other reserves go into OtherResrvDtls,
            /// and their sum belongs in OtherResrvTotal, which the caller must fill in because
            /// nothing here adds up the rows.
            /// </summary>
            public class ResrNSurpJSon
            {
                public long CapResr { get; set; }
                public long CapRedempResr { get; set; }
                public long SecurPremResr { get; set; }
                public long DebunRedResr { get; set; }
                public long RevResr { get; set; }
                public long ShareOptOSAmount { get; set; }
                /// <summary>
                /// OtherResrvDtls is dropped when null, but an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }
                public long OtherResrvTotal { get; set; }
                public long PLAccount { get; set; }
                public long TotResrNSurp { get; set; }
                /// <summary>
                /// Each row pairs a free-text Nature with an Amount. Amount is written as 0 when
                /// unset.
                /// </summary>
                public class OtherResrvDtlsJson
                {
                    public string Nature { get; set; }
                    public long Amount { get; set; }
                }
            }
            /// <summary>
            /// The pending amounts are split by whether they are less or more than one year old.
            /// Total is supplied by the caller, not computed here.
            /// </summary>
            public class ShareAppMoneyAllotJSon
            {
                public long PendingLtOneYr { get; set; }
                public long PendingMtOneYr { get; set; }
                public long Total { get; set; }

            }
            /// <summary>
            /// The three nested groups are dropped when null. NetDefferedTaxLiability and
            /// TotalNonCurrLiabilites are always written, with 0 when unset.
            /// </summary>
            public class NonCurrLiabilitiesJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermBorrowingsJSon LongTermBorrowings { get; set; }
                public long NetDefferedTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthLongTermLiablitiesJSon OthLongTermLiablities { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermProvisionsJSon LongTermProvisions { get; set; }
                public long TotalNonCurrLiabilites { get; set; }

            }
            /// <summary>
            /// BondsDebentures and TermLoans are dropped when null. Every flat long amount here,
            /// including TotalLTBorrowings, is always written.
            /// </summary>
            public class LongTermBorrowingsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BondsDebenturesJSon BondsDebentures { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TermLoansJSon TermLoans { get; set; }
                public long DeferredPymtLiabilities { get; set; }
                public long DepositsFrmRelatedParties { get; set; }
                public long OtherDeposits { get; set; }
                public long LoansAndAdv { get; set; }
                public long OthersLoanAdv { get; set; }
                public long LongTermMaturities { get; set; }
                public long TotalLTBorrowings { get; set; }

            }
            public partial class BondsDebenturesJSon
            {
                /// <summary>
                /// The foreign-currency and rupee amounts are written as they are, and Total is not
                /// recalculated from them.
                /// </summary>
                public long ForeignCurrency { get; set; }
                public long Rupee { get; set; }
                public long Total { get; set; }
            }


            #endregion PARTA_BST_J
        }
    }
}

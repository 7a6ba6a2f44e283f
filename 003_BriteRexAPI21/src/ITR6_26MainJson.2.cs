/*
 * Nested data classes that describe the JSON layout of a tax return and are turned into JSON by
 * Newtonsoft.Json (Json.NET). When Json.NET serializes an object, it calls each public bool
 * ShouldSerializeX() method to decide whether to write property X. Here that rule drops string
 * fields that are null or empty, and drops AckNum44AB when it is zero. Object and list properties
 * marked NullValueHandling.Ignore are left out only when they are null. Numeric fields with no
 * such method are always written, zero included, and nothing in these classes computes or checks
 * the totals the balance-sheet types carry.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class PartA_GEN1JSon
            {
                public partial class FilingStatusJSon
                {
                    /// <summary>
                    /// Json.NET pairs this method with ItrFilingDueDate by name. Returning false
                    /// for null or "" leaves the key out of the output rather than writing an empty
                    /// value, and the method has no effect when JSON is read back in.
                    /// </summary>
                    public bool ShouldSerializeItrFilingDueDate()
                    {
                        if (String.IsNullOrEmpty(ItrFilingDueDate))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    /// <summary>
                    /// When no LEIDtls object has been set, the whole key is left out. A set object
                    /// is written even if both of its strings are empty, and that case produces
                    /// "LEIDtls":{}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LEIDtlsJSon LEIDtls { get; set; }
                    /// <summary>
                    /// Both string members can drop out one at a time through their ShouldSerialize
                    /// methods, so an instance with only LEINumber set is written as
                    /// {"LEINumber":"..."}.
                    /// </summary>
                    public class LEIDtlsJSon
                    {
                        public string LEINumber { get; set; }

                        /// <summary>
                        /// Json.NET links the method to the property only by the exact text
                        /// "ShouldSerialize" + property name, so renaming one without the other
                        /// silently makes the property always serialize.
                        /// </summary>
                        public bool ShouldSerializeLEINumber()
                        {
                            if (String.IsNullOrEmpty(LEINumber))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                        public string ValidUptoDate { get; set; }

                        public bool ShouldSerializeValidUptoDate()
                        {
                            if (String.IsNullOrEmpty(ValidUptoDate))
                            {
                                return false;
                            }
                            else
                            {
                                return true;
                            }
                        }
                    }

                    /// <summary>
                    /// The lower-case property name is also the JSON key and the suffix of the
                    /// matching method, so all three must keep this exact casing.
                    /// </summary>
                    public string ifMSME { get; set; }

                    /// <summary>
                    /// Returns false for both null and "". For example, ifMSME = "" omits the key
                    /// entirely instead of writing "ifMSME":"".
                    /// </summary>
                    public bool ShouldSerializeifMSME()
                    {
                        if (String.IsNullOrEmpty(ifMSME))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public string RegNumMSMEDAct2006 { get; set; }

                    public bool ShouldSerializeRegNumMSMEDAct2006()
                    {
                        if (String.IsNullOrEmpty(RegNumMSMEDAct2006))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    /// <summary>
                    /// Same omit-when-empty rule as the fields above. A value of " " (a space) is
                    /// not empty, so it is still written.
                    /// </summary>
                    public string Cndnfor44AB { get; set; }

                    public bool ShouldSerializeCndnfor44AB()
                    {
                        if (String.IsNullOrEmpty(Cndnfor44AB))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }

                    /// <summary>
                    /// The two long fields are always written, 0 when unset, and a number cannot
                    /// keep leading zeros. The string fields have no ShouldSerialize method, so
                    /// with default settings a null string is written as null.
                    /// </summary>
                    public class AssesseeRepJson
                    {
                        public string RepName { get; set; }

                        public string RepEmailID { get; set; }

                        public long CountryCodeRepMobileNo { get; set; }

                        public long RepMobileNo { get; set; }

                    }
                    /// <summary>
                    /// IncomeTaxSec is an int and has no ShouldSerialize method, so it is written
                    /// as 0 when never assigned.
                    /// </summary>
                    public class ReturnFileSecJSon
                    {
                        public int IncomeTaxSec { get; set; }
                    }
                }
                
            }
            /// <summary>
            /// Mixes fields that are always written with conditional ones. The flag strings without
            /// a ShouldSerialize method (LiableSec44AAflg, IncDclrdUs, LiableSec44ABflg,
            /// AuditedByAccountantFlg, LiableSec92Eflg) appear even when empty. Lists and
            /// sub-objects marked NullValueHandling.Ignore are left out only when they are null.
            /// </summary>
            public class PartA_GEN2For6JSon
            {
                /// <summary>
                /// There is no attribute and no ShouldSerialize method, so under default settings a
                /// null value is written as "LiableSec44AAflg":null.
                /// </summary>
                public string LiableSec44AAflg { get; set; }
                public string IncDclrdUs { get; set; }
                public string TotalSalesExcOneCr { get; set; }

                /// <summary>
                /// TotalSalesExcOneCr, AgrOFAllAmtsRcvd and AgrOFAllPayMade are held as strings, so
                /// whether each is written depends on it being non-empty, not on any numeric value.
                /// </summary>
                public bool ShouldSerializeTotalSalesExcOneCr()
                {
                    if (String.IsNullOrEmpty(TotalSalesExcOneCr))
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }
                public string AgrOFAllAmtsRcvd { get; set; }

                public bool ShouldSerializeAgrOFAllAmtsRcvd()
                {
                    if (String.IsNullOrEmpty(AgrOFAllAmtsRcvd))
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }
                public string AgrOFAllPayMade { get; set; }

                public bool ShouldSerializeAgrOFAllPayMade()
                {
                    if (String.IsNullOrEmpty(AgrOFAllPayMade))
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }
                //Ind44AB
                public string LiableSec44ABflg { get; set; }
                /// <summary>
                /// Like LiableSec44ABflg above it, this flag is always serialized, even when it is
                /// "" or null.
                /// </summary>
                public string AuditedByAccountantFlg { get; set; }

                //Audit Info
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditInfoJSon AuditInfo { get; set; }
                /// <summary>
                /// The two string members with a ShouldSerialize method drop out when empty.
                /// AudFrmPAN has no such method, and AckNum44AB is judged by a zero test instead of
                /// a string test.
                /// </summary>
                public class AuditInfoJSon
                {
                    public string AuditReportFurnishDate { get; set; }

                    public bool ShouldSerializeAuditReportFurnishDate()
                    {
                        if (String.IsNullOrEmpty(AuditReportFurnishDate))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public string AudFrmName { get; set; }

                    public bool ShouldSerializeAudFrmName()
                    {
                        if (String.IsNullOrEmpty(AudFrmName))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    /// <summary>
                    /// Always written. A null value becomes null in the JSON, and "" becomes "".
                    /// </summary>
                    public string AudFrmPAN { get; set; }
                    public long AckNum44AB { get; set; }

                    /// <summary>
                    /// A numeric counterpart of the string rule: 0 means "not given" and is
                    /// omitted. Any other value, negative numbers included, is written. For
                    /// example, AckNum44AB = 0 yields no key, and 123 yields "AckNum44AB":123.
                    /// </summary>
                    public bool ShouldSerializeAckNum44AB()
                    {
                        if (AckNum44AB != 0)
                            return true;
                        else
                            return false;
                    }
                }

                // 92E Flag and Audit Report

                public string LiableSec92Eflg { get; set; }
                /// <summary>
                /// The attribute only decides whether the object appears. Once it is present,
                /// DateOfAudit and AckNum92E are always written, the latter as 0 if unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetails92EJson AuditDetails92E { get; set; }
                /// <summary>
                /// The attribute skips null. The ShouldSerialize method below skips both null and
                /// "", so it alone decides whether an empty string appears.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string AccountAuditFlag { get; set; }

                public bool ShouldSerializeAccountAuditFlag()
                {
                    if (String.IsNullOrEmpty(AccountAuditFlag))
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }
                /// <summary>
                /// A null list is omitted, but an empty list is still written as [], because the
                /// attribute tests only for null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditDetailsJSon> AuditDetails { get; set; }


                /// <summary>
                /// Has no ShouldSerialize methods, so both members always appear when the parent
                /// object is written.
                /// </summary>
                public class AuditDetails92EJson
                {
                    public string DateOfAudit { get; set; }
                    public long AckNum92E { get; set; }
                }

                /// <summary>
                /// Same null-only rule as AuditDetails. Entries are AuditReportDetailsJSon objects,
                /// which are declared further down in this class.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }

                // Holding Status
                public HoldingstatusJson HoldingStatus { get; set; }

                /// <summary>
                /// The HoldingStatus property that holds this type has no NullValueHandling
                /// attribute, so with default settings it is written as null when unset. Inside the
                /// type, NatOfCompFlg drops out when empty and the two lists drop out when null.
                /// </summary>
                public class HoldingstatusJson
                {
                    public string NatOfCompFlg { get; set; }
                    public bool ShouldSerializeNatOfCompFlg()
                    {
                        if (String.IsNullOrEmpty(NatOfCompFlg))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    /// <summary>
                    /// Each list entry wraps one CompDetailsJSon. A null list is omitted, and an
                    /// empty list is written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<HoldingCompDetailJSon> HoldingCompDetail { get; set; }

                    public class HoldingCompDetailJSon
                    {
                        /// <summary>
                        /// Unlike SubsidiaryCompDetailJSon.CompDetails, this property carries
                        /// NullValueHandling.Ignore, so a null CompDetails here is left out rather
                        /// than written as null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CompDetailsJSon CompDetails { get; set; }

                        public class CompDetailsJSon
                        {
                            /// <summary>
                            /// CompName is always written. CompPAN is written only when it is
                            /// non-empty.
                            /// </summary>
                            public string CompName { get; set; }
                            public string CompPAN { get; set; }
                            public bool ShouldSerializeCompPAN()
                            {
                                if (String.IsNullOrEmpty(CompPAN))
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                            /// <summary>
                            /// This type resolves to AddressDetailWithZipCodeGen2JSon declared in
                            /// the enclosing PartA_GEN2For6JSon. The property has no attribute
                            /// here, so a null address is written as null under default settings.
                            /// </summary>
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                            /// <summary>
                            /// As a double, the share percentage is always written, as 0 if unset.
                            /// A value such as 51.5 is kept as written.
                            /// </summary>
                            public double CompSharePercent { get; set; }
                        }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SubsidiaryCompDetailJSon> SubsidiaryCompDetail { get; set; }
                    /// <summary>
                    /// Has the same shape as HoldingCompDetailJSon but is a separate type, so a
                    /// change to one does not carry over to the other.
                    /// </summary>
                    public class SubsidiaryCompDetailJSon
                    {
                        public Compdetails1JSon CompDetails { get; set; }
                        /// <summary>
                        /// Its members match CompDetailsJSon one for one, and it has the same
                        /// omit-when-empty rule for CompPAN.
                        /// </summary>
                        public class Compdetails1JSon
                        {
                            public string CompName { get; set; }
                            public string CompPAN { get; set; }
                            public bool ShouldSerializeCompPAN()
                            {
                                if (String.IsNullOrEmpty(CompPAN))
                                {
                                    return false;
                                }
                                else
                                {
                                    return true;
                                }
                            }
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                            public double CompSharePercent { get; set; }
                        }
                    }
                }
                //BO
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BusOrganisationJSon> BusOrganisation { get; set; }

                /// <summary>
                /// Only AddressDetailWithZipCode is conditional here. The four strings are always
                /// written, null included.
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

                //KP
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<KeyPersonsJSon> KeyPersons { get; set; }

                /// <summary>
                /// PersonName and Designation are always written. The three identifier strings
                /// below are each omitted independently when they are empty.
                /// </summary>
                public class KeyPersonsJSon
                {
                    public string PersonName { get; set; }
                    public string Designation { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public string KeyPerPAN { get; set; }

                    /// <summary>
                    /// The PAN, Aadhaar and director number are checked one at a time, so a person
                    /// record may carry any mix of them.
                    /// </summary>
                    public bool ShouldSerializeKeyPerPAN()
                    {
                        if (String.IsNullOrEmpty(KeyPerPAN))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public string KeyPersnAadhaar { get; set; }

                    public bool ShouldSerializeKeyPersnAadhaar()
                    {
                        if (String.IsNullOrEmpty(KeyPersnAadhaar))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public string DirectorIdNo { get; set; }

                    public bool ShouldSerializeDirectorIdNo()
                    {
                        if (String.IsNullOrEmpty(DirectorIdNo))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                }

                //ShareHolderInfo
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ShareHolderInfoJSon> ShareHolderInfo { get; set; }

                /// <summary>
                /// PercentageOfShare is always written. The PAN and Aadhaar strings drop out when
                /// empty, and the address drops out only when it is null.
                /// </summary>
                public class ShareHolderInfoJSon
                {
                    public string ShareHolderInfoName { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    /// <summary>
                    /// Nothing here checks that the percentages across the ShareHolderInfo list add
                    /// up to any total. Each value is written as assigned.
                    /// </summary>
                    public double PercentageOfShare { get; set; }
                    public string ShareHolderPAN { get; set; }
                    public bool ShouldSerializeShareHolderPAN()
                    {
                        if (String.IsNullOrEmpty(ShareHolderPAN))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public string ShareHolderAadhaar { get; set; }

                    public bool ShouldSerializeShareHolderAadhaar()
                    {
                        if (String.IsNullOrEmpty(ShareHolderAadhaar))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                }
                //OwnershipInfo
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OwnershipInfoJSon> OwnershipInfo { get; set; }

                /// <summary>
                /// Follows the same pattern as ShareHolderInfoJSon, but with Owner-prefixed names,
                /// so its JSON keys differ.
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
                        if (String.IsNullOrEmpty(OwnerPAN))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public string OwnerAadhaar { get; set; }

                    public bool ShouldSerializeOwnerAadhaar()
                    {
                        if (String.IsNullOrEmpty(OwnerAadhaar))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                }

                //FrnCompImmediatePrntCompDtls
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<FrnCompImmediatePrntCompDtlsJSon> FrnCompImmediatePrntCompDtls { get; set; }

                /// <summary>
                /// Name, CountryOfResidence and TaxpayerRegNumber are always written. Only PAN can
                /// drop out, and the address drops out only when it is null.
                /// </summary>
                public class FrnCompImmediatePrntCompDtlsJSon
                {
                    public string Name { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public string CountryOfResidence { get; set; }
                    public string PAN { get; set;}

                    /// <summary>
                    /// Returns false for null or "". Json.NET matches this method to the property
                    /// named PAN in this class only.
                    /// </summary>
                    public bool ShouldSerializePAN()
                    {
                        if (String.IsNullOrEmpty(PAN))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public string TaxpayerRegNumber { get; set; }
                }

                //FrnCompUltimatePrntCompDtls
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<FrnCompUltimatePrntCompDtlsJSon> FrnCompUltimatePrntCompDtls { get; set; }

                /// <summary>
                /// Has the same members and rules as FrnCompImmediatePrntCompDtlsJSon. The two are
                /// kept as separate types.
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
                        if (String.IsNullOrEmpty(PAN))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public string TaxpayerRegNumber { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatureOfCompJSon NatureOfComp { get; set; }
                /// <summary>
                /// All eight flags are plain strings with no ShouldSerialize methods, so once
                /// NatureOfComp is set, every flag appears, including any that are null or empty.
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatOfBusJson NatOfBus { get; set; }
                /// <summary>
                /// Holds only the list. A non-null NatOfBusJson with a null list is written as {}.
                /// </summary>
                public class NatOfBusJson
                {
                    /// <summary>
                    /// The element type is NatureOfBusinessJson, which is nested inside this class.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }

                /// <summary>
                /// Declared inside NatOfBusJson, so code elsewhere must refer to it as
                /// NatOfBusJson.NatureOfBusinessJson. Code is always written, while TradeName1 and
                /// Description are each omitted when empty.
                /// </summary>
                public class NatureOfBusinessJson
                {
                    public string Code { get; set; }

                    public string TradeName1 { get; set; }

                    public bool ShouldSerializeTradeName1()
                    {
                        if (String.IsNullOrEmpty(TradeName1))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public string Description { get; set; }

                    public bool ShouldSerializeDescription()
                    {
                        if (String.IsNullOrEmpty(Description))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                }
                }

                /// <summary>
                /// Only AnyOtherSection is conditional. AuditedSection, AuditFlag and DateOfAudit
                /// are always written, and AckNumOth is written as 0 when unset, unlike AckNum44AB,
                /// which is suppressed at zero.
                /// </summary>
                public class AuditDetailsJSon
                {
                    public string AuditedSection { get; set; }
                    public string AnyOtherSection { get; set; }

                    public bool ShouldSerializeAnyOtherSection()
                    {
                        if (String.IsNullOrEmpty(AnyOtherSection))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public string AuditFlag { get; set; }
                    public string DateOfAudit { get; set; }
                    public long AckNumOth { get; set; }
                }
                /// <summary>
                /// AuditReportActOthers is the only optional field. The other four strings are
                /// always serialized, null values included.
                /// </summary>
                public class AuditReportDetailsJSon
                {
                    public string AuditReportAct { get; set; }
                    public string AuditReportActOthers { get; set; }

                    public bool ShouldSerializeAuditReportActOthers()
                    {
                        if (String.IsNullOrEmpty(AuditReportActOthers))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                    public string AuditReportSection { get; set; }
                    public string OtherITActFlag { get; set; }
                    public string AuditReportDate { get; set; }
                }

                /// <summary>
                /// Shared by every address property in the nested types above, so a change here
                /// changes the address JSON everywhere in PartA_GEN2For6JSon.
                /// </summary>
                public class AddressDetailWithZipCodeGen2JSon
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// PinCode is an int and is always written, as 0 when unset. ZipCode, by
                    /// contrast, is a string and can be left out.
                    /// </summary>
                    public int PinCode { get; set; }

                    public string ZipCode { get; set; }

                    /// <summary>
                    /// ZipCode is written only when it is non-empty, so an address with just a
                    /// PinCode serializes without a ZipCode key.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode))
                        {
                            return false;
                        }
                        else
                        {
                            return true;
                        }
                    }
                }
            }

            /// <summary>
            /// Top-level balance-sheet type. Each sub-object is omitted when null. TotalAssets is
            /// always written and is not derived from Assets here.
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
            /// TotEquityAndLiabilities is set by the caller. Nothing here adds up the four sections
            /// below to produce it.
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
            /// MoneyRecvdAgainstShares and TotShareHolderFund are always written, while the two
            /// nested objects are left out when they are null.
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
            /// Every amount is a long and is always written. TotShareCapital is an independent
            /// field, so for example Authorised = 100 and IssuedSubsPaidUp = 80 do not fill it in.
            /// </summary>
            public class ShareCapitalJSon
            {
                public long Authorised { get; set; }
                public long IssuedSubsPaidUp { get; set; }
                public long SubscribedNotFullyPaid { get; set; }
                public long TotShareCapital { get; set; }
            }
            /// <summary>
            /// Fixed reserve amounts plus a variable list of other reserves. OtherResrvTotal and
            /// TotResrNSurp are plain fields that are not computed from the list or the other
            /// amounts.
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
                /// A null list is omitted, and an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }
                /// <summary>
                /// Each entry pairs a free-text Nature with an Amount. Both are always written,
                /// with Amount as 0 when unset.
                /// </summary>
                public class OtherResrvDtlsJson
                {
                    public string Nature { get; set; }
                    public long Amount { get; set; }
                }
                public long OtherResrvTotal { get; set; }
                public long PLAccount { get; set; }
                public long TotResrNSurp { get; set; }
            }
            /// <summary>
            /// Total is written as assigned. It is not computed from PendingLtOneYr and
            /// PendingMtOneYr.
            /// </summary>
            public class ShareAppMoneyAllotJSon
            {
                public long PendingLtOneYr { get; set; }
                public long PendingMtOneYr { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// NetDefferedTaxLiability and TotalNonCurrLiabilites are always written. The three
            /// sub-objects are omitted when null.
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
            /// BondsDebentures and TermLoans are omitted when null. The seven long amounts,
            /// TotalLTBorrowings included, are always present.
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
            /// <summary>
            /// ForeignCurrency, Rupee and Total are stored side by side with no computed relation
            /// between them.
            /// </summary>
            public class BondsDebenturesJSon
            {
                public long ForeignCurrency { get; set; }
                public long Rupee { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// RupeeLoans has no NullValueHandling attribute, unlike most sub-objects here, so
            /// under default settings a null value is written as "RupeeLoans":null.
            /// </summary>
            public class TermLoansJSon
            {
                public long ForeignCurrency { get; set; }
                public RupeeLoansJSon RupeeLoans { get; set; }
                public long TotalTermLoans { get; set; }
            }
            /// <summary>
            /// FromBanks, FromOthers and Total are always written, and Total is not derived from
            /// the other two.
            /// </summary>
            public class RupeeLoansJSon
            {
                public long FromBanks { get; set; }
                public long FromOthers { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// All three amounts are always written. The same holds for LongTermProvisionsJSon
            /// below.
            /// </summary>
            public class OthLongTermLiablitiesJSon
            {
                public long TradePayables { get; set; }
                public long Others { get; set; }
                public long TotalOthLtLiabilities { get; set; }
            }
            public class LongTermProvisionsJSon
            {
                public long ProvEmpBenefits { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Each of the four groups is left out when null. TotCurrLiabilitiesProvision is always
            /// written as set.
            /// </summary>
            public class CurrentLiabilitiesJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTrmBorrowingsJSon ShortTrmBorrowings { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradePayablesJSon TradePayables { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthCurrLiabilitiesJSon OthCurrLiabilities { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermProvJSon ShortTermProv { get; set; }
                public long TotCurrLiabilitiesProvision { get; set; }
            }
            /// <summary>
            /// Only LoansRepaybleOnDemand is conditional. The five long amounts always appear,
            /// zeros included.
            /// </summary>
            public class ShortTrmBorrowingsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LoansRepaybleOnDemandJSon LoansRepaybleOnDemand { get; set; }
                public long DepositsFrmRelatedParties { get; set; }
                public long LoansAndAdv { get; set; }
                public long OthLoansAndAdv { get; set; }
                public long OthDeposits { get; set; }
                public long TotShortTrmBorrowings { get; set; }
            }
            /// <summary>
            /// The four sources and the total are separate values. Nothing here checks that
            /// TotLoansRepaybleOnDemand equals their sum.
            /// </summary>
            public class LoansRepaybleOnDemandJSon
            {
                public long FromBanks { get; set; }
                public long FrmNonBanking { get; set; }
                public long OthFinanceInst { get; set; }
                public long Others { get; set; }
                public long TotLoansRepaybleOnDemand { get; set; }
            }
            public partial class TradePayablesJSon
            {
                /// <summary>
                /// TradePayablesJSon is declared partial. These two amounts are always written, as
                /// 0 when unset.
                /// </summary>
                public long OSMoreThanOneYr { get; set; }
                public long Others { get; set; }
            }
        }
    }
}

/*
 * Defines nested data classes whose only job is to shape the JSON that Newtonsoft.Json writes and
 * reads: each property becomes a key with its exact name, and the nesting of the classes becomes
 * the nesting of the JSON objects. When writing, the serializer leaves out a property in two
 * cases: when it is marked [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] and its
 * value is null, or when a public ShouldSerializeX method returns false for property X. No member
 * computes, validates or cross-checks anything, so totals, flags and dates go out exactly as the
 * caller set them. Several types, above all AddressDetailWithZipCodeGen2JSon, are shared by many
 * parents, so changing one of them changes every place it appears in the output.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_24MainJson
    {

        public partial class ITRJSon
        {
            public partial class PartA_GEN1JSon
            {
                public partial class FilingStatusJSon
                {
                    public partial class AssesseeRepJson
                    {
                        /// <summary>
                        /// Newtonsoft.Json finds this method by its name pattern while writing
                        /// AssesseeRepJson, and drops the RepAadhaar key when it returns false. It
                        /// is consulted only when writing; reading JSON back ignores it.
                        /// </summary>
                        public bool ShouldSerializeRepAadhaar()
                        {
                            // string.IsNullOrEmpty treats null and "" alike, so both drop the key.
                            // A value made only of spaces, such as " ", is not empty and is still
                            // written.
                            if (string.IsNullOrEmpty(this.RepAadhaar))
                                return false;
                            return true;
                        }
                    }



                    /// <summary>
                    /// Holds one int. Because IncomeTaxSec is a value type with no omission rule,
                    /// it is always written, 0 included, and it reads back as 0 when the key is
                    /// missing from the input.
                    /// </summary>
                    public class ReturnFileSecJSon
                    {
                        public int IncomeTaxSec
                        {
                            get;
                            set;
                        }
                    }
                }

            }

            /// <summary>
            /// Groups string flags with optional sub-objects and lists. Strings that have no
            /// ShouldSerialize method, such as LiableSec44AAflg and IncDclrdUs, are written even
            /// when null, which gives a JSON null under Newtonsoft's default settings. Members
            /// marked with NullValueHandling.Ignore are dropped when null.
            /// </summary>
            public class PartA_GEN2For6JSon
            {
                /// <summary>
                /// Flag strings keep whatever text is assigned. No code here limits them to
                /// particular values or links them to the sub-objects that follow.
                /// </summary>
                public string LiableSec44AAflg
                {
                    get;
                    set;
                }

                public string IncDclrdUs
                {
                    get;
                    set;
                }
                /// <summary>
                /// The three amount members TotalSalesExcOneCr, AgrOFAllAmtsRcvd and
                /// AgrOFAllPayMade are strings, not numbers, so the serializer writes the held text
                /// as-is with no numeric check. Each one has its own ShouldSerialize method.
                /// </summary>
                public string TotalSalesExcOneCr
                {
                    get;
                    set;
                }
                /// <summary>
                /// Returns false for null or "", which removes TotalSalesExcOneCr from the output.
                /// The text "0" is not empty, so it is written. The next two ShouldSerialize
                /// methods apply the same test to their own property.
                /// </summary>
                public bool ShouldSerializeTotalSalesExcOneCr()
                {
                    if (string.IsNullOrEmpty(this.TotalSalesExcOneCr))
                        return false;
                    return true;
                }
                public string AgrOFAllAmtsRcvd
                {
                    get;
                    set;
                }
                public bool ShouldSerializeAgrOFAllAmtsRcvd()
                {
                    if (string.IsNullOrEmpty(this.AgrOFAllAmtsRcvd))
                        return false;
                    return true;
                }
                public string AgrOFAllPayMade
                {
                    get;
                    set;
                }
                public bool ShouldSerializeAgrOFAllPayMade()
                {
                    if (string.IsNullOrEmpty(this.AgrOFAllPayMade))
                        return false;
                    return true;
                }
                /// <summary>
                /// LiableSec44ABflg and AuditedByAccountantFlg are written even when null, and
                /// nothing ties their values to whether AuditInfo is filled.
                /// </summary>
                public string LiableSec44ABflg
                {
                    get;
                    set;
                }
                public string AuditedByAccountantFlg
                {
                    get;
                    set;
                }
                /// <summary>
                /// A null AuditInfo is skipped entirely. A non-null AuditInfoJSon is written with
                /// its own omission rules applied inside it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditInfoJSon AuditInfo
                {
                    get;
                    set;
                }
                public string LiableSec92Eflg
                {
                    get;
                    set;
                }
                /// <summary>
                /// Uses the same null handling as AuditInfo. No code connects the LiableSec92Eflg
                /// string above to this object, so a caller may set either one without the other.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetails92EJson AuditDetails92E
                {
                    get;
                    set;
                }
                /// <summary>
                /// AccountAuditFlag and the AuditDetails list are set independently. The class does
                /// not compare the flag with whether the list has entries.
                /// </summary>
                public string AccountAuditFlag
                {
                    get;
                    set;
                }
                /// <summary>
                /// Lists marked this way are omitted only when null; an empty list is still
                /// written, as []. A caller that wants the key absent must leave the list null
                /// rather than assign a new empty list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditDetailsJSon> AuditDetails
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails
                {
                    get;
                    set;
                }

                /// <summary>
                /// Unlike the members around it, HoldingStatus has no NullValueHandling attribute.
                /// Under default serializer settings a null value is therefore written as a null
                /// key instead of being dropped.
                /// </summary>
                public HoldingstatusJson HoldingStatus
                {
                    get;
                    set;
                }
                /// <summary>
                /// BusOrganisation, KeyPersons, ShareHolderInfo and OwnershipInfo hold entry types
                /// declared further down. The order of items in each list is kept in the JSON
                /// array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BusOrganisationJSon> BusOrganisation
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<KeyPersonsJSon> KeyPersons
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ShareHolderInfoJSon> ShareHolderInfo
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OwnershipInfoJSon> OwnershipInfo
                {
                    get;
                    set;
                }

                /// <summary>
                /// FrnCompImmediatePrntCompDtlsJSon and FrnCompUltimatePrntCompDtlsJSon have the
                /// same members but are distinct types, so an object of one cannot be added to the
                /// other list. An edit to one class does not carry over to the other.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<FrnCompImmediatePrntCompDtlsJSon> FrnCompImmediatePrntCompDtls
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<FrnCompUltimatePrntCompDtlsJSon> FrnCompUltimatePrntCompDtls
                {
                    get;
                    set;
                }
                /// <summary>
                /// NatureOfComp is a single object, not a list, and it is dropped when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatureOfCompJSon NatureOfComp
                {
                    get;
                    set;
                }



                /// <summary>
                /// NatOfBus wraps a list in an extra object, so the JSON takes the form NatOfBus: {
                /// NatureOfBusiness: [...] }. A non-null NatOfBus whose list is null is written as
                /// an empty object, {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatOfBusJson NatOfBus
                {
                    get;
                    set;
                }

                /// <summary>
                /// Because this type is declared inside PartA_GEN2For6JSon, code elsewhere has to
                /// name it as PartA_GEN2For6JSon.NatOfBusJson. The same applies to every type
                /// nested in this class.
                /// </summary>
                public class NatOfBusJson
                {

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatureOfBusinessJson> NatureOfBusiness
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// One entry of NatureOfBusiness. Code has no omission rule and is always
                    /// written. TradeName1 and Description are each left out on their own when null
                    /// or empty.
                    /// </summary>
                    public class NatureOfBusinessJson
                    {
                        public string Code
                        {
                            get;
                            set;
                        }
                        public string TradeName1
                        {
                            get;
                            set;
                        }

                        /// <summary>
                        /// Returns false for null or "", which drops TradeName1. This differs from
                        /// the other ShouldSerialize methods only in its braces, not in behaviour.
                        /// </summary>
                        public bool ShouldSerializeTradeName1()
                        {
                            if (string.IsNullOrEmpty(this.TradeName1))
                            {
                                return false;
                            }
                            return true;
                        }
                        public string Description
                        {
                            get;
                            set;
                        }
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(this.Description))
                                return false;
                            return true;
                        }
                    }
                }

                /// <summary>
                /// AckNum92E is a long with no ShouldSerialize method, so an unset value is written
                /// as 0. By contrast, AckNum44AB in AuditInfoJSon is skipped when it is 0.
                /// </summary>
                public class AuditDetails92EJson
                {

                    /// <summary>
                    /// Dates are held as plain strings. Nothing parses or checks their format, so
                    /// the text goes out exactly as set.
                    /// </summary>
                    public string DateOfAudit
                    {
                        get;
                        set;
                    }
                    public long AckNum92E
                    {
                        get;
                        set;
                    }

                }
                /// <summary>
                /// AuditReportFurnishDate, AuditorName, AuditorMemNo, AudFrmPAN and AuditDate have
                /// no omission rule and are written even when null. AudFrmName, AudFrmRegNo,
                /// AudFrmAadhaar and UDIN are dropped when null or empty, and AckNum44AB is dropped
                /// when 0.
                /// </summary>
                public class AuditInfoJSon
                {
                    public string AuditReportFurnishDate
                    {
                        get;
                        set;
                    }
                    public string AuditorName
                    {
                        get;
                        set;
                    }
                    public string AuditorMemNo
                    {
                        get;
                        set;
                    }
                    public string AudFrmName
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// The AudFrmName, AudFrmRegNo and AudFrmAadhaar checks each act on their own,
                    /// so the output may carry any mix of these three keys.
                    /// </summary>
                    public bool ShouldSerializeAudFrmName()
                    {
                        if (string.IsNullOrEmpty(this.AudFrmName))
                            return false;
                        return true;
                    }
                    public string AudFrmRegNo
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializeAudFrmRegNo()
                    {
                        if (string.IsNullOrEmpty(this.AudFrmRegNo))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// AudFrmPAN has no matching ShouldSerialize method. It stays in the output as
                    /// null or "" even when AudFrmName and AudFrmRegNo beside it are dropped.
                    /// </summary>
                    public string AudFrmPAN
                    {
                        get;
                        set;
                    }
                    public string AudFrmAadhaar
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializeAudFrmAadhaar()
                    {
                        if (string.IsNullOrEmpty(this.AudFrmAadhaar))
                            return false;
                        return true;
                    }
                    public string AuditDate
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// A long defaults to 0, so on the object a value that was never set cannot be
                    /// told apart from one set to 0.
                    /// </summary>
                    public long AckNum44AB
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// This is the only numeric omission rule in the file. The key is written for
                    /// any non-zero value, negatives included: 0 drops it, while 5 and -1 both
                    /// write it.
                    /// </summary>
                    public bool ShouldSerializeAckNum44AB()
                    {
                        if (this.AckNum44AB != 0)
                            return true;
                        return false;
                    }
                    public string UDIN
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Follows the usual string rule: null or "" removes UDIN, and any other text,
                    /// even whitespace, keeps it.
                    /// </summary>
                    public bool ShouldSerializeUDIN()
                    {
                        if (string.IsNullOrEmpty(this.UDIN))
                            return false;
                        return true;
                    }
                }

                /// <summary>
                /// One entry of AuditDetails. Only AnyOtherSection can be omitted. AuditedSection,
                /// AuditFlag and DateOfAudit are written even when null, and AckNumOth is written
                /// as 0 when unset.
                /// </summary>
                public class AuditDetailsJSon
                {
                    public string AuditedSection
                    {
                        get;
                        set;
                    }
                    public string AnyOtherSection
                    {
                        get;
                        set;
                    }

                    public bool ShouldSerializeAnyOtherSection()
                    {
                        if (string.IsNullOrEmpty(this.AnyOtherSection))
                            return false;
                        return true;
                    }
                    public string AuditFlag
                    {
                        get;
                        set;
                    }
                    public string DateOfAudit
                    {
                        get;
                        set;
                    }
                    public long AckNumOth
                    {
                        get;
                        set;
                    }

                }


                /// <summary>
                /// One entry of AuditReportDetails. AuditReportActOthers is the only optional key;
                /// AuditReportAct, AuditReportSection, OtherITActFlag and AuditReportDate are
                /// written as set, null included.
                /// </summary>
                public class AuditReportDetailsJSon
                {
                    public string AuditReportAct
                    {
                        get;
                        set;
                    }
                    public string AuditReportActOthers
                    {
                        get;
                        set;
                    }

                    public bool ShouldSerializeAuditReportActOthers()
                    {
                        if (string.IsNullOrEmpty(this.AuditReportActOthers))
                            return false;
                        return true;
                    }
                    public string AuditReportSection
                    {
                        get;
                        set;
                    }
                    public string OtherITActFlag
                    {
                        get;
                        set;
                    }
                    public string AuditReportDate
                    {
                        get;
                        set;
                    }

                }

                /// <summary>
                /// One entry of BusOrganisation. Its address is dropped when null, and the four
                /// strings BusOrgType, CompName, BusOrgPAN and DateOfBusinessOrg are written as
                /// set.
                /// </summary>
                public class BusOrganisationJSon
                {

                    public string BusOrgType
                    {
                        get;
                        set;
                    }
                    public string CompName
                    {
                        get;
                        set;
                    }
                    public string BusOrgPAN
                    {
                        get;
                        set;
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode
                    {
                        get;
                        set;
                    }

                    public string DateOfBusinessOrg
                    {
                        get;
                        set;
                    }
                }

                /// <summary>
                /// Carries NatOfCompFlg plus two optional lists. A null list is dropped and an
                /// empty one becomes []. Nothing ties the flag's value to which lists are filled.
                /// </summary>
                public class HoldingstatusJson
                {
                    public string NatOfCompFlg
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializeNatOfCompFlg()
                    {
                        if (string.IsNullOrEmpty(this.NatOfCompFlg))
                            return false;
                        return true;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<HoldingCompDetailJSon> HoldingCompDetail
                    {
                        get;
                        set;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SubsidiaryCompDetailJSon> SubsidiaryCompDetail
                    {
                        get;
                        set;
                    }

                    /// <summary>
                    /// Each entry wraps its data one level deeper, giving JSON of the form {
                    /// CompDetails: { CompName, ... } }. A null CompDetails is dropped here, which
                    /// leaves {} for that entry.
                    /// </summary>
                    public class HoldingCompDetailJSon
                    {

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CompDetailsJSon CompDetails
                        {
                            get;
                            set;
                        }

                        /// <summary>
                        /// Has the same members as Compdetails1JSon in the subsidiary list but is a
                        /// separate type. Its AddressDetailWithZipCode has no NullValueHandling
                        /// attribute, so a null address is written as null rather than left out.
                        /// </summary>
                        public class CompDetailsJSon
                        {
                            public string CompName
                            {
                                get;
                                set;
                            }
                            public string CompPAN
                            {
                                get;
                                set;
                            }
                            public bool ShouldSerializeCompPAN()
                            {
                                if (string.IsNullOrEmpty(this.CompPAN))
                                    return false;
                                return true;
                            }
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode
                            {
                                get;
                                set;
                            }
                            /// <summary>
                            /// CompSharePercent is a double and is always written. An unset value
                            /// goes out as 0, and a fractional value such as 12.5 keeps its
                            /// decimals.
                            /// </summary>
                            public double CompSharePercent
                            {
                                get;
                                set;
                            }
                        }
                    }

                    public class SubsidiaryCompDetailJSon
                    {
                        /// <summary>
                        /// Unlike HoldingCompDetailJSon, CompDetails here has no NullValueHandling
                        /// attribute. An entry with a null CompDetails is therefore written with
                        /// that key set to null, not as an empty object.
                        /// </summary>
                        public Compdetails1JSon CompDetails
                        {
                            get;
                            set;
                        }

                        public class Compdetails1JSon
                        {
                            public string CompName
                            {
                                get;
                                set;
                            }
                            public string CompPAN
                            {
                                get;
                                set;
                            }
                            public bool ShouldSerializeCompPAN()
                            {
                                if (string.IsNullOrEmpty(this.CompPAN))
                                    return false;
                                return true;
                            }
                            /// <summary>
                            /// Like its counterpart in CompDetailsJSon, this address carries no
                            /// null handling attribute and is written as null when unset.
                            /// </summary>
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode
                            {
                                get;
                                set;
                            }
                            public double CompSharePercent
                            {
                                get;
                                set;
                            }
                        }
                    }

                }

                /// <summary>
                /// One entry of KeyPersons. PersonName and Designation are always written.
                /// KeyPerPAN, KeyPersnAadhaar and DirectorIdNo are each dropped on their own when
                /// null or empty, and the address is dropped when null.
                /// </summary>
                public class KeyPersonsJSon
                {
                    public string PersonName
                    {
                        get;
                        set;
                    }
                    public string Designation
                    {
                        get;
                        set;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode
                    {
                        get;
                        set;
                    }
                    public string KeyPerPAN
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializeKeyPerPAN()
                    {
                        if (string.IsNullOrEmpty(this.KeyPerPAN))
                            return false;
                        return true;
                    }
                    public string KeyPersnAadhaar
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializeKeyPersnAadhaar()
                    {
                        if (string.IsNullOrEmpty(this.KeyPersnAadhaar))
                            return false;
                        return true;
                    }
                    public string DirectorIdNo
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializeDirectorIdNo()
                    {
                        if (string.IsNullOrEmpty(this.DirectorIdNo))
                            return false;
                        return true;
                    }
                }
                /// <summary>
                /// One entry of ShareHolderInfo. Apart from member names it matches
                /// OwnershipInfoJSon exactly, but the two are separate types and are not
                /// interchangeable.
                /// </summary>
                public class ShareHolderInfoJSon
                {
                    public string ShareHolderInfoName
                    {
                        get;
                        set;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// PercentageOfShare is a double written even when 0. No range is enforced, so
                    /// values above 100 or below 0 pass through unchanged.
                    /// </summary>
                    public double PercentageOfShare
                    {
                        get;
                        set;
                    }

                    public string ShareHolderPAN
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializeShareHolderPAN()
                    {
                        if (string.IsNullOrEmpty(this.ShareHolderPAN))
                            return false;
                        return true;
                    }

                    public string ShareHolderAadhaar
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializeShareHolderAadhaar()
                    {
                        if (string.IsNullOrEmpty(this.ShareHolderAadhaar))
                            return false;
                        return true;
                    }
                }
                /// <summary>
                /// One entry of OwnershipInfo. OwnerName and PercentageOfShare are always written,
                /// the address is dropped when null, and OwnerPAN and OwnerAadhaar are dropped when
                /// null or empty.
                /// </summary>
                public class OwnershipInfoJSon
                {
                    public string OwnerName
                    {
                        get;
                        set;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode
                    {
                        get;
                        set;
                    }
                    public double PercentageOfShare
                    {
                        get;
                        set;
                    }

                    public string OwnerPAN
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializeOwnerPAN()
                    {
                        if (string.IsNullOrEmpty(this.OwnerPAN))
                            return false;
                        return true;
                    }

                    public string OwnerAadhaar
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializeOwnerAadhaar()
                    {
                        if (string.IsNullOrEmpty(this.OwnerAadhaar))
                            return false;
                        return true;
                    }
                }

                /// <summary>
                /// One entry of the immediate-parent list. Name, CountryOfResidence and
                /// TaxpayerRegNumber are always written. Only PAN has a ShouldSerialize method, so
                /// an entry with no PAN leaves out just that key.
                /// </summary>
                public class FrnCompImmediatePrntCompDtlsJSon
                {
                    public string Name
                    {
                        get;
                        set;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode
                    {
                        get;
                        set;
                    }
                    public string CountryOfResidence
                    {
                        get;
                        set;
                    }
                    public string PAN
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializePAN()
                    {
                        if (string.IsNullOrEmpty(this.PAN))
                            return false;
                        return true;
                    }
                    public string TaxpayerRegNumber
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Member for member the same as FrnCompImmediatePrntCompDtlsJSon, with the same
                /// single omission rule on PAN.
                /// </summary>
                public class FrnCompUltimatePrntCompDtlsJSon
                {
                    public string Name
                    {
                        get;
                        set;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode
                    {
                        get;
                        set;
                    }
                    public string CountryOfResidence
                    {
                        get;
                        set;
                    }
                    public string PAN
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializePAN()
                    {
                        if (string.IsNullOrEmpty(this.PAN))
                            return false;
                        return true;
                    }
                    public string TaxpayerRegNumber
                    {
                        get;
                        set;
                    }
                }
                /// <summary>
                /// Holds eight string flags with no omission rules. Each is written even when null,
                /// so under default settings a newly created NatureOfCompJSon serializes as eight
                /// null values.
                /// </summary>
                public class NatureOfCompJSon
                {
                    public string PubSectCompUs2_36AFlg
                    {
                        get;
                        set;
                    }
                    public string RBICompFlg
                    {
                        get;
                        set;
                    }
                    public string CompLes40PercSharGovRBIFlg
                    {
                        get;
                        set;
                    }
                    public string BankCompUs5Flg
                    {
                        get;
                        set;
                    }
                    public string SchedBankOfRBIActFlg
                    {
                        get;
                        set;
                    }
                    public string CompWithIRDARegisterFlg
                    {
                        get;
                        set;
                    }
                    public string NonBankFIICompFlg
                    {
                        get;
                        set;
                    }
                    public string CompanyUnlistedFlag
                    {
                        get;
                        set;
                    }
                }

                /// <summary>
                /// The address shape used by BusOrganisationJSon, CompDetailsJSon,
                /// Compdetails1JSon, KeyPersonsJSon, ShareHolderInfoJSon, OwnershipInfoJSon and
                /// both foreign parent-company classes. Changing a member here changes all eight in
                /// the output.
                /// </summary>
                public class AddressDetailWithZipCodeGen2JSon
                {
                    public string AddrDetail
                    {
                        get;
                        set;
                    }
                    public string CityOrTownOrDistrict
                    {
                        get;
                        set;
                    }
                    public string StateCode
                    {
                        get;
                        set;
                    }
                    public string CountryCode
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// PinCode is an int and is always written, as 0 when unset. ZipCode beside it
                    /// is a string dropped when null or empty, so an address holding only a ZipCode
                    /// still carries PinCode: 0. An int cannot keep leading zeros.
                    /// </summary>
                    public int PinCode
                    {
                        get;
                        set;
                    }
                    public string ZipCode
                    {
                        get;
                        set;
                    }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(this.ZipCode))
                            return false;
                        return true;
                    }
                }
            }

            /// <summary>
            /// Holds two optional sub-trees and TotalAssets. TotalAssets is a stored number, not a
            /// sum: nothing here adds up the Assets object, so its value is whatever the caller
            /// sets, and it reads back as 0 when the key is absent.
            /// </summary>
            public class PARTA_BSFor6FrmAY13JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EquityandliablitiesJSon EquityAndLiablities
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AssetsJSon Assets
                {
                    get;
                    set;
                }
                public long TotalAssets
                {
                    get;
                    set;
                }
            }

            /// <summary>
            /// The JSON key comes from the property name, EquityAndLiablities, not from this type's
            /// name. Renaming either the type or the property therefore affects the output
            /// differently.
            /// </summary>
            public class EquityandliablitiesJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShareHolderFundJSon ShareHolderFund
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShareAppMoneyAllotJSon ShareAppMoneyAllot
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NonCurrLiabilitiesJSon NonCurrLiabilities
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentLiabilitiesJSon CurrentLiabilities
                {
                    get;
                    set;
                }
                /// <summary>
                /// Stored as set. No code compares it with TotalAssets or with the four parts above
                /// it.
                /// </summary>
                public long TotEquityAndLiabilities
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// MoneyRecvdAgainstShares and TotShareHolderFund are plain longs written even when 0,
            /// while the two sub-objects are dropped when null.
            /// </summary>
            public class ShareHolderFundJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShareCapitalJSon ShareCapital
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ResrNSurpJSon ResrNSurp
                {
                    get;
                    set;
                }
                public long MoneyRecvdAgainstShares
                {
                    get;
                    set;
                }
                public long TotShareHolderFund
                {
                    get;
                    set;
                }

            }

            /// <summary>
            /// Every total in this and the following amount classes is an ordinary settable long.
            /// For example, with IssuedSubsPaidUp at 500 and SubscribedNotFullyPaid at 100,
            /// TotShareCapital stays 0 unless the caller sets it, because no property derives it.
            /// </summary>
            public class ShareCapitalJSon
            {
                public long Authorised
                {
                    get;
                    set;
                }
                public long IssuedSubsPaidUp
                {
                    get;
                    set;
                }
                public long SubscribedNotFullyPaid
                {
                    get;
                    set;
                }
                public long TotShareCapital
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// Holds fixed reserve amounts, a variable list OtherResrvDtls and a separate
            /// OtherResrvTotal. The list is dropped when null. OtherResrvTotal is not computed from
            /// the list: entries of 100 and 250 still leave it at 0 until the caller sets it to
            /// 350.
            /// </summary>
            public class ResrNSurpJSon
            {
                public long CapResr
                {
                    get;
                    set;
                }
                public long CapRedempResr
                {
                    get;
                    set;
                }
                public long SecurPremResr
                {
                    get;
                    set;
                }
                public long DebunRedResr
                {
                    get;
                    set;
                }
                public long RevResr
                {
                    get;
                    set;
                }
                public long ShareOptOSAmount
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherResrvDtlsJson> OtherResrvDtls
                {
                    get;
                    set;
                }
                public long OtherResrvTotal
                {
                    get;
                    set;
                }
                public long PLAccount
                {
                    get;
                    set;
                }
                /// <summary>
                /// TotResrNSurp is likewise stored, not summed from the members above.
                /// </summary>
                public long TotResrNSurp
                {
                    get;
                    set;
                }
                /// <summary>
                /// One item of OtherResrvDtls, pairing a free-text Nature with an Amount. Two items
                /// with the same Nature are both kept, since a List holds every item added.
                /// </summary>
                public class OtherResrvDtlsJson
                {
                    public string Nature
                    {
                        get;
                        set;
                    }
                    public long Amount
                    {
                        get;
                        set;
                    }
                }
            }
            /// <summary>
            /// Three longs. In code, Total is independent of PendingLtOneYr and PendingMtOneYr.
            /// </summary>
            public class ShareAppMoneyAllotJSon
            {
                public long PendingLtOneYr
                {
                    get;
                    set;
                }
                public long PendingMtOneYr
                {
                    get;
                    set;
                }
                public long Total
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// Has three optional sub-objects that are dropped when null, plus two longs that are
            /// always written.
            /// </summary>
            public class NonCurrLiabilitiesJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermBorrowingsJSon LongTermBorrowings
                {
                    get;
                    set;
                }
                /// <summary>
                /// No JsonProperty name is given anywhere in this file, so renaming a property,
                /// including misspelled ones such as NetDefferedTaxLiability or
                /// TotalNonCurrLiabilites, changes its JSON key. Input carrying the old key then no
                /// longer fills it.
                /// </summary>
                public long NetDefferedTaxLiability
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthLongTermLiablitiesJSon OthLongTermLiablities
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermProvisionsJSon LongTermProvisions
                {
                    get;
                    set;
                }
                public long TotalNonCurrLiabilites
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// BondsDebentures and TermLoans are optional objects. The seven long amounts are
            /// written even at 0, and TotalLTBorrowings is stored as set.
            /// </summary>
            public class LongTermBorrowingsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BondsDebenturesJSon BondsDebentures
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TermLoansJSon TermLoans
                {
                    get;
                    set;
                }
                public long DeferredPymtLiabilities
                {
                    get;
                    set;
                }
                public long DepositsFrmRelatedParties
                {
                    get;
                    set;
                }
                public long OtherDeposits
                {
                    get;
                    set;
                }
                public long LoansAndAdv
                {
                    get;
                    set;
                }
                public long OthersLoanAdv
                {
                    get;
                    set;
                }
                public long LongTermMaturities
                {
                    get;
                    set;
                }
                public long TotalLTBorrowings
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// Total is not derived: setting ForeignCurrency to 40 and Rupee to 60 leaves Total at
            /// 0 until it is assigned 100.
            /// </summary>
            public class BondsDebenturesJSon
            {
                public long ForeignCurrency
                {
                    get;
                    set;
                }
                public long Rupee
                {
                    get;
                    set;
                }
                public long Total
                {
                    get;
                    set;
                }
            }
            public class TermLoansJSon
            {
                public long ForeignCurrency
                {
                    get;
                    set;
                }
                /// <summary>
                /// RupeeLoans has no NullValueHandling attribute, unlike most object members in
                /// this tree. Under default settings a TermLoansJSon with a null RupeeLoans writes
                /// RupeeLoans: null.
                /// </summary>
                public RupeeLoansJSon RupeeLoans
                {
                    get;
                    set;
                }
                public long TotalTermLoans
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// RupeeLoansJSon and LoansRepaybleOnDemandJSon both have a FromBanks member, but they
            /// are unrelated types with separate keys in separate objects.
            /// </summary>
            public class RupeeLoansJSon
            {
                public long FromBanks
                {
                    get;
                    set;
                }
                public long FromOthers
                {
                    get;
                    set;
                }
                public long Total
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// Three longs with no omission rules. TotalOthLtLiabilities is not tied to
            /// TradePayables or Others by any code.
            /// </summary>
            public class OthLongTermLiablitiesJSon
            {
                public long TradePayables
                {
                    get;
                    set;
                }
                public long Others
                {
                    get;
                    set;
                }
                public long TotalOthLtLiabilities
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// ProvEmpBenefits, Others and Total are all written, 0 included, and Total is stored
            /// rather than computed.
            /// </summary>
            public class LongTermProvisionsJSon
            {
                public long ProvEmpBenefits
                {
                    get;
                    set;
                }
                public long Others
                {
                    get;
                    set;
                }
                public long Total
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// Four optional groups and one stored total. A CurrentLiabilitiesJSon with every group
            /// null serializes to just TotCurrLiabilitiesProvision, for example
            /// {"TotCurrLiabilitiesProvision":0} for a fresh instance.
            /// </summary>
            public class CurrentLiabilitiesJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTrmBorrowingsJSon ShortTrmBorrowings
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradePayablesJSon TradePayables
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthCurrLiabilitiesJSon OthCurrLiabilities
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermProvJSon ShortTermProv
                {
                    get;
                    set;
                }
                public long TotCurrLiabilitiesProvision
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// LoansRepaybleOnDemand is the only nested object here and is dropped when null. The
            /// other five members are longs written even at 0.
            /// </summary>
            public class ShortTrmBorrowingsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LoansRepaybleOnDemandJSon LoansRepaybleOnDemand
                {
                    get;
                    set;
                }
                public long DepositsFrmRelatedParties
                {
                    get;
                    set;
                }
                public long LoansAndAdv
                {
                    get;
                    set;
                }
                public long OthLoansAndAdv
                {
                    get;
                    set;
                }
                public long OthDeposits
                {
                    get;
                    set;
                }
                public long TotShortTrmBorrowings
                {
                    get;
                    set;
                }
            }

            /// <summary>
            /// Four amounts from separate sources plus TotLoansRepaybleOnDemand, all longs. Using
            /// long allows values well beyond the int range.
            /// </summary>
            public class LoansRepaybleOnDemandJSon
            {
                public long FromBanks
                {
                    get;
                    set;
                }
                public long FrmNonBanking
                {
                    get;
                    set;
                }
                public long OthFinanceInst
                {
                    get;
                    set;
                }
                public long Others
                {
                    get;
                    set;
                }
                public long TotLoansRepaybleOnDemand
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// The TradePayables property of CurrentLiabilitiesJSon holds this type, while
            /// OthLongTermLiablitiesJSon has a plain long of the same name. They share a key name
            /// but sit in different objects.
            /// </summary>
            public class TradePayablesJSon
            {
                public long OSMoreThanOneYr
                {
                    get;
                    set;
                }

                public long Others
                {
                    get;
                    set;
                }
                public long TotalTradePayables
                {
                    get;
                    set;
                }

            }
            /// <summary>
            /// Ten amount members and TotOthCurrLiabilities, each a long written even when 0. A
            /// fresh instance therefore serializes eleven keys, all set to 0.
            /// </summary>
            public class OthCurrLiabilitiesJSon
            {
                public long CurrMatOnLTDebt
                {
                    get;
                    set;
                }
                public long CurrMatFinanceOblg
                {
                    get;
                    set;
                }
                public long AccrInterestNotDue
                {
                    get;
                    set;
                }
                public long AccrInterest
                {
                    get;
                    set;
                }
                public long IncRecvdAdvance
                {
                    get;
                    set;
                }
                public long UnpaidDividend
                {
                    get;
                    set;
                }
                public long AppMonyRecvdAllotSecurities
                {
                    get;
                    set;
                }
                public long UnpaidMatDeposits
                {
                    get;
                    set;
                }
                public long UnpaidMatureDebenture
                {
                    get;
                    set;
                }
                public long OthPayables
                {
                    get;
                    set;
                }
                public long TotOthCurrLiabilities
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// Five amounts and a stored total. As elsewhere, TotShortTermProvisions is not checked
            /// against EmpBenefitProv, ITProvision, ProposedDividend, TaxOnDividend or
            /// OthProvision.
            /// </summary>
            public class ShortTermProvJSon
            {
                public long EmpBenefitProv
                {
                    get;
                    set;
                }
                public long ITProvision
                {
                    get;
                    set;
                }
                public long ProposedDividend
                {
                    get;
                    set;
                }
                public long TaxOnDividend
                {
                    get;
                    set;
                }
                public long OthProvision
                {
                    get;
                    set;
                }
                public long TotShortTermProvisions
                {
                    get;
                    set;
                }
            }
        }
    }
}

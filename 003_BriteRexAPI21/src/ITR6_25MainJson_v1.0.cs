/*
 * Defines nested data classes that Newtonsoft.Json writes to and reads from one JSON document,
 * where each property name becomes the JSON key at its nesting depth. Outer classes hold inner
 * objects and lists, and three rules decide what reaches the output. A ShouldSerialize method
 * drops a string left null or empty, and one such method drops a zero number. A
 * NullValueHandling.Ignore attribute drops a null object, list or string. Every other property is
 * always written, so integers appear as 0 when never set, and no class computes or checks any
 * value.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6_25MainJson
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
                        /// Json.NET finds this method by its name, ShouldSerialize followed by the
                        /// property name, and calls it before writing RepAadhaar; returning false
                        /// leaves the key out. RepAadhaar belongs to this partial class and this
                        /// part adds only the condition, so renaming either side silently breaks
                        /// the link and the key is written again.
                        /// </summary>
                        public bool ShouldSerializeRepAadhaar()
                        {
                            // retVal starts false, so the empty if-branch below yields false and
                            // only the else-branch turns it true; the method is therefore the same
                            // as !String.IsNullOrEmpty(RepAadhaar).
                            bool retVal = false;
                            // Null and "" both skip the key, but a whitespace-only value such as "
                            // " is not empty to IsNullOrEmpty and is written unchanged.
                            if (String.IsNullOrEmpty(RepAadhaar) == true) { }
                            else { retVal = true; }
                            return retVal;
                        }
                    }


                    public class ReturnFileSecJSon
                    {
                        /// <summary>
                        /// A value type is never null, so IncomeTaxSec is always written and
                        /// appears as 0 when unset.
                        /// </summary>
                        public int IncomeTaxSec { get; set; }
                    }

                }
            }

            /// <summary>
            /// Groups flag strings, optional audit blocks and company-relationship lists for one
            /// section; its nested classes are reached only through the properties declared here.
            /// Plain strings such as LiableSec44AAflg carry no attribute, so with default
            /// serializer settings a null flag is written as an explicit null rather than omitted.
            /// </summary>
            public class PartA_GEN2For6JSon
            {
                public string LiableSec44AAflg { get; set; }
                public string IncDclrdUs { get; set; }
                public string TotalSalesExcOneCr { get; set; }
                /// <summary>
                /// Unlike the bare flags above, TotalSalesExcOneCr is left out when null or empty.
                /// This test only affects writing: when reading JSON that lacks the key, the
                /// property simply stays null.
                /// </summary>
                public bool ShouldSerializeTotalSalesExcOneCr()
                {
                    bool retVal = false;
                    if (String.IsNullOrEmpty(TotalSalesExcOneCr) == true) { }
                    else { retVal = true; }
                    return retVal;
                }

                public string AgrOFAllAmtsRcvd { get; set; }
                /// <summary>
                /// Same test as above: for AgrOFAllAmtsRcvd set to "" the method returns false and
                /// the key is absent, while "0" is non-empty and is written.
                /// </summary>
                public bool ShouldSerializeAgrOFAllAmtsRcvd()
                {
                    bool retVal = false;
                    if (String.IsNullOrEmpty(AgrOFAllAmtsRcvd) == true) { }
                    else { retVal = true; }
                    return retVal;
                }
                public string AgrOFAllPayMade { get; set; }
                /// <summary>
                /// The pairing with AgrOFAllPayMade holds only while this method name matches the
                /// property name exactly.
                /// </summary>
                public bool ShouldSerializeAgrOFAllPayMade()
                {
                    bool retVal = false;
                    if (String.IsNullOrEmpty(AgrOFAllPayMade) == true) { }
                    else { retVal = true; }
                    return retVal;
                }

                public string LiableSec44ABflg { get; set; }
                public string AuditedByAccountantFlg { get; set; }
                /// <summary>
                /// NullValueHandling.Ignore on one property overrides the serializer default, so a
                /// null AuditInfo leaves no key at all; a non-null instance is written with its own
                /// member rules applied inside.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditInfoJSon AuditInfo { get; set; }
                public string LiableSec92Eflg { get; set; }
                /// <summary>
                /// AuditDetails92E is skipped when null; once it is set, both of its members are
                /// always written because neither has a ShouldSerialize method.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetails92EJson AuditDetails92E { get; set; }
                public string AccountAuditFlag { get; set; }
                /// <summary>
                /// Only a null list is skipped; an empty List&lt;AuditDetailsJSon&gt; is not null,
                /// so it is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditDetailsJSon> AuditDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }

                /// <summary>
                /// HoldingStatus has no attribute, so under default settings a null value is
                /// written as "HoldingStatus": null instead of being omitted, unlike the
                /// neighbouring lists.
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
                /// <summary>
                /// A blank line separates this attribute from its property, yet C# still applies it
                /// to the next declaration, NatureOfComp, so a null NatureOfComp is omitted.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public NatureOfCompJSon NatureOfComp { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatOfBusJson NatOfBus { get; set; }
                /// <summary>
                /// Wraps the list in an object, so the JSON nests as NatOfBus, then
                /// NatureOfBusiness, then an array of entries.
                /// </summary>
                public class NatOfBusJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }
                    /// <summary>
                    /// One list entry: Code is always written, while TradeName1 and Description are
                    /// each dropped when null or empty, so an entry can shrink to just its Code.
                    /// </summary>
                    public class NatureOfBusinessJson
                    {
                        public string Code { get; set; }
                        public string TradeName1 { get; set; }
                        /// <summary>
                        /// This variant assigns false again in the if-branch, but the result is the
                        /// same as in the empty-branch methods elsewhere in the file.
                        /// </summary>
                        public bool ShouldSerializeTradeName1()
                        {
                            bool retVal = false;
                            if (String.IsNullOrEmpty(TradeName1) == true)
                            {
                                retVal = false;
                            }
                            else
                            {
                                retVal = true;
                            }
                            return retVal;
                        }
                        public string Description { get; set; }
                        /// <summary>
                        /// Description, too, is written only when it holds at least one character.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            bool retVal = false;
                            if (String.IsNullOrEmpty(Description) == true) { }
                            else { retVal = true; }
                            return retVal;
                        }
                    }
                }

                /// <summary>
                /// Neither member has a condition, so with default settings a fresh instance writes
                /// DateOfAudit as null and AckNum92E as 0.
                /// </summary>
                public class AuditDetails92EJson
                {
                    public string DateOfAudit { get; set; }
                    public Int64 AckNum92E { get; set; }
                }
                /// <summary>
                /// Mixes always-written fields (AuditReportFurnishDate, AuditorName, AuditorMemNo,
                /// AudFrmPAN, AuditDate) with optional ones guarded by ShouldSerialize methods.
                /// Callers must fill the always-written ones, or they appear as null.
                /// </summary>
                public class AuditInfoJSon
                {
                    public string AuditReportFurnishDate { get; set; }
                    public string AuditorName { get; set; }
                    public string AuditorMemNo { get; set; }
                    public string AudFrmName { get; set; }
                    public bool ShouldSerializeAudFrmName()
                    {
                        bool retVal = false;
                        if (String.IsNullOrEmpty(AudFrmName) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                    public string AudFrmRegNo { get; set; }
                    /// <summary>
                    /// AudFrmRegNo and AudFrmAadhaar below follow the same null-or-empty rule as
                    /// AudFrmName, each checked on its own.
                    /// </summary>
                    public bool ShouldSerializeAudFrmRegNo()
                    {
                        bool retVal = false;
                        if (String.IsNullOrEmpty(AudFrmRegNo) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                    public string AudFrmPAN { get; set; }
                    public string AudFrmAadhaar { get; set; }
                    public bool ShouldSerializeAudFrmAadhaar()
                    {
                        bool retVal = false;
                        if (String.IsNullOrEmpty(AudFrmAadhaar) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                    public string AuditDate { get; set; }
                    public Int64 AckNum44AB { get; set; }
                    /// <summary>
                    /// This is the only numeric condition in the file: AckNum44AB is omitted when
                    /// exactly 0 and written for any other value, so 0 gives no key while 12 or -1
                    /// are written.
                    /// </summary>
                    public bool ShouldSerializeAckNum44AB()
                    {
                        bool retVal = false;
                        // A long defaults to 0, so an instance whose AckNum44AB was never set
                        // drops the key, and a real value of 0 cannot be sent.
                        if (AckNum44AB == 0) { }
                        else { retVal = true; }
                        return retVal;
                    }
                    public string UDIN { get; set; }
                    /// <summary>
                    /// UDIN is written only when non-empty, so leaving it null is how a caller
                    /// keeps it out of the output.
                    /// </summary>
                    public bool ShouldSerializeUDIN()
                    {
                        bool retVal = false;
                        if (String.IsNullOrEmpty(UDIN) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                }
                /// <summary>
                /// One element of the AuditDetails list. Only AnyOtherSection is optional, and
                /// AckNumOth is written even when 0, unlike AckNum44AB above.
                /// </summary>
                public class AuditDetailsJSon
                {
                    public string AuditedSection { get; set; }
                    public string AnyOtherSection { get; set; }
                    public bool ShouldSerializeAnyOtherSection()
                    {
                        bool retVal = false;
                        if (String.IsNullOrEmpty(AnyOtherSection) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                    public string AuditFlag { get; set; }
                    public string DateOfAudit { get; set; }
                    public Int64 AckNumOth { get; set; }
                }
                /// <summary>
                /// One element of the AuditReportDetails list: AuditReportActOthers is dropped when
                /// null or empty, and the four other strings are always written.
                /// </summary>
                public class AuditReportDetailsJSon
                {
                    public string AuditReportAct { get; set; }
                    public string AuditReportActOthers { get; set; }
                    public bool ShouldSerializeAuditReportActOthers()
                    {
                        bool retVal = false;
                        if (String.IsNullOrEmpty(AuditReportActOthers) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                    public string AuditReportSection { get; set; }
                    public string OtherITActFlag { get; set; }
                    public string AuditReportDate { get; set; }
                }
                /// <summary>
                /// BusOrgType, CompName, BusOrgPAN and DateOfBusinessOrg are always written; only
                /// the address object is omitted when null.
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
                /// NatOfCompFlg is dropped when null or empty, and each of the two lists is dropped
                /// only when it is null.
                /// </summary>
                public class HoldingstatusJson
                {
                    public string NatOfCompFlg { get; set; }
                    public bool ShouldSerializeNatOfCompFlg()
                    {
                        bool retVal = false;
                        if (String.IsNullOrEmpty(NatOfCompFlg) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<HoldingCompDetailJSon> HoldingCompDetail { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SubsidiaryCompDetailJSon> SubsidiaryCompDetail { get; set; }
                    /// <summary>
                    /// HoldingCompDetailJSon and SubsidiaryCompDetailJSon have the same members,
                    /// but only this one marks CompDetails with NullValueHandling.Ignore. Under
                    /// default settings, a null CompDetails therefore disappears here but is
                    /// written as null in a subsidiary entry.
                    /// </summary>
                    public class HoldingCompDetailJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CompDetailsJSon CompDetails { get; set; }
                        public class CompDetailsJSon
                        {
                            public string CompName { get; set; }
                            public string CompPAN { get; set; }
                            public bool ShouldSerializeCompPAN()
                            {
                                bool retVal = false;
                                if (String.IsNullOrEmpty(CompPAN) == true) { }
                                else { retVal = true; }
                                return retVal;
                            }
                            /// <summary>
                            /// No attribute here, so inside either company-details class a null
                            /// address is written as null, whereas the other classes holding
                            /// AddressDetailWithZipCodeGen2JSon omit it.
                            /// </summary>
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                            /// <summary>
                            /// Json.NET writes a double with a decimal point, so 51 becomes 51.0
                            /// and 26.5 stays 26.5; the value is always written, as 0.0 when unset.
                            /// </summary>
                            public double CompSharePercent { get; set; }
                        }
                    }
                    public class SubsidiaryCompDetailJSon
                    {
                        public Compdetails1JSon CompDetails { get; set; }
                        /// <summary>
                        /// This class is separate from CompDetailsJSon, so changing one leaves the
                        /// other untouched; both must be edited to keep the two JSON shapes alike.
                        /// </summary>
                        public class Compdetails1JSon
                        {
                            public string CompName { get; set; }
                            public string CompPAN { get; set; }
                            public bool ShouldSerializeCompPAN()
                            {
                                bool retVal = false;
                                if (String.IsNullOrEmpty(CompPAN) == true) { }
                                else { retVal = true; }
                                return retVal;
                            }
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                            public double CompSharePercent { get; set; }
                        }
                    }
                }

                /// <summary>
                /// PersonName and Designation are always written; each of the three identifier
                /// strings below is dropped when null or empty, so an entry may carry any subset of
                /// them.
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
                        bool retVal = false;
                        if (String.IsNullOrEmpty(KeyPerPAN) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                    public string KeyPersnAadhaar { get; set; }
                    public bool ShouldSerializeKeyPersnAadhaar()
                    {
                        bool retVal = false;
                        if (String.IsNullOrEmpty(KeyPersnAadhaar) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                    public string DirectorIdNo { get; set; }
                    public bool ShouldSerializeDirectorIdNo()
                    {
                        bool retVal = false;
                        if (String.IsNullOrEmpty(DirectorIdNo) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                }

                /// <summary>
                /// ShareHolderInfoJSon and OwnershipInfoJSon share one layout under different key
                /// names; PercentageOfShare is a double that is always written.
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
                        bool retVal = false;
                        if (String.IsNullOrEmpty(ShareHolderPAN) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                    public string ShareHolderAadhaar { get; set; }
                    public bool ShouldSerializeShareHolderAadhaar()
                    {
                        bool retVal = false;
                        if (String.IsNullOrEmpty(ShareHolderAadhaar) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                }

                public class OwnershipInfoJSon
                {
                    public string OwnerName { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public double PercentageOfShare { get; set; }
                    public string OwnerPAN { get; set; }
                    public bool ShouldSerializeOwnerPAN()
                    {
                        bool retVal = false;
                        if (String.IsNullOrEmpty(OwnerPAN) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                    public string OwnerAadhaar { get; set; }
                    public bool ShouldSerializeOwnerAadhaar()
                    {
                        bool retVal = false;
                        if (String.IsNullOrEmpty(OwnerAadhaar) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                }
                /// <summary>
                /// The immediate and ultimate parent classes are identical in shape. Only PAN is
                /// conditional, while Name, CountryOfResidence and TaxpayerRegNumber are written
                /// even when null.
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
                        bool retVal = false;
                        if (String.IsNullOrEmpty(PAN) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                    public string TaxpayerRegNumber { get; set; }
                }
                public class FrnCompUltimatePrntCompDtlsJSon
                {
                    public string Name { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public string CountryOfResidence { get; set; }
                    public string PAN { get; set; }
                    public bool ShouldSerializePAN()
                    {
                        bool retVal = false;
                        if (String.IsNullOrEmpty(PAN) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                    public string TaxpayerRegNumber { get; set; }
                }
                /// <summary>
                /// Eight flag strings with no conditions or attributes, so every flag appears in
                /// the output, as null when not set under default settings.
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
                /// One address shape shared by business organisations, key persons, shareholders,
                /// owners, parent companies and company details, so any change here alters all of
                /// them.
                /// </summary>
                public class AddressDetailWithZipCodeGen2JSon
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// PinCode is an int, so it is always written and shows 0 when the address has
                    /// none; ZipCode below is the only field here that can be omitted.
                    /// </summary>
                    public int PinCode { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        bool retVal = false;
                        if (String.IsNullOrEmpty(ZipCode) == true) { }
                        else { retVal = true; }
                        return retVal;
                    }
                }
            }

            public class PARTA_BSFor6FrmAY13JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EquityandliablitiesJSon EquityAndLiablities { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AssetsJSon Assets { get; set; }
                /// <summary>
                /// This is a stored value, not a computed one: nothing adds up the parts, so the
                /// caller must set TotalAssets, and an unset total is written as 0.
                /// </summary>
                public Int64 TotalAssets { get; set; }

            }

            /// <summary>
            /// Four optional sections plus a total; like every total in these classes,
            /// TotEquityAndLiabilities is a plain stored number that is never checked against its
            /// parts.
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
                public Int64 TotEquityAndLiabilities { get; set; }

            }
            /// <summary>
            /// ShareCapital and ResrNSurp are optional objects, while MoneyRecvdAgainstShares and
            /// TotShareHolderFund are always written.
            /// </summary>
            public class ShareHolderFundJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShareCapitalJSon ShareCapital { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ResrNSurpJSon ResrNSurp { get; set; }
                public Int64 MoneyRecvdAgainstShares { get; set; }
                public Int64 TotShareHolderFund { get; set; }
            }
            /// <summary>
            /// All four amounts are Int64 and always written; an instance with only Authorised set
            /// writes the other three as 0.
            /// </summary>
            public class ShareCapitalJSon
            {
                public Int64 Authorised { get; set; }
                public Int64 IssuedSubsPaidUp { get; set; }
                public Int64 SubscribedNotFullyPaid { get; set; }
                public Int64 TotShareCapital { get; set; }
            }
            public class ResrNSurpJSon
            {
                public Int64 CapResr { get; set; }
                public Int64 CapRedempResr { get; set; }
                public Int64 SecurPremResr { get; set; }
                public Int64 DebunRedResr { get; set; }
                public Int64 RevResr { get; set; }
                public Int64 ShareOptOSAmount { get; set; }
                /// <summary>
                /// A list of free-form reserves, each with a Nature string and an Amount.
                /// OtherResrvTotal is set separately and is not derived from this list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }
                public Int64 OtherResrvTotal { get; set; }
                public Int64 PLAccount { get; set; }
                public Int64 TotResrNSurp { get; set; }
                public class OtherResrvDtlsJson
                {
                    public string Nature { get; set; }
                    public Int64 Amount { get; set; }
                }
            }
            public class ShareAppMoneyAllotJSon
            {
                public Int64 PendingLtOneYr { get; set; }
                public Int64 PendingMtOneYr { get; set; }
                public Int64 Total { get; set; }
            }
            /// <summary>
            /// Three optional sub-objects and two always-written numbers; NetDefferedTaxLiability
            /// sits directly here rather than inside a sub-object.
            /// </summary>
            public class NonCurrLiabilitiesJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermBorrowingsJSon LongTermBorrowings { get; set; }
                public Int64 NetDefferedTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthLongTermLiablitiesJSon OthLongTermLiablities { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermProvisionsJSon LongTermProvisions { get; set; }
                public Int64 TotalNonCurrLiabilites { get; set; }
            }
            /// <summary>
            /// BondsDebentures and TermLoans may be omitted, but the six amounts and
            /// TotalLTBorrowings never are.
            /// </summary>
            public class LongTermBorrowingsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BondsDebenturesJSon BondsDebentures { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TermLoansJSon TermLoans { get; set; }
                public Int64 DeferredPymtLiabilities { get; set; }
                public Int64 DepositsFrmRelatedParties { get; set; }
                public Int64 OtherDeposits { get; set; }
                public Int64 LoansAndAdv { get; set; }
                public Int64 OthersLoanAdv { get; set; }
                public Int64 LongTermMaturities { get; set; }
                public Int64 TotalLTBorrowings { get; set; }
            }
            public class BondsDebenturesJSon
            {
                public Int64 ForeignCurrency { get; set; }
                public Int64 Rupee { get; set; }
                public Int64 Total { get; set; }
            }
            /// <summary>
            /// ForeignCurrency and TotalTermLoans are always written. RupeeLoans has no attribute,
            /// so under default settings a null RupeeLoans is written as null.
            /// </summary>
            public class TermLoansJSon
            {
                public Int64 ForeignCurrency { get; set; }
                public RupeeLoansJSon RupeeLoans { get; set; }
                public Int64 TotalTermLoans { get; set; }
            }
            public class RupeeLoansJSon
            {
                public Int64 FromBanks { get; set; }
                public Int64 FromOthers { get; set; }
                public Int64 Total { get; set; }
            }
            public class OthLongTermLiablitiesJSon
            {
                public Int64 TradePayables { get; set; }
                public Int64 Others { get; set; }
                public Int64 TotalOthLtLiabilities { get; set; }
            }
            public class LongTermProvisionsJSon
            {
                public Int64 ProvEmpBenefits { get; set; }
                public Int64 Others { get; set; }
                public Int64 Total { get; set; }
            }
            /// <summary>
            /// Mirrors NonCurrLiabilitiesJSon for the short term: each of the four sub-objects is
            /// omitted when null, and TotCurrLiabilitiesProvision is always written.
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
                public Int64 TotCurrLiabilitiesProvision { get; set; }
            }
            public class ShortTrmBorrowingsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LoansRepaybleOnDemandJSon LoansRepaybleOnDemand { get; set; }
                public Int64 DepositsFrmRelatedParties { get; set; }
                public Int64 LoansAndAdv { get; set; }
                public Int64 OthLoansAndAdv { get; set; }
                public Int64 OthDeposits { get; set; }
                public Int64 TotShortTrmBorrowings { get; set; }
            }
            /// <summary>
            /// Five amounts, with TotLoansRepaybleOnDemand set by the caller; FromBanks 100 and
            /// Others 50 still serialize a total of 0 unless the total is assigned as well.
            /// </summary>
            public class LoansRepaybleOnDemandJSon
            {
                public Int64 FromBanks { get; set; }
                public Int64 FrmNonBanking { get; set; }
                public Int64 OthFinanceInst { get; set; }
                public Int64 Others { get; set; }
                public Int64 TotLoansRepaybleOnDemand { get; set; }
            }
            /// <summary>
            /// This is the type of CurrentLiabilitiesJSon.TradePayables and is distinct from the
            /// Int64 TradePayables in OthLongTermLiablitiesJSon.
            /// </summary>
            public class TradePayablesJSon
            {
                public Int64 OSMoreThanOneYr { get; set; }
                public Int64 Others { get; set; }
                public Int64 TotalTradePayables { get; set; }
            }
            /// <summary>
            /// Eleven always-written amounts; since none can be omitted, an instance filled for one
            /// value still emits the other ten as 0.
            /// </summary>
            public class OthCurrLiabilitiesJSon
            {
                public Int64 CurrMatOnLTDebt { get; set; }
                public Int64 CurrMatFinanceOblg { get; set; }
                public Int64 AccrInterestNotDue { get; set; }
                public Int64 AccrInterest { get; set; }
                public Int64 IncRecvdAdvance { get; set; }
                public Int64 UnpaidDividend { get; set; }
                public Int64 AppMonyRecvdAllotSecurities { get; set; }
                public Int64 UnpaidMatDeposits { get; set; }
                public Int64 UnpaidMatureDebenture { get; set; }
                public Int64 OthPayables { get; set; }
                public Int64 TotOthCurrLiabilities { get; set; }
            }
            /// <summary>
            /// Six amounts, all always written. When reading, a key missing from the input leaves
            /// its property at 0, so the output after a round trip may gain keys the input lacked.
            /// </summary>
            public class ShortTermProvJSon
            {
                public Int64 EmpBenefitProv { get; set; }
                public Int64 ITProvision { get; set; }
                public Int64 ProposedDividend { get; set; }
                public Int64 TaxOnDividend { get; set; }
                public Int64 OthProvision { get; set; }
                public Int64 TotShortTermProvisions { get; set; }
            }

        }
    }
}

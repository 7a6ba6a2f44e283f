/*
 * These nested classes are property bags that Newtonsoft.Json maps to and from a nested JSON
 * document. They cover filing status details, general business and audit information, the
 * updated-return block and the balance-sheet equity and liability tree. The only logic they hold
 * decides which keys get written. During serialization Json.NET reads each public property and
 * calls any public bool method named ShouldSerialize plus that property's name, skipping the key
 * when it returns false; properties marked NullValueHandling.Ignore are skipped when null. The
 * output depends only on what the caller set beforehand, with no shared state or required call
 * order.
 */
using System.Collections.Generic;
using System;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class PartA_GEN1JSon
            {
                public partial class FilingStatusJSon
                {
                    public partial class LEIDtlsJSon
                    {
                        /// <summary>
                        /// Json.NET finds this method by its name and calls it before writing
                        /// ValidUptoDate. Both null and "" return false and leave the key out, but
                        /// a whitespace-only string still passes and is written.
                        /// </summary>
                        public bool ShouldSerializeValidUptoDate()
                        {
                            if (string.IsNullOrEmpty(ValidUptoDate)) return false; else return true;
                        }
                    }

                    /// <summary>
                    /// Representative details. RepAadhaar is the only member here with a
                    /// serialization condition, so the other four strings are written even when
                    /// null unless the serializer settings drop nulls.
                    /// </summary>
                    public class AssesseeRepJson
                    {
                        public string RepName { get; set; }
                        public string RepCapacity { get; set; }
                        public string RepAddress { get; set; }
                        public string RepPAN { get; set; }
                        public string RepAadhaar { get; set; }
                        /// <summary>
                        /// Uses the same name-based convention, so an empty or null RepAadhaar is
                        /// omitted rather than written as "".
                        /// </summary>
                        public bool ShouldSerializeRepAadhaar()
                        {
                            if (string.IsNullOrEmpty(RepAadhaar)) return false; else return true;
                        }
                    }

                    /// <summary>
                    /// IncomeTaxSec is an int, so an instance whose value was never set still
                    /// writes 0 instead of dropping the key.
                    /// </summary>
                    public class ReturnFileSecJSon
                    {
                        public int IncomeTaxSec { get; set; }
                    }
                }
            }

            /// <summary>
            /// General business and audit section. String flags are written as given, null
            /// included. Objects and lists marked NullValueHandling.Ignore disappear when null, but
            /// a list that is empty rather than null is still written as [].
            /// </summary>
            public class PartA_GEN2For6JSon
            {
                public string LiableSec44AAflg { get; set; }
                public string IncDclrdUs { get; set; }
                public string TotalSalesExcOneCr { get; set; }
                /// <summary>
                /// TotalSalesExcOneCr and the two aggregate-amount strings below it are dropped
                /// when null or empty, so leaving them unset removes them from the output.
                /// </summary>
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
                public string AuditedByAccountantFlg { get; set; }
                /// <summary>
                /// A NullValueHandling set on the property overrides the serializer's own null
                /// setting, so a null AuditInfo is dropped even if the settings include nulls.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditInfoJSon AuditInfo { get; set; }
                public string LiableSec92Eflg { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetails92EJson AuditDetails92E { get; set; }
                public string AccountAuditFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditDetailsJSon> AuditDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }
                /// <summary>
                /// HoldingStatus has no null-handling attribute, so whether a null value is written
                /// as null depends on the serializer settings in use.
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatOfBusJson NatOfBus { get; set; }

                /// <summary>
                /// Because of this wrapper, the list is written under a NatureOfBusiness key inside
                /// a NatOfBus object rather than directly as an array.
                /// </summary>
                public class NatOfBusJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }

                    /// <summary>
                    /// One business-activity entry. Code is always written, while TradeName1 and
                    /// Description are written only when non-empty.
                    /// </summary>
                    public class NatureOfBusinessJson
                    {
                        public string Code { get; set; }
                        public string TradeName1 { get; set; }
                        /// <summary>
                        /// This is the longer form of the same rule as the one-line checks: null or
                        /// "" returns false and the key is skipped.
                        /// </summary>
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
                            if (string.IsNullOrEmpty(Description)) return false; else return true;
                        }
                    }
                }

                /// <summary>
                /// Neither field has a condition. AckNum92E is a long, so an unset value serializes
                /// as 0.
                /// </summary>
                public class AuditDetails92EJson
                {
                    public string DateOfAudit { get; set; }
                    public long AckNum92E { get; set; }
                }

                /// <summary>
                /// Audit details. The auditor-firm name, registration number and Aadhaar, the UDIN
                /// and the acknowledgement number are conditional. The report date, auditor name,
                /// membership number, firm PAN and audit date are always written.
                /// </summary>
                public class AuditInfoJSon
                {
                    public string AuditReportFurnishDate { get; set; }
                    public string AuditorName { get; set; }
                    public string AuditorMemNo { get; set; }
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
                    public string AudFrmAadhaar { get; set; }
                    public bool ShouldSerializeAudFrmAadhaar()
                    {
                        if (string.IsNullOrEmpty(AudFrmAadhaar)) return false; else return true;
                    }
                    public string AuditDate { get; set; }
                    public long AckNum44AB { get; set; }
                    /// <summary>
                    /// This check tests the numeric default rather than a string. AckNum44AB = 0
                    /// leaves the key out, and any other value, negatives included, is written; for
                    /// example 123456789012345 is emitted as that number.
                    /// </summary>
                    public bool ShouldSerializeAckNum44AB()
                    {
                        if (AckNum44AB != 0) return true;
                        else return false;
                    }
                    public string UDIN { get; set; }
                    public bool ShouldSerializeUDIN()
                    {
                        if (string.IsNullOrEmpty(UDIN)) return false; else return true;
                    }
                }

                /// <summary>
                /// One entry of the AuditDetails list. Only AnyOtherSection is conditional.
                /// AckNumOth is a long with no check, so it writes 0 when unset.
                /// </summary>
                public class AuditDetailsJSon
                {
                    public string AuditedSection { get; set; }
                    public string AnyOtherSection { get; set; }
                    public bool ShouldSerializeAnyOtherSection()
                    {
                        if (string.IsNullOrEmpty(AnyOtherSection)) return false; else return true;
                    }
                    public string AuditFlag { get; set; }
                    public string DateOfAudit { get; set; }
                    public long AckNumOth { get; set; }
                }

                /// <summary>
                /// AuditReportActOthers is dropped when empty. The act, section, flag and date
                /// strings are always written.
                /// </summary>
                public class AuditReportDetailsJSon
                {
                    public string AuditReportAct { get; set; }
                    public string AuditReportActOthers { get; set; }
                    public bool ShouldSerializeAuditReportActOthers()
                    {
                        if (string.IsNullOrEmpty(AuditReportActOthers)) return false; else return true;
                    }
                    public string AuditReportSection { get; set; }
                    public string OtherITActFlag { get; set; }
                    public string AuditReportDate { get; set; }
                }

                /// <summary>
                /// AddressDetailWithZipCode is omitted only when null. When an address object is
                /// present, it is written under the rules of AddressDetailWithZipCodeGen2JSon.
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
                /// Holding and subsidiary company block. NatOfCompFlg is conditional, and both
                /// company lists vanish when null.
                /// </summary>
                public class HoldingstatusJson
                {
                    public string NatOfCompFlg { get; set; }
                    public bool ShouldSerializeNatOfCompFlg()
                    {
                        if (string.IsNullOrEmpty(NatOfCompFlg)) return false; else return true;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<HoldingCompDetailJSon> HoldingCompDetail { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SubsidiaryCompDetailJSon> SubsidiaryCompDetail { get; set; }

                    /// <summary>
                    /// Here CompDetails carries NullValueHandling.Ignore, but the matching property
                    /// in SubsidiaryCompDetailJSon does not. A null there therefore follows the
                    /// serializer settings.
                    /// </summary>
                    public class HoldingCompDetailJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CompDetailsJSon CompDetails { get; set; }

                        /// <summary>
                        /// CompSharePercent is a double and always written, as 0 when unset or as
                        /// given, such as 51.5. CompPAN is omitted when empty.
                        /// AddressDetailWithZipCode has no attribute, so its null handling follows
                        /// the serializer.
                        /// </summary>
                        public class CompDetailsJSon
                        {
                            public string CompName { get; set; }
                            public string CompPAN { get; set; }
                            public bool ShouldSerializeCompPAN()
                            {
                                if (string.IsNullOrEmpty(CompPAN)) return false; else return true;
                            }
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                            public double CompSharePercent { get; set; }
                        }
                    }

                    public class SubsidiaryCompDetailJSon
                    {
                        public Compdetails1JSon CompDetails { get; set; }

                        /// <summary>
                        /// This has the same fields and rules as CompDetailsJSon but is a separate
                        /// type, so a change to one is not picked up by the other.
                        /// </summary>
                        public class Compdetails1JSon
                        {
                            public string CompName { get; set; }
                            public string CompPAN { get; set; }
                            public bool ShouldSerializeCompPAN()
                            {
                                if (string.IsNullOrEmpty(CompPAN)) return false; else return true;
                            }
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                            public double CompSharePercent { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Key person. PAN, Aadhaar and DirectorIdNo are each written only when non-empty,
                /// so any combination of the three can appear in the output.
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
                        if (string.IsNullOrEmpty(KeyPerPAN)) return false; else return true;
                    }
                    public string KeyPersnAadhaar { get; set; }
                    public bool ShouldSerializeKeyPersnAadhaar()
                    {
                        if (string.IsNullOrEmpty(KeyPersnAadhaar)) return false; else return true;
                    }
                    public string DirectorIdNo { get; set; }
                    public bool ShouldSerializeDirectorIdNo()
                    {
                        if (string.IsNullOrEmpty(DirectorIdNo)) return false; else return true;
                    }
                }

                /// <summary>
                /// PercentageOfShare is a double with no check, so it always appears, as 0 when not
                /// set. PAN and Aadhaar are omitted when empty.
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
                        if (string.IsNullOrEmpty(ShareHolderPAN)) return false; else return true;
                    }
                    public string ShareHolderAadhaar { get; set; }
                    public bool ShouldSerializeShareHolderAadhaar()
                    {
                        if (string.IsNullOrEmpty(ShareHolderAadhaar)) return false; else return true;
                    }
                }

                /// <summary>
                /// This has the same layout and rules as ShareHolderInfoJSon, but its property
                /// names carry an Owner prefix, and those names become the JSON keys.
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
                        if (string.IsNullOrEmpty(OwnerPAN)) return false; else return true;
                    }
                    public string OwnerAadhaar { get; set; }
                    public bool ShouldSerializeOwnerAadhaar()
                    {
                        if (string.IsNullOrEmpty(OwnerAadhaar)) return false; else return true;
                    }
                }

                /// <summary>
                /// Foreign parent company details. Only PAN is conditional. CountryOfResidence and
                /// TaxpayerRegNumber are written even when null unless the serializer drops nulls.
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
                        if (string.IsNullOrEmpty(PAN)) return false; else return true;
                    }
                    public string TaxpayerRegNumber { get; set; }
                }

                /// <summary>
                /// This has the same shape and rules as FrnCompImmediatePrntCompDtlsJSon and serves
                /// the FrnCompUltimatePrntCompDtls list.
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
                        if (string.IsNullOrEmpty(PAN)) return false; else return true;
                    }
                    public string TaxpayerRegNumber { get; set; }
                }

                /// <summary>
                /// Eight flag strings with no conditions. Each one is written, null included,
                /// unless the serializer settings drop nulls.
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
                /// Address type used by the business-organisation, company, key-person,
                /// shareholder, owner and foreign-parent entries. PinCode is an int and always
                /// written, as 0 when unset. ZipCode is dropped when null or empty.
                /// </summary>
                public class AddressDetailWithZipCodeGen2JSon
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public int PinCode { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false; else return true;
                    }
                }
            }

            /// <summary>
            /// Updated-return section. Applicable_139_8A, UpdatingInc and RetrntoRedCarriedFL are
            /// dropped when null. The remaining strings are written as given, apart from the
            /// conditional PreviouslyFiledForThisAY_139_8A.
            /// </summary>
            public class PartA_139_8AJson
            {
                public string PAN { get; set; }
                public string Name { get; set; }
                public string PreviouslyFiledForThisAY { get; set; }
                /// <summary>
                /// The initializer runs at construction, before Json.NET fills the properties. A
                /// deserialized document with its own AssessmentYear replaces "2022", and one
                /// without that key keeps it.
                /// </summary>
                public string AssessmentYear { get; set; } = "2022";
                public string PreviouslyFiledForThisAY_139_8A { get; set; }
                /// <summary>
                /// Returns false for null or "", so an unanswered PreviouslyFiledForThisAY_139_8A
                /// produces no key at all.
                /// </summary>
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A)) return false; else return true;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }
                public string LaidOutIn_139_8A { get; set; }
                public string ITRFormUpdatingInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }
                public string UpdatedReturnDuringPeriod { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }

                /// <summary>
                /// ReasonsForUpdatingIncDtls has no null-handling attribute, so a null list follows
                /// the serializer settings. DateofNotice and DIN are omitted when empty.
                /// </summary>
                public class UpdatingIncJson
                {
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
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
                    /// <summary>
                    /// Each reason is wrapped in its own object, so the list serializes as an array
                    /// of objects with a ReasonsForUpdatingIncome key rather than as an array of
                    /// strings.
                    /// </summary>
                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }
                    }
                }

                /// <summary>
                /// UDYear is omitted when null. UnabsorbedDepreciation is always written, and the
                /// nested list of year entries has no null-handling attribute of its own.
                /// </summary>
                public class RetrntoRedCarriedFLJson
                {
                    public string UnabsorbedDepreciation { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UDYearJson UDYear { get; set; }

                    public class UDYearJson
                    {
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }

                        /// <summary>
                        /// ReturnFiledEffectFlg is conditional. The year and ReturnType strings are
                        /// always written.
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
                /// ITRForm is omitted when empty. AcknowledgementNo and OrigRetFiledDate are always
                /// written.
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
            /// Balance-sheet root. TotalAssets and every total in the classes below are plain long
            /// properties, and nothing here adds up the component fields. The value written is
            /// whatever the caller assigned, and unset amounts appear as 0.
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
            /// Each of the four sub-sections is dropped when null. TotEquityAndLiabilities is
            /// always written.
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
            /// MoneyRecvdAgainstShares and TotShareHolderFund are longs and always written, even
            /// when both sub-objects are null and left out.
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
            /// All four amounts are unconditional longs. A long holds values up to
            /// 9,223,372,036,854,775,807, and TotShareCapital is set separately from the three
            /// parts.
            /// </summary>
            public class ShareCapitalJSon
            {
                public long Authorised { get; set; }
                public long IssuedSubsPaidUp { get; set; }
                public long SubscribedNotFullyPaid { get; set; }
                public long TotShareCapital { get; set; }
            }

            /// <summary>
            /// OtherResrvDtls is dropped when null, but OtherResrvTotal is a separate field the
            /// caller sets. Entries of 100 and 250, for example, do not by themselves make the
            /// total 350.
            /// </summary>
            public class ResrNSurpJSon
            {
                public long CapResr { get; set; }
                public long CapRedempResr { get; set; }
                public long SecurPremResr { get; set; }
                public long DebunRedResr { get; set; }
                public long RevResr { get; set; }
                public long ShareOptOSAmount { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }
                public long OtherResrvTotal { get; set; }
                public long PLAccount { get; set; }
                public long TotResrNSurp { get; set; }

                /// <summary>
                /// One named reserve line. Nature and Amount are both always written.
                /// </summary>
                public class OtherResrvDtlsJson
                {
                    public string Nature { get; set; }
                    public long Amount { get; set; }
                }
            }

            /// <summary>
            /// Three longs with no link between them: Total is not derived from PendingLtOneYr and
            /// PendingMtOneYr.
            /// </summary>
            public class ShareAppMoneyAllotJSon
            {
                public long PendingLtOneYr { get; set; }
                public long PendingMtOneYr { get; set; }
                public long Total { get; set; }
            }

            /// <summary>
            /// LongTermBorrowings, OthLongTermLiablities and LongTermProvisions are omitted when
            /// null. NetDefferedTaxLiability and TotalNonCurrLiabilites always appear.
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
            /// BondsDebentures and TermLoans are dropped when null. The seven long amounts that
            /// follow, including TotalLTBorrowings, are always written.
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
                /// All three amounts are always written. Total is assigned independently of
                /// ForeignCurrency and Rupee, so setting the parts leaves it at 0 until it is set.
                /// </summary>
                public long ForeignCurrency { get; set; }
                public long Rupee { get; set; }
                public long Total { get; set; }
            }
        }

    }
}

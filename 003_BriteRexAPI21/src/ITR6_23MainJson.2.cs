/*
 * Declares the classes that Json.NET maps to and from the JSON of a return's general-information
 * block and its balance sheet, as nested property-only types matched to JSON keys by property
 * name. PartA_GEN2For6JSon holds lists and sub-objects for persons, holders, owners, foreign
 * parent companies and the nature of company and business, while PARTA_BSFor6FrmAY13JSon roots a
 * tree from equity, liabilities and assets down to single amounts. Output is trimmed two ways:
 * NullValueHandling.Ignore drops a marked property when it is null, and ShouldSerialize methods,
 * which Json.NET calls before writing the matching property, drop optional strings that are null
 * or empty. Numeric fields have neither rule, so an unset amount is written as zero, and no class
 * computes or checks any total.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_23MainJson
    {
        #region Json Class

        public partial class ITRJSon
        {
            #region Part A_GEN2

            public partial class PartA_GEN2For6JSon
            {
                /// <summary>
                /// Each list below is left out of the output while it is null, but an empty list is
                /// still written as an empty JSON array; on reading, a JSON null leaves the
                /// property unset instead of assigning null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<KeyPersonsJSon> KeyPersons { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ShareHolderInfoJSon> ShareHolderInfo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OwnershipInfoJSon> OwnershipInfo { get; set; }

                /// <summary>
                /// Foreign parent company details come as two separate lists with identical element
                /// shapes, so a change to one element class is not applied to the other.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<FrnCompImmediatePrntCompDtlsJSon> FrnCompImmediatePrntCompDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<FrnCompUltimatePrntCompDtlsJSon> FrnCompUltimatePrntCompDtls { get; set; }
                /// <summary>
                /// Single sub-objects follow the same null rule as the lists: a null NatureOfComp
                /// or NatOfBus produces no key at all rather than a JSON null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatureOfCompJSon NatureOfComp { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatOfBusJson NatOfBus { get; set; }
                /// <summary>
                /// Wraps the business-nature list in its own object, so the JSON nests it one level
                /// deep under NatOfBus instead of holding the array directly.
                /// </summary>
                public class NatOfBusJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }

                    /// <summary>
                    /// One business entry; Code carries no rule of its own, so whether a null Code
                    /// is written depends on the serializer settings, while the two optional
                    /// strings below are dropped when blank.
                    /// </summary>
                    public class NatureOfBusinessJson
                    {
                        public string Code { get; set; }
                        public string TradeName1 { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by its name, ShouldSerialize plus the
                        /// property name, and skips TradeName1 when it returns false; renaming
                        /// either one without the other breaks the pairing without any error.
                        /// </summary>
                        public bool ShouldSerializeTradeName1()
                        {
                            // IsNullOrEmpty covers both null and "", so TradeName1 = "" is omitted
                            // just like null, but a single space " " is not empty and is still
                            // written.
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
                        /// Same pairing rule as TradeName1: an empty or null Description is left
                        /// out of the output, and this method has no effect when reading JSON.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if (string.IsNullOrEmpty(Description)) return false; else return true;
                        }
                    }
                }

                /// <summary>
                /// Carries only an audit date as a string; nothing here parses or checks its
                /// format, so the text is passed through exactly as set.
                /// </summary>
                public class AuditDetails92EJson
                {
                    public string DateOfAudit { get; set; }
                }
                /// <summary>
                /// Auditor and audit-firm details; the firm name, firm registration number and firm
                /// Aadhaar are optional and dropped when blank, while the other strings, AudFrmPAN
                /// included, carry no rule of their own.
                /// </summary>
                public class AuditInfoJSon
                {
                    /// <summary>
                    /// Dates in this class are plain strings, so any format check has to happen
                    /// before the value is set.
                    /// </summary>
                    public string AuditReportFurnishDate { get; set; }
                    public string AuditorName { get; set; }
                    public string AuditorMemNo { get; set; }
                    public string AudFrmName { get; set; }
                    /// <summary>
                    /// An empty firm name is omitted, not written as "", so a reader of the output
                    /// sees no AudFrmName key at all.
                    /// </summary>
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
                    /// <summary>
                    /// Only the Aadhaar of the firm is optional here; AudFrmPAN directly above has
                    /// no such method and is written even when empty.
                    /// </summary>
                    public bool ShouldSerializeAudFrmAadhaar()
                    {
                        if (string.IsNullOrEmpty(AudFrmAadhaar)) return false; else return true;
                    }
                    public string AuditDate { get; set; }
                }
                /// <summary>
                /// Describes which section an audit was under; AnyOtherSection is dropped when
                /// blank, while AuditFlag and DateOfAudit are always handed to the serializer as
                /// set.
                /// </summary>
                public class AuditDetailsJSon
                {
                    public string AuditedSection { get; set; }
                    public string AnyOtherSection { get; set; }
                    /// <summary>
                    /// With AnyOtherSection = "" the key is omitted; with any non-empty text, even
                    /// unrelated to AuditedSection, it is written, since nothing here ties the two
                    /// fields together.
                    /// </summary>
                    public bool ShouldSerializeAnyOtherSection()
                    {
                        if (string.IsNullOrEmpty(AnyOtherSection)) return false; else return true;
                    }
                    public string AuditFlag { get; set; }
                    public string DateOfAudit { get; set; }
                }
                /// <summary>
                /// Audit report details where AuditReportActOthers is optional text beside
                /// AuditReportAct; the two are independent here and no rule links the
                /// OtherITActFlag value to either.
                /// </summary>
                public class AuditReportDetailsJSon
                {
                    public string AuditReportAct { get; set; }
                    public string AuditReportActOthers { get; set; }
                    /// <summary>
                    /// Blank AuditReportActOthers is skipped on output; a value read from JSON is
                    /// kept unchanged whether or not it is blank.
                    /// </summary>
                    public bool ShouldSerializeAuditReportActOthers()
                    {
                        if (string.IsNullOrEmpty(AuditReportActOthers)) return false; else return true;
                    }
                    public string AuditReportSection { get; set; }
                    public string OtherITActFlag { get; set; }
                    public string AuditReportDate { get; set; }
                }

                /// <summary>
                /// A business organisation entry; its address is dropped when null, while type,
                /// name, PAN and date strings carry no rule of their own.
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
                /// Groups the holding-company and subsidiary lists under one flag; each part is
                /// optional on output, the flag when blank and each list when null.
                /// </summary>
                public class HoldingstatusJson
                {
                    public string NatOfCompFlg { get; set; }
                    public bool ShouldSerializeNatOfCompFlg()
                    {
                        if (string.IsNullOrEmpty(NatOfCompFlg)) return false; else return true;
                    }
                    /// <summary>
                    /// This attribute still applies to HoldingCompDetail below despite the blank
                    /// line, because an attribute binds to the next declaration.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public List<HoldingCompDetailJSon> HoldingCompDetail { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SubsidiaryCompDetailJSon> SubsidiaryCompDetail { get; set; }
                    /// <summary>
                    /// Holding company entry that only wraps CompDetails, so the JSON has one extra
                    /// nesting level per list element.
                    /// </summary>
                    public class HoldingCompDetailJSon
                    {

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CompDetailsJSon CompDetails { get; set; }
                        /// <summary>
                        /// CompSharePercent is a double and is always written; an unset share
                        /// appears as 0.0, which a reader cannot tell apart from a real zero
                        /// holding.
                        /// </summary>
                        public class CompDetailsJSon
                        {
                            public string CompName { get; set; }

                            public string CompPAN { get; set; }
                            /// <summary>
                            /// A missing PAN is omitted rather than written empty, so consumers
                            /// must treat the CompPAN key as optional.
                            /// </summary>
                            public bool ShouldSerializeCompPAN()
                            {
                                if (string.IsNullOrEmpty(CompPAN)) return false; else return true;
                            }
                            /// <summary>
                            /// Unlike most address properties in this file, this one has no
                            /// NullValueHandling attribute, so a null address is written as null
                            /// under the default serializer settings.
                            /// </summary>
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                            public double CompSharePercent { get; set; }
                        }

                    }
                    /// <summary>
                    /// Mirrors HoldingCompDetailJSon with a separate class, Compdetails1JSon, of
                    /// the same shape; its CompDetails has no null rule, so a null there is written
                    /// as null under default settings.
                    /// </summary>
                    public class SubsidiaryCompDetailJSon
                    {
                        public Compdetails1JSon CompDetails { get; set; }
                        public class Compdetails1JSon
                        {
                            public string CompName { get; set; }
                            public string CompPAN { get; set; }
                            public bool ShouldSerializeCompPAN()
                            {
                                if (string.IsNullOrEmpty(CompPAN)) return false; else return true;
                            }
                            /// <summary>
                            /// As in CompDetailsJSon, the address here carries no null rule and is
                            /// written as null when unset under default settings.
                            /// </summary>
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                            public double CompSharePercent { get; set; }
                        }

                    }
                }

                /// <summary>
                /// A key person entry; the PAN, Aadhaar and director id are each optional and
                /// dropped independently when blank, so any mix of the three can appear in the
                /// output.
                /// </summary>
                public class KeyPersonsJSon
                {
                    public string PersonName { get; set; }
                    public string Designation { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public string KeyPerPAN { get; set; }
                    /// <summary>
                    /// Returning false for "" as well as null means a cleared text box and an unset
                    /// value both produce no KeyPerPAN key.
                    /// </summary>
                    public bool ShouldSerializeKeyPerPAN()
                    {
                        if (string.IsNullOrEmpty(KeyPerPAN)) return false; else return true;
                    }
                    public string KeyPersnAadhaar { get; set; }
                    public bool ShouldSerializeKeyPersnAadhaar()
                    {
                        if (string.IsNullOrEmpty(KeyPersnAadhaar)) return false; else return true;
                    }
                    /// <summary>
                    /// DirectorIdNo follows the same rule; with all three ids blank the entry still
                    /// carries name, designation and any address.
                    /// </summary>
                    public string DirectorIdNo { get; set; }
                    public bool ShouldSerializeDirectorIdNo()
                    {
                        if (string.IsNullOrEmpty(DirectorIdNo)) return false; else return true;
                    }
                }

                /// <summary>
                /// A shareholder entry: name, optional address, share percentage and optional PAN
                /// and Aadhaar.
                /// </summary>
                public class ShareHolderInfoJSon
                {
                    public string ShareHolderInfoName { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    /// <summary>
                    /// Written as a JSON number on every entry; a value of 25.5 is written as 25.5
                    /// and an unset one as 0.0, and nothing checks that the shares across the list
                    /// add up to 100.
                    /// </summary>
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
                /// Owner entry with the same shape as ShareHolderInfoJSon under different key
                /// names, so JSON written by one cannot be read into the other.
                /// </summary>
                public class OwnershipInfoJSon
                {
                    public string OwnerName { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }
                    public double PercentageOfShare { get; set; }
                    /// <summary>
                    /// PAN and Aadhaar are each dropped separately when blank, the same as for
                    /// shareholders.
                    /// </summary>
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
                /// Immediate foreign parent company; only PAN is optional, while TaxpayerRegNumber
                /// and CountryOfResidence are always handed to the serializer as set.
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
                    /// <summary>
                    /// No ShouldSerialize method exists for this property, so an empty registration
                    /// number is written as "".
                    /// </summary>
                    public string TaxpayerRegNumber { get; set; }
                }

                /// <summary>
                /// Identical in shape to FrnCompImmediatePrntCompDtlsJSon; the two classes keep the
                /// immediate and ultimate parent lists as separate types.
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
                /// Eight independent flag strings with no rules attached; none is dropped when
                /// blank, and nothing here restricts their values or checks them against each
                /// other.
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
                /// Shared address shape used by every address property in this part; PinCode and
                /// ZipCode both exist so that either a numeric pin or a text zip can be carried.
                /// </summary>
                public class AddressDetailWithZipCodeGen2JSon
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// An int is always written, so an address that only uses ZipCode still emits
                    /// PinCode as 0.
                    /// </summary>
                    public int PinCode { get; set; }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// ZipCode is omitted when blank, so an address with only a PinCode produces no
                    /// ZipCode key.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false; else return true;
                    }
                }
                #endregion
            }
            /// <summary>
            /// Root of the balance sheet: two optional sub-trees plus a stored TotalAssets that
            /// nothing here computes from Assets.
            /// </summary>
            public class PARTA_BSFor6FrmAY13JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EquityandliablitiesJSon EquityAndLiablities { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AssetsJSon Assets { get; set; }
                /// <summary>
                /// TotalAssets is always written, 0 when unset, and is not compared with
                /// TotEquityAndLiabilities; any balance check has to be done by the caller.
                /// </summary>
                public long TotalAssets { get; set; }
            }
            /// <summary>
            /// Equity and liabilities side, four optional groups plus their stored total.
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
                /// <summary>
                /// Stored as given: setting the four groups does not update this total.
                /// </summary>
                public long TotEquityAndLiabilities { get; set; }
            }
            /// <summary>
            /// Holds share capital and reserves as optional objects next to two plain amounts;
            /// TotShareHolderFund is not derived from them here.
            /// </summary>
            public class ShareHolderFundJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShareCapitalJSon ShareCapital { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ResrNSurpJSon ResrNSurp { get; set; }

                /// <summary>
                /// Plain long amounts are always written, so an unset value appears as 0 rather
                /// than being omitted.
                /// </summary>
                public long MoneyRecvdAgainstShares { get; set; }
                public long TotShareHolderFund { get; set; }

            }

            /// <summary>
            /// Share capital amounts as whole numbers in a long; TotShareCapital is set
            /// independently of the lines above it.
            /// </summary>
            public class ShareCapitalJSon
            {
                public long Authorised { get; set; }
                public long IssuedSubsPaidUp { get; set; }
                public long SubscribedNotFullyPaid { get; set; }
                /// <summary>
                /// For example, with IssuedSubsPaidUp 500 and SubscribedNotFullyPaid 100 this still
                /// reads 0 until the caller sets it.
                /// </summary>
                public long TotShareCapital { get; set; }

            }
            /// <summary>
            /// Reserves and surplus; named reserve lines plus a free list of other reserves, each
            /// with its own stored total.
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
                /// The list is dropped when null; OtherResrvTotal below is not summed from it, so
                /// entries of 40 and 60 leave it at 0 unless the caller sets 100.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }
                /// <summary>
                /// One other-reserve row: free text for its nature and a whole-number amount.
                /// </summary>
                public class OtherResrvDtlsJson
                {
                    public string Nature { get; set; }
                    public long Amount { get; set; }
                }

                /// <summary>
                /// Stored total for the OtherResrvDtls list, set separately from the list contents.
                /// </summary>
                public long OtherResrvTotal { get; set; }
                public long PLAccount { get; set; }
                public long TotResrNSurp { get; set; }
            }
            /// <summary>
            /// Share application money split by whether it has been pending for less or more than
            /// one year, with a Total that the class does not compute.
            /// </summary>
            public class ShareAppMoneyAllotJSon
            {
                public long PendingLtOneYr { get; set; }
                public long PendingMtOneYr { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Non-current liabilities: three optional sub-groups and two always-written amounts.
            /// </summary>
            public class NonCurrLiabilitiesJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermBorrowingsJSon LongTermBorrowings { get; set; }
                /// <summary>
                /// A long, so it is written even when no deferred tax applies, as 0.
                /// </summary>
                public long NetDefferedTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthLongTermLiablitiesJSon OthLongTermLiablities { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermProvisionsJSon LongTermProvisions { get; set; }
                public long TotalNonCurrLiabilites { get; set; }
            }
            /// <summary>
            /// Long-term borrowings; BondsDebentures and TermLoans are dropped when null, all
            /// amount fields are always written.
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
            public class BondsDebenturesJSon
            {
                public long ForeignCurrency { get; set; }
                public long Rupee { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Term loans split into foreign currency and rupee loans, with TotalTermLoans stored
            /// separately.
            /// </summary>
            public class TermLoansJSon
            {
                public long ForeignCurrency { get; set; }
                /// <summary>
                /// This nested object carries no null rule, so a null RupeeLoans is written as null
                /// under the default serializer settings, unlike its sibling objects.
                /// </summary>
                public RupeeLoansJSon RupeeLoans { get; set; }
                public long TotalTermLoans { get; set; }
            }
            /// <summary>
            /// Rupee loans split by lender type, with a Total that is not summed here.
            /// </summary>
            public class RupeeLoansJSon
            {
                public long FromBanks { get; set; }
                public long FromOthers { get; set; }
                public long Total { get; set; }
            }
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
            /// Current liabilities: four optional sub-groups, each dropped when null, plus a stored
            /// total.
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
                /// <summary>
                /// Not derived from the four groups; it reads 0 unless set.
                /// </summary>
                public long TotCurrLiabilitiesProvision { get; set; }
            }
            /// <summary>
            /// Short-term borrowings, with loans repayable on demand as an optional nested object.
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
            /// Loans repayable on demand split by source, plus a stored total.
            /// </summary>
            public class LoansRepaybleOnDemandJSon
            {
                public long FromBanks { get; set; }
                public long FrmNonBanking { get; set; }
                public long OthFinanceInst { get; set; }
                public long Others { get; set; }
                public long TotLoansRepaybleOnDemand { get; set; }
            }
            /// <summary>
            /// Trade payables split by whether outstanding for more than one year, plus a stored
            /// total.
            /// </summary>
            public class TradePayablesJSon
            {
                public long OSMoreThanOneYr { get; set; }
                public long Others { get; set; }
                public long TotalTradePayables { get; set; }
            }
            /// <summary>
            /// Eleven separate amounts for other current liabilities; TotOthCurrLiabilities is not
            /// computed from the ten lines above it.
            /// </summary>
            public class OthCurrLiabilitiesJSon
            {
                public long CurrMatOnLTDebt { get; set; }
                public long CurrMatFinanceOblg { get; set; }
                public long AccrInterestNotDue { get; set; }
                public long AccrInterest { get; set; }
                public long IncRecvdAdvance { get; set; }
                public long UnpaidDividend { get; set; }
                public long AppMonyRecvdAllotSecurities { get; set; }
                public long UnpaidMatDeposits { get; set; }
                public long UnpaidMatureDebenture { get; set; }
                public long OthPayables { get; set; }
                public long TotOthCurrLiabilities { get; set; }
            }
            /// <summary>
            /// Short-term provisions by kind, with TotShortTermProvisions stored separately.
            /// </summary>
            public class ShortTermProvJSon
            {
                public long EmpBenefitProv { get; set; }
                public long ITProvision { get; set; }
                public long ProposedDividend { get; set; }
                public long TaxOnDividend { get; set; }
                public long OthProvision { get; set; }
                public long TotShortTermProvisions { get; set; }
            }
            /// <summary>
            /// Asset side of the balance sheet; holds no total of its own, which is carried by
            /// TotalAssets on the root.
            /// </summary>
            public class AssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NonCurrAssetsJSon NonCurrAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentAssetsJSon CurrentAssets { get; set; }
            }
            /// <summary>
            /// Non-current assets: optional fixed assets, investments, loans and other assets, with
            /// a stored total.
            /// </summary>
            public class NonCurrAssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public FixedAssetJSon FixedAsset { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NonCurrInvstmntsJSon NonCurrInvstmnts { get; set; }
                public long NetDeferredTaxAssets { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTrmLoanAdvJSon LongTrmLoanAdv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthNonCurrAssetsJSon OthNonCurrAssets { get; set; }
                public long TotNonCurrAssets { get; set; }
            }
            /// <summary>
            /// Fixed assets split into tangible and intangible blocks, plus capital work in
            /// progress and intangibles under development.
            /// </summary>
            public class FixedAssetJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TangibleJSon Tangible { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InTangibleJSon InTangible { get; set; }
                public long CapWrkProg { get; set; }
                public long IntangibleAssetUnDev { get; set; }
                public long TotFixedAsset { get; set; }
            }
            /// <summary>
            /// Tangible block amounts; NetBlock is stored, so GrossBlock 1000, Depreciation 200 and
            /// ImpairmentLosses 50 leave NetBlock at 0 unless the caller sets 750.
            /// </summary>
            public class TangibleJSon
            {
                public long GrossBlock { get; set; }
                public long Depreciation { get; set; }
                public long ImpairmentLosses { get; set; }
                public long NetBlock { get; set; }
            }
            /// <summary>
            /// Same shape as TangibleJSon with Amortization in place of Depreciation; NetBlock is
            /// again only what the caller sets.
            /// </summary>
            public class InTangibleJSon
            {
                public long GrossBlock { get; set; }
                public long Amortization { get; set; }
                public long ImpairmentLosses { get; set; }
                public long NetBlock { get; set; }
            }
            public partial class NonCurrInvstmntsJSon
            {
                /// <summary>
                /// Investment amounts are always written as whole numbers, 0 when unset.
                /// </summary>
                public long InvInProperty { get; set; }
                /// <summary>
                /// Equity instruments sit in a nested object that is dropped when null, unlike the
                /// plain amounts around it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EquityInstrumentsJSon EquityInstruments { get; set; }
                public long PreferenceShares { get; set; }
                public long GovtOrTrustSecurities { get; set; }
                public long DebenturesOrBonds { get; set; }
            }
            #endregion
        }
    }
}

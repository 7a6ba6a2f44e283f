/*
 * Defines a tree of plain data classes that Newtonsoft.Json turns into a nested JSON document and
 * reads back from one. The serializer walks the tree by reflection and writes each public property
 * as a key with the property's own name, unless the serializer settings choose another naming. Two
 * mechanisms decide what reaches the output: the NullValueHandling.Ignore attribute drops a
 * property whose value is null, and the ShouldSerialize methods drop strings that are null or
 * empty. Numeric fields are value types, so they are always written, as 0 when never set. No total
 * in the balance-sheet part is computed from its parts here.
 */
using System.Collections.Generic;
using System.Web.Script.Serialization;
using System.Dynamic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
   public partial class ITR6U_22MainJson
    {
        #region ITR Main Json

        public partial class ITRJSon
        {
            public partial class PartA_GEN2For6JSon
            {
                /// <summary>
                /// A null list is left out of the output entirely. An empty list is not null, so it
                /// is still written as []. The same holds for every list property marked this way
                /// below.
                /// </summary>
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
                /// A null object is omitted. A set object is written with all of its string flags,
                /// and under default settings any flag left unset appears as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatureOfCompJSon NatureOfComp { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatOfBusJson NatOfBus { get; set; }

                /// <summary>
                /// Wraps the list in an object, so the output nests as NatOfBus, then
                /// NatureOfBusiness, then the array, rather than NatOfBus holding the array
                /// directly.
                /// </summary>
                public class NatOfBusJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }
                    public class NatureOfBusinessJson
                    {
                        /// <summary>
                        /// Code has no ShouldSerialize method, so it is written even when null or
                        /// empty, unlike the two strings below.
                        /// </summary>
                        public string Code { get; set; }

                        public string TradeName1 { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by name, ShouldSerialize followed by the
                        /// property name, and calls it before writing TradeName1. Returning false
                        /// leaves the key out. Renaming the property without renaming the method
                        /// silently ends that pairing.
                        /// </summary>
                        public bool ShouldSerializeTradeName1() { if (string.IsNullOrEmpty(TradeName1)) { return false; } else { return true; } }
                        public string Description { get; set; }
                        /// <summary>
                        /// Same rule for Description. string.IsNullOrEmpty does not treat a
                        /// whitespace-only value as empty, so such a value is still written.
                        /// </summary>
                        public bool ShouldSerializeDescription() { if (string.IsNullOrEmpty(Description)) return false; else return true; }
                    }
                }
                /// <summary>
                /// Holds the date as a string, and no format is checked or converted here, so the
                /// text is written exactly as set.
                /// </summary>
                public class AuditDetails92EJson
                {
                    public string DateOfAudit { get; set; }
                }
                /// <summary>
                /// The auditor name, membership number, firm PAN and both dates are always written.
                /// The firm name, firm registration number and firm Aadhaar are dropped when null
                /// or empty.
                /// </summary>
                public class AuditInfoJSon
                {
                    public string AuditReportFurnishDate { get; set; }

                    public string AuditorName { get; set; }

                    public string AuditorMemNo { get; set; }

                    public string AudFrmName { get; set; }
                    public bool ShouldSerializeAudFrmName() { if (string.IsNullOrEmpty(AudFrmName)) return false; else return true; }
                    public string AudFrmRegNo { get; set; }
                    public bool ShouldSerializeAudFrmRegNo() { if (string.IsNullOrEmpty(AudFrmRegNo)) return false; else return true; }

                    public string AudFrmPAN { get; set; }

                    public string AudFrmAadhaar { get; set; }
                    public bool ShouldSerializeAudFrmAadhaar() { if (string.IsNullOrEmpty(AudFrmAadhaar)) return false; else return true; }

                    public string AuditDate { get; set; }
                }

                /// <summary>
                /// Only AnyOtherSection can be left out of the output. AuditedSection, AuditFlag
                /// and DateOfAudit are written even when null.
                /// </summary>
                public class AuditDetailsJSon
                {
                    public string AuditedSection { get; set; }

                    public string AnyOtherSection { get; set; }
                    public bool ShouldSerializeAnyOtherSection() { if (string.IsNullOrEmpty(AnyOtherSection)) return false; else return true; }

                    public string AuditFlag { get; set; }

                    public string DateOfAudit { get; set; }
                }

                /// <summary>
                /// AuditReportActOthers is the only optional key here. The act, section, flag and
                /// date strings are always emitted.
                /// </summary>
                public class AuditReportDetailsJSon
                {
                    public string AuditReportAct { get; set; }

                    public string AuditReportActOthers { get; set; }
                    public bool ShouldSerializeAuditReportActOthers() { if (string.IsNullOrEmpty(AuditReportActOthers)) return false; else return true; }

                    public string AuditReportSection { get; set; }

                    public string OtherITActFlag { get; set; }

                    public string AuditReportDate { get; set; }
                }

                /// <summary>
                /// The address is omitted when null, while the four strings are always written,
                /// null or not.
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
                /// A flag string plus two optional lists. Each list element wraps its company data
                /// in a CompDetails object rather than holding the fields directly.
                /// </summary>
                public class HoldingstatusJson
                {
                    public string NatOfCompFlg { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<HoldingCompDetailJSon> HoldingCompDetail { get; set; }
                    public class HoldingCompDetailJSon
                    {
                        /// <summary>
                        /// Because a null value is ignored here, an element with no details
                        /// serializes as {}.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CompDetailsJSon CompDetails { get; set; }
                        public class CompDetailsJSon
                        {
                            public string CompName { get; set; }

                            public string CompPAN { get; set; }
                            public bool ShouldSerializeCompPAN() { if (string.IsNullOrEmpty(CompPAN)) return false; else return true; }

                            /// <summary>
                            /// This address has no null-ignore attribute, so a null address is
                            /// written as null, whereas KeyPersonsJSon and BusOrganisationJSon omit
                            /// theirs.
                            /// </summary>
                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }

                            /// <summary>
                            /// This is a double, so an unset share is written as 0 and fractional
                            /// values such as 12.5 keep their decimals. Nothing here checks a 0 to
                            /// 100 range.
                            /// </summary>
                            public double CompSharePercent { get; set; }
                        }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SubsidiaryCompDetailJSon> SubsidiaryCompDetail { get; set; }
                    public class SubsidiaryCompDetailJSon
                    {
                        /// <summary>
                        /// Unlike HoldingCompDetailJSon.CompDetails, this property has no
                        /// null-ignore attribute. Under default settings, an element with null
                        /// details is written as {"CompDetails":null}.
                        /// </summary>
                        public Compdetails1JSon CompDetails { get; set; }
                        /// <summary>
                        /// Has the same members as CompDetailsJSon but is a separate type, so a
                        /// change to one does not carry over to the other.
                        /// </summary>
                        public class Compdetails1JSon
                        {
                            public string CompName { get; set; }

                            public string CompPAN { get; set; }
                            public bool ShouldSerializeCompPAN() { if (string.IsNullOrEmpty(CompPAN)) return false; else return true; }

                            public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }

                            public double CompSharePercent { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Name and designation are always written. PAN, Aadhaar and director id each
                /// appear only when non-empty. A person given only a name and a designation
                /// therefore serializes with just those two keys, plus the address if one is set.
                /// </summary>
                public class KeyPersonsJSon
                {
                    public string PersonName { get; set; }

                    public string Designation { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }

                    public string KeyPerPAN { get; set; }
                    public bool ShouldSerializeKeyPerPAN() { if (string.IsNullOrEmpty(KeyPerPAN)) return false; else return true; }
                    public string KeyPersnAadhaar { get; set; }
                    public bool ShouldSerializeKeyPersnAadhaar() { if (string.IsNullOrEmpty(KeyPersnAadhaar)) return false; else return true; }

                    public string DirectorIdNo { get; set; }
                    public bool ShouldSerializeDirectorIdNo() { if (string.IsNullOrEmpty(DirectorIdNo)) return false; else return true; }


                }

                /// <summary>
                /// PercentageOfShare is always written, as 0 if never set, while the PAN and
                /// Aadhaar keys are dropped when null or empty.
                /// </summary>
                public class ShareHolderInfoJSon
                {
                    public string ShareHolderInfoName { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }

                    public double PercentageOfShare { get; set; }

                    public string ShareHolderPAN { get; set; }
                    public bool ShouldSerializeShareHolderPAN() { if (string.IsNullOrEmpty(ShareHolderPAN)) return false; else return true; }

                    public string ShareHolderAadhaar { get; set; }
                    public bool ShouldSerializeShareHolderAadhaar() { if (string.IsNullOrEmpty(ShareHolderAadhaar)) return false; else return true; }
                }

                /// <summary>
                /// Follows the same output rules as ShareHolderInfoJSon but with its own property
                /// names, so the JSON keys differ, for example OwnerPAN instead of ShareHolderPAN.
                /// </summary>
                public class OwnershipInfoJSon
                {
                    public string OwnerName { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }

                    public double PercentageOfShare { get; set; }

                    public string OwnerPAN { get; set; }
                    public bool ShouldSerializeOwnerPAN() { if (string.IsNullOrEmpty(OwnerPAN)) return false; else return true; }

                    public string OwnerAadhaar { get; set; }
                    public bool ShouldSerializeOwnerAadhaar() { if (string.IsNullOrEmpty(OwnerAadhaar)) return false; else return true; }
                }

                /// <summary>
                /// Name, country of residence and registration number are always written. Only PAN
                /// is optional, and the address is omitted when null.
                /// </summary>
                public class FrnCompImmediatePrntCompDtlsJSon
                {
                    public string Name { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }

                    public string CountryOfResidence { get; set; }

                    public string PAN { get; set; }
                    public bool ShouldSerializePAN() { if (string.IsNullOrEmpty(PAN)) return false; else return true; }

                    public string TaxpayerRegNumber { get; set; }


                }

                /// <summary>
                /// Same members and output rules as FrnCompImmediatePrntCompDtlsJSon, so both
                /// serialize to the same key layout under different parent keys.
                /// </summary>
                public class FrnCompUltimatePrntCompDtlsJSon
                {
                    public string Name { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeGen2JSon AddressDetailWithZipCode { get; set; }

                    public string CountryOfResidence { get; set; }

                    public string PAN { get; set; }
                    public bool ShouldSerializePAN() { if (string.IsNullOrEmpty(PAN)) return false; else return true; }

                    public string TaxpayerRegNumber { get; set; }


                }

                /// <summary>
                /// Each flag is a string, not a bool, so the output carries whatever text the
                /// caller sets. An unset flag is written as null rather than omitted.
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
                /// Every address property in this part uses this type, so changing its members
                /// changes the address shape in all of them at once.
                /// </summary>
                public class AddressDetailWithZipCodeGen2JSon
                {
                    public string AddrDetail { get; set; }

                    public string CityOrTownOrDistrict { get; set; }

                    public string StateCode { get; set; }

                    public string CountryCode { get; set; }

                    /// <summary>
                    /// PinCode is an int, so it is always written, and an address that sets only
                    /// ZipCode still emits PinCode 0. An int cannot keep leading zeros.
                    /// </summary>
                    public int PinCode { get; set; }

                    public string ZipCode { get; set; }
                    /// <summary>
                    /// ZipCode, in contrast, is dropped when null or empty. An address with PinCode
                    /// 123456 and no ZipCode therefore has five keys instead of six.
                    /// </summary>
                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                }

            }

            /// <summary>
            /// Top of the balance-sheet tree: equity and liabilities under one key, assets under
            /// the other. Both sections are dropped when null.
            /// </summary>
            public class PARTA_BSFor6FrmAY13JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EquityandliablitiesJSon EquityAndLiablities { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AssetsJSon Assets { get; set; }

                /// <summary>
                /// Stored as given: it is neither computed from Assets nor compared with
                /// TotEquityAndLiabilities. It is written as 0 when unset, even if Assets is filled
                /// in.
                /// </summary>
                public long TotalAssets { get; set; }
            }

            /// <summary>
            /// Four optional sections, each omitted when null, plus a total that is always written.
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
                /// Not derived from the sections. If their totals are 100, 0, 50 and 30 and this is
                /// never assigned, the output still shows 0, not 180.
                /// </summary>
                public long TotEquityAndLiabilities { get; set; }
            }

            /// <summary>
            /// MoneyRecvdAgainstShares is a flat amount, unlike the two nested sections above it.
            /// TotShareHolderFund is stored, not summed.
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
            /// Amounts are long, so only whole units fit, and fractions have to be rounded before
            /// they are stored. TotShareCapital is whatever the caller sets.
            /// </summary>
            public class ShareCapitalJSon
            {
                public long Authorised { get; set; }

                public long IssuedSubsPaidUp { get; set; }

                public long SubscribedNotFullyPaid { get; set; }

                public long TotShareCapital { get; set; }
            }

            public class ResrNSurpJSon
            {
                public long CapResr { get; set; }

                public long CapRedempResr { get; set; }

                public long SecurPremResr { get; set; }

                public long DebunRedResr { get; set; }

                public long RevResr { get; set; }

                public long ShareOptOSAmount { get; set; }

                /// <summary>
                /// Each entry pairs a free-text nature with an amount. OtherResrvTotal below is not
                /// recomputed from this list, so adding an entry without updating that total leaves
                /// the two out of agreement.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherResrvDtlsJson> OtherResrvDtls { get; set; }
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
            /// Two pending amounts and a stored Total. All three are always written, as 0 when
            /// unset.
            /// </summary>
            public class ShareAppMoneyAllotJSon
            {
                public long PendingLtOneYr { get; set; }

                public long PendingMtOneYr { get; set; }

                public long Total { get; set; }
            }

            /// <summary>
            /// The three sub-objects are omitted when null, while NetDefferedTaxLiability and
            /// TotalNonCurrLiabilites are always written. JSON keys follow the property spellings
            /// exactly, so correcting a spelling changes the key the consumer sees.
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
            /// Two nested breakdowns, omitted when null, followed by flat amounts.
            /// TotalLTBorrowings is stored, not summed.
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
            /// RupeeLoans has no null-ignore attribute, so under default settings a TermLoans
            /// object without it writes "RupeeLoans": null.
            /// </summary>
            public class TermLoansJSon
            {
                public long ForeignCurrency { get; set; }

                public RupeeLoansJSon RupeeLoans { get; set; }

                public long TotalTermLoans { get; set; }
            }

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
            /// Same pattern as NonCurrLiabilitiesJSon: four optional sections and an always-written
            /// total that the caller maintains.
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
            /// Four sources and their stored total. With FromBanks 500 and Others 200, and the
            /// total left unset, the output carries a total of 0.
            /// </summary>
            public class LoansRepaybleOnDemandJSon
            {
                public long FromBanks { get; set; }

                public long FrmNonBanking { get; set; }

                public long OthFinanceInst { get; set; }

                public long Others { get; set; }

                public long TotLoansRepaybleOnDemand { get; set; }
            }

            public class TradePayablesJSon
            {
                public long OSMoreThanOneYr { get; set; }

                public long Others { get; set; }

                public long TotalTradePayables { get; set; }
            }

            /// <summary>
            /// Ten separate amounts and their total. Each is a long and appears in the output
            /// whether set or not.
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
            /// Holds no total of its own. The balance-sheet figure is kept on
            /// PARTA_BSFor6FrmAY13JSon.TotalAssets.
            /// </summary>
            public class AssetsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NonCurrAssetsJSon NonCurrAssets { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrentAssetsJSon CurrentAssets { get; set; }
            }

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
            /// Tangible and InTangible are optional objects. CapWrkProg, IntangibleAssetUnDev and
            /// TotFixedAsset are always written.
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
            /// NetBlock is not derived. With GrossBlock 1000, Depreciation 200 and ImpairmentLosses
            /// 50, NetBlock stays whatever the caller set rather than becoming 750.
            /// </summary>
            public class TangibleJSon
            {
                public long GrossBlock { get; set; }

                public long Depreciation { get; set; }

                public long ImpairmentLosses { get; set; }

                public long NetBlock { get; set; }
            }

            /// <summary>
            /// Same layout and rule as TangibleJSon, with Amortization in place of Depreciation.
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
                /// All five amounts here are longs and are always written, 0 when unset.
                /// </summary>
                public long InvInProperty { get; set; }

                /// <summary>
                /// Omitted when null, so the key only appears once the caller assigns an object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EquityInstrumentsJSon EquityInstruments { get; set; }

                public long PreferenceShares { get; set; }

                public long GovtOrTrustSecurities { get; set; }

                public long DebenturesOrBonds { get; set; }

                public long MutualFunds { get; set; }
            }

          
        }

        #endregion
    }
}

/*
 * Plain data classes that Json.NET serializes to and from one nested JSON document. Each nested
 * class becomes a JSON object under the property that holds it, and each property name is written
 * unchanged as its key. No member computes, checks or links values: totals such as TotFundSrc or
 * NetCurrAsset are ordinary settable numbers that the caller must fill to match their parts.
 * Json.NET is steered in two ways. ShouldSerializeX methods drop an identifier, address or
 * business text field when it is empty (or, for PinCode, zero), and NullValueHandling.Ignore drops
 * certain lists when they are null. Every other property is written even when unset, so under
 * default settings longs and doubles appear as 0 and strings and objects as null.
 */
using System;
using System.Collections.Generic;

using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PartA_GEN2Json
                {
                    public partial class AuditReportDetailsJson
                    {
                        /// <summary>
                        /// Kept as a string, so no date format is parsed or checked here; whatever
                        /// text is set is written as it is, and null is written as null.
                        /// </summary>
                        public string AuditReportDate { get; set; }
                    }
                    /// <summary>
                    /// Wraps a single list, so the JSON has an object holding a PrevYrMemPartDtls
                    /// array; with no attribute or ShouldSerialize method, a null list is written
                    /// as null and an empty one as [].
                    /// </summary>
                    public class PrevYrMemPartJson
                    {
                        public List<PrevYrMemPartDtlsJson> PrevYrMemPartDtls { get; set; }
                    }
                    /// <summary>
                    /// One array element; SharePercentage is a double, so a whole value such as 25
                    /// is written by Json.NET as 25.0, while the string members are passed through
                    /// untouched.
                    /// </summary>
                    public class PrevYrMemPartDtlsJson
                    {
                        public string PartnerName { get; set; }
                        /// <summary>
                        /// AdmRet and AdmRetDate are free strings with no allowed values or format
                        /// enforced here.
                        /// </summary>
                        public string AdmRet { get; set; }
                        public string AdmRetDate { get; set; }
                        public double SharePercentage { get; set; }
                    }
                    /// <summary>
                    /// One partner or member entry. Its four identifier properties each have a
                    /// ShouldSerialize method, so an entry carries only the identifiers that were
                    /// filled in. The flag, name, status and numeric fields have none and are
                    /// written even when 0 or null.
                    /// </summary>
                    public class PartnerOrMemberInfoJson
                    {
                        /// <summary>
                        /// Flag kept as a string; nothing restricts it to particular values, so any
                        /// text set is serialized unchanged.
                        /// </summary>
                        public string PartnerForeignCompFlg { get; set; }
                        public double PercentageOfShareForeignComp { get; set; }
                        public string TotIncFrmMemberOfAop { get; set; }
                        public string PartnerOrMemberName { get; set; }
                        /// <summary>
                        /// Nested address object; nothing suppresses it, so it is written as null
                        /// when unset under default settings.
                        /// </summary>
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        public double SharePercentage { get; set; }

                        public string PAN { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by name (ShouldSerialize plus the property
                        /// name) and calls it before writing PAN; returning false omits the key.
                        /// Null and "" both drop it, while any other text, even whitespace, is
                        /// written. Reading JSON does not consult this method, so a PAN key in the
                        /// input is still read.
                        /// </summary>
                        public bool ShouldSerializePAN()
                        {
                            if (String.IsNullOrEmpty(this.PAN))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarCardNo { get; set; }
                        /// <summary>
                        /// Follows the same null-or-empty rule; if both this and AadhaarEnrolmentId
                        /// are set, both keys are written, since nothing here makes them exclusive.
                        /// </summary>
                        public bool ShouldSerializeAadhaarCardNo()
                        {
                            if (String.IsNullOrEmpty(this.AadhaarCardNo))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarEnrolmentId { get; set; }
                        /// <summary>
                        /// Decided independently of AadhaarCardNo: only this property's own value
                        /// is tested.
                        /// </summary>
                        public bool ShouldSerializeAadhaarEnrolmentId()
                        {
                            if (String.IsNullOrEmpty(this.AadhaarEnrolmentId))
                                return false;
                            else
                                return true;
                        }
                        public string LLPIdentificationNo { get; set; }
                        /// <summary>
                        /// The pairing with LLPIdentificationNo is purely by name; renaming the
                        /// method without the property, or the reverse, breaks the match, and the
                        /// key is then written even when empty.
                        /// </summary>
                        public bool ShouldSerializeLLPIdentificationNo()
                        {
                            if (String.IsNullOrEmpty(this.LLPIdentificationNo))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Free-text string with no check; unlike the identifiers above, it is
                        /// written as null when unset.
                        /// </summary>
                        public string Status { get; set; }
                        /// <summary>
                        /// RemunerationPaid is a long while RateOfInterest is a double; both are
                        /// written as 0 when unset, so an absent value and a real zero look the
                        /// same in the output.
                        /// </summary>
                        public long RemunerationPaid { get; set; }
                        public double RateOfInterest { get; set; }

                        /// <summary>
                        /// Nested inside PartnerOrMemberInfoJson, so other code names it through
                        /// that class. PinCode and ZipCode are each conditional, so an address can
                        /// carry either, both or neither key depending on what is set.
                        /// </summary>
                        public class AddressDetailWithZipCodeJson
                        {
                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            public long PinCode { get; set; }
                            /// <summary>
                            /// Tests the number rather than a string: 0, the default for an unset
                            /// long, omits PinCode, while any non-zero value, including a negative
                            /// one, is written. Example: PinCode = 0 with ZipCode = "12345" writes
                            /// only ZipCode.
                            /// </summary>
                            public bool ShouldSerializePinCode()
                            {
                                if (this.PinCode != 0)
                                    return true;
                                else
                                    return false;
                            }

                            public string ZipCode { get; set; }
                            /// <summary>
                            /// Null or empty ZipCode is omitted; a non-empty ZipCode is written
                            /// even when PinCode is also non-zero, so both keys can appear
                            /// together.
                            /// </summary>
                            public bool ShouldSerializeZipCode()
                            {
                                if (String.IsNullOrEmpty(this.ZipCode))
                                    return false;
                                else
                                    return true;
                            }

                        }
                    }
                    /// <summary>
                    /// Seven independent string flags with no defaults or validation; each unset
                    /// flag is written as null under default settings.
                    /// </summary>
                    public class PvtDiscretioneryTrustJson
                    {
                        public string PvtDiscTrustShareFlg { get; set; }
                        public string PvtDiscTrustBusIncFlg { get; set; }
                        public string PvtDiscTrustWillFlg { get; set; }
                        public string PvtDiscTrustBasicFlg { get; set; }
                        public string PvtDiscTrustReceivableFlg { get; set; }
                        public string PvtDiscTrustRelativesFlg { get; set; }
                        public string PvtDiscTrustBusProfFlg { get; set; }
                    }
                    /// <summary>
                    /// Holds one list of entries; a null list is written as null and an empty list
                    /// as [].
                    /// </summary>
                    public class NatOfBusJson
                    {
                        public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }
                        /// <summary>
                        /// Code is written even when null, while TradeName1 and Description are
                        /// dropped when null or empty through their ShouldSerialize methods.
                        /// </summary>
                        public class NatureOfBusinessJson
                        {
                            public string Code { get; set; }
                            public string TradeName1 { get; set; }
                            /// <summary>
                            /// Whitespace-only TradeName1 is not empty by this test, so it counts
                            /// as set and is written.
                            /// </summary>
                            public bool ShouldSerializeTradeName1()
                            {
                                if (String.IsNullOrEmpty(this.TradeName1))
                                    return false;
                                else
                                    return true;
                            }
                            public string Description { get; set; }
                            /// <summary>
                            /// Same test for Description; it does not depend on whether TradeName1
                            /// was written.
                            /// </summary>
                            public bool ShouldSerializeDescription()
                            {
                                if (String.IsNullOrEmpty(this.Description))
                                    return false;
                                else
                                    return true;
                            }
                        }
                    }
                }
                /// <summary>
                /// Three sibling objects: FundSrc and FundApply with nested breakdowns, and
                /// NoBooksOfAccBS with four flat amounts. Any left null is written as null, so a
                /// caller filling only one section still emits the others as null keys.
                /// </summary>
                public class PARTA_BSJson
                {
                    public FundSrcJson FundSrc { get; set; }
                    public FundApplyJson FundApply { get; set; }
                    public NoBooksOfAccBSJson NoBooksOfAccBS { get; set; }
                    /// <summary>
                    /// Every amount is a long, so values are whole numbers. TotFundSrc is stored,
                    /// not summed from the sections beside it, so changing a part without updating
                    /// it leaves the two out of step.
                    /// </summary>
                    public class FundSrcJson
                    {
                        public PartnerOrMemberFundJson PartnerOrMemberFund { get; set; }
                        public LoanFundsJson LoanFunds { get; set; }
                        public long DeferredTax { get; set; }
                        public AdvancesJson Advances { get; set; }
                        public long TotFundSrc { get; set; }
                        /// <summary>
                        /// Holds the capital amount and a nested reserves object; the total beside
                        /// them is whatever the caller assigns.
                        /// </summary>
                        public class PartnerOrMemberFundJson
                        {
                            public long PartnerOrMemberCap { get; set; }
                            public ResrNSurpJson ResrNSurp { get; set; }

                            public long TotPartnerOrMemberFund { get; set; }
                            /// <summary>
                            /// Five component amounts plus TotResrNSurp. A long holds negative
                            /// values too, and nothing here rejects them.
                            /// </summary>
                            public class ResrNSurpJson
                            {
                                public long RevResr { get; set; }
                                public long CapResr { get; set; }
                                public long StatResr { get; set; }
                                public long OthResr { get; set; }
                                public long CreditBalOfPLAccount { get; set; }
                                public long TotResrNSurp { get; set; }
                            }
                        }
                        /// <summary>
                        /// Secured and unsecured loans use separate nested classes that both have a
                        /// RupeeLoan property, so SecrLoanJson.RupeeLoanJson and
                        /// UnsecrLoanJson.RupeeLoanJson are distinct types, and an instance of one
                        /// cannot be assigned to the other.
                        /// </summary>
                        public class LoanFundsJson
                        {
                            public SecrLoanJson SecrLoan { get; set; }
                            public UnsecrLoanJson UnsecrLoan { get; set; }
                            public long TotLoanFund { get; set; }
                            public class SecrLoanJson
                            {
                                /// <summary>
                                /// Named ForeignCurrLoan here but ForeignCurrencyLoans in
                                /// UnsecrLoanJson; since property names are the keys, the two
                                /// sections write differently named keys.
                                /// </summary>
                                public long ForeignCurrLoan { get; set; }
                                public RupeeLoanJson RupeeLoan { get; set; }
                                public long TotSecrLoan { get; set; }
                                /// <summary>
                                /// This RupeeLoanJson has three members; the unsecured one below
                                /// adds FrmPersonSpcfdUs40A2b.
                                /// </summary>
                                public class RupeeLoanJson
                                {
                                    public long FrmBank { get; set; }
                                    public long FrmOthrs { get; set; }
                                    public long TotRupeeLoan { get; set; }
                                }

                            }
                            public class UnsecrLoanJson
                            {
                                public long ForeignCurrencyLoans { get; set; }
                                public RupeeLoanJson RupeeLoan { get; set; }
                                public long TotUnSecrLoan { get; set; }
                                /// <summary>
                                /// Same names as the secured RupeeLoanJson for FrmBank, FrmOthrs
                                /// and TotRupeeLoan, plus FrmPersonSpcfdUs40A2b.
                                /// </summary>
                                public class RupeeLoanJson
                                {
                                    public long FrmBank { get; set; }
                                    public long FrmPersonSpcfdUs40A2b { get; set; }
                                    public long FrmOthrs { get; set; }
                                    public long TotRupeeLoan { get; set; }
                                }
                            }
                        }
                        /// <summary>
                        /// TotalAdvances is assigned by the caller, not computed: after setting
                        /// FrmPersonSpcfdUs40A2b = 100 and FrmOthers = 50, it stays 0 until set.
                        /// </summary>
                        public class AdvancesJson
                        {
                            public long FrmPersonSpcfdUs40A2b { get; set; }
                            public long FrmOthers { get; set; }
                            public long TotalAdvances { get; set; }
                        }
                    }
                    /// <summary>
                    /// Four nested sections and a stored TotFundApply; nothing here compares it
                    /// with FundSrc.TotFundSrc.
                    /// </summary>
                    public class FundApplyJson
                    {
                        public FixedAssetJson FixedAsset { get; set; }
                        public InvestmentsJson Investments { get; set; }
                        public CurrAssetLoanAdvJson CurrAssetLoanAdv { get; set; }
                        public MiscAdjustJson MiscAdjust { get; set; }
                        public long TotFundApply { get; set; }
                        /// <summary>
                        /// Three amounts and their stored total; TotMiscAdjust does not change when
                        /// the others do.
                        /// </summary>
                        public class MiscAdjustJson
                        {
                            public long MiscExpndr { get; set; }
                            public long DefTaxAsset { get; set; }
                            public long AccumultedLosses { get; set; }
                            public long TotMiscAdjust { get; set; }
                        }
                        /// <summary>
                        /// Holds current assets and loans with their total, then liabilities and
                        /// provisions, then NetCurrAsset. All are independent properties, so
                        /// setting TotCurrAssetLoanAdv or CurrLiabilitiesProv leaves NetCurrAsset
                        /// as it was.
                        /// </summary>
                        public class CurrAssetLoanAdvJson
                        {
                            public CurrAssetJson CurrAsset { get; set; }
                            public LoanAdvJson LoanAdv { get; set; }
                            public long TotCurrAssetLoanAdv { get; set; }
                            public CurrLiabilitiesProvJson CurrLiabilitiesProv { get; set; }
                            public long NetCurrAsset { get; set; }
                            /// <summary>
                            /// Two nested objects and their stored total; either object left null
                            /// is written as null.
                            /// </summary>
                            public class CurrLiabilitiesProvJson
                            {
                                public CurrLiabilitiesJson CurrLiabilities { get; set; }
                                public ProvisionsJson Provisions { get; set; }
                                public long TotCurrLiabilitiesProvision { get; set; }
                                /// <summary>
                                /// Three provision amounts and TotProvisions, each a separate long.
                                /// </summary>
                                public class ProvisionsJson
                                {
                                    public long ITProvision { get; set; }
                                    public long ELSuperAnnGratProvision { get; set; }
                                    public long OthProvision { get; set; }
                                    public long TotProvisions { get; set; }
                                }
                                /// <summary>
                                /// A nested creditors object followed by five flat amounts and
                                /// TotCurrLiabilities.
                                /// </summary>
                                public class CurrLiabilitiesJson
                                {
                                    public SundryCreditorDtlsJson SundryCreditorDtls { get; set; }
                                    public long LiabForLeasedAsset { get; set; }
                                    public long AccrIntonLeasedAsset { get; set; }
                                    public long AccrIntNotDue { get; set; }
                                    public long IncRecvdInAdv { get; set; }
                                    public long OtherPayables { get; set; }
                                    public long TotCurrLiabilities { get; set; }
                                    /// <summary>
                                    /// Same shape as SundryDebtorDtlsJson under CurrAssetJson but a
                                    /// separate type; OutstandindMorethanOneYr must keep this exact
                                    /// spelling to produce the same key.
                                    /// </summary>
                                    public class SundryCreditorDtlsJson
                                    {
                                        public long OutstandindMorethanOneYr { get; set; }
                                        public long Others { get; set; }
                                        public long TotalSundryCreditors { get; set; }
                                    }
                                }
                            }
                            /// <summary>
                            /// LoanAdvIncluded is a nested object of two amounts that sits beside
                            /// TotLoanAdv rather than feeding it, and it is written as null when
                            /// unset.
                            /// </summary>
                            public class LoanAdvJson
                            {
                                public long AdvRecoverable { get; set; }
                                public long Deposits { get; set; }
                                public long BalWithRevAuth { get; set; }
                                public long TotLoanAdv { get; set; }
                                public LoanAdvIncludedJson LoanAdvIncluded { get; set; }
                                public class LoanAdvIncludedJson
                                {
                                    public long PurposeOFBusOrProf { get; set; }
                                    public long NotForPurposeOFBusOrProf { get; set; }
                                }
                            }
                            /// <summary>
                            /// Three nested objects, one flat amount and TotCurrAsset; the nested
                            /// totals are not rolled up into it.
                            /// </summary>
                            public class CurrAssetJson
                            {
                                public InventoriesJson Inventories { get; set; }
                                public SundryDebtorDtlsJson SundryDebtorDtls { get; set; }
                                public CashOrBankBalJson CashOrBankBal { get; set; }
                                public long OthCurrAsset { get; set; }
                                public long TotCurrAsset { get; set; }
                                /// <summary>
                                /// Three amounts and their stored total; Others here is a separate
                                /// key from the Others members of sibling classes only by nesting.
                                /// </summary>
                                public class CashOrBankBalJson
                                {
                                    public long BankBal { get; set; }
                                    public long CashinHand { get; set; }
                                    public long Others { get; set; }
                                    public long TotCashOrBankBal { get; set; }
                                }
                                public class SundryDebtorDtlsJson
                                {
                                    public long OutstandindMorethanOneYr { get; set; }
                                    public long Others { get; set; }
                                    public long TotalSundryDebtors { get; set; }
                                }
                                /// <summary>
                                /// Seven amounts and TotInventries; the total's key follows the
                                /// property name exactly as spelled.
                                /// </summary>
                                public class InventoriesJson
                                {
                                    public long RawMatl { get; set; }
                                    public long WorkInProgress { get; set; }
                                    public long FinOrTradGood { get; set; }
                                    public long StkInTrade { get; set; }
                                    public long StoresConsumables { get; set; }
                                    public long LooseTools { get; set; }
                                    public long Others { get; set; }
                                    public long TotInventries { get; set; }
                                }
                            }
                        }
                        /// <summary>
                        /// LongTermInv and ShortTermInv each declare their own
                        /// EquityInstrumentsJson with identical members but different types, so a
                        /// LongTermInvJson.EquityInstrumentsJson cannot be stored in ShortTermInv.
                        /// </summary>
                        public class InvestmentsJson
                        {
                            public LongTermInvJson LongTermInv { get; set; }
                            public ShortTermInvJson ShortTermInv { get; set; }
                            public long TotInvestments { get; set; }
                            /// <summary>
                            /// Equity breakdown plus five flat amounts and TotShortTermInv.
                            /// </summary>
                            public class ShortTermInvJson
                            {
                                public EquityInstrumentsJson EquityInstruments { get; set; }
                                public long PreferenceShares { get; set; }
                                public long GovtOrTrustSecurities { get; set; }
                                public long DebenturesOrBonds { get; set; }
                                public long MutualFunds { get; set; }
                                public long Others { get; set; }
                                public long TotShortTermInv { get; set; }
                                public class EquityInstrumentsJson
                                {
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    public long Total { get; set; }
                                }
                            }
                            /// <summary>
                            /// Same members as ShortTermInvJson plus InvInProperty, with its own
                            /// total key TotLongTermInv.
                            /// </summary>
                            public class LongTermInvJson
                            {
                                public long InvInProperty { get; set; }
                                public EquityInstrumentsJson EquityInstruments { get; set; }
                                public long PreferenceShares { get; set; }
                                public long GovtOrTrustSecurities { get; set; }
                                public long DebenturesOrBonds { get; set; }
                                public long MutualFunds { get; set; }
                                public long Others { get; set; }
                                public long TotLongTermInv { get; set; }
                                public class EquityInstrumentsJson
                                {
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    public long Total { get; set; }
                                }
                            }
                        }
                        /// <summary>
                        /// NetBlock and TotFixedAsset are stored alongside GrossBlock, Depreciation
                        /// and CapWrkProg rather than derived from them.
                        /// </summary>
                        public class FixedAssetJson
                        {
                            public long GrossBlock { get; set; }
                            public long Depreciation { get; set; }
                            public long NetBlock { get; set; }
                            public long CapWrkProg { get; set; }
                            public long TotFixedAsset { get; set; }
                        }
                    }

                    /// <summary>
                    /// Flat amounts with no nested objects; each is written as 0 when unset.
                    /// </summary>
                    public class NoBooksOfAccBSJson
                    {
                        public long TotSundryDbtAmt { get; set; }
                        public long TotSundryCrdAmt { get; set; }
                        public long TotStkInTradAmt { get; set; }
                        public long CashBalAmt { get; set; }
                    }
                }
                /// <summary>
                /// OpeningInventory holds far more than opening stock, including purchases, wages,
                /// factory overheads and TotalDebtsManfctrngAcc, while ClosingStock holds two
                /// closing amounts and their total. CostOfGoodsPrdcd sits at the top level and is
                /// set directly.
                /// </summary>
                public class ManufacturingAccountJson
                {
                    public OpeningInventoryJson OpeningInventory { get; set; }
                    public ClosingStockJson ClosingStock { get; set; }
                    public long CostOfGoodsPrdcd { get; set; }

                    public class ClosingStockJson
                    {
                        public long ClsngStckRawMaterial { get; set; }
                        public long ClsngStckWrkInPrgrs { get; set; }
                        public long ClsngStckTotal { get; set; }
                    }
                    /// <summary>
                    /// Key prefixes differ from ClosingStockJson (OpngStck against ClsngStck), and
                    /// the JSON keys follow them exactly.
                    /// </summary>
                    public class OpeningInventoryJson
                    {
                        public long OpngStckRawMat { get; set; }
                        public long OpngStckWrkinPrgrs { get; set; }
                        public long OpngInvntryTotal { get; set; }
                        public long Purchases { get; set; }
                        public long DirectWages { get; set; }
                        public long DirectExpenses { get; set; }
                        public long CarriageInward { get; set; }
                        public long PowerAndFuel { get; set; }
                        public long OthDirectExpenses { get; set; }
                        public long IndirectWages { get; set; }
                        public long FactoryRentAndRates { get; set; }
                        public long FactoryInsurance { get; set; }
                        public long FactoryFuelAndPower { get; set; }
                        public long FactoryGeneralExpenses { get; set; }
                        public long DeprctnOfFactoryMachinery { get; set; }
                        public long TotalFactoryOverheads { get; set; }
                        public long TotalDebtsManfctrngAcc { get; set; }
                    }
                }
                /// <summary>
                /// Mixes flat amounts with two optional lists and two nested duty objects. The
                /// lists vanish from the output when null; the nested objects have no such
                /// attribute, so ExciseCustomsVAT and DutyTaxPay are written as null when unset.
                /// </summary>
                public class TradingAccountJson
                {
                    public long SaleOfGoods { get; set; }
                    public long SaleOfServices { get; set; }
                    /// <summary>
                    /// The attribute applies to this property only and overrides the serializer's
                    /// null setting: null omits the key, but an empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
                    public long OperatingRevenueTotal { get; set; }
                    public long SalesGrossReceiptsTotal { get; set; }
                    public long GrossRcptFromProfession { get; set; }
                    /// <summary>
                    /// Typed as ExciseCustomsVATReceiveJson, while DutyTaxPay.ExciseCustomsVAT uses
                    /// ExciseCustomsVATPayableJson; both write the key ExciseCustomsVAT but with
                    /// different member sets.
                    /// </summary>
                    public ExciseCustomsVATReceiveJson ExciseCustomsVAT { get; set; }
                    public long TotRevenueFrmOperations { get; set; }
                    public long ClsngStckOfFinishedStcks { get; set; }
                    /// <summary>
                    /// Written under the property's exact spelling, TardingAccTotCred.
                    /// </summary>
                    public long TardingAccTotCred { get; set; }
                    public long OpngStckOfFinishedStcks { get; set; }
                    public long Purchases { get; set; }
                    public long DirectExpenses { get; set; }
                    public long CarriageInward { get; set; }
                    public long PowerAndFuel { get; set; }
                    /// <summary>
                    /// Follows the same rule as OtherOperatingRevenueDtls: omitted when null, []
                    /// when empty. DirectExpensesTotal below is stored, not summed from the Amount
                    /// values.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
                    public long DirectExpensesTotal { get; set; }
                    public DutyTaxPayJson DutyTaxPay { get; set; }
                    public long GoodsCostPrdcdFrmMA { get; set; }
                    public long GrossProfitFrmBusProf { get; set; }
                    /// <summary>
                    /// Exists only to nest the payable duties one level deeper, under
                    /// DutyTaxPay.ExciseCustomsVAT.
                    /// </summary>
                    public class DutyTaxPayJson
                    {
                        public ExciseCustomsVATPayableJson ExciseCustomsVAT { get; set; }
                    }
                    public class OtherDirectExpensesJson
                    {
                        public string NatureOfDirectExpense { get; set; }
                        public long Amount { get; set; }
                    }
                    /// <summary>
                    /// Has CustomDuty, CounterVailDuty and SplAddDuty, which
                    /// ExciseCustomsVATReceiveJson lacks; its other nine members match that class
                    /// by name.
                    /// </summary>
                    public class ExciseCustomsVATPayableJson
                    {
                        public long CustomDuty { get; set; }
                        public long CounterVailDuty { get; set; }
                        public long SplAddDuty { get; set; }
                        public long UnionExciseDuty { get; set; }
                        public long ServiceTax { get; set; }
                        public long VATorSaleTax { get; set; }
                        public long CentralGoodServiceTax { get; set; }
                        public long StateGoodServiceTax { get; set; }
                        public long IntegratedGoodServiceTax { get; set; }
                        public long UnionTerrGoodServiceTax { get; set; }
                        public long OthDutyTaxCess { get; set; }
                        public long TotExciseCustomsVAT { get; set; }
                    }
                    public class ExciseCustomsVATReceiveJson
                    {
                        public long UnionExciseDuty { get; set; }
                        public long ServiceTax { get; set; }
                        public long VATorSaleTax { get; set; }
                        public long CentralGoodServiceTax { get; set; }
                        public long StateGoodServiceTax { get; set; }
                        public long IntegratedGoodServiceTax { get; set; }
                        public long UnionTerrGoodServiceTax { get; set; }
                        public long OthDutyTaxCess { get; set; }
                        public long TotExciseCustomsVAT { get; set; }
                    }
                    /// <summary>
                    /// One list element pairing a name with a whole-number amount;
                    /// OperatingRevenueTotal is not computed from these.
                    /// </summary>
                    public class OtherOperatingRevenueDtlsJson
                    {
                        public string OperatingRevenueName { get; set; }
                        public long OperatingRevenueAmt { get; set; }
                    }
                }
                public partial class PARTA_PLJson
                {
                    public CreditsToPLJson CreditsToPL { get; set; }
                    public DebitsToPLJson DebitsToPL { get; set; }
                    /// <summary>
                    /// Each of the four lists in this class is dropped when null and written as []
                    /// when empty. PersumptiveInc44AD and PersumptiveInc44ADA have no such
                    /// attribute and appear as null when unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }
                    public PersumptiveInc44ADJson PersumptiveInc44AD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }
                    public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44AEJson> NatOfBus44AE { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }
                    /// <summary>
                    /// The flat amounts from here on are independent longs; none is derived from
                    /// GoodsDtlsUs44AE or the other lists.
                    /// </summary>
                    public long TotalNumOfMonths { get; set; }
                    public long TotalPrsumptvIncUs44EGoods { get; set; }
                    public long TotalPrsumptvIncGCUs44E { get; set; }
                    public long SalRemrtnToPartnerFirm { get; set; }
                    public long TotalPrsumptvIncUs44E { get; set; }
                    public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }
                    /// <summary>
                    /// Four separate stored amounts; GrossProfit here is a different key from
                    /// NoBooksOfAccPL.GrossProfit, since each sits in its own object.
                    /// </summary>
                    public long TurnverFrmSpecActivity { get; set; }
                    public long GrossProfit { get; set; }
                    public long Expenditure { get; set; }
                    public long NetIncomeFrmSpecActivity { get; set; }
                    public partial class NoBooksOfAccPLJson
                    {
                        /// <summary>
                        /// GrossReceipt sits beside its two split amounts and the Prf-suffixed
                        /// pair; none is summed from another, so keeping them consistent is up to
                        /// the caller.
                        /// </summary>
                        public long GrossReceipt { get; set; }
                        public long GrsRcptAccPayeeOrBankMode { get; set; }
                        public long GrsRcptOtherMode { get; set; }
                        public long GrossProfit { get; set; }
                        public long Expenses { get; set; }
                        public long NetProfit { get; set; }
                        public long GrossReceiptPrf { get; set; }
                        public long GrsRcptAccPayeeOrBankModePrf { get; set; }
                    }
                }
            }
        }
    }
}

/*
 * Defines nested classes that Newtonsoft.Json writes to, and reads back from, one nested JSON
 * document. The document covers general details (audit, partners or members, a trust and nature of
 * business), a balance sheet split into funds received and funds applied, a manufacturing account,
 * a trading account and a profit and loss section. Each class is a plain holder of
 * auto-properties, and the JSON shape comes from how properties nest, not from where class
 * declarations sit. Under default settings each property name becomes the key. Optional keys are
 * dropped on output in two ways: ShouldSerializeX methods that Newtonsoft calls per property, and
 * NullValueHandling.Ignore on some lists. No member computes or checks any amount or total, so a
 * caller must fill every figure itself before serializing.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                #region "PART: A-GENERAL"
                public partial class PartA_GEN2Json
                {

                    #region "audit info"
                    public partial class AuditInfoJson
                    {
                        /// <summary>
                        /// AuditorName, AuditorMemNo, AudFrmName, AudFrmPAN and AuditDate have no
                        /// ShouldSerialize method, so they are always written; under default
                        /// settings an unset one appears as null rather than being left out.
                        /// </summary>
                        public string AuditorName { get; set; }
                        public string AuditorMemNo { get; set; }
                        public string AudFrmName { get; set; }
                        public string AudFrmRegNo { get; set; }
                        /// <summary>
                        /// Newtonsoft finds this method by the ShouldSerialize prefix plus the
                        /// exact property name and calls it before writing AudFrmRegNo; returning
                        /// false drops the key entirely. IsNullOrEmpty means both null and "" are
                        /// dropped, while a single space is still written. The method plays no part
                        /// when JSON is read back, so a missing key simply leaves the property
                        /// null.
                        /// </summary>
                        public bool ShouldSerializeAudFrmRegNo()
                        {
                            if (string.IsNullOrEmpty(AudFrmRegNo)) return false; else return true;
                        }
                        public string AudFrmPAN { get; set; }
                        public string AudFrmAadhaar { get; set; }
                        /// <summary>
                        /// Same rule as AudFrmRegNo. Because the match is by name, renaming
                        /// AudFrmAadhaar without renaming this method would silently stop the
                        /// omission and the key would be written even when empty.
                        /// </summary>
                        public bool ShouldSerializeAudFrmAadhaar()
                        {
                            if (string.IsNullOrEmpty(AudFrmAadhaar)) return false; else return true;
                        }
                        /// <summary>
                        /// AuditDate is plain text: nothing here parses it or checks a format, so
                        /// whatever string the caller sets is written verbatim.
                        /// </summary>
                        public string AuditDate { get; set; }
                    }
                    #endregion

                    #region "audit details" 
                    /// <summary>
                    /// Not partial, unlike AuditInfoJson, so all its members must be declared here.
                    /// All three strings are always written, with null appearing as null under
                    /// default settings.
                    /// </summary>
                    public class AuditDetailsJson
                    {
                        public string AuditedSection { get; set; }
                        /// <summary>
                        /// The flag is held as a string, not a bool, so the JSON carries whatever
                        /// text the caller assigns; no allowed set of values is enforced here.
                        /// </summary>
                        public string AuditFlag { get; set; }
                        public string DateOfAudit { get; set; }
                    }
                    #endregion

                    #region "audit report details" 
                    /// <summary>
                    /// AuditReportActOthers is the only optional key in this class; AuditReportAct,
                    /// AuditReportSection, OtherITActFlag and AuditReportDate are always written.
                    /// </summary>
                    public class AuditReportDetailsJson
                    {
                        public string AuditReportAct { get; set; }
                        public string AuditReportActOthers { get; set; }
                        /// <summary>
                        /// Example: AuditReportActOthers = "" produces no AuditReportActOthers key
                        /// at all, whereas AuditReportSection = "" is still written as an empty
                        /// string, since only this property has a filter.
                        /// </summary>
                        public bool ShouldSerializeAuditReportActOthers()
                        {
                            if (string.IsNullOrEmpty(AuditReportActOthers)) return false; else return true;
                        }
                        public string AuditReportSection { get; set; }
                        public string OtherITActFlag { get; set; }
                        public string AuditReportDate { get; set; }
                    }
                    #endregion

                    #region "prev yr partner or member" 
                    /// <summary>
                    /// Wrapper whose only content is the list, so the JSON is an object holding one
                    /// PrevYrMemPartDtls array rather than a bare array. The list has no null
                    /// filter, so a null list is written as null under default settings and an
                    /// empty list as [].
                    /// </summary>
                    public class PrevYrMemPartJson
                    {
                        public List<PrevYrMemPartDtlsJson> PrevYrMemPartDtls { get; set; }
                    }
                    /// <summary>
                    /// One entry of the PrevYrMemPartDtls list; all four members are always
                    /// written.
                    /// </summary>
                    public class PrevYrMemPartDtlsJson
                    {
                        public string PartnerName { get; set; }
                        public string AdmRet { get; set; }
                        public string AdmRetDate { get; set; }
                        /// <summary>
                        /// SharePercentage is a double: Newtonsoft writes a whole value such as 50
                        /// as 50.0 and keeps decimals such as 33.33. Nothing checks the range, so
                        /// values below 0 or above 100 pass through unchanged.
                        /// </summary>
                        public double SharePercentage { get; set; }
                    }
                    #endregion

                    #region "partner or member info"
                    public class PartnerOrMemberInfoJson
                    {
                        /// <summary>
                        /// Used only by the AddressDetailWithZipCode property below. Declaring the
                        /// type inside PartnerOrMemberInfoJson changes its qualified name but adds
                        /// no extra level to the JSON.
                        /// </summary>
                        public class AddressDetailWithZipCodeJson
                        {
                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            /// <summary>
                            /// PinCode is a long, so an unset value is 0 rather than null;
                            /// ShouldSerializePinCode treats 0 as the marker for absent.
                            /// </summary>
                            public long PinCode { get; set; }
                            /// <summary>
                            /// Example: PinCode 0 omits the key and 123456 writes it; a negative
                            /// number is also written, since only exactly 0 is filtered out.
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
                            /// ZipCode and PinCode are filtered independently, so both, one or
                            /// neither may appear, and nothing here enforces a choice between them.
                            /// With PinCode 0 and ZipCode null the address carries only AddrDetail,
                            /// CityOrTownOrDistrict, StateCode and CountryCode.
                            /// </summary>
                            public bool ShouldSerializeZipCode()
                            {
                                if (string.IsNullOrEmpty(ZipCode)) return false; else return true;
                            }
                        }
                        /// <summary>
                        /// PartnerForeignCompFlg, PercentageOfShareForeignComp,
                        /// TotIncFrmMemberOfAop, PartnerOrMemberName, the address, SharePercentage,
                        /// Status, RemunerationPaid and RateOfInterest have no filter and are
                        /// always written; numeric ones show 0 when unset. TotIncFrmMemberOfAop is
                        /// a string, so it is written quoted.
                        /// </summary>
                        public string PartnerForeignCompFlg { get; set; }
                        public double PercentageOfShareForeignComp { get; set; }
                        public string TotIncFrmMemberOfAop { get; set; }
                        public string PartnerOrMemberName { get; set; }
                        /// <summary>
                        /// A null address is written as null under default settings; the PinCode
                        /// and ZipCode filters only act when an address object is present.
                        /// </summary>
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        public double SharePercentage { get; set; }
                        /// <summary>
                        /// PAN, AadhaarCardNo, AadhaarEnrolmentId and LLPIdentificationNo each have
                        /// their own ShouldSerialize method, so any combination of them may appear
                        /// or be absent; this class requires none of them.
                        /// </summary>
                        public string PAN { get; set; }
                        public bool ShouldSerializePAN()
                        {
                            if (string.IsNullOrEmpty(PAN)) return false; else return true;
                        }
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
                        public string LLPIdentificationNo { get; set; }
                        public bool ShouldSerializeLLPIdentificationNo()
                        {
                            if (string.IsNullOrEmpty(LLPIdentificationNo)) return false; else return true;
                        }
                        public string Status { get; set; }
                        /// <summary>
                        /// RemunerationPaid is a whole number while RateOfInterest is a double; a
                        /// fractional amount can only reach RemunerationPaid through an explicit
                        /// cast, which truncates toward zero.
                        /// </summary>
                        public long RemunerationPaid { get; set; }
                        public double RateOfInterest { get; set; }
                    }
                    #endregion

                    #region "prvt discoretionery trust" 
                    /// <summary>
                    /// Holds six string flags. PvtDiscTrustShareFlg and PvtDiscTrustBusIncFlg are
                    /// always written; the other four are dropped when null or empty, so a caller
                    /// can leave them unset and get no key instead of a null.
                    /// </summary>
                    public class PvtDiscretioneryTrustJson
                    {
                        public string PvtDiscTrustShareFlg { get; set; }
                        public string PvtDiscTrustBusIncFlg { get; set; }
                        public string PvtDiscTrustWillFlg { get; set; }
                        /// <summary>
                        /// Each of the four filters below follows the same IsNullOrEmpty rule and
                        /// must keep its name in step with its property.
                        /// </summary>
                        public bool ShouldSerializePvtDiscTrustWillFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustWillFlg)) return false; else return true;
                        }
                        public string PvtDiscTrustBasicFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustBasicFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustBasicFlg)) return false; else return true;
                        }
                        public string PvtDiscTrustReceivableFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustReceivableFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustReceivableFlg)) return false; else return true;
                        }
                        public string PvtDiscTrustRelativesFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustRelativesFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustRelativesFlg)) return false; else return true;
                        }
                        public string PvtDiscTrustBusProfFlg { get; set; }
                        public bool ShouldSerializePvtDiscTrustBusProfFlg()
                        {
                            if (string.IsNullOrEmpty(PvtDiscTrustBusProfFlg)) return false; else return true;
                        }
                    }
                    #endregion

                    #region "nature of business" 
                    /// <summary>
                    /// Holds a NatureOfBusiness list. Within each entry Code is always written,
                    /// while TradeName1 and Description appear only when they hold at least one
                    /// character.
                    /// </summary>
                    public class NatOfBusJson
                    {
                        public class NatureOfBusinessJson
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
                        /// No null filter on this list, so a null list is written as null under
                        /// default settings; entries are written in list order.
                        /// </summary>
                        public List<NatureOfBusinessJson> NatureOfBusiness { get; set; }
                    }
                    #endregion
                }
                #endregion
                #region "PART: PartA_BS"
                /// <summary>
                /// Balance sheet. FundSrc holds funds received and FundApply holds funds applied,
                /// each ending in its own total property, while NoBooksOfAccBS stands apart with
                /// four amounts. No code here makes TotFundSrc equal TotFundApply or checks any
                /// subtotal against its parts.
                /// </summary>
                public class PARTA_BSJson
                {
                    #region "Funds Received"
                    /// <summary>
                    /// TotFundSrc is a stored number like every other amount; it is not derived
                    /// from the nested totals, so changing a nested figure leaves it as it was.
                    /// </summary>
                    public class FundSrcJson
                    {
                        public class PartnerOrMemberFundJson
                        {
                            public class ResrNSurpJson
                            {
                                /// <summary>
                                /// All six reserve figures are longs and always written, so an
                                /// unused reserve appears as 0; TotResrNSurp is not computed from
                                /// the other five.
                                /// </summary>
                                public long RevResr { get; set; }
                                public long CapResr { get; set; }
                                public long StatResr { get; set; }
                                public long OthResr { get; set; }
                                public long CreditBalOfPLAccount { get; set; }
                                public long TotResrNSurp { get; set; }
                            }
                            public long PartnerOrMemberCap { get; set; }
                            public ResrNSurpJson ResrNSurp { get; set; }
                            public long TotPartnerOrMemberFund { get; set; }
                        }
                        public class LoanFundsJson
                        {
                            /// <summary>
                            /// SecrLoanJson.RupeeLoanJson and UnsecrLoanJson.RupeeLoanJson share a
                            /// simple name but are separate types. The unsecured one adds
                            /// FrmPersonSpcfdUs40A2b, and an instance of one cannot be assigned to
                            /// the other's RupeeLoan property.
                            /// </summary>
                            public class SecrLoanJson
                            {
                                public class RupeeLoanJson
                                {
                                    public long FrmBank { get; set; }
                                    public long FrmOthrs { get; set; }
                                    public long TotRupeeLoan { get; set; }
                                }
                                /// <summary>
                                /// The foreign-currency amount is named ForeignCurrLoan here but
                                /// ForeignCurrencyLoans in UnsecrLoanJson, so the two JSON keys
                                /// differ and must stay as they are for readers that expect them.
                                /// </summary>
                                public long ForeignCurrLoan { get; set; }
                                public RupeeLoanJson RupeeLoan { get; set; }
                                public long TotSecrLoan { get; set; }
                            }
                            public class UnsecrLoanJson
                            {
                                public class RupeeLoanJson
                                {
                                    public long FrmBank { get; set; }
                                    public long FrmPersonSpcfdUs40A2b { get; set; }
                                    public long FrmOthrs { get; set; }
                                    public long TotRupeeLoan { get; set; }
                                }
                                public long ForeignCurrencyLoans { get; set; }
                                public RupeeLoanJson RupeeLoan { get; set; }
                                /// <summary>
                                /// Newtonsoft writes the name exactly as TotUnSecrLoan. Its default
                                /// reading matches keys without regard to case, so the casing
                                /// matters on output more than on input.
                                /// </summary>
                                public long TotUnSecrLoan { get; set; }
                            }
                            public SecrLoanJson SecrLoan { get; set; }
                            public UnsecrLoanJson UnsecrLoan { get; set; }
                            public long TotLoanFund { get; set; }
                        }
                        /// <summary>
                        /// Advances has its own FrmPersonSpcfdUs40A2b and FrmOthers, separate from
                        /// the same-named loan members; TotalAdvances is again stored, not summed.
                        /// </summary>
                        public class AdvancesJson
                        {
                            public long FrmPersonSpcfdUs40A2b { get; set; }
                            public long FrmOthers { get; set; }
                            public long TotalAdvances { get; set; }
                        }
                        public PartnerOrMemberFundJson PartnerOrMemberFund { get; set; }
                        public LoanFundsJson LoanFunds { get; set; }
                        public long DeferredTax { get; set; }
                        public AdvancesJson Advances { get; set; }
                        public long TotFundSrc { get; set; }
                    }
                    #endregion

                    #region "No of books of acc"
                    /// <summary>
                    /// Four standalone amounts, written as NoBooksOfAccBS at the balance sheet
                    /// level rather than inside funds received or applied.
                    /// </summary>
                    public class NoBooksOfAccBSJson
                    {
                        public long TotSundryDbtAmt { get; set; }
                        public long TotSundryCrdAmt { get; set; }
                        public long TotStkInTradAmt { get; set; }
                        public long CashBalAmt { get; set; }
                    }
                    #endregion

                    #region "Funds Applied"
                    /// <summary>
                    /// Follows the same pattern as FundSrcJson: four nested groups plus
                    /// TotFundApply. None of these values is derived, and a null group is written
                    /// as null under default settings.
                    /// </summary>
                    public class FundApplyJson
                    {
                        public class FixedAssetJson
                        {
                            /// <summary>
                            /// NetBlock is stored, not computed. For example, GrossBlock 1000 and
                            /// Depreciation 300 still leave NetBlock at 0 until the caller sets it
                            /// to 700.
                            /// </summary>
                            public long GrossBlock { get; set; }
                            public long Depreciation { get; set; }
                            public long NetBlock { get; set; }
                            public long CapWrkProg { get; set; }
                            public long TotFixedAsset { get; set; }

                        }
                        public class InvestmentsJson
                        {
                            public class LongTermInvJson
                            {
                                /// <summary>
                                /// The long-term and short-term sides each declare their own
                                /// EquityInstrumentsJson with the same three members. They are
                                /// distinct types, so one side's object cannot be reused for the
                                /// other.
                                /// </summary>
                                public class EquityInstrumentsJson
                                {
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    public long Total { get; set; }
                                }
                                /// <summary>
                                /// InvInProperty exists only on the long-term side;
                                /// ShortTermInvJson has no such key.
                                /// </summary>
                                public long InvInProperty { get; set; }
                                public EquityInstrumentsJson EquityInstruments { get; set; }
                                public long PreferenceShares { get; set; }
                                public long GovtOrTrustSecurities { get; set; }
                                public long DebenturesOrBonds { get; set; }
                                public long MutualFunds { get; set; }
                                public long Others { get; set; }
                                public long TotLongTermInv { get; set; }
                            }
                            public class ShortTermInvJson
                            {
                                public class EquityInstrumentsJson
                                {
                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    public long Total { get; set; }
                                }
                                public EquityInstrumentsJson EquityInstruments { get; set; }
                                public long PreferenceShares { get; set; }
                                public long GovtOrTrustSecurities { get; set; }
                                public long DebenturesOrBonds { get; set; }
                                public long MutualFunds { get; set; }
                                public long Others { get; set; }
                                public long TotShortTermInv { get; set; }
                            }
                            public LongTermInvJson LongTermInv { get; set; }
                            public ShortTermInvJson ShortTermInv { get; set; }
                            public long TotInvestments { get; set; }
                        }
                        /// <summary>
                        /// Groups current assets, loans and advances, and current liabilities with
                        /// provisions. TotCurrAssetLoanAdv and NetCurrAsset sit beside them as
                        /// independent stored values.
                        /// </summary>
                        public class CurrAssetLoanAdvJson
                        {
                            public class CurrAssetJson
                            {
                                public class InventoriesJson
                                {
                                    /// <summary>
                                    /// The seven inventory lines and their total are separate
                                    /// longs; nothing sums them.
                                    /// </summary>
                                    public long RawMatl { get; set; }
                                    public long WorkInProgress { get; set; }
                                    public long FinOrTradGood { get; set; }
                                    public long StkInTrade { get; set; }
                                    public long StoresConsumables { get; set; }
                                    public long LooseTools { get; set; }
                                    public long Others { get; set; }
                                    public long TotInventries { get; set; }
                                }
                                /// <summary>
                                /// Debtor and creditor details each split amounts into
                                /// OutstandindMorethanOneYr and Others plus a total, all set by the
                                /// caller.
                                /// </summary>
                                public class SundryDebtorDtlsJson
                                {
                                    public long OutstandindMorethanOneYr { get; set; }
                                    public long Others { get; set; }
                                    public long TotalSundryDebtors { get; set; }
                                }
                                public class CashOrBankBalJson
                                {
                                    public long BankBal { get; set; }
                                    public long CashinHand { get; set; }
                                    public long Others { get; set; }
                                    public long TotCashOrBankBal { get; set; }

                                }
                                public InventoriesJson Inventories { get; set; }
                                public SundryDebtorDtlsJson SundryDebtorDtls { get; set; }
                                public CashOrBankBalJson CashOrBankBal { get; set; }

                                public long OthCurrAsset { get; set; }
                                public long TotCurrAsset { get; set; }
                            }
                            public class LoanAdvJson
                            {
                                /// <summary>
                                /// LoanAdvIncluded is a nested object with two amounts. It is
                                /// written as an object inside LoanAdv rather than as flat fields,
                                /// and is null under default settings if never assigned.
                                /// </summary>
                                public class LoanAdvIncludedJson
                                {
                                    public long PurposeOFBusOrProf { get; set; }
                                    public long NotForPurposeOFBusOrProf { get; set; }
                                }
                                public long AdvRecoverable { get; set; }
                                public long Deposits { get; set; }
                                public long BalWithRevAuth { get; set; }
                                public long TotLoanAdv { get; set; }
                                public LoanAdvIncludedJson LoanAdvIncluded { get; set; }
                            }
                            /// <summary>
                            /// Current liabilities and provisions each carry their own total, and
                            /// TotCurrLiabilitiesProvision sits above both; all three are set
                            /// independently.
                            /// </summary>
                            public class CurrLiabilitiesProvJson
                            {
                                public class ProvisionsJson
                                {
                                    public long ITProvision { get; set; }
                                    public long ELSuperAnnGratProvision { get; set; }
                                    public long OthProvision { get; set; }
                                    public long TotProvisions { get; set; }
                                }
                                public class CurrLiabilitiesJson
                                {
                                    public class SundryCreditorDtlsJson
                                    {
                                        public long OutstandindMorethanOneYr { get; set; }
                                        public long Others { get; set; }
                                        public long TotalSundryCreditors { get; set; }
                                    }
                                    public SundryCreditorDtlsJson SundryCreditorDtls { get; set; }
                                    public long LiabForLeasedAsset { get; set; }
                                    public long AccrIntonLeasedAsset { get; set; }
                                    public long AccrIntNotDue { get; set; }
                                    public long IncRecvdInAdv { get; set; }
                                    public long OtherPayables { get; set; }
                                    public long TotCurrLiabilities { get; set; }

                                }
                                public CurrLiabilitiesJson CurrLiabilities { get; set; }
                                public ProvisionsJson Provisions { get; set; }

                                public long TotCurrLiabilitiesProvision { get; set; }
                            }
                            public CurrAssetJson CurrAsset { get; set; }
                            public LoanAdvJson LoanAdv { get; set; }
                            public long TotCurrAssetLoanAdv { get; set; }
                            public CurrLiabilitiesProvJson CurrLiabilitiesProv { get; set; }
                            /// <summary>
                            /// NetCurrAsset is a signed long, so a negative value is stored and
                            /// written as is; nothing clamps it.
                            /// </summary>
                            public long NetCurrAsset { get; set; }
                        }
                        public class MiscAdjustJson
                        {
                            /// <summary>
                            /// The three adjustment figures and TotMiscAdjust are independent longs
                            /// with no summing.
                            /// </summary>
                            public long MiscExpndr { get; set; }
                            public long DefTaxAsset { get; set; }
                            public long AccumultedLosses { get; set; }
                            public long TotMiscAdjust { get; set; }
                        }
                        public FixedAssetJson FixedAsset { get; set; }
                        public InvestmentsJson Investments { get; set; }
                        public CurrAssetLoanAdvJson CurrAssetLoanAdv { get; set; }
                        public MiscAdjustJson MiscAdjust { get; set; }
                        public long TotFundApply { get; set; }
                    }

                    #endregion
                    /// <summary>
                    /// The three parts of the balance sheet. Any part left null is written as null
                    /// under default settings rather than being omitted.
                    /// </summary>
                    public FundSrcJson FundSrc { get; set; }
                    public FundApplyJson FundApply { get; set; }
                    public NoBooksOfAccBSJson NoBooksOfAccBS { get; set; }
                }

                #endregion

                #region "PART : MANUFACTURING ACCOUNT"
                /// <summary>
                /// OpeningInventoryJson holds opening stock together with purchases, wages,
                /// expenses, factory overheads and two totals. ClosingStockJson holds closing
                /// stock, and CostOfGoodsPrdcd sits beside them. None of the totals is computed
                /// here.
                /// </summary>
                public class ManufacturingAccountJson
                {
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
                    public class ClosingStockJson
                    {
                        public long ClsngStckRawMaterial { get; set; }
                        public long ClsngStckWrkInPrgrs { get; set; }
                        public long ClsngStckTotal { get; set; }
                    }
                    public OpeningInventoryJson OpeningInventory { get; set; }
                    public ClosingStockJson ClosingStock { get; set; }
                    public long CostOfGoodsPrdcd { get; set; }
                }
                #endregion

                #region "Trading Account"
                /// <summary>
                /// Trading account. Only the two lists below are left out when null; every other
                /// member is always written, with amounts shown as 0 when unset.
                /// </summary>
                public class TradingAccountJson
                {
                    public class OtherOperatingRevenueDtlsJson
                    {
                        public string OperatingRevenueName { get; set; }
                        public long OperatingRevenueAmt { get; set; }
                    }
                    /// <summary>
                    /// Duties on the receiving side. It lacks the CustomDuty, CounterVailDuty and
                    /// SplAddDuty members that the payable type below has.
                    /// </summary>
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

                    public class OtherDirectExpensesJson
                    {
                        public string NatureOfDirectExpense { get; set; }
                        public long Amount { get; set; }
                    }

                    /// <summary>
                    /// Payable duties: the receiving side's members plus CustomDuty,
                    /// CounterVailDuty and SplAddDuty, with its own stored total.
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
                    /// <summary>
                    /// Wraps the payable duties so they appear under DutyTaxPay.ExciseCustomsVAT,
                    /// while the received duties use the same key ExciseCustomsVAT directly on the
                    /// trading account; the two are told apart only by nesting.
                    /// </summary>
                    public class DutyTaxPayJson
                    {
                        public ExciseCustomsVATPayableJson ExciseCustomsVAT { get; set; }
                    }
                    public long SaleOfGoods { get; set; }
                    public long SaleOfServices { get; set; }

                    /// <summary>
                    /// NullValueHandling.Ignore on this property drops the key only when the list
                    /// is null; an empty list is still written. Example: null gives no
                    /// OtherOperatingRevenueDtls key, while an empty list gives
                    /// "OtherOperatingRevenueDtls": [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
                    public long OperatingRevenueTotal { get; set; }
                    public long SalesGrossReceiptsTotal { get; set; }
                    public long GrossRcptFromProfession { get; set; }
                    public ExciseCustomsVATReceiveJson ExciseCustomsVAT { get; set; }
                    public long TotRevenueFrmOperations { get; set; }
                    public long ClsngStckOfFinishedStcks { get; set; }
                    public long TardingAccTotCred { get; set; }
                    public long OpngStckOfFinishedStcks { get; set; }
                    public long Purchases { get; set; }
                    public long DirectExpenses { get; set; }
                    public long CarriageInward { get; set; }
                    public long PowerAndFuel { get; set; }
                    /// <summary>
                    /// Same rule as OtherOperatingRevenueDtls: null omits OtherDirectExpenses, and
                    /// an empty list writes [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
                    public long DirectExpensesTotal { get; set; }
                    /// <summary>
                    /// A null DutyTaxPay is written as null under default settings, since this
                    /// property has no filter.
                    /// </summary>
                    public DutyTaxPayJson DutyTaxPay { get; set; }
                    public long GoodsCostPrdcdFrmMA { get; set; }
                    public long GrossProfitFrmBusProf { get; set; }
                }
                #endregion

                #region"PART : PROFIT AND LOSS"
                public partial class PARTA_PLJson
                {
                    /// <summary>
                    /// Profit and loss section. CreditsToPL, DebitsToPL and PersumptiveInc44AD have
                    /// no filter and are always written, while NatOfBus44AD is dropped only when
                    /// null.
                    /// </summary>
                    public CreditsToPLJson CreditsToPL { get; set; }
                    public DebitsToPLJson DebitsToPL { get; set; }
                    /// <summary>
                    /// Same list rule as the trading account: the key is omitted for a null list,
                    /// and an empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }
                    public PersumptiveInc44ADJson PersumptiveInc44AD { get; set; }
                }
                #endregion
            }
        }
    }
}

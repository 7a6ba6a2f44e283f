/*
 * Defines the object graph that Newtonsoft.Json writes to and reads from a nested JSON document.
 * The classes nested under ITR3UMainJson and ITRJSon each map to one JSON object, List properties
 * map to arrays, and each C# property name becomes the key, since no JsonProperty attribute here
 * sets a name. Nothing in these classes computes a value. Callers fill the properties, and the
 * serializer walks the graph from the top down. Keys are left out in three ways:
 * NullValueHandling.Ignore drops null objects and lists, ShouldSerializeX methods drop null or
 * empty strings, and two of those methods drop amounts equal to zero.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3UMainJson
    {
        public partial class ITRJSon
        {
            public partial class PartA_139_8AJson
            {
                /// <summary>
                /// Initialized to "2021", so a new instance writes this value without the caller
                /// setting it. On deserialization, a value in the JSON replaces it, and a missing
                /// key leaves "2021" in place.
                /// </summary>
                public string AssessmentYear { get; set; } = "2021";
                /// <summary>
                /// Newtonsoft finds this method by its name, ShouldSerialize plus the property
                /// name, and calls it before writing the property. Returning false omits the key.
                /// Null and "" are dropped, but a whitespace string such as " " is still written.
                /// The method has no effect when reading JSON, and it may sit above the property
                /// because matching is by name only.
                /// </summary>
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Unlike LaidOutIn_139_8A and the other plain strings in this class, this value is
                /// left out of the output when empty instead of being written as null or "".
                /// </summary>
                public string PreviouslyFiledForThisAY_139_8A { get; set; }
                /// <summary>
                /// The Ignore setting covers this property only. A null Applicable_139_8A produces
                /// no key. An instance whose fields are all unset is still written as an object,
                /// with ITRForm dropped and the two other strings written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }
                /// <summary>
                /// A plain string with no omission rule. Under default serializer settings a null
                /// value is written as null and "" is written as "". ITRFormUpdatingInc and
                /// UpdatedReturnDuringPeriod behave the same way.
                /// </summary>
                public string LaidOutIn_139_8A { get; set; }
                public string ITRFormUpdatingInc { get; set; }
                /// <summary>
                /// Omitted when null. When UpdatingInc is present and its list was never assigned,
                /// the output is "ReasonsForUpdatingIncDtls": null, while an empty List gives [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }
                public string UpdatedReturnDuringPeriod { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }
                /// <summary>
                /// A wrapper whose only content is the reason list, so the JSON has an extra object
                /// level between UpdatingInc and the array.
                /// </summary>
                public class UpdatingIncJson
                {
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                    /// <summary>
                    /// Entries are written in list order, and each becomes an object with the
                    /// single key ReasonsForUpdatingIncome.
                    /// </summary>
                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }
                    }
                }
                /// <summary>
                /// Holds a string together with an optional breakdown by year. No check here ties
                /// the contents of UDYear to the value of UnabsorbedDepreciation.
                /// </summary>
                public class RetrntoRedCarriedFLJson
                {
                    public string UnabsorbedDepreciation { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UDYearJson UDYear { get; set; }
                    public class UDYearJson
                    {
                        /// <summary>
                        /// Null rules apply at two levels. A null UDYear removes the whole object,
                        /// while a UDYear whose list is null is written as an empty object {}.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                        public class UnabsorbedDepreciationYearDtlsJson
                        {
                            /// <summary>
                            /// Always written. An entry with only this field set serializes with
                            /// just this key, because the two fields below carry their own empty
                            /// checks.
                            /// </summary>
                            public string UnabsorbedDepreciationYear { get; set; }
                            public string RevisedReturnFile { get; set; }
                            /// <summary>
                            /// RevisedReturnFile and UpdatedReturnFile are checked separately, so
                            /// an entry can carry either one, both or neither. For example,
                            /// RevisedReturnFile = "abc" with UpdatedReturnFile = null writes
                            /// UnabsorbedDepreciationYear and RevisedReturnFile only.
                            /// </summary>
                            public bool ShouldSerializeRevisedReturnFile()
                            {
                                if (string.IsNullOrEmpty(RevisedReturnFile))
                                    return false;
                                else
                                    return true;
                            }
                            public string UpdatedReturnFile { get; set; }
                            public bool ShouldSerializeUpdatedReturnFile()
                            {
                                if (string.IsNullOrEmpty(UpdatedReturnFile))
                                    return false;
                                else
                                    return true;
                            }
                        }
                    }
                }
                /// <summary>
                /// Only ITRForm can be dropped. AcknowledgementNo and OrigRetFiledDate always
                /// appear, as null when unset. OrigRetFiledDate is a string, so the text passes
                /// through without any date parsing or formatting.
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

            }

            /// <summary>
            /// Both members are optional objects, so an instance with neither set serializes as {}.
            /// </summary>
            public class Parta_GEN2JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditinfoJSon AuditInfo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NatofbusJSon NatOfBus { get; set; }
            }

            /// <summary>
            /// Four strings have no ShouldSerialize method and are always written:
            /// LiableSec44AAflg, IncDclrdUs, LiableSec44ABflg and LiableSec92Eflg. Every other
            /// string in this class is dropped when null or empty. The object and the two lists at
            /// the end are dropped only when null.
            /// </summary>
            public class AuditinfoJSon
            {
                public string LiableSec44AAflg { get; set; }
                public string IncDclrdUs { get; set; }
                public string TotalSalesExcOneCr { get; set; }
                /// <summary>
                /// A caller that needs this key in the output must assign non-empty text. Both null
                /// and "" remove it.
                /// </summary>
                public bool ShouldSerializeTotalSalesExcOneCr()
                {
                    if (string.IsNullOrEmpty(TotalSalesExcOneCr))
                        return false;
                    else
                        return true;
                }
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
                public string LiableSec44ABflg { get; set; }
                public string AuditAccountantFlg { get; set; }
                public bool ShouldSerializeAuditAccountantFlg()
                {
                    if (string.IsNullOrEmpty(AuditAccountantFlg))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Dates in this class are plain strings, so their format is whatever the caller
                /// supplies. An empty string drops the key instead of producing an empty date.
                /// </summary>
                public string AuditReportFurnishDate { get; set; }
                public bool ShouldSerializeAuditReportFurnishDate()
                {
                    if (string.IsNullOrEmpty(AuditReportFurnishDate))
                        return false;
                    else
                        return true;
                }
                public string AuditorName { get; set; }
                public bool ShouldSerializeAuditorName()
                {
                    if (string.IsNullOrEmpty(AuditorName))
                        return false;
                    else
                        return true;
                }
                public string AuditorMemNo { get; set; }
                public bool ShouldSerializeAuditorMemNo()
                {
                    if (string.IsNullOrEmpty(AuditorMemNo))
                        return false;
                    else
                        return true;
                }
                public string AudFrmName { get; set; }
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
                /// <summary>
                /// AudFrmPAN and the field below are tested separately, so either, both or neither
                /// can appear in the output.
                /// </summary>
                public string AudFrmPAN { get; set; }
                public bool ShouldSerializeAudFrmPAN()
                {
                    if (string.IsNullOrEmpty(AudFrmPAN))
                        return false;
                    else
                        return true;
                }
                public string AudFrmAadhaar { get; set; }
                public bool ShouldSerializeAudFrmAadhaar()
                {
                    if (string.IsNullOrEmpty(AudFrmAadhaar))
                        return false;
                    else
                        return true;
                }
                public string AuditDate { get; set; }
                public bool ShouldSerializeAuditDate()
                {
                    if (string.IsNullOrEmpty(AuditDate))
                        return false;
                    else
                        return true;
                }
                public string LiableSec92Eflg { get; set; }
                public string AccountAuditFlag { get; set; }
                public bool ShouldSerializeAccountAuditFlag()
                {
                    if (string.IsNullOrEmpty(AccountAuditFlag))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// AuditDetails92E, AuditDetails and AuditReportDetails are each dropped only when
                /// null. An empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AuditDetails92EJSon AuditDetails92E { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditdetailJSon> AuditDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditReportDetailsJSon> AuditReportDetails { get; set; }
            }
            /// <summary>
            /// Holds a single string with no omission rule. A non-null AuditDetails92E with
            /// DateOfAudit unset therefore produces {"DateOfAudit": null}.
            /// </summary>
            public class AuditDetails92EJSon
            {
                public string DateOfAudit { get; set; }
            }
            /// <summary>
            /// AuditReportAct, AuditedSection and OthAuditDtlsOthThanITAct are always written.
            /// AuditReportActOthers, OtherITActFlag and DateOfAudit are dropped when null or empty.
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
                public string AuditedSection { get; set; }
                public string OtherITActFlag { get; set; }
                public bool ShouldSerializeOtherITActFlag()
                {
                    if (string.IsNullOrEmpty(OtherITActFlag))
                        return false;
                    else
                        return true;
                }
                public string OthAuditDtlsOthThanITAct { get; set; }
                public string DateOfAudit { get; set; }
                public bool ShouldSerializeDateOfAudit()
                {
                    if (string.IsNullOrEmpty(DateOfAudit))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// Only OthAuditDtls is optional here. DateOfAudit is written as null when unset,
            /// unlike the field of the same name in AuditReportDetailsJSon.
            /// </summary>
            public class AuditdetailJSon
            {
                public string AuditedSection { get; set; }
                public string AuditFlag { get; set; }
                public string OthAuditDtls { get; set; }
                public bool ShouldSerializeOthAuditDtls()
                {
                    if (string.IsNullOrEmpty(OthAuditDtls))
                        return false;
                    else
                        return true;
                }
                public string DateOfAudit { get; set; }
            }
            /// <summary>
            /// The list has no null rule, so leaving NatureOfBusiness unassigned writes
            /// "NatureOfBusiness": null instead of omitting the key.
            /// </summary>
            public class NatofbusJSon
            {
                public List<NatureofbusinessJSon> NatureOfBusiness { get; set; }
            }

            /// <summary>
            /// Each entry serializes as an object with one Code key, so a list of two codes becomes
            /// an array of two one-key objects.
            /// </summary>
            public class NatureofbusinessJSon
            {
                public string Code { get; set; }
            }

            /// <summary>
            /// FundSrc and FundApply have no null rule and are written as null when unset. Only
            /// NoBooksOfAccBS is optional.
            /// </summary>
            public class PARTA_BSJSon
            {

                public FundsrcJSon FundSrc { get; set; }
                public FundapplyJSon FundApply { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NobooksofaccbsJSon NoBooksOfAccBS { get; set; }
            }

            /// <summary>
            /// Every amount in the balance-sheet classes is a long. Amounts hold whole numbers
            /// only, default to 0 and are always written, including 0. Totals such as TotFundSrc
            /// are stored exactly as assigned, and nothing in these classes adds up the component
            /// fields.
            /// </summary>
            public class FundsrcJSon
            {
                public PropfundJSon PropFund { get; set; }
                public LoanfundsJSon LoanFunds { get; set; }
                public long DeferredTax { get; set; }
                public long TotFundSrc { get; set; }
            }

            /// <summary>
            /// No total is derived here. For example, PropCap = 100 with ResrNSurp.TotResrNSurp =
            /// 50 leaves TotPropFund at 0 until it is assigned 150.
            /// </summary>
            public class PropfundJSon
            {
                public long PropCap { get; set; }
                public ResrnsurpJSon ResrNSurp { get; set; }
                public long TotPropFund { get; set; }
            }

            public class ResrnsurpJSon
            {
                public long RevResr { get; set; }
                public long CapResr { get; set; }
                public long StatResr { get; set; }
                public long OthResr { get; set; }
                public long TotResrNSurp { get; set; }
            }

            /// <summary>
            /// Secured and unsecured loans have different shapes. SecrLoan places its rupee amounts
            /// in a further RupeeLoan object next to ForeignCurrLoan, while UnsecrLoan holds
            /// FrmBank and FrmOthrs directly.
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
            /// This class has the same fields as RupeeloanJSon except for the total's name,
            /// TotUnSecrLoan instead of TotRupeeLoan. The two types cannot replace each other
            /// without changing the JSON keys.
            /// </summary>
            public class UnsecrloanJSon
            {
                public long FrmBank { get; set; }
                public long FrmOthrs { get; set; }
                public long TotUnSecrLoan { get; set; }
            }

            /// <summary>
            /// FixedAsset, Investments, CurrAssetLoanAdv and MiscAdjust are written as null when
            /// unset. TotFundApply is always a number.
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
            /// NetBlock is not computed from GrossBlock and Depreciation. For example, GrossBlock =
            /// 500 and Depreciation = 120 leave NetBlock at 0 unless 380 is assigned.
            /// </summary>
            public class FixedassetJSon
            {
                public long GrossBlock { get; set; }
                public long Depreciation { get; set; }
                public long NetBlock { get; set; }
                public long CapWrkProg { get; set; }
                public long TotFixedAsset { get; set; }
            }

            public class InvestmentsJSon
            {
                public LongterminvJson LongTermInv { get; set; }
                public TradeinvJSon TradeInv { get; set; }
                public long TotInvestments { get; set; }
            }

            /// <summary>
            /// Keys come from property names exactly as written, so renaming any property here
            /// changes both the JSON produced and the JSON that can be read back.
            /// </summary>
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
            /// Holds both sides of working capital: the assets and advances with their total, the
            /// liabilities object, and NetCurrAsset. The net figure is stored as assigned and is
            /// not derived here from TotCurrAssetLoanAdv and CurrLiabilitiesProv.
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

            public class InventoriesJSon
            {
                public long StoresConsumables { get; set; }
                public long RawMatl { get; set; }
                public long StkInProcess { get; set; }
                public long FinOrTradGood { get; set; }
                public long TotInventries { get; set; }
            }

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
            /// TotCurrLiabilitiesProvision is kept separately from the totals inside
            /// CurrLiabilities and Provisions, and no code here links them.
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

            public class ProvisionsJSon
            {
                public long ITProvision { get; set; }
                public long ELSuperAnnGratProvision { get; set; }
                public long OthProvision { get; set; }
                public long TotProvisions { get; set; }
            }

            public class MiscadjustJSon
            {
                public long MiscExpndr { get; set; }
                public long DefTaxAsset { get; set; }
                public long AccumaltedLosses { get; set; }
                public long TotMiscAdjust { get; set; }
            }

            /// <summary>
            /// Used through PARTA_BSJSon.NoBooksOfAccBS, which is dropped when null. Once the
            /// object is present, all four amounts are written, including 0.
            /// </summary>
            public class NobooksofaccbsJSon
            {
                public long TotSundryDbtAmt { get; set; }
                public long TotSundryCrdAmt { get; set; }
                public long TotStkInTradAmt { get; set; }
                public long CashBalAmt { get; set; }
            }

            /// <summary>
            /// OpeningInventory and ClosingStock are written as null when unset, while
            /// CostOfGoodsPrdcd is always written as a number.
            /// </summary>
            public class ManufacturingaccountJSon
            {
                public OpeninginventoryJSon OpeningInventory { get; set; }
                public ClosingstockJSon ClosingStock { get; set; }
                public long CostOfGoodsPrdcd { get; set; }
            }

            /// <summary>
            /// Carries more than opening stock. Purchases, direct and indirect costs, factory
            /// overheads and TotalDebtsManfctrngAcc all sit in this one flat object.
            /// </summary>
            public class OpeninginventoryJSon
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

            public class ClosingstockJSon
            {
                public long ClsngStckRawMaterial { get; set; }
                public long ClsngStckWrkInPrgrs { get; set; }
                public long ClsngStckTotal { get; set; }
            }

            /// <summary>
            /// The two lists, OtherOperatingRevenueDtls and OtherIncDtls, are dropped when null.
            /// Every long is always written, and ExciseCustomsVAT and DutyTaxPay appear as null
            /// when unset.
            /// </summary>
            public class TradingaccountJSon
            {
                public long SaleOfGoods { get; set; }
                public long SaleOfServices { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtheroperatingrevenuedtlJSon> OtherOperatingRevenueDtls { get; set; }
                public long OperatingRevenueTotal { get; set; }
                public long SalesGrossReceiptsTotal { get; set; }
                public long GrossRcptFromProfession { get; set; }
                /// <summary>
                /// Uses the nested ExciseCustomsVATTradingJson, not the type behind DutyTaxPay's
                /// property of the same name. The DutyTaxPay shape adds CustomDuty, CounterVailDuty
                /// and SplAddDuty, so the ExciseCustomsVAT key holds a different object depending
                /// on its parent.
                /// </summary>
                public ExciseCustomsVATTradingJson ExciseCustomsVAT { get; set; }
                public long TotRevenueFrmOperations { get; set; }
                public long ClsngStckOfFinishedStcks { get; set; }
                public long TardingAccTotCred { get; set; }
                public long OpngStckOfFinishedStcks { get; set; }
                public long Purchases { get; set; }
                public long DirectExpenses { get; set; }
                public long CarriageInward { get; set; }
                public long PowerAndFuel { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherincdtlJSon> OtherIncDtls { get; set; }
                public long DirectExpensesTotal { get; set; }
                public DutyTaxPayJson DutyTaxPay { get; set; }
                public long GoodsCostPrdcdFrmMA { get; set; }
                public long GrossProfitFrmBusProf { get; set; }

                public class ExciseCustomsVATTradingJson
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
            }
            /// <summary>
            /// Adds a wrapper level, so these amounts are reached through DutyTaxPay and then
            /// ExciseCustomsVAT.
            /// </summary>
            public class DutyTaxPayJson
            {
                public ExciseCustomsVATDutyTaxPayJson ExciseCustomsVAT { get; set; }
                public class ExciseCustomsVATDutyTaxPayJson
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
            }
            /// <summary>
            /// Each list entry is a name/amount pair. The name is written as null when unset, and
            /// the amount is always written.
            /// </summary>
            public class OtheroperatingrevenuedtlJSon
            {
                public string OperatingRevenueName { get; set; }
                public long OperatingRevenueAmt { get; set; }
            }

            public class OtherincdtlJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }
            }

            /// <summary>
            /// CreditsToPL, DebitsToPL, TaxProvAppr and NoBooksOfAccPL have no null rule and appear
            /// as null when unset. The 44AD, 44ADA and 44AE lists and objects are dropped when
            /// null.
            /// </summary>
            public class PARTA_PLJSon
            {
                public CreditstoplJSon CreditsToPL { get; set; }
                public DebitstoplJSon DebitsToPL { get; set; }
                public TaxprovapprJSon TaxProvAppr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Persumptiveinc44adJSon PersumptiveInc44AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Persumptiveinc44adaJSon PersumptiveInc44ADA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44AEJSon> NatOfBus44AE { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<GoodsDtlsUs44AEJSon> GoodsDtlsUs44AE { get; set; }
                /// <summary>
                /// These three amounts and TurnverFrmSpecActivity are always written, including 0.
                /// </summary>
                public long TotalNumOfMonths { get; set; }
                public long TotalPrsumptvIncUs44EGoods { get; set; }
                public long TotalPrsumptvIncUs44E { get; set; }
                public NobooksofaccplJSon NoBooksOfAccPL { get; set; }
                public long TurnverFrmSpecActivity { get; set; }
                public long GrossProfit { get; set; }
                /// <summary>
                /// Unlike the string checks elsewhere, this tests for zero. GrossProfit = 0 omits
                /// the key, and any other value, negatives included, is written: -250 serializes as
                /// "GrossProfit": -250. When reading, a missing key leaves the default 0, so an
                /// omitted key and a written 0 read back as the same value.
                /// </summary>
                public bool ShouldSerializeGrossProfit()
                {
                    if (GrossProfit != 0)
                        return true;
                    else
                        return false;
                }
                public long Expenditure { get; set; }
                /// <summary>
                /// Same rule as GrossProfit but checked on its own, so the output can contain
                /// Expenditure without GrossProfit or GrossProfit without Expenditure.
                /// </summary>
                public bool ShouldSerializeExpenditure()
                {
                    if (Expenditure != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// Always written, even when both amounts above are omitted. It is not derived from
                /// them: GrossProfit = 1000 and Expenditure = 400 leave this at 0 unless 600 is
                /// assigned.
                /// </summary>
                public long NetIncomeFrmSpecActivity { get; set; }
            }

            /// <summary>
            /// TotCreditsToPL is stored as assigned and is not the sum of GrossProfitTrnsfFrmTrdAcc
            /// and OthIncome.TotOthIncome.
            /// </summary>
            public class CreditstoplJSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                public OthincomeJSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }
            }

            /// <summary>
            /// The OtherIncDtls list is dropped when null, and every long is always written.
            /// MiscOthIncome and TotOthIncome are plain stored values that nothing here calculates.
            /// </summary>
            public class OthincomeJSon
            {
                public long RentInc { get; set; }
                public long Comissions { get; set; }
                public long Dividends { get; set; }
                public long InterestInc { get; set; }
                public long ProfitOnSaleFixedAsset { get; set; }
                public long ProfitOnInvChrSTT { get; set; }
                public long ProfitOnOthInv { get; set; }
                public long ProfitOnCurrFluct { get; set; }
                public long ProfitOnCnvInvntryToCapAsst { get; set; }
                public long ProfitOnAgriIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJSon> OtherIncDtls { get; set; }
                public long MiscOthIncome { get; set; }
                public long TotOthIncome { get; set; }
            }

            /// <summary>
            /// Same fields as OtherincdtlJSon, but a distinct type. Each entry is written with
            /// NatureOfIncome as null when unset, and Amount is always written.
            /// </summary>
            public class OtherIncDtlsJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }
            }
            public partial class DebitstoplJSon
            {
                /// <summary>
                /// Every amount in this class is a long and is written even when 0. EmployeeComp
                /// and Insurances have no null rule, so they appear as null when unset.
                /// </summary>
                public long Freight { get; set; }
                public long ConsumptionOfStores { get; set; }
                public long PowerFuel { get; set; }
                public long RentExpdr { get; set; }
                public long RepairsBldg { get; set; }
                public long RepairMach { get; set; }
                public EmployeecompJSon EmployeeComp { get; set; }
                public InsurancesJSon Insurances { get; set; }
                public long StaffWelfareExp { get; set; }
                public long Entertainment { get; set; }
                public long Hospitality { get; set; }
                public long Conference { get; set; }
                public long SalePromoExp { get; set; }
                public long Advertisement { get; set; }
            }
        }
    }
}

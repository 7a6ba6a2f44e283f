/*
 * Defines Newtonsoft.Json data classes, nested in ITR6_22MainJson.ITRJSon, that give the shape of
 * sections of a JSON document. Some are flat groups of long amounts, some hold nested objects, and
 * some hold lists of item rows made of strings and numbers. The only logic is the set of rules
 * that decide what Json.NET writes. Object and list members marked NullValueHandling.Ignore are
 * dropped when null. Some strings and one int are dropped through ShouldSerialize methods. Nothing
 * here computes a total, so callers must set each total field to match its parts.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;
using BriteRex.API21;

namespace BriteRex.API21
{
    public partial class ITR6_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class AmtDisallUs36JSo
            {
                /// <summary>
                /// Every amount is a long that defaults to 0. With default serializer settings each
                /// one is written, so an amount that was never set appears as 0 rather than
                /// missing. TotAmtDisallUs36 is stored as given and never summed from the fields
                /// above it.
                /// </summary>
                public long AppGratFundAmt { get; set; }
                public long OthFundAmt { get; set; }
                public long EmpContributionCredits { get; set; }
                public long BadDebtDoubtAmt { get; set; }
                public long BadDebtDoubtProvn { get; set; }
                public long SpecResrvTranfr { get; set; }
                public long FamPlanPromoExp { get; set; }
                public long SecuritiesPaidAmt { get; set; }
                public long MrktLossOthExpLossICDS { get; set; }
                public long AnyOthDisallowance { get; set; }
                public long TotAmtDisallUs36 { get; set; }
                /// <summary>
                /// Dropped from the output when null. On reading, a JSON null is ignored, so the
                /// property keeps its current value instead of being set.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NoOfEmployeesEmployedJSon NoOfEmployeesEmployed { get; set; }
            }

            /// <summary>
            /// Total is a plain stored value. With DeployedInIndia 3 and DeployedOutSideIndia 2,
            /// Total is 5 only if the caller sets it to 5.
            /// </summary>
            public class NoOfEmployeesEmployedJSon
            {
                public long DeployedInIndia { get; set; }
                public long DeployedOutSideIndia { get; set; }
                public long Total { get; set; }
            }

            /// <summary>
            /// A flat group with no reference-type members, so every one of its keys,
            /// TotAmtDisallUs37 included, is written each time. A real zero cannot be told apart
            /// from a field that was never filled.
            /// </summary>
            public class AmtDisallUs37JSon
            {
                public long CapitalNatureExp { get; set; }
                public long PersonalExp { get; set; }
                public long BusOrProfessnExp { get; set; }
                public long PoliticPartyExp { get; set; }
                public long LawVoilatPenalExp { get; set; }
                public long OthPenalFineExp { get; set; }
                public long OffenceExp { get; set; }
                public long SocialRespCSR { get; set; }
                public long ContigentLiability { get; set; }
                public long OthAmtNotAllowUs37 { get; set; }
                public long TotAmtDisallUs37 { get; set; }
            }

            /// <summary>
            /// All eleven fields are longs and are always written. AnyAmtOfSec40AllowPrevYr follows
            /// the total and, like TotAmtDisallUs40, is only stored, never computed.
            /// </summary>
            public class AmtDisallUs40JSon
            {
                public long NonCompChapXVIIBAmt { get; set; }
                public long NonComp40aiaChapXVIIBAmt { get; set; }
                public long NonComp40aibChapXVIIBAmt { get; set; }
                public long NonComp40aiiiChapXVIIBAmt { get; set; }
                public long TaxAmtOnProfits { get; set; }
                public long WTAmt { get; set; }
                public long RolyatyOrServiceFee { get; set; }
                public long IntSalBonPartner { get; set; }
                /// <summary>
                /// This AnyOthDisallowance is a separate property from the ones of the same name in
                /// the other groups. It shares only the JSON key, which is local to each object.
                /// </summary>
                public long AnyOthDisallowance { get; set; }
                public long TotAmtDisallUs40 { get; set; }
                public long AnyAmtOfSec40AllowPrevYr { get; set; }
            }

            /// <summary>
            /// Same pattern as the other flat groups: six longs written as set, with
            /// TotAmtDisallUs40A left to the caller.
            /// </summary>
            public class AmtDisallUs40AJSon
            {
                public long AmtPaidUs40A2b { get; set; }
                public long AmtGT20kCash { get; set; }
                public long ProvPmtGrat { get; set; }
                public long ContToSetupTrust { get; set; }
                public long AnyOthDisallowance { get; set; }
                public long TotAmtDisallUs40A { get; set; }
            }

            /// <summary>
            /// A wrapper whose only member is dropped when null. If AmtUs43B is null, the object
            /// serializes as {}.
            /// </summary>
            public class AmtDisallUs43BPyNowAllJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }
            }

            /// <summary>
            /// Shared by both 43B wrappers, so a change to these fields changes the JSON of both.
            /// TotAmtUs43b is stored, not summed.
            /// </summary>
            public class AmtUs43BJSon
            {
                public long TaxDutyCesAmt { get; set; }
                public long ContToEmpPFSFGF { get; set; }
                public long EmpBonusComm { get; set; }
                public long IntPayaleToFI { get; set; }
                public long SumPayaleLoanBrToFinComp { get; set; }
                public long IntPayaleToFISchBank { get; set; }
                public long LeaveEncashPayable { get; set; }
                public long RailwayAsstsPyble { get; set; }
                public long TotAmtUs43b { get; set; }
            }

            /// <summary>
            /// Has the same shape as AmtDisallUs43BPyNowAllJSon, so both write identical JSON for
            /// the same AmtUs43B value. With a null member both give {}.
            /// </summary>
            public class AmtDisall43BJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }
            }

            public class AmtExciseCustomsVATOutstandingJSon
            {
                /// <summary>
                /// Dropped when null, so an empty instance of this wrapper writes {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }

           /// <summary>
           /// Has two optional branches, each dropped when null. Filling only TradingConcern writes
           /// a single key, and filling neither writes {}.
           /// </summary>
           public class PARTA_QDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingConcernJSon TradingConcern { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManfactrConcernJSon ManfactrConcern { get; set; }

                public class TradingConcernJSon
                {
                    /// <summary>
                    /// A null list is omitted. An empty list is still written as [], and rows are
                    /// written in list order.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<QuantitDetJSon> QuantitDet { get; set; }

                    /// <summary>
                    /// ItemName and UnitOfMeasure have no attribute or ShouldSerialize method, so
                    /// under default settings a null name is written as JSON null. The quantity
                    /// longs are always written.
                    /// </summary>
                    public class QuantitDetJSon
                    {
                        public string ItemName { get; set; }
                        public string UnitOfMeasure { get; set; }
                        public long OpeningStock { get; set; }
                        public long PurchaseQty { get; set; }
                        public long SaleQty { get; set; }
                        public long ClgStock { get; set; }
                        public long AnyShortExces { get; set; }
                    }
                }

                /// <summary>
                /// Raw materials and finished products are separate optional objects. Each holds
                /// its own QuantitDet list with a row type of its own.
                /// </summary>
                public class ManfactrConcernJSon
                {
                    /// <summary>
                    /// Dropped when null, independently of FinishrByProd.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RawMaterialJSon RawMaterial { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public FinishrByProdJSon FinishrByProd { get; set; }

                    public class RawMaterialJSon
                    {
                        /// <summary>
                        /// Same key name as the trading list, but the element type is
                        /// QuantitDetRawJson. Readers must not mix the row types.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<QuantitDetRawJson> QuantitDet { get; set; }

                        /// <summary>
                        /// PercentYld is the only double in the row and can hold a fraction such as
                        /// 92.5; the other quantities are whole longs. yldFinisProd starts with a
                        /// lower-case letter, so its default JSON key does too.
                        /// </summary>
                        public class QuantitDetRawJson
                        {
                            public string ItemName { get; set; }
                            public string UnitOfMeasure { get; set; }
                            public long OpeningStock { get; set; }
                            public long PurchaseQty { get; set; }
                            public long PrevYrConsum { get; set; }
                            public long SaleQty { get; set; }
                            public long ClgStock { get; set; }
                            public long yldFinisProd { get; set; }
                            public double PercentYld { get; set; }
                            public long AnyShortExces { get; set; }
                        }
                    }
                    public class FinishrByProdJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<QuantitDetFinJson> QuantitDet { get; set; }

                        /// <summary>
                        /// Differs from the trading row only by PrevyrManfact, which sits between
                        /// PurchaseQty and SaleQty. The properties are written in declaration
                        /// order.
                        /// </summary>
                        public class QuantitDetFinJson
                        {
                            public string ItemName { get; set; }
                            public string UnitOfMeasure { get; set; }
                            public long OpeningStock { get; set; }
                            public long PurchaseQty { get; set; }
                            public long PrevyrManfact { get; set; }
                            public long SaleQty { get; set; }
                            public long ClgStock { get; set; }
                            public long AnyShortExces { get; set; }
                        }
                    }
                }
            }

            /// <summary>
            /// OpeningBal, Receipts, Payments and ClosingStock carry no NullValueHandling
            /// attribute, unlike most object members here. Under default settings a null one is
            /// written as JSON null rather than left out. TotalOpenReceipts and TotalClPaymnts are
            /// stored values that the caller must keep in step with the parts.
            /// </summary>
            public class PARTA_OL
            {
                public OpeningBalJSon OpeningBal { get; set; }
                public ReceiptsJSon Receipts { get; set; }
                public long TotalOpenReceipts { get; set; }
                public PaymentsJSon Payments { get; set; }
                /// <summary>
                /// Typed as Closingstock2JSon, which has the same three longs as OpeningBalJSon
                /// except for the name of the total.
                /// </summary>
                public Closingstock2JSon ClosingStock { get; set; }
                public long TotalClPaymnts { get; set; }
            }

            public class OpeningBalJSon
            {
                public long CashInHand { get; set; }
                public long CashInBank { get; set; }
                public long TotalOpenBal { get; set; }
            }

            public class ReceiptsJSon
            {
                public long Interest { get; set; }
                public long Dividend { get; set; }
                /// <summary>
                /// Dropped when null, while TotalSaleofAssets below is a long and always written. A
                /// missing breakdown can therefore sit beside a nonzero total, and nothing here
                /// checks that they agree.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleOfAssetsJSon SaleOfAssets { get; set; }
                public long TotalSaleofAssets { get; set; }
                public long RlznDuesDebtors { get; set; }
                /// <summary>
                /// Uses the top-level OthersIncRecJSon, not a nested class. Its rows carry an extra
                /// TypeOfIncome string.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncRecJSon OthersIncRec { get; set; }
                public long TotOthersReceiptsOnly { get; set; }
                public long TotalOfReceipts { get; set; }

                /// <summary>
                /// Nested inside ReceiptsJSon, so outside code names it
                /// ReceiptsJSon.SaleOfAssetsJSon.
                /// </summary>
                public class SaleOfAssetsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleOfAssetsDtlsJSon> SaleOfAssetsDtls { get; set; }

                    /// <summary>
                    /// Each row is a free-text label and an amount. OthNatOfInc is written even
                    /// when null under default settings.
                    /// </summary>
                    public class SaleOfAssetsDtlsJSon
                    {
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }
            }

            public class OthersIncRecJSon
            {
                /// <summary>
                /// A null list is left out and an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersIncDtlOL> OthersIncDtls { get; set; }
            }

            public class OthersIncDtlOL
            {
                public string OthNatOfInc { get; set; }
                public string TypeOfIncome { get; set; }
                public long OthAmount { get; set; }
            }

            public class PaymentsJSon
            {
                public long RepaymentSecuredloan { get; set; }
                public long RepaymentUnsecuredloan { get; set; }
                public long RepaymentCreditors { get; set; }
                public long Commission { get; set; }
                /// <summary>
                /// Dropped when null. TotalOthersPayments and TotalPayments are still written as
                /// given.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersPaymentsJSon OthersPayments { get; set; }
                public long TotalOthersPayments { get; set; }
                public long TotalPayments { get; set; }
            }

            public class OthersPaymentsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPaymentsDtlsJSon> OthersPaymentsDtls { get; set; }
            }

            /// <summary>
            /// Same two fields as SaleOfAssetsDtlsJSon, but a distinct type, so the two cannot be
            /// used in place of each other.
            /// </summary>
            public class OthersPaymentsDtlsJSon
            {
                public string OthNatOfInc { get; set; }
                public long OthAmount { get; set; }
            }

            public class Closingstock2JSon
            {
                public long CashInHand { get; set; }
                public long CashInBank { get; set; }
                public long TotalClBal { get; set; }
            }

            public class ScheduleHPJSon
            {
                /// <summary>
                /// A null list is left out. Each entry is numbered by HPSNo, whose value is stored
                /// as given with no check for order or duplicates.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJSon> PropertyDetails { get; set; }
                /// <summary>
                /// Both longs are always written, and neither is derived from PropertyDetails.
                /// </summary>
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }

                public class PropertyDetailsJSon
                {
                    public long HPSNo { get; set; }
                    /// <summary>
                    /// The address object is dropped when null. Inside it, PinCode and ZipCode have
                    /// their own rules about being written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Addressdetailwithzipcode8JSon AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// Json.NET finds this method by name and calls it before writing
                    /// PropCoOwnedFlg. Null or "" leaves the key out, while " " is written, because
                    /// IsNullOrEmpty does not trim. Renaming either the property or the method
                    /// breaks the pairing, and the value is then always written.
                    /// </summary>
                    public bool ShouldSerializePropCoOwnedFlg()
                    {
                        if (string.IsNullOrEmpty(PropCoOwnedFlg)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// A double, so shares such as 33.33 keep their fraction. It is not checked
                    /// against the co-owners' shares.
                    /// </summary>
                    public double AssessePercentShareProp { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    /// <summary>
                    /// Has no ShouldSerialize method, so unlike PropCoOwnedFlg a null or empty
                    /// value is still written.
                    /// </summary>
                    public string ifLetOut { get; set; }
                    /// <summary>
                    /// Dropped when null. Each tenant row drops its own empty PAN, Aadhaar and
                    /// PANTAN strings.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    /// <summary>
                    /// Has no attribute, so under default settings a null Rentdetails is written as
                    /// JSON null.
                    /// </summary>
                    public RentdetailsSon Rentdetails { get; set; }

                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// Leaves the co-owner's PAN_CoOwner key out when it is null or empty. A
                        /// row can therefore carry an Aadhaar value, a PAN value, both or neither.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(PAN_CoOwner)) return false;
                            else return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        /// <summary>
                        /// Same rule as for the PAN: null or "" drops the key, while any other
                        /// text, even spaces, is written.
                        /// </summary>
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if(string.IsNullOrEmpty(Aadhaar_CoOwner))return false;
                            else return true;
                        }
                        /// <summary>
                        /// Always written, even as 0, and not summed against
                        /// AssessePercentShareProp.
                        /// </summary>
                        public double PercentShareProperty { get; set; }
                    }
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// Each of the three tenant identifiers is checked on its own. A tenant
                        /// with only PANofTenant set writes that key and drops the other two.
                        /// </summary>
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANofTenant)) return false;
                            else return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarofTenant)) return false;
                            else return true;
                        }
                        public string PANTANofTenant { get; set; }
                        /// <summary>
                        /// Uses the same null-or-empty test as the two methods above, so " " is
                        /// still written.
                        /// </summary>
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANTANofTenant)) return false;
                            else return true;
                        }
                    }
                }
            }

            public class Addressdetailwithzipcode8JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public int PinCode { get; set; }
                /// <summary>
                /// Unlike the string checks, this tests an int. PinCode 0, the default, is left
                /// out, and any nonzero value, even a negative one, is written. For example, 411001
                /// is written and 0 is not.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                     if (PinCode != 0) return true;
                    else return false;
                }

                public string ZipCode { get; set; }
                /// <summary>
                /// Independent of PinCode. An address with PinCode 0 and ZipCode "" writes neither
                /// key, while one with both set writes both.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode)) return false;
                    else return true;
                }

            }

            /// <summary>
            /// Every amount is a stored long. Values such as BalanceALV, ThirtyPercentOfBalance and
            /// IncomeOfHP are not computed from the others here, so the caller must keep them
            /// consistent.
            /// </summary>
            public class RentdetailsSon
            {
                public long AnnualLetableValue { get; set; }
                public long RentNotRealized { get; set; }
                public long LocalTaxes { get; set; }
                public long TotalUnrealizedAndTax { get; set; }
                public long BalanceALV { get; set; }
                public long AnnualOfPropOwned { get; set; }
                public long ThirtyPercentOfBalance { get; set; }
                public long IntOnBorwCap { get; set; }
                public long TotalDeduct { get; set; }
                public long ArrearsUnrealizedRentRcvd { get; set; }
                public long IncomeOfHP { get; set; }
            }

            public class CorpScheduleBPJSon
            {
                /// <summary>
                /// These three objects and the long below have no attribute, so under default
                /// settings nulls are written. Only BusSetoffCurrYr is dropped when null.
                /// </summary>
                public BusinessIncOthThanSpecJSon BusinessIncOthThanSpec { get; set; }
                public SpecBusinessIncJSon SpecBusinessInc { get; set; }
                public IncSpecifiedBusinessJSon IncSpecifiedBusiness { get; set; }
                public long IncChrgUnHdProftGain { get; set; }
                /// <summary>
                /// BusSetoffCurrYrJSon is referenced here but has no members shown. Only its null
                /// handling is known: it is left out when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }

                public class BusinessIncOthThanSpecJSon
                {
                    public long ProfBfrTaxPL { get; set; }
                    public long NetPLFromSpecBus { get; set; }
                    public long NetProfLossSpecifiedBus { get; set; }
                    /// <summary>
                    /// Dropped when null. PLUs44sChapXIIGOthrUs115B after it is always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncRecCredPLOthHeadDtlsJSon IncRecCredPLOthHeadDtls { get; set; }
                    public long PLUs44sChapXIIGOthrUs115B { get; set; }
                    /// <summary>
                    /// Dropped when null, while the neighbouring PLUs44sChapXIIGUs115B long is
                    /// always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ProfitLossInclRefrdSecJSon ProfitLossInclRefrdSec { get; set; }
                    public long PLUs44sChapXIIGUs115B { get; set; }
                    /// <summary>
                    /// No attribute, unlike the two members above, so a null value is written as
                    /// null.
                    /// </summary>
                    public ProfitFrmActCvrdJSon ProfitFrmActCvrd { get; set; }
                    public long TotalProfitFrmActCvrd { get; set; }
                    /// <summary>
                    /// Also has no attribute. IncCredPLJSon itself drops a null OtherExmptIncDtls
                    /// list.
                    /// </summary>
                    public IncCredPLJSon IncCredPL { get; set; }
                    public long BalancePLOthThanSpecBus { get; set; }
                    /// <summary>
                    /// No attribute here either. A null value is written as null under default
                    /// settings.
                    /// </summary>
                    public ExpDebToPLOthHeadDtlsJSon ExpDebToPLOthHeadDtls { get; set; }
                    public long ExpDebToPLExemptInc { get; set; }
                    public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                    public long TotExpDebPL { get; set; }
                    public long AdjustedPLOthThanSpecBus { get; set; }
                    public long DepreciationDebPLCosAct { get; set; }
                    /// <summary>
                    /// The two allowance amounts and TotDeprAllowITAct are stored separately, and
                    /// nothing adds them together.
                    /// </summary>
                    public DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }
                    public long AdjustPLAfterDeprOthSpecInc { get; set; }
                    public long AmtDebPLDisallowUs36 { get; set; }
                    public long AmtDebPLDisallowUs37 { get; set; }
                    public long AmtDebPLDisallowUs40 { get; set; }
                    public long AmtDebPLDisallowUs40A { get; set; }
                    public long AmtDebPLDisallowUs43B { get; set; }
                    public long InterestDisAllowUs23SMEAct { get; set; }
                    public long DeemIncUs41 { get; set; }
                    public long DeemIncUs3380HHD80IA { get; set; }
                    public long DeemIncUs32AC { get; set; }
                    public long DeemIncUs32AD { get; set; }
                    public long DeemIncUs33AB { get; set; }
                    public long DeemIncUs33ABA { get; set; }
                    public long DeemIncUs35ABA { get; set; }
                    public long DeemIncUs35ABB { get; set; }
                    public long DeemIncUs35AC { get; set; }
                    public long DeemIncUs40A3A { get; set; }
                    public long DeemIncUs33AC { get; set; }
                    public long DeemIncUs72A { get; set; }
                    public long DeemIncUs80HHD { get; set; }
                    public long DeemIncUs80IA { get; set; }
                    public long DeemIncUs43CA { get; set; }
                    public long OthItemDisallowUs28To44DA { get; set; }
                    public long AnyOthIncNotInclInExpDisallowPL { get; set; }
                    public long SalaryExpDisallowPL { get; set; }
                    public long BonusExpDisallowPL { get; set; }
                    public long CommissionExpDisallowPL { get; set; }
                    public long InterestExpDisallowPL { get; set; }
                    public long OthersExpDisallowPL { get; set; }
                    public long IncProfDecLossAccICDSAdj { get; set; }
                    /// <summary>
                    /// A stored total, like TotDeductionAmts further down. None of the running
                    /// subtotals in this class are derived from the lines around them.
                    /// </summary>
                    public long TotAfterAddToPLDeprOthSpecInc { get; set; }
                    public long DeductUs32_1_iii { get; set; }
                    public long Amt32AC { get; set; }
                    public long DebPLUs35ExcessAmt { get; set; }
                    public long AmtDisallUs40NowAllow { get; set; }
                    public long AmtDisallUs43BNowAllow { get; set; }
                    public long AnyOthAmtAllDeduct { get; set; }
                    public long DecProfIncLossAccICDSAdj { get; set; }
                    public long TotDeductionAmts { get; set; }
                    public long PLAftAdjDedBusOthThanSpec { get; set; }
                    /// <summary>
                    /// The only object member between TotDeductionAmts and the rule amounts. It has
                    /// no attribute, so a null value is written as null.
                    /// </summary>
                    public DeemedProfitBusUsJSon DeemedProfitBusUs { get; set; }
                    public long NetPLAftAdjBusOthThanSpec { get; set; }
                    public long NetPLBusOthThanSpec7A7B7C { get; set; }
                    public long ChrgblIncUndrRule7 { get; set; }
                    public long DeemedChrgblIncUndrRule7A { get; set; }
                    public long DeemedChrgblIncUndrRule7B1 { get; set; }
                    public long DeemedChrgblIncUndrRule7B1A { get; set; }
                    public long DeemedChrgblIncUndrRule8 { get; set; }
                    public long IncomeOtherThanRule { get; set; }
                    public long BalIncDeemedFrmAgri { get; set; }
                }
            }

            public class IncRecCredPLOthHeadDtlsJSon
            {
                /// <summary>
                /// Seven longs that are always written. UnderSec115BBF and UnderSec115BBG also
                /// appear in ExpDebToPLOthHeadDtlsJSon, which lacks Dividend and OtherThanDividend.
                /// </summary>
                public long HouseProperty { get; set; }
                public long CapitalGains { get; set; }
                public long OtherSources { get; set; }
                public long Dividend { get; set; }
                public long OtherThanDividend { get; set; }
                public long UnderSec115BBF { get; set; }
                public long UnderSec115BBG { get; set; }
            }

            public class ProfitLossInclRefrdSecJSon
            {
                /// <summary>
                /// All nine fields are always written and none is derived from another. A section
                /// with nothing to report writes zeros.
                /// </summary>
                public long ProfitLossUs44AE { get; set; }
                public long ProfitLossUs44B { get; set; }
                public long ProfitLossUs44BB { get; set; }
                public long ProfitLossUs44BBA { get; set; }
                public long ProfitLossUs44BBB { get; set; }
                public long ProfitLossUs44D { get; set; }
                public long ProfitLossUs44DA { get; set; }
                public long ProfitChapterXIIG { get; set; }
                public long FirstSchITActOthr115B { get; set; }
            }

            public class ProfitFrmActCvrdJSon
            {
                /// <summary>
                /// The five rule amounts line up with the ChrgblIncUndrRule7 to
                /// DeemedChrgblIncUndrRule8 fields of BusinessIncOthThanSpecJSon by name only. No
                /// code here links them.
                /// </summary>
                public long ProfitFrmActCvrdUndrRule7 { get; set; }
                public long ProfitFrmActCvrdUndrRule7A { get; set; }
                public long ProfitFrmActCvrdUndrRule7B1 { get; set; }
                public long ProfitFrmActCvrdUndrRule7B1A { get; set; }
                public long ProfitFrmActCvrdUndrRule8 { get; set; }
            }

            public class IncCredPLJSon
            {
                public long FirmShareInc { get; set; }
                /// <summary>
                /// Dropped when null. OthExempInc and TotExempInc are always written and are not
                /// summed from the rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExmptIncDtlsJson> OtherExmptIncDtls { get; set; }
                public long AOPBOISharInc { get; set; }
                public long OthExempInc { get; set; }
                public long TotExempInc { get; set; }

                /// <summary>
                /// Each row pairs a name with an amount. OperatingRevenueName is written as null
                /// under default settings when unset.
                /// </summary>
                public class OtherExmptIncDtlsJson
                {
                    public string OperatingRevenueName { get; set; }
                    public long OperatingRevenueAmt { get; set; }

                }
            }

            public class ExpDebToPLOthHeadDtlsJSon
            {
                /// <summary>
                /// Same keys as IncRecCredPLOthHeadDtlsJSon minus the two dividend fields, so the
                /// two classes are not interchangeable.
                /// </summary>
                public long HouseProperty { get; set; }
                public long CapitalGains { get; set; }
                public long OtherSources { get; set; }
                public long UnderSec115BBF { get; set; }
                public long UnderSec115BBG { get; set; }
            }

            public class DepreciationAllowITAct32JSon
            {
                /// <summary>
                /// Has the 32_1_ii field before 32_1_i, and the properties are written in that
                /// declared order.
                /// </summary>
                public long DepreciationAllowUs32_1_ii { get; set; }
                public long DepreciationAllowUs32_1_i { get; set; }
                public long TotDeprAllowITAct { get; set; }
            }

            public partial class DeemedProfitBusUsJSon
            {
                /// <summary>
                /// Seven section amounts, each always written. No total field is declared alongside
                /// them.
                /// </summary>
                public long Section44AE { get; set; }
                public long Section44B { get; set; }
                public long Section44BB { get; set; }
                public long Section44BBA { get; set; }
                public long Section44BBB { get; set; }
                public long Section44D { get; set; }
                public long Section44DA { get; set; }
            }
        }
    }
}

/*
 * Declares the data shapes that Newtonsoft.Json converts to and from JSON for one nested part of a
 * larger return object; the types hold values and contain no calculation. Each type is a plain
 * property bag whose JSON keys follow the C# property names under default settings, and objects
 * nest by reference, so one root object serializes into the whole subtree. Optional parts are left
 * out of the output in two ways: a null-valued property marked NullValueHandling.Ignore is
 * skipped, and a ShouldSerializeX method tells the serializer to skip property X. Totals such as
 * TotalPnL or TotalOfReceipts are stored fields, so callers must fill them before serializing.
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
            public partial class ItemsReclsfdPnLJSon
            {
                /// <summary>
                /// A null list is left out of the JSON entirely, but an empty list is still written
                /// as [] because only null triggers the Ignore rule.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                /// <summary>
                /// Nothing in this class adds up OtherIncDtls or these figures; the serializer
                /// writes whatever the caller stored. An unset long is written as 0, not skipped.
                /// </summary>
                public long OthersTotal { get; set; }
                public long IncomeTaxReclsPnL { get; set; }
                public long TotalPnL { get; set; }

                /// <summary>
                /// One entry of OtherIncDtls, pairing a free-text description with a whole-number
                /// amount. Because Amount is a long, fractional values cannot be held here.
                /// </summary>
                public class OtherIncDtlsJson
                {
                    public string NatureOfIncome { get; set; }
                    public long Amount { get; set; }
                }
            }

            /// <summary>
            /// Mixes flat numbers and strings with nested blocks. Only MethodOfValClgStk is skipped
            /// when null; every other nested block lacks the Ignore attribute, so an unassigned one
            /// goes out as JSON null under default settings.
            /// </summary>
            public class PARTA_OIJSon
            {
                /// <summary>
                /// The flag and method fields are plain strings with no ShouldSerialize check, so
                /// null is written as null and "" is written as an empty string.
                /// </summary>
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                public long DecProOrIncLossUs145_2 { get; set; }
                /// <summary>
                /// This is the only nested block in this class that may be absent; leaving it null
                /// removes the key rather than writing null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MethodOfValClgStkJSon MethodOfValClgStk { get; set; }
                /// <summary>
                /// The following blocks are written even when null. Code that reads this JSON back
                /// must allow for null on these keys, and code that builds it should assign each
                /// block.
                /// </summary>
                public NoCredToPLAmtJSon NoCredToPLAmt { get; set; }
                public AmtDisallUs36JSo AmtDisallUs36 { get; set; }
                public AmtDisallUs37JSon AmtDisallUs37 { get; set; }
                public AmtDisallUs40JSon AmtDisallUs40 { get; set; }
                public AmtDisallUs40AJSon AmtDisallUs40A { get; set; }
                public AmtDisallUs43BPyNowAllJSon AmtDisallUs43BPyNowAll { get; set; }
                public AmtDisall43BJSon AmtDisall43B { get; set; }
                public AmtExciseCustomsVATOutstandingJSon AmtExciseCustomsVATOutstanding { get; set; }
                public long DeemedProfUs33ABs { get; set; }
                public long DeemedProfUs33AB { get; set; }
                public long DeemedProfUs33ABA { get; set; }
                public long DeemedProfUs33AC { get; set; }
                public long ProfTaxAmtUs41 { get; set; }
                public long PriorAmtIncCrDrPL { get; set; }
                public long AmountOfExpDisAllwUs14A { get; set; }
                public string ScheduleTPSAFlg { get; set; }
            }

            /// <summary>
            /// Values for MethodOfValClgStk: two free-text fields, a change flag and two
            /// whole-number amounts. None of the members is conditional, so all five keys always
            /// appear when the block itself is present.
            /// </summary>
            public class MethodOfValClgStkJSon
            {
                public string ValRawMaterial { get; set; }
                public string ValFinishedGoods { get; set; }
                public string ChngStockValMetFlg { get; set; }
                public long EffectOnPL { get; set; }
                public long DecProOrIncLossUs145_A { get; set; }
            }

            /// <summary>
            /// TotNoCredToPLAmt is not derived from the five fields above it. For example, if 10
            /// and 20 are stored in two of them, the caller must set 30 itself, or the JSON carries
            /// an inconsistent total.
            /// </summary>
            public class NoCredToPLAmtJSon
            {
                public long Section28Items { get; set; }
                public long ProformaCreditsDue { get; set; }
                public long PrevYrEscalClaim { get; set; }
                public long OthItemInc { get; set; }
                public long CapReceipt { get; set; }
                public long TotNoCredToPLAmt { get; set; }
            }

            /// <summary>
            /// The block that PARTA_OIJSon.AmtDisallUs36 points to. Every long member is always
            /// written, with 0 for any the caller leaves unset.
            /// </summary>
            public class AmtDisallUs36JSo
            {
                public long StkInsurPrem { get; set; }
                public long EmpHealthInsurPrem { get; set; }
                public long EmpBonusCommSum { get; set; }
                public long IntOnBorrCap { get; set; }
                public long ZeroCoupBondDisc { get; set; }
                public long RecogPFContribAmt { get; set; }
                public long AppSuperAnnFundAmt { get; set; }
                public long PensionSchemeSec80CCD { get; set; }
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
                /// <summary>
                /// A stored total like the others; no getter logic keeps it equal to the sum of the
                /// fields above.
                /// </summary>
                public long TotAmtDisallUs36 { get; set; }
                /// <summary>
                /// The employee count block is optional: when null the key is omitted, while the
                /// sibling amounts are still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NoOfEmployeesEmployedJSon NoOfEmployeesEmployed { get; set; }
            }

            /// <summary>
            /// Total is independent of the two counts. With 5 and 2 stored above, the caller must
            /// assign 7 for the output to agree.
            /// </summary>
            public class NoOfEmployeesEmployedJSon
            {
                public long DeployedInIndia { get; set; }
                public long DeployedOutSideIndia { get; set; }
                public long Total { get; set; }
            }

            /// <summary>
            /// Referenced by PARTA_OIJSon.AmtDisallUs37; as with the other blocks, TotAmtDisallUs37
            /// is caller-maintained.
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
            /// Referenced by PARTA_OIJSon.AmtDisallUs40. The final member comes after the total and
            /// is a separate figure, not part of TotAmtDisallUs40.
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
                public long AnyOthDisallowance { get; set; }
                public long TotAmtDisallUs40 { get; set; }
                public long AnyAmtOfSec40AllowPrevYr { get; set; }
            }

            /// <summary>
            /// Referenced by PARTA_OIJSon.AmtDisallUs40A; all six longs are emitted
            /// unconditionally.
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
            /// A one-member wrapper. If AmtUs43B is null the key is dropped and the wrapper
            /// serializes as an empty object {}, not as null.
            /// </summary>
            public class AmtDisallUs43BPyNowAllJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }
                
            }
            /// <summary>
            /// Shared by both 43B wrappers, so adding, renaming or removing a member here changes
            /// the JSON of AmtDisallUs43BPyNowAll and AmtDisall43B together.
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
                public long MSEPayable { get; set; }
                /// <summary>
                /// Stored total; nothing here ties it to the nine amounts above.
                /// </summary>
                public long TotAmtUs43b { get; set; }
            }

            /// <summary>
            /// Same shape as AmtDisallUs43BPyNowAllJSon under a different class name, so the two
            /// PARTA_OIJSon properties can be filled independently.
            /// </summary>
            public class AmtDisall43BJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }
            }

            /// <summary>
            /// The inner ExciseCustomsVAT is optional, but
            /// PARTA_OIJSon.AmtExciseCustomsVATOutstanding itself has no Ignore attribute, so an
            /// unset wrapper is written as null while a set wrapper with a null inner value is
            /// written as {}.
            /// </summary>
            public class AmtExciseCustomsVATOutstandingJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Holds two optional branches. Each is omitted when null, so a caller can fill one,
            /// both or neither; with neither the result is {}.
            /// </summary>
            public class PARTA_QDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingConcernJSon TradingConcern { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManfactrConcernJSon ManfactrConcern { get; set; }

                /// <summary>
                /// Trading rows live in QuantitDet; a null list drops the key and leaves the
                /// wrapper as {}.
                /// </summary>
                public class TradingConcernJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TradingConcernQDJSon> QuantitDet { get; set; }

                    /// <summary>
                    /// One item row. Quantities are longs, so only whole units can be stored.
                    /// </summary>
                    public class TradingConcernQDJSon
                    {
                        public string ItemName { get; set; }
                        public string UnitOfMeasure { get; set; }
                        public long OpeningStock { get; set; }
                        public long PurchaseQty { get; set; }
                        public long SaleQty { get; set; }
                        public long ClgStock { get; set; }
                        /// <summary>
                        /// AnyShortExces is stored as given; it is not computed from opening stock,
                        /// purchases, sales and closing stock.
                        /// </summary>
                        public long AnyShortExces { get; set; }
                    }
                }

                /// <summary>
                /// Two optional sub-blocks. Each is dropped when null, independently of the other.
                /// </summary>
                public class ManfactrConcernJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RawMaterialJSon RawMaterial { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public FinishrByProdJSon FinishrByProd { get; set; }

                    /// <summary>
                    /// Wraps the raw material row list under the same QuantitDet key name used by
                    /// the other concern types.
                    /// </summary>
                    public class RawMaterialJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<RawMaterialQDJson> QuantitDet { get; set; }

                        /// <summary>
                        /// Raw material row. Beyond the trading fields it carries consumption and
                        /// yield figures.
                        /// </summary>
                        public class RawMaterialQDJson
                        {
                            public string ItemName { get; set; }
                            public string UnitOfMeasure { get; set; }
                            public long OpeningStock { get; set; }
                            public long PurchaseQty { get; set; }
                            public long PrevYrConsum { get; set; }
                            public long SaleQty { get; set; }
                            public long ClgStock { get; set; }
                            public long yldFinisProd { get; set; }
                            /// <summary>
                            /// PercentYld is the only floating-point field in the row, so it can
                            /// hold fractions such as 12.5, while yldFinisProd is a whole number.
                            /// </summary>
                            public double PercentYld { get; set; }
                            public long AnyShortExces { get; set; }
                        }
                    }

                    /// <summary>
                    /// Wraps the finished and by-product row list, again under the QuantitDet key.
                    /// </summary>
                    public class FinishrByProdJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<FinishrByProdQDJson> QuantitDet { get; set; }

                        /// <summary>
                        /// Finished or by-product row; PrevyrManfact takes the place that
                        /// PrevYrConsum has in the raw material row.
                        /// </summary>
                        public class FinishrByProdQDJson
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
            /// Opening balance plus receipts against payments plus closing balance. None of the
            /// four references has an Ignore attribute, so each is written as null when unassigned.
            /// </summary>
            public class PARTA_OL
            {
                public OpeningBalJSon OpeningBal { get; set; }
                public ReceiptsJSon Receipts { get; set; }
                /// <summary>
                /// Stored, not summed from OpeningBal and Receipts; TotalClPaymnts below likewise
                /// has to be set by the caller.
                /// </summary>
                public long TotalOpenReceipts { get; set; }
                public PaymentsJSon Payments { get; set; }
                public Closingstock2JSon ClosingStock { get; set; }
                public long TotalClPaymnts { get; set; }
            }

            /// <summary>
            /// TotalOpenBal is independent of CashInHand and CashInBank; callers keep it equal to
            /// their sum.
            /// </summary>
            public class OpeningBalJSon
            {
                public long CashInHand { get; set; }
                public long CashInBank { get; set; }
                public long TotalOpenBal { get; set; }
            }

            /// <summary>
            /// Interest and Dividend are always written. The two nested blocks below are optional
            /// and vanish from the JSON when null.
            /// </summary>
            public class ReceiptsJSon
            {
                public long Interest { get; set; }
                public long Dividend { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleOfAssetsJSon SaleOfAssets { get; set; }

                /// <summary>
                /// Nested wrapper for asset sale rows. A null list leaves it as {}, and a null
                /// wrapper removes the SaleOfAssets key.
                /// </summary>
                public class SaleOfAssetsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleOfAssetsDtlsJSon> SaleOfAssetsDtls { get; set; }

                    /// <summary>
                    /// Row shape with the same two keys as OthersIncDtlOL and
                    /// OthersPaymentsDtlsJSon, though it is a separate class.
                    /// </summary>
                    public class SaleOfAssetsDtlsJSon
                    {
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }

                /// <summary>
                /// The total for asset sales is a stored field and is written even when
                /// SaleOfAssets is omitted.
                /// </summary>
                public long TotalSaleofAssets { get; set; }
                public long RlznDuesDebtors { get; set; }

                /// <summary>
                /// Optional list wrapper; TotOthersReceiptsOnly and TotalOfReceipts are still
                /// written as stored numbers when it is left null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncRecJSon OthersIncRec { get; set; }
                public long TotOthersReceiptsOnly { get; set; }
                public long TotalOfReceipts { get; set; }
            }

            public class OthersIncRecJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersIncDtlOL> OthersIncDtls { get; set; }
            }

            /// <summary>
            /// Receipt row with an extra optional TypeOfIncome, which the payment row lacks.
            /// </summary>
            public class OthersIncDtlOL
            {
                public string OthNatOfInc { get; set; }
                /// <summary>
                /// The attribute alone skips only null; the ShouldSerialize method below also skips
                /// the empty string. Together, null and "" both drop the key, but " " is not empty
                /// and is written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string TypeOfIncome { get; set; }
                /// <summary>
                /// Newtonsoft calls a method named ShouldSerialize plus a property name before
                /// writing that property. A false return skips the property, so TypeOfIncome
                /// appears only when it holds at least one character.
                /// </summary>
                public bool ShouldSerializeTypeOfIncome()
                {
                    if (String.IsNullOrEmpty(TypeOfIncome))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// OthAmount has no such check and is always written, 0 included.
                /// </summary>
                public long OthAmount { get; set; }
            }

            /// <summary>
            /// The four repayment and commission amounts are always written; OthersPayments is
            /// optional and its total is stored separately.
            /// </summary>
            public class PaymentsJSon
            {
                public long RepaymentSecuredloan { get; set; }
                public long RepaymentUnsecuredloan { get; set; }
                public long RepaymentCreditors { get; set; }
                public long Commission { get; set; }
                /// <summary>
                /// A null OthersPayments drops the key, but TotalOthersPayments is still written as
                /// whatever number the caller stored.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersPaymentsJSon OthersPayments { get; set; }
                public long TotalOthersPayments { get; set; }
                public long TotalPayments { get; set; }
            }

            /// <summary>
            /// List wrapper for payment rows; a null list leaves it as {}.
            /// </summary>
            public class OthersPaymentsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPaymentsDtlsJSon> OthersPaymentsDtls { get; set; }
            }

            /// <summary>
            /// Payment row with no optional members: both keys are always present.
            /// </summary>
            public class OthersPaymentsDtlsJSon
            {
                public string OthNatOfInc { get; set; }
                public long OthAmount { get; set; }
            }

            /// <summary>
            /// Closing counterpart of OpeningBalJSon; TotalClBal is stored rather than summed.
            /// </summary>
            public class Closingstock2JSon
            {
                public long CashInHand { get; set; }
                public long CashInBank { get; set; }
                public long TotalClBal { get; set; }
            }

            /// <summary>
            /// A null PropertyDetails drops the list, while the two totals are always written.
            /// </summary>
            public class ScheduleHPJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJSon> PropertyDetails { get; set; }
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }

                /// <summary>
                /// One property entry. It combines conditional keys (address, co-owner flag,
                /// co-owners, tenants) with fields that are always present.
                /// </summary>
                public class PropertyDetailsJSon
                {
                    /// <summary>
                    /// HPSNo is a long with no check, so an unset value is written as 0.
                    /// </summary>
                    public long HPSNo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Addressdetailwithzipcode8JSon AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// Drops PropCoOwnedFlg when it is null or "". Any other value, however short,
                    /// is written.
                    /// </summary>
                    public bool ShouldSerializePropCoOwnedFlg()
                    {
                        if (String.IsNullOrEmpty(PropCoOwnedFlg))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Plain double, always written; 0.0 appears when the caller leaves it unset.
                    /// </summary>
                    public double AssessePercentShareProp { get; set; }
                    /// <summary>
                    /// CoOwners and TenantDetails are dropped only when null; an empty list still
                    /// produces [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    /// <summary>
                    /// ifLetOut has no ShouldSerialize method, so null is written as null.
                    /// </summary>
                    public string ifLetOut { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    /// <summary>
                    /// Rentdetails lacks the Ignore attribute and is written as null when
                    /// unassigned.
                    /// </summary>
                    public RentdetailsSon Rentdetails { get; set; }

                    /// <summary>
                    /// Co-owner row. PAN_CoOwner and Aadhaar_CoOwner are each written only when
                    /// non-empty, so a row may carry either, both or neither.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// False for null or "", which removes PAN_CoOwner from the output.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (String.IsNullOrEmpty(PAN_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        /// <summary>
                        /// Same rule for Aadhaar_CoOwner, checked independently of the PAN field.
                        /// </summary>
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (String.IsNullOrEmpty(Aadhaar_CoOwner))
                                return false;
                            else
                                return true;
                        }

                        public double PercentShareProperty { get; set; }
                    }

                    /// <summary>
                    /// Tenant row with three identifier strings, each gated by its own
                    /// ShouldSerialize method; NameofTenant has no gate and is always written.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// Skips PANofTenant when null or empty.
                        /// </summary>
                        public bool ShouldSerializePANofTenant()
                        {
                            if (String.IsNullOrEmpty(PANofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        /// <summary>
                        /// Skips AadhaarofTenant when null or empty.
                        /// </summary>
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (String.IsNullOrEmpty(AadhaarofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string PANTANofTenant { get; set; }
                        /// <summary>
                        /// Skips PANTANofTenant when null or empty; the three checks do not depend
                        /// on each other.
                        /// </summary>
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (String.IsNullOrEmpty(PANTANofTenant))
                                return false;
                            else
                                return true;
                        }
                    }
                }
            }

            /// <summary>
            /// Address shape used by PropertyDetailsJSon. Its two postal-code fields are
            /// conditional, the other strings are always written.
            /// </summary>
            public class Addressdetailwithzipcode8JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public int PinCode { get; set; }
                /// <summary>
                /// PinCode is an int and cannot be null, so 0 is the value for absent. 0 drops the
                /// key, and any other value, negatives included, is written.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode != 0)
                        return true;
                    else
                        return false;
                }
                public string ZipCode { get; set; }
                /// <summary>
                /// ZipCode is a string and is dropped when null or "", so an address can carry
                /// PinCode, ZipCode, both or neither.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (String.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// Rent and deduction figures. Intermediate results such as BalanceALV,
            /// ThirtyPercentOfBalance and IncomeOfHP are stored fields, so the arithmetic happens
            /// in the caller.
            /// </summary>
            public class RentdetailsSon
            {
                public long AnnualLetableValue { get; set; }
                public long RentNotRealized { get; set; }
                public long LocalTaxes { get; set; }
                /// <summary>
                /// Stored; no logic adds RentNotRealized and LocalTaxes into it.
                /// </summary>
                public long TotalUnrealizedAndTax { get; set; }
                public long BalanceALV { get; set; }
                public long AnnualOfPropOwned { get; set; }
                public long ThirtyPercentOfBalance { get; set; }
                public long IntOnBorwCap { get; set; }
                /// <summary>
                /// The only optional member here. When null, TotalDeduct and the other longs are
                /// still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section24BJSon Section24B { get; set; }
                public long TotalDeduct { get; set; }
                public long ArrearsUnrealizedRentRcvd { get; set; }
                public long IncomeOfHP { get; set; }
            }

            /// <summary>
            /// The loan rows are optional, while TotalInterestUs24B is always written and is not
            /// derived from the rows.
            /// </summary>
            public class Section24BJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Section24BDtlsJson> Section24BDtls { get; set; }
                public long TotalInterestUs24B { get; set; }

                /// <summary>
                /// One loan row. Only DateofLoan is conditional; the three amounts are always
                /// written.
                /// </summary>
                public class Section24BDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }

                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// DateofLoan is kept as a string in whatever format the caller supplies, and
                    /// it is omitted when null or empty.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (String.IsNullOrEmpty(DateofLoan))
                            return false;
                        else
                            return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long InterestUs24B { get; set; }
                }
            }

            public partial class CorpScheduleBPJSon
            {
                /// <summary>
                /// These three sub-objects have no Ignore attribute and appear as null when unset;
                /// BusSetoffCurrYr below is optional.
                /// </summary>
                public BusinessIncOthThanSpecJSon BusinessIncOthThanSpec { get; set; }
                public SpecBusinessIncJSon SpecBusinessInc { get; set; }
                public IncSpecifiedBusinessJSon IncSpecifiedBusiness { get; set; }
                public long IncChrgUnHdProftGain { get; set; }
                /// <summary>
                /// When null, the key is absent rather than null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }

                public partial class BusinessIncOthThanSpecJSon
                {
                    /// <summary>
                    /// Long chain of profit figures in which each stored line, such as
                    /// BalancePLOthThanSpecBus or AdjustedPLOthThanSpecBus, is supplied by the
                    /// caller and not computed here.
                    /// </summary>
                    public long ProfBfrTaxPL { get; set; }
                    public long NetPLFromSpecBus { get; set; }
                    public long NetProfLossSpecifiedBus { get; set; }
                    /// <summary>
                    /// Optional detail block, dropped when null, whereas the expense counterpart
                    /// ExpDebToPLOthHeadDtls further down has no Ignore attribute and is written as
                    /// null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                    public long PLUs44sChapXIIGOthrUs115B { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ProfitLossInclRefrdSecJSon ProfitLossInclRefrdSec { get; set; }
                    public long PLUs44sChapXIIGUs115B { get; set; }
                    /// <summary>
                    /// ProfitFrmActCvrd is always written, null included, and TotalProfitFrmActCvrd
                    /// is kept separately.
                    /// </summary>
                    public ProfitFrmActCvrdJSon ProfitFrmActCvrd { get; set; }
                    public long TotalProfitFrmActCvrd { get; set; }
                    public long ProfitFrmEligBus10TIA { get; set; }
                    public IncCredPLJSon IncCredPL { get; set; }
                    public long BalancePLOthThanSpecBus { get; set; }
                    public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadDtls { get; set; }
                    public long ExpDebToPLExemptInc { get; set; }
                    public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                    public long TotExpDebPL { get; set; }
                    public long AdjustedPLOthThanSpecBus { get; set; }
                    public long DepreciationDebPLCosAct { get; set; }
                    public DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }
                    public long AdjustPLAfterDeprOthSpecInc { get; set; }
                    public long AmtDebPLDisallowUs36 { get; set; }
                    public long AmtDebPLDisallowUs37 { get; set; }
                    public long AmtDebPLDisallowUs40 { get; set; }
                    public long AmtDebPLDisallowUs40A { get; set; }
                    public long AmtDebPLDisallowUs43B { get; set; }
                    public long InterestDisAllowUs23SMEAct { get; set; }
                    /// <summary>
                    /// Each deemed-income figure is an independent long, written as 0 when unset,
                    /// and none of them feeds any total inside this class.
                    /// </summary>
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
                }
            }

        }
    }
}

// Nested classes that ITR6U_25MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        partial class ITRJSon
        {
            // Taken from ITR6_25MainJson (BriteRex.API21.2.cs), the nearest year that declares it.
            public class Interestexpdrtdtls1JSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long InterestExpdr { get; set; }
            }
            // Taken from ITR6_25MainJson (BriteRex.API21.2.cs), the nearest year that declares it.
            /// <summary> Other Comprehensive Income</summary>
            public class OtherComprnsvIncJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ItemsNotReclsfdPnLJSon ItemsNotReclsfdPnL { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ItemsReclsfdPnLJSon ItemsReclsfdPnL { get; set; }
                /// <summary>
                /// TotalComprIncome is always written and is not computed here from the two item
                /// groups.
                /// </summary>
                public long TotalComprIncome { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            /// <summary>
            /// Accounting method and disallowance details. Only MethodOfValClgStk drops out when
            /// null; the other nested objects carry no ignore attribute, so an unset one is written
            /// as JSON null instead of being left out.
            /// </summary>
            public class PARTA_OIJSon
            {
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                public long DecProOrIncLossUs145_2 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MethodOfValClgStkJSon MethodOfValClgStk { get; set; }
                public NoCredToPLAmtJSon NoCredToPLAmt { get; set; }
                public AmtDisallUs36JSo AmtDisallUs36 { get; set; }
                public AmtDisallUs37JSon AmtDisallUs37 { get; set; }
                public AmtDisallUs40JSon AmtDisallUs40 { get; set; }
                public AmtDisallUs40AJSon AmtDisallUs40A { get; set; }
                public AmtDisallUs43BPyNowAllJSon AmtDisallUs43BPyNowAll { get; set; }
                public AmtDisall43BJSon AmtDisall43B { get; set; }
                public AmtExciseCustomsVATOutstandingJSon AmtExciseCustomsVATOutstanding { get; set; }
                public long DeemedProfUs33ABs { get; set; }
                /// <summary>
                /// DeemedProfUs33ABs and DeemedProfUs33AB are two separate properties whose names
                /// differ only by the trailing s, and both are serialized. Keep them apart when
                /// mapping values.
                /// </summary>
                public long DeemedProfUs33AB { get; set; }
                public long DeemedProfUs33ABA { get; set; }
                public long DeemedProfUs33AC { get; set; }
                public long ProfTaxAmtUs41 { get; set; }
                public long PriorAmtIncCrDrPL { get; set; }
                public long AmountOfExpDisAllwUs14A { get; set; }
                public string ScheduleTPSAFlg { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            /// <summary>
            /// The receipts and payments account. OpeningBal, Receipts, Payments and ClosingStock
            /// have no ignore attribute, so each is written as null when unset. The totals are
            /// stored values, and the caller must keep them equal to the sums of the related parts.
            /// </summary>
            public class PARTA_OL
            {
                public OpeningBalJSon OpeningBal { get; set; }
                public ReceiptsJSon Receipts { get; set; }
                public long TotalOpenReceipts { get; set; }
                public PaymentsJSon Payments { get; set; }
                /// <summary>
                /// ClosingStock has type Closingstock2JSon and holds closing cash in hand and cash
                /// at bank, with TotalClBal beside them.
                /// </summary>
                public Closingstock2JSon ClosingStock { get; set; }
                public long TotalClPaymnts { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            /// <summary>
            /// Quantity details for stock. TradingConcern and ManfactrConcern are each dropped when
            /// null, so a return can include either one, both or neither.
            /// </summary>
            public class PARTA_QDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingConcernJSon TradingConcern { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManfactrConcernJSon ManfactrConcern { get; set; }

                public class TradingConcernJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TradingConcernQDJSon> QuantitDet { get; set; }

                    public class TradingConcernQDJSon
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

                public class ManfactrConcernJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RawMaterialJSon RawMaterial { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public FinishrByProdJSon FinishrByProd { get; set; }

                    public class RawMaterialJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<RawMaterialQDJson> QuantitDet { get; set; }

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
                            /// PercentYld is the only fractional figure in these rows; it is a
                            /// double, so it is written with a decimal point, while every other
                            /// quantity is a whole long.
                            /// </summary>
                            public double PercentYld { get; set; }
                            public long AnyShortExces { get; set; }
                        }
                    }

                    public class FinishrByProdJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<FinishrByProdQDJson> QuantitDet { get; set; }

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
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            /// <summary>
            /// House property schedule. PropertyDetails is dropped when null; PassThroghIncome and
            /// TotalIncomeChargeableUnHP are always written.
            /// </summary>
            public class ScheduleHPJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJSon> PropertyDetails { get; set; }
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }

                public class PropertyDetailsJSon
                {
                    public long HPSNo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Addressdetailwithzipcode8JSon AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// Drops PropCoOwnedFlg from the output when it is null or empty. Json.NET
                    /// finds this method by name, so renaming the property without renaming the
                    /// method silently turns the filter off and empty values are written as "".
                    /// </summary>
                    public bool ShouldSerializePropCoOwnedFlg()
                    {
                        if (String.IsNullOrEmpty(PropCoOwnedFlg))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// The assessee's share is a double percentage and is not checked against the
                    /// co-owners' PercentShareProperty values; making them add up is left to the
                    /// caller.
                    /// </summary>
                    public double AssessePercentShareProp { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    public string ifLetOut { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    /// <summary>
                    /// Rentdetails has no ignore attribute, so a property without rent details is
                    /// written with "Rentdetails": null.
                    /// </summary>
                    public RentdetailsSon Rentdetails { get; set; }

                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// Omits PAN_CoOwner when it is null or empty, so a co-owner is written
                        /// with only the identifiers that are present. The method name must match
                        /// the property name exactly for Json.NET to call it.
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
                        /// Omits Aadhaar_CoOwner when it is null or empty. This works independently
                        /// of the PAN check above, so a co-owner entry can go out with neither
                        /// identifier.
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

                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// The three tenant identifier checks behave the same way: each key is
                        /// written only when its string is neither null nor empty.
                        /// </summary>
                        public bool ShouldSerializePANofTenant()
                        {
                            if (String.IsNullOrEmpty(PANofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (String.IsNullOrEmpty(AadhaarofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string PANTANofTenant { get; set; }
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
            // Taken from ITR6_25MainJson (BriteRex.API21.2.cs), the nearest year that declares it.
            public class Taxprovappr1JSon
            {
                public long ProvForCurrTax { get; set; }
                public long ProvDefTax { get; set; }
                public long ProfitAfterTax { get; set; }
                public long BalBFPrevYr { get; set; }
                public long AmtAvlAppr { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Appropriations1JSon Appropriations { get; set; }
                public long PartnerAccBalTrf { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            public class Addressdetailwithzipcode8JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public int PinCode { get; set; }
                /// <summary>
                /// PinCode is an int, so it can never be null and NullValueHandling would not help;
                /// zero is used as the marker for "no pin code", and the key is written only when
                /// the value is nonzero. A real pin code of 0 therefore can never be emitted.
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
                /// ZipCode is kept as a string and omitted when null or empty. An address therefore
                /// carries PinCode, ZipCode, both or neither, depending only on which of them is
                /// set.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (String.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            public class AmtDisall43BJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            /// <summary>
            /// Each Tot... field in the disallowance classes is a stored value, not a computed one,
            /// so the caller has to set it to match the items it covers.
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
                public long TotAmtDisallUs36 { get; set; }
                /// <summary>
                /// NoOfEmployeesEmployed is omitted when it is null; if it is present, its Total is
                /// likewise not derived from the two counts.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NoOfEmployeesEmployedJSon NoOfEmployeesEmployed { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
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
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            public class AmtDisallUs40AJSon
            {
                public long AmtPaidUs40A2b { get; set; }
                public long AmtGT20kCash { get; set; }
                public long ProvPmtGrat { get; set; }
                public long ContToSetupTrust { get; set; }
                public long AnyOthDisallowance { get; set; }
                public long TotAmtDisallUs40A { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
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
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            /// <summary>
            /// AmtDisallUs43BPyNowAll and AmtDisall43B both wrap the same AmtUs43BJSon shape under
            /// the key AmtUs43B. Give each one its own instance, because sharing a single object
            /// would write identical figures into both places.
            /// </summary>
            public class AmtDisallUs43BPyNowAllJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }
                
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            public class AmtExciseCustomsVATOutstandingJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }
            // Taken from ITR6_25MainJson (BriteRex.API21.2.cs), the nearest year that declares it.
            public class Appropriations1JSon
            {
                public long TrfToReserves { get; set; }
                public long ProposedDividend { get; set; }
                public long TaxOnDividend { get; set; }
                public long AppropriationsCSR { get; set; }
                public long AnyOtherAppr { get; set; }
                public long TotAppropriations { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            public class Closingstock2JSon
            {
                public long CashInHand { get; set; }
                public long CashInBank { get; set; }
                public long TotalClBal { get; set; }
            }
            // Taken from ITR6_25MainJson (BriteRex.API21.2.cs), the nearest year that declares it.
            public class ItemsNotReclsfdPnLJSon
            {
                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }
                    public long OthersAmount { get; set; }
                }

                public long ChangesInSurplus { get; set; }
                public long ReMesDefinedBenftPlans { get; set; }
                public long EquityOCI { get; set; }
                public long FairValFVTPl { get; set; }
                public long ShareOfOtherComprInc { get; set; }
                /// <summary>
                /// OthersTotal is stored as given, not summed from OtherIncDtls, which comes after
                /// the totals in the JSON.
                /// </summary>
                public long OthersTotal { get; set; }
                public long IncomeTaxNotPnL { get; set; }
                public long TotalNotPnL { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
            }
            // Taken from ITR6_25MainJson (BriteRex.API21.2.cs), the nearest year that declares it.
            public partial class ItemsReclsfdPnLJSon
            {
                public long ExchangeDiff { get; set; }
                public long DebtsOCI { get; set; }
                public long EffecPortionGainnLoss { get; set; }
                /// <summary>
                /// Unlike ItemsNotReclsfdPnLJSon, this partial type shows no total field here.
                /// </summary>
                public long ShareOCI { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            public class MethodOfValClgStkJSon
            {
                public string ValRawMaterial { get; set; }
                public string ValFinishedGoods { get; set; }
                public string ChngStockValMetFlg { get; set; }
                public long EffectOnPL { get; set; }
                public long DecProOrIncLossUs145_A { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            public class NoCredToPLAmtJSon
            {
                public long Section28Items { get; set; }
                public long ProformaCreditsDue { get; set; }
                public long PrevYrEscalClaim { get; set; }
                public long OthItemInc { get; set; }
                public long CapReceipt { get; set; }
                public long TotNoCredToPLAmt { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            public class OpeningBalJSon
            {
                public long CashInHand { get; set; }
                public long CashInBank { get; set; }
                public long TotalOpenBal { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            public class PaymentsJSon
            {
                public long RepaymentSecuredloan { get; set; }
                public long RepaymentUnsecuredloan { get; set; }
                public long RepaymentCreditors { get; set; }
                public long Commission { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersPaymentsJSon OthersPayments { get; set; }
                public long TotalOthersPayments { get; set; }
                public long TotalPayments { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            public class ReceiptsJSon
            {
                public long Interest { get; set; }
                public long Dividend { get; set; }

                /// <summary>
                /// SaleOfAssets, OthersIncRec and OthersPayments, together with their lists, are
                /// left out when null. TotalSaleofAssets, TotOthersReceiptsOnly and
                /// TotalOthersPayments are always written, so they appear as 0 when the matching
                /// details are absent.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleOfAssetsJSon SaleOfAssets { get; set; }

                public class SaleOfAssetsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleOfAssetsDtlsJSon> SaleOfAssetsDtls { get; set; }

                    public class SaleOfAssetsDtlsJSon
                    {
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                }

                public long TotalSaleofAssets { get; set; }
                public long RlznDuesDebtors { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncRecJSon OthersIncRec { get; set; }
                public long TotOthersReceiptsOnly { get; set; }
                public long TotalOfReceipts { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            /// <summary>
            /// Every amount in the rent details is a stored long. None of the balances, such as
            /// BalanceALV or ThirtyPercentOfBalance, is calculated here.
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
                /// <summary>
                /// Section24B is omitted when null. TotalInterestUs24B inside it is set by the
                /// caller and is not summed from the Section24BDtls rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section24BJSon Section24B { get; set; }
                public long TotalDeduct { get; set; }
                public long ArrearsUnrealizedRentRcvd { get; set; }
                public long IncomeOfHP { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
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
                public long TotAmtUs43b { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            public class NoOfEmployeesEmployedJSon
            {
                public long DeployedInIndia { get; set; }
                public long DeployedOutSideIndia { get; set; }
                public long Total { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            public class OthersIncRecJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersIncDtlOL> OthersIncDtls { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            public class OthersPaymentsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPaymentsDtlsJSon> OthersPaymentsDtls { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            public class OthersIncDtlOL
            {
                public string OthNatOfInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string TypeOfIncome { get; set; }
                /// <summary>
                /// Json.NET looks for a public bool method named ShouldSerialize plus the property
                /// name and calls it before writing TypeOfIncome; a false result drops the key
                /// entirely. The attribute above already drops null, and this method also drops the
                /// empty string, so the key appears only when it holds text.
                /// </summary>
                public bool ShouldSerializeTypeOfIncome()
                {
                    if (String.IsNullOrEmpty(TypeOfIncome))
                        return false;
                    else
                        return true;
                }
                public long OthAmount { get; set; }
            }
            // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the nearest year that declares it.
            public class OthersPaymentsDtlsJSon
            {
                public string OthNatOfInc { get; set; }
                public long OthAmount { get; set; }
            }
            partial class Baddebtdtls1JSon
            {
                // Taken from ITR6_25MainJson (BriteRex.API21.2.cs), the nearest year that declares it.
                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    /// <summary>
                    /// Same rule as above: a null or empty Aadhaar is not written.
                    /// </summary>
                    public bool ShouldSerializeAadhaar()
                    {
                        if (String.IsNullOrEmpty(Aadhaar))
                            return false;
                        return true;
                    }
                    public long Amount { get; set; }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        partial class ITRJSon
        {
            partial class Baddebtdtls1JSon
            {
                partial class OthersPANNotAvlblDtlJson
                {
                    // Taken from ITR6_25MainJson (BriteRex.API21.2.cs), the same year's other return, which declares it.
                    public string AreaLocality { get; set; }
                    // Taken from ITR6_25MainJson (BriteRex.API21.2.cs), the same year's other return, which declares it.
                    public string TownCityDistrict { get; set; }
                    // Taken from ITR6_25MainJson (BriteRex.API21.2.cs), the same year's other return, which declares it.
                    public string StateCode { get; set; }
                    // Taken from ITR6_25MainJson (BriteRex.API21.2.cs), the same year's other return, which declares it.
                    public string CountryCode { get; set; }
                    // Taken from ITR6_25MainJson (BriteRex.API21.2.cs), the same year's other return, which declares it.
                    public string ZipCode { get; set; }
                    // Taken from ITR6_25MainJson (BriteRex.API21.2.cs), the same year's other return, which declares it.
                    public long PinCode { get; set; }
                    // Taken from ITR6_25MainJson (BriteRex.API21.2.cs), the same year's other return, which declares it.
                    public long Amount { get; set; }
                }
            }
            partial class ItemsReclsfdPnLJSon
            {
                // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the same year's other return, which declares it.
                /// <summary>
                /// A null list drops the key, but an empty list is still written as []. Leave the
                /// property null when there are no rows, if the key should be absent.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the same year's other return, which declares it.
                /// <summary>
                /// Json.NET writes OthersTotal, IncomeTaxReclsPnL and TotalPnL exactly as they were
                /// assigned. Nothing in this class sums the rows, so the caller must keep the
                /// totals consistent with OtherIncDtls; for example, rows of 100 and 250 need
                /// OthersTotal 350.
                /// </summary>
                public long OthersTotal { get; set; }
                // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the same year's other return, which declares it.
                public long IncomeTaxReclsPnL { get; set; }
                // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the same year's other return, which declares it.
                public long TotalPnL { get; set; }
                // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the same year's other return, which declares it.
                public class OtherIncDtlsJson
                {
                    public string NatureOfIncome { get; set; }
                    public long Amount { get; set; }
                }
            }
            partial class Section24BJSon
            {
                // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the same year's other return, which declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Section24BDtlsJson> Section24BDtls { get; set; }
                // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the same year's other return, which declares it.
                public long TotalInterestUs24B { get; set; }
                partial class Section24BDtlsJson
                {
                    // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the same year's other return, which declares it.
                    public string LoanTknFrom { get; set; }
                    // Taken from ITR6_25MainJson (ITR6_25MainJson.2.cs), the same year's other return, which declares it.
                    public string BankOrInstnName { get; set; }
                }
            }
        }
    }
}

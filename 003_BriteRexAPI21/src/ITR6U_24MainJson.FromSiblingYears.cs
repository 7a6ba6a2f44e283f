// Nested classes that ITR6U_24MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        partial class ITRJSon
        {
            // Taken from ITR6_24MainJson (ITR6_24MainJson.5.cs), the nearest year that declares it.
            public class Interestexpdrtdtls1JSon
            {
                public long NonResOtherCompany { get; set; }

                public long Others { get; set; }

                public long InterestExpdr { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.5.cs), the nearest year that declares it.
            /// <summary>
            /// Each reclassification group is omitted when null. TotalComprIncome is always
            /// written, as 0 if unset.
            /// </summary>
            public class OtherComprnsvIncJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ItemsNotReclsfdPnLJSon ItemsNotReclsfdPnL { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ItemsReclsfdPnLJSon ItemsReclsfdPnL { get; set; }

                public long TotalComprIncome { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// All the long fields are written even when they are 0, because a value type is never
            /// null. Only the members marked Ignore can be left out, and only when they are null.
            /// </summary>
            public class PARTA_OIJSon
            {
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                public long DecProOrIncLossUs145_2 { get; set; }

                #region Method of valuation of CS
                /// <summary>
                /// The stock valuation block is left out when it is null. The disallowance blocks
                /// below have no Ignore setting, so a null one is written as JSON null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MethodOfValClgStkJSon MethodOfValClgStk { get; set; }

                #endregion Method of valuation of CS

                #region NoCredToPLAmt
                /// <summary>
                /// Unlike MethodOfValClgStk, a null value here is written out as null.
                /// </summary>
                public NoCredToPLAmtJSon NoCredToPLAmt { get; set; }

                #endregion NoCredToPLAmt

                #region AmtDisAllow36
                public AmtDisallUs36JSo AmtDisallUs36 { get; set; }

                #endregion AmtDisAllow36

                #region AmtDisAllow37
                public AmtDisallUs37JSon AmtDisallUs37 { get; set; }

                #endregion AmtDisAllow37

                #region AmtDisAllow40        
                public AmtDisallUs40JSon AmtDisallUs40 { get; set; }

                #endregion AmtDisAllow40

                #region AmtDisAllow40A
                public AmtDisallUs40AJSon AmtDisallUs40A { get; set; }

                #endregion AmtDisAllow40A

                #region AmtDisAllow43B
                /// <summary>
                /// Two separate properties both wrap AmtUs43BJSon under different JSON names.
                /// Setting one does not fill the other.
                /// </summary>
                public AmtDisallUs43BPyNowAllJSon AmtDisallUs43BPyNowAll { get; set; }

                #endregion AmtDisAllow43B

                #region AmtDisAllow43B
                public AmtDisall43BJSon AmtDisall43B { get; set; }

                #endregion AmtDisAllow43B

                #region AmtExciseCustomsVATOutstanding
                public AmtExciseCustomsVATOutstandingJSon AmtExciseCustomsVATOutstanding { get; set; }

                #endregion AmtExciseCustomsVATOutstanding

                /// <summary>
                /// DeemedProfUs33ABs and DeemedProfUs33AB are separate JSON keys and both are
                /// always written.
                /// </summary>
                public long DeemedProfUs33ABs { get; set; }
                public long DeemedProfUs33AB { get; set; }
                public long DeemedProfUs33ABA { get; set; }
                public long DeemedProfUs33AC { get; set; }
                public long ProfTaxAmtUs41 { get; set; }
                public long PriorAmtIncCrDrPL { get; set; }
                public long AmountOfExpDisAllwUs14A { get; set; }
                public string ScheduleTPSAFlg { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// Nested blocks here have no Ignore setting, so a null block is written as null. The
            /// totals are stored and are not summed from the blocks.
            /// </summary>
            public class PARTA_OL
            {
                #region OpeningBal
                public OpeningBalJSon OpeningBal { get; set; }

                #endregion OpeningBal

                #region Receipts
                public ReceiptsJSon Receipts { get; set; }

                #endregion Receipts

                /// <summary>
                /// This total is set by the caller. For example, an opening balance of 1000 plus
                /// receipts of 500 is stored as 1500.
                /// </summary>
                public long TotalOpenReceipts { get; set; }

                #region Payments
                public PaymentsJSon Payments { get; set; }

                #endregion Payments

                #region Closingstock2
                public Closingstock2JSon ClosingStock { get; set; }

                #endregion Closingstock2

                public long TotalClPaymnts { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// Both concern blocks can be null, so a return may carry trading rows, manufacturing
            /// rows, both, or neither.
            /// </summary>
            public class PARTA_QDJSon
            {
                #region Quantit_DetlsTrdCcrn
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingConcernJSon TradingConcern { get; set; }

                public class TradingConcernJSon
                {
                    /// <summary>
                    /// A null list drops the QuantitDet key. The parent TradingConcern object is
                    /// still written.
                    /// </summary>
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
                        /// <summary>
                        /// AnyShortExces is a stored value and is never computed from the other
                        /// quantities here. For example, opening 100 + purchase 50 − sale 120 gives
                        /// an expected closing of 30. A closing of 28 means the caller stores the 2
                        /// difference.
                        /// </summary>
                        public long AnyShortExces { get; set; }
                    }
                }

                #endregion Quantit_DetlsTrdCcrn

                #region Quantit_DetlsManufctr
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManfactrConcernJSon ManfactrConcern { get; set; }

                public class ManfactrConcernJSon
                {
                    #region RawMaterial
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RawMaterialJSon RawMaterial { get; set; }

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
                            /// PercentYld is the only double in the quantity rows. It is written as
                            /// JSON with a decimal point, for example 12.5, while the other counts
                            /// are whole numbers.
                            /// </summary>
                            public double PercentYld { get; set; }
                            public long AnyShortExces { get; set; }
                        }
                    }

                    #endregion RawMaterial

                    #region FinishrByProd
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public FinishrByProdJSon FinishrByProd { get; set; }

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

                    #endregion FinishrByProd
                }

                #endregion Quantit_DetlsManufctr
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// PassThroghIncome and TotalIncomeChargeableUnHP are always written, even when
            /// PropertyDetails is left out.
            /// </summary>
            public class ScheduleHPJSon
            {
                #region PropertyDetailsJSon
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJSon> PropertyDetails { get; set; }

                public class PropertyDetailsJSon
                {
                    public long HPSNo { get; set; }

                    #region Addressdetailwithzipcode8
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Addressdetailwithzipcode8JSon AddressDetailWithZipCode { get; set; }

                    #endregion Addressdetailwithzipcode8

                    public string PropertyOwner { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// Newtonsoft calls ShouldSerializePropCoOwnedFlg by name, so the flag is
                    /// dropped from the output when it is null or empty. Renaming either member
                    /// breaks the link, and the field is then written even when blank.
                    /// </summary>
                    public bool ShouldSerializePropCoOwnedFlg()
                    {
                        if (string.IsNullOrEmpty(PropCoOwnedFlg))
                            return false;
                        else return true;
                    }
                    /// <summary>
                    /// AssessePercentShareProp is always written, as 0 when unset, even for a
                    /// property that is not co-owned.
                    /// </summary>
                    public double AssessePercentShareProp { get; set; }

                    #region CoOwners
                    /// <summary>
                    /// A null co-owner list is left out. Its PercentShareProperty values are not
                    /// checked against AssessePercentShareProp.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// The name must stay ShouldSerialize plus the property name. Newtonsoft
                        /// matches it to PAN_CoOwner and writes the PAN only when it is non-empty,
                        /// so a co-owner with no PAN has no PAN key at all.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(PAN_CoOwner))
                                return false;
                            else return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        /// <summary>
                        /// Like the PAN check, an empty or null Aadhaar number is left out of the
                        /// output rather than written as an empty string.
                        /// </summary>
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(Aadhaar_CoOwner))
                                return false;
                            else return true;
                        }

                        public double PercentShareProperty { get; set; }
                    }

                    #endregion CoOwners

                    /// <summary>
                    /// ifLetOut has no ShouldSerialize method, so a null value is written as null.
                    /// </summary>
                    public string ifLetOut { get; set; }

                    #region TenantDetails
                    /// <summary>
                    /// The tenant list is left out when it is null. The shown code does not tie it
                    /// to ifLetOut.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// A tenant's PAN is written only when present. NullValueHandling alone
                        /// would still write an empty string, and this check drops that too.
                        /// </summary>
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANofTenant))
                                return false;
                            else return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        /// <summary>
                        /// This drops an empty tenant Aadhaar value as well as a null one.
                        /// </summary>
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarofTenant))
                                return false;
                            else return true;
                        }
                        public string PANTANofTenant { get; set; }
                        /// <summary>
                        /// PANTANofTenant follows the same rule and is left out when it is null or
                        /// empty.
                        /// </summary>
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANTANofTenant))
                                return false;
                            else return true;
                        }

                    }

                    #endregion TenantDetails

                    #region Rentdetails
                    /// <summary>
                    /// Rentdetails has no Ignore setting, so a property without rent data writes
                    /// "Rentdetails": null.
                    /// </summary>
                    public RentdetailsSon Rentdetails { get; set; }

                    #endregion Rentdetails
                }

                #endregion PropertyDetailsJSon

                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.5.cs), the nearest year that declares it.
            public class Taxprovappr1JSon
            {
                public long ProvForCurrTax { get; set; }

                public long ProvDefTax { get; set; }

                public long ProfitAfterTax { get; set; }

                public long BalBFPrevYr { get; set; }

                public long AmtAvlAppr { get; set; }

                /// <summary>
                /// A null Appropriations node is skipped. The surrounding long figures are always
                /// written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Appropriations1JSon Appropriations { get; set; }

                public long PartnerAccBalTrf { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            public class Addressdetailwithzipcode8JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public int PinCode { get; set; }
                /// <summary>
                /// PinCode is an int and can never be null, so NullValueHandling cannot hide it.
                /// Zero is treated as "no pin code" and the key is left out. Any non-zero value,
                /// including a wrong one, is written.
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
                /// An empty ZipCode is left out just like a null one.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else return true;
                }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// Like AmtDisallUs43BPyNowAllJSon, a null AmtUs43B gives {}.
            /// </summary>
            public class AmtDisall43BJSon
            {
                #region AmtUs43B
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }

                #endregion AmtUs43B
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// TotAmtDisallUs36 is a stored value and is not derived from the item fields above it.
            /// The caller has to keep the total equal to their sum.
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

                #region No_of_emp_emp_in_exce
                /// <summary>
                /// The employee counts are left out when the object is null. Total is never derived
                /// from the two deployment counts. For example, 40 in India and 5 outside must be
                /// stored as 45 by the caller.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NoOfEmployeesEmployedJSon NoOfEmployeesEmployed { get; set; }
                #endregion No_of_emp_emp_in_exce
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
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
                /// <summary>
                /// This total is stored, not computed from the items above.
                /// </summary>
                public long TotAmtDisallUs37 { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            public class AmtDisallUs40AJSon
            {
                public long AmtPaidUs40A2b { get; set; }
                public long AmtGT20kCash { get; set; }
                public long ProvPmtGrat { get; set; }
                public long ContToSetupTrust { get; set; }
                public long AnyOthDisallowance { get; set; }
                /// <summary>
                /// This total is stored, not computed from the items above.
                /// </summary>
                public long TotAmtDisallUs40A { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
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
                /// <summary>
                /// This total is stored, not computed from the items above.
                /// </summary>
                public long TotAmtDisallUs40 { get; set; }
                public long AnyAmtOfSec40AllowPrevYr { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// The class has one member marked Ignore, so an instance with a null AmtUs43B is
            /// written as an empty object {}, not left out.
            /// </summary>
            public class AmtDisallUs43BPyNowAllJSon
            {
                #region AmtUs43B
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }

                #endregion AmtUs43B
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// ExciseCustomsVATJson is declared elsewhere. A null value is left out, which leaves
            /// this wrapper as {}.
            /// </summary>
            public class AmtExciseCustomsVATOutstandingJSon
            {
                #region ExciseCustomsVAT
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                #endregion ExciseCustomsVAT
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.5.cs), the nearest year that declares it.
            public class Appropriations1JSon
            {
                public long TrfToReserves { get; set; }

                public long ProposedDividend { get; set; }

                public long TaxOnDividend { get; set; }

                public long AppropriationsCSR { get; set; }

                public long AnyOtherAppr { get; set; }

                /// <summary>
                /// Same as in AppropriationsJSon: the total is stored as given.
                /// </summary>
                public long TotAppropriations { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            public class Closingstock2JSon
            {
                public long CashInHand { get; set; }
                public long CashInBank { get; set; }
                public long TotalClBal { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.5.cs), the nearest year that declares it.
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
                /// OthersTotal is independent of OtherIncDtls and is written even when the list is
                /// omitted.
                /// </summary>
                public long OthersTotal { get; set; }

                public long IncomeTaxNotPnL { get; set; }

                public long TotalNotPnL { get; set; }

                /// <summary>
                /// This list is declared after the totals, so it appears after them in the
                /// serialized object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.5.cs), the nearest year that declares it.
            public partial class ItemsReclsfdPnLJSon
            {
                public long ExchangeDiff { get; set; }

                public long DebtsOCI { get; set; }

                public long EffecPortionGainnLoss { get; set; }

                public long ShareOCI { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            public class MethodOfValClgStkJSon
            {
                public string ValRawMaterial { get; set; }
                public string ValFinishedGoods { get; set; }
                public string ChngStockValMetFlg { get; set; }
                public long EffectOnPL { get; set; }
                public long DecProOrIncLossUs145_A { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            public class NoCredToPLAmtJSon
            {
                public long Section28Items { get; set; }
                public long ProformaCreditsDue { get; set; }
                public long PrevYrEscalClaim { get; set; }
                public long OthItemInc { get; set; }
                public long CapReceipt { get; set; }
                public long TotNoCredToPLAmt { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            public class OpeningBalJSon
            {
                public long CashInHand { get; set; }
                public long CashInBank { get; set; }
                public long TotalOpenBal { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            public class PaymentsJSon
            {
                public long RepaymentSecuredloan { get; set; }
                public long RepaymentUnsecuredloan { get; set; }
                public long RepaymentCreditors { get; set; }
                public long Commission { get; set; }

                #region OthersPayments
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersPaymentsJSon OthersPayments { get; set; }

                #endregion OthersPayments

                public long TotalOthersPayments { get; set; }
                public long TotalPayments { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            public class ReceiptsJSon
            {
                public long Interest { get; set; }
                public long Dividend { get; set; }

                #region SaleOfAssets
                /// <summary>
                /// A null SaleOfAssets is left out. TotalSaleofAssets is still written, as 0 if it
                /// is unset.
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

                #endregion SaleOfAssets

                public long TotalSaleofAssets { get; set; }
                public long RlznDuesDebtors { get; set; }

                #region OthersIncRec
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncRecJSon OthersIncRec { get; set; }

                #endregion OthersIncRec

                public long TotOthersReceiptsOnly { get; set; }
                public long TotalOfReceipts { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// Every figure in this class is stored and none are derived here. For example, a
            /// letable value of 100000, minus 5000 unrealised and 10000 local taxes, gives a
            /// BalanceALV of 85000. Thirty percent of that is 25500. The caller must set each of
            /// these values.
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
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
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
                /// TotAmtUs43b is a stored value. The caller keeps it equal to the item amounts.
                /// </summary>
                public long TotAmtUs43b { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            public class NoOfEmployeesEmployedJSon
            {
                public long DeployedInIndia { get; set; }
                public long DeployedOutSideIndia { get; set; }
                public long Total { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            public class OthersIncRecJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersIncDtlOL> OthersIncDtls { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            public class OthersPaymentsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPaymentsDtlsJSon> OthersPaymentsDtls { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            /// <summary>
            /// Items in the receipts list also carry TypeOfIncome, which the payments items do not
            /// have.
            /// </summary>
            public class OthersIncDtlOL
            {
                public string OthNatOfInc { get; set; }
                public string TypeOfIncome { get; set; }
                public long OthAmount { get; set; }
            }
            // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the nearest year that declares it.
            public class OthersPaymentsDtlsJSon
            {
                public string OthNatOfInc { get; set; }
                public long OthAmount { get; set; }
            }
            partial class Baddebtdtls1JSon
            {
                // Taken from ITR6_24MainJson (ITR6_24MainJson.5.cs), the nearest year that declares it.
                /// <summary>
                /// This nested type, not Debitplacnt1JSon.BadDebtAmtDtlsJson, is the element type
                /// of BadDebtAmtDtls below.
                /// </summary>
                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }

                    public string Aadhaar { get; set; }
                    /// <summary>
                    /// A missing Aadhaar is dropped from the output rather than written as null.
                    /// </summary>
                    public bool ShouldSerializeAadhaar()
                    {
                        if (string.IsNullOrEmpty(Aadhaar))
                            return false;
                        else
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
    public partial class ITR6U_24MainJson
    {
        partial class ITRJSon
        {
            partial class Baddebtdtls1JSon
            {
                partial class OthersPANNotAvlblDtlJson
                {
                    // Taken from ITR6_24MainJson (ITR6_24MainJson.5.cs), the same year's other return, which declares it.
                    public string AreaLocality { get; set; }
                    // Taken from ITR6_24MainJson (ITR6_24MainJson.5.cs), the same year's other return, which declares it.
                    public string TownCityDistrict { get; set; }
                    // Taken from ITR6_24MainJson (ITR6_24MainJson.5.cs), the same year's other return, which declares it.
                    public string StateCode { get; set; }
                    // Taken from ITR6_24MainJson (ITR6_24MainJson.5.cs), the same year's other return, which declares it.
                    public string CountryCode { get; set; }
                    // Taken from ITR6_24MainJson (ITR6_24MainJson.5.cs), the same year's other return, which declares it.
                    public string ZipCode { get; set; }
                    // Taken from ITR6_24MainJson (ITR6_24MainJson.5.cs), the same year's other return, which declares it.
                    public long PinCode { get; set; }
                    // Taken from ITR6_24MainJson (ITR6_24MainJson.5.cs), the same year's other return, which declares it.
                    public long Amount { get; set; }
                }
            }
            partial class ItemsReclsfdPnLJSon
            {
                // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the same year's other return, which declares it.
                /// <summary>
                /// When the list is null, the OtherIncDtls key is left out. An empty, non-null list
                /// is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the same year's other return, which declares it.
                public class OtherIncDtlsJson
                {
                    public string NatureOfIncome { get; set; }
                    public long Amount { get; set; }
                }
                // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the same year's other return, which declares it.
                /// <summary>
                /// The totals here are set by the caller and are never computed from OtherIncDtls.
                /// Keep them in step with the list items.
                /// </summary>
                public long OthersTotal { get; set; }
                // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the same year's other return, which declares it.
                public long IncomeTaxReclsPnL { get; set; }
                // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the same year's other return, which declares it.
                public long TotalPnL { get; set; }
            }
            partial class CorpScheduleBPJSon
            {
                // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the same year's other return, which declares it.
                /// <summary>
                /// BusinessIncOthThanSpec has no Ignore setting, so null is written as null.
                /// </summary>
                public BusinessIncOthThanSpecJSon BusinessIncOthThanSpec { get; set; }
                // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the same year's other return, which declares it.
                public SpecBusinessIncJSon SpecBusinessInc { get; set; }
                // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the same year's other return, which declares it.
                public IncSpecifiedBusinessJSon IncSpecifiedBusiness { get; set; }
                // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the same year's other return, which declares it.
                public long IncChrgUnHdProftGain { get; set; }
                // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the same year's other return, which declares it.
                /// <summary>
                /// This block is left out when it is null, while IncChrgUnHdProftGain is always
                /// written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        partial class ITRJSon
        {
            partial class CorpScheduleBPJSon
            {
                partial class BusinessIncOthThanSpecJSon
                {
                    // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the same year's other return, which declares it.
                    public long ProfBfrTaxPL { get; set; }
                    // Taken from ITR6_24MainJson (ITR6_24MainJson.6.cs), the same year's other return, which declares it.
                    public long NetPLFromSpecBus { get; set; }
                }
            }
        }
    }
}

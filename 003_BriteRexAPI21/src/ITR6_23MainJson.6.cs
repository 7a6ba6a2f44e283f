/*
 * Declares nested property-bag classes that Newtonsoft.Json writes to and reads from JSON. These
 * classes contain no logic beyond serialization hints. A parent reaches each child through a
 * property typed with the child's class, so a document is built top-down by assigning child
 * objects and lists and is then serialized in one pass. Two mechanisms decide what gets written.
 * JsonProperty with NullValueHandling.Ignore drops an object or list property whose value is null,
 * and public ShouldSerialize methods drop guarded string and number properties when they are empty
 * or zero. Amounts and quantities are longs, shares and yields are doubles, and every total is a
 * stored field that nothing here computes.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6_23MainJson
    {
        public partial class ITRJSon
        {
            #region NoCredToPLAmt_Json

            public partial class NoCredToPLAmtJSon
            {
                /// <summary>
                /// Neither value has a JsonProperty attribute or a ShouldSerialize method, so
                /// whether a zero is written depends only on the serializer settings in use.
                /// TotNoCredToPLAmt is not derived from CapReceipt here, so the code that fills
                /// this object has to keep the two consistent.
                /// </summary>
                public long CapReceipt { get; set; }
                public long TotNoCredToPLAmt { get; set; }

            }
            #endregion

            #region AmtDisallUs36_Json

            /// <summary>
            /// Each itemised amount is its own long, and TotAmtDisallUs36 sits beside them. The
            /// class never adds the items up, so changing one item without updating the total
            /// leaves a mismatched sum in the JSON.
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
                /// With Ignore, a null NoOfEmployeesEmployed is left out of the output instead of
                /// being written as null, and a JSON null for it on input leaves the property
                /// unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NoOfEmployeesEmployedJSon NoOfEmployeesEmployed { get; set; }

                /// <summary>
                /// Newtonsoft.Json can create the object through this public parameterless
                /// constructor before it assigns properties. Keep a parameterless constructor if
                /// others are ever added, or deserialization will try to bind one of those instead.
                /// </summary>
                public AmtDisallUs36JSo()
                { }
            }
            #region NoOfEmployeesEmployed_Json

            /// <summary>
            /// Total is stored on its own and is not checked against the two deployment counts. For
            /// example, 40 and 10 are not turned into a Total of 50 by anything here.
            /// </summary>
            public class NoOfEmployeesEmployedJSon
            {
                public long DeployedInIndia { get; set; }
                public long DeployedOutSideIndia { get; set; }
                public long Total { get; set; }
            }

            #endregion
            #endregion

            #region AmtDisallUs37_Json

            /// <summary>
            /// A flat set of longs with no attributes, closed by the stored TotAmtDisallUs37.
            /// Adding an item means the filler must also include it in the total.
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

            #endregion

            #region AmtDisallUs40_Json

            /// <summary>
            /// Every member here is a plain long. AnyAmtOfSec40AllowPrevYr follows
            /// TotAmtDisallUs40, and the class defines no arithmetic relation between it and that
            /// total.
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

            #endregion

            #region AmtDisallUs40A_Json

            /// <summary>
            /// AmtGT20kCash and the other items are independent longs. TotAmtDisallUs40A is stored
            /// as given, not summed.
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

            #endregion

            #region AmtDisallUs43B_Json

            /// <summary>
            /// The only member is an optional AmtUs43B. When that member is null it is skipped, so
            /// an otherwise empty instance serializes as an empty JSON object.
            /// </summary>
            public class AmtDisallUs43BPyNowAllJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }
            }

            #region AmtUs43B_Json

            /// <summary>
            /// Both 43B wrapper classes use this type, so adding or renaming a property here
            /// changes the JSON of each of them. TotAmtUs43b is stored, not summed from the other
            /// fields.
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
            #endregion

            #region AmtDisall43B_Json

            /// <summary>
            /// This class has the same shape as AmtDisallUs43BPyNowAllJSon, but the two are
            /// distinct types, so one cannot be assigned where the other is expected even though
            /// their JSON looks the same.
            /// </summary>
            public class AmtDisall43BJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }
            }
            #endregion

            #endregion

            #region AmtExciseCustomsVATOutstanding_Json

            public class AmtExciseCustomsVATOutstandingJSon
            {
                /// <summary>
                /// ExciseCustomsVAT is the only member and is omitted when null, so a fresh
                /// instance serializes with no members.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }

            #endregion

            #region PARTA_QD_Json
            /// <summary>
            /// TradingConcern and ManfactrConcern are each omitted when null, so the output can
            /// contain either branch, both, or neither.
            /// </summary>
            public class PARTA_QDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingConcernJSon TradingConcern { get; set; }

                #region TradingConcern_Json

                public class TradingConcernJSon
                {
                    /// <summary>
                    /// This list is written under the JSON name QuantitDet. The raw-material and
                    /// finished-product lists further down use the same JSON name but different
                    /// element classes, so the key alone does not tell which class a list maps to.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<QuantitDetJSon> QuantitDet { get; set; }
                    #region QuantitDet_Json
                    public class QuantitDetJSon
                    {
                        /// <summary>
                        /// ItemName and UnitOfMeasure have no ShouldSerialize guard, so a null
                        /// string here is handled by the serializer settings, unlike the guarded
                        /// strings in the property schedule.
                        /// </summary>
                        public string ItemName { get; set; }
                        public string UnitOfMeasure { get; set; }
                        public long OpeningStock { get; set; }
                        public long PurchaseQty { get; set; }
                        public long SaleQty { get; set; }
                        public long ClgStock { get; set; }
                        public long AnyShortExces { get; set; }
                    }
                    #endregion
                }
                #endregion
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManfactrConcernJSon ManfactrConcern { get; set; }

                #region Manfactr_Json

                public class ManfactrConcernJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RawMaterialJSon RawMaterial { get; set; }
                    #region RawMaterial_Json
                    /// <summary>
                    /// RawMaterialJSon is nested inside ManfactrConcernJSon, so code outside must
                    /// qualify it through the full chain of enclosing classes.
                    /// </summary>
                    public class RawMaterialJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<QuantitDetRawJson> QuantitDet { get; set; }
                        #region QuantitDetRaw_Json
                        public class QuantitDetRawJson
                        {
                            public string ItemName { get; set; }
                            public string UnitOfMeasure { get; set; }
                            public long OpeningStock { get; set; }
                            public long PurchaseQty { get; set; }
                            /// <summary>
                            /// PrevYrConsum is the extra quantity this row carries that the trading
                            /// row lacks. Apart from that, the column order follows QuantitDetJSon.
                            /// </summary>
                            public long PrevYrConsum { get; set; }
                            public long SaleQty { get; set; }
                            public long ClgStock { get; set; }
                            /// <summary>
                            /// No JsonProperty name is given, so the JSON key is exactly
                            /// yldFinisProd with its lowercase first letter. Renaming the property
                            /// renames the key.
                            /// </summary>
                            public long yldFinisProd { get; set; }
                            /// <summary>
                            /// This is a double, unlike the long quantities, so a fractional
                            /// percentage such as 92.5 survives a round trip. Nothing here relates
                            /// it to yldFinisProd or to the stock columns.
                            /// </summary>
                            public double PercentYld { get; set; }
                            public long AnyShortExces { get; set; }
                        }
                        #endregion
                    }
                    #endregion
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public FinishrByProdJSon FinishrByProd { get; set; }
                    #region FinishrByProd_Json
                    /// <summary>
                    /// This class mirrors RawMaterialJSon as a wrapper holding one optional list,
                    /// but its row class differs.
                    /// </summary>
                    public class FinishrByProdJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<QuantitDetFinJson> QuantitDet { get; set; }
                        #region QuantitDetFin_Json
                        public class QuantitDetFinJson
                        {
                            public string ItemName { get; set; }
                            public string UnitOfMeasure { get; set; }
                            public long OpeningStock { get; set; }
                            public long PurchaseQty { get; set; }
                            /// <summary>
                            /// PrevyrManfact takes the place that PrevYrConsum holds in the
                            /// raw-material row. No other columns change.
                            /// </summary>
                            public long PrevyrManfact { get; set; }
                            public long SaleQty { get; set; }
                            public long ClgStock { get; set; }
                            public long AnyShortExces { get; set; }
                        }
                        #endregion
                    }
                    #endregion

                }

                #endregion

            }
            #endregion

            #region PARTA_OL_Json
            /// <summary>
            /// No member of this class has JsonProperty, so a null OpeningBal, Receipts, Payments
            /// or ClosingStock is not dropped automatically the way the Ignore-marked members
            /// elsewhere are.
            /// </summary>
            public class PARTA_OL
            {
                public OpeningBalJSon OpeningBal { get; set; }
                public ReceiptsJSon Receipts { get; set; }
                /// <summary>
                /// TotalOpenReceipts and TotalClPaymnts are stored alongside the objects they
                /// summarise, and nothing here computes them.
                /// </summary>
                public long TotalOpenReceipts { get; set; }
                public PaymentsJSon Payments { get; set; }
                /// <summary>
                /// The property named ClosingStock is typed Closingstock2JSon, which holds cash in
                /// hand, cash in bank and TotalClBal. Its JSON key is ClosingStock.
                /// </summary>
                public Closingstock2JSon ClosingStock { get; set; }
                public long TotalClPaymnts { get; set; }
            }
            #region PARTA_OL_Sub-classes_Json

            #region OpeningBal_Json

            public class OpeningBalJSon
            {
                public long CashInHand { get; set; }
                public long CashInBank { get; set; }
                /// <summary>
                /// TotalOpenBal is an independent stored value. For example, 500 cash in hand and
                /// 1500 in bank do not set it to 2000 here.
                /// </summary>
                public long TotalOpenBal { get; set; }

            }
            #endregion

            #region Receipts_Json

            public class ReceiptsJSon
            {
                public long Interest { get; set; }
                public long Dividend { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleOfAssetsJSon SaleOfAssets { get; set; }

                #region SaleOfAssets_Json

                /// <summary>
                /// SaleOfAssetsJSon is nested inside ReceiptsJSon, whereas OthersIncRecJSon sits
                /// directly in ITRJSon, so the two are referenced by different qualified paths.
                /// </summary>
                public class SaleOfAssetsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleOfAssetsDtlsJSon> SaleOfAssetsDtls { get; set; }
                    #region SaleOfAssetsDtls_Json

                    public class SaleOfAssetsDtlsJSon
                    {
                        /// <summary>
                        /// Sale rows reuse the field names OthNatOfInc and OthAmount that the
                        /// payment rows also use. Only the enclosing list tells them apart.
                        /// </summary>
                        public string OthNatOfInc { get; set; }
                        public long OthAmount { get; set; }
                    }
                    #endregion

                }
                #endregion
                /// <summary>
                /// TotalSaleofAssets is not computed from SaleOfAssetsDtls. For example, rows of
                /// 100 and 250 leave it at whatever the caller set, not 350.
                /// </summary>
                public long TotalSaleofAssets { get; set; }
                public long RlznDuesDebtors { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncRecJSon OthersIncRec { get; set; }

                /// <summary>
                /// TotOthersReceiptsOnly and TotalOfReceipts are both stored fields, and no code
                /// here relates them to each other or to the detail rows.
                /// </summary>
                public long TotOthersReceiptsOnly { get; set; }
                public long TotalOfReceipts { get; set; }

            }
            #endregion

            #region OthersIncRec

            public class OthersIncRecJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersIncDtlOL> OthersIncDtls { get; set; }

            }
            #endregion

            #region OthersIncDtlsOL_Json

            /// <summary>
            /// This row class has TypeOfIncome in addition to the OthNatOfInc and OthAmount pair
            /// found in the sale and payment row classes.
            /// </summary>
            public class OthersIncDtlOL
            {
                public string OthNatOfInc { get; set; }
                public string TypeOfIncome { get; set; }
                public long OthAmount { get; set; }
            }
            #endregion

            #region Payments_Json

            public class PaymentsJSon
            {
                public long RepaymentSecuredloan { get; set; }
                public long RepaymentUnsecuredloan { get; set; }
                public long RepaymentCreditors { get; set; }
                public long Commission { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersPaymentsJSon OthersPayments { get; set; }

                /// <summary>
                /// TotalOthersPayments and TotalPayments are stored, not summed from the
                /// repayments, Commission or the OthersPaymentsDtls rows.
                /// </summary>
                public long TotalOthersPayments { get; set; }
                public long TotalPayments { get; set; }

            }
            #endregion

            #region OthersPayments_Json

            public class OthersPaymentsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPaymentsDtlsJSon> OthersPaymentsDtls { get; set; }

            }
            #endregion

            #region OthersPaymentsDtls_Json

            public class OthersPaymentsDtlsJSon
            {
                public string OthNatOfInc { get; set; }
                public long OthAmount { get; set; }

            }
            #endregion

            #region Closingstock2_Json

            public class Closingstock2JSon
            {
                /// <summary>
                /// These fields repeat the cash fields of OpeningBalJSon, but the total is named
                /// TotalClBal, so the JSON keys of the two balance objects differ.
                /// </summary>
                public long CashInHand { get; set; }
                public long CashInBank { get; set; }
                public long TotalClBal { get; set; }

            }
            #endregion


            #endregion
            #endregion

            #region ScheduleHP_Json

            public class ScheduleHPJSon
            {
                /// <summary>
                /// PropertyDetails is omitted when null. An empty list is not null, so it is still
                /// written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJSon> PropertyDetails { get; set; }

                #region PropertyDetails_Json

                public class PropertyDetailsJSon
                {
                    /// <summary>
                    /// HPSNo is a long, whereas the co-owner and tenant serial numbers below are
                    /// ints.
                    /// </summary>
                    public long HPSNo { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Addressdetailwithzipcode8JSon AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json looks for a public method named ShouldSerialize plus the
                    /// property name and calls it before writing that property. A false result for
                    /// a null or empty PropCoOwnedFlg leaves the key out. Any other text,
                    /// whitespace included, is written.
                    /// </summary>
                    public Boolean ShouldSerializePropCoOwnedFlg()
                    {
                        if (String.IsNullOrEmpty(PropCoOwnedFlg))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// AssessePercentShareProp is a double with no guard, so a value of 0 is still
                    /// handed to the serializer.
                    /// </summary>
                    public double AssessePercentShareProp { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }

                    #region CoOwners_Json

                    public class CoOwnersJson
                    {
                        /// <summary>
                        /// CoOwnersSNo is an unguarded int, so an unset value goes out as 0 unless
                        /// the serializer settings say otherwise.
                        /// </summary>
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// This guard and the Aadhaar one below work independently. For example, a
                        /// co-owner with only PAN_CoOwner filled produces the PAN key and no
                        /// Aadhaar key. The guards affect writing only, not reading.
                        /// </summary>
                        public Boolean ShouldSerializePAN_CoOwner()
                        {
                            if (String.IsNullOrEmpty(PAN_CoOwner))
                                return false;
                            return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        public Boolean ShouldSerializeAadhaar_CoOwner()
                        {
                            if (String.IsNullOrEmpty(Aadhaar_CoOwner))
                                return false;
                            return true;
                        }
                        /// <summary>
                        /// PercentShareProperty is a double with no guard, so nothing here checks
                        /// that the co-owners' shares and AssessePercentShareProp add up to any
                        /// fixed value.
                        /// </summary>
                        public double PercentShareProperty { get; set; }
                    }

                    #endregion

                    /// <summary>
                    /// No JsonProperty name is given, so the key keeps the lowercase spelling
                    /// ifLetOut.
                    /// </summary>
                    public string ifLetOut { get; set; }
                    /// <summary>
                    /// TenantDetails is omitted only when null. Whether it is filled is not tied to
                    /// ifLetOut anywhere in this class.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }

                    #region TenantDetails_Json

                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// Each of the three identifier guards checks only its own string. A tenant
                        /// with just PANofTenant set is written with TenantSNo, NameofTenant and
                        /// PANofTenant only, as long as the name is present.
                        /// </summary>
                        public Boolean ShouldSerializePANofTenant()
                        {
                            if (String.IsNullOrEmpty(PANofTenant))
                                return false;
                            return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public Boolean ShouldSerializeAadhaarofTenant()
                        {
                            if (String.IsNullOrEmpty(AadhaarofTenant))
                                return false;
                            return true;
                        }
                        public string PANTANofTenant { get; set; }
                        /// <summary>
                        /// PANTANofTenant is a third, separate identifier string with the same
                        /// null-or-empty guard as the PAN and Aadhaar fields.
                        /// </summary>
                        public Boolean ShouldSerializePANTANofTenant()
                        {
                            if (String.IsNullOrEmpty(PANTANofTenant))
                                return false;
                            return true;
                        }
                    }

                    #endregion

                    /// <summary>
                    /// Rentdetails has no Ignore attribute, unlike the address and list members of
                    /// this class, so a null here follows the serializer settings.
                    /// </summary>
                    public RentdetailsSon Rentdetails { get; set; }
                }

                #endregion

                /// <summary>
                /// PassThroghIncome and TotalIncomeChargeableUnHP belong to the schedule as a
                /// whole, not to any one property row, and neither is computed from the rows.
                /// </summary>
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }
            }
            #endregion

            #region Addressdetailwithzipcode8_Json

            public class Addressdetailwithzipcode8JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                /// <summary>
                /// PinCode is an int, so it defaults to 0 when not set.
                /// </summary>
                public int PinCode { get; set; }
                /// <summary>
                /// Newtonsoft.Json calls this before writing PinCode, so 0 is left out and any
                /// nonzero value, even a negative one, is written. This is the only numeric guard
                /// in the file.
                /// </summary>
                public Boolean ShouldSerializePinCode()
                {
                    if (PinCode != 0)
                        return true;
                    else
                        return false;
                }
                public string ZipCode { get; set; }
                /// <summary>
                /// ZipCode follows the same null-or-empty rule as the other guarded strings. Both
                /// PinCode and ZipCode may appear together, or neither, since each guard checks
                /// only its own value.
                /// </summary>
                public Boolean ShouldSerializeZipCode()
                {
                    if (String.IsNullOrEmpty(ZipCode))
                        return false;
                    return true;
                }
            }
            #endregion

            #region Rentdetails_Json

            /// <summary>
            /// Each step of the rent calculation is a stored long. Nothing here derives BalanceALV,
            /// ThirtyPercentOfBalance, TotalDeduct or IncomeOfHP from the others, so a caller
            /// changing AnnualLetableValue must refresh the dependent fields itself.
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
            #endregion


            #region Corporation_ScheduleBP_Json

            public class CorpScheduleBPJSon
            {
                /// <summary>
                /// BusinessIncOthThanSpec has no Ignore attribute, so a null here is handled by the
                /// serializer settings rather than skipped.
                /// </summary>
                public BusinessIncOthThanSpecJSon BusinessIncOthThanSpec { get; set; }
                #region BusinessIncOthThanSpec

                public class BusinessIncOthThanSpecJSon
                {
                    public long ProfBfrTaxPL { get; set; }
                    public long NetPLFromSpecBus { get; set; }
                    public long NetProfLossSpecifiedBus { get; set; }
                    /// <summary>
                    /// IncRecCredPLOthHeadDtls uses SchBpHeadsIncTypeJson, while
                    /// ExpDebToPLOthHeadDtls further down uses SchBpHeadsIncTypeExpenseJson, which
                    /// lacks Dividend, OtherThanDividend and UnderSec115BBH. The income and expense
                    /// objects therefore produce different key sets.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                    public long PLUs44sChapXIIGOthrUs115B { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ProfitLossInclRefrdSecJSon ProfitLossInclRefrdSec { get; set; }
                    public long PLUs44sChapXIIGUs115B { get; set; }
                    /// <summary>
                    /// TotalProfitFrmActCvrd is stored beside ProfitFrmActCvrd and is not summed
                    /// from its five rule fields.
                    /// </summary>
                    public ProfitFrmActCvrdJSon ProfitFrmActCvrd { get; set; }

                    public long TotalProfitFrmActCvrd { get; set; }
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
                    /// <summary>
                    /// These five disallowance amounts are separate longs. Nothing in this file
                    /// links them to the totals stored on the Us36, Us37, Us40, Us40A or 43B
                    /// classes, so matching them is up to the code that fills both.
                    /// </summary>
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
                    public long TotAfterAddToPLDeprOthSpecInc { get; set; }
                    public long DeductUs32_1_iii { get; set; }
                    public long Amt32AC { get; set; }
                    public long DebPLUs35ExcessAmt { get; set; }
                    public long AmtDisallUs40NowAllow { get; set; }
                    public long AmtDisallUs43BNowAllow { get; set; }
                    public long AnyOthAmtAllDeduct { get; set; }

                    public long DecProfIncLossAccICDSAdj { get; set; }
                    /// <summary>
                    /// TotDeductionAmts and the adjusted profit figures that follow are stored
                    /// values. No property here recomputes them when an individual deduction
                    /// changes.
                    /// </summary>
                    public long TotDeductionAmts { get; set; }
                    public long PLAftAdjDedBusOthThanSpec { get; set; }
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
                #endregion

                public SpecBusinessIncJSon SpecBusinessInc { get; set; }

                public IncSpecifiedBusinessJSon IncSpecifiedBusiness { get; set; }
                public long IncChrgUnHdProftGain { get; set; }
                /// <summary>
                /// BusSetoffCurrYr is the only member of this class marked Ignore, so it alone is
                /// dropped when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }

            }
            #endregion

            #region SchBpHeadsIncType_Json
            /// <summary>
            /// All eight heads are unguarded longs, so a zero head is written like any other value,
            /// subject to serializer settings.
            /// </summary>
            public class SchBpHeadsIncTypeJson
            {
                public long HouseProperty { get; set; }
                public long CapitalGains { get; set; }
                public long OtherSources { get; set; }
                public long Dividend { get; set; }
                public long OtherThanDividend { get; set; }
                public long UnderSec115BBF { get; set; }
                public long UnderSec115BBG { get; set; }
                public long UnderSec115BBH { get; set; }
            }
            #endregion

            #region SchedulePL_Json

            /// <summary>
            /// Nine stored longs with no total among them. Any summing of these figures happens
            /// outside this class.
            /// </summary>
            public class ProfitLossInclRefrdSecJSon
            {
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

            #endregion

            #region PropCredToPL_Json

            /// <summary>
            /// These five rule amounts are the parts that TotalProfitFrmActCvrd sits beside. The
            /// class does not enforce that the total equals their sum.
            /// </summary>
            public class ProfitFrmActCvrdJSon
            {
                public long ProfitFrmActCvrdUndrRule7 { get; set; }
                public long ProfitFrmActCvrdUndrRule7A { get; set; }
                public long ProfitFrmActCvrdUndrRule7B1 { get; set; }
                public long ProfitFrmActCvrdUndrRule7B1A { get; set; }
                public long ProfitFrmActCvrdUndrRule8 { get; set; }

            }

            #endregion

            #region IncCredPL_Json
            public class IncCredPLJSon
            {
                public long FirmShareInc { get; set; }
                /// <summary>
                /// OtherExmptIncDtls is omitted when null. Its row class is nested here, so it is
                /// referenced as IncCredPLJSon.OtherExmptIncDtlsJson.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExmptIncDtlsJson> OtherExmptIncDtls { get; set; }
                #region OtherExmptIncDtls_Json
                public class OtherExmptIncDtlsJson
                {
                    public string OperatingRevenueName { get; set; }
                    public long OperatingRevenueAmt { get; set; }
                }

                #endregion

                public long AOPBOISharInc { get; set; }
                public long OthExempInc { get; set; }
                /// <summary>
                /// TotExempInc is stored and is not computed from FirmShareInc, AOPBOISharInc,
                /// OthExempInc or the detail rows.
                /// </summary>
                public long TotExempInc { get; set; }

            }
            #endregion

            #region ExpDebToPLOthHeadDtls_Json
            public partial class SchBpHeadsIncTypeExpenseJson
            {
                /// <summary>
                /// This expense variant keeps five of the income class's eight heads, so JSON
                /// written from it never contains Dividend, OtherThanDividend or UnderSec115BBH
                /// keys.
                /// </summary>
                public long HouseProperty { get; set; }
                public long CapitalGains { get; set; }
                public long OtherSources { get; set; }

                public long UnderSec115BBF { get; set; }
                public long UnderSec115BBG { get; set; }
            }
            #endregion

        }
    }
}

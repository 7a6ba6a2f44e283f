/*
 * Defines plain data classes, nested inside ITR6U_23MainJson.ITRJSon, whose public properties map
 * one to one onto the keys of a JSON document read and written with Newtonsoft.Json; apart from
 * ShouldSerialize methods they hold no logic. The shape of the output is controlled in two ways.
 * Properties marked JsonProperty(NullValueHandling = Ignore) are left out when null. A
 * ShouldSerializeX method beside property X is called by the serializer to decide whether X is
 * written, and here those methods drop null or empty strings and a zero PinCode. Int64, int and
 * double members are value types, so they always hold a number and default to 0, and totals are
 * stored fields that nothing here computes.
 */
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6U_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class PARTA_OIJSon
            {
                /// <summary>
                /// Has no NullValueHandling attribute, unlike most object-typed members in this
                /// code, so when it is null the serializer's own null setting decides whether the
                /// key is written as null or dropped.
                /// </summary>
                public AmtExciseCustomsVATOutstandingJSon AmtExciseCustomsVATOutstanding { get; set; }
                /// <summary>
                /// These Int64 amounts have no per-property rule, so an unset amount is written as
                /// 0 and "not given" cannot be told apart from a real zero in the output.
                /// </summary>
                public Int64 DeemedProfUs33ABs { get; set; }
                public Int64 DeemedProfUs33AB { get; set; }
                public Int64 DeemedProfUs33ABA { get; set; }
                public Int64 DeemedProfUs33AC { get; set; }
                public Int64 ProfTaxAmtUs41 { get; set; }
                public Int64 PriorAmtIncCrDrPL { get; set; }
                public Int64 AmountOfExpDisAllwUs14A { get; set; }
                public string ScheduleTPSAFlg { get; set; }
            }
            /// <summary>
            /// Groups two valuation strings, a change flag and two signed amounts; nothing here
            /// ties EffectOnPL or DecProOrIncLossUs145_A to the flag, so any combination is
            /// accepted and written.
            /// </summary>
            public class MethodOfValClgStkJSon
            {
                public string ValRawMaterial { get; set; }

                public string ValFinishedGoods { get; set; }

                public string ChngStockValMetFlg { get; set; }

                public Int64 EffectOnPL { get; set; }

                /// <summary>
                /// With the default contract resolver the property name is the JSON key as written,
                /// so the underscore appears in the key and renaming the property changes the
                /// output.
                /// </summary>
                public Int64 DecProOrIncLossUs145_A { get; set; }

            }
            /// <summary>
            /// Five component amounts plus the stored total TotNoCredToPLAmt; for components 100,
            /// 0, 50, 0 and 25 the total stays 0 until a caller sets it to 175, because nothing
            /// sums them.
            /// </summary>
            public class NoCredToPLAmtJSon
            {
                public Int64 Section28Items { get; set; }

                public Int64 ProformaCreditsDue { get; set; }

                public Int64 PrevYrEscalClaim { get; set; }

                public Int64 OthItemInc { get; set; }

                public Int64 CapReceipt { get; set; }

                public Int64 TotNoCredToPLAmt { get; set; }

            }

            /// <summary>
            /// Many Int64 amounts, one nested NoOfEmployeesEmployed object and the stored total
            /// TotAmtDisallUs36; changing any amount does not update the total.
            /// </summary>
            public class AmtDisallUs36JSo
            {
                public Int64 StkInsurPrem { get; set; }

                public Int64 EmpHealthInsurPrem { get; set; }

                public Int64 EmpBonusCommSum { get; set; }

                public Int64 IntOnBorrCap { get; set; }

                public Int64 ZeroCoupBondDisc { get; set; }

                public Int64 RecogPFContribAmt { get; set; }

                public Int64 AppSuperAnnFundAmt { get; set; }

                public Int64 PensionSchemeSec80CCD { get; set; }

                public Int64 AppGratFundAmt { get; set; }

                public Int64 OthFundAmt { get; set; }

                public Int64 EmpContributionCredits { get; set; }

                public Int64 BadDebtDoubtAmt { get; set; }

                public Int64 BadDebtDoubtProvn { get; set; }

                public Int64 SpecResrvTranfr { get; set; }

                public Int64 FamPlanPromoExp { get; set; }

                public Int64 SecuritiesPaidAmt { get; set; }

                public Int64 MrktLossOthExpLossICDS { get; set; }

                /// <summary>
                /// The only member of this class that can vanish from the output: when null the key
                /// is dropped rather than written as null, and on reading a JSON null leaves the
                /// property unset.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NoOfEmployeesEmployedJSon NoOfEmployeesEmployed { get; set; }

                public Int64 AnyOthDisallowance { get; set; }

                public Int64 TotAmtDisallUs36 { get; set; }

            }
            /// <summary>
            /// Total is independent of the two counts; with 12 deployed in India and 3 outside,
            /// Total reads 0 until a caller stores 15.
            /// </summary>
            public class NoOfEmployeesEmployedJSon
            {
                public Int64 DeployedInIndia { get; set; }

                public Int64 DeployedOutSideIndia { get; set; }

                public Int64 Total { get; set; }

            }

            /// <summary>
            /// Every one of its eleven members is a non-nullable Int64, so an instance writes all
            /// eleven keys unless serializer settings drop default values.
            /// </summary>
            public class AmtDisallUs37JSon
            {
                public Int64 CapitalNatureExp { get; set; }

                public Int64 PersonalExp { get; set; }

                public Int64 BusOrProfessnExp { get; set; }

                public Int64 PoliticPartyExp { get; set; }

                public Int64 LawVoilatPenalExp { get; set; }

                public Int64 OthPenalFineExp { get; set; }

                public Int64 OffenceExp { get; set; }

                public Int64 SocialRespCSR { get; set; }

                public Int64 ContigentLiability { get; set; }

                public Int64 OthAmtNotAllowUs37 { get; set; }

                public Int64 TotAmtDisallUs37 { get; set; }

            }

            /// <summary>
            /// AnyAmtOfSec40AllowPrevYr sits after the total TotAmtDisallUs40; Json.NET normally
            /// writes keys in declaration order, so moving a property reorders the output.
            /// </summary>
            public class AmtDisallUs40JSon
            {
                public Int64 NonCompChapXVIIBAmt { get; set; }

                public Int64 NonComp40aiaChapXVIIBAmt { get; set; }

                public Int64 NonComp40aibChapXVIIBAmt { get; set; }

                public Int64 NonComp40aiiiChapXVIIBAmt { get; set; }

                public Int64 TaxAmtOnProfits { get; set; }

                public Int64 WTAmt { get; set; }

                public Int64 RolyatyOrServiceFee { get; set; }

                public Int64 IntSalBonPartner { get; set; }

                public Int64 AnyOthDisallowance { get; set; }

                public Int64 TotAmtDisallUs40 { get; set; }

                public Int64 AnyAmtOfSec40AllowPrevYr { get; set; }

            }

            /// <summary>
            /// Five amounts and a stored total; as elsewhere, TotAmtDisallUs40A is not derived from
            /// the five above it.
            /// </summary>
            public class AmtDisallUs40AJSon
            {
                public Int64 AmtPaidUs40A2b { get; set; }

                public Int64 AmtGT20kCash { get; set; }

                public Int64 ProvPmtGrat { get; set; }

                public Int64 ContToSetupTrust { get; set; }

                public Int64 AnyOthDisallowance { get; set; }

                public Int64 TotAmtDisallUs40A { get; set; }

            }

            /// <summary>
            /// Wraps a single AmtUs43BJSon; when AmtUs43B is null this wrapper is written as an
            /// empty object {}, not as null.
            /// </summary>
            public class AmtDisallUs43BPyNowAllJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }
            }

            /// <summary>
            /// Payload type shared by AmtDisallUs43BPyNowAllJSon and AmtDisall43BJSon, so adding or
            /// renaming a member here changes the JSON of both wrappers at once.
            /// </summary>
            public class AmtUs43BJSon
            {
                public Int64 TaxDutyCesAmt { get; set; }
                public Int64 ContToEmpPFSFGF { get; set; }
                public Int64 EmpBonusComm { get; set; }
                public Int64 IntPayaleToFI { get; set; }
                public Int64 SumPayaleLoanBrToFinComp { get; set; }
                public Int64 IntPayaleToFISchBank { get; set; }
                public Int64 LeaveEncashPayable { get; set; }
                public Int64 RailwayAsstsPyble { get; set; }
                /// <summary>
                /// Stored total of the eight amounts above; for 10, 20, 0, 0, 0, 0, 5 and 0 it
                /// holds 0 until a caller sets 35.
                /// </summary>
                public Int64 TotAmtUs43b { get; set; }
            }

            /// <summary>
            /// Same shape as AmtDisallUs43BPyNowAllJSon, but a different type, so an instance of
            /// one cannot be assigned to a property typed as the other even though their JSON is
            /// identical.
            /// </summary>
            public class AmtDisall43BJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }

            }

            /// <summary>
            /// Like the two 43B wrappers, a null ExciseCustomsVAT yields {} for this object;
            /// whether the object itself appears is decided by the unattributed
            /// AmtExciseCustomsVATOutstanding in PARTA_OIJSon.
            /// </summary>
            public class AmtExciseCustomsVATOutstandingJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Two optional branches, each dropped when null: an instance with neither set
            /// serializes as {}, and one with only TradingConcern writes just that key.
            /// </summary>
            public class PARTA_QDJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TradingConcernJSon TradingConcern { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ManfactrConcernJSon ManfactrConcern { get; set; }

                public class TradingConcernJSon
                {
                    /// <summary>
                    /// Three classes in this group expose a list named QuantitDet with different
                    /// element types; only the property name becomes the key, so the element class
                    /// names never appear in the JSON and can be renamed without changing it.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<QuantitDetJSon> QuantitDet { get; set; }
                    /// <summary>
                    /// Trading row; ClgStock and AnyShortExces are stored as given and are not
                    /// derived from OpeningStock, PurchaseQty and SaleQty.
                    /// </summary>
                    public class QuantitDetJSon
                    {
                        public string ItemName { get; set; }

                        public string UnitOfMeasure { get; set; }

                        public Int64 OpeningStock { get; set; }

                        public Int64 PurchaseQty { get; set; }

                        public Int64 SaleQty { get; set; }

                        public Int64 ClgStock { get; set; }

                        public Int64 AnyShortExces { get; set; }

                    }


                }
                public class ManfactrConcernJSon
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public RawMaterialJSon RawMaterial { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public FinishrByProdJSon FinishrByProd { get; set; }

                    public class RawMaterialJSon
                    {
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<QuantitDetRawJson> QuantitDet { get; set; }
                        /// <summary>
                        /// Raw-material row: the trading fields plus PrevYrConsum, yldFinisProd and
                        /// PercentYld; yldFinisProd keeps its lower-case first letter, which with
                        /// the default resolver is also how its key is spelled.
                        /// </summary>
                        public class QuantitDetRawJson
                        {
                            public string ItemName { get; set; }

                            public string UnitOfMeasure { get; set; }

                            public Int64 OpeningStock { get; set; }

                            public Int64 PurchaseQty { get; set; }

                            public Int64 PrevYrConsum { get; set; }

                            public Int64 SaleQty { get; set; }

                            public Int64 ClgStock { get; set; }

                            public Int64 yldFinisProd { get; set; }

                            /// <summary>
                            /// The only double in the row, so it can hold a fractional value while
                            /// the quantities beside it are whole numbers; nothing here computes it
                            /// from them.
                            /// </summary>
                            public double PercentYld { get; set; }

                            public Int64 AnyShortExces { get; set; }
                        }


                    }
                    public class FinishrByProdJSon
                    {

                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<QuantitDetFinJson> QuantitDet { get; set; }
                        /// <summary>
                        /// Finished-goods row: the trading fields plus PrevyrManfact; reading
                        /// matches keys case-insensitively by default, but writing uses this exact
                        /// casing.
                        /// </summary>
                        public class QuantitDetFinJson
                        {

                            public string ItemName { get; set; }

                            public string UnitOfMeasure { get; set; }

                            public Int64 OpeningStock { get; set; }

                            public Int64 PurchaseQty { get; set; }
                            public Int64 PrevyrManfact { get; set; }

                            public Int64 SaleQty { get; set; }

                            public Int64 ClgStock { get; set; }

                            public Int64 AnyShortExces { get; set; }
                        }


                    }

                }
            }

            /// <summary>
            /// Links four nested objects with two stored totals; none of the four has a
            /// NullValueHandling attribute, and the totals are never computed from them here.
            /// </summary>
            public class PARTA_OL
            {
                public OpeningBalJSon OpeningBal { get; set; }

                public ReceiptsJSon Receipts { get; set; }

                public Int64 TotalOpenReceipts { get; set; }

                public PaymentsJSon Payments { get; set; }

                /// <summary>
                /// Typed Closingstock2JSon, whose members mirror OpeningBalJSon but name the total
                /// TotalClBal instead of TotalOpenBal, so the two types cannot be swapped.
                /// </summary>
                public Closingstock2JSon ClosingStock { get; set; }

                public Int64 TotalClPaymnts { get; set; }
            }

            public class OpeningBalJSon
            {
                public Int64 CashInHand { get; set; }

                public Int64 CashInBank { get; set; }

                public Int64 TotalOpenBal { get; set; }

            }

            /// <summary>
            /// Fixed Int64 receipts plus two optional wrapped lists; SaleOfAssets and OthersIncRec
            /// are dropped only when the wrapper itself is null, while a wrapper holding an empty
            /// list writes an empty array.
            /// </summary>
            public class ReceiptsJSon
            {
                public Int64 Interest { get; set; }

                public Int64 Dividend { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SaleOfAssetsJSon SaleOfAssets { get; set; }
                /// <summary>
                /// Nested inside ReceiptsJSon, so other code names it
                /// ReceiptsJSon.SaleOfAssetsJSon; a null SaleOfAssetsDtls list makes this object
                /// serialize as {}.
                /// </summary>
                public class SaleOfAssetsJSon
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<SaleOfAssetsDtlsJSon> SaleOfAssetsDtls { get; set; }
                    public class SaleOfAssetsDtlsJSon
                    {
                        public string OthNatOfInc { get; set; }

                        public Int64 OthAmount { get; set; }

                    }
                }
                /// <summary>
                /// Stored, not summed: with two SaleOfAssetsDtls rows of 300 and 200 it stays 0
                /// until set to 500.
                /// </summary>
                public Int64 TotalSaleofAssets { get; set; }

                public Int64 RlznDuesDebtors { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthersIncRecJSon OthersIncRec { get; set; }

                public Int64 TotOthersReceiptsOnly { get; set; }

                public Int64 TotalOfReceipts { get; set; }

            }
            public class OthersIncRecJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<OthersIncDtlOL> OthersIncDtls { get; set; }
            }
            /// <summary>
            /// Same keys as SaleOfAssetsDtlsJSon plus TypeOfIncome; the shared names OthNatOfInc
            /// and OthAmount give overlapping JSON, yet the two are separate classes.
            /// </summary>
            public class OthersIncDtlOL
            {
                public string OthNatOfInc { get; set; }
                public string TypeOfIncome { get; set; }


                public Int64 OthAmount { get; set; }

            }

            /// <summary>
            /// Follows the ReceiptsJSon pattern: fixed amounts, one optional wrapped list and two
            /// stored totals, TotalOthersPayments and TotalPayments, neither derived here.
            /// </summary>
            public class PaymentsJSon
            {
                public Int64 RepaymentSecuredloan { get; set; }

                public Int64 RepaymentUnsecuredloan { get; set; }

                public Int64 RepaymentCreditors { get; set; }

                public Int64 Commission { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public OthersPaymentsJSon OthersPayments { get; set; }

                public Int64 TotalOthersPayments { get; set; }

                public Int64 TotalPayments { get; set; }

            }

            public class OthersPaymentsJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<OthersPaymentsDtlsJSon> OthersPaymentsDtls { get; set; }
            }
            public class OthersPaymentsDtlsJSon
            {
                public string OthNatOfInc { get; set; }
                public Int64 OthAmount { get; set; }

            }

            public class Closingstock2JSon
            {
                public Int64 CashInHand { get; set; }

                public Int64 CashInBank { get; set; }

                public Int64 TotalClBal { get; set; }

            }

            /// <summary>
            /// A null PropertyDetails list is left out, while PassThroghIncome and
            /// TotalIncomeChargeableUnHP are value types and always carry a number.
            /// </summary>
            public class ScheduleHPJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<PropertyDetailsJSon> PropertyDetails { get; set; }
                public Int64 PassThroghIncome { get; set; }

                public Int64 TotalIncomeChargeableUnHP { get; set; }

                public class PropertyDetailsJSon
                {
                    /// <summary>
                    /// Row serial number kept as Int64, while the co-owner and tenant serial
                    /// numbers below are int; nothing here checks that numbers are unique or in
                    /// sequence.
                    /// </summary>
                    public Int64 HPSNo { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Addressdetailwithzipcode8JSon AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// Json.NET calls this before writing PropCoOwnedFlg: null and "" both return
                    /// false and drop the key, while any other text, even a single space, is
                    /// written.
                    /// </summary>
                    public bool ShouldSerializePropCoOwnedFlg()
                    {
                        if (string.IsNullOrEmpty(PropCoOwnedFlg))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Written even when there are no co-owners, since a double cannot be null;
                    /// this class fixes no scale for it.
                    /// </summary>
                    public double AssessePercentShareProp { get; set; }

                    /// <summary>
                    /// Dropped when null, but an empty list still writes an empty array, so the
                    /// caller chooses between those two outputs.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }

                    /// <summary>
                    /// No ShouldSerialize method, unlike PropCoOwnedFlg, so an empty string here is
                    /// written as an empty value.
                    /// </summary>
                    public string ifLetOut { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }

                    /// <summary>
                    /// No null handling attribute, so a null Rentdetails follows the serializer's
                    /// null setting instead of being dropped.
                    /// </summary>
                    public RentdetailsSon Rentdetails { get; set; }

                    /// <summary>
                    /// PAN_CoOwner and Aadhaar_CoOwner are each written only when non-empty, so a
                    /// row may carry either, both or neither; nothing here requires one of them.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }

                        public string NameCoOwner { get; set; }


                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// Applies only to writing: on reading, a missing key leaves PAN_CoOwner
                        /// null and an empty string in the JSON is stored as given.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(PAN_CoOwner))
                                return false;
                            else
                                return true;
                        }

                        public string Aadhaar_CoOwner { get; set; }
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(Aadhaar_CoOwner))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// Kept per co-owner; nothing checks that these shares and
                        /// AssessePercentShareProp add up to any total.
                        /// </summary>
                        public double PercentShareProperty { get; set; }

                    }

                    /// <summary>
                    /// Three identity strings, each with its own guard; with PANofTenant set and
                    /// the other two empty, only TenantSNo, NameofTenant and PANofTenant are
                    /// written.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }

                        public string NameofTenant { get; set; }

                        public string PANofTenant { get; set; }
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANofTenant))
                                return false;
                            else
                                return true;
                        }

                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarofTenant))
                                return false;
                            else
                                return true;
                        }

                        public string PANTANofTenant { get; set; }
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANTANofTenant))
                                return false;
                            else
                                return true;
                        }


                    }
                }

            }

            /// <summary>
            /// PinCode and ZipCode are each optional in the output, while the four strings above
            /// them have no guard.
            /// </summary>
            public class Addressdetailwithzipcode8JSon
            {
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }

                public string StateCode { get; set; }

                public string CountryCode { get; set; }

                public int PinCode { get; set; }
                /// <summary>
                /// Zero counts as absent: PinCode 0 returns false and the key is omitted, 123456 is
                /// written, and a negative value, being non-zero, is written as is.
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
                /// Independent of the PinCode guard, so an address can output both PinCode and
                /// ZipCode, one of them, or neither.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }



            }

            /// <summary>
            /// Eleven stored Int64 figures, none computed from another, so BalanceALV, TotalDeduct
            /// and IncomeOfHP keep whatever a caller assigns.
            /// </summary>
            public class RentdetailsSon
            {
                public Int64 AnnualLetableValue { get; set; }

                public Int64 RentNotRealized { get; set; }

                public Int64 LocalTaxes { get; set; }

                public Int64 TotalUnrealizedAndTax { get; set; }

                public Int64 BalanceALV { get; set; }

                public Int64 AnnualOfPropOwned { get; set; }

                /// <summary>
                /// Holds only what is stored: with BalanceALV at 1000 it stays 0 until a caller
                /// stores a value such as 300.
                /// </summary>
                public Int64 ThirtyPercentOfBalance { get; set; }

                public Int64 IntOnBorwCap { get; set; }

                public Int64 TotalDeduct { get; set; }

                public Int64 ArrearsUnrealizedRentRcvd { get; set; }

                public Int64 IncomeOfHP { get; set; }
            }


            /// <summary>
            /// Identity strings, flag strings and three optional nested objects omitted when null;
            /// PreviouslyFiledForThisAY_139_8A is omitted when empty, while
            /// PreviouslyFiledForThisAY beside it has no guard.
            /// </summary>
            public class PartA_139_8AJson
            {
                /// <summary>
                /// Set to a fixed year string on construction; Json.NET builds the object through
                /// the default constructor, so this value survives reading whenever the incoming
                /// JSON has no AssessmentYear key.
                /// </summary>
                public string AssessmentYear { get; set; }="2022";

                public string PAN { get; set; }

                public string Name { get; set; }

                public string PreviouslyFiledForThisAY { get; set; }

                public string PreviouslyFiledForThisAY_139_8A { get; set; }
                public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                {
                    if (string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A))
                        return false;
                    else
                        return true;
                }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }

                public string LaidOutIn_139_8A { get; set; }

                public string ITRFormUpdatingInc { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }

                public string UpdatedReturnDuringPeriod { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }

                /// <summary>
                /// ReasonsForUpdatingIncDtls has no null handling, unlike the optional lists
                /// elsewhere, so a null list is not dropped by this class; DateofNotice and DIN are
                /// written only when non-empty.
                /// </summary>
                public class UpdatingIncJson
                {
                    public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }

                    /// <summary>
                    /// Kept as a string, so no date format is checked or converted; the text is
                    /// written exactly as stored.
                    /// </summary>
                    public string DateofNotice { get; set; }
                    public bool ShouldSerializeDateofNotice()
                    {
                        if (string.IsNullOrEmpty(DateofNotice))
                            return false;
                        else
                            return true;
                    }

                    public string DIN { get; set; }
                    public bool ShouldSerializeDIN()
                    {
                        if (string.IsNullOrEmpty(DIN))
                            return false;
                        else
                            return true;
                    }

                    public class ReasonsForUpdatingIncDtlsJson
                    {
                        public string ReasonsForUpdatingIncome { get; set; }

                    }

                }

                /// <summary>
                /// UnabsorbedDepreciation is a plain string beside the optional UDYear; nothing
                /// links them, so UDYear can be set or null whatever the string holds.
                /// </summary>
                public class RetrntoRedCarriedFLJson
                {
                    public string UnabsorbedDepreciation { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public UDYearJson UDYear { get; set; }


                    public class UDYearJson
                    {
                        /// <summary>
                        /// Unguarded list, like ReasonsForUpdatingIncDtls, so a null value is not
                        /// dropped here.
                        /// </summary>
                        public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                        public class UnabsorbedDepreciationYearDtlsJson
                        {
                            public string UnabsorbedDepreciationYear { get; set; }

                            public string ReturnFiledEffectFlg { get; set; }
                            public bool ShouldSerializeReturnFiledEffectFlg()
                            {
                                if (string.IsNullOrEmpty(ReturnFiledEffectFlg))
                                    return false;
                                else
                                    return true;
                            }

                            public string ReturnType { get; set; }

                        }
                    }
                }

                /// <summary>
                /// Only ITRForm is guarded; AcknowledgementNo and OrigRetFiledDate are written even
                /// when empty, so an instance with all three empty still outputs two keys.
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

            public partial class CorpScheduleBPJSon
            {
                /// <summary>
                /// BusinessIncOthThanSpec, SpecBusinessInc and IncSpecifiedBusiness have no null
                /// handling, while BusSetoffCurrYr below is dropped when null.
                /// </summary>
                public BusinessIncOthThanSpecJSon BusinessIncOthThanSpec { get; set; }
                public SpecBusinessIncJSon SpecBusinessInc { get; set; }

                public IncSpecifiedBusinessJSon IncSpecifiedBusiness { get; set; }

                public Int64 IncChrgUnHdProftGain { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }

                public partial class BusinessIncOthThanSpecJSon
                {
                    /// <summary>
                    /// Stored Int64 figures interleaved with nested objects; none is derived from
                    /// another here, so AdjustedPLOthThanSpecBus keeps whatever a caller assigns.
                    /// </summary>
                    public Int64 ProfBfrTaxPL { get; set; }

                    public Int64 NetPLFromSpecBus { get; set; }

                    public Int64 NetProfLossSpecifiedBus { get; set; }

                    /// <summary>
                    /// IncRecCredPLOthHeadDtls and ProfitLossInclRefrdSec are dropped when null;
                    /// ProfitFrmActCvrd, IncCredPL, ExpDebToPLOthHeadDtls and
                    /// DepreciationAllowITAct32 carry no such attribute.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }

                    public Int64 PLUs44sChapXIIGOthrUs115B { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ProfitLossInclRefrdSecJSon ProfitLossInclRefrdSec { get; set; }

                    public Int64 PLUs44sChapXIIGUs115B { get; set; }

                    public ProfitFrmActCvrdJSon ProfitFrmActCvrd { get; set; }

                    public Int64 TotalProfitFrmActCvrd { get; set; }

                    public IncCredPLJSon IncCredPL { get; set; }

                    public Int64 BalancePLOthThanSpecBus { get; set; }

                    /// <summary>
                    /// The property name differs from its type name SchBpHeadsIncTypeExpenseJson;
                    /// only the property name reaches the JSON.
                    /// </summary>
                    public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadDtls { get; set; }

                    public Int64 ExpDebToPLExemptInc { get; set; }

                    public Int64 ExpDebToPLExemptIncDisAllwUs14A { get; set; }

                    public Int64 TotExpDebPL { get; set; }

                    public Int64 AdjustedPLOthThanSpecBus { get; set; }

                    public Int64 DepreciationDebPLCosAct { get; set; }

                    public DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }

                    public Int64 AdjustPLAfterDeprOthSpecInc { get; set; }

                    /// <summary>
                    /// Single figures kept apart from the detailed AmtDisallUs36JSo,
                    /// AmtDisallUs37JSon, AmtDisallUs40JSon and AmtDisallUs40AJSon classes; nothing
                    /// in this code copies their totals into these fields.
                    /// </summary>
                    public Int64 AmtDebPLDisallowUs36 { get; set; }

                    public Int64 AmtDebPLDisallowUs37 { get; set; }

                    public Int64 AmtDebPLDisallowUs40 { get; set; }

                    public Int64 AmtDebPLDisallowUs40A { get; set; }

                    public Int64 AmtDebPLDisallowUs43B { get; set; }

                    public Int64 InterestDisAllowUs23SMEAct { get; set; }

                    public Int64 DeemIncUs41 { get; set; }

                    public Int64 DeemIncUs3380HHD80IA { get; set; }

                    public Int64 DeemIncUs32AC { get; set; }

                    public Int64 DeemIncUs32AD { get; set; }

                    public Int64 DeemIncUs33AB { get; set; }

                    public Int64 DeemIncUs33ABA { get; set; }

                    public Int64 DeemIncUs35ABA { get; set; }

                    /// <summary>
                    /// Last member, so any member added after it puts its key at the end of this
                    /// object's output.
                    /// </summary>
                    public Int64 DeemIncUs35ABB { get; set; }

                }


            }


        }
    }
}

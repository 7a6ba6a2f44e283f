/*
 * Defines the object shapes that Newtonsoft.Json writes to and reads from JSON for several
 * schedules of the ITR6MainJson document, with every schedule class nested inside ITRJSon and each
 * property name used unchanged as its JSON key under the default contract resolver. The classes
 * hold only auto-properties and none of them computes or checks a total, so totals such as
 * TotalOfReceipts or TotDeemedProfitBusUs carry exactly what the caller stored. Two mechanisms
 * keep keys out of the output: NullValueHandling.Ignore drops a null object or list, and
 * ShouldSerialize methods drop empty strings or a zero PinCode. Numeric fields are value types and
 * are always written, 0 when unset.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6MainJson
    {
       
        public partial class ITRJSon
        {
            //Schedule7A
            public class AmtDisall43BJSon
            {
                /// <summary>
                /// A null AmtUs43B is left out of the written object entirely rather than written
                /// as null; when reading, a null in the JSON is skipped, so the property keeps its
                /// default null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }
            }

            //Schedule7B
            public class AmtExciseCustomsVATOutstandingJSon
            {
                /// <summary>
                /// Same omission rule as AmtUs43B above: a null ExciseCustomsVAT leaves this
                /// schedule as an empty JSON object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Schedule partaqd
            /// </summary>
            public class PARTA_QDJSon
            {
                /// <summary>
                /// Both concern blocks are optional, and whichever one is null is dropped, so a
                /// return with only one kind of concern writes just that key; if both are null the
                /// schedule serializes as an empty object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingConcernJSon TradingConcern { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManfactrConcernJSon ManfactrConcern { get; set; }

                /// <summary>
                /// TradingConcern
                /// </summary>
                public class TradingConcernJSon
                {
                    /// <summary>
                    /// A null list is omitted, but an empty list is not null and is written as an
                    /// empty JSON array, so callers that want the key gone must leave it null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<QuantitDetJSon> QuantitDet { get; set; }

                    /// <summary>
                    /// One row per item. Unlike the raw-material and finished-product rows below,
                    /// this type has no consumption, yield or manufacture columns, yet all three
                    /// row types are written under the same key name QuantitDet.
                    /// </summary>
                    public class QuantitDetJSon
                    {
                        public string ItemName { get; set; }

                        public string UnitOfMeasure { get; set; }

                        /// <summary>
                        /// The quantity fields are plain longs with no attribute, so every row
                        /// always carries all five numbers, 0 when not set; nothing here checks
                        /// that ClgStock agrees with OpeningStock, PurchaseQty, SaleQty and
                        /// AnyShortExces.
                        /// </summary>
                        public long OpeningStock { get; set; }

                        public long PurchaseQty { get; set; }

                        public long SaleQty { get; set; }

                        public long ClgStock { get; set; }

                        public long AnyShortExces { get; set; }
                    }
                }

                /// <summary>
                /// ManfactrConcern
                /// </summary>
                public class ManfactrConcernJSon
                {
                    /// <summary>
                    /// Either half of the manufacturing block may be null and is then omitted from
                    /// the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RawMaterialJSon RawMaterial { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public FinishrByProdJSon FinishrByProd { get; set; }
                    public class RawMaterialJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<QuantitDetRawJson> QuantitDet { get; set; }

                        /// <summary>
                        /// Row type for raw materials; it adds PrevYrConsum, yldFinisProd and
                        /// PercentYld to the columns used by the trading rows.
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

                            /// <summary>
                            /// The lower-case first letter is kept as the JSON key, since no
                            /// JsonProperty name is given; renaming the property to match its
                            /// neighbours would change the key written and read.
                            /// </summary>
                            public long yldFinisProd { get; set; }

                            /// <summary>
                            /// The only fractional field in the row, so a yield such as 12.5 is
                            /// written with its decimals, while every quantity is a whole number.
                            /// </summary>
                            public double PercentYld { get; set; }

                            public long AnyShortExces { get; set; }
                        }
                    }


                    public class FinishrByProdJSon
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<QuantitDetFinJson> QuantitDet { get; set; }

                        /// <summary>
                        /// Row type for finished and by-products: it carries PrevyrManfact in place
                        /// of the raw-material consumption and yield columns.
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
            ///Schedule partaol
            /// </summary>
            public class PARTA_OL
            {
                /// <summary>
                /// None of the PARTA_OL members carry NullValueHandling, so with default settings
                /// an unset OpeningBal, Receipts, Payments or ClosingStock is written as a JSON
                /// null instead of being left out.
                /// </summary>
                public OpeningBalJSon OpeningBal { get; set; }

                public ReceiptsJSon Receipts { get; set; }

                /// <summary>
                /// Stored as given: the class does not add up OpeningBal and Receipts, so a caller
                /// that fills the parts must also set this value itself.
                /// </summary>
                public long TotalOpenReceipts { get; set; }

                public PaymentsJSon Payments { get; set; }
                /// <summary>
                /// Typed as Closingstock2JSon, whose total field is TotalClBal rather than the
                /// TotalOpenBal used in OpeningBalJSon.
                /// </summary>
                public Closingstock2JSon ClosingStock { get; set; }
                public long TotalClPaymnts { get; set; }
            }
            /// <summary>
            /// OpeningBal
            /// </summary>
            public class OpeningBalJSon
            {
                public long CashInHand { get; set; }

                public long CashInBank { get; set; }

                /// <summary>
                /// Not derived from the two cash fields; for example CashInHand 100 and CashInBank
                /// 50 with TotalOpenBal left unset are written with TotalOpenBal 0.
                /// </summary>
                public long TotalOpenBal { get; set; }
            }

            /// <summary>
            /// Receipts
            /// </summary>
            public class ReceiptsJSon
            {
                public long Interest { get; set; }

                public long Dividend { get; set; }

                /// <summary>
                /// The detail blocks in this class may be null and are then omitted, while the long
                /// totals next to them are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleOfAssetsJSon SaleOfAssets { get; set; }
                /// <summary>
                /// Kept apart from SaleOfAssets and not summed from its rows, so a null
                /// SaleOfAssets still writes this total, 0 by default.
                /// </summary>
                public long TotalSaleofAssets { get; set; }

                public long RlznDuesDebtors { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncRecJSon OthersIncRec { get; set; }
                public long TotOthersReceiptsOnly { get; set; }

                public long TotalOfReceipts { get; set; }

                public class SaleOfAssetsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleOfAssetsDtlsJSon> SaleOfAssetsDtls { get; set; }

                    /// <summary>
                    /// Row type for sales of assets; it uses the same OthNatOfInc and OthAmount
                    /// keys as the other-income and other-payment rows, though each is its own
                    /// type.
                    /// </summary>
                    public class SaleOfAssetsDtlsJSon
                    {
                        public string OthNatOfInc { get; set; }

                        public long OthAmount { get; set; }
                    }
                }
            }

            /// <summary>
            /// OthersIncRec
            /// </summary>

            public class OthersIncRecJSon
            {
                /// <summary>
                /// Null details are omitted; an empty list is written as an empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Othersincdtls> OthersIncDtls { get; set; }
            }
            /// <summary>
            /// Declared beside OthersIncRecJSon rather than inside it; where a type is declared
            /// does not affect the JSON, which depends only on property names and types.
            /// </summary>
            public class Othersincdtls
            {
                public string OthNatOfInc { get; set; }

                public long OthAmount { get; set; }
            

            }
           

            /// <summary>
            /// Payments
            /// </summary>
            public class PaymentsJSon
            {
                public long RepaymentSecuredloan { get; set; }

                public long RepaymentUnsecuredloan { get; set; }

                public long RepaymentCreditors { get; set; }

                public long Commission { get; set; }

                /// <summary>
                /// The list wrapper may be null and is then omitted; TotalOthersPayments and
                /// TotalPayments below are always written and are not computed from it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersPaymentsJSon OthersPayments { get; set; }
                public long TotalOthersPayments { get; set; }
                public long TotalPayments { get; set; }
            }

            /// <summary>
            /// OthersPayments
            /// </summary>
            public class OthersPaymentsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPaymentsDtlsJSon> OthersPaymentsDtls { get; set; }
                
            }
            public class OthersPaymentsDtlsJSon
            {
                public string OthNatOfInc { get; set; }

                public long OthAmount { get; set; }

            }

            /// <summary>
            /// ClosingStock
            /// </summary>
            public class Closingstock2JSon
            {
                public long CashInHand { get; set; }

                public long CashInBank { get; set; }

                /// <summary>
                /// Stored independently of CashInHand and CashInBank, like TotalOpenBal in the
                /// opening balance.
                /// </summary>
                public long TotalClBal { get; set; }
            }

            /// <summary>
            ///Schedule HP
            /// </summary>
            public class ScheduleHPJSon
            {
                /// <summary>
                /// Property rows may be null and are then omitted; the two totals below are always
                /// written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJSon> PropertyDetails { get; set; }

                public long PassThroghIncome { get; set; }

                public long TotalIncomeChargeableUnHP { get; set; }

                #region "PropertyDetails"
                /// <summary>
                /// PropertyDetails
                /// </summary>
                public class PropertyDetailsJSon
                {
                    /// <summary>
                    /// A long, unlike the int serial numbers used for co-owners and tenants.
                    /// </summary>
                    public long HPSNo { get; set; }                    


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Addressdetailwithzipcode8JSon AddressDetailWithZipCode { get; set; }

                    public string PropertyOwner { get; set; }

                    /// <summary>
                    /// Paired with ShouldSerializePropCoOwnedFlg below, which Newtonsoft.Json finds
                    /// by the name ShouldSerialize plus the property name; renaming either one
                    /// without the other silently brings the key back.
                    /// </summary>
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// Returns false for null and for the empty string, so neither writes the key;
                    /// any other value, even a single space, is written, because IsNullOrEmpty does
                    /// not treat whitespace as empty.
                    /// </summary>
                    public bool ShouldSerializePropCoOwnedFlg()
                    {
                        if (string.IsNullOrEmpty(this.PropCoOwnedFlg)) { return false; }
                        return true;
                    }
                    /// <summary>
                    /// Always written, 0 when unset, with no check that it and the co-owners'
                    /// PercentShareProperty values add up.
                    /// </summary>
                    public double AssessePercentShareProp { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }

                    /// <summary>
                    /// No ShouldSerialize method and no attribute here, so a null ifLetOut is
                    /// written as a JSON null under default settings, unlike PropCoOwnedFlg.
                    /// </summary>
                    public string ifLetOut { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }

                    /// <summary>
                    /// No NullValueHandling, so a property without rent details writes Rentdetails
                    /// as null.
                    /// </summary>
                    public RentdetailsSon Rentdetails { get; set; }

                    /// <summary>
                    /// Each co-owner row always writes its serial number, name and share; the two
                    /// identifier strings are written only when non-empty.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }

                        public string NameCoOwner { get; set; }

                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// Drops PAN_CoOwner when null or empty; it is checked independently of
                        /// Aadhaar_CoOwner, so a row may write one, both or neither.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(this.PAN_CoOwner)) { return false; }
                            return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        /// <summary>
                        /// Same test for Aadhaar_CoOwner: null or empty means no key.
                        /// </summary>
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(this.Aadhaar_CoOwner)) { return false; }
                            return true;
                        }
                        public double PercentShareProperty { get; set; }
                    }


                    /// <summary>
                    /// Tenant rows follow the co-owner pattern with three optional identifiers,
                    /// each dropped on its own when null or empty.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        public int TenantSNo { get; set; }

                        public string NameofTenant { get; set; }

                        public string PANofTenant { get; set; }
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(this.PANofTenant)) { return false; }
                            return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(this.AadhaarofTenant)) { return false; }
                            return true;
                        }
                        public string PANTANofTenant { get; set; }
                        /// <summary>
                        /// Example: PANofTenant set, AadhaarofTenant empty and PANTANofTenant null
                        /// writes only the PANofTenant key among the three.
                        /// </summary>
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(this.PANTANofTenant)) { return false; }
                            return true;
                        }

                    }
                }
                #endregion
            }
            /// <summary>
            /// Shared address shape; it writes both PinCode and ZipCode when both are set, and
            /// neither when PinCode is 0 and ZipCode is empty.
            /// </summary>
            public class Addressdetailwithzipcode8JSon
            {
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }

                public string StateCode { get; set; }

                public string CountryCode { get; set; }
                /// <summary>
                /// An int defaults to 0, so an address built without a pin code drops the key.
                /// </summary>
                public int PinCode { get; set; }
                /// <summary>
                /// Uses 0 as the not-set marker: 123456 is written, 0 is omitted; negative values
                /// are not zero and are written.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode != 0) { return true; } else { return false; }
                }

                public string ZipCode { get; set; }
                /// <summary>
                /// Same null-or-empty rule as the other string fields; PinCode and ZipCode are
                /// tested independently.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(this.ZipCode)) { return false; }
                    return true;
                }
            }
          
            /// <summary>
            /// RentdetailsSon
            /// </summary>
            public class RentdetailsSon
            {
                /// <summary>
                /// All rent figures are plain stored longs; none of BalanceALV, TotalDeduct or
                /// IncomeOfHP is worked out from the others by this class, so they are written
                /// exactly as set, 0 by default.
                /// </summary>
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
            /// <summary>
            ///Schedule 5oss corpnp
            /// </summary>
            public class CorpScheduleBPJSon
            {
                /// <summary>
                /// The three income blocks have no attribute and are written as null when unset,
                /// whereas BusSetoffCurrYr below is left out when null.
                /// </summary>
                public BusinessIncOthThanSpecJSon BusinessIncOthThanSpec { get; set; }

                public SpecBusinessIncJSon SpecBusinessInc { get; set; }

                public IncSpecifiedBusinessJSon IncSpecifiedBusiness { get; set; }

                public long IncChrgUnHdProftGain { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }

                #region "BusinessIncOthThanSpec"
                public class BusinessIncOthThanSpecJSon
                {
                    public long ProfBfrTaxPL { get; set; }

                    public long NetPLFromSpecBus { get; set; }

                    public long NetProfLossSpecifiedBus { get; set; }

                    /// <summary>
                    /// Only IncRecCredPLOthHeadDtls and ProfitLossInclRefrdSec in this class are
                    /// omitted when null; the other nested blocks, such as ProfitFrmActCvrd,
                    /// IncCredPL, ExpDebToPLOthHeadDtls, DepreciationAllowITAct32 and
                    /// DeemedProfitBusUs, are written as null. Adding or removing the attribute
                    /// changes which keys appear in the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncRecCredPLOthHeadDtlsJSon IncRecCredPLOthHeadDtls { get; set; }

                    public long PLUs44sChapXIIGOthrUs115B { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ProfitLossInclRefrdSecJSon ProfitLossInclRefrdSec { get; set; }

                    public long PLUs44sChapXIIGUs115B { get; set; }

                    public ProfitFrmActCvrdJSon ProfitFrmActCvrd { get; set; }
                    /// <summary>
                    /// Stored beside ProfitFrmActCvrd and not summed from its five rule fields.
                    /// </summary>
                    public long TotalProfitFrmActCvrd { get; set; }

                    public IncCredPLJSon IncCredPL { get; set; }
                    public long BalancePLOthThanSpecBus { get; set; }

                    public ExpDebToPLOthHeadDtlsJSon ExpDebToPLOthHeadDtls { get; set; }
                    public long ExpDebToPLExemptInc { get; set; }
                    public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }

                    public long TotExpDebPL { get; set; }
                    public long AdjustedPLOthThanSpecBus { get; set; }

                    public long DepreciationDebPLCosAct { get; set; }

                    public DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }
                    public long AdjustPLAfterDeprOthSpecInc { get; set; }

                    /// <summary>
                    /// The long fields from here on are written on every serialization, 0 when
                    /// unset, so the output always carries the full set of keys; the class applies
                    /// no sign or range rule, so negative amounts pass through unchanged.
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
                    public long DeductUs32AD { get; set; }
                    public long Amt32AC { get; set; }
                    public long DebPLUs35ExcessAmt { get; set; }
                    public long AmtDisallUs40NowAllow { get; set; }
                    public long AmtDisallUs43BNowAllow { get; set; }
                    public long AnyOthAmtAllDeduct { get; set; }
                    public long DecProfIncLossAccICDSAdj { get; set; }

                    /// <summary>
                    /// TotDeductionAmts and the adjusted results around it are stored values;
                    /// nothing in this class keeps them consistent with the individual deduction
                    /// fields.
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
            }
            #region "IncRecCredPLOthHeadDtls"
            /// <summary>
            /// Same seven fields and JSON keys as ExpDebToPLOthHeadDtlsJSon, but a separate type,
            /// so a change to one shape is not carried over to the other.
            /// </summary>
            public class IncRecCredPLOthHeadDtlsJSon
            {
                public long HouseProperty { get; set; }

                public long CapitalGains { get; set; }

                public long OtherSources { get; set; }

                public long Dividend { get; set; }

                public long OtherThanDividend { get; set; }

                public long UnderSec115BBF { get; set; }

                public long UnderSec115BBG { get; set; }
            }
            #endregion
            #region "ProfitLossInclRefrdSec"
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
            #region "ProfitFrmActCvrd"
            public class ProfitFrmActCvrdJSon
            {
                public long ProfitFrmActCvrdUndrRule7 { get; set; }

                public long ProfitFrmActCvrdUndrRule7A { get; set; }

                public long ProfitFrmActCvrdUndrRule7B1 { get; set; }

                public long ProfitFrmActCvrdUndrRule7B1A { get; set; }

                public long ProfitFrmActCvrdUndrRule8 { get; set; }
            }
            #endregion

            #region "IncCredPL"
            public class IncCredPLJSon
            {
                public long FirmShareInc { get; set; }

                /// <summary>
                /// The list of other exempt incomes is omitted when null, and an empty list writes
                /// an empty array; OthExempInc and TotExempInc are not computed from it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExmptIncDtlsJson> OtherExmptIncDtls { get; set; }

                public long AOPBOISharInc { get; set; }

                public long OthExempInc { get; set; }

                public long TotExempInc { get; set; }

                /// <summary>
                /// Each row pairs a name with an amount under the keys OperatingRevenueName and
                /// OperatingRevenueAmt.
                /// </summary>
                public class OtherExmptIncDtlsJson
                {
                    public string OperatingRevenueName { get; set; }

                    public long OperatingRevenueAmt { get; set; }
                }
            }
            #endregion
            #region "ExpDebToPLOthHeadDtls"
            /// <summary>
            /// Mirrors IncRecCredPLOthHeadDtlsJSon field for field.
            /// </summary>
            public class ExpDebToPLOthHeadDtlsJSon
            {
                public long HouseProperty { get; set; }

                public long CapitalGains { get; set; }

                public long OtherSources { get; set; }

                public long Dividend { get; set; }

                public long OtherThanDividend { get; set; }

                public long UnderSec115BBF { get; set; }

                public long UnderSec115BBG { get; set; }
            }
            #endregion
            #region "DepreciationAllowITAct32"
            public class DepreciationAllowITAct32JSon
            {
                public long DepreciationAllowUs32_1_ii { get; set; }

                public long DepreciationAllowUs32_1_i { get; set; }

                /// <summary>
                /// Stored, not summed from the two allowance fields above.
                /// </summary>
                public long TotDeprAllowITAct { get; set; }
            }
            #endregion
            #region "DeemedProfitBusUs"
            public class DeemedProfitBusUsJSon
            {
                public long Section44AE { get; set; }

                public long Section44B { get; set; }

                public long Section44BB { get; set; }

                public long Section44BBA { get; set; }

                public long Section44BBB { get; set; }

                public long Section44D { get; set; }

                public long Section44DA { get; set; }

                public long ChapterXIIG { get; set; }

                public long FirstSchTActOther { get; set; }

                /// <summary>
                /// Not derived from the nine section fields above it; the caller sets it.
                /// </summary>
                public long TotDeemedProfitBusUs { get; set; }
            }
            #endregion
            #region "SpecBusinessInc"
            public class SpecBusinessIncJSon
            {
                public long NetPLFrmSpecBus { get; set; }

                public long AdditionUs28to44DA { get; set; }

                public long DeductUs28to44DA { get; set; }

                public long AdjustedPLFrmSpecuBus { get; set; }
                
            }
            #endregion
            #region "IncSpecifiedBusiness"
            public class IncSpecifiedBusinessJSon
            {
                public long NetPLFrmSpecifiedBus { get; set; }

                public long AddSec28to44DA { get; set; }

                public long DedSec28to44DAOTDedSec35AD { get; set; }

                public long ProfitLossSpecifiedBusiness { get; set; }

                public long DedSec35AD1 { get; set; }

                public long ProfitLossSpecifiedBusFinal { get; set; }

                /// <summary>
                /// Omitted when null; each row wraps a single string, so the JSON is an array of
                /// one-key objects rather than an array of strings.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }

                public class DedUs35ADSubSec5DtlsJson
                {
                    public string DedUs35ADSubSec5 { get; set; }

                }
            }
            #endregion
            #region "BusSetoffCurrYr"
            /// <summary>
            /// The three income blocks share one shape: SpeculativeIncJSon and SpecifiedIncJSon are
            /// declared at ITRJSon level while ProfGainUs115BJSon is nested here, but all three
            /// write the same three keys.
            /// </summary>
            public class BusSetoffCurrYrJSon
            {
                public long LossSetOffOnBusLoss { get; set; }

                /// <summary>
                /// Each block may be null and is then omitted; LossSetOffOnBusLoss and the two
                /// totals are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfGainUs115BJSon ProfGainUs115B { get; set; }

                /// <summary>
                /// Stored as given; not summed from the BusLossSetoff values of the three blocks.
                /// </summary>
                public long TotLossSetOffOnBus { get; set; }

                public long LossRemainSetOffOnBus { get; set; }

                public class ProfGainUs115BJSon
                {
                    public long IncOfCurYrUnderThatHead { get; set; }

                    public long BusLossSetoff { get; set; }

                    public long IncOfCurYrAfterSetOff { get; set; }
                }
            }
            #endregion
            #region "LossSetOffSpeculative"
            public class SpeculativeIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }

                public long BusLossSetoff { get; set; }

                public long IncOfCurYrAfterSetOff { get; set; }
            }
            #endregion
            #region "LossSetOffSpecified"
            public class SpecifiedIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }

                public long BusLossSetoff { get; set; }

                public long IncOfCurYrAfterSetOff { get; set; }
            }
            #endregion
            /// <summary>
            ///Schedule DPM
            /// </summary>
            public partial class ScheduleDPMJSon
            {
                /// <summary>
                /// A null PlantMachinery is omitted from the output rather than written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachineryJSon PlantMachinery { get; set; }

                #region "PlantMachinery"
                public partial class PlantMachineryJSon
                {
                    /// <summary>
                    /// Omitted when null, like the other nested blocks carrying this attribute.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate15 { get; set; }
                }
                #endregion
            }
        }
    }
}

/*
 * Defines the shape of a JSON document as a tree of nested plain data classes that Newtonsoft.Json
 * writes and reads by reflection. Each JSON key is the exact C# property name, because no property
 * sets its own name, so renaming a property changes the key. Members marked
 * NullValueHandling.Ignore drop out of the output when null. ShouldSerialize methods drop empty
 * strings and a zero PinCode. Every long, int and double member is always written and defaults to
 * zero when its key is missing on read. Totals are plain settable properties, so whoever fills the
 * tree must keep them consistent with their parts.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using System.ComponentModel.DataAnnotations;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Xml.Xsl;
using System.Xml.Schema;

 namespace BriteRex.API21
{
	public partial class ITR6U_22MainJson
	{
        public partial class  ITRJSon
        {
            public partial class NoCredToPLAmtJSon
                {
                    
                
            
                
                     public long PrevYrEscalClaim  { get; set; }
            
                
                     public long OthItemInc  { get; set; }
            
                
                     public long CapReceipt  { get; set; }
            
                
                     /// <summary>
                     /// Stored as given, not summed from the three amounts above. If they are 100,
                     /// 50 and 25, a caller must assign 175 here itself or the output carries 0.
                     /// </summary>
                     public long TotNoCredToPLAmt  { get; set; }
            
                }
            /// <summary>
            /// Each long amount is emitted unconditionally. Only the nested employee counts can
            /// vanish from the output, and they do when left null.
            /// </summary>
            public class AmtDisallUs36JSo
                {
                    
                
            
                
                     public long StkInsurPrem  { get; set; }
            
                
                     public long EmpHealthInsurPrem  { get; set; }
            
                
                     public long EmpBonusCommSum  { get; set; }
            
                
                     public long IntOnBorrCap  { get; set; }
            
                
                     public long ZeroCoupBondDisc  { get; set; }
            
                
                     public long RecogPFContribAmt  { get; set; }
            
                
                     public long AppSuperAnnFundAmt  { get; set; }
            
                
                     public long PensionSchemeSec80CCD  { get; set; }
            
                
                     public long AppGratFundAmt  { get; set; }
            
                
                     public long OthFundAmt  { get; set; }
            
                
                     public long EmpContributionCredits  { get; set; }
            
                
                     public long BadDebtDoubtAmt  { get; set; }
            
                
                     public long BadDebtDoubtProvn  { get; set; }
            
                
                     public long SpecResrvTranfr  { get; set; }
            
                
                     public long FamPlanPromoExp  { get; set; }
            
                
                     public long SecuritiesPaidAmt  { get; set; }
            
                
                     public long MrktLossOthExpLossICDS  { get; set; }
            
                
                     public long AnyOthDisallowance  { get; set; }
            
                
                     /// <summary>
                     /// This total is not computed from the eighteen amounts above. It serializes
                     /// whatever value was assigned, which is 0 if none was.
                     /// </summary>
                     public long TotAmtDisallUs36  { get; set; }
            
                
                /// <summary>
                /// When null, the NoOfEmployeesEmployed key is left out entirely. When set, it
                /// becomes a nested object carrying all three counts.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NoOfEmployeesEmployedJSon NoOfEmployeesEmployed { get; set; }
            
                }
            /// <summary>
            /// Total is independent of the two deployment counts. Setting 8 and 2 produces Total 10
            /// in the JSON only if the caller also assigns 10.
            /// </summary>
            public class NoOfEmployeesEmployedJSon
                {
                    
                
            
                
                     public long DeployedInIndia  { get; set; }
            
                
                     public long DeployedOutSideIndia  { get; set; }
            
                
                     public long Total  { get; set; }
            
                }
            /// <summary>
            /// Same pattern as the other disallowance groups: every amount is always written, and
            /// TotAmtDisallUs37 is a caller-maintained sum.
            /// </summary>
            public class AmtDisallUs37JSon
                {
                    
                
            
                
                     public long CapitalNatureExp  { get; set; }
            
                
                     public long PersonalExp  { get; set; }
            
                
                     public long BusOrProfessnExp  { get; set; }
            
                
                     public long PoliticPartyExp  { get; set; }
            
                
                     public long LawVoilatPenalExp  { get; set; }
            
                
                     public long OthPenalFineExp  { get; set; }
            
                
                     public long OffenceExp  { get; set; }
            
                
                     public long SocialRespCSR  { get; set; }
            
                
                     public long ContigentLiability  { get; set; }
            
                
                     public long OthAmtNotAllowUs37  { get; set; }
            
                
                     /// <summary>
                     /// Nothing here adds up the ten amounts above. A mismatch between them and
                     /// this total passes through serialization unchanged.
                     /// </summary>
                     public long TotAmtDisallUs37  { get; set; }
            
                }
            /// <summary>
            /// All eleven amounts are long and always present in the output. A missing key on read
            /// yields 0.
            /// </summary>
            public class AmtDisallUs40JSon
                {
                    
                
            
                
                     public long NonCompChapXVIIBAmt  { get; set; }
            
                
                     public long NonComp40aiaChapXVIIBAmt  { get; set; }
            
                
                     public long NonComp40aibChapXVIIBAmt  { get; set; }
            
                
                     public long NonComp40aiiiChapXVIIBAmt  { get; set; }
            
                
                     public long TaxAmtOnProfits  { get; set; }
            
                
                     public long WTAmt  { get; set; }
            
                
                     public long RolyatyOrServiceFee  { get; set; }
            
                
                     public long IntSalBonPartner  { get; set; }
            
                
                     public long AnyOthDisallowance  { get; set; }
            
                
                     /// <summary>
                     /// Caller-maintained total. AnyAmtOfSec40AllowPrevYr below is a separate
                     /// value, and this class does not fold it into the total.
                     /// </summary>
                     public long TotAmtDisallUs40  { get; set; }
            
                
                     public long AnyAmtOfSec40AllowPrevYr  { get; set; }
            
                }
            /// <summary>
            /// Five amounts plus a total, all unconditional. TotAmtDisallUs40A is not derived from
            /// the others.
            /// </summary>
            public class AmtDisallUs40AJSon
                {
                    
                
            
                
                     public long AmtPaidUs40A2b  { get; set; }
            
                
                     public long AmtGT20kCash  { get; set; }
            
                
                     public long ProvPmtGrat  { get; set; }
            
                
                     public long ContToSetupTrust  { get; set; }
            
                
                     public long AnyOthDisallowance  { get; set; }
            
                
                     public long TotAmtDisallUs40A  { get; set; }
            
                }
            /// <summary>
            /// Wraps an AmtUs43BJSon under the key AmtUs43B. With that member null the wrapper
            /// serializes as an empty object {}.
            /// </summary>
            public class AmtDisallUs43BPyNowAllJSon
                {
                    
                
                
                /// <summary>
                /// Omitted from the output when null. It has the same type and key as in
                /// AmtDisall43BJSon, so both wrappers produce identical JSON shapes.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }
            
            
                }
            /// <summary>
            /// Eight amounts and a total, shared by two wrapper classes. TotAmtUs43b is stored, not
            /// computed, so filling the eight parts alone leaves it 0.
            /// </summary>
            public class AmtUs43BJSon
                {
                    
                
            
                
                     public long TaxDutyCesAmt  { get; set; }
            
                
                     public long ContToEmpPFSFGF  { get; set; }
            
                
                     public long EmpBonusComm  { get; set; }
            
                
                     public long IntPayaleToFI  { get; set; }
            
                
                     public long SumPayaleLoanBrToFinComp  { get; set; }
            
                
                     public long IntPayaleToFISchBank  { get; set; }
            
                
                     public long LeaveEncashPayable  { get; set; }
            
                
                     public long RailwayAsstsPyble  { get; set; }
            
                
                     public long TotAmtUs43b  { get; set; }
            
                }
            /// <summary>
            /// Same single member and key as AmtDisallUs43BPyNowAllJSon. Choosing one wrapper over
            /// the other changes only the C# type, not the JSON it writes.
            /// </summary>
            public class AmtDisall43BJSon
                {
                    
                
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }
                
                }
            /// <summary>
            /// Its only member is ignored when null, so a fresh instance serializes as {}.
            /// </summary>
            public class AmtExciseCustomsVATOutstandingJSon
                {
                    
                
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                
                }
            /// <summary>
            /// Holds two optional branches. Either, both or neither may be set, and each null
            /// branch is left out, so an untouched instance writes {}.
            /// </summary>
            public class PARTA_QDJSon
                {
                    
                
                /// <summary>
                /// The constructor assigns nothing, so both branches start null until a caller
                /// creates them.
                /// </summary>
                public PARTA_QDJSon()
                {
                    
                
            
                }
                
                /// <summary>
                /// Dropped from the output while null; otherwise written as an object with its item
                /// list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingConcernJSon TradingConcern { get; set; }
            
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManfactrConcernJSon ManfactrConcern { get; set; }
            
            
                /// <summary>
                /// Wraps a list of per-item quantity rows. A null list is omitted, while an empty
                /// list is written as [] because Ignore only applies to null.
                /// </summary>
                public class TradingConcernJSon
                {
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<QuantitDetJSon> QuantitDet { get; set; }
                
                /// <summary>
                /// One row per item. The two strings carry no hook or attribute, so a null name or
                /// unit is written as JSON null under default settings.
                /// </summary>
                public class QuantitDetJSon {
                
                        
                    
                         public string ItemName  { get; set; }
            
                        
                         public string UnitOfMeasure  { get; set; }
            
                        
                         public long OpeningStock  { get; set; }
            
                        
                         public long PurchaseQty  { get; set; }
            
                        
                         public long SaleQty  { get; set; }
            
                        
                         public long ClgStock  { get; set; }
            
                        
                         /// <summary>
                         /// Stored as assigned. It is not derived from opening, purchase, sale or
                         /// closing quantities, so a caller must keep the row consistent.
                         /// </summary>
                         public long AnyShortExces  { get; set; }
            
                }
                }
                /// <summary>
                /// Raw-material and finished-product sections are independent. Each is omitted when
                /// null, so a caller can send only one.
                /// </summary>
                public class ManfactrConcernJSon
                {
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RawMaterialJSon RawMaterial { get; set; }
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public FinishrByProdJSon FinishrByProd { get; set; }
                
                /// <summary>
                /// Nested inside ManfactrConcernJSon, so its full C# name includes both enclosing
                /// classes; the JSON key is just RawMaterial.
                /// </summary>
                public class RawMaterialJSon {
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<QuantitDetRawJson> QuantitDet { get; set; }
                
                /// <summary>
                /// Differs from the trading row by adding consumption, yield and yield-percentage
                /// fields. Like that row, its strings are written as null when unset.
                /// </summary>
                public class QuantitDetRawJson {
                
                        
                    
                         public string ItemName  { get; set; }
            
                        
                         public string UnitOfMeasure  { get; set; }
            
                        
                         public long OpeningStock  { get; set; }
            
                        
                         public long PurchaseQty  { get; set; }
            
                        
                         public long PrevYrConsum  { get; set; }
            
                        
                         public long SaleQty  { get; set; }
            
                        
                         public long ClgStock  { get; set; }
            
                        
                         /// <summary>
                         /// The key is written exactly as yldFinisProd, lowercase first letter
                         /// included, since the JSON name comes straight from the property.
                         /// </summary>
                         public long yldFinisProd  { get; set; }
            
                        
                         /// <summary>
                         /// Unlike the long fields this is a double, so Newtonsoft writes it with a
                         /// decimal point, for example 0.0 when unset. No member computes it from
                         /// the yield or consumption amounts.
                         /// </summary>
                         public double PercentYld  { get; set; }
            
                        
                         public long AnyShortExces  { get; set; }
            
                }
                }
                /// <summary>
                /// Same structure as RawMaterialJSon, but its rows carry PrevyrManfact instead of
                /// the consumption and yield fields.
                /// </summary>
                public class FinishrByProdJSon {
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<QuantitDetFinJson> QuantitDet { get; set; }
                
                /// <summary>
                /// Eight fields per finished-product row, all unconditional. The two strings become
                /// JSON null when left unset.
                /// </summary>
                public class QuantitDetFinJson {
                
                        
                    
                         public string ItemName  { get; set; }
            
                        
                         public string UnitOfMeasure  { get; set; }
            
                        
                         public long OpeningStock  { get; set; }
            
                        
                         public long PurchaseQty  { get; set; }
            
                        
                         public long PrevyrManfact  { get; set; }
            
                        
                         public long SaleQty  { get; set; }
            
                        
                         public long ClgStock  { get; set; }
            
                        
                         public long AnyShortExces  { get; set; }
            
                }
                }
                }
                }
            /// <summary>
            /// None of its object members carry Ignore, so an unset OpeningBal, Receipts, Payments
            /// or ClosingStock is written as JSON null under default settings rather than dropped.
            /// </summary>
            public class PARTA_OL
                {
                    
                
            
                
                     public OpeningBalJSon OpeningBal  { get; set; }
            
                
                     public ReceiptsJSon Receipts  { get; set; }
            
                
                     /// <summary>
                     /// Stored separately from OpeningBal and Receipts. The caller supplies this
                     /// combined figure; nothing here adds the two.
                     /// </summary>
                     public long TotalOpenReceipts  { get; set; }
            
                
                     public PaymentsJSon Payments  { get; set; }
            
                
                     /// <summary>
                     /// Typed as Closingstock2JSon, which holds cash-in-hand and cash-in-bank
                     /// balances much like OpeningBalJSon but names its total TotalClBal.
                     /// </summary>
                     public Closingstock2JSon ClosingStock  { get; set; }
            
                
                     /// <summary>
                     /// Caller-maintained, like TotalOpenReceipts; it is not derived from Payments
                     /// and ClosingStock.
                     /// </summary>
                     public long TotalClPaymnts  { get; set; }
            
                }
            /// <summary>
            /// Two cash figures and their total, all long and always written. TotalOpenBal must be
            /// set by the caller.
            /// </summary>
            public class OpeningBalJSon
                {
                    
                
            
                
                     public long CashInHand  { get; set; }
            
                
                     public long CashInBank  { get; set; }
            
                
                     public long TotalOpenBal  { get; set; }
            
                }
            /// <summary>
            /// Mixes flat amounts with two optional detail sections. Each section has its own
            /// separately stored total.
            /// </summary>
            public class ReceiptsJSon
                {
                    
                
                /// <summary>
                /// Empty constructor: SaleOfAssets and OthersIncRec stay null, and so stay out of
                /// the JSON, until assigned.
                /// </summary>
                public ReceiptsJSon()
                {
                    
                
            
                }
                
                     public long Interest  { get; set; }
            
                
                     public long Dividend  { get; set; }
            
                
                /// <summary>
                /// Omitted when null. When present, it carries the list of individual asset sale
                /// rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleOfAssetsJSon SaleOfAssets { get; set; }
            
            
                
                     /// <summary>
                     /// Not summed from the SaleOfAssets rows. Rows of 300 and 200 appear as 500
                     /// here only if the caller assigns 500.
                     /// </summary>
                     public long TotalSaleofAssets  { get; set; }
            
                
                     public long RlznDuesDebtors  { get; set; }
            
                
                /// <summary>
                /// Omitted when null. Its rows are OthersIncDtlOL items, and their sum belongs in
                /// TotOthersReceiptsOnly.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncRecJSon OthersIncRec { get; set; }
            
            
                
                     public long TotOthersReceiptsOnly  { get; set; }
            
                
                     /// <summary>
                     /// Grand total of receipts, stored as assigned and checked against nothing in
                     /// this class.
                     /// </summary>
                     public long TotalOfReceipts  { get; set; }
            
                /// <summary>
                /// Nested inside ReceiptsJSon, so code outside refers to it as
                /// ReceiptsJSon.SaleOfAssetsJSon. Its rows use the keys OthNatOfInc and OthAmount.
                /// </summary>
                public class SaleOfAssetsJSon
                {
                
                /// <summary>
                /// A null list is dropped, but an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SaleOfAssetsDtlsJSon> SaleOfAssetsDtls { get; set; }
                
                public class SaleOfAssetsDtlsJSon {
                
                        
                    
                         public string OthNatOfInc  { get; set; }
            
                        
                         public long OthAmount  { get; set; }
            
                }
                }
                }
            /// <summary>
            /// A sibling of ReceiptsJSon, not nested in it, even though it is only referenced from
            /// there.
            /// </summary>
            public class OthersIncRecJSon
                {
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersIncDtlOL> OthersIncDtls { get; set; }
                
                }
            /// <summary>
            /// Like the sale-of-assets row, plus a TypeOfIncome string. All three members are
            /// written, and the strings appear as null when unset.
            /// </summary>
            public class OthersIncDtlOL
                {
                    
                
            
                
                     public string OthNatOfInc  { get; set; }
            
                
                     public string TypeOfIncome  { get; set; }
            
                
                     public long OthAmount  { get; set; }
            
                }
            /// <summary>
            /// Four flat repayment and commission amounts, an optional detail section, and two
            /// caller-maintained totals.
            /// </summary>
            public class PaymentsJSon
                {
                    
                
            
                
                     public long RepaymentSecuredloan  { get; set; }
            
                
                     public long RepaymentUnsecuredloan  { get; set; }
            
                
                     public long RepaymentCreditors  { get; set; }
            
                
                     public long Commission  { get; set; }
            
                
                /// <summary>
                /// Dropped while null. Its row amounts are not added into TotalOthersPayments or
                /// TotalPayments automatically.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersPaymentsJSon OthersPayments { get; set; }
            
            
                
                     public long TotalOthersPayments  { get; set; }
            
                
                     /// <summary>
                     /// Stored as given. It is independent of the four amounts and
                     /// TotalOthersPayments above.
                     /// </summary>
                     public long TotalPayments  { get; set; }
            
                }
                /// <summary>
                /// Holds the list of other payment rows, omitted when null and written as [] when
                /// empty.
                /// </summary>
                public class OthersPaymentsJSon
                {
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPaymentsDtlsJSon> OthersPaymentsDtls { get; set; }
                
                }
                /// <summary>
                /// Two-field row using the same keys as SaleOfAssetsDtlsJSon, so the two produce
                /// identical JSON objects.
                /// </summary>
                public class OthersPaymentsDtlsJSon
                {
                    
                
            
                
                     public string OthNatOfInc  { get; set; }
            
                
                     public long OthAmount  { get; set; }
            
                }
            /// <summary>
            /// Closing cash balances. TotalClBal is a stored value, not the sum of the two fields
            /// above.
            /// </summary>
            public class Closingstock2JSon
                {
                    
                
            
                
                     public long CashInHand  { get; set; }
            
                
                     public long CashInBank  { get; set; }
            
                
                     public long TotalClBal  { get; set; }
            
                }
            /// <summary>
            /// Holds a list of properties and two caller-maintained amounts. The list is omitted
            /// while null.
            /// </summary>
            public class ScheduleHPJSon
                {
                    
                
                /// <summary>
                /// Leaves PropertyDetails null, so a fresh instance writes only the two amounts,
                /// both 0.
                /// </summary>
                public ScheduleHPJSon()
                {
                    
                
            
                }
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJSon> PropertyDetails { get; set; }
            
                
                     /// <summary>
                     /// Always written, defaulting to 0; it is not derived from the property rows.
                     /// </summary>
                     public long PassThroghIncome  { get; set; }
            
                
                     /// <summary>
                     /// Not computed from the PropertyDetails rows' IncomeOfHP values. The caller
                     /// must total them.
                     /// </summary>
                     public long TotalIncomeChargeableUnHP  { get; set; }
            
                /// <summary>
                /// Nested inside ScheduleHPJSon. Its optional parts drop out when null or empty,
                /// while Rentdetails and ifLetOut are written even when null.
                /// </summary>
                public class PropertyDetailsJSon
                {
                    
                
                /// <summary>
                /// The empty constructor leaves every list and object member null.
                /// </summary>
                public PropertyDetailsJSon()
                {
                    
                
            
                }
                
                     /// <summary>
                     /// A long serial number, always written and 0 by default. Nothing here checks
                     /// that serials are unique across rows.
                     /// </summary>
                     public long HPSNo  { get; set; }
            
                
                /// <summary>
                /// Dropped when null. The address class has its own hooks for PinCode and ZipCode.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetailwithzipcode8JSon AddressDetailWithZipCode { get; set; }
            
            
                
                     public string PropertyOwner  { get; set; }
            
                
                     public string PropCoOwnedFlg  { get; set; }
            
                
                        /// <summary>
                        /// Newtonsoft finds this method by the name ShouldSerialize plus the
                        /// property name and calls it before writing. Null or "" drops the key, but
                        /// a whitespace string such as " " is written, because IsNullOrEmpty does
                        /// not trim.
                        /// </summary>
                        public bool ShouldSerializePropCoOwnedFlg()
                        {
                          if(string.IsNullOrEmpty(PropCoOwnedFlg)) return false;else
                          return true;
                        }
                    
                     /// <summary>
                     /// A double, always written and shown as 0.0 when unset. Nothing checks it
                     /// against the co-owners' PercentShareProperty values.
                     /// </summary>
                     public double AssessePercentShareProp  { get; set; }
            
                
                /// <summary>
                /// A null list drops the key, while an empty list writes []. The PropCoOwnedFlg
                /// hook does not affect this list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<CoOwnersJson> CoOwners { get; set; }
                
                
                     /// <summary>
                     /// No attribute or hook, so a null value is written as "ifLetOut": null, with
                     /// the lowercase key exactly as declared.
                     /// </summary>
                     public string ifLetOut  { get; set; }
            
                
                /// <summary>
                /// Dropped while null. Each tenant row decides separately which of its identifiers
                /// appear.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TenantDetailsJson> TenantDetails { get; set; }
                
                
                /// <summary>
                /// No Ignore attribute, so an unset Rentdetails is written as JSON null under
                /// default settings instead of being dropped.
                /// </summary>
                public RentdetailsSon Rentdetails { get; set; }
                
                /// <summary>
                /// One co-owner per row. The serial number and share are always written, while the
                /// two identifiers appear only when non-empty.
                /// </summary>
                public class CoOwnersJson
                {
                    
                
            
                
                     public int CoOwnersSNo  { get; set; }
            
                
                     public string NameCoOwner  { get; set; }
            
                
                     public string PAN_CoOwner  { get; set; }
            
                
                        /// <summary>
                        /// Returns false for null or "", so a co-owner without this value produces
                        /// no PAN_CoOwner key at all.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                          if(string.IsNullOrEmpty(PAN_CoOwner)) return false;else
                          return true;
                        }
                    
                     public string Aadhaar_CoOwner  { get; set; }
            
                
                        /// <summary>
                        /// Independent of the PAN hook, so a row may carry either identifier, both,
                        /// or neither.
                        /// </summary>
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                          if(string.IsNullOrEmpty(Aadhaar_CoOwner)) return false;else
                          return true;
                        }
                    
                     /// <summary>
                     /// A double, always written; the shares across rows are not checked to add up
                     /// to anything.
                     /// </summary>
                     public double PercentShareProperty  { get; set; }
            
                }
                /// <summary>
                /// A tenant row. TenantSNo and NameofTenant are always written, and each of the
                /// three identifiers is written only when non-empty.
                /// </summary>
                public class TenantDetailsJson
                {
                    
                
            
                
                     public int TenantSNo  { get; set; }
            
                
                     public string NameofTenant  { get; set; }
            
                
                     public string PANofTenant  { get; set; }
            
                
                        /// <summary>
                        /// Drops PANofTenant when null or "". If all three identifier hooks return
                        /// false, the row serializes with just TenantSNo and NameofTenant.
                        /// </summary>
                        public bool ShouldSerializePANofTenant()
                        {
                          if(string.IsNullOrEmpty(PANofTenant)) return false;else
                          return true;
                        }
                    
                     public string AadhaarofTenant  { get; set; }
            
                
                        /// <summary>
                        /// Same rule for AadhaarofTenant, evaluated on its own regardless of the
                        /// other two identifiers.
                        /// </summary>
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                          if(string.IsNullOrEmpty(AadhaarofTenant)) return false;else
                          return true;
                        }
                    
                     public string PANTANofTenant  { get; set; }
            
                
                        /// <summary>
                        /// Same rule for PANTANofTenant. None of the three hooks looks at the
                        /// others, so any combination may appear.
                        /// </summary>
                        public bool ShouldSerializePANTANofTenant()
                        {
                          if(string.IsNullOrEmpty(PANTANofTenant)) return false;else
                          return true;
                        }
                    
                }
                }
                }
            /// <summary>
            /// Address block with two optional codes. AddrDetail, CityOrTownOrDistrict, StateCode
            /// and CountryCode are written even when null.
            /// </summary>
            public class Addressdetailwithzipcode8JSon
                {
                    
                
            
            
                     public string AddrDetail  { get; set; }
            
                
                     public string CityOrTownOrDistrict  { get; set; }
            
                
                     public string StateCode  { get; set; }
            
                
                     public string CountryCode  { get; set; }
            
                
                     public int PinCode  { get; set; }
            
                
                		/// <summary>
                		/// Tests the number rather than a string: 0 drops the PinCode key, and any
                		/// other value, negative included, is written. This hook affects writing
                		/// only, so reading JSON without the key simply leaves 0.
                		/// </summary>
                		public bool ShouldSerializePinCode()
                        {
                          if(PinCode != 0) return true; else
                          return false;
                        }
                    
                     public string ZipCode  { get; set; }
            
                
                        /// <summary>
                        /// Null or "" drops ZipCode. Nothing here prevents both PinCode and ZipCode
                        /// from being written together.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                          if(string.IsNullOrEmpty(ZipCode)) return false;else
                          return true;
                        }
                    
                }
            /// <summary>
            /// Rent computation figures, each a long that is always written. Every intermediate and
            /// result, such as BalanceALV, TotalDeduct and IncomeOfHP, is stored as assigned; none
            /// is computed from the others.
            /// </summary>
            public class RentdetailsSon
                {
                    
                
            
                
                     public long AnnualLetableValue  { get; set; }
            
                
                     public long RentNotRealized  { get; set; }
            
                
                     public long LocalTaxes  { get; set; }
            
                
                     public long TotalUnrealizedAndTax  { get; set; }
            
                
                     public long BalanceALV  { get; set; }
            
                
                     public long AnnualOfPropOwned  { get; set; }
            
                
                     /// <summary>
                     /// Set by the caller. Assigning BalanceALV here does not update this field.
                     /// </summary>
                     public long ThirtyPercentOfBalance  { get; set; }
            
                
                     public long IntOnBorwCap  { get; set; }
            
                
                     public long TotalDeduct  { get; set; }
            
                
                     public long ArrearsUnrealizedRentRcvd  { get; set; }
            
                
                     /// <summary>
                     /// The final figure for the property. Like the rest of this class, it must be
                     /// filled in by the caller.
                     /// </summary>
                     public long IncomeOfHP  { get; set; }
            
                }
            /// <summary>
            /// Header-like section where several strings have no hook and are written as null when
            /// unset. Its three optional objects are each dropped while null.
            /// </summary>
            public class PartA_139_8AJson
                {
                    
                
            
                
                     public string PAN  { get; set; }
            
                
                     public string Name  { get; set; }
            
                
                     public string PreviouslyFiledForThisAY  { get; set; }
            
                
                     /// <summary>
                     /// Written only when non-empty, unlike PreviouslyFiledForThisAY above, which
                     /// is written even as null.
                     /// </summary>
                     public string PreviouslyFiledForThisAY_139_8A  { get; set; }
            
                
                        /// <summary>
                        /// Returns false for null or "", which removes the key from the output.
                        /// </summary>
                        public bool ShouldSerializePreviouslyFiledForThisAY_139_8A()
                        {
                          if(string.IsNullOrEmpty(PreviouslyFiledForThisAY_139_8A)) return false;else
                          return true;
                        }
                    
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Applicable_139_8AJson Applicable_139_8A { get; set; }
                
            
                
                     /// <summary>
                     /// No hook or attribute, so null is written as null. The same holds for
                     /// ITRFormUpdatingInc and UpdatedReturnDuringPeriod.
                     /// </summary>
                     public string LaidOutIn_139_8A  { get; set; }
            
                
                     public string ITRFormUpdatingInc  { get; set; }
            
                
                /// <summary>
                /// Dropped while null. Inside it, the reasons list is written even when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UpdatingIncJson UpdatingInc { get; set; }
            
            
                
                     public string UpdatedReturnDuringPeriod  { get; set; }
            
                
                /// <summary>
                /// Dropped while null. Its nested UDYear is optional in the same way.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RetrntoRedCarriedFLJson RetrntoRedCarriedFL { get; set; }
            
                
                     /// <summary>
                     /// The initializer gives every new instance a preset year, so it is written
                     /// without any caller action. Reading JSON without this key keeps the preset,
                     /// while an explicit JSON null replaces it with null.
                     /// </summary>
                     public string AssessmentYear  { get; set; } = "2022" ;
            
            
                /// <summary>
                /// Nested in PartA_139_8AJson. Its reasons list has no Ignore attribute, while the
                /// two strings below are dropped when empty.
                /// </summary>
                public class UpdatingIncJson
                {
                
                /// <summary>
                /// No Ignore attribute, so an unset list is written as JSON null under default
                /// settings, not omitted.
                /// </summary>
                public List<ReasonsForUpdatingIncDtlsJson> ReasonsForUpdatingIncDtls { get; set; }
                
                    
                
                     public string DateofNotice  { get; set; }
            
                
                        /// <summary>
                        /// Null or "" removes DateofNotice from the output. The string is not
                        /// parsed or validated here.
                        /// </summary>
                        public bool ShouldSerializeDateofNotice()
                        {
                          if(string.IsNullOrEmpty(DateofNotice)) return false;else
                          return true;
                        }
                    
                     public string DIN  { get; set; }
            
                
                        /// <summary>
                        /// Same rule for DIN, checked independently of DateofNotice.
                        /// </summary>
                        public bool ShouldSerializeDIN()
                        {
                          if(string.IsNullOrEmpty(DIN)) return false;else
                          return true;
                        }
                    
                /// <summary>
                /// A single-string row. Its value is written as null when unset.
                /// </summary>
                public class ReasonsForUpdatingIncDtlsJson
                {
                    
                
            
                
                     public string ReasonsForUpdatingIncome  { get; set; }
            
                }
                }
                /// <summary>
                /// Pairs a string with an optional per-year breakdown. The breakdown is dropped
                /// while null.
                /// </summary>
                public class RetrntoRedCarriedFLJson
                {
                    
                
            
                
                     public string UnabsorbedDepreciation  { get; set; }
            
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UDYearJson UDYear { get; set; }
            
            
                /// <summary>
                /// Wraps the per-year rows. Its list has no Ignore attribute, so an instance with a
                /// null list writes the key with null.
                /// </summary>
                public class UDYearJson
                {
                
                public List<UnabsorbedDepreciationYearDtlsJson> UnabsorbedDepreciationYearDtls { get; set; }
                
                /// <summary>
                /// One row per year. ReturnFiledEffectFlg is conditional, while
                /// UnabsorbedDepreciationYear and ReturnType are always written.
                /// </summary>
                public class UnabsorbedDepreciationYearDtlsJson {
                
                        
                    
                         public string UnabsorbedDepreciationYear  { get; set; }
            
                        
                         public string ReturnFiledEffectFlg  { get; set; }
            
                        
                        /// <summary>
                        /// Null or "" drops ReturnFiledEffectFlg for this row only; other rows are
                        /// unaffected.
                        /// </summary>
                        public bool ShouldSerializeReturnFiledEffectFlg()
                        {
                          if(string.IsNullOrEmpty(ReturnFiledEffectFlg)) return false;else
                          return true;
                        }
                    
                         public string ReturnType  { get; set; }
            
                }
                }
                }
                /// <summary>
                /// Only ITRForm is conditional. AcknowledgementNo and OrigRetFiledDate are written
                /// as null when unset.
                /// </summary>
                public class Applicable_139_8AJson
                {
                    
                
                        /// <summary>
                        /// Declared above its property, which does not matter: Newtonsoft links the
                        /// hook to ITRForm purely by the method name.
                        /// </summary>
                        public bool ShouldSerializeITRForm()
                        {
                          if(string.IsNullOrEmpty(ITRForm)) return false;else
                          return true;
                        }
                    
                     public string ITRForm  { get; set; }
            
                
                     public string AcknowledgementNo  { get; set; }
            
                
                     public string OrigRetFiledDate  { get; set; }
            
                }
                }
            public partial class CorpScheduleBPJSon
                {
                    
                
                
                /// <summary>
                /// No Ignore attribute, so this member and the two below are written as JSON null
                /// under default settings when unset.
                /// </summary>
                public BusinessIncOthThanSpecJSon BusinessIncOthThanSpec { get; set; }
            
            
                
                public SpecBusinessIncJSon SpecBusinessInc { get; set; }
            
            
                
                public IncSpecifiedBusinessJSon IncSpecifiedBusiness { get; set; }
            
            
                
                     /// <summary>
                     /// A long figure, always written and stored as assigned rather than derived
                     /// from the sections above.
                     /// </summary>
                     public long IncChrgUnHdProftGain  { get; set; }
            
                
                /// <summary>
                /// Unlike the three sections above, this one is dropped from the output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }
            
            
                public partial class BusinessIncOthThanSpecJSon
                {
                    
                
            
                
                     /// <summary>
                     /// First of many long amounts in this class. Each is always written, and a
                     /// missing key on read leaves 0.
                     /// </summary>
                     public long ProfBfrTaxPL  { get; set; }
            
                
                     public long NetPLFromSpecBus  { get; set; }
            
                
                     public long NetProfLossSpecifiedBus  { get; set; }
            
                
                /// <summary>
                /// Dropped when null, whereas ProfitFrmActCvrd, IncCredPL, ExpDebToPLOthHeadDtls
                /// and DepreciationAllowITAct32 lack the attribute and are written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncRecCredPLOthHeadDtlsJSon IncRecCredPLOthHeadDtls { get; set; }
            
            
                
                     public long PLUs44sChapXIIGOthrUs115B  { get; set; }
            
                
                /// <summary>
                /// Omitted from the output while null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfitLossInclRefrdSecJSon ProfitLossInclRefrdSec { get; set; }
            
            
                
                     public long PLUs44sChapXIIGUs115B  { get; set; }
            
                
                /// <summary>
                /// No Ignore attribute, so an unset value is written as JSON null.
                /// </summary>
                public ProfitFrmActCvrdJSon ProfitFrmActCvrd { get; set; }
            
                
                     /// <summary>
                     /// Caller-maintained; nothing here sums it from ProfitFrmActCvrd.
                     /// </summary>
                     public long TotalProfitFrmActCvrd  { get; set; }
            
                
                public IncCredPLJSon IncCredPL { get; set; }
            
                
                     public long BalancePLOthThanSpecBus  { get; set; }
            
                
                public ExpDebToPLOthHeadDtlsJSon ExpDebToPLOthHeadDtls { get; set; }
            
                
                     public long ExpDebToPLExemptInc  { get; set; }
            
                
                     public long ExpDebToPLExemptIncDisAllwUs14A  { get; set; }
            
                
                     public long TotExpDebPL  { get; set; }
            
                
                     /// <summary>
                     /// Stored as given; it is not recomputed from BalancePLOthThanSpecBus and
                     /// TotExpDebPL.
                     /// </summary>
                     public long AdjustedPLOthThanSpecBus  { get; set; }
            
                
                     public long DepreciationDebPLCosAct  { get; set; }
            
                
                /// <summary>
                /// No Ignore attribute, so null is emitted as null. Its value does not flow into
                /// AdjustPLAfterDeprOthSpecInc automatically.
                /// </summary>
                public DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }
            
                
                     public long AdjustPLAfterDeprOthSpecInc  { get; set; }
            
                
                     /// <summary>
                     /// These disallowance figures are separate longs. They are not linked to the
                     /// AmtDisallUs36JSo, AmtDisallUs37JSon or other disallowance classes, so a
                     /// caller must copy totals across.
                     /// </summary>
                     public long AmtDebPLDisallowUs36  { get; set; }
            
                
                     public long AmtDebPLDisallowUs37  { get; set; }
            
                
                     public long AmtDebPLDisallowUs40  { get; set; }
            
                
                     public long AmtDebPLDisallowUs40A  { get; set; }
            
                
                     public long AmtDebPLDisallowUs43B  { get; set; }
            
                
                     public long InterestDisAllowUs23SMEAct  { get; set; }
            
                
                     public long DeemIncUs41  { get; set; }
            
                
                     public long DeemIncUs3380HHD80IA  { get; set; }
            
                
                     public long DeemIncUs32AC  { get; set; }
            
                
                     public long DeemIncUs32AD  { get; set; }
            
                
                     public long DeemIncUs33AB  { get; set; }
            
                
                     public long DeemIncUs33ABA  { get; set; }
            
                
                     public long DeemIncUs35ABA  { get; set; }
            
                
                     public long DeemIncUs35ABB  { get; set; }
            
                
                     public long DeemIncUs35AC  { get; set; }
            
                
                     public long DeemIncUs40A3A  { get; set; }
            
                
                     public long DeemIncUs33AC  { get; set; }
            
                
                     public long DeemIncUs72A  { get; set; }
            
                
                     public long DeemIncUs80HHD  { get; set; }
            
                
                     public long DeemIncUs80IA  { get; set; }
            
                
                     public long DeemIncUs43CA  { get; set; }
            
                
                     public long OthItemDisallowUs28To44DA  { get; set; }
            
                
                     public long AnyOthIncNotInclInExpDisallowPL  { get; set; }
            
                
                     public long SalaryExpDisallowPL  { get; set; }
            
                
                     public long BonusExpDisallowPL  { get; set; }
            
                
                     public long CommissionExpDisallowPL  { get; set; }
            
                
                     public long InterestExpDisallowPL  { get; set; }
            
                
                     public long OthersExpDisallowPL  { get; set; }
            
                
                     public long IncProfDecLossAccICDSAdj  { get; set; }
            
                
                     /// <summary>
                     /// A caller-maintained aggregate of the additions above; no member adds them
                     /// up.
                     /// </summary>
                     public long TotAfterAddToPLDeprOthSpecInc  { get; set; }
            
                
                     public long DeductUs32_1_iii  { get; set; }
            
                
                     /// <summary>
                     /// Last amount in the class, always written and defaulting to 0 like the rest.
                     /// </summary>
                     public long Amt32AC  { get; set; }
            
                }
                }
        }
	}
}

/*
 * Declares the nested data classes that Newtonsoft.Json writes to and reads from JSON for several
 * sections of a return: comprehensive income, accounting and disallowance details, stock quantity
 * rows, cash receipts and payments, house property with co-owners, tenants and loans, and the head
 * of a business schedule. The classes hold no logic beyond Json.NET hooks. JsonProperty attributes
 * with NullValueHandling.Ignore drop null objects and lists from the output. ShouldSerializeX
 * methods, which Json.NET finds by name and calls before writing property X, drop zero numbers or
 * empty strings. Totals are plain properties that nothing here computes, and on reading, absent
 * numbers stay 0 and absent lists stay null.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Xml.Schema;

namespace BriteRex.API21
{
    public partial class ITR6_26MainJson
    {
        public partial class ITRJSon
        {
            /// <summary>
            /// Both groups are left out of the output when null, but TotalComprIncome has no guard
            /// and is always written, as 0 if never set.
            /// </summary>
            public class OtherComprnsvIncJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ItemsNotReclsfdPnLJSon ItemsNotReclsfdPnL { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ItemsReclsfdPnLJSon ItemsReclsfdPnL { get; set; }

                /// <summary>
                /// This value is stored, not derived: nothing here adds the two groups into it, so
                /// keeping it in step with them is up to whoever fills the object.
                /// </summary>
                public long TotalComprIncome { get; set; }

            }

            

            /// <summary>
            /// Every long here is written even when 0, because none has a ShouldSerialize method.
            /// Only the detail list is dropped, and only when it is null.
            /// </summary>
            public class ItemsNotReclsfdPnLJSon
            {
                public long ChangesInSurplus { get; set; }
                public long ReMesDefinedBenftPlans { get; set; }
                public long EquityOCI { get; set; }
                public long FairValFVTPl { get; set; }
                public long ShareOfOtherComprInc { get; set; }
                public long OthersTotal { get; set; }
                public long IncomeTaxNotPnL { get; set; }
                /// <summary>
                /// Like every total in this file, this is a plain stored number. For example, with
                /// OthersTotal 500 and the other items 0, it stays 0 unless the caller sets it.
                /// </summary>
                public long TotalNotPnL { get; set; }
                /// <summary>
                /// The element type resolves to the OtherIncDtlsJson nested just below, with keys
                /// OthersDesc and OthersAmount, not to the same-named class inside
                /// ItemsReclsfdPnLJSon.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                /// <summary>
                /// This is a distinct type from ItemsReclsfdPnLJSon.OtherIncDtlsJson despite the
                /// shared name, because C# tells them apart by their enclosing class. Under
                /// Json.NET's default settings only property names reach the JSON, so the name
                /// clash never shows there.
                /// </summary>
                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }
                    public long OthersAmount { get; set; }
                }
            }
            /// <summary>
            /// Same layout as the sibling class above: items, a detail list that is dropped when
            /// null, a stored total and a stored tax figure, with no arithmetic linking them.
            /// </summary>
            public class ItemsReclsfdPnLJSon
            {
                public long ExchangeDiff { get; set; }
                public long DebtsOCI { get; set; }
                public long EffecPortionGainnLoss { get; set; }
                public long ShareOCI { get; set; }
                /// <summary>
                /// A null list is omitted, but an empty list is still written as []. Its elements
                /// use the NatureOfIncome and Amount keys of the nested class below.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                public long OthersTotal { get; set; }
                public long IncomeTaxReclsPnL { get; set; }
                public long TotalPnL { get; set; }

                /// <summary>
                /// Has the same class name as the row type in ItemsNotReclsfdPnLJSon, but different
                /// keys, so rows of one cannot be read into the other without losing both fields.
                /// </summary>
                public class OtherIncDtlsJson
                {
                    public string NatureOfIncome { get; set; }
                    public long Amount { get; set; }
                }
            }

            
            /// <summary>
            /// Mixes flags held as strings, amounts held as longs, and one nested object per
            /// disallowance group. Only MethodOfValClgStk is marked to be skipped when null. The
            /// other nested objects carry no such attribute, so under default serializer settings
            /// an unset one is written as a null key.
            /// </summary>
            public class PARTA_OIJSon
            {
                /// <summary>
                /// Flags are free strings with no check here. Any text is written as given, and a
                /// null is written as null unless the serializer settings say otherwise.
                /// </summary>
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }


                public long ProfDeviatDueAcctMeth { get; set; }

                /// <summary>
                /// No JsonProperty name is set, so the property name, underscore and digit
                /// included, is the JSON key. Renaming the property changes the key that is written
                /// and the one that is matched on reading.
                /// </summary>
                public long DecProOrIncLossUs145_2 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MethodOfValClgStkJSon MethodOfValClgStk { get; set; }

                public NoCredToPLAmtJSon NoCredToPLAmt { get; set; }

                public AmtDisallUs36JSo AmtDisallUs36 { get; set; }

                public AmtDisallUs37JSon AmtDisallUs37 { get; set; }

                public AmtDisallUs40JSon AmtDisallUs40 { get; set; }

                public AmtDisallUs40AJSon AmtDisallUs40A { get; set; }

                /// <summary>
                /// This and AmtDisall43B wrap the same AmtUs43BJSon type, so any change to that
                /// class alters the contents of both keys at once.
                /// </summary>
                public AmtDisallUs43BPyNowAllJSon AmtDisallUs43BPyNowAll { get; set; }

                public AmtDisall43BJSon AmtDisall43B { get; set; }

                public AmtExciseCustomsVATOutstandingJSon AmtExciseCustomsVATOutstanding { get; set; }

                /// <summary>
                /// DeemedProfUs33ABs and DeemedProfUs33AB differ by a letter, not by case.
                /// Json.NET's case-insensitive fallback on reading therefore still maps each key to
                /// its own property.
                /// </summary>
                public long DeemedProfUs33ABs { get; set; }

                public long DeemedProfUs33AB { get; set; }

                public long DeemedProfUs33ABA { get; set; }

                public long DeemedProfUs33AC { get; set; }

                public long ProfTaxAmtUs41 { get; set; }

                public long PriorAmtIncCrDrPL { get; set; }

                public long AmountOfExpDisAllwUs14A { get; set; }
                public long InterestDisAllowUs23SMEAct { get; set; }

                /// <summary>
                /// Json.NET calls this before writing InterestDisAllowUs23SMEAct. The key is left
                /// out when the value is 0 and written for any other value, negatives included: 0
                /// gives no key and -250 gives -250. It affects writing only; reading JSON without
                /// the key leaves the property at 0.
                /// </summary>
                public bool ShouldSerializeInterestDisAllowUs23SMEAct()
            {
               if(InterestDisAllowUs23SMEAct != 0)
                    return true;
                else
                    return false;
            }

                /// <summary>
                /// Unlike the guarded amount above, this string has no ShouldSerialize method, so
                /// it is written even when null or empty.
                /// </summary>
                public string ScheduleTPSAFlg { get; set; }

            }

            /// <summary>
            /// No link is enforced between the change flag and the amounts. A flag of any value can
            /// sit beside a non-zero EffectOnPL, and every field is written whether set or not.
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
            /// TotNoCredToPLAmt is stored beside its five items rather than summed. For example,
            /// items of 100, 0, 0, 50 and 0 leave it at 0 until the caller sets 150.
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
            /// Eighteen item amounts and a stored total, all longs written even when 0. The
            /// employee counts nest as a separate object that is dropped when null.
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


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NoOfEmployeesEmployedJSon NoOfEmployeesEmployed { get; set; }
            }

            /// <summary>
            /// Total is stored, not computed from the two counts. For example, 40 in India and 5
            /// outside leave Total at 0 until a caller sets 45.
            /// </summary>
            public class NoOfEmployeesEmployedJSon
            {
                public long DeployedInIndia { get; set; }

                public long DeployedOutSideIndia { get; set; }

                public long Total { get; set; }
            }

            /// <summary>
            /// Spellings such as LawVoilatPenalExp and ContigentLiability are the JSON keys
            /// themselves. Correcting them would change the emitted keys and stop existing JSON
            /// with the old keys from filling these properties.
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
            /// AnyAmtOfSec40AllowPrevYr is declared after the total and, like every field here, is
            /// independent of it. No property is computed from another.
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
            /// Five item amounts and a stored total; none is guarded, so zeros are written.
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
            /// A one-property wrapper. When AmtUs43B is null this object still serializes as an
            /// empty {}, not as null, because only the inner property is ignored.
            /// </summary>
            public class AmtDisallUs43BPyNowAllJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }
            }

            /// <summary>
            /// Shared by both wrappers. TotAmtUs43b ends in a lower-case b, and that exact casing
            /// is the key written.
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

                public long TotAmtUs43b { get; set; }
            }

            /// <summary>
            /// Same shape as AmtDisallUs43BPyNowAllJSon; the two differ only in which parent key
            /// holds them.
            /// </summary>
            public class AmtDisall43BJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }
            }

            /// <summary>
            /// Another single-property wrapper. It writes {} when its inner object is null, and a
            /// null wrapper is written as null, since the parent property has no ignore attribute.
            /// </summary>
            public class AmtExciseCustomsVATOutstandingJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Each concern object is omitted when null, so an instance with neither set serializes
            /// as {}. Nothing here stops both from being set at once.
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
                    /// <summary>
                    /// One row per item. Quantities are longs, so fractional quantities cannot be
                    /// held. AnyShortExces is stored as given, not worked out from the other
                    /// quantities.
                    /// </summary>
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

                /// <summary>
                /// Raw materials and finished or by-products sit in separate objects, each holding
                /// a list. Each level is dropped when null, so a null RawMaterial and a RawMaterial
                /// with a null list both leave no rows in the output.
                /// </summary>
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

                            /// <summary>
                            /// The lower-case initial is kept in the key, since no JsonProperty
                            /// name is given.
                            /// </summary>
                            public long yldFinisProd { get; set; }

                            /// <summary>
                            /// The only fractional field in the row. Nothing derives it from
                            /// yldFinisProd, and it is written even when 0.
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

                            /// <summary>
                            /// The key is written with this exact casing, a lower-case y in the
                            /// middle.
                            /// </summary>
                            public long PrevyrManfact { get; set; }

                            public long SaleQty { get; set; }

                            public long ClgStock { get; set; }

                            public long AnyShortExces { get; set; }
                        }
                    }
                }
            }

            /// <summary>
            /// Unlike its siblings, this class name has no JSon suffix, which does not affect the
            /// keys. None of the four nested objects is marked to be skipped when null, so under
            /// default settings an unset one is written as null.
            /// </summary>
            public class PARTA_OL
            {
                public OpeningBalJSon OpeningBal { get; set; }

                public ReceiptsJSon Receipts { get; set; }

                /// <summary>
                /// Stored, not summed from OpeningBal and Receipts; TotalClPaymnts below works the
                /// same way.
                /// </summary>
                public long TotalOpenReceipts { get; set; }

                public PaymentsJSon Payments { get; set; }

                /// <summary>
                /// Despite its key, the type holds closing cash in hand, cash in bank and their
                /// total, mirroring OpeningBal.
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

            /// <summary>
            /// The totals here are plain longs that no code fills from the lists. A caller that
            /// adds or removes a row must update the matching total itself.
            /// </summary>
            public class ReceiptsJSon
            {
                public long Interest { get; set; }

                public long Dividend { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleOfAssetsJSon SaleOfAssets { get; set; }

                public long TotalSaleofAssets { get; set; }

                public long RlznDuesDebtors { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncRecJSon OthersIncRec { get; set; }

                public long TotOthersReceiptsOnly { get; set; }

                public long TotalOfReceipts { get; set; }


                /// <summary>
                /// Rows reuse the OthNatOfInc and OthAmount key names also used by the other-income
                /// and other-payment rows, but as a separate type.
                /// </summary>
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
            }

            public class OthersIncRecJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersIncDtlOL> OthersIncDtls { get; set; }
            }

            /// <summary>
            /// Each row of other income receipts. TypeOfIncome is optional in the output, while the
            /// other two fields are always written.
            /// </summary>
            public class OthersIncDtlOL
            {
                public string OthNatOfInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string TypeOfIncome { get; set; }
                /// <summary>
                /// NullValueHandling.Ignore alone drops only null. This method also drops the empty
                /// string, so both null and "" leave the key out. A single space is still written,
                /// since IsNullOrEmpty does not treat whitespace as empty.
                /// </summary>
                public bool ShouldSerializeTypeOfIncome()
                {
                    if (string.IsNullOrEmpty(TypeOfIncome))
                        return false;
                    else
                        return true;
                }
                public long OthAmount { get; set; }
            }

            /// <summary>
            /// Loan repayments, creditors and commission are fixed fields; anything else goes into
            /// the optional OthersPayments list, with stored totals beside it.
            /// </summary>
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

            public class OthersPaymentsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPaymentsDtlsJSon> OthersPaymentsDtls { get; set; }
            }

            /// <summary>
            /// Payment rows keep the OthNatOfInc key name used by the income rows; renaming it here
            /// would change only this type's key.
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

            /// <summary>
            /// The property list is dropped when null. PassThroghIncome, spelled as is, and the
            /// chargeable total are stored numbers written even when 0.
            /// </summary>
            public class ScheduleHPJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJSon> PropertyDetails { get; set; }


                public long PassThroghIncome { get; set; }


                public long TotalIncomeChargeableUnHP { get; set; }

                /// <summary>
                /// One entry per property. HPSNo is a long, while the co-owner and tenant serial
                /// numbers are ints. Several string fields are guarded by ShouldSerialize methods,
                /// so an empty value leaves its key out entirely.
                /// </summary>
                public class PropertyDetailsJSon
                {
                    public long HPSNo { get; set; }


                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Addressdetailwithzipcode8JSon AddressDetailWithZipCode { get; set; }


                    public string PropertyOwner { get; set; }


                    public string PropCoOwnedFlg { get; set; }

                    /// <summary>
                    /// Drops the flag when it is null or empty: "" gives no key, while any other
                    /// text is written. The CoOwners list is independent of it, so a list can be
                    /// present whatever the flag says.
                    /// </summary>
                    public bool ShouldSerializePropCoOwnedFlg()
                    {
                        if (string.IsNullOrEmpty(PropCoOwnedFlg))
                            return false;
                        else
                            return true;
                    }


                    /// <summary>
                    /// Written even when 0. Nothing checks it against the co-owners'
                    /// PercentShareProperty values.
                    /// </summary>
                    public double AssessePercentShareProp { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }



                    /// <summary>
                    /// The key keeps the lower-case initial. It has no guard, so a null value is
                    /// written under default settings.
                    /// </summary>
                    public string ifLetOut { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }


                    /// <summary>
                    /// Not marked to be ignored, so an unset Rentdetails appears as a null key
                    /// under default settings.
                    /// </summary>
                    public RentdetailsSon Rentdetails { get; set; }

                    /// <summary>
                    /// Each of PAN_CoOwner and Aadhaar_CoOwner is dropped when null or empty, so a
                    /// row may carry either identifier, both or neither. The serial number, name
                    /// and share are always written.
                    /// </summary>
                    public class CoOwnersJson
                    {
                        public int CoOwnersSNo { get; set; }

                        public string NameCoOwner { get; set; }


                        public string PAN_CoOwner { get; set; }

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


                        public double PercentShareProperty { get; set; }
                    }

                    /// <summary>
                    /// All three tenant identifiers are guarded in the same way, so a tenant row
                    /// with only a name and serial number writes just those two keys.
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
            /// The two guards below drop whichever of PinCode and ZipCode is unset. PinCode 0 with
            /// ZipCode "12345" writes only ZipCode; PinCode 123456 with ZipCode null writes only
            /// PinCode; if both are set, both keys are written.
            /// </summary>
            public class Addressdetailwithzipcode8JSon
            {
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }

                public string StateCode { get; set; }

                public string CountryCode { get; set; }

                public int PinCode { get; set; }
                /// <summary>
                /// Because PinCode is an int, 0 is the only way to mark it unset, and any leading
                /// zeros are lost. Any non-zero value, even a negative one, is written.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode != 0)
                        return true;
                    else
                        return false;
                }

                public string ZipCode { get; set; }

                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }

            }

            /// <summary>
            /// No property here is derived from another. BalanceALV, ThirtyPercentOfBalance,
            /// TotalDeduct and IncomeOfHP hold whatever the caller assigns, and all are written
            /// even when 0.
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
                /// Dropped when null. The loan rows and their stored total live inside
                /// Section24BJSon.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section24BJSon Section24B { get; set; }

                public long TotalDeduct { get; set; }

                public long ArrearsUnrealizedRentRcvd { get; set; }

                public long IncomeOfHP { get; set; }

            }

            /// <summary>
            /// TotalInterestUs24B is a stored number, not the sum of the rows' InterestUs24B
            /// values.
            /// </summary>
            public class Section24BJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Section24BDtlsJson> Section24BDtls { get; set; }

                public long TotalInterestUs24B { get; set; }

                public class Section24BDtlsJson
                {
                    public string LoanTknFrom { get; set; }


                    public string BankOrInstnName { get; set; }

                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }


                    public string DateofLoan { get; set; }

                    /// <summary>
                    /// The date is a free string with no format check here. Null or empty leaves
                    /// the key out, and any other text is written unchanged.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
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
                /// These three objects have no ignore attribute and appear as null keys when unset
                /// under default settings. BusSetoffCurrYr is the only one here omitted when null.
                /// </summary>
                public BusinessIncOthThanSpecJSon BusinessIncOthThanSpec { get; set; }

                public SpecBusinessIncJSon SpecBusinessInc { get; set; }

                public IncSpecifiedBusinessJSon IncSpecifiedBusiness { get; set; }

                /// <summary>
                /// Stored like every total in this file; nothing combines the three sections into
                /// it.
                /// </summary>
                public long IncChrgUnHdProftGain { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }

                public partial class BusinessIncOthThanSpecJSon
                {
                    public long ProfBfrTaxPL { get; set; }

                    public long NetPLFromSpecBus { get; set; }

                    public long NetProfLossSpecifiedBus { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }

                    /// <summary>
                    /// This and PLUs44sChapXIIGUs115B differ only by "Othr" in the middle. They are
                    /// separate keys and separate values, and mixing them up moves an amount
                    /// silently.
                    /// </summary>
                    public long PLUs44sChapXIIGOthrUs115B { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ProfitLossInclRefrdSecJSon ProfitLossInclRefrdSec { get; set; }

                    public long PLUs44sChapXIIGUs115B { get; set; }

                    public ProfitFrmActCvrdJSon ProfitFrmActCvrd { get; set; }

                    /// <summary>
                    /// Stored beside ProfitFrmActCvrd rather than computed from it.
                    /// </summary>
                    public long TotalProfitFrmActCvrd { get; set; }

                    public long ProfitFrmEligBus10TIA { get; set; }


                }


            }



        }

    }
}

/*
 * Plain data classes nested in ITRJSon that Newtonsoft.Json turns into JSON and reads back, one
 * class for each object in the document tree, with each property name used as its JSON key. Parent
 * objects such as TradingAccountIndASJSon, PARTA_PLIndASJSon and PARTA_OIJSon hold child objects
 * and lists, and those in turn hold Int64 amounts and string fields. Under default serializer
 * settings, child objects and lists marked NullValueHandling.Ignore are left out when null, while
 * every Int64 member is always written, as 0 when never set. No member computes or checks a total,
 * so every value must be filled by the caller.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Dynamic;
using Newtonsoft.Json;
using System.Xml.Serialization;
using Newtonsoft.Json.Schema;

using System.ComponentModel.DataAnnotations;
namespace BriteRex.API21
{
    public partial class ITR6MainJson
    {
        public partial class ITRJSon
        {
            public partial class Openinginventory1JSon
            {
                public Int64 DirectWages { get; set; }

                public Int64 DirectExpenses { get; set; }

                public Int64 CarriageInward { get; set; }

                public Int64 PowerAndFuel { get; set; }

                public Int64 OthDirectExpenses { get; set; }

                public Int64 IndirectWages { get; set; }

                public Int64 FactoryRentAndRates { get; set; }

                public Int64 FactoryInsurance { get; set; }

                public Int64 FactoryFuelAndPower { get; set; }

                public Int64 FactoryGeneralExpenses { get; set; }

                public Int64 DeprctnOfFactoryMachinery { get; set; }

                /// <summary>
                /// Stored as supplied. Nothing in this class adds the expense lines above into this
                /// value, so whoever fills the object must keep it consistent with them.
                /// </summary>
                public Int64 TotalFactoryOverheads { get; set; }

                public Int64 TotalDebtsManfctrngAcc { get; set; }

            }
            /// <summary>
            /// Has no NullValueHandling attributes, so all three amounts are always written,
            /// including ClsngStckTotal, which is not derived from the other two.
            /// </summary>
            public class Closingstock1JSon
            {
                public Int64 ClsngStckRawMaterial { get; set; }

                public Int64 ClsngStckWrkInPrgrs { get; set; }

                public Int64 ClsngStckTotal { get; set; }

            }
            /// <summary>
            /// Mixes scalar amounts, which are always written, with optional child objects and
            /// lists, which are written only when set. A consumer that sees no
            /// OtherOperatingRevenueDtls key should read that as an unset list, not an error.
            /// </summary>
            public class TradingAccountIndASJSon
            {
                public Int64 SaleOfGoods { get; set; }

                public Int64 SaleOfServices { get; set; }

                /// <summary>
                /// Resolves to the OtherOperatingRevenueDtlsJson nested in this class. A null list
                /// is left out of the output, but an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }

                /// <summary>
                /// Like the other total-style members here, this is written exactly as set. For
                /// example, SaleOfGoods 1000 and SaleOfServices 200 leave this at 0 unless the
                /// caller assigns 1200.
                /// </summary>
                public Int64 OperatingRevenueTotal { get; set; }

                public Int64 SalesGrossReceiptsTotal { get; set; }

                public Int64 GrossRcptFromProfession { get; set; }

                /// <summary>
                /// ExciseCustomsVAT here and DutyTaxPay.ExciseCustomsVAT below use different types
                /// under the same JSON key name, so the two paths are not interchangeable when
                /// reading or writing.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }

                public Int64 TotRevenueFrmOperations { get; set; }

                public Int64 ClsngStckOfFinishedStcks { get; set; }

                public Int64 TardingAccTotCred { get; set; }

                public Int64 OpngStckOfFinishedStcks { get; set; }

                public Int64 Purchases { get; set; }

                public Int64 DirectExpenses { get; set; }

                public Int64 CarriageInward { get; set; }

                public Int64 PowerAndFuel { get; set; }

                /// <summary>
                /// Resolves to the OtherDirectExpensesJson nested below. TotOthDirectExpenses is a
                /// separate member and is not summed from this list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }

                public Int64 TotOthDirectExpenses { get; set; }

                /// <summary>
                /// Wrapper object. When it is null, the whole DutyTaxPay key, including its
                /// ExciseCustomsVAT child, is left out.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Dutytaxpay1JSon DutyTaxPay { get; set; }

                public Int64 GoodsCostPrdcdFrmMA { get; set; }

                public Int64 GrossProfitFrmBusProf { get; set; }

                public Int64 IntradayTradingTurnOver { get; set; }

                public Int64 IntradayTradingIncome { get; set; }
                /// <summary>
                /// One row of the OtherDirectExpenses list. Under default settings a null
                /// NatureOfDirectExpense is written as JSON null, because no ignore rule is set on
                /// it.
                /// </summary>
                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { get; set; }

                    public Int64 Amount { get; set; }

                }
                /// <summary>
                /// One row of OtherOperatingRevenueDtls, pairing a name with an Int64 amount.
                /// </summary>
                public class OtherOperatingRevenueDtlsJson
                {
                    public string OperatingRevenueName { get; set; }
                    public Int64 OperatingRevenueAmt { get; set; }

                }

            }
            /// <summary>
            /// Holds one optional child. When ExciseCustomsVAT is null, this object serializes as
            /// {}.
            /// </summary>
            public class Dutytaxpay1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }

            }
            /// <summary>
            /// Root of the profit-and-loss section. Each of its three children is dropped from the
            /// output when null, so a partly filled statement produces a partial JSON object rather
            /// than nulls.
            /// </summary>
            public class PARTA_PLIndASJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Creditstopl1JSon CreditsToPL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Debitstopl1JSon DebitsToPL { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherComprnsvIncJSon OtherComprnsvInc { get; set; }

            }
            /// <summary>
            /// GrossProfitTrnsfFrmTrdAcc is not linked in code to
            /// TradingAccountIndASJSon.GrossProfitFrmBusProf. The caller must copy the value
            /// across.
            /// </summary>
            public class Creditstopl1JSon
            {
                public Int64 GrossProfitTrnsfFrmTrdAcc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Othincome1JSon OthIncome { get; set; }
                public Int64 TotCreditsToPL { get; set; }

            }
            /// <summary>
            /// Flat list of income amounts plus a free-form detail list. MiscOthIncome and
            /// TotOthIncome are independent fields and are not computed from the others.
            /// </summary>
            public class Othincome1JSon
            {
                public Int64 RentInc { get; set; }

                public Int64 Comissions { get; set; }

                public Int64 Dividends { get; set; }

                public Int64 InterestInc { get; set; }

                public Int64 ProfitOnSaleFixedAsset { get; set; }

                public Int64 ProfitOnInvChrSTT { get; set; }

                public Int64 ProfitOnOthInv { get; set; }

                public Int64 ProfitOnCurrFluct { get; set; }

                public Int64 ProfitOnCnvInvntryToCapAsst { get; set; }

                public Int64 ProfitOnAgriIncome { get; set; }

                /// <summary>
                /// Binds to Othincome1JSon.OtherIncDtlsJson, the class nested just below. The same
                /// simple name in ItemsNotReclsfdPnLJSon and ItemsReclsfdPnLJSon refers to those
                /// classes' own nested types, which are distinct types.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }

                public Int64 MiscOthIncome { get; set; }

                public Int64 TotOthIncome { get; set; }
                /// <summary>
                /// Rows carry OthersDesc and OthersAmount keys. This matches
                /// ItemsNotReclsfdPnLJSon.OtherIncDtlsJson but not
                /// ItemsReclsfdPnLJSon.OtherIncDtlsJson, which uses NatureOfIncome and Amount.
                /// </summary>
                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }

                    public Int64 OthersAmount { get; set; }

                }


            }
            /// <summary>
            /// Splits debits into expense lines (DebitPlAcnt) and tax and appropriation lines
            /// (TaxProvAppr). Either one is left out when null.
            /// </summary>
            public class Debitstopl1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Debitplacnt1JSon DebitPlAcnt { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Taxprovappr1JSon TaxProvAppr { get; set; }

            }
            /// <summary>
            /// The largest expense object. Int64 lines are always written, while the grouped
            /// breakdowns (employee cost, insurance, commission, royalty, professional fees, rates
            /// and taxes, bad debts, interest) are written only when set.
            /// </summary>
            public class Debitplacnt1JSon
            {
                public Int64 Freight { get; set; }

                public Int64 ConsumptionOfStores { get; set; }

                public Int64 PowerFuel { get; set; }

                public Int64 RentExpdr { get; set; }

                public Int64 RepairsBldg { get; set; }

                public Int64 RepairMach { get; set; }

                /// <summary>
                /// Optional. When null, no EmployeeComp key appears, rather than a zeroed object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Employeecomp1JSon EmployeeComp { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Insurances1JSon Insurances { get; set; }

                public Int64 StaffWelfareExp { get; set; }

                public Int64 Entertainment { get; set; }

                public Int64 Hospitality { get; set; }

                public Int64 Conference { get; set; }

                public Int64 SalePromoExp { get; set; }

                public Int64 Advertisement { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Commissionexpdrdtls1JSon CommissionExpdrDtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Royalitydtls1JSon RoyalityDtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Professionalconstdtls1JSon ProfessionalConstDtls { get; set; }

                public Int64 HotelBoardLodge { get; set; }

                public Int64 TravelExp { get; set; }

                public Int64 ForeignTravelExp { get; set; }

                public Int64 ConveyanceExp { get; set; }

                public Int64 TelephoneExp { get; set; }

                public Int64 GuestHouseExp { get; set; }

                public Int64 ClubExp { get; set; }

                public Int64 FestivalCelebExp { get; set; }

                public Int64 Scholarship { get; set; }

                public Int64 Gift { get; set; }

                public Int64 Donation { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ratestaxespays1JSon RatesTaxesPays { get; set; }

                public Int64 AuditFee { get; set; }

                /// <summary>
                /// Binds to the OtherExpensesDtlsJson nested in this class. OtherExpenses below is
                /// a separate scalar that is not summed from it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }

                public Int64 OtherExpenses { get; set; }

                /// <summary>
                /// Typed as Baddebtdtls1JSon, so its lists use the row classes nested in
                /// Baddebtdtls1JSon, not the similarly named classes nested in this class.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Baddebtdtls1JSon BadDebtDtls { get; set; }

                public Int64 ProvForBadDoubtDebt { get; set; }

                public Int64 OthProvisionsExpdr { get; set; }

                /// <summary>
                /// PBIDTA, DepreciationAmort and PBT are stored as set. No code here derives one
                /// from the others or from the expense lines above.
                /// </summary>
                public Int64 PBIDTA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Interestexpdrtdtls1JSon InterestExpdrtDtls { get; set; }

                public Int64 DepreciationAmort { get; set; }

                public Int64 PBT { get; set; }
                /// <summary>
                /// Row keyed by PAN or Aadhaar with an amount. The ShouldSerializeAadhaar method
                /// controls whether the Aadhaar key is written.
                /// </summary>
                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }

                    /// <summary>
                    /// Newtonsoft calls a method named ShouldSerialize plus a property name before
                    /// writing that property. Returning false for null or "" leaves the Aadhaar key
                    /// out while PAN and Amount are still written. For example, Aadhaar "" gives
                    /// {"PAN":…,"Amount":…}.
                    /// </summary>
                    public bool ShouldSerializeAadhaar()
                    {
                        if (String.IsNullOrEmpty(Aadhaar))
                            return false;
                        else
                            return true;
                    }
                    public Int64 Amount { get; set; }

                }
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }

                    public Int64 Amount { get; set; }

                }
                /// <summary>
                /// Address-and-amount row for a party without a PAN. PinCode is Int64 here, while
                /// the same-named class in Baddebtdtls1JSon declares it as int.
                /// </summary>
                public class OthersPANNotAvlblDtlJson
                {
                    public string Name { get; set; }
                    public string FlatDoorBlockNumber { get; set; }

                    public string PremisesBuildingName { get; set; }

                    public string RoadStreetPostOffice { get; set; }

                    public string AreaLocality { get; set; }

                    public string TownCityDistrict { get; set; }

                    public string StateCode { get; set; }

                    public string CountryCode { get; set; }

                    /// <summary>
                    /// Numeric, so leading zeros cannot be kept, and an unset value is written as
                    /// 0. ZipCode, which is a string, is the separate text field.
                    /// </summary>
                    public Int64 PinCode { get; set; }

                    public string ZipCode { get; set; }

                    public Int64 Amount { get; set; }

                }


            }
            /// <summary>
            /// Employee cost breakdown. TotEmployeeComp is a plain field that is not summed from
            /// the lines above it.
            /// </summary>
            public class Employeecomp1JSon
            {
                public Int64 SalsWages { get; set; }

                public Int64 Bonus { get; set; }

                public Int64 MedExpReimb { get; set; }

                public Int64 LeaveEncash { get; set; }

                public Int64 LeaveTravelBenft { get; set; }

                public Int64 ContToSuperAnnFund { get; set; }

                public Int64 ContToPF { get; set; }

                public Int64 ContToGratFund { get; set; }

                public Int64 ContToOthFund { get; set; }

                public Int64 OthEmpBenftExpdr { get; set; }

                public Int64 TotEmployeeComp { get; set; }

                /// <summary>
                /// String flag with no format check here. AmtPaidToNonRes is an independent Int64
                /// and is not tied to this flag in code.
                /// </summary>
                public string AnyCompPaidToNonRes { get; set; }

                public Int64 AmtPaidToNonRes { get; set; }

            }
            /// <summary>
            /// Four insurance amounts plus TotInsurances, all written as set.
            /// </summary>
            public class Insurances1JSon
            {
                public Int64 MedInsur { get; set; }

                public Int64 LifeInsur { get; set; }

                public Int64 KeyManInsur { get; set; }

                public Int64 OthInsur { get; set; }

                public Int64 TotInsurances { get; set; }

            }
            /// <summary>
            /// Commissionexpdrdtls1JSon, Royalitydtls1JSon and Professionalconstdtls1JSon share the
            /// same three-field shape but are separate types, so values cannot be assigned across
            /// them without copying.
            /// </summary>
            public class Commissionexpdrdtls1JSon
            {
                public Int64 NonResOtherCompany { get; set; }

                public Int64 Others { get; set; }

                public Int64 Total { get; set; }

            }
            public class Royalitydtls1JSon
            {
                public Int64 NonResOtherCompany { get; set; }

                public Int64 Others { get; set; }

                public Int64 Total { get; set; }

            }
            public class Professionalconstdtls1JSon
            {
                public Int64 NonResOtherCompany { get; set; }

                public Int64 Others { get; set; }

                public Int64 Total { get; set; }

            }
            /// <summary>
            /// Holds one optional child of type ExciseCustomsVATWithCess. That type is different
            /// from the ExciseCustomsVAT types used in the trading account.
            /// </summary>
            public class Ratestaxespays1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }

            }
            /// <summary>
            /// Holds two detail lists and four Int64 totals. The totals are stored separately from
            /// the lists and are not recalculated when rows are added.
            /// </summary>
            public class Baddebtdtls1JSon
            {
                /// <summary>
                /// Resolves to Baddebtdtls1JSon.BadDebtAmtDtlsJson, the nested class further down.
                /// Nested names take precedence over the same names in the enclosing
                /// Debitplacnt1JSon.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }

                /// <summary>
                /// Resolves to Baddebtdtls1JSon.OthersPANNotAvlblDtlJson, whose PinCode is an int.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }
                /// <summary>
                /// For example, two BadDebtAmtDtls rows of 300 and 200 still leave this at 0 until
                /// the caller sets it to 500.
                /// </summary>
                public Int64 BadDebtAmtDtlsTotal { get; set; }
                public Int64 OthersPANNotAvlblDtlTotal { get; set; }
                public Int64 OthersAmtLt1Lakh { get; set; }
                public Int64 BadDebt { get; set; }
                /// <summary>
                /// Same keys as the Debitplacnt1JSon version, so the JSON shape matches. Only the
                /// C# type of PinCode differs.
                /// </summary>
                public class OthersPANNotAvlblDtlJson
                {
                    public string Name { get; set; }
                    public string FlatDoorBlockNumber { get; set; }

                    public string PremisesBuildingName { get; set; }

                    public string RoadStreetPostOffice { get; set; }

                    public string AreaLocality { get; set; }

                    public string TownCityDistrict { get; set; }

                    public string StateCode { get; set; }

                    public string CountryCode { get; set; }

                    public string ZipCode { get; set; }
                    /// <summary>
                    /// An int, so a JSON number above int.MaxValue fails to deserialize here, while
                    /// the Int64 PinCode elsewhere would accept it.
                    /// </summary>
                    public int PinCode { get; set; }

                    public Int64 Amount { get; set; }

                }
                /// <summary>
                /// The type actually used by the BadDebtAmtDtls list. It behaves the same as the
                /// class nested in Debitplacnt1JSon, including the Aadhaar suppression.
                /// </summary>
                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }

                    /// <summary>
                    /// Picked up by Newtonsoft by naming convention. A null or empty Aadhaar is
                    /// left out of the output, and any other string, even whitespace, is written.
                    /// </summary>
                    public bool ShouldSerializeAadhaar()
                    {
                        if (String.IsNullOrEmpty(Aadhaar))
                            return false;
                        else
                            return true;
                    }
                    public Int64 Amount { get; set; }

                }


            }
            /// <summary>
            /// Interest split into two amounts plus InterestExpdr, all written as set with no
            /// summing.
            /// </summary>
            public class Interestexpdrtdtls1JSon
            {
                public Int64 NonResOtherCompany { get; set; }

                public Int64 Others { get; set; }

                public Int64 InterestExpdr { get; set; }

            }
            /// <summary>
            /// Tax provisions followed by balances, with an optional Appropriations child. Each
            /// amount is stored independently, so ProfitAfterTax and AmtAvlAppr are not derived
            /// from the lines above them.
            /// </summary>
            public class Taxprovappr1JSon
            {
                public Int64 ProvForCurrTax { get; set; }

                public Int64 ProvDefTax { get; set; }

                public Int64 ProfitAfterTax { get; set; }

                public Int64 BalBFPrevYr { get; set; }

                public Int64 AmtAvlAppr { get; set; }

                /// <summary>
                /// Left out when null. When present, all six Int64 fields inside it are written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Appropriations1JSon Appropriations { get; set; }

                public Int64 PartnerAccBalTrf { get; set; }

            }
            /// <summary>
            /// Appropriation amounts. TotAppropriations is not computed from the other five.
            /// </summary>
            public class Appropriations1JSon
            {
                public Int64 TrfToReserves { get; set; }

                public Int64 ProposedDividend { get; set; }

                public Int64 TaxOnDividend { get; set; }

                public Int64 AppropriationsCSR { get; set; }

                public Int64 AnyOtherAppr { get; set; }

                public Int64 TotAppropriations { get; set; }

            }
            /// <summary>
            /// Groups the items not reclassified and the items reclassified to profit and loss.
            /// Each group is optional, while TotalComprIncome is always written.
            /// </summary>
            public class OtherComprnsvIncJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ItemsNotReclsfdPnLJSon ItemsNotReclsfdPnL { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ItemsReclsfdPnLJSon ItemsReclsfdPnL { get; set; }

                public Int64 TotalComprIncome { get; set; }

            }
            /// <summary>
            /// Amounts plus an optional free-form list. OthersTotal, IncomeTaxNotPnL and
            /// TotalNotPnL are stored as set.
            /// </summary>
            public class ItemsNotReclsfdPnLJSon
            {
                public Int64 ChangesInSurplus { get; set; }

                public Int64 ReMesDefinedBenftPlans { get; set; }

                public Int64 EquityOCI { get; set; }

                public Int64 FairValFVTPl { get; set; }

                public Int64 ShareOfOtherComprInc { get; set; }

                public Int64 OthersTotal { get; set; }

                public Int64 IncomeTaxNotPnL { get; set; }

                public Int64 TotalNotPnL { get; set; }

                /// <summary>
                /// Binds to ItemsNotReclsfdPnLJSon.OtherIncDtlsJson, so rows are written with
                /// OthersDesc and OthersAmount keys.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }

                    public Int64 OthersAmount { get; set; }

                }
            }
            /// <summary>
            /// Same layout idea as ItemsNotReclsfdPnLJSon, but its list rows use different key
            /// names.
            /// </summary>
            public class ItemsReclsfdPnLJSon
            {
                public Int64 ExchangeDiff { get; set; }

                public Int64 DebtsOCI { get; set; }

                public Int64 EffecPortionGainnLoss { get; set; }

                public Int64 ShareOCI { get; set; }

                /// <summary>
                /// Binds to ItemsReclsfdPnLJSon.OtherIncDtlsJson, the class nested below, so rows
                /// use NatureOfIncome and Amount rather than OthersDesc and OthersAmount.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }

                public Int64 OthersTotal { get; set; }

                public Int64 IncomeTaxReclsPnL { get; set; }

                public Int64 TotalPnL { get; set; }
                /// <summary>
                /// Row type for the list above. Its keys differ from the same-named classes in
                /// Othincome1JSon and ItemsNotReclsfdPnLJSon.
                /// </summary>
                public class OtherIncDtlsJson
                {
                    public string NatureOfIncome { get; set; }

                    public Int64 Amount { get; set; }

                }
            }
            /// <summary>
            /// Other-information section. Unlike the classes above, most child objects here have no
            /// NullValueHandling attribute, so under default settings an unset child is written as
            /// "key": null instead of being left out. MethodOfValClgStk is the only child left out
            /// when null.
            /// </summary>
            public class PARTA_OIJSon
            {
                /// <summary>
                /// The string flags in this class (MethodOfAcct, ChangeInAcctMethFlg,
                /// ScheduleTPSAFlg) are not validated or limited to set values here.
                /// </summary>
                public string MethodOfAcct { get; set; }

                public string ChangeInAcctMethFlg { get; set; }

                public Int64 ProfDeviatDueAcctMeth { get; set; }

                public Int64 DecProOrIncLossUs145_2 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MethodOfValClgStkJSon MethodOfValClgStk { get; set; }

                /// <summary>
                /// No ignore rule on this property, so a null value appears in the JSON as null.
                /// </summary>
                public NoCredToPLAmtJSon NoCredToPLAmt { get; set; }

                public AmtDisallUs36JSo AmtDisallUs36 { get; set; }

                public AmtDisallUs37JSon AmtDisallUs37 { get; set; }

                public AmtDisallUs40JSon AmtDisallUs40 { get; set; }

                public AmtDisallUs40AJSon AmtDisallUs40A { get; set; }

                public AmtDisallUs43BPyNowAllJSon AmtDisallUs43BPyNowAll { get; set; }

                public AmtDisall43BJSon AmtDisall43B { get; set; }

                public AmtExciseCustomsVATOutstandingJSon AmtExciseCustomsVATOutstanding { get; set; }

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
            /// Valuation method strings plus two Int64 effects. Nothing here links EffectOnPL to
            /// ChngStockValMetFlg.
            /// </summary>
            public class MethodOfValClgStkJSon
            {
                public string ValRawMaterial { get; set; }

                public string ValFinishedGoods { get; set; }

                public string ChngStockValMetFlg { get; set; }

                public Int64 EffectOnPL { get; set; }

                public Int64 DecProOrIncLossUs145_A { get; set; }

            }
            /// <summary>
            /// Amounts not credited to profit and loss. TotNoCredToPLAmt is not summed from the
            /// five lines above it.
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
            /// Disallowance lines with TotAmtDisallUs36 stored as set. NoOfEmployeesEmployed is the
            /// only member left out when null.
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

                public Int64 AnyOthDisallowance { get; set; }

                public Int64 TotAmtDisallUs36 { get; set; }

                /// <summary>
                /// Left out when null. When present, its three counts are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NoOfEmployeesEmployedJSon NoOfEmployeesEmployed { get; set; }

            }
            /// <summary>
            /// DeployedInIndia, DeployedOutSideIndia and Total are independent fields, so Total is
            /// not the computed sum of the other two.
            /// </summary>
            public class NoOfEmployeesEmployedJSon
            {
                public Int64 DeployedInIndia { get; set; }

                public Int64 DeployedOutSideIndia { get; set; }

                public Int64 Total { get; set; }

            }
            /// <summary>
            /// Disallowance lines ending in TotAmtDisallUs37, which is filled by the caller.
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
            /// AnyAmtOfSec40AllowPrevYr follows the total and is a separate figure. It is not part
            /// of TotAmtDisallUs40 in code.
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
            /// Five disallowance lines plus a caller-set TotAmtDisallUs40A.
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
            /// Wrapper whose only child is left out when null, so an unset AmtUs43B makes this
            /// object serialize as {}.
            /// </summary>
            public class AmtDisallUs43BPyNowAllJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }

            }
            /// <summary>
            /// Amount lines with TotAmtUs43b stored as set. No method here adds the eight lines
            /// above it.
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

                public Int64 TotAmtUs43b { get; set; }

            }
        }

    }
}

/*
 * Nested plain data classes that Json.NET turns into and out of JSON objects, with each property
 * name used as the JSON key and every amount held as a whole-number long. The classes hold no
 * behaviour beyond two serialization rules. Nested objects and lists marked with
 * NullValueHandling.Ignore are left out when null. Optional strings, and one number, are dropped
 * through Json.NET's ShouldSerialize naming convention. Several shapes appear twice, once with and
 * once without a "1" in the name, and the debit-side classes refer only to the "1" variants.
 * Nested helper types with the same name resolve to the innermost declaration, so
 * identical-looking lists can carry different keys.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class EmployeeCompJSon
            {
                /// <summary>
                /// The longs here have no ShouldSerialize partner, so each is written on output
                /// even at 0. Under default settings, a key missing on input leaves the property at
                /// 0.
                /// </summary>
                public long LeaveEncash { get; set; }
                public long LeaveTravelBenft { get; set; }
                public long ContToSuperAnnFund { get; set; }
                public long ContToPF { get; set; }
                public long ContToGratFund { get; set; }
                public long ContToOthFund { get; set; }
                public long OthEmpBenftExpdr { get; set; }
                public long TotEmployeeComp { get; set; }
                /// <summary>
                /// This is the only string in the class. Unlike the amounts, it can be left out of
                /// the output through the method below.
                /// </summary>
                public string AnyCompPaidToNonRes { get; set; }
                /// <summary>
                /// Json.NET finds this method because its name is "ShouldSerialize" plus the
                /// property name and it returns bool. It is consulted only when writing JSON. Null
                /// and "" both return false, so the key is dropped, but " " is still written. If
                /// the property is renamed without renaming the method, the pairing quietly stops
                /// and nulls are written again.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(AnyCompPaidToNonRes))
                        return false;

                    return true;
                }
                /// <summary>
                /// This amount is written even when the flag above is dropped. With the flag null
                /// and the amount 0, the output holds "AmtPaidToNonRes":0 and no flag key.
                /// </summary>
                public long AmtPaidToNonRes { get; set; }

            }
            /// <summary>
            /// TotInsurances is stored as given and nothing here adds up the four parts, so whoever
            /// fills the object must keep the total consistent with them.
            /// </summary>
            public class InsurancesJSon
            {
                public long MedInsur { get; set; }
                public long LifeInsur { get; set; }
                public long KeyManInsur { get; set; }
                public long OthInsur { get; set; }
                public long TotInsurances { get; set; }

            }
            /// <summary>
            /// This class has the same three-key shape as the two classes after it, so their JSON
            /// output differs only in where each is placed. Total is set by the caller, not
            /// computed.
            /// </summary>
            public class CommissionExpdrDtlsJSo
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }

            }
            /// <summary>
            /// The same shape as the commission class, with NonResOtherCompany, Others and Total as
            /// keys.
            /// </summary>
            public class RoyalityDtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }

            }
            /// <summary>
            /// The same shape again. A change to one of these three classes does not carry over to
            /// the others.
            /// </summary>
            public class ProfessionalConstDtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }

            }
            /// <summary>
            /// When ExciseCustomsVAT is null, the attribute leaves its key out of the output. On
            /// input, a JSON null is skipped and the property keeps its current value, which is
            /// null for a new instance.
            /// </summary>
            public class RatesTaxesPaysJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }

            }
            /// <summary>
            /// The third key here is InterestExpdr rather than Total, so this output is not
            /// interchangeable with the commission-style shape.
            /// </summary>
            public class InterestExpdrtDtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long InterestExpdr { get; set; }

            }
            /// <summary>
            /// All the longs are always written, while Appropriations is omitted when null. A new
            /// instance therefore serializes to six zero-valued keys and no Appropriations key.
            /// </summary>
            public class TaxProvApprJSon
            {
                public long ProvForCurrTax { get; set; }
                public long ProvDefTax { get; set; }
                public long ProfitAfterTax { get; set; }
                public long BalBFPrevYr { get; set; }
                public long AmtAvlAppr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AppropriationsJSon Appropriations { get; set; }
                public long PartnerAccBalTrf { get; set; }

            }
            /// <summary>
            /// TotAppropriations is a stored figure. The five amounts above it are not summed into
            /// it by this class.
            /// </summary>
            public class AppropriationsJSon
            {
                public long TrfToReserves { get; set; }
                public long ProposedDividend { get; set; }
                public long TaxOnDividend { get; set; }
                public long AppropriationsCSR { get; set; }
                public long AnyOtherAppr { get; set; }
                public long TotAppropriations { get; set; }

            }
            /// <summary>
            /// OpeningInventory and ClosingStock have no NullValueHandling attribute. When null,
            /// they are written as JSON null under Json.NET's default settings, unlike the nested
            /// objects elsewhere that are dropped.
            /// </summary>
            public class ManufacturingAccountIndASJSon
            {
                public Openinginventory1JSon OpeningInventory { get; set; }
                public Closingstock1JSon ClosingStock { get; set; }
                public long CostOfGoodsPrdcd { get; set; }

            }
            /// <summary>
            /// Besides the opening stock lines, this class also holds the purchase, wage, expense
            /// and factory-overhead amounts and their totals. None of the totals is derived from
            /// the lines here.
            /// </summary>
            public class Openinginventory1JSon
            {
                public long OpngStckRawMat { get; set; }
                public long OpngStckWrkinPrgrs { get; set; }
                public long OpngInvntryTotal { get; set; }
                public long Purchases { get; set; }
                public long DirectWages { get; set; }
                public long DirectExpenses { get; set; }
                public long CarriageInward { get; set; }
                public long PowerAndFuel { get; set; }
                public long OthDirectExpenses { get; set; }
                public long IndirectWages { get; set; }
                public long FactoryRentAndRates { get; set; }
                public long FactoryInsurance { get; set; }
                public long FactoryFuelAndPower { get; set; }
                public long FactoryGeneralExpenses { get; set; }
                public long DeprctnOfFactoryMachinery { get; set; }
                public long TotalFactoryOverheads { get; set; }
                public long TotalDebtsManfctrngAcc { get; set; }

            }
            /// <summary>
            /// ClsngStckTotal is independent of the two stock amounts in code, so the caller sets
            /// all three.
            /// </summary>
            public class Closingstock1JSon
            {
                public long ClsngStckRawMaterial { get; set; }
                public long ClsngStckWrkInPrgrs { get; set; }
                public long ClsngStckTotal { get; set; }

            }
            /// <summary>
            /// The lists and nested objects here are dropped when null, but an empty list is still
            /// written as []. A caller who wants a key absent must leave the list null rather than
            /// empty.
            /// </summary>
            public class TradingAccountIndASJSon
            {
                public long SaleOfGoods { get; set; }
                public long SaleOfServices { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
                public long OperatingRevenueTotal { get; set; }
                public long SalesGrossReceiptsTotal { get; set; }
                public long GrossRcptFromProfession { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                public long TotRevenueFrmOperations { get; set; }
                public long ClsngStckOfFinishedStcks { get; set; }
                public long TardingAccTotCred { get; set; }
                public long OpngStckOfFinishedStcks { get; set; }
                public long Purchases { get; set; }
                public long DirectExpenses { get; set; }
                public long CarriageInward { get; set; }
                public long PowerAndFuel { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
                public long TotOthDirectExpenses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Dutytaxpay1JSon DutyTaxPay { get; set; }
                public long GoodsCostPrdcdFrmMA { get; set; }
                public long GrossProfitFrmBusProf { get; set; }
                public long IntradayTradingTurnOver { get; set; }
                public long IntradayTradingIncome { get; set; }

                /// <summary>
                /// This item type is declared inside the trading-account class and is reached from
                /// outside as TradingAccountIndASJSon.OtherDirectExpensesJson.
                /// </summary>
                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { get; set; }
                    public long Amount { get; set; }

                }
                /// <summary>
                /// This is the item type for OtherOperatingRevenueDtls above. Both of its
                /// properties are always written, with a null name output as null.
                /// </summary>
                public class OtherOperatingRevenueDtlsJson
                {
                    public string OperatingRevenueName { get; set; }
                    public long OperatingRevenueAmt { get; set; }

                }
            }
            /// <summary>
            /// This wraps a single optional object, so an instance with a null ExciseCustomsVAT
            /// serializes to {}.
            /// </summary>
            public class Dutytaxpay1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }

            }
            /// <summary>
            /// This class is the root of the profit-and-loss group. Each of its three sections is
            /// omitted when null, so a freshly created instance serializes to {}.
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
            public class Creditstopl1JSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Othincome1JSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }

            }
            public class Othincome1JSon
            {
                public long RentInc { get; set; }
                public long Comissions { get; set; }
                public long Dividends { get; set; }
                public long InterestInc { get; set; }
                public long ProfitOnSaleFixedAsset { get; set; }
                public long ProfitOnInvChrSTT { get; set; }
                public long ProfitOnOthInv { get; set; }
                public long ProfitOnCurrFluct { get; set; }
                public long ProfitOnCnvInvntryToCapAsst { get; set; }
                public long ProfitOnAgriIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                public long MiscOthIncome { get; set; }
                public long TotOthIncome { get; set; }

                /// <summary>
                /// This is a separate type from the same-named classes in the comprehensive-income
                /// classes, so a change here affects only this list.
                /// </summary>
                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }
                    public long OthersAmount { get; set; }

                }
            }
            /// <summary>
            /// Both members are optional. The debit side refers to Taxprovappr1JSon, not
            /// TaxProvApprJSon, even though the two have the same shape.
            /// </summary>
            public class Debitstopl1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Debitplacnt1JSon DebitPlAcnt { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Taxprovappr1JSon TaxProvAppr { get; set; }

            }
            /// <summary>
            /// Every nested object here uses the "1" variant type, such as Employeecomp1JSon and
            /// Insurances1JSon, so a change to the unnumbered classes does not alter this output.
            /// </summary>
            public class Debitplacnt1JSon
            {
                public long Freight { get; set; }
                public long ConsumptionOfStores { get; set; }
                public long PowerFuel { get; set; }
                public long RentExpdr { get; set; }
                public long RepairsBldg { get; set; }
                public long RepairMach { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Employeecomp1JSon EmployeeComp { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Insurances1JSon Insurances { get; set; }
                public long StaffWelfareExp { get; set; }
                public long Entertainment { get; set; }
                public long Hospitality { get; set; }
                public long Conference { get; set; }
                public long SalePromoExp { get; set; }
                public long Advertisement { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Commissionexpdrdtls1JSon CommissionExpdrDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Royalitydtls1JSon RoyalityDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Professionalconstdtls1JSon ProfessionalConstDtls { get; set; }
                public long HotelBoardLodge { get; set; }
                public long TravelExp { get; set; }
                public long ForeignTravelExp { get; set; }
                public long ConveyanceExp { get; set; }
                public long TelephoneExp { get; set; }
                public long GuestHouseExp { get; set; }
                public long ClubExp { get; set; }
                public long FestivalCelebExp { get; set; }
                public long Scholarship { get; set; }
                public long Gift { get; set; }
                public long Donation { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Ratestaxespays1JSon RatesTaxesPays { get; set; }
                public long AuditFee { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                public long OtherExpenses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Baddebtdtls1JSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                public long PBIDTA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Interestexpdrtdtls1JSon InterestExpdrtDtls { get; set; }
                public long DepreciationAmort { get; set; }
                /// <summary>
                /// PBIDTA, DepreciationAmort and PBT are plain stored values, and no arithmetic
                /// links them in this class.
                /// </summary>
                public long PBT { get; set; }

                /// <summary>
                /// This class has the same shape as the BadDebtAmtDtlsJson inside Baddebtdtls1JSon
                /// but is a distinct type. The list in that class resolves to its own copy.
                /// </summary>
                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    /// <summary>
                    /// The key is dropped for null or "" when writing. PAN has no such method, so a
                    /// null PAN is written as null.
                    /// </summary>
                    public bool ShouldSerializeAadhaar()
                    {
                        if (string.IsNullOrEmpty(Aadhaar))
                            return false;

                        return true;
                    }
                    public long Amount { get; set; }

                }
                /// <summary>
                /// This is the item type for OtherExpensesDtls, and both of its keys are always
                /// written.
                /// </summary>
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }

                }
            }
            /// <summary>
            /// This class adds SalsWages, Bonus and MedExpReimb to the employee fields, and it is
            /// the type that DebitPlAcnt.EmployeeComp actually uses.
            /// </summary>
            public class Employeecomp1JSon
            {
                public long SalsWages { get; set; }
                public long Bonus { get; set; }
                public long MedExpReimb { get; set; }
                public long LeaveEncash { get; set; }
                public long LeaveTravelBenft { get; set; }
                public long ContToSuperAnnFund { get; set; }
                public long ContToPF { get; set; }
                public long ContToGratFund { get; set; }
                public long ContToOthFund { get; set; }
                public long OthEmpBenftExpdr { get; set; }
                public long TotEmployeeComp { get; set; }
                public string AnyCompPaidToNonRes { get; set; }
                /// <summary>
                /// This works the same way as the flag method in EmployeeCompJSon: null or "" drops
                /// the key, and any other text keeps it.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(AnyCompPaidToNonRes))
                        return false;

                    return true;
                }
                public long AmtPaidToNonRes { get; set; }


            }
            /// <summary>
            /// This duplicates InsurancesJSon key for key. It is the type referenced from
            /// DebitPlAcnt.Insurances.
            /// </summary>
            public class Insurances1JSon
            {
                public long MedInsur { get; set; }
                public long LifeInsur { get; set; }
                public long KeyManInsur { get; set; }
                public long OthInsur { get; set; }
                public long TotInsurances { get; set; }

            }
            /// <summary>
            /// This class, like the royalty and professional classes after it, uses the same
            /// three-key shape, and each is referenced from Debitplacnt1JSon.
            /// </summary>
            public class Commissionexpdrdtls1JSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }

            }
            public class Royalitydtls1JSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }

            }
            public class Professionalconstdtls1JSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }

            }
            /// <summary>
            /// This duplicates RatesTaxesPaysJSon, and its null ExciseCustomsVAT is omitted in the
            /// same way.
            /// </summary>
            public class Ratestaxespays1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }

            }
            /// <summary>
            /// The two lists are dropped only when null. The four longs are always written, and
            /// none is summed from the lists.
            /// </summary>
            public class Baddebtdtls1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }
                public long BadDebtAmtDtlsTotal { get; set; }
                public long OthersPANNotAvlblDtlTotal { get; set; }
                public long OthersAmtLt1Lakh { get; set; }
                public long BadDebt { get; set; }

                /// <summary>
                /// Only PremisesBuildingName, RoadStreetPostOffice, AreaLocality, ZipCode and
                /// PinCode can be omitted. Name, FlatDoorBlockNumber, TownCityDistrict, StateCode
                /// and CountryCode have no ShouldSerialize partner and are written as null when
                /// null.
                /// </summary>
                public class OthersPANNotAvlblDtlJson
                {
                    public string Name { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }

                    /// <summary>
                    /// Each of the string-check methods in this class follows one rule: null or ""
                    /// returns false, so Json.NET writes no key for that property.
                    /// </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        if (string.IsNullOrEmpty(PremisesBuildingName))
                            return false;

                        return true;
                    }

                    public string RoadStreetPostOffice { get; set; }

                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        if (string.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;

                        return true;
                    }

                    public string AreaLocality { get; set; }

                    public bool ShouldSerializeAreaLocality()
                    {
                        if (string.IsNullOrEmpty(AreaLocality))
                            return false;

                        return true;
                    }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public string ZipCode { get; set; }

                    /// <summary>
                    /// ZipCode and PinCode are each suppressed on their own, so a record can carry
                    /// both, either, or neither.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;

                        return true;
                    }

                    public long PinCode { get; set; }

                    public bool ShouldSerializePinCode()
                    {
                        // A PinCode of 0, which is also its default, drops the key entirely. A
                        // PinCode of 123456 is written, and a negative value is written too,
                        // because only 0 is tested.
                        if (PinCode == 0) return false;
                        return true;
                    }

                    /// <summary>
                    /// Amount has no check, so it is always written, including 0.
                    /// </summary>
                    public long Amount { get; set; }

                }
                /// <summary>
                /// This is the type used by BadDebtAmtDtls above. Its Aadhaar key is dropped for
                /// null or "", and PAN and Amount are always written.
                /// </summary>
                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    public bool ShouldSerializeAadhaar()
                    {
                        if (string.IsNullOrEmpty(Aadhaar))
                            return false;

                        return true;
                    }
                    public long Amount { get; set; }

                }
            }
            /// <summary>
            /// This duplicates InterestExpdrtDtlsJSon, including the InterestExpdr key in place of
            /// Total.
            /// </summary>
            public class Interestexpdrtdtls1JSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long InterestExpdr { get; set; }

            }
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
            public class Appropriations1JSon
            {
                public long TrfToReserves { get; set; }
                public long ProposedDividend { get; set; }
                public long TaxOnDividend { get; set; }
                public long AppropriationsCSR { get; set; }
                public long AnyOtherAppr { get; set; }
                public long TotAppropriations { get; set; }

            }
            /// <summary>
            /// Both item groups are omitted when null. TotalComprIncome is always written and is
            /// not derived from the groups.
            /// </summary>
            public class OtherComprnsvIncJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ItemsNotReclsfdPnLJSon ItemsNotReclsfdPnL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ItemsReclsfdPnLJSon ItemsReclsfdPnL { get; set; }
                public long TotalComprIncome { get; set; }

            }
            public class ItemsNotReclsfdPnLJSon
            {
                public long ChangesInSurplus { get; set; }
                public long ReMesDefinedBenftPlans { get; set; }
                public long EquityOCI { get; set; }
                public long FairValFVTPl { get; set; }
                public long ShareOfOtherComprInc { get; set; }
                public long OthersTotal { get; set; }
                public long IncomeTaxNotPnL { get; set; }
                public long TotalNotPnL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }

                /// <summary>
                /// This has the same keys as Othincome1JSon.OtherIncDtlsJson but is a distinct
                /// type, so objects of one cannot be assigned to a list of the other.
                /// </summary>
                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }
                    public long OthersAmount { get; set; }

                }
            }
            public class ItemsReclsfdPnLJSon
            {
                public long ExchangeDiff { get; set; }
                public long DebtsOCI { get; set; }
                public long EffecPortionGainnLoss { get; set; }
                public long ShareOCI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                public long OthersTotal { get; set; }
                public long IncomeTaxReclsPnL { get; set; }
                public long TotalPnL { get; set; }

                /// <summary>
                /// The key names differ from the same-named class in ItemsNotReclsfdPnLJSon, so
                /// moving items between the two lists needs explicit mapping.
                /// </summary>
                public class OtherIncDtlsJson
                {
                    public string NatureOfIncome { get; set; }
                    public long Amount { get; set; }

                }
            }
            /// <summary>
            /// Only MethodOfValClgStk is marked to be dropped when null. The other nested objects
            /// below are written as JSON null when unset, under default settings.
            /// </summary>
            public class PARTA_OIJSon
            {
                /// <summary>
                /// These strings and ScheduleTPSAFlg have no ShouldSerialize partner, so null
                /// values are written as null rather than omitted.
                /// </summary>
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                public long DecProOrIncLossUs145_2 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MethodOfValClgStkJSon MethodOfValClgStk { get; set; }
                /// <summary>
                /// This property has no attribute, unlike MethodOfValClgStk, so a null value here
                /// stays in the output as "NoCredToPLAmt":null.
                /// </summary>
                public NoCredToPLAmtJSon NoCredToPLAmt { get; set; }
                public AmtDisallUs36JSo AmtDisallUs36 { get; set; }
                public AmtDisallUs37JSon AmtDisallUs37 { get; set; }
                public AmtDisallUs40JSon AmtDisallUs40 { get; set; }
                public AmtDisallUs40AJSon AmtDisallUs40A { get; set; }
                public AmtDisallUs43BPyNowAllJSon AmtDisallUs43BPyNowAll { get; set; }
                public AmtDisall43BJSon AmtDisall43B { get; set; }
                public AmtExciseCustomsVATOutstandingJSon AmtExciseCustomsVATOutstanding { get; set; }
                /// <summary>
                /// The four deemed-profit amounts are independent longs. Each one is written even
                /// when 0.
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
            /// <summary>
            /// The three strings here are always written, null included. Only the two longs carry
            /// amounts.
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
            /// TotNoCredToPLAmt is stored alongside the five parts, and no code here computes it
            /// from them.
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
            public partial class AmtDisallUs36JSo
            {
                /// <summary>
                /// These are amounts within a partial class, so more members may be declared under
                /// the same name in another partial declaration, and Json.NET writes all of them as
                /// one object.
                /// </summary>
                public long StkInsurPrem { get; set; }
                public long EmpHealthInsurPrem { get; set; }
                public long EmpBonusCommSum { get; set; }
                public long IntOnBorrCap { get; set; }
                public long ZeroCoupBondDisc { get; set; }
                public long RecogPFContribAmt { get; set; }
                public long AppSuperAnnFundAmt { get; set; }
                public long PensionSchemeSec80CCD { get; set; }

            }
        }
    }
}

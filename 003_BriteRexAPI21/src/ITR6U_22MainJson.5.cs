/*
 * Defines the Json.NET data classes for one nested tax-return document: profit-and-loss debits and
 * credits, the trading and manufacturing accounts, other comprehensive income, and
 * other-information blocks. Each class holds only long amounts, strings, child objects and lists,
 * and nothing here computes or validates a value. Totals such as TotInsurances or TotCreditsToPL
 * are stored exactly as assigned, so the code that fills these objects must keep them consistent
 * with their parts. Output shape is steered in two ways: JsonProperty with
 * NullValueHandling.Ignore drops null children and lists, and ShouldSerializeX methods, found by
 * Json.NET through their names, drop empty strings and zero pin codes.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR6U_22MainJson
    {
        public partial class ITRJSon
        {

            public partial class DebitPlAcntJSon
            {

                public partial class BadDebtDtlsJSon

                {

                    public partial class OthersPANNotAvlblDtlJson
                    {
                        /// <summary>
                        /// Optional postal code, written only when its paired ShouldSerialize
                        /// method below allows it.
                        /// </summary>
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// Json.NET calls ShouldSerialize plus the property name before writing
                        /// ZipCode, and a false result omits the key entirely. A null or empty
                        /// string is omitted, while a string of spaces is still written because
                        /// IsNullOrEmpty does not trim. Deserialization ignores this method.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode)) return false;
                            else return true;
                        }
                        /// <summary>
                        /// A long cannot be null, so 0 is the only value that marks the pin code as
                        /// absent.
                        /// </summary>
                        public long PinCode { get; set; }

                        /// <summary>
                        /// Returns true for any non-zero value. For example, 560001 is written and
                        /// 0 is omitted. A negative number would also be written, because the test
                        /// is != 0 rather than &gt; 0.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                            {
                                return true;
                            }
                            else
                            {
                                return false;
                            }
                        }
                        /// <summary>
                        /// Has no ShouldSerialize method, so it is always written, including when
                        /// it is 0.
                        /// </summary>
                        public long Amount { get; set; }
                    }
                }

            }
            /// <summary>
            /// Has the same member set as Employeecomp1JSon, but the two are separate types, so an
            /// edit to one does not carry over to the other.
            /// </summary>
            public class EmployeeCompJSon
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
                /// <summary>
                /// Stored as given; nothing here adds up the component fields above.
                /// </summary>
                public long TotEmployeeComp { get; set; }
                public string AnyCompPaidToNonRes { get; set; }
                /// <summary>
                /// Omits AnyCompPaidToNonRes when it is null or empty. This is independent of
                /// AmtPaidToNonRes, which is written regardless.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(AnyCompPaidToNonRes)) return false;
                    else return true;
                }
                /// <summary>
                /// Always written, even when AnyCompPaidToNonRes is omitted; the code does not link
                /// the two.
                /// </summary>
                public long AmtPaidToNonRes { get; set; }
            }
            /// <summary>
            /// Has the same shape as Insurances1JSon, and TotInsurances is not derived from the
            /// four amounts.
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
            /// Has the same three-field shape as RoyalityDtlsJSon and ProfessionalConstDtlsJSon.
            /// Total is stored rather than computed from NonResOtherCompany plus Others.
            /// </summary>
            public class CommissionExpdrDtlsJSo
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Holds three plain amounts, and all of them are written even when zero.
            /// </summary>
            public class RoyalityDtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Mirrors the commission and royalty shapes; Total is not checked against its parts.
            /// </summary>
            public class ProfessionalConstDtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Its only member is dropped when null, so an instance with no ExciseCustomsVAT
            /// serializes as an empty object {}.
            /// </summary>
            public class RatesTaxesPaysJSon
            {
                /// <summary>
                /// With Ignore set, a null is not written on output, and on input a JSON null
                /// leaves the property untouched.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// Unlike the sibling detail classes, the summary field here is InterestExpdr rather
            /// than Total.
            /// </summary>
            public class InterestExpdrtDtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long InterestExpdr { get; set; }
            }
            /// <summary>
            /// Has the same members as Taxprovappr1JSon but uses AppropriationsJSon for its child,
            /// so the two hierarchies stay separate types.
            /// </summary>
            public class TaxProvApprJSon
            {
                public long ProvForCurrTax { get; set; }
                public long ProvDefTax { get; set; }
                public long ProfitAfterTax { get; set; }
                public long BalBFPrevYr { get; set; }
                public long AmtAvlAppr { get; set; }
                /// <summary>
                /// A null Appropriations is left out of the output instead of being written as
                /// null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public AppropriationsJSon Appropriations { get; set; }
                public long PartnerAccBalTrf { get; set; }
            }
            /// <summary>
            /// TotAppropriations is held as assigned and is not the computed sum of the other five
            /// fields.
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
            /// OpeningInventory and ClosingStock carry no attribute-level null handling, so whether
            /// a null child is written follows the serializer settings in use.
            /// </summary>
            public class ManufacturingAccountIndASJSon
            {
                public Openinginventory1JSon OpeningInventory { get; set; }

                public Closingstock1JSon ClosingStock { get; set; }
                public long CostOfGoodsPrdcd { get; set; }
            }
            /// <summary>
            /// Despite holding opening stock, this class also carries purchases, direct costs and
            /// factory overheads, with TotalDebtsManfctrngAcc as a stored total.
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
                /// <summary>
                /// Stored total of the factory overhead lines above; nothing here recomputes it.
                /// </summary>
                public long TotalFactoryOverheads { get; set; }
                public long TotalDebtsManfctrngAcc { get; set; }
            }
            /// <summary>
            /// ClsngStckTotal is not derived from the raw-material and work-in-progress figures.
            /// </summary>
            public class Closingstock1JSon
            {
                public long ClsngStckRawMaterial { get; set; }
                public long ClsngStckWrkInPrgrs { get; set; }
                public long ClsngStckTotal { get; set; }
            }
            /// <summary>
            /// Mixes scalar amounts, which are always written, with optional lists and child
            /// objects, which are dropped when null.
            /// </summary>
            public class TradingAccountIndASJSon
            {
                public long SaleOfGoods { get; set; }
                public long SaleOfServices { get; set; }

                /// <summary>
                /// Only a null list is dropped; an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
                /// <summary>
                /// Nested in TradingAccountIndASJSon, so the list property above resolves to this
                /// type.
                /// </summary>
                public class OtherOperatingRevenueDtlsJson
                {
                    public string OperatingRevenueName { get; set; }
                    public long OperatingRevenueAmt { get; set; }
                }
                /// <summary>
                /// Stored value; it is not summed from OtherOperatingRevenueDtls.
                /// </summary>
                public long OperatingRevenueTotal { get; set; }
                public long SalesGrossReceiptsTotal { get; set; }
                public long GrossRcptFromProfession { get; set; }

                /// <summary>
                /// Typed ExciseCustomsVATJson, which is a different type from the ExciseCustomsVAT
                /// members of Dutytaxpay1JSon and Ratestaxespays1JSon, even though the JSON key is
                /// the same.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                public long TotRevenueFrmOperations { get; set; }
                public long ClsngStckOfFinishedStcks { get; set; }
                /// <summary>
                /// With default naming, the property name is the JSON key, so renaming it changes
                /// the output key.
                /// </summary>
                public long TardingAccTotCred { get; set; }
                public long OpngStckOfFinishedStcks { get; set; }
                public long Purchases { get; set; }
                public long DirectExpenses { get; set; }
                public long CarriageInward { get; set; }
                public long PowerAndFuel { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
                /// <summary>
                /// Each list entry pairs a free-text nature with an amount.
                /// </summary>
                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { get; set; }
                    public long Amount { get; set; }
                }
                /// <summary>
                /// Held as assigned; with entries of 1000 and 2500 it still holds whatever was set,
                /// not 3500.
                /// </summary>
                public long TotOthDirectExpenses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public Dutytaxpay1JSon DutyTaxPay { get; set; }
                public long GoodsCostPrdcdFrmMA { get; set; }
                public long GrossProfitFrmBusProf { get; set; }
                public long IntradayTradingTurnOver { get; set; }
                public long IntradayTradingIncome { get; set; }
            }
            /// <summary>
            /// With a null ExciseCustomsVAT, this object serializes as {}.
            /// </summary>
            public class Dutytaxpay1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// Each of the three sections is omitted when null, so an empty instance serializes as
            /// {}.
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
            /// GrossProfitTrnsfFrmTrdAcc and TotCreditsToPL are independent stored values; the code
            /// does not carry the trading account figure across.
            /// </summary>
            public class Creditstopl1JSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public Othincome1JSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }
            }
            /// <summary>
            /// TotOthIncome and MiscOthIncome are stored figures, not derived from the listed
            /// incomes or from OtherIncDtls.
            /// </summary>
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
                /// <summary>
                /// This OtherIncDtlsJson is a separate type from the ones nested in
                /// ItemsNotReclsfdPnLJSon and ItemsReclsfdPnLJSon. It shares its keys with the
                /// first and differs from the second, which uses NatureOfIncome and Amount.
                /// </summary>
                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }
                    public long OthersAmount { get; set; }
                }
                public long MiscOthIncome { get; set; }
                public long TotOthIncome { get; set; }
            }
            /// <summary>
            /// Both children are dropped when null.
            /// </summary>
            public class Debitstopl1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public Debitplacnt1JSon DebitPlAcnt { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public Taxprovappr1JSon TaxProvAppr { get; set; }
            }
            /// <summary>
            /// Long amounts are written even when zero, while each child object or list is dropped
            /// when null. A caller therefore controls presence only for the nested parts.
            /// </summary>
            public class Debitplacnt1JSon
            {
                public long Freight { get; set; }
                public long ConsumptionOfStores { get; set; }
                public long PowerFuel { get; set; }
                public long RentExpdr { get; set; }
                public long RepairsBldg { get; set; }
                public long RepairMach { get; set; }
                /// <summary>
                /// Typed Employeecomp1JSon, not EmployeeCompJSon, even though both have identical
                /// members.
                /// </summary>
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
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }
                public long OtherExpenses { get; set; }
                /// <summary>
                /// Refers to Baddebtdtls1JSon, whose nested list item types are declared inside
                /// that class.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public Baddebtdtls1JSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                /// <summary>
                /// PBIDTA and PBT are stored as given and are not computed from the expense lines.
                /// </summary>
                public long PBIDTA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public Interestexpdrtdtls1JSon InterestExpdrtDtls { get; set; }
                public long DepreciationAmort { get; set; }
                public long PBT { get; set; }

                /// <summary>
                /// Its members match Baddebtdtls1JSon.BadDebtAmtDtlsJson, but it is a distinct
                /// type. The BadDebtAmtDtls list resolves to the type nested in Baddebtdtls1JSon,
                /// not this one.
                /// </summary>
                public class BadDebtAmtDtlsJson
                {
                    /// <summary>
                    /// PAN has no ShouldSerialize method, so a null PAN is handled by the
                    /// serializer's null setting, while Aadhaar is omitted outright when null or
                    /// empty.
                    /// </summary>
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    /// <summary>
                    /// Drops Aadhaar from the output when it is null or empty.
                    /// </summary>
                    public bool ShouldSerializeAadhaar()
                    {
                        if (string.IsNullOrEmpty(Aadhaar)) return false;
                        else return true;
                    }
                    public long Amount { get; set; }
                }
            }
            /// <summary>
            /// Mirrors EmployeeCompJSon member for member; TotEmployeeComp is not summed.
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
                /// Omits the flag when it is null or empty, leaving AmtPaidToNonRes to be written
                /// on its own.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(AnyCompPaidToNonRes)) return false;
                    else return true;
                }
                public long AmtPaidToNonRes { get; set; }
            }
            /// <summary>
            /// TotInsurances is held as assigned.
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
            /// Total is not derived from NonResOtherCompany and Others.
            /// </summary>
            public class Commissionexpdrdtls1JSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Same three-amount shape as the commission details, with all three amounts always
            /// written.
            /// </summary>
            public class Royalitydtls1JSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Total is a stored value, not a computed one.
            /// </summary>
            public class Professionalconstdtls1JSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Same shape as RatesTaxesPaysJSon, and it serializes as {} when ExciseCustomsVAT is
            /// null.
            /// </summary>
            public class Ratestaxespays1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// C# looks up a simple type name in the enclosing class first, so both lists use the
            /// OthersPANNotAvlblDtlJson and BadDebtAmtDtlsJson nested here rather than same-named
            /// types elsewhere.
            /// </summary>
            public class Baddebtdtls1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }
                /// <summary>
                /// A null list is omitted; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }
                /// <summary>
                /// Nothing here sums the list. With two entries of 30000 and 20000, this still
                /// holds whatever was assigned.
                /// </summary>
                public long BadDebtAmtDtlsTotal { get; set; }
                public long OthersPANNotAvlblDtlTotal { get; set; }
                public long OthersAmtLt1Lakh { get; set; }
                /// <summary>
                /// Stored as given; no code ties it to the totals above it.
                /// </summary>
                public long BadDebt { get; set; }

                /// <summary>
                /// Carries a fuller address record than the same-named class under
                /// DebitPlAcntJSon.BadDebtDtlsJSon, and the two are unrelated types. Name,
                /// FlatDoorBlockNumber, TownCityDistrict, StateCode and CountryCode have no
                /// ShouldSerialize method, so they are always subject to ordinary serialization.
                /// </summary>
                public class OthersPANNotAvlblDtlJson
                {
                    public string Name { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    /// <summary>
                    /// Omits the building name when it is null or empty.
                    /// </summary>
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        if (string.IsNullOrEmpty(PremisesBuildingName)) return false;
                        else return true;
                    }
                    public string RoadStreetPostOffice { get; set; }
                    /// <summary>
                    /// Omits the road line when it is null or empty.
                    /// </summary>
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        if (string.IsNullOrEmpty(RoadStreetPostOffice)) return false;
                        else return true;
                    }
                    public string AreaLocality { get; set; }
                    /// <summary>
                    /// Omits the locality when it is null or empty.
                    /// </summary>
                    public bool ShouldSerializeAreaLocality()
                    {
                        if (string.IsNullOrEmpty(AreaLocality)) return false;
                        else return true;
                    }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// Omits ZipCode when it is null or empty, so an entry may carry ZipCode,
                    /// PinCode, both or neither.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                    public long PinCode { get; set; }

                    /// <summary>
                    /// Writes PinCode only when it is non-zero. For example, 110001 is written and
                    /// the default 0 is dropped.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode != 0)
                        {
                            return true;
                        }
                        else
                        {
                            return false;
                        }
                    }

                    /// <summary>
                    /// Always written, including 0, because it has no ShouldSerialize method.
                    /// </summary>
                    public long Amount { get; set; }
                }

                /// <summary>
                /// This is the type the BadDebtAmtDtls list above actually holds. Aadhaar is
                /// optional on output and PAN is not.
                /// </summary>
                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    /// <summary>
                    /// Returns false for null or empty, which removes the Aadhaar key.
                    /// </summary>
                    public bool ShouldSerializeAadhaar()
                    {
                        if (string.IsNullOrEmpty(Aadhaar)) return false;
                        else return true;
                    }
                    public long Amount { get; set; }
                }
            }
            /// <summary>
            /// As with InterestExpdrtDtlsJSon, the summary field is InterestExpdr, and it is not
            /// computed.
            /// </summary>
            public class Interestexpdrtdtls1JSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long InterestExpdr { get; set; }
            }
            /// <summary>
            /// Profit and balance figures are stored independently; AmtAvlAppr is not derived from
            /// ProfitAfterTax and BalBFPrevYr here.
            /// </summary>
            public class Taxprovappr1JSon
            {
                public long ProvForCurrTax { get; set; }
                public long ProvDefTax { get; set; }
                public long ProfitAfterTax { get; set; }
                public long BalBFPrevYr { get; set; }
                public long AmtAvlAppr { get; set; }
                /// <summary>
                /// Dropped from the output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public Appropriations1JSon Appropriations { get; set; }
                public long PartnerAccBalTrf { get; set; }
            }
            /// <summary>
            /// Same members as AppropriationsJSon, but a separate type.
            /// </summary>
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
            /// TotalComprIncome is stored as given and is not derived from the TotalNotPnL and
            /// TotalPnL of the two children.
            /// </summary>
            public class OtherComprnsvIncJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public ItemsNotReclsfdPnLJSon ItemsNotReclsfdPnL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public ItemsReclsfdPnLJSon ItemsReclsfdPnL { get; set; }
                public long TotalComprIncome { get; set; }
            }
            /// <summary>
            /// OthersTotal and TotalNotPnL are stored values; neither is summed from the fields or
            /// the list.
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
                public long TotalNotPnL { get; set; }
                /// <summary>
                /// Resolves to the OtherIncDtlsJson nested in this class, whose keys are OthersDesc
                /// and OthersAmount.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }

                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }
                    public long OthersAmount { get; set; }
                }

            }
            /// <summary>
            /// The OtherIncDtls list here resolves to this class's own nested type, so its entries
            /// use NatureOfIncome and Amount keys.
            /// </summary>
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
                /// Shares a name with two other nested classes but differs in its member names, so
                /// the JSON entries differ too.
                /// </summary>
                public class OtherIncDtlsJson
                {
                    public string NatureOfIncome { get; set; }
                    public long Amount { get; set; }
                }
            }

            /// <summary>
            /// Of the nine child objects, only MethodOfValClgStk carries NullValueHandling.Ignore.
            /// A null in any of the other eight is handled by the serializer's null setting.
            /// </summary>
            public class PARTA_OIJSon
            {
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                public long DecProOrIncLossUs145_2 { get; set; }
                /// <summary>
                /// Dropped when null, unlike the child objects that follow.
                /// </summary>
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
                /// <summary>
                /// DeemedProfUs33ABs and DeemedProfUs33AB are separate properties with separate
                /// keys, so assigning to the wrong one puts the amount under a different key.
                /// </summary>
                public long DeemedProfUs33ABs { get; set; }
                public long DeemedProfUs33AB { get; set; }
                public long DeemedProfUs33ABA { get; set; }
                public long DeemedProfUs33AC { get; set; }
                public long ProfTaxAmtUs41 { get; set; }
                public long PriorAmtIncCrDrPL { get; set; }
                public long AmountOfExpDisAllwUs14A { get; set; }
                /// <summary>
                /// A string flag with no ShouldSerialize method, unlike the optional strings
                /// elsewhere, so an empty value is still written.
                /// </summary>
                public string ScheduleTPSAFlg { get; set; }
            }
            /// <summary>
            /// ValRawMaterial and ValFinishedGoods are free strings; nothing here restricts them to
            /// a fixed set of values.
            /// </summary>
            public class MethodOfValClgStkJSon
            {
                public string ValRawMaterial { get; set; }
                public string ValFinishedGoods { get; set; }
                public string ChngStockValMetFlg { get; set; }
                public long EffectOnPL { get; set; }
                public long DecProOrIncLossUs145_A { get; set; }
            }
            public partial class NoCredToPLAmtJSon
            {
                /// <summary>
                /// Two amounts that are always written, even when they are 0.
                /// </summary>
                public long Section28Items { get; set; }
                public long ProformaCreditsDue { get; set; }
            }
        }
    }
}

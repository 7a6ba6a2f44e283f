/*
 * Declares the data shapes for the profit-and-loss side of the return: debit heads, employee pay,
 * insurance, commission, royalty, professional fees, interest, tax provisions and appropriations,
 * a manufacturing account, a trading account and other comprehensive income. The classes only hold
 * values; nothing here computes or checks a total, so every Total, Tot or sum field must be set by
 * the filling code to agree with its parts. Json.NET decides what is written: a nested object or
 * list marked NullValueHandling.Ignore is left out while null, and each ShouldSerialize method
 * drops its property when the text is null or empty, or, for PinCode, when it is 0. Plain long
 * fields carry no such rule, so under default serializer settings they are written even when 0.
 * Several shapes are declared twice under different class names, such as EmployeeCompJSon and
 * Employeecomp1JSon; they are separate types, so an edit to one must be copied to the other for
 * their JSON to stay alike.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_25MainJson
    {
        /// <summary>Income Tax Return Form 6 main data structure as per department JSON</summary>
        public partial class ITRJSon
        {
            /// <summary>Debits to Profit and Loss Account</summary>
            public partial class DebitPlAcntJSon
            {
                /// <summary>
                /// One itemised expense line, free text for its nature plus a whole-number Amount;
                /// Amount is a long, so it is written even when 0.
                /// </summary>
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }

                /// <summary>
                /// Bad-debt breakdown in two lists, one keyed by PAN and Aadhaar and one keyed by
                /// name and address, each with its own total, plus OthersAmtLt1Lakh and an overall
                /// BadDebt figure. The totals are plain properties with no link to the lists.
                /// </summary>
                public class BadDebtDtlsJSon
                {
                    /// <summary>
                    /// One party entry keyed by PAN, with an optional Aadhaar and the amount. PAN
                    /// has no ShouldSerialize rule, so under Json.NET's default settings a null PAN
                    /// is still written as null.
                    /// </summary>
                    public class BadDebtAmtDtlsJson
                    {
                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by its name and calls it before writing
                        /// Aadhaar; returning false drops the key entirely, so a null or empty
                        /// Aadhaar leaves no Aadhaar key, while a single space is not empty and is
                        /// written. It has no effect when reading JSON.
                        /// </summary>
                        public bool ShouldSerializeAadhaar()
                        {
                            if (String.IsNullOrEmpty(Aadhaar))
                                return false;
                            return true;
                        }
                        public long Amount { get; set; }
                    }

                    /// <summary>
                    /// Entry for a party identified by name and postal address. Name,
                    /// FlatDoorBlockNumber, TownCityDistrict, StateCode and CountryCode have no
                    /// ShouldSerialize rule and are always emitted, null included under default
                    /// settings, while the remaining address parts are dropped when blank.
                    /// </summary>
                    public class OthersPANNotAvlblDtlJson
                    {
                        public string Name { get; set; }
                        public string FlatDoorBlockNumber { get; set; }
                        public string PremisesBuildingName { get; set; }
                        /// <summary>
                        /// Drops PremisesBuildingName when null or empty, so an address without a
                        /// building name yields no key rather than an empty value.
                        /// </summary>
                        public bool ShouldSerializePremisesBuildingName()
                        {
                            if (String.IsNullOrEmpty(PremisesBuildingName))
                                return false;
                            return true;
                        }
                        public string RoadStreetPostOffice { get; set; }
                        /// <summary>
                        /// Same rule for RoadStreetPostOffice: omitted when null or empty.
                        /// </summary>
                        public bool ShouldSerializeRoadStreetPostOffice()
                        {
                            if (String.IsNullOrEmpty(RoadStreetPostOffice))
                                return false;
                            return true;
                        }
                        public string AreaLocality { get; set; }
                        /// <summary>
                        /// AreaLocality is likewise left out when null or empty.
                        /// </summary>
                        public bool ShouldSerializeAreaLocality()
                        {
                            if (String.IsNullOrEmpty(AreaLocality))
                                return false;
                            return true;
                        }
                        public string TownCityDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// ZipCode is text and is judged by emptiness, whereas PinCode below is a
                        /// number and is judged by zero; an entry with neither set carries neither
                        /// key.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (String.IsNullOrEmpty(ZipCode))
                                return false;
                            return true;
                        }
                        public long PinCode { get; set; }
                        /// <summary>
                        /// A long cannot be null, so 0 serves as unset here: PinCode 0 omits the
                        /// key, while 123456 is written as a number. A genuine value of 0 can
                        /// therefore never be emitted.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode == 0)
                                return false;
                            return true;
                        }
                        public long Amount { get; set; }
                    }

                    /// <summary>
                    /// Left out while the list is null; an empty list is not null and is written as
                    /// [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }
                    /// <summary>
                    /// Stored as given; no code here sums BadDebtAmtDtls, so with entries of 5000
                    /// and 3000 the caller must set 8000 itself.
                    /// </summary>
                    public long BadDebtAmtDtlsTotal { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }
                    /// <summary>
                    /// Like the total above, this is not derived from OthersPANNotAvlblDtl and must
                    /// be kept in step by the caller.
                    /// </summary>
                    public long OthersPANNotAvlblDtlTotal { get; set; }
                    public long OthersAmtLt1Lakh { get; set; }
                    /// <summary>
                    /// Overall bad-debt figure, set by the caller and not computed from the
                    /// sub-totals or OthersAmtLt1Lakh.
                    /// </summary>
                    public long BadDebt { get; set; }
                }

                /// <summary>
                /// The whole bad-debt block is omitted while null, so a return with no bad debts
                /// can leave it unset instead of writing a block of zeros.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BadDebtDtlsJSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                /// <summary>
                /// PBIDTA and PBT are stored figures; nothing here derives them from the other
                /// debits, so they stay 0 unless set.
                /// </summary>
                public long PBIDTA { get; set; }

                /// <summary>
                /// Uses the InterestExpdrtDtlsJSon shape declared further down in ITRJSon, not
                /// Interestexpdrtdtls1JSon, though both carry the same three fields.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InterestExpdrtDtlsJSon InterestExpdrtDtls { get; set; }
                public long DepreciationAmort { get; set; }
                public long PBT { get; set; }
            }

            /// <summary>Employee Compensation Table</summary>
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
                /// Held apart from the ten heads above and never summed here: with 100000 in
                /// SalsWages and 20000 in Bonus and nothing else, the caller must set 120000
                /// itself.
                /// </summary>
                public long TotEmployeeComp { get; set; }

                /// <summary>
                /// Kept as free text and written only when non-empty; no value is checked here.
                /// </summary>
                public string AnyCompPaidToNonRes { get; set; }
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (String.IsNullOrEmpty(AnyCompPaidToNonRes))
                        return false;
                    return true;
                }
                /// <summary>
                /// Has no ShouldSerialize rule, so it is written even when AnyCompPaidToNonRes is
                /// omitted, as 0 if unset.
                /// </summary>
                public long AmtPaidToNonRes { get; set; }
            }

            /// <summary>Insurances</summary>
            public class InsurancesJSon
            {
                public long MedInsur { get; set; }
                public long LifeInsur { get; set; }
                public long KeyManInsur { get; set; }
                public long OthInsur { get; set; }
                /// <summary>
                /// Stored total, not computed from the four insurance heads.
                /// </summary>
                public long TotInsurances { get; set; }
            }

            /// <summary>Commission Expenditure Table</summary>
            public class CommissionExpdrDtlsJSo
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                /// <summary>
                /// Total is not derived from the two fields above; NonResOtherCompany 4000 and
                /// Others 6000 need Total set to 10000 explicitly.
                /// </summary>
                public long Total { get; set; }
            }

            /// <summary>Royalty Details Table</summary>
            public class RoyalityDtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                /// <summary>
                /// Same rule as the commission table: Total is set by the caller.
                /// </summary>
                public long Total { get; set; }
            }

            /// <summary>Professional / Consultancy Expenditure Table</summary>
            public class ProfessionalConstDtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                /// <summary>
                /// Total is again a stored figure, not a sum made here.
                /// </summary>
                public long Total { get; set; }
            }

            /// <summary>Rates, Taxes Paid Details</summary>
            public class RatesTaxesPaysJSon
            {
                /// <summary>
                /// Omitted while null; the same ExciseCustomsVATWithCess type is also used by
                /// Ratestaxespays1JSon, so a change to it affects both.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }
            }

            /// <summary>Interest / Other Bank Charges Expenditure Table</summary>
            public class InterestExpdrtDtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                /// <summary>
                /// InterestExpdr is stored as given, not summed from NonResOtherCompany and Others.
                /// </summary>
                public long InterestExpdr { get; set; }
            }

            /// <summary>Tax Provision And Appropriations</summary>
            public class TaxProvApprJSon
            {
                public long ProvForCurrTax { get; set; }
                public long ProvDefTax { get; set; }
                /// <summary>
                /// ProfitAfterTax and AmtAvlAppr are stored values; no arithmetic links them to the
                /// provisions or the balance brought forward.
                /// </summary>
                public long ProfitAfterTax { get; set; }
                public long BalBFPrevYr { get; set; }
                public long AmtAvlAppr { get; set; }

                /// <summary>
                /// Appropriations block omitted while null; when present, its total is not compared
                /// with AmtAvlAppr here.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AppropriationsJSon Appropriations { get; set; }
                public long PartnerAccBalTrf { get; set; }
            }

            /// <summary>
            /// Split of the amount available for appropriation into five heads; TotAppropriations
            /// is stored, not computed from them.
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

            /// <summary>Manufacturing Account (Ind AS)</summary>
            public class ManufacturingAccountIndASJSon
            {
                /// <summary>
                /// Unlike most nested objects here, OpeningInventory carries no NullValueHandling
                /// attribute, so a null value is written as null under default settings rather than
                /// left out; ClosingStock below behaves the same way.
                /// </summary>
                public Openinginventory1JSon OpeningInventory { get; set; }

                public Closingstock1JSon ClosingStock { get; set; }
                /// <summary>
                /// Stored result; not computed from the opening inventory or closing stock blocks.
                /// </summary>
                public long CostOfGoodsPrdcd { get; set; }
            }

            /// <summary>
            /// Opening stock together with production costs and factory overheads.
            /// OpngInvntryTotal, TotalFactoryOverheads and TotalDebtsManfctrngAcc are plain stored
            /// sums the caller must keep consistent with the heads around them.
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
            /// ClsngStckTotal is not computed from the two parts; 7000 raw material and 3000 work
            /// in progress call for 10000 set by the caller.
            /// </summary>
            public class Closingstock1JSon
            {
                public long ClsngStckRawMaterial { get; set; }
                public long ClsngStckWrkInPrgrs { get; set; }
                public long ClsngStckTotal { get; set; }
            }

            /// <summary>Trading Account (Ind AS)</summary>
            public class TradingAccountIndASJSon
            {
                /// <summary>
                /// One named extra revenue line; its amounts feed no total automatically.
                /// </summary>
                public class OtherOperatingRevenueDtlsJson
                {
                    public string OperatingRevenueName { get; set; }
                    public long OperatingRevenueAmt { get; set; }
                }

                /// <summary>
                /// One named extra direct expense; the list it sits in is summed nowhere in this
                /// class.
                /// </summary>
                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { get; set; }
                    public long Amount { get; set; }
                }

                public long SaleOfGoods { get; set; }
                public long SaleOfServices { get; set; }

                /// <summary>
                /// Written only when not null; an empty list still appears as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
                public long OperatingRevenueTotal { get; set; }
                /// <summary>
                /// OperatingRevenueTotal and SalesGrossReceiptsTotal are stored figures the caller
                /// fills in.
                /// </summary>
                public long SalesGrossReceiptsTotal { get; set; }
                public long GrossRcptFromProfession { get; set; }

                /// <summary>
                /// Uses ExciseCustomsVATJson, a different type from the one under
                /// RatesTaxesPaysJSon and the one under DutyTaxPay, so edits to one do not carry
                /// over to the others.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                public long TotRevenueFrmOperations { get; set; }
                public long ClsngStckOfFinishedStcks { get; set; }
                /// <summary>
                /// Under Json.NET's default resolver each property name is the JSON key, so
                /// renaming this or any other property here changes the key it maps to unless a
                /// JsonProperty name is added.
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
                /// Not summed from OtherDirectExpenses; the caller keeps the two in step.
                /// </summary>
                public long TotOthDirectExpenses { get; set; }

                /// <summary>
                /// DutyTaxPay is omitted while null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Dutytaxpay1JSon DutyTaxPay { get; set; }

                /// <summary>
                /// No link is made here to ManufacturingAccountIndASJSon.CostOfGoodsPrdcd; if the
                /// two should agree, the caller copies the figure across.
                /// </summary>
                public long GoodsCostPrdcdFrmMA { get; set; }
                public long GrossProfitFrmBusProf { get; set; }

                public long IntradayTradingTurnOver { get; set; }
                public long IntradayTradingIncome { get; set; }
            }

            /// <summary>
            /// Wrapper whose single block is omitted while null, so a non-null wrapper with no
            /// block set serialises as an empty object.
            /// </summary>
            public class Dutytaxpay1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
            }

            /// <summary>PART A - P&L Account (Ind AS)</summary>
            public class PARTA_PLIndASJSon
            {
                /// <summary>
                /// Each of the three sections is left out while null, so a P&amp;L with only some
                /// sections set can still be serialised.
                /// </summary>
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
                /// <summary>
                /// Stored total, not computed from GrossProfitTrnsfFrmTrdAcc and OthIncome.
                /// </summary>
                public long TotCreditsToPL { get; set; }
            }

            public class Othincome1JSon
            {
                /// <summary>
                /// One described income line with its amount, used by the OtherIncDtls list below.
                /// </summary>
                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }
                    public long OthersAmount { get; set; }
                }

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

                /// <summary>
                /// Omitted while null; MiscOthIncome and TotOthIncome after it are stored apart
                /// from the list and not summed from it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                public long MiscOthIncome { get; set; }
                public long TotOthIncome { get; set; }
            }

            /// <summary>
            /// Two optional blocks, each omitted while null.
            /// </summary>
            public class Debitstopl1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Debitplacnt1JSon DebitPlAcnt { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Taxprovappr1JSon TaxProvAppr { get; set; }
            }

            /// <summary>
            /// Debit heads of the Ind AS P&amp;L: many flat long amounts plus nested blocks for
            /// pay, insurance, commission, royalty, professional fees, rates and taxes, bad debts
            /// and interest, each nested block left out while null.
            /// </summary>
            public class Debitplacnt1JSon
            {
                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    public bool ShouldSerializeAadhaar()
                    {
                        if (String.IsNullOrEmpty(Aadhaar))
                            return false;
                        return true;
                    }
                    public long Amount { get; set; }
                }

                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }

                public long Freight { get; set; }
                public long ConsumptionOfStores { get; set; }
                public long PowerFuel { get; set; }
                public long RentExpdr { get; set; }
                public long RepairsBldg { get; set; }
                public long RepairMach { get; set; }

                /// <summary>
                /// EmployeeComp is omitted while null; its type mirrors EmployeeCompJSon but is a
                /// separate class.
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

                /// <summary>
                /// Refers to the OtherExpensesDtlsJson declared inside Debitplacnt1JSon;
                /// OtherExpenses after it is stored separately and not summed from the list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                public long OtherExpenses { get; set; }

                /// <summary>
                /// Uses Baddebtdtls1JSon, not BadDebtDtlsJSon; the two hold the same members but
                /// are distinct types.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Baddebtdtls1JSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                /// <summary>
                /// Stored figure, not derived from the debit heads above; PBT below is treated
                /// likewise.
                /// </summary>
                public long PBIDTA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Interestexpdrtdtls1JSon InterestExpdrtDtls { get; set; }
                public long DepreciationAmort { get; set; }
                public long PBT { get; set; }
            }

            /// <summary>
            /// Same members and ShouldSerialize rule as EmployeeCompJSon, kept as its own type.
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
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (String.IsNullOrEmpty(AnyCompPaidToNonRes))
                        return false;
                    return true;
                }
                public long AmtPaidToNonRes { get; set; }
            }

            /// <summary>
            /// Mirrors InsurancesJSon; TotInsurances is stored, not summed.
            /// </summary>
            public class Insurances1JSon
            {
                public long MedInsur { get; set; }
                public long LifeInsur { get; set; }
                public long KeyManInsur { get; set; }
                public long OthInsur { get; set; }
                public long TotInsurances { get; set; }
            }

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
            /// Shares ExciseCustomsVATWithCess with RatesTaxesPaysJSon; the block is omitted while
            /// null.
            /// </summary>
            public class Ratestaxespays1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Inside this class the names BadDebtAmtDtlsJson and OthersPANNotAvlblDtlJson resolve
            /// to the nested types declared here, so the lists below use these and not the
            /// look-alikes in BadDebtDtlsJSon or Debitplacnt1JSon.
            /// </summary>
            public class Baddebtdtls1JSon
            {
                public class OthersPANNotAvlblDtlJson
                {
                    public string Name { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    public bool ShouldSerializePremisesBuildingName()
                    {
                        if (String.IsNullOrEmpty(PremisesBuildingName))
                            return false;
                        return true;
                    }
                    public string RoadStreetPostOffice { get; set; }
                    public bool ShouldSerializeRoadStreetPostOffice()
                    {
                        if (String.IsNullOrEmpty(RoadStreetPostOffice))
                            return false;
                        return true;
                    }
                    public string AreaLocality { get; set; }
                    public bool ShouldSerializeAreaLocality()
                    {
                        if (String.IsNullOrEmpty(AreaLocality))
                            return false;
                        return true;
                    }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode))
                            return false;
                        return true;
                    }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// As in the other address entry, PinCode 0 means unset and is left out.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode == 0)
                            return false;
                        return true;
                    }
                    public long Amount { get; set; }
                }

                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    public bool ShouldSerializeAadhaar()
                    {
                        if (String.IsNullOrEmpty(Aadhaar))
                            return false;
                        return true;
                    }
                    public long Amount { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }
                /// <summary>
                /// Both totals are stored as given and must match their lists by the caller's own
                /// arithmetic.
                /// </summary>
                public long BadDebtAmtDtlsTotal { get; set; }
                public long OthersPANNotAvlblDtlTotal { get; set; }
                public long OthersAmtLt1Lakh { get; set; }
                public long BadDebt { get; set; }
            }

            public class Interestexpdrtdtls1JSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                /// <summary>
                /// InterestExpdr is a stored figure, not a sum of the two fields above.
                /// </summary>
                public long InterestExpdr { get; set; }
            }

            public class Taxprovappr1JSon
            {
                public long ProvForCurrTax { get; set; }
                public long ProvDefTax { get; set; }
                public long ProfitAfterTax { get; set; }
                public long BalBFPrevYr { get; set; }
                /// <summary>
                /// Stored, like the other figures here; Appropriations below is omitted while null.
                /// </summary>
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
                /// <summary>
                /// Stored total of the five appropriation heads; nothing here adds them.
                /// </summary>
                public long TotAppropriations { get; set; }
            }

            /// <summary> Other Comprehensive Income</summary>
            public class OtherComprnsvIncJSon
            {
                /// <summary>
                /// Either reclassification block may be left null and is then omitted from the
                /// output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ItemsNotReclsfdPnLJSon ItemsNotReclsfdPnL { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ItemsReclsfdPnLJSon ItemsReclsfdPnL { get; set; }
                /// <summary>
                /// Stored figure, not computed from the two blocks above.
                /// </summary>
                public long TotalComprIncome { get; set; }
            }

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
                /// OthersTotal is not summed from the OtherIncDtls list below; the caller keeps
                /// them in agreement.
                /// </summary>
                public long OthersTotal { get; set; }
                public long IncomeTaxNotPnL { get; set; }
                /// <summary>
                /// Stored total; IncomeTaxNotPnL and the other heads are not combined into it here.
                /// </summary>
                public long TotalNotPnL { get; set; }

                /// <summary>
                /// Declared last, so under default settings this list follows the totals in the
                /// output, and it is omitted while null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
            }

            public partial class ItemsReclsfdPnLJSon
            {
                /// <summary>
                /// Each of these four amounts is a plain long, written as is, 0 included under
                /// default settings.
                /// </summary>
                public long ExchangeDiff { get; set; }
                public long DebtsOCI { get; set; }
                public long EffecPortionGainnLoss { get; set; }
                public long ShareOCI { get; set; }
            }
        }
    }
}

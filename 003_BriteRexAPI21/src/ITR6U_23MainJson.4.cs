/*
 * Declares the nested data shapes that Newtonsoft.Json writes and reads for the profit and loss,
 * trading, manufacturing and other comprehensive income parts of ITRJSon, and for the start of
 * PARTA_OIJSon. PARTA_PLIndASJSon is the root of one tree: CreditsToPL leads to OthIncome,
 * DebitsToPL leads to DebitPlAcnt and TaxProvAppr, and OtherComprnsvInc leads to the two item
 * groups. The classes hold no behaviour besides conditional-serialization hooks. Json.NET calls
 * each ShouldSerializeX method to drop blank strings and a zero PinCode. Nested objects and lists
 * marked NullValueHandling.Ignore are left out when null. Every other Int64 is written even when
 * it is 0, and every total is stored as assigned rather than summed from its parts.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using System.Security.Cryptography;
using System.Dynamic;


namespace BriteRex.API21
{
    public partial class ITR6U_23MainJson
    {

        public partial class ITRJSon
        {
            #region Inner Class for Part A_PL _Start
            public partial class DebitPlAcntJSon
            {
                #region
                public partial class BadDebtDtlsJSon
                {
                    #region
                    public partial class BadDebtAmtDtlsJson
                    {
                        /// <summary>
                        /// Json.NET calls ShouldSerializeAadhaar before writing the Aadhaar
                        /// property and omits the key when it returns false. So null or "" produce
                        /// no Aadhaar key, while a string of one space is still written. Amount has
                        /// no such hook and always appears, as 0 when unset.
                        /// </summary>
                        public bool ShouldSerializeAadhaar() { if (string.IsNullOrEmpty(Aadhaar)) return false; else return true; }
                        public Int64 Amount { get; set; }
                    }
                    #endregion

                    #region
                    /// <summary>
                    /// One entry described by name and address fields, with no PAN field of its
                    /// own. Only the optional address parts and the pin code can be left out of the
                    /// JSON; every other property is written on each instance.
                    /// </summary>
                    public class OthersPANNotAvlblDtlJson
                    {
                        /// <summary>
                        /// Name, FlatDoorBlockNumber, TownCityDistrict, StateCode and CountryCode
                        /// have no ShouldSerialize hook. If unset, they are written as null unless
                        /// the serializer settings ignore nulls.
                        /// </summary>
                        public string Name { get; set; }
                        public string FlatDoorBlockNumber { get; set; }
                        public string PremisesBuildingName { get; set; }
                        /// <summary>
                        /// A null or empty PremisesBuildingName drops the key entirely instead of
                        /// emitting an empty string.
                        /// </summary>
                        public bool ShouldSerializePremisesBuildingName() { if (string.IsNullOrEmpty(PremisesBuildingName)) return false; else return true; }
                        public string RoadStreetPostOffice { get; set; }
                        /// <summary>
                        /// Same rule as the building name: the key is omitted for null or "".
                        /// </summary>
                        public bool ShouldSerializeRoadStreetPostOffice() { if (string.IsNullOrEmpty(RoadStreetPostOffice)) return false; else return true; }
                        public string AreaLocality { get; set; }
                        /// <summary>
                        /// AreaLocality is optional in the output in the same way; whitespace-only
                        /// text still counts as present.
                        /// </summary>
                        public bool ShouldSerializeAreaLocality() { if (string.IsNullOrEmpty(AreaLocality)) return false; else return true; }

                        public string TownCityDistrict { get; set; }

                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// ZipCode and PinCode are checked independently, so one instance can emit
                        /// both, either or neither.
                        /// </summary>
                        public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                        public Int64 PinCode { get; set; }
                        /// <summary>
                        /// Zero is the Int64 default, so an unset PinCode counts as absent. Any
                        /// non-zero value, even a negative one, is written. For example, 123456 is
                        /// emitted as a bare number without quotes.
                        /// </summary>
                        public bool ShouldSerializePinCode() { if (PinCode != 0) return true; else return false; }
                        /// <summary>
                        /// Amount has no hook and is written on every entry, 0 included.
                        /// </summary>
                        public Int64 Amount { get; set; }
                    }
                    #endregion
                }

                #endregion
            }

            /// <summary>
            /// Every Int64 here is written on each serialization, zeros included. TotEmployeeComp
            /// is stored exactly as assigned; nothing in the class adds up the ten parts above it.
            /// </summary>
            public class EmployeeCompJSon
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
                /// A string flag rather than a bool: null or "" drops the key, and any other text
                /// is written verbatim.
                /// </summary>
                public string AnyCompPaidToNonRes { get; set; }
                public bool ShouldSerializeAnyCompPaidToNonRes() { if (string.IsNullOrEmpty(AnyCompPaidToNonRes)) return false; else return true; }
                /// <summary>
                /// AmtPaidToNonRes is always written, so the output can carry an amount while the
                /// AnyCompPaidToNonRes key is absent.
                /// </summary>
                public Int64 AmtPaidToNonRes { get; set; }
            }

            /// <summary>
            /// TotInsurances is not derived from the four parts. With MedInsur 10 and LifeInsur 5,
            /// the total stays 0 unless the caller sets it to 15.
            /// </summary>
            public class InsurancesJSon
            {
                public Int64 MedInsur { get; set; }
                public Int64 LifeInsur { get; set; }
                public Int64 KeyManInsur { get; set; }
                public Int64 OthInsur { get; set; }
                public Int64 TotInsurances { get; set; }
            }

            /// <summary>
            /// All three values are always written. Total is not computed: with NonResOtherCompany
            /// 100 and Others 50, Total is 150 only if the caller assigns it.
            /// </summary>
            public class CommissionExpdrDtlsJSo
            {
                public Int64 NonResOtherCompany { get; set; }
                public Int64 Others { get; set; }
                public Int64 Total { get; set; }

            }

            /// <summary>
            /// Same three-field shape as the commission details. Property names double as JSON
            /// keys, so RoyalityDtls fields are emitted exactly as spelled.
            /// </summary>
            public class RoyalityDtlsJSon
            {
                public Int64 NonResOtherCompany { get; set; }
                public Int64 Others { get; set; }
                public Int64 Total { get; set; }

            }

            /// <summary>
            /// Another NonResOtherCompany/Others/Total triple; Total is again stored, not summed.
            /// </summary>
            public class ProfessionalConstDtlsJSon
            {
                public Int64 NonResOtherCompany { get; set; }
                public Int64 Others { get; set; }
                public Int64 Total { get; set; }

            }

            /// <summary>
            /// Its only member is dropped when null, so an instance with no ExciseCustomsVAT
            /// serializes as an empty object {} rather than being left out.
            /// </summary>
            public class RatesTaxesPaysJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }       
            }

            /// <summary>
            /// Here the total is named InterestExpdr instead of Total; like the other triples it is
            /// not derived from the two parts.
            /// </summary>
            public class InterestExpdrtDtlsJSon
            {
                public Int64 NonResOtherCompany { get; set; }
                public Int64 Others { get; set; }
                public Int64 InterestExpdr { get; set; }

            }

            /// <summary>
            /// Appropriations disappears from the output when null. The five figures before it and
            /// PartnerAccBalTrf are always written, and none is calculated from another.
            /// </summary>
            public class TaxProvApprJSon
            {
                public Int64 ProvForCurrTax { get; set; }
                public Int64 ProvDefTax { get; set; }
                public Int64 ProfitAfterTax { get; set; }
                public Int64 BalBFPrevYr { get; set; }
                public Int64 AmtAvlAppr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AppropriationsJSon Appropriations { get; set; }

                public Int64 PartnerAccBalTrf { get; set; }
            }
            /// <summary>
            /// TotAppropriations is stored as given; the class does not add TrfToReserves through
            /// AnyOtherAppr.
            /// </summary>
            public class AppropriationsJSon
            {
                public Int64 TrfToReserves { get; set; }
                public Int64 ProposedDividend { get; set; }
                public Int64 TaxOnDividend { get; set; }
                public Int64 AppropriationsCSR { get; set; }
                public Int64 AnyOtherAppr { get; set; }
                public Int64 TotAppropriations { get; set; }


            }

            /// <summary>
            /// OpeningInventory and ClosingStock carry no NullValueHandling attribute. Under
            /// default settings a null one is written as null instead of being dropped, unlike most
            /// nested objects in this file.
            /// </summary>
            public class ManufacturingAccountIndASJSon
            {
                public Openinginventory1JSon OpeningInventory { get; set; }
                public Closingstock1JSon ClosingStock { get; set; }
                public Int64 CostOfGoodsPrdcd { get; set; }

            }

            /// <summary>
            /// Mixes opening stock figures with purchase, direct-cost and factory-overhead lines.
            /// OpngInvntryTotal, TotalFactoryOverheads and TotalDebtsManfctrngAcc are stored
            /// values, not sums.
            /// </summary>
            public class Openinginventory1JSon
            {
                public Int64 OpngStckRawMat { get; set; }
                public Int64 OpngStckWrkinPrgrs { get; set; }
                public Int64 OpngInvntryTotal { get; set; }
                public Int64 Purchases { get; set; }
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
                public Int64 TotalFactoryOverheads { get; set; }
                public Int64 TotalDebtsManfctrngAcc { get; set; }
            }
            /// <summary>
            /// ClsngStckTotal is independent of the raw-material and work-in-progress figures; the
            /// caller keeps them consistent.
            /// </summary>
            public class Closingstock1JSon
            {
                public Int64 ClsngStckRawMaterial { get; set; }
                public Int64 ClsngStckWrkInPrgrs { get; set; }
                public Int64 ClsngStckTotal { get; set; }
            }

            /// <summary>
            /// Every Int64 here is written even when zero. Only the two lists and the two nested
            /// excise objects can be omitted, and only when null.
            /// </summary>
            public class TradingAccountIndASJSon
            {
                public Int64 SaleOfGoods { get; set; }
                public Int64 SaleOfServices { get; set; }
                /// <summary>
                /// A null list drops the key, but an empty list is still written as [], so callers
                /// choose between the two cases.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
                /// <summary>
                /// Item type for the list above. OperatingRevenueName has no hook and is written as
                /// null when unset.
                /// </summary>
                public class OtherOperatingRevenueDtlsJson
                {
                    public string OperatingRevenueName { get; set; }
                    public Int64 OperatingRevenueAmt { get; set; }
                }
                public Int64 OperatingRevenueTotal { get; set; }
                public Int64 SalesGrossReceiptsTotal { get; set; }
                public Int64 GrossRcptFromProfession { get; set; }
                /// <summary>
                /// ExciseCustomsVATJson is a different type from those used under DutyTaxPay and
                /// RatesTaxesPays. All three are emitted under the same key, ExciseCustomsVAT.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                public Int64 TotRevenueFrmOperations { get; set; }
                public Int64 ClsngStckOfFinishedStcks { get; set; }
                /// <summary>
                /// Property names become JSON keys verbatim, so renaming TardingAccTotCred or any
                /// neighbour changes the emitted document.
                /// </summary>
                public Int64 TardingAccTotCred { get; set; }
                public Int64 OpngStckOfFinishedStcks { get; set; }
                public Int64 Purchases { get; set; }
                public Int64 DirectExpenses { get; set; }
                public Int64 CarriageInward { get; set; }
                public Int64 PowerAndFuel { get; set; }
                /// <summary>
                /// The list and TotOthDirectExpenses are kept separately; nothing here sums the
                /// list into that total.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { get; set; }
                    public Int64 Amount { get; set; }
                }
                public Int64 TotOthDirectExpenses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Dutytaxpay1JSon DutyTaxPay { get; set; }
                public Int64 GoodsCostPrdcdFrmMA { get; set; }
                public Int64 GrossProfitFrmBusProf { get; set; }
                public Int64 IntradayTradingTurnOver { get; set; }
                public Int64 IntradayTradingIncome { get; set; }
            }

            /// <summary>
            /// Wraps one optional excise object; when it is null the wrapper serializes as {}.
            /// </summary>
            public class Dutytaxpay1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Root of the profit and loss tree. Each of the three branches is left out when null,
            /// so an instance with none set serializes as {}.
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
            /// TotCreditsToPL is stored as assigned rather than computed from the gross profit and
            /// OthIncome.
            /// </summary>
            public class Creditstopl1JSon
            {
                public Int64 GrossProfitTrnsfFrmTrdAcc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Othincome1JSon OthIncome { get; set; }
                public Int64 TotCreditsToPL { get; set; }
            }
            /// <summary>
            /// Declares its own nested OtherIncDtlsJson with keys OthersDesc and OthersAmount. The
            /// OthIncome list below binds to this nested type, not to same-named classes elsewhere
            /// in the file.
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }
                    public Int64 OthersAmount { get; set; }
                }
                /// <summary>
                /// MiscOthIncome and TotOthIncome are plain stored figures, independent of the
                /// OtherIncDtls list.
                /// </summary>
                public Int64 MiscOthIncome { get; set; }
                public Int64 TotOthIncome { get; set; }
            }

            /// <summary>
            /// Splits the debit side into two optional nested objects; both are dropped when null.
            /// </summary>
            public class Debitstopl1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Debitplacnt1JSon DebitPlAcnt { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Taxprovappr1JSon TaxProvAppr { get; set; }
            }
            /// <summary>
            /// Its nested members use the variants whose names end in 1, such as Employeecomp1JSon
            /// and Baddebtdtls1JSon, declared after this class. Nested objects and lists are
            /// omitted when null, while every Int64 is always written.
            /// </summary>
            public class Debitplacnt1JSon
            {
                public Int64 Freight { get; set; }
                public Int64 ConsumptionOfStores { get; set; }
                public Int64 PowerFuel { get; set; }
                public Int64 RentExpdr { get; set; }
                public Int64 RepairsBldg { get; set; }
                public Int64 RepairMach { get; set; }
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
                /// The itemised list and the OtherExpenses figure below it are independent; setting
                /// one does not fill the other.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public Int64 Amount { get; set; }
                }
                public Int64 OtherExpenses { get; set; }
                /// <summary>
                /// The bad debt details, with their per-party lists and totals, live in
                /// Baddebtdtls1JSon.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Baddebtdtls1JSon BadDebtDtls { get; set; }
                public Int64 ProvForBadDoubtDebt { get; set; }
                public Int64 OthProvisionsExpdr { get; set; }
                /// <summary>
                /// PBIDTA and PBT are stored as given; no code here derives one from the other or
                /// from the expense lines.
                /// </summary>
                public Int64 PBIDTA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Interestexpdrtdtls1JSon InterestExpdrtDtls { get; set; }
                public Int64 DepreciationAmort { get; set; }
                public Int64 PBT { get; set; }
                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    /// <summary>
                    /// As elsewhere, a null or empty Aadhaar drops the key while PAN is always
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeAadhaar() { if (string.IsNullOrEmpty(Aadhaar)) return false; else return true; }
                    public Int64 Amount { get; set; }
                }
            }
            /// <summary>
            /// Same shape and serialization rules as EmployeeCompJSon; this variant is the one
            /// Debitplacnt1JSon.EmployeeComp uses.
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
                public string AnyCompPaidToNonRes { get; set; }
                public bool ShouldSerializeAnyCompPaidToNonRes() { if (string.IsNullOrEmpty(AnyCompPaidToNonRes)) return false; else return true; }
                public Int64 AmtPaidToNonRes { get; set; }
            }
            /// <summary>
            /// Type of Debitplacnt1JSon.Insurances; TotInsurances is stored, not summed.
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
            /// Type of CommissionExpdrDtls; Total must be set by the caller.
            /// </summary>
            public class Commissionexpdrdtls1JSon
            {
                public Int64 NonResOtherCompany { get; set; }
                public Int64 Others { get; set; }
                public Int64 Total { get; set; }
            }
            /// <summary>
            /// Type of RoyalityDtls; all three values are written, zeros included.
            /// </summary>
            public class Royalitydtls1JSon
            {
                public Int64 NonResOtherCompany { get; set; }
                public Int64 Others { get; set; }
                public Int64 Total { get; set; }
            }
            /// <summary>
            /// Type of ProfessionalConstDtls; same three-field rule as the other triples.
            /// </summary>
            public class Professionalconstdtls1JSon
            {
                public Int64 NonResOtherCompany { get; set; }
                public Int64 Others { get; set; }
                public Int64 Total { get; set; }
            }
            /// <summary>
            /// Type of RatesTaxesPays; serializes as {} when ExciseCustomsVAT is null.
            /// </summary>
            public class Ratestaxespays1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// Holds two per-party lists plus four stored totals. No total is computed from the
            /// list entries, so BadDebtAmtDtlsTotal need not match the sum of the Amount values.
            /// </summary>
            public class Baddebtdtls1JSon
            {
                /// <summary>
                /// BadDebtAmtDtlsJson resolves to the class nested directly below, because C# name
                /// lookup picks the innermost enclosing scope first.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }
                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    /// <summary>
                    /// Aadhaar is omitted when null or ""; PAN and Amount have no hook and are
                    /// always written.
                    /// </summary>
                    public bool ShouldSerializeAadhaar() { if (string.IsNullOrEmpty(Aadhaar)) return false; else return true; }
                    public Int64 Amount { get; set; }
                }
                /// <summary>
                /// OthersPANNotAvlblDtlJson likewise binds to the nested class that follows. Its
                /// optional address fields and zero PinCode are dropped from each entry.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }
                public class OthersPANNotAvlblDtlJson
                {
                    public string Name { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    public bool ShouldSerializePremisesBuildingName() { if (string.IsNullOrEmpty(PremisesBuildingName)) return false; else return true; }
                    public string RoadStreetPostOffice { get; set; }
                    public bool ShouldSerializeRoadStreetPostOffice() { if (string.IsNullOrEmpty(RoadStreetPostOffice)) return false; else return true; }
                    public string AreaLocality { get; set; }
                    public bool ShouldSerializeAreaLocality() { if (string.IsNullOrEmpty(AreaLocality)) return false; else return true; }

                    public string TownCityDistrict { get; set; }

                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                    public Int64 PinCode { get; set; }
                    /// <summary>
                    /// An unset PinCode of 0 is left out; any other value is written as a number.
                    /// </summary>
                    public bool ShouldSerializePinCode() { if (PinCode != 0) return true; else return false; }
                    public Int64 Amount { get; set; }
                }
                /// <summary>
                /// The four totals are stored figures; each is written even when 0.
                /// </summary>
                public Int64 BadDebtAmtDtlsTotal { get; set; }
                public Int64 OthersPANNotAvlblDtlTotal { get; set; }
                public Int64 OthersAmtLt1Lakh { get; set; }
                public Int64 BadDebt { get; set; }

            }
            /// <summary>
            /// Type of Debitplacnt1JSon.InterestExpdrtDtls; InterestExpdr plays the role of the
            /// total.
            /// </summary>
            public class Interestexpdrtdtls1JSon
            {
                public Int64 NonResOtherCompany { get; set; }
                public Int64 Others { get; set; }
                public Int64 InterestExpdr { get; set; }
            }
            /// <summary>
            /// Same fields as TaxProvApprJSon, but Appropriations uses Appropriations1JSon. It is
            /// dropped from the output when null.
            /// </summary>
            public class Taxprovappr1JSon
            {
                public Int64 ProvForCurrTax { get; set; }
                public Int64 ProvDefTax { get; set; }
                public Int64 ProfitAfterTax { get; set; }
                public Int64 BalBFPrevYr { get; set; }
                public Int64 AmtAvlAppr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Appropriations1JSon Appropriations { get; set; }
                public Int64 PartnerAccBalTrf { get; set; }
            }
            /// <summary>
            /// TotAppropriations is kept as assigned, independent of the five appropriation lines.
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
            #endregion

            /// <summary>
            /// Both item groups are optional in the output. TotalComprIncome is always written and
            /// is not computed from the two groups.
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
            /// Its nested OtherIncDtlsJson writes entries with keys OthersDesc and OthersAmount.
            /// OthersTotal and TotalNotPnL are stored, not summed from the list.
            /// </summary>
            public class ItemsNotReclsfdPnLJSon
            {
                public Int64 ChangesInSurplus { get; set; }
                public Int64 ReMesDefinedBenftPlans { get; set; }
                public Int64 EquityOCI { get; set; }
                public Int64 FairValFVTPl { get; set; }
                public Int64 ShareOfOtherComprInc { get; set; }
                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }
                    public Int64 OthersAmount { get; set; }
                }
                public Int64 OthersTotal { get; set; }
                public Int64 IncomeTaxNotPnL { get; set; }
                public Int64 TotalNotPnL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
            }
            /// <summary>
            /// This class nests its own OtherIncDtlsJson with different keys, NatureOfIncome and
            /// Amount. So the two comprehensive income lists produce differently shaped entries
            /// despite the shared class name.
            /// </summary>
            public class ItemsReclsfdPnLJSon
            {
                public Int64 ExchangeDiff { get; set; }
                public Int64 DebtsOCI { get; set; }
                public Int64 EffecPortionGainnLoss { get; set; }
                public Int64 ShareOCI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                public class OtherIncDtlsJson
                {
                    public string NatureOfIncome { get; set; }
                    public Int64 Amount { get; set; }
                }
                public Int64 OthersTotal { get; set; }
                public Int64 IncomeTaxReclsPnL { get; set; }
                public Int64 TotalPnL { get; set; }
            }

            public partial class PARTA_OIJSon
            {
                /// <summary>
                /// MethodOfAcct and ChangeInAcctMethFlg have no hook. When unset they are written
                /// as null under default serializer settings.
                /// </summary>
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public Int64 ProfDeviatDueAcctMeth { get; set; }
                public Int64 DecProOrIncLossUs145_2 { get; set; }
                /// <summary>
                /// Only MethodOfValClgStk is dropped when null. The seven objects from
                /// NoCredToPLAmt through AmtDisall43B have no such attribute and are written as
                /// null when unset.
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

            }
        }
    }
}

/*
 * Models part of a profit-and-loss statement as plain get/set classes nested inside ITRJSon, so
 * that Newtonsoft.Json can turn it into JSON and back. It covers other income, expense debits, tax
 * provision and appropriation, and manufacturing and trading accounts. The classes hold no logic
 * beyond serialization hints. Under default serializer settings, every long amount is written even
 * when it is 0, while nested objects and lists marked NullValueHandling.Ignore are left out when
 * null. Optional strings and one number use Newtonsoft's ShouldSerializeX convention: the
 * serializer calls the method before writing X and drops the key when it returns false. Totals are
 * stored exactly as assigned and nothing here adds up their parts, so whoever fills an object must
 * keep them consistent.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using JsonSchema = Newtonsoft.Json.Schema.JsonSchema;
using System.ComponentModel.DataAnnotations;
using System.Xml.Serialization;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class OthIncomeJSon
            {

                /// <summary>
                /// Every amount here is a long, so it holds whole units only and defaults to 0. An
                /// object created without setting a field still emits that key with the value 0,
                /// because longs carry no null-handling attribute.
                /// </summary>
                public long ProfitOnSaleFixedAsset { get; set; }
                public long ProfitOnInvChrSTT { get; set; }
                public long ProfitOnOthInv { get; set; }
                public long ProfitOnCurrFluct { get; set; }
                public long ProfitOnCnvInvntryToCapAsst { get; set; }
                public long ProfitOnAgriIncome { get; set; }
                /// <summary>
                /// NullValueHandling.Ignore drops the OtherIncDtls key when the list is null, but
                /// an empty list is still written as []. On reading, a JSON null for this key is
                /// skipped and the property stays null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                public long MiscOthIncome { get; set; }
                /// <summary>
                /// TotOthIncome is not derived from the fields above or from OtherIncDtls. If
                /// ProfitOnSaleFixedAsset is 500 and MiscOthIncome is 200, TotOthIncome stays 0
                /// until the caller assigns it.
                /// </summary>
                public long TotOthIncome { get; set; }
                /// <summary>
                /// Item type for OtherIncDtls, with keys NatureOfIncome and Amount. Othincome1JSon
                /// has an item class with the same name that uses OthersDesc and OthersAmount
                /// instead, so values cannot be moved between the two without mapping each field.
                /// </summary>
                public class OtherIncDtlsJson
                {

                    public string NatureOfIncome { get; set; }
                    public long Amount { get; set; }
                }
            }
            /// <summary>
            /// Groups the expense block and the tax-provision block. Either may be null, and a null
            /// block is then omitted from the JSON rather than written as null.
            /// </summary>
            public class DebitsToPLJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DebitPlAcntJSon DebitPlAcnt { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxProvApprJSon TaxProvAppr { get; set; }
            }
            /// <summary>
            /// A flat set of expense amounts, plus nested objects for the headings that carry their
            /// own breakdown: employee cost, insurance, commission, royalty, professional fees,
            /// rates and taxes, bad debts and interest.
            /// </summary>
            public class DebitPlAcntJSon
            {

                public long Freight { get; set; }
                public long ConsumptionOfStores { get; set; }
                public long PowerFuel { get; set; }
                public long RentExpdr { get; set; }
                public long RepairsBldg { get; set; }
                public long RepairMach { get; set; }
                /// <summary>
                /// Like every nested object in this class, EmployeeComp is omitted when null,
                /// whereas the long amounts around it always appear.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public EmployeeCompJSon EmployeeComp { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InsurancesJSon Insurances { get; set; }
                public long StaffWelfareExp { get; set; }
                public long Entertainment { get; set; }
                public long Hospitality { get; set; }
                public long Conference { get; set; }
                public long SalePromoExp { get; set; }
                public long Advertisement { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CommissionExpdrDtlsJSo CommissionExpdrDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RoyalityDtlsJSon RoyalityDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfessionalConstDtlsJSon ProfessionalConstDtls { get; set; }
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
                public RatesTaxesPaysJSon RatesTaxesPays { get; set; }
                public long AuditFee { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                /// <summary>
                /// OtherExpenses is stored separately from the OtherExpensesDtls items, and nothing
                /// keeps it equal to the sum of their Amount values.
                /// </summary>
                public long OtherExpenses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BadDebtDtlsJSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                /// <summary>
                /// PBIDTA, DepreciationAmort and PBT are independent stored values with no
                /// arithmetic linking them, so a caller that changes one must update the others
                /// itself.
                /// </summary>
                public long PBIDTA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InterestExpdrtDtlsJSon InterestExpdrtDtls { get; set; }
                public long DepreciationAmort { get; set; }
                public long PBT { get; set; }
                public class OtherExpensesDtlsJson
                {

                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }
                /// <summary>
                /// Holds two itemised lists, each paired with its own total, plus a separate
                /// OthersAmtLt1Lakh figure and an overall BadDebt. None of these totals is computed
                /// from the list items.
                /// </summary>
                public class BadDebtDtlsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }
                    public long BadDebtAmtDtlsTotal { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }
                    public long OthersPANNotAvlblDtlTotal { get; set; }
                    public long OthersAmtLt1Lakh { get; set; }
                    public long BadDebt { get; set; }
                    public class BadDebtAmtDtlsJson
                    {

                        public string PAN { get; set; }
                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Newtonsoft calls ShouldSerializeAadhaar before writing Aadhaar, and a
                        /// null or empty value returns false so the key is omitted. An item holding
                        /// only PAN and Amount therefore serializes as just those two keys. PAN has
                        /// no such guard and is written even when null.
                        /// </summary>
                        public bool ShouldSerializeAadhaar() { if (string.IsNullOrEmpty(Aadhaar)) return false; else return true; }
                        public long Amount { get; set; }
                    }
                    public class OthersPANNotAvlblDtlJson
                    {

                        /// <summary>
                        /// Address record for a bad-debt item. Name, FlatDoorBlockNumber,
                        /// TownCityDistrict, StateCode and CountryCode have no guard and are always
                        /// written. The four string parts with ShouldSerialize methods vanish when
                        /// null or empty.
                        /// </summary>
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
                        /// <summary>
                        /// ZipCode and PinCode are guarded independently, so a record may emit
                        /// either, both or neither. For example, ZipCode null with PinCode 560001
                        /// writes only PinCode.
                        /// </summary>
                        public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                        public long PinCode { get; set; }
                        /// <summary>
                        /// PinCode is a long, so its emptiness test is != 0 rather than a string
                        /// check. A value of 0 omits the key, and any other value, negative
                        /// included, is written.
                        /// </summary>
                        public bool ShouldSerializePinCode() { if (PinCode != 0) return true; else return false; }
                        public long Amount { get; set; }
                    }
                }
            }
            /// <summary>
            /// TotEmployeeComp is stored as assigned, not summed from SalsWages through
            /// OthEmpBenftExpdr.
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
                public long TotEmployeeComp { get; set; }
                public string AnyCompPaidToNonRes { get; set; }
                /// <summary>
                /// AnyCompPaidToNonRes is omitted when null or empty, but the long AmtPaidToNonRes
                /// is always written. A fresh record therefore emits AmtPaidToNonRes as 0 with no
                /// AnyCompPaidToNonRes key at all.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes() { if (string.IsNullOrEmpty(AnyCompPaidToNonRes)) return false; else return true; }
                public long AmtPaidToNonRes { get; set; }
            }
            /// <summary>
            /// TotInsurances is not calculated from MedInsur, LifeInsur, KeyManInsur and OthInsur.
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
            /// CommissionExpdrDtlsJSo, RoyalityDtlsJSon and ProfessionalConstDtlsJSon share the
            /// same three keys: NonResOtherCompany, Others and Total. They are still distinct
            /// types, so one cannot be assigned to another's property without copying the values.
            /// None of them computes Total.
            /// </summary>
            public class CommissionExpdrDtlsJSo
            {

                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            public class RoyalityDtlsJSon
            {

                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            public class ProfessionalConstDtlsJSon
            {

                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Wraps one ExciseCustomsVATWithCess object. If that inner object is null, the wrapper
            /// serializes as an empty object {}. If RatesTaxesPays itself is null, the whole key is
            /// dropped from DebitPlAcntJSon.
            /// </summary>
            public class RatesTaxesPaysJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// The total key here is InterestExpdr, not the Total used by the commission, royalty
            /// and professional-fee breakdowns, so code treating these types alike must handle that
            /// difference.
            /// </summary>
            public class InterestExpdrtDtlsJSon
            {

                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long InterestExpdr { get; set; }
            }
            /// <summary>
            /// Figures from the tax provisions through to the partner-account transfer, stored as
            /// entered. ProfitAfterTax and AmtAvlAppr are not worked out from ProvForCurrTax,
            /// ProvDefTax or BalBFPrevYr in this class.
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
            /// TotAppropriations is an input like the five items above it and is never summed from
            /// them.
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
            public class ManufacturingAccountIndASJSon
            {
                /// <summary>
                /// OpeningInventory and ClosingStock have no NullValueHandling attribute. Under
                /// default settings a null one is therefore written as JSON null instead of being
                /// dropped, unlike the nested objects elsewhere in this file.
                /// </summary>
                public Openinginventory1JSon OpeningInventory { get; set; }
                public Closingstock1JSon ClosingStock { get; set; }
                /// <summary>
                /// CostOfGoodsPrdcd is a stored figure, not computed from the opening and closing
                /// objects.
                /// </summary>
                public long CostOfGoodsPrdcd { get; set; }
            }
            /// <summary>
            /// Besides opening raw material and work-in-progress, this class carries purchases,
            /// direct costs, factory overheads and TotalDebtsManfctrngAcc. All are independent
            /// longs, including the totals.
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
            public class Closingstock1JSon
            {

                public long ClsngStckRawMaterial { get; set; }
                public long ClsngStckWrkInPrgrs { get; set; }
                /// <summary>
                /// ClsngStckTotal is stored as assigned and is not checked against the raw-material
                /// and work-in-progress figures.
                /// </summary>
                public long ClsngStckTotal { get; set; }
            }
            /// <summary>
            /// Revenue figures come first, then cost figures, as flat longs with three itemised or
            /// nested parts. OperatingRevenueTotal, TotRevenueFrmOperations, TardingAccTotCred and
            /// GrossProfitFrmBusProf are plain inputs rather than results.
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
                /// <summary>
                /// This ExciseCustomsVAT is of type ExciseCustomsVATJson. The rates-and-taxes
                /// wrappers use ExciseCustomsVATWithCess, and DutyTaxPay uses
                /// ExciseCustomsVATWithCustomJson, even though all three properties share the same
                /// JSON key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                public long TotRevenueFrmOperations { get; set; }
                public long ClsngStckOfFinishedStcks { get; set; }
                /// <summary>
                /// No JsonProperty name is given, so under the default contract resolver the key is
                /// the property name as spelled. Renaming TardingAccTotCred or any other property
                /// here changes the JSON it reads and writes.
                /// </summary>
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
                /// <summary>
                /// GoodsCostPrdcdFrmMA has no link to
                /// ManufacturingAccountIndASJSon.CostOfGoodsPrdcd, so the caller must copy the
                /// value across if the two should agree.
                /// </summary>
                public long GoodsCostPrdcdFrmMA { get; set; }
                public long GrossProfitFrmBusProf { get; set; }
                /// <summary>
                /// IntradayTradingTurnOver and IntradayTradingIncome always appear in the output,
                /// as 0 when unset.
                /// </summary>
                public long IntradayTradingTurnOver { get; set; }
                public long IntradayTradingIncome { get; set; }
                /// <summary>
                /// Each direct-expense item pairs a NatureOfDirectExpense text with its Amount.
                /// TotOthDirectExpenses is not summed from these items.
                /// </summary>
                public class OtherDirectExpensesJson
                {

                    public string NatureOfDirectExpense { get; set; }
                    public long Amount { get; set; }
                }
                /// <summary>
                /// Item keys are OperatingRevenueName and OperatingRevenueAmt.
                /// OperatingRevenueTotal is not derived from them.
                /// </summary>
                public class OtherOperatingRevenueDtlsJson
                {

                    public string OperatingRevenueName { get; set; }
                    public long OperatingRevenueAmt { get; set; }
                }
            }
            /// <summary>
            /// Holds one ExciseCustomsVATWithCustomJson object, which is dropped when null, leaving
            /// {} if DutyTaxPay itself is set.
            /// </summary>
            public class Dutytaxpay1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// Root of the second profit-and-loss family, whose nested types carry a 1 in their
            /// names. Credits, debits and OtherComprnsvInc are each omitted when null.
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
            /// TotCreditsToPL is stored, not added up from GrossProfitTrnsfFrmTrdAcc and the
            /// OthIncome amounts.
            /// </summary>
            public class Creditstopl1JSon
            {

                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Othincome1JSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }
            }
            /// <summary>
            /// Adds RentInc, Comissions, Dividends and InterestInc ahead of the same profit fields
            /// found in OthIncomeJSon. TotOthIncome here is likewise never computed.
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
                public long MiscOthIncome { get; set; }
                public long TotOthIncome { get; set; }
                /// <summary>
                /// Item keys here are OthersDesc and OthersAmount. Code that copies between this
                /// class and OthIncomeJSon.OtherIncDtlsJson must map these fields by hand.
                /// </summary>
                public class OtherIncDtlsJson
                {

                    public string OthersDesc { get; set; }
                    public long OthersAmount { get; set; }
                }
            }
            public class Debitstopl1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Debitplacnt1JSon DebitPlAcnt { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Taxprovappr1JSon TaxProvAppr { get; set; }
            }
            /// <summary>
            /// Has the same keys as DebitPlAcntJSon but uses the 1-suffixed nested types. Its
            /// BadDebtAmtDtlsJson item class sits directly inside this class rather than inside a
            /// bad-debt class.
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
                /// As in the first family, PBIDTA, DepreciationAmort and PBT are separate stored
                /// numbers with no arithmetic between them.
                /// </summary>
                public long PBT { get; set; }
                /// <summary>
                /// Has the same keys and the same Aadhaar guard as the item class nested in
                /// DebitPlAcntJSon.BadDebtDtlsJSon, but is a separate type, so values must be
                /// copied field by field.
                /// </summary>
                public class BadDebtAmtDtlsJson
                {

                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    public bool ShouldSerializeAadhaar() { if (string.IsNullOrEmpty(Aadhaar)) return false; else return true; }
                    public long Amount { get; set; }
                }
                public class OtherExpensesDtlsJson
                {

                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }
            }
            /// <summary>
            /// Mirrors EmployeeCompJSon, including the guard that omits AnyCompPaidToNonRes when it
            /// is null or empty.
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
                public bool ShouldSerializeAnyCompPaidToNonRes() { if (string.IsNullOrEmpty(AnyCompPaidToNonRes)) return false; else return true; }
                public long AmtPaidToNonRes { get; set; }
            }
            public class Insurances1JSon
            {

                public long MedInsur { get; set; }
                public long LifeInsur { get; set; }
                public long KeyManInsur { get; set; }
                public long OthInsur { get; set; }
                public long TotInsurances { get; set; }
            }
            /// <summary>
            /// Commissionexpdrdtls1JSon, Royalitydtls1JSon and Professionalconstdtls1JSon repeat
            /// the NonResOtherCompany, Others and Total keys, with Total stored rather than summed.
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
            /// Like RatesTaxesPaysJSon, this serializes as {} when its ExciseCustomsVATWithCess is
            /// null.
            /// </summary>
            public class Ratestaxespays1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }
            }
            public partial class Baddebtdtls1JSon
            {
                /// <summary>
                /// Each list is dropped from the output when null. The four long totals that follow
                /// are always written and are not derived from the list items.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }
                public long BadDebtAmtDtlsTotal { get; set; }
                public long OthersPANNotAvlblDtlTotal { get; set; }
                public long OthersAmtLt1Lakh { get; set; }
                public long BadDebt { get; set; }
                public partial class OthersPANNotAvlblDtlJson
                {

                    /// <summary>
                    /// Unlike PremisesBuildingName, Name, FlatDoorBlockNumber and
                    /// RoadStreetPostOffice have no ShouldSerialize method here and are written
                    /// even when null.
                    /// </summary>
                    public string Name { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    public bool ShouldSerializePremisesBuildingName() { if (string.IsNullOrEmpty(PremisesBuildingName)) return false; else return true; }
                    public string RoadStreetPostOffice { get; set; }
                }
            }
        }
    }
}

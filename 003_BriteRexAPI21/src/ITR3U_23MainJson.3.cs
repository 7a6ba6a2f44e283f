/*
 * Newtonsoft.Json data-transfer classes that map, one property to one JSON key, the
 * profit-and-loss, other-information and quantity sections of an ITR document. They are nested
 * inside ITR3U_23MainJson.ITRJSon, and the outer objects hold the inner ones by reference. No
 * class here computes, validates or sums anything: every total is written exactly as the caller
 * set it. Output is shaped only by Json.NET conventions. NullValueHandling.Ignore drops null
 * objects and lists, and public ShouldSerializeX methods drop zero numbers or null-or-empty
 * strings. Because keys come from the C# property names, renaming a property changes the emitted
 * JSON.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    #region Main ITR Class
    public partial class ITR3U_23MainJson
    {
        #region ITR
        public partial class ITRJSon
        {

            #region Exicse duty tax pay
            public partial class DutyTaxPayJson
            {
                public partial class ExciseCustomsVATDutyTaxPayJson
                {
                    /// <summary>
                    /// All six amounts are long with no ShouldSerialize method, so each is written
                    /// even when it is 0. TotExciseCustomsVAT is not derived from the other five;
                    /// keeping it equal to their sum is the caller's job.
                    /// </summary>
                    public long CentralGoodServiceTax { get; set; }
                    public long StateGoodServiceTax { get; set; }
                    public long IntegratedGoodServiceTax { get; set; }
                    public long UnionTerrGoodServiceTax { get; set; }
                    public long OthDutyTaxCess { get; set; }
                    public long TotExciseCustomsVAT { get; set; }
                }
            }
            #endregion

            #region Part A: Profit & loss class

            /// <summary>
            /// Pairs a name with an amount. There is no suppression method, so a null
            /// OperatingRevenueName is written as a JSON null rather than omitted.
            /// </summary>
            public class OtheroperatingrevenuedtlJSon
            {
                public string OperatingRevenueName { get; set; }
                public long OperatingRevenueAmt { get; set; }
            }
            /// <summary>
            /// Has the same two keys as OtherIncDtlsJSon below. OthincomeJSon.OtherIncDtls is typed
            /// with that other class, not this one.
            /// </summary>
            public class OtherincdtlJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }
            }
            /// <summary>
            /// Root of the profit-and-loss block. The three core objects (credits, debits, tax
            /// provision) have no null handling and are written as null when unset. The
            /// presumptive-income members are marked to vanish when null, so a filer who uses none
            /// of them produces no keys for them.
            /// </summary>
            public class PARTA_PLJSon
            {
                /// <summary>
                /// Without a JsonProperty attribute these follow the serializer's default null
                /// handling. If the caller leaves them unset, "CreditsToPL": null appears unless
                /// global settings ignore nulls.
                /// </summary>
                public ITR3U_23MainJson.ITRJSon.CreditstoplJSon CreditsToPL { get; set; }
                public ITR3U_23MainJson.ITRJSon.DebitstoplJSon DebitsToPL { get; set; }
                public ITR3U_23MainJson.ITRJSon.TaxprovapprJSon TaxProvAppr { get; set; }
                /// <summary>
                /// Ignore only removes the key when the reference is null. An empty List is still
                /// written as [], so callers that want the key gone must leave the list null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR3U_23MainJson.ITRJSon.NatOfBus44ADJSon> NatOfBus44AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR3U_23MainJson.ITRJSon.Persumptiveinc44adJSon PersumptiveInc44AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR3U_23MainJson.ITRJSon.NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR3U_23MainJson.ITRJSon.Persumptiveinc44adaJSon PersumptiveInc44ADA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR3U_23MainJson.ITRJSon.NatOfBus44AEJSon> NatOfBus44AE { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR3U_23MainJson.ITRJSon.GoodsDtlsUs44AEJSon> GoodsDtlsUs44AE { get; set; }
                /// <summary>
                /// These three totals are always written, even at 0. They are stored values, not
                /// computed from the 44AE lists above.
                /// </summary>
                public long TotalNumOfMonths { get; set; }
                public long TotalPrsumptvIncUs44EGoods { get; set; }
                public long TotalPrsumptvIncUs44E { get; set; }
                public ITR3U_23MainJson.ITRJSon.NobooksofaccplJSon NoBooksOfAccPL { get; set; }
                public long TurnverFrmSpecActivity { get; set; }
                public long GrossProfit { get; set; }
                /// <summary>
                /// Json.NET looks for a public bool method named ShouldSerialize plus the property
                /// name. With GrossProfit = 0 the key is left out entirely; with GrossProfit = 1500
                /// the output contains "GrossProfit":1500. Negative values are non-zero, so they
                /// are written.
                /// </summary>
                public bool ShouldSerializeGrossProfit() { if (this.GrossProfit != 0) return true; else return false; }
                public long Expenditure { get; set; }
                public bool ShouldSerializeExpenditure() { if (this.Expenditure != 0) return true; else return false; }
                /// <summary>
                /// NetIncomeFrmSpecActivity has no ShouldSerialize method and is always written. It
                /// is not computed from GrossProfit and Expenditure here, so those values can
                /// disagree if the caller does not keep them consistent.
                /// </summary>
                public long NetIncomeFrmSpecActivity { get; set; }
            }
            /// <summary>
            /// Credit side of the profit-and-loss. TotCreditsToPL is a stored figure, independent
            /// of GrossProfitTrnsfFrmTrdAcc and OthIncome.
            /// </summary>
            public class CreditstoplJSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                public ITR3U_23MainJson.ITRJSon.OthincomeJSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }
            }
            public class OthincomeJSon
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
                /// <summary>
                /// The itemised list is dropped when null. MiscOthIncome and TotOthIncome after it
                /// are always written regardless of what the list contains.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR3U_23MainJson.ITRJSon.OtherIncDtlsJSon> OtherIncDtls { get; set; }
                public long MiscOthIncome { get; set; }
                /// <summary>
                /// Nothing sums the fields above into this total; it is serialized exactly as set.
                /// </summary>
                public long TotOthIncome { get; set; }
            }
            public class OtherIncDtlsJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }
            }
            /// <summary>
            /// Debit side of the profit-and-loss. It is mostly flat long amounts plus several
            /// nested breakdown objects (employee compensation, insurance, commission, royalty,
            /// professional fees, rates and taxes, bad debts, interest). Nested objects without an
            /// Ignore attribute are written as null when unset.
            /// </summary>
            public class DebitstoplJSon
            {
                public long Freight { get; set; }
                public long ConsumptionOfStores { get; set; }
                public long PowerFuel { get; set; }
                public long RentExpdr { get; set; }
                public long RepairsBldg { get; set; }
                public long RepairMach { get; set; }
                public ITR3U_23MainJson.ITRJSon.EmployeecompJSon EmployeeComp { get; set; }
                public ITR3U_23MainJson.ITRJSon.InsurancesJSon Insurances { get; set; }
                public long StaffWelfareExp { get; set; }
                public long Entertainment { get; set; }
                public long Hospitality { get; set; }
                public long Conference { get; set; }
                public long SalePromoExp { get; set; }
                public long Advertisement { get; set; }
                public ITR3U_23MainJson.ITRJSon.CommissionexpdrdtlsJSon CommissionExpdrDtls { get; set; }
                public ITR3U_23MainJson.ITRJSon.RoyalitydtlsJSon RoyalityDtls { get; set; }
                public ITR3U_23MainJson.ITRJSon.ProfessionalconstdtlsJSon ProfessionalConstDtls { get; set; }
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
                public ITR3U_23MainJson.ITRJSon.RatestaxespaysJSon RatesTaxesPays { get; set; }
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
                /// The whole bad-debt breakdown is omitted when null, while ProvForBadDoubtDebt and
                /// the fields after it are written even at 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITR3U_23MainJson.ITRJSon.BaddebtdtlsJSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                /// <summary>
                /// PBIDTA and PBT are stored as given. This class does not derive them from the
                /// expense lines, interest or DepreciationAmort.
                /// </summary>
                public long PBIDTA { get; set; }
                public ITR3U_23MainJson.ITRJSon.InterestexpdrtdtlsJSon InterestExpdrtDtls { get; set; }
                public long DepreciationAmort { get; set; }
                public long PBT { get; set; }
            }
            public class EmployeecompJSon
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
                /// <summary>
                /// A yes/no style value held as a string. Its companion method below suppresses it
                /// for null or "", but a single space is non-empty and would be written.
                /// </summary>
                public string AnyCompPaidToNonRes { get; set; }
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(this.AnyCompPaidToNonRes)) return false;
                    else return true;
                }
                public long AmtPaidToNonRes { get; set; }
                /// <summary>
                /// Zero suppresses the key, so an employer with no non-resident payments emits
                /// neither AmtPaidToNonRes nor, if left empty, AnyCompPaidToNonRes.
                /// </summary>
                public bool ShouldSerializeAmtPaidToNonRes() { if (this.AmtPaidToNonRes != 0) return true; else return false; }
            }
            public class InsurancesJSon
            {
                public long MedInsur { get; set; }
                public long LifeInsur { get; set; }
                public long KeyManInsur { get; set; }
                public long OthInsur { get; set; }
                public long TotInsurances { get; set; }
            }
            /// <summary>
            /// This class, RoyalitydtlsJSon and ProfessionalconstdtlsJSon share the same three
            /// keys. In each, Total is stored, not computed from NonResOtherCompany plus Others.
            /// </summary>
            public class CommissionexpdrdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            public class RoyalitydtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            public class ProfessionalconstdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            public class RatestaxespaysJSon
            {
                /// <summary>
                /// Refers to ITRJSon.ExciseCustomsVATJson, not to the
                /// ExciseCustomsVATDutyTaxPayJson nested in DutyTaxPayJson above. The two are
                /// different types.
                /// </summary>
                public ITR3U_23MainJson.ITRJSon.ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// Two itemised lists, each with a stored total beside it. Either list may be null and
            /// omitted, yet its total is still written (as 0 if unset), and BadDebt is not
            /// recomputed from the parts.
            /// </summary>
            public class BaddebtdtlsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR3U_23MainJson.ITRJSon.BadDebtAmtDtlsJSon> BadDebtAmtDtls { get; set; }
                public long BadDebtAmtDtlsTotal { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITR3U_23MainJson.ITRJSon.OthersPANNotAvlblDtlJSon> OthersPANNotAvlblDtl { get; set; }
                public long OthersPANNotAvlblDtlTotal { get; set; }
                public long OthersAmtLt1Lakh { get; set; }
                public long BadDebt { get; set; }
            }
            public class BadDebtAmtDtlsJSon
            {
                public string PAN { get; set; }
                public string Aadhaar { get; set; }
                /// <summary>
                /// Keeps the key out when Aadhaar is null or "", so entries identified by PAN alone
                /// carry no Aadhaar key. PAN itself is always written, even when null.
                /// </summary>
                public bool ShouldSerializeAadhaar()
                {
                    if (string.IsNullOrEmpty(this.Aadhaar)) return false;
                    else return true;
                }
                public long Amount { get; set; }
            }
            /// <summary>
            /// Address entry for a payee without a PAN. Name, FlatDoorBlockNumber, AreaLocality,
            /// TownCityDistrict, StateCode, CountryCode and Amount are always written (null strings
            /// as null). The building, road, PIN and ZIP fields are dropped when empty or zero.
            /// </summary>
            public class OthersPANNotAvlblDtlJSon
            {
                public string Name { get; set; }
                public string FlatDoorBlockNumber { get; set; }
                public string PremisesBuildingName { get; set; }
                public bool ShouldSerializePremisesBuildingName()
                {
                    if (string.IsNullOrEmpty(this.PremisesBuildingName)) return false;
                    else return true;
                }
                public string RoadStreetPostOffice { get; set; }
                public bool ShouldSerializeRoadStreetPostOffice()
                {
                    if (string.IsNullOrEmpty(this.RoadStreetPostOffice)) return false;
                    else return true;
                }
                public string AreaLocality { get; set; }
                public string TownCityDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                /// <summary>
                /// A numeric PIN of 0 is treated as absent. With PinCode = 0 and ZipCode = "" both
                /// keys disappear; with PinCode = 560001 only "PinCode" is written.
                /// </summary>
                public bool ShouldSerializePinCode() { if (this.PinCode != 0) return true; else return false; }
                public string ZipCode { get; set; }
                /// <summary>
                /// Same null-or-empty rule as the other string members.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(this.ZipCode)) return false;
                    else return true;
                }
                public long Amount { get; set; }
            }
            public class InterestexpdrtdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long InterestExpdr { get; set; }
            }
            public class TaxprovapprJSon
            {
                /// <summary>
                /// Tax provision and appropriation figures, all always written. None is derived
                /// from another: for example, ProfitAfterTax is not computed from PBT minus the
                /// provisions.
                /// </summary>
                public long ProvForCurrTax { get; set; }
                public long ProvDefTax { get; set; }
                public long ProfitAfterTax { get; set; }
                public long BalBFPrevYr { get; set; }
                public long AmtAvlAppr { get; set; }
                public long TrfToReserves { get; set; }
                public long ProprietorAccBalTrf { get; set; }               
            }
            /// <summary>
            /// This class and the 44ADA and 44AE variants differ only in the name of the code key.
            /// In each, Description is omitted when null or empty, while NameOfBusiness and the
            /// code are always written.
            /// </summary>
            public class NatOfBus44ADJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAD { get; set; }
                public string Description { get; set; }
                public bool ShouldSerializeDescription() { if (string.IsNullOrEmpty(this.Description)) return false; else return true; }
            }
            public class NatOfBus44ADAJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeADA { get; set; }
                public string Description { get; set; }
                public bool ShouldSerializeDescription() { if (string.IsNullOrEmpty(this.Description)) return false; else return true; }
            }
            public class NatOfBus44AEJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAE { get; set; }
                public string Description { get; set; }
                public bool ShouldSerializeDescription() { if (string.IsNullOrEmpty(this.Description)) return false; else return true; }
            }
            /// <summary>
            /// Per-vehicle entry. All five members are always written, so an unset
            /// OwnedLeasedHiredFlag appears as null and unset numbers as 0.
            /// </summary>
            public class GoodsDtlsUs44AEJSon
            {
                public string RegNumberGoodsCarriage { get; set; }
                public string OwnedLeasedHiredFlag { get; set; }
                public long TonnageCapacity { get; set; }
                public long HoldingPeriod { get; set; }
                public long PresumptiveIncome { get; set; }
            }
            /// <summary>
            /// GrsTrnOverOrReceipt and TotPersumptiveInc44AD are always written, but the bank,
            /// other-mode, 6 percent and 8 percent components are dropped when 0. Example: bank
            /// 100000, other 0 writes GrsTrnOverBank only, and the total is whatever the caller
            /// stored.
            /// </summary>
            public class Persumptiveinc44adJSon
            {
                public long GrsTrnOverOrReceipt { get; set; }
                public long GrsTrnOverBank { get; set; }
                public bool ShouldSerializeGrsTrnOverBank() { if (this.GrsTrnOverBank != 0) return true; else return false; }
                public long GrsTrnOverAnyOthMode { get; set; }
                public bool ShouldSerializeGrsTrnOverAnyOthMode() { if (this.GrsTrnOverAnyOthMode != 0) return true; else return false; }
                public long TotPersumptiveInc44AD { get; set; }
                public long PersumptiveInc44AD6Per { get; set; }
                public bool ShouldSerializePersumptiveInc44AD6Per() { if (this.PersumptiveInc44AD6Per != 0) return true; else return false; }
                public long PersumptiveInc44AD8Per { get; set; }
                public bool ShouldSerializePersumptiveInc44AD8Per() { if (this.PersumptiveInc44AD8Per != 0) return true; else return false; }
            }
            public class Persumptiveinc44adaJSon
            {
                /// <summary>
                /// GrsReceipt is always written; the total below is dropped when 0.
                /// </summary>
                public long GrsReceipt { get; set; }
                public long TotPersumptiveInc44ADA { get; set; }
                public bool ShouldSerializeTotPersumptiveInc44ADA() { if (this.TotPersumptiveInc44ADA != 0) return true; else return false; }
            }
            public class NobooksofaccplJSon
            {
                /// <summary>
                /// Each figure has a Prf-suffixed counterpart. All thirteen are long with no
                /// suppression, so every key is written. TotBusinessProfession is not summed from
                /// the others here.
                /// </summary>
                public long GrossReceipt { get; set; }
                public long GrsRcptAccPayeeOrBankMode { get; set; }
                public long GrsRcptOtherMode { get; set; }
                public long GrossProfit { get; set; }
                public long Expenses { get; set; }
                public long NetProfit { get; set; }
                public long GrossReceiptPrf { get; set; }
                public long GrsRcptAccPayeeOrBankModePrf { get; set; }
                public long GrsRcptOtherModePrf { get; set; }
                public long GrossProfitPrf { get; set; }
                public long ExpensesPrf { get; set; }
                public long NetProfitPrf { get; set; }
                public long TotBusinessProfession { get; set; }
            }

            #endregion

            #region Part A: Other Information class
            
            /// <summary>
            /// Root of the other-information block. It holds flags as strings, flat amounts, and
            /// nested disallowance groups. Only MethodOfValClgStk is dropped when null; every other
            /// nested object is written as null when unset.
            /// </summary>
            public class PARTA_OIJSon
            {
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }               
                public long DecProOrIncLossUs145_2 { get; set; }
                /// <summary>
                /// Omitted entirely when null. Its nested class below is always written in full
                /// when present, including zero amounts and null strings.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MethodOfValClgStkJson MethodOfValClgStk { get; set; }
                public class MethodOfValClgStkJson
                {
                    public string ValRawMaterial { get; set; }
                    public string ValFinishedGoods { get; set; }
                    public string ChngStockValMetFlg { get; set; }
                    public long EffectOnPL { get; set; }
                    public long DecProOrIncLossUs145_A { get; set; }
                }
                /// <summary>
                /// Group of amounts not credited to profit and loss. The total at the end of its
                /// class is stored, not computed from the five items.
                /// </summary>
                public NoCredToPLAmtJson NoCredToPLAmt { get; set; }
                public class NoCredToPLAmtJson
                {
                    public long Section28Items { get; set; }
                    public long ProformaCreditsDue { get; set; }
                    public long PrevYrEscalClaim { get; set; }
                    public long OthItemInc { get; set; }
                    public long CapReceipt { get; set; }
                    public long TotNoCredToPLAmt { get; set; }
                }
                public AmtDisallUs36Json AmtDisallUs36 { get; set; }
                public class AmtDisallUs36Json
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
                    public long OthDisallowances { get; set; }
                    /// <summary>
                    /// A stored total; nothing here sums the seventeen disallowance items above it.
                    /// </summary>
                    public long TotAmtDisallUs36 { get; set; }
                }
                public AmtDisallUs37Json AmtDisallUs37 { get; set; }
                public class AmtDisallUs37Json
                {
                    public long CapitalNatureExp { get; set; }
                    public long PersonalExp { get; set; }
                    public long BusOrProfessnExp { get; set; }
                    public long PoliticPartyExp { get; set; }
                    public long LawVoilatPenalExp { get; set; }
                    public long OthPenalFineExp { get; set; }
                    public long OffenceExp { get; set; }
                    public long ContigentLiability { get; set; }
                    public long OthAmtNotAllowUs37 { get; set; }
                    public long TotAmtDisallUs37 { get; set; }
                }
                public AmtDisallUs40Json AmtDisallUs40 { get; set; }
                public class AmtDisallUs40Json
                {
                    public long NonCompChapXVIIBAmt { get; set; }
                    public long NonComp40aiiChapXVIIBAmt { get; set; }
                    public long NonComp40aibChapXVIIBAmt { get; set; }
                    public long NonComp40aiiiChapXVIIBAmt { get; set; }
                    public long TaxAmtOnProfits { get; set; }
                    public long WTAmt { get; set; }
                    public long RolyatyOrServiceFee { get; set; }
                    public long IntSalBonPartner { get; set; }
                    public long OthDisallow { get; set; }
                    /// <summary>
                    /// TotAmtDisallUs40 and AmtDisallUs40PyNowAll are independent stored values,
                    /// both written even at 0.
                    /// </summary>
                    public long TotAmtDisallUs40 { get; set; }
                    public long AmtDisallUs40PyNowAll { get; set; }
                }
                public AmtDisallUs40AJson AmtDisallUs40A { get; set; }
                public class AmtDisallUs40AJson
                {
                    public long AmtPaidUs40A2b { get; set; }
                    public long AmtGT20kCash { get; set; }
                    public long ProvPmtGrat { get; set; }
                    public long ContToSetupTrust { get; set; }
                    public long OthDisallow { get; set; }
                    /// <summary>
                    /// Stored total of the four items above, not computed.
                    /// </summary>
                    public long TotAmtDisallUs40A { get; set; }
                }                
                public AmtDisallUs43BPyNowAllJson AmtDisallUs43BPyNowAll { get; set; }
                public class AmtDisallUs43BPyNowAllJson
                {
                    /// <summary>
                    /// Json.NET writes properties in declaration order unless Order is set. Here
                    /// SumPayaleLoanBrToFinComp comes after TotAmtUs43b, whereas in AmtUs43BJson
                    /// below it comes after IntPayaleToFI, so the two objects emit their keys in
                    /// different orders.
                    /// </summary>
                    public AmtUs43BNowAllJson AmtUs43B { get; set; }
                    public class AmtUs43BNowAllJson
                    {
                        public long TaxDutyCesAmt { get; set; }
                        public long ContToEmpPFSFGF { get; set; }
                        public long EmpBonusComm { get; set; }
                        public long IntPayaleToFI { get; set; }
                        public long IntPayaleToFISchBank { get; set; }
                        public long LeaveEncashPayable { get; set; }
                        public long RailwayAssetsPayable { get; set; }
                        public long TotAmtUs43b { get; set; }
                        /// <summary>
                        /// The initializer gives the same value a long would have by default. The
                        /// key is always written.
                        /// </summary>
                        public long SumPayaleLoanBrToFinComp { get; set; } = 0;
                    }
                }
                public AmtDisall43BJson AmtDisall43B { get; set; }
                public class AmtDisall43BJson
                {
                    /// <summary>
                    /// Same members as AmtUs43BNowAllJson but a distinct type, so values cannot be
                    /// assigned between them without copying field by field.
                    /// </summary>
                    public AmtUs43BJson AmtUs43B { get; set; }
                    public class AmtUs43BJson
                    {
                        public long TaxDutyCesAmt { get; set; }
                        public long ContToEmpPFSFGF { get; set; }
                        public long EmpBonusComm { get; set; }
                        public long IntPayaleToFI { get; set; }
                        public long SumPayaleLoanBrToFinComp { get; set; }
                        public long IntPayaleToFISchBank { get; set; }
                        public long LeaveEncashPayable { get; set; }
                        public long RailwayAssetsPayable { get; set; }
                        public long TotAmtUs43b { get; set; }
                    }
                }               
                public AmtExciseCustomsVATOutstandingJson AmtExciseCustomsVATOutstanding { get; set; }
                public class AmtExciseCustomsVATOutstandingJson
                {
                    /// <summary>
                    /// Uses the same ITRJSon.ExciseCustomsVATJson type as RatestaxespaysJSon, so
                    /// the two sections serialize with identical keys.
                    /// </summary>
                    public ITR3U_23MainJson.ITRJSon.ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                }                
                /// <summary>
                /// DeemedProfUs33ABs is always written, while the 33AB and 33ABA amounts just below
                /// are dropped when 0. With both at 0, only DeemedProfUs33ABs appears.
                /// </summary>
                public long DeemedProfUs33ABs { get; set; }
                public long DeemedProfUs33AB { get; set; }
                public bool ShouldSerializeDeemedProfUs33AB() { if (this.DeemedProfUs33AB != 0) return true; else return false; }
                public long DeemedProfUs33ABA { get; set; }
                public bool ShouldSerializeDeemedProfUs33ABA() { if (this.DeemedProfUs33ABA != 0) return true; else return false; }
                public long ProfTaxAmtUs41 { get; set; }
                public long PriorAmtIncCrDrPL { get; set; }
                public long AmountOfExpDisAllwUs14A { get; set; }
                /// <summary>
                /// A string flag with no suppression method, so it is written as null when not set.
                /// </summary>
                public string ScheduleTPSAFlg { get; set; }                
            }
            #endregion

            #region Part A: Qualitative Details class
            public partial class PARTA_QDJSon
            {
                /// <summary>
                /// The trading-concern block disappears when null. Once present, its QuantitDet
                /// list has no Ignore attribute, so a null list is written as null and an empty one
                /// as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingconcernJSon TradingConcern { get; set; }
                public class TradingconcernJSon
                {
                    public List<QuantitDetJson> QuantitDet { get; set; }
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManfactrconcernJSon ManfactrConcern { get; set; }
                public partial class ManfactrconcernJSon
                {
                    /// <summary>
                    /// Raw-material and finished or by-product quantities each wrap a
                    /// QuantitDetJson list. Neither wrapper nor list is marked Ignore, so only the
                    /// whole ManfactrConcern object can be omitted.
                    /// </summary>
                    public RawmaterialJSon RawMaterial { get; set; }
                    public class RawmaterialJSon
                    {
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                    public FinishrbyprodJSon FinishrByProd { get; set; }
                    public partial class FinishrbyprodJSon
                    {
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                }
            }
            #endregion
        }
        #endregion

    }
    #endregion
}

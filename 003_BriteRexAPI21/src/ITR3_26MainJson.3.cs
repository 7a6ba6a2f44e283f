/*
 * Plain data classes nested inside ITR3_26MainJson.ITRJSon, which Json.NET (Newtonsoft.Json) maps
 * to and from JSON objects whose keys are the property names. Amounts are long whole numbers. The
 * totals are stored values that nothing here computes, so whatever fills these objects must keep
 * each total equal to its parts. Output is trimmed in two ways. NullValueHandling.Ignore drops a
 * null list or object. ShouldSerialize methods, which Json.NET finds by the name ShouldSerialize
 * plus the property name, drop a zero long or a null or empty string.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
   public partial class ITR3_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class OpeninginventoryJSon
            {
                /// <summary>
                /// No ShouldSerialize method or attribute applies, so this key is written even when
                /// the value is 0. A missing key on input also leaves it at 0.
                /// </summary>
                public long TotalDebtsManfctrngAcc { get; set; }
            }

            /// <summary>
            /// The three values are independent auto-properties. For example, ClsngStckRawMaterial
            /// 40000 and ClsngStckWrkInPrgrs 10000 give ClsngStckTotal 50000 only if the caller
            /// sets it.
            /// </summary>
            public class ClosingstockJSon
            {
                public long ClsngStckRawMaterial { get; set; }
                public long ClsngStckWrkInPrgrs { get; set; }
                public long ClsngStckTotal { get; set; }
            }

            /// <summary>
            /// The amount fields are always written, including zeros. The two lists are dropped
            /// when null. The nested ExciseCustomsVAT and DutyTaxPay objects carry no attribute, so
            /// under default serializer settings an unset one is written as null.
            /// </summary>
            public class TradingaccountJSon
            {
                public long SaleOfGoods { get; set; }
                public long SaleOfServices { get; set; }
                /// <summary>
                /// When the list is null, the key is left out of the JSON. An empty list is not
                /// null, so it is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtheroperatingrevenuedtlJSon> OtherOperatingRevenueDtls { get; set; }
                public long OperatingRevenueTotal { get; set; }
                public long SalesGrossReceiptsTotal { get; set; }
                public long GrossRcptFromProfession { get; set; }
                /// <summary>
                /// This resolves to the nine-field TradingaccountJSon.ExciseCustomsVATJson declared
                /// below. It does not resolve to the twelve-field class of the same name inside
                /// DutyTaxPayJson.
                /// </summary>
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                public long TotRevenueFrmOperations { get; set; }
                public long ClsngStckOfFinishedStcks { get; set; }
                /// <summary>
                /// No PropertyName is given, so the JSON key is exactly this property name.
                /// Renaming the property renames the key that is read and written.
                /// </summary>
                public long TardingAccTotCred { get; set; }
                public long OpngStckOfFinishedStcks { get; set; }
                public long Purchases { get; set; }  
                public long DirectExpenses { get; set; }
                public long CarriageInward { get; set; }
                public long PowerAndFuel { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherincdtlJSon> OtherIncDtls { get; set; }
                public long DirectExpensesTotal { get; set; }
                /// <summary>
                /// This is a separate class with its own wider ExciseCustomsVATJson. It has no
                /// Ignore attribute, so a null here is written out rather than dropped.
                /// </summary>
                public DutyTaxPayJson DutyTaxPay { get; set; }
                public long GoodsCostPrdcdFrmMA { get; set; }
                public long GrossProfitFrmBusProf { get; set; }
                public long TurnoverIntradayTrd { get; set; }
                public long IncomeIntradayTrd { get; set; }
                public long TurnoverFutureTrd { get; set; }
                public long IncomeFutureTrd { get; set; }
                /// <summary>
                /// Nested type, referenced from outside as TradingaccountJSon.ExciseCustomsVATJson.
                /// Every field is a long and is always written, including zeros.
                /// </summary>
                public class ExciseCustomsVATJson
                {
                    public long UnionExciseDuty { get; set; }
                    public long ServiceTax { get; set; }
                    public long VATorSaleTax { get; set; }
                    public long CentralGoodServiceTax { get; set; }
                    public long StateGoodServiceTax { get; set; }
                    public long IntegratedGoodServiceTax { get; set; }
                    public long UnionTerrGoodServiceTax { get; set; }
                    public long OthDutyTaxCess { get; set; }
                    /// <summary>
                    /// This is stored, not summed. If CentralGoodServiceTax is 900,
                    /// StateGoodServiceTax is 900 and all other fields are 0, the total reads 1800
                    /// only if the caller sets it.
                    /// </summary>
                    public long TotExciseCustomsVAT { get; set; }
                }
            }

            /// <summary>
            /// This wraps a single ExciseCustomsVAT object, which has no Ignore attribute. An unset
            /// value is therefore emitted as null rather than omitted.
            /// </summary>
            public class DutyTaxPayJson
            {
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                /// <summary>
                /// This shares its name with the trading-account nested class but adds CustomDuty,
                /// CounterVailDuty and SplAddDuty, giving twelve fields. The two are distinct
                /// types, so an instance of one cannot be assigned to a property of the other.
                /// </summary>
                public class ExciseCustomsVATJson
                {
                    public long CustomDuty { get; set; }
                    public long CounterVailDuty { get; set; }
                    public long SplAddDuty { get; set; }
                    public long UnionExciseDuty { get; set; }
                    public long ServiceTax { get; set; }
                    public long VATorSaleTax { get; set; }
                    public long CentralGoodServiceTax { get; set; }
                    public long StateGoodServiceTax { get; set; }
                    public long IntegratedGoodServiceTax { get; set; }
                    public long UnionTerrGoodServiceTax { get; set; }
                    public long OthDutyTaxCess { get; set; }
                    public long TotExciseCustomsVAT { get; set; }
                }
            }

            /// <summary>
            /// This is a list item for TradingaccountJSon.OtherOperatingRevenueDtls. Both keys are
            /// always written, so a null OperatingRevenueName appears as null.
            /// </summary>
            public class OtheroperatingrevenuedtlJSon
            {
                public string OperatingRevenueName { get; set; }
                public long OperatingRevenueAmt { get; set; }
            }

            /// <summary>
            /// This is a list item for TradingaccountJSon.OtherIncDtls. It has the same shape as
            /// OtherIncDtlsJSon below, but it is a separate type, so the two lists cannot share
            /// items.
            /// </summary>
            public class OtherincdtlJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }
            }

            /// <summary>
            /// The three main blocks (CreditsToPL, DebitsToPL, TaxProvAppr) and NoBooksOfAccPL are
            /// always written, as null if unset. The 44AD, 44ADA and 44AE lists and objects, and
            /// the NonResident entries, are dropped when null.
            /// </summary>
            public class PARTA_PLJSon
            {
                public CreditstoplJSon CreditsToPL { get; set; }
                public DebitstoplJSon DebitsToPL { get; set; }
                public TaxprovapprJSon TaxProvAppr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Persumptiveinc44adJSon PersumptiveInc44AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Persumptiveinc44adaJSon PersumptiveInc44ADA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44AEJSon> NatOfBus44AE { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<GoodsDtlsUs44AEJSon> GoodsDtlsUs44AE { get; set; }
                /// <summary>
                /// These three longs have no ShouldSerialize method, so they appear as 0 even when
                /// no 44AE data is present.
                /// </summary>
                public long TotalNumOfMonths { get; set; }
                public long TotalPrsumptvIncUs44EGoods { get; set; }
                public long TotalPrsumptvIncUs44E { get; set; }
                public NobooksofaccplJSon NoBooksOfAccPL { get; set; }
                public long TurnverFrmSpecActivity { get; set; }
                public long GrossProfit { get; set; }
                /// <summary>
                /// Json.NET calls this before writing GrossProfit. At 0 the key is absent. At 2500
                /// the output is "GrossProfit":2500. A negative value such as -300 is also written,
                /// because the test is != 0. On reading, an absent key leaves the default 0, so the
                /// value round-trips.
                /// </summary>
                public bool ShouldSerializeGrossProfit()  {  if (GrossProfit != 0) return true; else return false; }
                public long Expenditure { get; set; }
                /// <summary>
                /// This works the same way as GrossProfit: Expenditure is written only when
                /// non-zero. TurnverFrmSpecActivity and NetIncomeFrmSpecActivity have no such
                /// method and are always written.
                /// </summary>
                public bool ShouldSerializeExpenditure() { if (Expenditure != 0) return true; else return false; }
                public long NetIncomeFrmSpecActivity { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NonResidentPLDetailsJson> NonResidentPLDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NonResidentPLJson NonResidentPL { get; set; }
                /// <summary>
                /// This is a per-entry item of NonResidentPLDetails, keyed by the Section string.
                /// It is nested, so outside code names it PARTA_PLJSon.NonResidentPLDetailsJson.
                /// </summary>
                public class NonResidentPLDetailsJson
                {
                    public string Section { get; set; }
                    public long GrossReceipt { get; set; }
                    public long NetProfit { get; set; }
                }
                /// <summary>
                /// This is a single object with the same two amounts as each detail entry but
                /// without Section. Nothing here ties it to the sum of the NonResidentPLDetails
                /// entries.
                /// </summary>
                public class NonResidentPLJson
                {
                    public long GrossReceipt { get; set; }
                    public long NetProfit { get; set; }
                }
            }

            /// <summary>
            /// TotCreditsToPL is stored, not computed from GrossProfitTrnsfFrmTrdAcc and OthIncome.
            /// OthIncome has no Ignore attribute and is written as null when unset.
            /// </summary>
            public class CreditstoplJSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                public OthincomeJSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }
            }

            /// <summary>
            /// Most amounts are always written. LiabilityWrittenBack, AmtofInterest and AmtofRem
            /// are dropped when zero through their ShouldSerialize methods. OtherIncDtls is dropped
            /// when null. TotOthIncome is a stored value.
            /// </summary>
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJSon> OtherIncDtls { get; set; }
                public long LiabilityWrittenBack { get; set; }
                /// <summary>
                /// This returns true for any non-zero value, positive or negative, so only an exact
                /// 0 removes the key.
                /// </summary>
                public bool ShouldSerializeLiabilityWrittenBack() { if (LiabilityWrittenBack != 0) return true; else return false; }
                public long AmtofInterest { get; set; }
                public bool ShouldSerializeAmtofInterest() { if (AmtofInterest != 0) return true; else return false; }
                public long AmtofRem { get; set; }
                public bool ShouldSerializeAmtofRem() { if (AmtofRem != 0) return true; else return false; }
                public long MiscOthIncome { get; set; }
                public long TotOthIncome { get; set; }
            }

            /// <summary>
            /// This is a list item for OthincomeJSon.OtherIncDtls. NatureOfIncome and Amount are
            /// always written, even when null or 0.
            /// </summary>
            public class OtherIncDtlsJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }
            }

            /// <summary>
            /// Of the nested objects, only BadDebtDtls is dropped when null. EmployeeComp,
            /// Insurances, CommissionExpdrDtls, RoyalityDtls, ProfessionalConstDtls, RatesTaxesPays
            /// and InterestExpdrtDtls are written as null if left unset.
            /// </summary>
            public class DebitstoplJSon
            {
                public long Freight { get; set; }
                public long ConsumptionOfStores { get; set; }
                public long PowerFuel { get; set; }
                public long RentExpdr { get; set; }
                public long RepairsBldg { get; set; }
                public long RepairMach { get; set; }
                public EmployeecompJSon EmployeeComp { get; set; }
                public InsurancesJSon Insurances { get; set; }
                public long StaffWelfareExp { get; set; }
                public long Entertainment { get; set; }
                public long Hospitality { get; set; }
                public long Conference { get; set; }
                public long SalePromoExp { get; set; }
                public long Advertisement { get; set; }
                public CommissionexpdrdtlsJSon CommissionExpdrDtls { get; set; }
                public RoyalitydtlsJSon RoyalityDtls { get; set; }
                public ProfessionalconstdtlsJSon ProfessionalConstDtls { get; set; }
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
                public RatestaxespaysJSon RatesTaxesPays { get; set; }
                public long AuditFee { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                /// <summary>
                /// OtherExpenses is a stored long, separate from the OtherExpensesDtls list above.
                /// Nothing here sums the list's Amount values into it.
                /// </summary>
                public long OtherExpenses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BaddebtdtlsJSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                /// <summary>
                /// PBIDTA and PBT are plain stored values, like every other figure in this class.
                /// The caller must supply them.
                /// </summary>
                public long PBIDTA { get; set; }
                public InterestexpdrtdtlsJSon InterestExpdrtDtls { get; set; }
                public long DepreciationAmort { get; set; }
                public long PBT { get; set; }
                /// <summary>
                /// This is the item type of OtherExpensesDtls. It is nested, so code elsewhere
                /// names it DebitstoplJSon.OtherExpensesDtlsJson.
                /// </summary>
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }
            }

            /// <summary>
            /// All the longs except AmtPaidToNonRes are always written. TotEmployeeComp is a stored
            /// value.
            /// </summary>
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
                public string AnyCompPaidToNonRes { get; set; }
                /// <summary>
                /// String.IsNullOrEmpty treats null and "" alike, so both drop the key. A value of
                /// " " is still written.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes() { if (String.IsNullOrEmpty(AnyCompPaidToNonRes)) return false; else return true; }
                public long AmtPaidToNonRes { get; set; }
                /// <summary>
                /// AmtPaidToNonRes is written only when non-zero, independent of the
                /// AnyCompPaidToNonRes check above. One can therefore appear without the other.
                /// </summary>
                public bool ShouldSerializeAmtPaidToNonRes() { if (AmtPaidToNonRes != 0) return true; else return false; }
            }

            /// <summary>
            /// TotInsurances is stored. For example, MedInsur 12000 and LifeInsur 8000, with the
            /// others at 0, gives 20000 only if set by the caller.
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
            /// Total is not derived here. For example, NonResOtherCompany 3000 plus Others 7000
            /// becomes 10000 only when the caller assigns it.
            /// </summary>
            public class CommissionexpdrdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }

            /// <summary>
            /// This has the same three-field shape as the commission and professional classes, but
            /// it is a separate type. Total is likewise stored rather than summed.
            /// </summary>
            public class RoyalitydtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }

                public long Total { get; set; }
            }

            /// <summary>
            /// The NonResOtherCompany, Others and Total fields are always written. Total is
            /// whatever the caller assigned.
            /// </summary>
            public class ProfessionalconstdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }

            /// <summary>
            /// The unqualified ExciseCustomsVATJson here refers to neither
            /// TradingaccountJSon.ExciseCustomsVATJson nor DutyTaxPayJson.ExciseCustomsVATJson.
            /// Those nested types are not in scope inside this class.
            /// </summary>
            public class RatestaxespaysJSon
            {
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Each list has its own stored total beside it. The lists are dropped when null, while
            /// the totals, OthersAmtLt1Lakh and BadDebt are always written.
            /// </summary>
            public class BaddebtdtlsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BadDebtAmtDtlsJSon> BadDebtAmtDtls { get; set; }
                public long BadDebtAmtDtlsTotal { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPANNotAvlblDtlJSon> OthersPANNotAvlblDtl { get; set; }
                public long OthersPANNotAvlblDtlTotal { get; set; }
                public long OthersAmtLt1Lakh { get; set; }
                public long BadDebt { get; set; }
            }

            /// <summary>
            /// PAN is always written, even when null. Aadhaar is left out when null or empty.
            /// </summary>
            public class BadDebtAmtDtlsJSon
            {
                public string PAN { get; set; }
                public string Aadhaar { get; set; }
                public bool ShouldSerializeAadhaar() { if (String.IsNullOrEmpty(Aadhaar)) return false; else return true; }
                public long Amount { get; set; }
            }

            /// <summary>
            /// Name, FlatDoorBlockNumber, AreaLocality, TownCityDistrict, StateCode, CountryCode
            /// and Amount are always written. The remaining address parts are dropped when null,
            /// empty or zero.
            /// </summary>
            public class OthersPANNotAvlblDtlJSon
            {
                public string Name { get; set; }
                public string FlatDoorBlockNumber { get; set; }
                public string PremisesBuildingName { get; set; }
                public bool ShouldSerializePremisesBuildingName() { if (String.IsNullOrEmpty(PremisesBuildingName)) return false; else return true; }
                public string RoadStreetPostOffice { get; set; }
                public bool ShouldSerializeRoadStreetPostOffice() { if (String.IsNullOrEmpty(RoadStreetPostOffice)) return false; else return true; }
                public string AreaLocality { get; set; }
                public string TownCityDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                /// <summary>
                /// PinCode is a long, so "no value" can only be 0. That value is what removes the
                /// key.
                /// </summary>
                public bool ShouldSerializePinCode() { if (PinCode != 0) return true; else return false; }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode() { if (String.IsNullOrEmpty(ZipCode)) return false; else return true; }
                public long Amount { get; set; }
            }

            /// <summary>
            /// InterestExpdr is the stored field in this group, beside NonResOtherCompany and
            /// Others. Nothing here adds them together.
            /// </summary>
            public class InterestexpdrtdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long InterestExpdr { get; set; }
            }

            /// <summary>
            /// Every amount here is written as stored. For example, ProfitAfterTax is not
            /// calculated from the provision fields, so whatever fills the object sets it.
            /// </summary>
            public class TaxprovapprJSon
            {
                public long ProvForCurrTax { get; set; }
                public long ProvDefTax { get; set; }
                public long ProfitAfterTax { get; set; }
                public long BalBFPrevYr { get; set; }
                public long AmtAvlAppr { get; set; }
                public long TrfToReserves { get; set; }
                public long ProprietorAccBalTrf { get; set; }
            }

            /// <summary>
            /// Description is dropped when null or empty. NameOfBusiness and CodeAD are always
            /// written.
            /// </summary>
            public class NatOfBus44ADJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAD { get; set; }
                public string Description { get; set; }
                public bool ShouldSerializeDescription() { if (String.IsNullOrEmpty(Description)) return false; else return true; }
            }

            /// <summary>
            /// This matches NatOfBus44ADJSon except that the code key is CodeADA. The two are
            /// distinct types, so their lists cannot hold each other's items.
            /// </summary>
            public class NatOfBus44ADAJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeADA { get; set; }
                public string Description { get; set; }
                public bool ShouldSerializeDescription() { if (String.IsNullOrEmpty(Description)) return false; else return true; }
            }

            /// <summary>
            /// This has the same pattern again, with the key CodeAE. It is used as the item type of
            /// PARTA_PLJSon.NatOfBus44AE.
            /// </summary>
            public class NatOfBus44AEJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAE { get; set; }
                public string Description { get; set; }
                public bool ShouldSerializeDescription() { if (String.IsNullOrEmpty(Description)) return false; else return true; }
            }

            /// <summary>
            /// All five fields are always written. OwnedLeasedHiredFlag is a free string, and
            /// nothing here restricts its values.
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
            /// GrsTrnOverOrReceipt and TotPersumptiveInc44AD are always written. The bank, cash and
            /// other-mode splits and the 6Per and 8Per amounts are written only when non-zero.
            /// </summary>
            public class Persumptiveinc44adJSon
            {
                public long GrsTrnOverOrReceipt { get; set; }
                public long GrsTrnOverBank { get; set; }
                public bool ShouldSerializeGrsTrnOverBank() { if (GrsTrnOverBank != 0) return true; else return false; }
                public long GrsTotalTrnOverInCash { get; set; }
                public bool ShouldSerializeGrsTotalTrnOverInCash() { if (GrsTotalTrnOverInCash != 0) return true; else return false; }
                public long GrsTrnOverAnyOthMode { get; set; }
                public bool ShouldSerializeGrsTrnOverAnyOthMode() { if (GrsTrnOverAnyOthMode != 0) return true; else return false; }
                public long TotPersumptiveInc44AD { get; set; }
                public long PersumptiveInc44AD6Per { get; set; }
                public bool ShouldSerializePersumptiveInc44AD6Per() { if (PersumptiveInc44AD6Per != 0) return true; else return false; }
                public long PersumptiveInc44AD8Per { get; set; }
                public bool ShouldSerializePersumptiveInc44AD8Per() { if (PersumptiveInc44AD8Per != 0) return true; else return false; }
            }

            /// <summary>
            /// GrsReceipt is always written. GrsTrnOverBank44ADA, GrsTotalTrnOverInCash44ADA and
            /// TotPersumptiveInc44ADA are dropped when zero.
            /// </summary>
            public class Persumptiveinc44adaJSon
            {
                public long GrsTrnOverBank44ADA { get; set; }
                public bool ShouldSerializeGrsTrnOverBank44ADA() { if (GrsTrnOverBank44ADA != 0) return true; else return false; }
                public long GrsTotalTrnOverInCash44ADA { get; set; }
                public bool ShouldSerializeGrsTotalTrnOverInCash44ADA() { if (GrsTotalTrnOverInCash44ADA != 0) return true; else return false; }
                public long GrsTrnOverAnyOthMode44ADA { get; set; }
                public bool ShouldSerializeGrsGrsTrnOverAnyOthMode44ADA() { if (GrsTrnOverAnyOthMode44ADA != 0) return true; else return false; }
                public long GrsReceipt { get; set; }
                public long TotPersumptiveInc44ADA { get; set; }
                public bool ShouldSerializeTotPersumptiveInc44ADA() { if (TotPersumptiveInc44ADA != 0) return true; else return false; }
            }

            /// <summary>
            /// This holds two parallel sets of figures, one unsuffixed and one suffixed Prf, plus
            /// TotBusinessProfession. Every value is always written, and none is derived from the
            /// others.
            /// </summary>
            public class NobooksofaccplJSon
            {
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

            public partial class PARTA_OIJSon
            {
                /// <summary>
                /// MethodOfAcct, ChangeInAcctMethFlg and the other strings here have no
                /// ShouldSerialize check, so they are written even when null.
                /// </summary>
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                public long DecProOrIncLossUs145_2 { get; set; }
                /// <summary>
                /// This is the only nested object in this class that is dropped when null.
                /// NoCredToPLAmt and the AmtDisall objects are written as null when unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MethodOfValClgStkJson MethodOfValClgStk { get; set; }
                public NoCredToPLAmtJson NoCredToPLAmt { get; set; }
                public AmtDisallUs36Json AmtDisallUs36 { get; set; }
                public AmtDisallUs37Json AmtDisallUs37 { get; set; }
                public AmtDisallUs40Json AmtDisallUs40 { get; set; }
                public AmtDisallUs40AJson AmtDisallUs40A { get; set; }
                public AmtDisallUs43BPyNowAllJson AmtDisallUs43BPyNowAll { get; set; }
                public AmtDisall43BJson AmtDisall43B { get; set; }
                public AmtExciseCustomsVATOutstandingJson AmtExciseCustomsVATOutstanding { get; set; }
                public long DeemedProfUs33ABs { get; set; }
                /// <summary>
                /// DeemedProfUs33ABs is always written. DeemedProfUs33AB and DeemedProfUs33ABA
                /// appear only when non-zero.
                /// </summary>
                public long DeemedProfUs33AB { get; set; }
                public bool ShouldSerializeDeemedProfUs33AB(){ if (DeemedProfUs33AB != 0) return true; else return false; }
                public long DeemedProfUs33ABA { get; set; }
                public bool ShouldSerializeDeemedProfUs33ABA() { if (DeemedProfUs33ABA != 0) return true; else return false; }
                public long ProfTaxAmtUs41 { get; set; }
                public long PriorAmtIncCrDrPL { get; set; }
                public long AmountOfExpDisAllwUs14A { get; set; }
                public long InterestDisAllowUs23SMEAct { get; set; }
                public string ScheduleTPSAFlg { get; set; }

                /// <summary>
                /// All three strings are always written. EffectOnPL and DecProOrIncLossUs145_A are
                /// plain longs with no zero check.
                /// </summary>
                public class MethodOfValClgStkJson
                {
                    public string ValRawMaterial { get; set; }
                    public string ValFinishedGoods { get; set; }
                    public string ChngStockValMetFlg { get; set; }
                    public long EffectOnPL { get; set; }
                    public long DecProOrIncLossUs145_A { get; set; }
                }
                /// <summary>
                /// TotNoCredToPLAmt is stored alongside the five items. For example, Section28Items
                /// 2000 and CapReceipt 500 give 2500 only if the caller sets it.
                /// </summary>
                public class NoCredToPLAmtJson
                {
                    public long Section28Items { get; set; }
                    public long ProformaCreditsDue { get; set; }
                    public long PrevYrEscalClaim { get; set; }
                    public long OthItemInc { get; set; }
                    public long CapReceipt { get; set; }
                    public long TotNoCredToPLAmt { get; set; }
                }
                public partial class AmtDisallUs36Json
                {
                    /// <summary>
                    /// Each amount in this class is a long written even at 0. None of them has a
                    /// ShouldSerialize method or an attribute.
                    /// </summary>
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
                }
            }
        }
    }
}

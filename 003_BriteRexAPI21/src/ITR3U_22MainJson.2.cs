/*
 * Defines the Newtonsoft.Json data classes for the profit and loss, other-information,
 * quantity-detail and salary sections of a return document; the classes only hold values and do no
 * arithmetic. Parent classes point to child classes through properties, so serializing the outer
 * object walks down the whole tree in one pass. Output size is controlled in two ways:
 * `ShouldSerialize<Name>` methods drop zero numbers or empty strings, and
 * `NullValueHandling.Ignore` attributes drop null objects and lists. Every total is a plain
 * settable value, so callers must fill in parts and totals that agree with each other.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3U_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class PARTA_PLJSon
            {
                /// <summary>
                /// Only GrossProfit and Expenditure have serialize guards in this class, so
                /// TurnverFrmSpecActivity and NetIncomeFrmSpecActivity are written even when they
                /// are 0.
                /// </summary>
                public long TurnverFrmSpecActivity { get; set; }
                public long GrossProfit { get; set; }
                /// <summary>
                /// Newtonsoft.Json finds this method by its name, `ShouldSerialize` followed by the
                /// exact property name, and calls it before writing GrossProfit. A value of 0
                /// returns false and the key is left out; 1500 returns true and writes
                /// "GrossProfit":1500. Reading JSON back in is not affected.
                /// </summary>
                public bool ShouldSerializeGrossProfit()
                { if (GrossProfit != 0) return true; else return false; }
                public long Expenditure { get; set; }
                /// <summary>
                /// Works like the GrossProfit guard: an Expenditure of 0 removes the key from the
                /// output, and any other value, negatives included, is written.
                /// </summary>
                public bool ShouldSerializeExpenditure()
                { if (Expenditure != 0) return true; else return false; }
                public long NetIncomeFrmSpecActivity { get; set; }
            }
            /// <summary>
            /// GrossProfitTrnsfFrmTrdAcc, OthIncome and TotCreditsToPL are stored independently.
            /// Nothing here checks that TotCreditsToPL matches its parts, so the caller has to keep
            /// them consistent.
            /// </summary>
            public class CreditstoplJSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                /// <summary>
                /// This property has no NullValueHandling attribute, so a null OthIncome is handled
                /// by the serializer's general settings instead of being skipped here.
                /// </summary>
                public OthincomeJSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }
            }
            /// <summary>
            /// Each income line is a long with no guard, so all of them appear in the output even
            /// when they are 0. TotOthIncome is not worked out from the other fields.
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
                /// <summary>
                /// Only a null list is dropped. An empty list is not null, so it is written as [],
                /// and a list with two entries writes two NatureOfIncome/Amount objects.
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<OtherIncDtlsJSon> OtherIncDtls { get; set; }
                public long MiscOthIncome { get; set; }
                public long TotOthIncome { get; set; }
            }
            /// <summary>
            /// One named entry in the other-income list; nothing requires NatureOfIncome to be
            /// non-empty, and Amount is always written.
            /// </summary>
            public class OtherIncDtlsJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }
            }
            /// <summary>
            /// Holds the expense side as separate longs plus several grouped sub-objects. PBIDTA
            /// and PBT are stored values, not results calculated from the expense lines above them.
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

                /// <summary>
                /// An attribute applies to the next declaration even when blank lines come between,
                /// so the null-skipping here governs OtherExpensesDtls.
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]

                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                /// <summary>
                /// OtherExpenses is an unguarded long, so it is written even when the detail list
                /// above is skipped for being null.
                /// </summary>
                public long OtherExpenses { get; set; }
                /// <summary>
                /// A null BadDebtDtls removes the whole bad-debt block from the output. When it is
                /// not null, its own guards and attributes decide which of its fields appear.
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public BaddebtdtlsJSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                /// <summary>
                /// Like PBT and DepreciationAmort, this is set by the caller and written as given,
                /// including 0.
                /// </summary>
                public long PBIDTA { get; set; }
                public InterestexpdrtdtlsJSon InterestExpdrtDtls { get; set; }
                public long DepreciationAmort { get; set; }
                public long PBT { get; set; }
                /// <summary>
                /// This class is nested inside DebitstoplJSon, so code outside must refer to it as
                /// DebitstoplJSon.OtherExpensesDtlsJson. Its Amount is always written.
                /// </summary>
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }
            }
            /// <summary>
            /// The component fields and TotEmployeeComp are independent longs. Only the two
            /// non-resident fields at the end are left out when they are empty.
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
                /// Returns false for both null and "", so either one removes AnyCompPaidToNonRes
                /// from the output. Any other string, even whitespace, is written.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                { if (string.IsNullOrEmpty(AnyCompPaidToNonRes)) return false; else return true; }
                public long AmtPaidToNonRes { get; set; }
                /// <summary>
                /// An AmtPaidToNonRes of 0 is left out. This guard and the string guard above run
                /// separately, so either key can appear without the other.
                /// </summary>
                public bool ShouldSerializeAmtPaidToNonRes()
                { if (AmtPaidToNonRes != 0) return true; else return false; }
            }
            /// <summary>
            /// All five longs are written every time. TotInsurances is not calculated from the four
            /// insurance types.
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
            /// This class has the same three-field shape as RoyalitydtlsJSon and
            /// ProfessionalconstdtlsJSon. Total is supplied by the caller rather than summed from
            /// NonResOtherCompany and Others.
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
            /// <summary>
            /// Wraps one ExciseCustomsVATJson object. The property has no null attribute, so a null
            /// value goes through the serializer's default handling.
            /// </summary>
            public class RatestaxespaysJSon
            {
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// Keeps two detail lists, each with its own stored total. A null list is dropped, but
            /// its total long is still written, so a 0 total appears even when its list is absent.
            /// </summary>
            public class BaddebtdtlsJSon
            {
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<BadDebtAmtDtlsJSon> BadDebtAmtDtls { get; set; }
                /// <summary>
                /// This total sits next to the list instead of being derived from it. Two entries
                /// of 500 each only produce 1000 here if the caller sets 1000.
                /// </summary>
                public long BadDebtAmtDtlsTotal { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<OthersPANNotAvlblDtlJSon> OthersPANNotAvlblDtl { get; set; }
                public long OthersPANNotAvlblDtlTotal { get; set; }
                public long OthersAmtLt1Lakh { get; set; }
                public long BadDebt { get; set; }
            }
            /// <summary>
            /// PAN and Amount are always written. Aadhaar is written only when it is a non-empty
            /// string.
            /// </summary>
            public class BadDebtAmtDtlsJSon
            {
                public string PAN { get; set; }
                public string Aadhaar { get; set; }
                /// <summary>
                /// The usual string guard: null or "" drops the Aadhaar key, and any other value is
                /// written unchanged.
                /// </summary>
                public bool ShouldSerializeAadhaar()
                { if (string.IsNullOrEmpty(Aadhaar)) return false; else return true; }
                public long Amount { get; set; }
            }
            /// <summary>
            /// Holds a name and address for a bad-debt entry. Name, FlatDoorBlockNumber,
            /// AreaLocality, TownCityDistrict, StateCode, CountryCode and Amount are always
            /// written, while the building, road, pin and zip fields are left out when empty.
            /// </summary>
            public class OthersPANNotAvlblDtlJSon
            {
                public string Name { get; set; }
                public string FlatDoorBlockNumber { get; set; }
                public string PremisesBuildingName { get; set; }
                public bool ShouldSerializePremisesBuildingName()
                { if (string.IsNullOrEmpty(PremisesBuildingName)) return false; else return true; }
                public string RoadStreetPostOffice { get; set; }
                public bool ShouldSerializeRoadStreetPostOffice()
                { if (string.IsNullOrEmpty(RoadStreetPostOffice)) return false; else return true; }
                public string AreaLocality { get; set; }
                public string TownCityDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                /// <summary>
                /// PinCode is a long, so "not given" is represented as 0, which drops the key. A
                /// pin that was entered as 0 is dropped the same way.
                /// </summary>
                public bool ShouldSerializePinCode()
                { if (PinCode != 0) return true; else return false; }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                public long Amount { get; set; }
            }
            /// <summary>
            /// The three longs are independent and always written. InterestExpdr is not summed from
            /// NonResOtherCompany and Others.
            /// </summary>
            public class InterestexpdrtdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long InterestExpdr { get; set; }
            }
            /// <summary>
            /// These tax-provision and appropriation amounts are all written as stored.
            /// ProfitAfterTax and AmtAvlAppr are not calculated from the provisions or the
            /// brought-forward balance.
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
            /// The three NatOfBus classes have the same shape apart from the code property's name.
            /// Only Description is optional in the output.
            /// </summary>
            public class NatOfBus44ADJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAD { get; set; }
                public string Description { get; set; }
                /// <summary>
                /// Leaves Description out when it is null or "". NameOfBusiness and CodeAD are
                /// written even when they are empty.
                /// </summary>
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(Description)) return false; else return true;
                }
            }
            public class NatOfBus44ADAJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeADA { get; set; }
                public string Description { get; set; }
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(Description)) return false; else return true;
                }
            }
            public class NatOfBus44AEJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAE { get; set; }
                public string Description { get; set; }
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(Description)) return false; else return true;
                }
            }
            /// <summary>
            /// Each goods-vehicle entry writes all five fields, and nothing in this class links
            /// PresumptiveIncome to TonnageCapacity or HoldingPeriod.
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
            /// GrsTrnOverOrReceipt and TotPersumptiveInc44AD are always written. The bank and
            /// other-mode splits and the 6Per and 8Per amounts appear only when they are non-zero.
            /// </summary>
            public class Persumptiveinc44adJSon
            {
                public long GrsTrnOverOrReceipt { get; set; }
                public long GrsTrnOverBank { get; set; }
                public bool ShouldSerializeGrsTrnOverBank()
                { if (GrsTrnOverBank != 0) return true; else return false; }
                public long GrsTrnOverAnyOthMode { get; set; }
                public bool ShouldSerializeGrsTrnOverAnyOthMode()
                { if (GrsTrnOverAnyOthMode != 0) return true; else return false; }
                public long TotPersumptiveInc44AD { get; set; }
                public long PersumptiveInc44AD6Per { get; set; }
                /// <summary>
                /// When PersumptiveInc44AD6Per is 0 and PersumptiveInc44AD8Per is 2000, only the
                /// 8Per key is written. Each guard checks only its own property.
                /// </summary>
                public bool ShouldSerializePersumptiveInc44AD6Per()
                { if (PersumptiveInc44AD6Per != 0) return true; else return false; }
                public long PersumptiveInc44AD8Per { get; set; }
                public bool ShouldSerializePersumptiveInc44AD8Per()
                { if (PersumptiveInc44AD8Per != 0) return true; else return false; }
            }
            /// <summary>
            /// GrsReceipt is always written, while TotPersumptiveInc44ADA is left out at 0 by the
            /// guard below.
            /// </summary>
            public class Persumptiveinc44adaJSon
            {
                public long GrsReceipt { get; set; }
                public long TotPersumptiveInc44ADA { get; set; }
                public bool ShouldSerializeTotPersumptiveInc44ADA()
                { if (TotPersumptiveInc44ADA != 0) return true; else return false; }
            }
            /// <summary>
            /// The fields come in pairs, with and without the `Prf` suffix, and all of them are
            /// written. TotBusinessProfession is stored, not added up from the two NetProfit
            /// fields.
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
            /// <summary>
            /// Groups the other-information section and its disallowance sub-objects.
            /// MethodOfValClgStk is the only sub-object skipped when null; the rest go through the
            /// serializer's default null handling.
            /// </summary>
            public class PARTA_OIJSon
            {
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                public long DecProOrIncLossUs145_2 { get; set; }
                /// <summary>
                /// A null MethodOfValClgStk removes the whole stock-valuation block. When it is
                /// set, all five of its fields are written.
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public MethodOfValClgStkJson MethodOfValClgStk { get; set; }
                public NoCredToPLAmtJson NoCredToPLAmt { get; set; }
                public AmtDisallUs36Json AmtDisallUs36 { get; set; }
                public AmtDisallUs37Json AmtDisallUs37 { get; set; }
                public AmtDisallUs40Json AmtDisallUs40 { get; set; }
                public AmtDisallUs40AJson AmtDisallUs40A { get; set; }
                public AmtDisallUs43BPyNowAllJson AmtDisallUs43BPyNowAll { get; set; }
                public AmtDisall43BJson AmtDisall43B { get; set; }
                public AmtExciseCustomsVATOutstandingJson AmtExciseCustomsVATOutstanding { get; set; }
                /// <summary>
                /// Three fields have similar names. DeemedProfUs33ABs has no guard and is always
                /// written, while the next two are left out when they are 0.
                /// </summary>
                public long DeemedProfUs33ABs { get; set; }
                public long DeemedProfUs33AB { get; set; }
                public bool ShouldSerializeDeemedProfUs33AB()
                { if (DeemedProfUs33AB != 0) return true; else return false; }
                public long DeemedProfUs33ABA { get; set; }
                public bool ShouldSerializeDeemedProfUs33ABA()
                { if (DeemedProfUs33ABA != 0) return true; else return false; }
                public long ProfTaxAmtUs41 { get; set; }
                public long PriorAmtIncCrDrPL { get; set; }
                public long AmountOfExpDisAllwUs14A { get; set; }
                public string ScheduleTPSAFlg { get; set; }
                /// <summary>
                /// Two valuation strings, a change flag and two amounts, with no guards, so empty
                /// strings and zero amounts are written as they are.
                /// </summary>
                public class MethodOfValClgStkJson
                {
                    public string ValRawMaterial { get; set; }
                    public string ValFinishedGoods { get; set; }
                    public string ChngStockValMetFlg { get; set; }
                    public long EffectOnPL { get; set; }
                    public long DecProOrIncLossUs145_A { get; set; }
                }
                public class NoCredToPLAmtJson
                {
                    public long Section28Items { get; set; }
                    public long ProformaCreditsDue { get; set; }
                    public long PrevYrEscalClaim { get; set; }
                    public long OthItemInc { get; set; }
                    public long CapReceipt { get; set; }
                    public long TotNoCredToPLAmt { get; set; }
                }
                /// <summary>
                /// Each disallowance line and TotAmtDisallUs36 is written. The total is supplied by
                /// the caller, not added up from the lines above it.
                /// </summary>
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
                    public long TotAmtDisallUs36 { get; set; }
                }

                /// <summary>
                /// Like the section 36 block: separate lines and a stored TotAmtDisallUs37, with
                /// nothing checking that they agree.
                /// </summary>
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
                /// <summary>
                /// AmtDisallUs40PyNowAll comes after the total and is written as a separate value;
                /// it is not part of TotAmtDisallUs40.
                /// </summary>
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
                    public long TotAmtDisallUs40 { get; set; }
                    public long AmtDisallUs40PyNowAll { get; set; }
                }
                /// <summary>
                /// The five items and TotAmtDisallUs40A are independent longs, always written.
                /// </summary>
                public class AmtDisallUs40AJson
                {
                    public long AmtPaidUs40A2b { get; set; }
                    public long AmtGT20kCash { get; set; }
                    public long ProvPmtGrat { get; set; }
                    public long ContToSetupTrust { get; set; }
                    public long OthDisallow { get; set; }
                    public long TotAmtDisallUs40A { get; set; }
                }
                /// <summary>
                /// Holds one nested AmtUs43BNowAllJson. The sibling AmtDisall43BJson has its own
                /// inner class with the same field names, so a change made to one inner class does
                /// not carry over to the other.
                /// </summary>
                public class AmtDisallUs43BPyNowAllJson
                {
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
                        /// A long already defaults to 0, so this initializer does not change the
                        /// starting value. The field is written in every case, 0 included.
                        /// </summary>
                        public long SumPayaleLoanBrToFinComp { get; set; } = 0;
                    }
                }
                /// <summary>
                /// Its inner AmtUs43BJson has the same field names as the payable-now class above
                /// but is a separate type, so instances of the two cannot be assigned to each
                /// other.
                /// </summary>
                public class AmtDisall43BJson
                {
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
                /// <summary>
                /// Wraps the same ExciseCustomsVATJson type that RatestaxespaysJSon uses, so both
                /// places produce the same nested shape.
                /// </summary>
                public class AmtExciseCustomsVATOutstandingJson
                {
                    public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                }
            }
            /// <summary>
            /// TradingConcern and ManfactrConcern are each dropped when null, so a document can
            /// carry either one, both or neither.
            /// </summary>
            public class PARTA_QDJSon
            {
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TradingconcernJSon TradingConcern { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ManfactrconcernJSon ManfactrConcern { get; set; }
                public class TradingconcernJSon
                {
                    /// <summary>
                    /// This list has no null attribute. A TradingConcern that is set but whose
                    /// QuantitDet is null goes through the serializer's default null handling.
                    /// </summary>
                    public List<QuantitDetJson> QuantitDet { get; set; }
                }
                public class ManfactrconcernJSon
                {
                    public RawmaterialJSon RawMaterial { get; set; }
                    public FinishrbyprodJSon FinishrByProd { get; set; }
                    public class RawmaterialJSon
                    {
                        /// <summary>
                        /// Raw materials and finished goods each keep their own QuantitDetJson
                        /// list, which is the same item type the trading section uses.
                        /// </summary>
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                    public class FinishrbyprodJSon
                    {
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                }
                /// <summary>
                /// One stock line. OpeningStock, PurchaseQty, SaleQty, ClgStock and AnyShortExces
                /// are always written, and the consumption, manufacture and yield fields are left
                /// out when they are 0.
                /// </summary>
                public class QuantitDetJson
                {
                    public string ItemName { get; set; }
                    public string UnitOfMeasure { get; set; }
                    public long OpeningStock { get; set; }
                    public long PurchaseQty { get; set; }
                    public long PrevYrConsum { get; set; }
                    public bool ShouldSerializePrevYrConsum()
                    { if (PrevYrConsum != 0) return true; else return false; }
                    public long PrevyrManfact { get; set; }
                    public bool ShouldSerializePrevyrManfact()
                    { if (PrevyrManfact != 0) return true; else return false; }
                    public long SaleQty { get; set; }
                    public long ClgStock { get; set; }
                    /// <summary>
                    /// The guard below has to match this lowercase-first name exactly. If the
                    /// property is renamed and the method is not, Newtonsoft stops calling the
                    /// method and zero values start being written.
                    /// </summary>
                    public long yldFinisProd { get; set; }
                    public bool ShouldSerializeyldFinisProd()
                    { if (yldFinisProd != 0) return true; else return false; }
                    public long PercentYld { get; set; }
                    /// <summary>
                    /// PercentYld is a long, so a yield has to be stored as a whole number, and a
                    /// value of 0 drops the key.
                    /// </summary>
                    public bool ShouldSerializePercentYld()
                    { if (PercentYld != 0) return true; else return false; }
                    public long AnyShortExces { get; set; }
                }

            }

            public partial class ScheduleSJson
            {
                /// <summary>
                /// A null Salaries list or a null AllwncExemptUs10 object is dropped. The salary
                /// totals and deductions are stored longs and are written every time.
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }
                public long TotalGrossSalary { get; set; }
                public long AllwncExtentExemptUs10 { get; set; }
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }
                public long NetSalary { get; set; }
                public long Increliefus89A { get; set; }
                /// <summary>
                /// Because long cannot be null, this attribute never causes DeductionUS16 to be
                /// skipped; the value is written every time, 0 included.
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public long DeductionUS16 { get; set; }
                public long DeductionUnderSection16ia { get; set; }
                public long EntertainmntalwncUs16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                /// <summary>
                /// TotIncUnderHeadSalaries is set by the caller and is not calculated from
                /// NetSalary minus the deductions.
                /// </summary>
                public long TotIncUnderHeadSalaries { get; set; }
                public partial class SalariesJson
                {
                    public string NameOfEmployer { get; set; }
                    public string NatureOfEmployment { get; set; }
                    public string TANofEmployer { get; set; }
                    /// <summary>
                    /// Null or "" removes TANofEmployer from the output. NameOfEmployer and
                    /// NatureOfEmployment have no guard and are always written.
                    /// </summary>
                    public bool ShouldSerializeTANofEmployer()
                    { if (string.IsNullOrEmpty(TANofEmployer)) return false; else return true; }
                    /// <summary>
                    /// A null AddressDetail removes the employer address block entirely. When it is
                    /// set, AddressDetailJson's own members decide what is written.
                    /// </summary>
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public AddressDetailJson AddressDetail { get; set; }
                }
            }
        }

    }
}

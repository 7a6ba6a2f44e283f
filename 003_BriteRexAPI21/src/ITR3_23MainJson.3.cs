/*
 * Defines plain data classes, all nested in ITR3_23MainJson.ITRJSon, that Newtonsoft.Json writes
 * to and reads from one nested JSON document. Every value is an auto-property, mostly long amounts
 * and strings, so the only logic is deciding which keys get written. NullValueHandling.Ignore
 * drops null objects and lists. ShouldSerializeX methods, which the serializer finds by name, drop
 * zero numbers and null or empty strings. Parent classes such as DebitstoplJSon, PARTA_OIJSon and
 * ScheduleSJson reach the leaf classes through properties, so serializing a parent also writes the
 * children it references. Totals are stored as given and nothing here derives them from their
 * parts.
 */
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class OtherIncDtlsJSon
            {
            }
            /// <summary>
            /// Flat list of expense amounts plus nested breakdown objects. Plain long amounts have
            /// no ShouldSerialize method, so a zero is still written as 0. A missing key on reading
            /// leaves the property at 0, or at null for an object.
            /// </summary>
            public class DebitstoplJSon
            {
                public long Freight { get; set; }
                public long ConsumptionOfStores { get; set; }
                public long PowerFuel { get; set; }
                public long RentExpdr { get; set; }
                public long RepairsBldg { get; set; }
                public long RepairMach { get; set; }
                /// <summary>
                /// Nested objects without an attribute are written as JSON null when unset, unless
                /// the serializer settings say otherwise. Unlike OtherExpensesDtls and BadDebtDtls,
                /// they are not dropped.
                /// </summary>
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
                /// A null list drops the key entirely. An empty list is not null, so it is still
                /// written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                /// <summary>
                /// Stored separately from OtherExpensesDtls. With entries of 300 and 200, nothing
                /// here sets this to 500, so the caller must keep the two in step.
                /// </summary>
                public long OtherExpenses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BaddebtdtlsJSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                /// <summary>
                /// Stored as given, like PBT below. No code in this class derives either value from
                /// the expense amounts above.
                /// </summary>
                public long PBIDTA { get; set; }
                public InterestexpdrtdtlsJSon InterestExpdrtDtls { get; set; }
                public long DepreciationAmort { get; set; }
                public long PBT { get; set; }

                /// <summary>
                /// One entry of OtherExpensesDtls, pairing a free-text nature with its amount. Both
                /// keys are always written, even when the text is null or the amount is 0.
                /// </summary>
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }
            }
            /// <summary>
            /// Breakdown of employee-related amounts. The last two members are written only when
            /// they carry a value.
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
                /// <summary>
                /// Not computed from the fields above. A caller that changes one component must
                /// update this total as well.
                /// </summary>
                public long TotEmployeeComp { get; set; }
                public string AnyCompPaidToNonRes { get; set; }
                /// <summary>
                /// Newtonsoft calls this before writing AnyCompPaidToNonRes. Null and "" both
                /// return false, so the key is dropped. NullValueHandling.Ignore alone would drop
                /// only null and still write "". Whitespace such as " " is not empty, so it is
                /// written.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(AnyCompPaidToNonRes)) { return false; } else { return true; }
                }
                public long AmtPaidToNonRes { get; set; }
                /// <summary>
                /// Only an exact zero drops the key. A negative amount such as -5 is non-zero and
                /// is written. On reading, an absent key leaves 0, so a zero value survives a
                /// write-then-read cycle unchanged.
                /// </summary>
                public bool ShouldSerializeAmtPaidToNonRes()
                {
                    if (AmtPaidToNonRes != 0) { return true; } else { return false; }
                }
            }
            /// <summary>
            /// Four insurance amounts and their total, all always written. TotInsurances is not
            /// summed from the other four here.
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
            /// Shares its shape with RoyalitydtlsJSon and ProfessionalconstdtlsJSon. They are
            /// separate types, so a value of one cannot be assigned to a property typed as another.
            /// </summary>
            public class CommissionexpdrdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Same three-amount shape as the commission class. Total is stored as given rather
            /// than computed from NonResOtherCompany and Others.
            /// </summary>
            public class RoyalitydtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Third class with the NonResOtherCompany/Others/Total shape. All three keys are
            /// written even when zero.
            /// </summary>
            public class ProfessionalconstdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Only wraps an ExciseCustomsVATJson. The same inner type is also wrapped by
            /// AmtExciseCustomsVATOutstandingJson further down.
            /// </summary>
            public class RatestaxespaysJSon
            {
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// Holds two optional detail lists, each with its own total, plus further amounts.
            /// Either list is dropped when null. With two entries of 100 and 250,
            /// BadDebtAmtDtlsTotal is not set to 350 by anything here.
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
            /// PAN has no condition, so it is written even when null or empty. Aadhaar is written
            /// only when it has text.
            /// </summary>
            public class BadDebtAmtDtlsJSon
            {
                public string PAN { get; set; }
                public string Aadhaar { get; set; }
                /// <summary>
                /// Returns false for null or "", so that key is omitted and the other keys of the
                /// entry are still written.
                /// </summary>
                public bool ShouldSerializeAadhaar()
                {
                    if (String.IsNullOrEmpty(Aadhaar)) { return false; } else { return true; }
                }
                public long Amount { get; set; }
            }
            /// <summary>
            /// Name, locality, town, state and country codes and Amount are always written. The
            /// four members with ShouldSerialize methods are dropped when empty or zero.
            /// </summary>
            public class OthersPANNotAvlblDtlJSon
            {
                public string Name { get; set; }
                public string FlatDoorBlockNumber { get; set; }
                public string PremisesBuildingName { get; set; }
                public bool ShouldSerializePremisesBuildingName()
                {
                    if (string.IsNullOrEmpty(PremisesBuildingName)) { return false; } else { return true; }
                }
                public string RoadStreetPostOffice { get; set; }
                public bool ShouldSerializeRoadStreetPostOffice()
                {
                    if (string.IsNullOrEmpty(RoadStreetPostOffice)) { return false; } else { return true; }
                }
                public string AreaLocality { get; set; }
                public string TownCityDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                /// <summary>
                /// A PinCode of 0 is treated as absent. A real value is written as a number, not as
                /// text.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode != 0) { return true; } else { return false; }
                }
                public string ZipCode { get; set; }
                /// <summary>
                /// ZipCode and PinCode are checked independently. Both can be written, or both
                /// dropped, and nothing here makes the caller choose one.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode)) { return false; } else { return true; }
                }
                public long Amount { get; set; }
            }
            /// <summary>
            /// Unlike the commission and royalty classes, the combined amount here is InterestExpdr
            /// rather than Total. It is not derived from the other two.
            /// </summary>
            public class InterestexpdrtdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long InterestExpdr { get; set; }
            }
            /// <summary>
            /// Tax provision and appropriation amounts, with no ShouldSerialize methods. Every key,
            /// including zeros, is always written.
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
            /// NameOfBusiness and CodeAD are always written. Description appears only when
            /// non-empty.
            /// </summary>
            public class NatOfBus44ADJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAD { get; set; }
                public string Description { get; set; }
                /// <summary>
                /// A whitespace-only description passes IsNullOrEmpty and is written as is.
                /// </summary>
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(Description)) { return false; } else { return true; }
                }
            }
            /// <summary>
            /// Same layout as NatOfBus44ADJSon, but the code key is CodeADA. The two types are not
            /// interchangeable.
            /// </summary>
            public class NatOfBus44ADAJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeADA { get; set; }
                public string Description { get; set; }
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(Description)) { return false; } else { return true; }
                }
            }
            /// <summary>
            /// Third variant of the business-nature class, with CodeAE as its code key and the same
            /// optional Description rule.
            /// </summary>
            public class NatOfBus44AEJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAE { get; set; }
                public string Description { get; set; }
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(Description)) { return false; } else { return true; }
                }
            }
            /// <summary>
            /// One goods-carriage entry whose five keys are always written. TonnageCapacity and
            /// HoldingPeriod are whole numbers, so fractional values cannot be held.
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
            /// GrsTrnOverOrReceipt and TotPersumptiveInc44AD are always written. The four split
            /// amounts are written only when non-zero. For example, GrsTrnOverBank 0 and
            /// GrsTrnOverAnyOthMode 40000 produce only the GrsTrnOverAnyOthMode key.
            /// </summary>
            public class Persumptiveinc44adJSon
            {
                public long GrsTrnOverOrReceipt { get; set; }
                public long GrsTrnOverBank { get; set; }
                public bool ShouldSerializeGrsTrnOverBank()
                {
                    if (GrsTrnOverBank != 0) { return true; } else { return false; }
                }
                public long GrsTrnOverAnyOthMode { get; set; }
                public bool ShouldSerializeGrsTrnOverAnyOthMode()
                {
                    if (GrsTrnOverAnyOthMode != 0) { return true; } else { return false; }
                }
                public long TotPersumptiveInc44AD { get; set; }
                public long PersumptiveInc44AD6Per { get; set; }
                /// <summary>
                /// The two percentage-named amounts are checked separately, so either, both or
                /// neither can appear. Nothing checks that they add up to TotPersumptiveInc44AD.
                /// </summary>
                public bool ShouldSerializePersumptiveInc44AD6Per()
                {
                    if (PersumptiveInc44AD6Per != 0) { return true; } else { return false; }
                }
                public long PersumptiveInc44AD8Per { get; set; }
                public bool ShouldSerializePersumptiveInc44AD8Per()
                {
                    if (PersumptiveInc44AD8Per != 0) { return true; } else { return false; }
                }
            }
            /// <summary>
            /// GrsReceipt is always written. The total is dropped when it is 0.
            /// </summary>
            public class Persumptiveinc44adaJSon
            {
                public long GrsReceipt { get; set; }
                public long TotPersumptiveInc44ADA { get; set; }
                public bool ShouldSerializeTotPersumptiveInc44ADA()
                {
                    if (TotPersumptiveInc44ADA != 0) { return true; } else { return false; }
                }
            }
            /// <summary>
            /// Two parallel sets of receipt, profit and expense amounts, the second distinguished
            /// by the Prf suffix, plus one combined figure. All thirteen keys are always written,
            /// and TotBusinessProfession is not summed here.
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
            /// Answers and nested disallowance blocks. Only MethodOfValClgStk is dropped when null;
            /// the other nested objects are written as null when unset.
            /// </summary>
            public class PARTA_OIJSon
            {
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                public long DecProOrIncLossUs145_2 { get; set; }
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
                /// <summary>
                /// DeemedProfUs33ABs is always written, while DeemedProfUs33AB and
                /// DeemedProfUs33ABA below are written only when non-zero.
                /// </summary>
                public long DeemedProfUs33ABs { get; set; }
                public long DeemedProfUs33AB { get; set; }
                public bool ShouldSerializeDeemedProfUs33AB()
                {
                    if (DeemedProfUs33AB != 0) { return true; } else { return false; }
                }
                public long DeemedProfUs33ABA { get; set; }
                public bool ShouldSerializeDeemedProfUs33ABA()
                {
                    if (DeemedProfUs33ABA != 0) { return true; } else { return false; }
                }
                public long ProfTaxAmtUs41 { get; set; }
                public long PriorAmtIncCrDrPL { get; set; }
                public long AmountOfExpDisAllwUs14A { get; set; }
                public string ScheduleTPSAFlg { get; set; }
                /// <summary>
                /// Stock valuation answers kept as strings, plus two amounts. The owning property
                /// omits the whole object when it is null.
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
                /// Five item amounts and TotNoCredToPLAmt, all always written. The total is not
                /// computed from the items.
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
                /// <summary>
                /// Each disallowance component is stored separately from TotAmtDisallUs36, which
                /// must be kept consistent by whoever fills the object.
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
                /// Same pattern as the class above: nine components and an independent
                /// TotAmtDisallUs37.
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
                /// Besides the components and TotAmtDisallUs40, this class carries
                /// AmtDisallUs40PyNowAll as a separate amount outside that total.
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
                /// OthDisallow shares its name with a member of AmtDisallUs40Json, but the two are
                /// separate properties on separate types.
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
                /// Wraps AmtUs43BNowAllJson. It has the same member names as AmtUs43BJson under
                /// AmtDisall43BJson, but they are distinct types, so values must be copied field by
                /// field.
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
                        /// The initializer gives 0, which is already the default for long. A new
                        /// object reads 0 here with or without it.
                        /// </summary>
                        public long SumPayaleLoanBrToFinComp { get; set; } = 0;
                    }
                }
                /// <summary>
                /// Second 43B wrapper, referenced by PARTA_OIJSon.AmtDisall43B. Every amount inside
                /// is always written.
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
                public class AmtExciseCustomsVATOutstandingJson
                {
                    public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                }
            }
            /// <summary>
            /// Either concern block may be left null and is then omitted, so a document can carry
            /// the trading block, the manufacturing block, both or neither.
            /// </summary>
            public class PARTA_QDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingconcernJSon TradingConcern { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManfactrconcernJSon ManfactrConcern { get; set; }
                public class TradingconcernJSon
                {
                    /// <summary>
                    /// This list has no NullValueHandling attribute, so a null list is written as
                    /// null rather than dropped.
                    /// </summary>
                    public List<QuantitDetJson> QuantitDet { get; set; }
                }
                public class ManfactrconcernJSon
                {
                    /// <summary>
                    /// RawMaterial and FinishrByProd both hold lists of the same QuantitDetJson
                    /// type. One entry class describes items in both places.
                    /// </summary>
                    public RawmaterialJSon RawMaterial { get; set; }
                    public FinishrbyprodJSon FinishrByProd { get; set; }
                    public class RawmaterialJSon
                    {
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                    public class FinishrbyprodJSon
                    {
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                }
                /// <summary>
                /// One item line. Name, unit, opening, purchase, sale, closing stock and
                /// AnyShortExces are always written. The four optional quantities are dropped when
                /// zero.
                /// </summary>
                public class QuantitDetJson
                {
                    public string ItemName { get; set; }
                    public string UnitOfMeasure { get; set; }
                    public long OpeningStock { get; set; }
                    public long PurchaseQty { get; set; }
                    public long PrevYrConsum { get; set; }
                    public bool ShouldSerializePrevYrConsum()
                    {
                        if (PrevYrConsum != 0) { return true; } else { return false; }
                    }
                    public long PrevyrManfact { get; set; }
                    public bool ShouldSerializePrevyrManfact()
                    {
                        if (PrevyrManfact != 0) { return true; } else { return false; }
                    }
                    public long SaleQty { get; set; }
                    public long ClgStock { get; set; }
                    public long yldFinisProd { get; set; }
                    /// <summary>
                    /// Newtonsoft matches this method by the exact text "ShouldSerialize" plus the
                    /// property name, lowercase y included. Renaming yldFinisProd without renaming
                    /// this method would make the zero check stop applying.
                    /// </summary>
                    public bool ShouldSerializeyldFinisProd()
                    {
                        if (yldFinisProd != 0) { return true; } else { return false; }
                    }
                    public long PercentYld { get; set; }
                    /// <summary>
                    /// PercentYld is a long, so only whole percentages can be held. A zero is
                    /// treated as absent and dropped.
                    /// </summary>
                    public bool ShouldSerializePercentYld()
                    {
                        if (PercentYld != 0) { return true; } else { return false; }
                    }
                    public long AnyShortExces { get; set; }
                }
            }
            public partial class ScheduleSJson
            {
                /// <summary>
                /// A null Salaries list drops the key. The totals below are separate fields that
                /// this class does not compute from the list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }
                public long TotalGrossSalary { get; set; }
                /// <summary>
                /// AllwncExtentExemptUs10 holds an amount, while AllwncExemptUs10 below holds a
                /// detail object that is dropped when null.
                /// </summary>
                public long AllwncExtentExemptUs10 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }
                public long NetSalary { get; set; }
                public long Increliefus89A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long DeductionUS16 { get; set; }
                public long DeductionUnderSection16ia { get; set; }
                public long EntertainmntalwncUs16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                /// <summary>
                /// Stored as given. No code here derives it from NetSalary and the deductions
                /// above.
                /// </summary>
                public long TotIncUnderHeadSalaries { get; set; }

                public partial class SalariesJson
                {
                    /// <summary>
                    /// NameOfEmployer and NatureOfEmployment are always written. TANofEmployer is
                    /// dropped when null or empty.
                    /// </summary>
                    public string NameOfEmployer { get; set; }
                    public string NatureOfEmployment { get; set; }
                    public string TANofEmployer { get; set; }
                    public bool ShouldSerializeTANofEmployer()
                    {
                        if (string.IsNullOrEmpty(TANofEmployer)) { return false; } else { return true; }
                    }
                    /// <summary>
                    /// AddressDetail and Salarys are each dropped when null, so an entry can carry
                    /// only the employer name, nature and optional TAN.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailJson AddressDetail { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalarysJson Salarys { get; set; }
                    public class SalarysJson
                    {
                        /// <summary>
                        /// GrossSalary is not summed from Salary, ValueOfPerquisites and
                        /// ProfitsinLieuOfSalary. Each amount is kept as set.
                        /// </summary>
                        public long GrossSalary { get; set; }
                        public long Salary { get; set; }
                        /// <summary>
                        /// Each amount is paired with an optional detail object, dropped when null,
                        /// so an amount can be written without its breakdown.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfSalaryJson NatureOfSalary { get; set; }
                        public long ValueOfPerquisites { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfPerquisitesJson NatureOfPerquisites { get; set; }
                        public long ProfitsinLieuOfSalary { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfProfitInLieuOfSalaryJson NatureOfProfitInLieuOfSalary { get; set; }
                        public long IncomeNotified89A { get; set; }
                        /// <summary>
                        /// The list is dropped when null, while IncomeNotified89A beside it is
                        /// always written. The amount stays present even with no detail entries.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                        public long IncomeNotifiedOther89A { get; set; }
                        public long IncomeNotifiedPrYr89A { get; set; }
                    }
                }
            }
        }
    }
}

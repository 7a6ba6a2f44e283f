/*
 * Plain data classes that Newtonsoft.Json converts to and from a nested JSON tree of accounting
 * and tax figures: a trading account, profit and loss credits and debits, presumptive-income
 * blocks and other-information disallowances. A parent holds child objects or lists of children,
 * so serializing a root walks down through TradingaccountJSon, PARTA_PLJSon and PARTA_OIJSon into
 * their detail classes. Amounts are long and start at 0, and strings start at null. Two things
 * leave keys out of the output: [JsonProperty(NullValueHandling = Ignore)] drops a null list or
 * object, and public bool ShouldSerializeX methods, which Newtonsoft finds by name, drop X when it
 * is 0 or an empty string. Totals are plain settable values; no code here sums their parts.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Schema;
namespace BriteRex.API21
{
    public partial class ITR3U_24MainJson
    {

        public partial class ITRJSon
        {
            public partial class TradingaccountJSon
            {
                /// <summary>
                /// Nothing in this class drops a long at 0, so each amount here is written as a
                /// number even when unset. A JSON key is read back into the property whose name it
                /// matches.
                /// </summary>
                public long OperatingRevenueTotal { get; set; }
                public long SalesGrossReceiptsTotal { get; set; }
                public long GrossRcptFromProfession { get; set; }
                /// <summary>
                /// This resolves to the ExciseCustomsVATJson nested inside this class, with nine
                /// amounts, because a nested type shadows same-named types further out.
                /// DutyTaxPayJson below declares its own variant, and that one adds customs,
                /// countervailing and special additional duty.
                /// </summary>
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                public long TotRevenueFrmOperations { get; set; }
                public long ClsngStckOfFinishedStcks { get; set; }
                /// <summary>
                /// The JSON key comes from the property name, so changing this spelling changes the
                /// key that is written and the key that is matched on reading.
                /// </summary>
                public long TardingAccTotCred { get; set; }
                public long OpngStckOfFinishedStcks { get; set; }
                public long Purchases { get; set; }
                public long DirectExpenses { get; set; }
                public long CarriageInward { get; set; }
                public long PowerAndFuel { get; set; }
                /// <summary>
                /// Ignore is set on this property, so it holds whatever the serializer-wide setting
                /// is. A null list leaves the OtherIncDtls key out entirely, while an empty list is
                /// still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherincdtlJSon> OtherIncDtls { get; set; }
                public long DirectExpensesTotal { get; set; }
                /// <summary>
                /// The type is found by outer scope as ITRJSon.DutyTaxPayJson. Its nested
                /// ExciseCustomsVATJson holds twelve amounts, against nine in this class's own type
                /// of the same name.
                /// </summary>
                public DutyTaxPayJson DutyTaxPay { get; set; }
                public long GoodsCostPrdcdFrmMA { get; set; }
                public long GrossProfitFrmBusProf { get; set; }
                public long TurnoverIntradayTrd { get; set; }
                public long IncomeIntradayTrd { get; set; }
                /// <summary>
                /// TotExciseCustomsVAT is stored as assigned. For example, parts of 100 and 18 with
                /// a total left unset serialize with TotExciseCustomsVAT as 0.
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
                    public long TotExciseCustomsVAT { get; set; }

                }

            }
            /// <summary>
            /// This class is declared beside TradingaccountJSon, not inside it, and owns its own
            /// ExciseCustomsVATJson. Outside code must write DutyTaxPayJson.ExciseCustomsVATJson to
            /// name this variant. It is a different type from
            /// TradingaccountJSon.ExciseCustomsVATJson, and neither can be assigned to the other.
            /// </summary>
            public class DutyTaxPayJson
            {
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                public class ExciseCustomsVATJson
                {

                    /// <summary>
                    /// The first three duty fields exist only in this variant. The remaining nine
                    /// match the trading-account variant name for name.
                    /// </summary>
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
            /// Pairs a free-text revenue name with an amount. Nothing here omits either one, so an
            /// unset name is written as null.
            /// </summary>
            public class OtheroperatingrevenuedtlJSon
            {
                public string OperatingRevenueName { get; set; }

                public long OperatingRevenueAmt { get; set; }


            }
            /// <summary>
            /// Element type of TradingaccountJSon.OtherIncDtls. It has the same two members as
            /// OtherIncDtlsJSon, which OthincomeJSon uses, but the two are distinct types, and a
            /// list of one cannot be assigned to a property of the other.
            /// </summary>
            public class OtherincdtlJSon
            {
                public string NatureOfIncome { get; set; }

                public long Amount { get; set; }
            }

            /// <summary>
            /// Groups the P&amp;L credits, debits and tax appropriation with the presumptive
            /// blocks. Each 44AD, 44ADA and 44AE list and object is dropped when null, so filling
            /// only one block writes only that block's keys.
            /// </summary>
            public class PARTA_PLJSon
            {
                public CreditstoplJSon CreditsToPL { get; set; }
                public DebitstoplJSon DebitsToPL { get; set; }
                public TaxprovapprJSon TaxProvAppr { get; set; }

                /// <summary>
                /// The nature-of-business list and the presumptive-income object beside it are
                /// independent. Either can be null and omitted while the other is written.
                /// </summary>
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
                /// <summary>
                /// Element type GoodsDtlsUs44AEJSon holds one row per goods carriage. A null list
                /// drops the key, but an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<GoodsDtlsUs44AEJSon> GoodsDtlsUs44AE { get; set; }
                /// <summary>
                /// These three amounts have no ignore rule or ShouldSerialize method. They are
                /// written as 0 even when the 44AE lists above are null and omitted.
                /// </summary>
                public long TotalNumOfMonths { get; set; }
                public long TotalPrsumptvIncUs44EGoods { get; set; }
                public long TotalPrsumptvIncUs44E { get; set; }
                /// <summary>
                /// NoBooksOfAccPL carries no ignore rule, so a null value here is written as null
                /// unless the serializer settings drop nulls.
                /// </summary>
                public NobooksofaccplJSon NoBooksOfAccPL { get; set; }

                public long TurnverFrmSpecActivity { get; set; }
                public long GrossProfit { get; set; }
                /// <summary>
                /// Newtonsoft calls a public bool method named ShouldSerialize plus the property
                /// name, and it skips the property when that method returns false. Only exact zero
                /// is tested: GrossProfit 0 drops the key, while 2500 or -300 is written. Renaming
                /// the property without renaming this method silently loses the rule.
                /// </summary>
                public bool ShouldSerializeGrossProfit()
                {
                    if (GrossProfit != 0L)
                        return true;
                    else
                        return false;
                }
                public long Expenditure { get; set; }
                /// <summary>
                /// The same zero test applies to Expenditure. These methods affect only writing, so
                /// a document without the key reads back as 0.
                /// </summary>
                public bool ShouldSerializeExpenditure()
                {
                    if (Expenditure != 0L)
                        return true;
                    else
                        return false;
                }
                
                /// <summary>
                /// NetIncomeFrmSpecActivity has no matching method. It is still written as 0 when
                /// GrossProfit and Expenditure are both 0 and omitted.
                /// </summary>
                public long NetIncomeFrmSpecActivity { get; set; }

            }
            /// <summary>
            /// TotCreditsToPL is a stored figure, separate from GrossProfitTrnsfFrmTrdAcc and
            /// OthIncome; nothing here adds them up.
            /// </summary>
            public class CreditstoplJSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                public OthincomeJSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }

            }
            /// <summary>
            /// Every amount in this class is written whatever its value. Only the OtherIncDtls list
            /// can drop out, and it does so only when null.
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
                public long MiscOthIncome { get; set; }
                public long TotOthIncome { get; set; }
            }
            public class OtherIncDtlsJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }
            }
            /// <summary>
            /// Flat amounts are mixed with nested breakdown objects. The breakdowns from
            /// EmployeeComp through InterestExpdrtDtls have no ignore rule, so a null one is
            /// written as null unless the serializer settings drop nulls. OtherExpensesDtls and
            /// BadDebtDtls are left out when null.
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
                /// Declared inside DebitstoplJSon, so outside code must name it
                /// DebitstoplJSon.OtherExpensesDtlsJson. Its text field is ExpenseNature, not the
                /// NatureOfIncome used by the income detail types.
                /// </summary>
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }
                public long OtherExpenses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BaddebtdtlsJSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                /// <summary>
                /// PBIDTA and PBT are stored as assigned. This class does not derive them from the
                /// expense lines, InterestExpdrtDtls or DepreciationAmort.
                /// </summary>
                public long PBIDTA { get; set; }
                public InterestexpdrtdtlsJSon InterestExpdrtDtls { get; set; }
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
                /// <summary>
                /// TotEmployeeComp is written as assigned, independent of the ten components above
                /// it.
                /// </summary>
                public long TotEmployeeComp { get; set; }
                public string AnyCompPaidToNonRes { get; set; }
                /// <summary>
                /// IsNullOrEmpty treats null and "" alike, so both drop the key, while a single
                /// space is not empty and is written. The amount below has its own zero test: a
                /// flag of "Y" with an amount of 0 writes the flag only.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(AnyCompPaidToNonRes))
                        return false;
                    else
                        return true;
                }
                public long AmtPaidToNonRes { get; set; }
                /// <summary>
                /// Only a non-zero AmtPaidToNonRes is written. Its presence does not depend on
                /// whether AnyCompPaidToNonRes is set.
                /// </summary>
                public bool ShouldSerializeAmtPaidToNonRes()
                {
                    if (AmtPaidToNonRes != 0L)
                        return true;
                    else
                        return false;
                }


            }
            public class InsurancesJSon
            {
                public long MedInsur { get; set; }
                public long LifeInsur { get; set; }
                public long KeyManInsur { get; set; }
                public long OthInsur { get; set; }
                /// <summary>
                /// TotInsurances is kept separately from the four insurance lines and is not
                /// recomputed from them.
                /// </summary>
                public long TotInsurances { get; set; }

            }
            /// <summary>
            /// This class has the same three fields as RoyalitydtlsJSon and
            /// ProfessionalconstdtlsJSon. The three remain distinct types, so each DebitstoplJSon
            /// property accepts only its own type. Total is stored, not summed from the other two.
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
            /// Adds a level of nesting, so the JSON reads RatesTaxesPays, then ExciseCustomsVAT,
            /// then the individual amounts.
            /// </summary>
            public class RatestaxespaysJSon
            {
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }

            }
            /// <summary>
            /// Two optional detail lists, each followed by a stored total. The totals,
            /// OthersAmtLt1Lakh and BadDebt are written every time, while a null list drops only
            /// its own key. BadDebtAmtDtlsTotal is not checked against the sum of the Amount values
            /// in the list.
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
            public class BadDebtAmtDtlsJSon
            {
                public string PAN { get; set; }
                public string Aadhaar { get; set; }
                /// <summary>
                /// Aadhaar is omitted when null or "". PAN has no such method, so an unset PAN is
                /// written as null.
                /// </summary>
                public bool ShouldSerializeAadhaar()
                {
                    if (string.IsNullOrEmpty(Aadhaar))
                        return false;
                    else
                        return true;
                }
                public long Amount { get; set; }

            }
            public class OthersPANNotAvlblDtlJSon
            {
                /// <summary>
                /// Name, FlatDoorBlockNumber, AreaLocality, TownCityDistrict, StateCode and
                /// CountryCode have no ShouldSerialize method. They are written even when null.
                /// </summary>
                public string Name { get; set; }
                public string FlatDoorBlockNumber { get; set; }
                public string PremisesBuildingName { get; set; }
                /// <summary>
                /// Building name and road, checked next, are each dropped when null or "". Either
                /// can appear without the other.
                /// </summary>
                public bool ShouldSerializePremisesBuildingName()
                {
                    if (string.IsNullOrEmpty(PremisesBuildingName))
                        return false;
                    else
                        return true;
                }
                public string RoadStreetPostOffice { get; set; }
                public bool ShouldSerializeRoadStreetPostOffice()
                {
                    if (string.IsNullOrEmpty(RoadStreetPostOffice))
                        return false;
                    else
                        return true;
                }
                public string AreaLocality { get; set; }
                public string TownCityDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                /// <summary>
                /// PinCode is numeric, so the test is against 0, not emptiness. A PinCode of 0
                /// drops the key, and any other value is written.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode != 0L)
                        return true;
                    else
                        return false;
                }
                public string ZipCode { get; set; }
                /// <summary>
                /// ZipCode is a string, unlike PinCode, and uses the empty test. An address can
                /// therefore carry both, either or neither of them.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
                public long Amount { get; set; }

            }
            public class InterestexpdrtdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                /// <summary>
                /// InterestExpdr sits where the other breakdown classes have Total, and it is
                /// likewise stored rather than computed.
                /// </summary>
                public long InterestExpdr { get; set; }
            }
            /// <summary>
            /// Each appropriation amount is written as assigned. ProfitAfterTax and AmtAvlAppr are
            /// not derived from the provisions or the brought-forward balance.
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
            /// The NatOfBus classes differ only in the name of the code property: CodeAD, CodeADA
            /// or CodeAE. That name becomes the JSON key, so the three are not interchangeable.
            /// </summary>
            public class NatOfBus44ADJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAD { get; set; }
                public string Description { get; set; }
                /// <summary>
                /// A null or "" Description is left out. NameOfBusiness and CodeAD are written even
                /// when null.
                /// </summary>
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(Description))
                        return false;
                    else
                        return true;
                }
            }
            public class NatOfBus44ADAJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeADA { get; set; }
                public string Description { get; set; }
                /// <summary>
                /// This is the same Description rule as in the 44AD class; the business name and
                /// CodeADA are written in every case.
                /// </summary>
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(Description))
                        return false;
                    else
                        return true;
                }
            }
            public class NatOfBus44AEJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAE { get; set; }
                public string Description { get; set; }
                /// <summary>
                /// The 44AE variant omits Description on null or "", like the other two.
                /// </summary>
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(Description))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// Every field of a vehicle row is written, including zeros. OwnedLeasedHiredFlag is a
            /// plain string, with no set of values enforced here.
            /// </summary>
            public class GoodsDtlsUs44AEJSon
            {
                public string RegNumberGoodsCarriage { get; set; }
                public string OwnedLeasedHiredFlag { get; set; }
                public long TonnageCapacity { get; set; }
                public long HoldingPeriod { get; set; }
                public long PresumptiveIncome { get; set; }
            }
            public class Persumptiveinc44adJSon
            {
                /// <summary>
                /// GrsTrnOverOrReceipt and TotPersumptiveInc44AD are written in every case. The
                /// breakdowns below each drop out at 0. For example, a receipt of 500000 taken
                /// entirely by bank writes GrsTrnOverBank but neither of the other two mode
                /// amounts.
                /// </summary>
                public long GrsTrnOverOrReceipt { get; set; }
                public long GrsTrnOverBank { get; set; }
                public bool ShouldSerializeGrsTrnOverBank()
                {
                    if (GrsTrnOverBank != 0L)
                        return true;
                    else
                        return false;
                }
                public long GrsTotalTrnOverInCash { get; set; }
                public bool ShouldSerializeGrsTotalTrnOverInCash()
                {
                    if (GrsTotalTrnOverInCash != 0L)
                        return true;
                    else
                        return false;
                }
                public long GrsTrnOverAnyOthMode { get; set; }
                public bool ShouldSerializeGrsTrnOverAnyOthMode()
                {
                    if (GrsTrnOverAnyOthMode != 0L)
                        return true;
                    else
                        return false;
                }
                public long TotPersumptiveInc44AD { get; set; }
                public long PersumptiveInc44AD6Per { get; set; }
                /// <summary>
                /// The 6 and 8 suffixed amounts are tested separately. Setting only
                /// PersumptiveInc44AD6Per writes that key and leaves PersumptiveInc44AD8Per out.
                /// </summary>
                public bool ShouldSerializePersumptiveInc44AD6Per()
                {
                    if (PersumptiveInc44AD6Per != 0L)
                        return true;
                    else
                        return false;
                }
                public long PersumptiveInc44AD8Per { get; set; }
                public bool ShouldSerializePersumptiveInc44AD8Per()
                {
                    if (PersumptiveInc44AD8Per != 0L)
                        return true;
                    else
                        return false;
                }

            }
            public class Persumptiveinc44adaJSon
            {
                public long GrsTrnOverBank44ADA { get; set; }
                /// <summary>
                /// The bank and cash amounts each drop out when 0, using the same zero test as in
                /// the 44AD class.
                /// </summary>
                public bool ShouldSerializeGrsTrnOverBank44ADA()
                {
                    if (GrsTrnOverBank44ADA != 0L)
                        return true;
                    else
                        return false;
                }
                public long GrsTotalTrnOverInCash44ADA { get; set; }
                public bool ShouldSerializeGrsTotalTrnOverInCash44ADA()
                {
                    if (GrsTotalTrnOverInCash44ADA != 0L)
                        return true;
                    else
                        return false;
                }
                public long GrsTrnOverAnyOthMode44ADA { get; set; }
                public bool ShouldSerializeGrsGrsTrnOverAnyOthMode44ADA()
                {
                    if (GrsTrnOverAnyOthMode44ADA != 0L)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// GrsReceipt has no ShouldSerialize method, so it is written as 0 when unset.
                /// </summary>
                public long GrsReceipt { get; set; }
                public long TotPersumptiveInc44ADA { get; set; }
                /// <summary>
                /// The total is omitted when 0. For example, a block with only GrsReceipt filled
                /// writes GrsReceipt with no TotPersumptiveInc44ADA key.
                /// </summary>
                public bool ShouldSerializeTotPersumptiveInc44ADA()
                {
                    if (TotPersumptiveInc44ADA != 0L)
                        return true;
                    else
                        return false;
                }

            }
            /// <summary>
            /// Two parallel sets of six amounts, the second set suffixed Prf, followed by
            /// TotBusinessProfession. Nothing here omits any of them, so an unused set is written
            /// as zeros.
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
                /// The two strings at the top are written even when null. Only MethodOfValClgStk
                /// and the two deemed-profit amounts below can be left out.
                /// </summary>
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                public long DecProOrIncLossUs145_2 { get; set; }
                /// <summary>
                /// A null stock-valuation block drops its key. The disallowance blocks that follow
                /// have no such rule and are written as null when unset, unless the serializer
                /// settings drop nulls.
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
                /// <summary>
                /// DeemedProfUs33ABs and DeemedProfUs33AB are separate keys that differ only by the
                /// trailing s. The first is written at any value, while the second is written only
                /// when non-zero.
                /// </summary>
                public long DeemedProfUs33ABs { get; set; }
                public long DeemedProfUs33AB { get; set; }
                public bool ShouldSerializeDeemedProfUs33AB()
                {
                    if (DeemedProfUs33AB != 0L)
                        return true;
                    else
                        return false;
                }
                public long DeemedProfUs33ABA { get; set; }
                /// <summary>
                /// DeemedProfUs33ABA follows the same zero rule, independently of DeemedProfUs33AB.
                /// </summary>
                public bool ShouldSerializeDeemedProfUs33ABA()
                {
                    if (DeemedProfUs33ABA != 0L)
                        return true;
                    else
                        return false;
                }
                public long ProfTaxAmtUs41 { get; set; }
                /// <summary>
                /// PriorAmtIncCrDrPL, AmountOfExpDisAllwUs14A and ScheduleTPSAFlg have no omission
                /// rule. They are written as 0 or null when unset.
                /// </summary>
                public long PriorAmtIncCrDrPL { get; set; }  
                public long AmountOfExpDisAllwUs14A { get; set; }
                public string ScheduleTPSAFlg { get; set; }
                /// <summary>
                /// Nested in PARTA_OIJSon, so outside code names it
                /// PARTA_OIJSon.MethodOfValClgStkJson. Both valuation methods are free-text
                /// strings.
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
                /// TotNoCredToPLAmt is stored alongside the five items and is not computed from
                /// them.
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
                /// Every deduction item here is written, even when 0. TotAmtDisallUs36 is set by
                /// the caller, not summed.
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
                /// TotAmtDisallUs37 is stored independently of the nine items above it.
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
                /// AmtDisallUs40PyNowAll follows the total but is not part of it here. Each field
                /// is assigned separately.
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
                /// TotAmtDisallUs40A is held apart from the five amounts and is written as
                /// assigned.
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
            }
        }
    }
}

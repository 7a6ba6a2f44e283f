/*
 * Defines the classes that Newtonsoft.Json reads from and writes to JSON for a return's
 * profit-and-loss, other-information and business-detail sections, all nested inside ITRJSon.
 * PARTA_PLJSon and PARTA_OIJSon are the roots here, and they hold the other classes as properties
 * or lists. Every amount is a long, so only whole numbers are held, and every total is a plain
 * auto-property, so whatever fills these objects must keep each total equal to its parts. The JSON
 * output is trimmed in two ways: JsonProperty with NullValueHandling.Ignore leaves out null
 * objects and lists, and ShouldSerialize methods, which Newtonsoft calls by name before writing
 * the matching property, leave out zeros and null or empty strings.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class DutyTaxPayJson
            {
                public partial class ExciseCustomsVATJson
                {
                    /// <summary>
                    /// Each duty or tax is its own long field, defaulting to 0 when its key is
                    /// missing from the input JSON. None of these has a ShouldSerialize method, so
                    /// zero values are still written.
                    /// </summary>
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

                    /// <summary>
                    /// Stored, not derived from the fields above. If CounterVailDuty is 100,
                    /// ServiceTax is 250 and the rest are 0, the code filling this object must set
                    /// 350 itself. Nothing here checks that it matches.
                    /// </summary>
                    public long TotExciseCustomsVAT { get; set; }

                }
            }

            /// <summary>
            /// A single name and amount row. With default serializer settings, a null
            /// OperatingRevenueName is written as a JSON null, because nothing here filters it.
            /// </summary>
            public class OtheroperatingrevenuedtlJSon
            {
                public string OperatingRevenueName { get; set; }
                public long OperatingRevenueAmt { get; set; }
            }

            /// <summary>
            /// Has the same shape as OtherIncDtlsJSon below, but it is a separate type. The
            /// OtherIncDtls list in OthincomeJSon uses the other class, so editing this one does
            /// not change that list.
            /// </summary>
            public class OtherincdtlJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }

            }

            /// <summary>
            /// Root of the profit-and-loss section. The three statement parts and NoBooksOfAccPL
            /// are always written, while the presumptive-scheme lists and objects appear only when
            /// they are set.
            /// </summary>
            public class PARTA_PLJSon
            {
                /// <summary>
                /// These three have no NullValueHandling, so if they are left null they are written
                /// as null keys under default settings. They are not dropped like the presumptive
                /// members below.
                /// </summary>
                public CreditstoplJSon CreditsToPL { get; set; }
                public DebitstoplJSon DebitsToPL { get; set; }
                public TaxprovapprJSon TaxProvAppr { get; set; }

                /// <summary>
                /// Ignore drops the key only when the list reference is null. An empty list is
                /// still written as [], so leave it null when no such business is reported.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }
                /// <summary>
                /// The object is dropped when null. When present, its own ShouldSerialize methods
                /// decide which of its zero-valued parts are written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Persumptiveinc44adJSon PersumptiveInc44AD { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Persumptiveinc44adaJSon PersumptiveInc44ADA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44AEJSon> NatOfBus44AE { get; set; }
                /// <summary>
                /// Each row carries its own PresumptiveIncome. The total fields that follow are not
                /// summed from this list anywhere in these classes.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<GoodsDtlsUs44AEJSon> GoodsDtlsUs44AE { get; set; }//33.0Vehicle Description of goods carriages Details
                public long TotalNumOfMonths { get; set; }//total owned using number months in a previous year and holding goods carriage
                /// <summary>
                /// Set by the caller. For example, two goods-carriage rows of 7000 and 8000 require
                /// 15000 here, and it is written even when it is 0.
                /// </summary>
                public long TotalPrsumptvIncUs44EGoods { get; set; }//sum of 'PersumptiveIncUs44AE' element in 'Goods carriage using' node. 
                public long TotalPrsumptvIncUs44E { get; set; }//34.0Total presumptive income description under section 44AE

                /// <summary>
                /// Written on every serialization. If it is null, the JSON holds a null here rather
                /// than leaving the key out, under default settings.
                /// </summary>
                public NobooksofaccplJSon NoBooksOfAccPL { get; set; }


                /// <summary>
                /// A plain long with no ShouldSerialize method, so it is written even when it is 0.
                /// </summary>
                public long TurnverFrmSpecActivity { get; set; }


                /// <summary>
                /// Paired with ShouldSerializeGrossProfit below. Renaming either one alone breaks
                /// the name match, and the property is then written every time.
                /// </summary>
                public long GrossProfit
                {
                    get; set;
                }
                /// <summary>
                /// Newtonsoft finds this method by its name and leaves GrossProfit out when it
                /// returns false. A value of 0 drops the key, 1500 writes 1500, and -200 is still
                /// written. A missing key reads back as 0, so after a round trip a zero and an
                /// absent value look the same.
                /// </summary>
                public bool ShouldSerializeGrossProfit()
                {
                    if (GrossProfit != 0)
                        return true;
                    else
                        return false;
                }

                public long Expenditure
                { get; set; }
                /// <summary>
                /// Same rule as for GrossProfit: only a non-zero Expenditure, positive or negative,
                /// reaches the JSON.
                /// </summary>
                public bool ShouldSerializeExpenditure()
                {
                    if (Expenditure != 0)
                        return true;
                    else
                        return false;
                }


                /// <summary>
                /// Not computed from GrossProfit and Expenditure here. Unlike those two, it is
                /// written even when it is 0.
                /// </summary>
                public long NetIncomeFrmSpecActivity { get; set; }

            }

            /// <summary>
            /// The credit side of the statement. TotCreditsToPL is a stored value that the caller
            /// must keep equal to the gross profit plus the other-income total.
            /// </summary>
            public class CreditstoplJSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                public OthincomeJSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }
            }
            /// <summary>
            /// Every component is a flat long. TotOthIncome is not summed from them, so a change to
            /// any component needs a matching change to the total.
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
                /// A null list is left out of the JSON, but an empty list is written as []. Its
                /// rows' amounts are not added into MiscOthIncome or TotOthIncome here.
                /// </summary>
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
            /// The debit side of the statement. Most lines are flat longs, and the breakdowns are
            /// sub-objects. Sub-objects without NullValueHandling are written as null when left
            /// null, but BadDebtDtls is dropped.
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


                /// <summary>
                /// These three detail objects share the same shape, with a NonResOtherCompany part,
                /// an Others part and a stored Total. Each is still its own type.
                /// </summary>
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
                /// A null list is omitted. OtherExpenses below is a separate long that is not
                /// summed from these rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                public long OtherExpenses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BaddebtdtlsJSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                /// <summary>
                /// PBIDTA and PBT are stored as given. No member computes them from the expense
                /// lines, so the filler must keep them in step.
                /// </summary>
                public long PBIDTA { get; set; }
                public InterestexpdrtdtlsJSon InterestExpdrtDtls { get; set; }

                public long DepreciationAmort { get; set; }
                public long PBT { get; set; }


                /// <summary>
                /// Nested inside DebitstoplJSon, so code outside this class must name it as
                /// DebitstoplJSon.OtherExpensesDtlsJson.
                /// </summary>
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }
            }

            /// <summary>
            /// Salary and benefit components are paired with a stored TotEmployeeComp. The two
            /// non-resident fields at the end are written only when they hold a value.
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
                /*1.  Any payment on account of Remuneration, Royalty,Fee for technical services
                to a non resident without deduction of Tax at Source?*/
                public string AnyCompPaidToNonRes { get; set; }
                /// <summary>
                /// Both null and "" drop the key, but a string holding only spaces is still
                /// written. Newtonsoft links this method to AnyCompPaidToNonRes by its exact name.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(this.AnyCompPaidToNonRes))
                        return false;
                    else
                        return true;
                }
                /*2.If yes, amount of the same*/
                public long AmtPaidToNonRes { get; set; }
                /// <summary>
                /// This check does not look at AnyCompPaidToNonRes. For example, a flag set with an
                /// amount of 0 writes the flag but leaves the amount out.
                /// </summary>
                public bool ShouldSerializeAmtPaidToNonRes()
                {
                    if (AmtPaidToNonRes != 0)
                        return true;
                    else
                        return false;
                }
            }

            /// <summary>
            /// TotInsurances is a stored value. With MedInsur at 5000, LifeInsur at 3000 and the
            /// rest at 0, the caller must set 8000.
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
            /// Total is not derived from the two parts. For example, 400 plus 600 needs Total set
            /// to 1000 by the caller.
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
            /// Only wraps one excise, customs and VAT object. If that object is null, it is written
            /// as null under default settings.
            /// </summary>
            public class RatestaxespaysJSon
            {
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// The two detail lists are dropped when null, but their *Total fields and BadDebt are
            /// always written, even when they are 0.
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
                /// <summary>
                /// Stored as given and not summed from the lists or the other totals in this class.
                /// </summary>
                public long BadDebt { get; set; }
            }

            public class BadDebtAmtDtlsJSon
            {
                public string PAN { get; set; }
                public string Aadhaar { get; set; }
                /// <summary>
                /// Drops Aadhaar when it is null or "". PAN has no such method, so it is written
                /// even when it is null.
                /// </summary>
                public bool ShouldSerializeAadhaar()
                {
                    if (string.IsNullOrEmpty(this.Aadhaar))
                        return false;
                    else
                        return true;
                }
                public long Amount { get; set; }
            }
            /// <summary>
            /// One party without a PAN, with an address and an amount. Name, the flat, area, town,
            /// state and country fields are always written, while the optional address parts use
            /// checks below.
            /// </summary>
            public class OthersPANNotAvlblDtlJSon
            {
                public string Name { get; set; }
                public string FlatDoorBlockNumber { get; set; }

                public string PremisesBuildingName { get; set; }
                /// <summary>
                /// Null or "" leaves PremisesBuildingName out of the JSON.
                /// </summary>
                public bool ShouldSerializePremisesBuildingName()
                {
                    if (string.IsNullOrEmpty(this.PremisesBuildingName))
                        return false;
                    else
                        return true;
                }
                public string RoadStreetPostOffice { get; set; }
                public bool ShouldSerializeRoadStreetPostOffice()
                {
                    if (string.IsNullOrEmpty(this.RoadStreetPostOffice))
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
                /// A PinCode of 0 is left out. ZipCode has its own separate check, so a row may
                /// carry both, either one or neither.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (this.PinCode != 0)
                        return true;
                    else
                        return false;
                }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    // A null or empty ZipCode is left out, and any non-empty text is written as it
                    // is.
                    if (string.IsNullOrEmpty(this.ZipCode))
                        return false;
                    else
                        return true;
                }
                public long Amount { get; set; }
            }
            /// <summary>
            /// InterestExpdr is stored rather than summed from NonResOtherCompany and Others.
            /// </summary>
            public class InterestexpdrtdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long InterestExpdr { get; set; }
            }
            /// <summary>
            /// Each appropriation figure is a separate stored long. For example, ProfitAfterTax is
            /// not derived from the provisions, so each value must be set by the code that builds
            /// the object.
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
            /// The three nature-of-business classes differ only in the name of the code property
            /// (CodeAD, CodeADA or CodeAE). Each one omits Description when it is null or empty.
            /// </summary>
            public class NatOfBus44ADJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAD { get; set; }
                public string Description { get; set; }
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(this.Description))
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
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(this.Description))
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
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(this.Description))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// All five fields are always written. OwnedLeasedHiredFlag is free text, because
            /// nothing here limits its values.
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
            /// GrsTrnOverOrReceipt and TotPersumptiveInc44AD are always written, while each
            /// breakdown and rate figure below is written only when it is non-zero. None of these
            /// is computed from another.
            /// </summary>
            public class Persumptiveinc44adJSon
            {
                public long GrsTrnOverOrReceipt { get; set; }

                public long GrsTrnOverBank { get; set; }
                /// <summary>
                /// A bank-mode turnover of 0 drops the key, and any non-zero value, including a
                /// negative one, is written.
                /// </summary>
                public bool ShouldSerializeGrsTrnOverBank()
                {
                    if (this.GrsTrnOverBank != 0)
                        return true;
                    else
                        return false;
                }
                public long GrsTotalTrnOverInCash { get; set; }
                public bool ShouldSerializeGrsTotalTrnOverInCash()
                {
                    if (this.GrsTotalTrnOverInCash != 0)
                        return true;
                    else
                        return false;
                }
                public long GrsTrnOverAnyOthMode { get; set; }
                public bool ShouldSerializeGrsTrnOverAnyOthMode()
                {
                    if (this.GrsTrnOverAnyOthMode != 0)
                        return true;
                    else
                        return false;
                }
                public long TotPersumptiveInc44AD { get; set; }
                public long PersumptiveInc44AD6Per { get; set; }
                /// <summary>
                /// The 6Per and 8Per figures are stored as given. Each one is left out when it is
                /// 0, independently of the other.
                /// </summary>
                public bool ShouldSerializePersumptiveInc44AD6Per()
                {
                    if (this.PersumptiveInc44AD6Per != 0)
                        return true;
                    else
                        return false;
                }
                public long PersumptiveInc44AD8Per { get; set; }
                public bool ShouldSerializePersumptiveInc44AD8Per()
                {
                    if (this.PersumptiveInc44AD8Per != 0)
                        return true;
                    else
                        return false;
                }
            }

            /// <summary>
            /// GrsReceipt has no check, so it is always written.
            /// </summary>
            public class Persumptiveinc44adaJSon
            {
                public long GrsTrnOverBank44ADA { get; set; }
                public bool ShouldSerializeGrsTrnOverBank44ADA()
                {
                    if (this.GrsTrnOverBank44ADA != 0)
                        return true;
                    else
                        return false;
                }
                public long GrsTotalTrnOverInCash44ADA { get; set; }
                public bool ShouldSerializeGrsTotalTrnOverInCash44ADA()
                {
                    if (this.GrsTotalTrnOverInCash44ADA != 0)
                        return true;
                    else
                        return false;
                }
                public long GrsTrnOverAnyOthMode44ADA { get; set; }
                public bool ShouldSerializeGrsGrsTrnOverAnyOthMode44ADA()
                {
                    if (this.GrsTrnOverAnyOthMode44ADA != 0)
                        return true;
                    else
                        return false;
                }
                public long GrsReceipt { get; set; }
                public long TotPersumptiveInc44ADA { get; set; }
                /// <summary>
                /// The same rule as the other checks, written the other way round: 0 drops the key
                /// and any other value keeps it.
                /// </summary>
                public bool ShouldSerializeTotPersumptiveInc44ADA()
                {
                    if (this.TotPersumptiveInc44ADA == 0)
                        return false;
                    else
                        return true;
                }

            }

            /// <summary>
            /// Two parallel sets of receipt, profit and expense figures, with the second set
            /// carrying a Prf suffix. All are always written, and TotBusinessProfession is stored
            /// rather than summed.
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



            //PART A OI
            public class PARTA_OIJSon
            {
                /// <summary>
                /// The method and flag strings have no ShouldSerialize method, so a null is written
                /// as a JSON null under default settings.
                /// </summary>
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                public long DecProOrIncLossUs145_2 { get; set; }
                /// <summary>
                /// Only this member is dropped when null. The disallowance objects that follow are
                /// written as null keys when they are left unset.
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
                public long DeemedProfUs33AB { get; set; }
                /// <summary>
                /// A DeemedProfUs33AB value of 0 drops the key, and any non-zero value is written.
                /// </summary>
                public bool ShouldSerializeDeemedProfUs33AB()
                {
                    if (this.DeemedProfUs33AB != 0)
                        return true;
                    else
                        return false;
                }
                public long DeemedProfUs33ABA { get; set; }
                /// <summary>
                /// Works the same way for DeemedProfUs33ABA: the key is written only when the value
                /// is non-zero.
                /// </summary>
                public bool ShouldSerializeDeemedProfUs33ABA()
                {
                    if (this.DeemedProfUs33ABA != 0)
                        return true;
                    else
                        return false;
                }
                public long ProfTaxAmtUs41 { get; set; }
                public long PriorAmtIncCrDrPL { get; set; }
                public long AmountOfExpDisAllwUs14A { get; set; }
                public string ScheduleTPSAFlg { get; set; }

                /// <summary>
                /// These nested types are named by their simple name inside PARTA_OIJSon. Outside
                /// it, they need the PARTA_OIJSon prefix.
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
                /// Every disallowance item is a flat long. TotAmtDisallUs36 is a stored value that
                /// must equal their sum, because nothing here computes it.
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
                    /// <summary>
                    /// Stored as given and not summed from the nine items above.
                    /// </summary>
                    public long TotAmtDisallUs37 { get; set; }
                }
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
                    /// <summary>
                    /// Kept apart from TotAmtDisallUs40. Neither value is derived from the other
                    /// here.
                    /// </summary>
                    public long AmtDisallUs40PyNowAll { get; set; }
                }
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
                /// This wrapper and AmtDisall43BJson below hold the same set of fields in separate
                /// nested types, so a change to one does not carry over to the other.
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
                        public long MSEPayable { get; set; }
                        /// <summary>
                        /// TotAmtUs43b is stored, and it is not computed from the payables in this
                        /// type.
                        /// </summary>
                        public long TotAmtUs43b { get; set; }
                        public long SumPayaleLoanBrToFinComp { get; set; } = 0;
                    }
                }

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
                        public long MSEPayable { get; set; }
                        public long TotAmtUs43b { get; set; }
                    }
                }

                /// <summary>
                /// Holds an object of the same type name as RatesTaxesPays uses. It is always
                /// written, or written as null when unset.
                /// </summary>
                public class AmtExciseCustomsVATOutstandingJson
                {
                    public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                }
            }




            /*Part A QD Business*/
            public partial class PARTA_QDJSon
            {
                /// <summary>
                /// TradingConcern is left out of the JSON when it is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingconcernJSon TradingConcern { get; set; }
            }
        }
    }
}

/*
 * Defines the nested data classes that Json.NET reads from and writes to the JSON of the return's
 * business schedules: profit and loss, nature of business, presumptive income, other information
 * and quantity details. Every class shown is a property bag with no constructor or arithmetic. A
 * caller fills the objects, links them by reference (for example, PARTA_PLJSon holds lists of
 * NatOfBus44AEJSon and GoodsDtlsUs44AEJSon) and passes the root to the serializer. Two mechanisms
 * trim the output. Properties marked NullValueHandling.Ignore are left out when null. Public
 * ShouldSerializeX methods, which Json.NET finds by name, drop a property when its number is zero
 * or its string is null or empty.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR3_24MainJson
    {
        #region JSON Classes
        public partial class ITRJSon
        {
            #region Business Profession

            public partial class PARTA_PLJSon
            {
                /// <summary>
                /// A null NatOfBus44AE drops the key entirely instead of writing null. An empty
                /// list is not null, so it is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44AEJSon> NatOfBus44AE { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<GoodsDtlsUs44AEJSon> GoodsDtlsUs44AE { get; set; }
                /// <summary>
                /// These totals have neither a ShouldSerialize method nor an ignore rule, so a
                /// value of 0 is written as 0 under default serializer settings, unlike GrossProfit
                /// below.
                /// </summary>
                public long TotalNumOfMonths { get; set; }
                public long TotalPrsumptvIncUs44EGoods { get; set; }
                public long TotalPrsumptvIncUs44E { get; set; }
                /// <summary>
                /// Nested object without NullValueHandling.Ignore: under default settings a null
                /// reference is written as a JSON null rather than omitted.
                /// </summary>
                public NobooksofaccplJSon NoBooksOfAccPL { get; set; }
                public long TurnverFrmSpecActivity { get; set; }
                public long GrossProfit { get; set; }
                /// <summary>
                /// Json.NET calls this method by its name pattern before writing GrossProfit.
                /// Returning false for 0 drops the key, so GrossProfit = 0 produces no entry while
                /// -500 or 1200 is written. Only writing consults it; reading JSON still fills the
                /// property.
                /// </summary>
                public bool ShouldSerializeGrossProfit()
                {
                    if (this.GrossProfit != 0)
                        return true;
                    else
                        return false;
                }
                public long Expenditure { get; set; }
                /// <summary>
                /// Same zero test as GrossProfit: an Expenditure of 0 is omitted, and any positive
                /// or negative amount is written.
                /// </summary>
                public bool ShouldSerializeExpenditure()
                {
                    if (this.Expenditure != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// Has no zero check, so this figure is written even when GrossProfit and
                /// Expenditure are both dropped. The JSON can therefore carry the net amount
                /// without its two inputs.
                /// </summary>
                public long NetIncomeFrmSpecActivity { get; set; }
            }
            /// <summary>
            /// Credit side of profit and loss. TotCreditsToPL is a stored value; nothing here adds
            /// GrossProfitTrnsfFrmTrdAcc and the OthIncome figures to produce it.
            /// </summary>
            public class CreditstoplJSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                public OthincomeJSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }
            }
            /// <summary>
            /// Breakdown of other income. Every amount is a long, so fractional amounts must be
            /// rounded or truncated before they are assigned.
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
                /// Itemised lines behind the other-income figures. The key is omitted when the list
                /// is null and written as [] when the list is empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJSon> OtherIncDtls { get; set; }
                public long LiabilityWrittenBack { get; set; }
                public long MiscOthIncome { get; set; }
                /// <summary>
                /// Holds the total exactly as set; no member of this class sums the fields above
                /// it.
                /// </summary>
                public long TotOthIncome { get; set; }
            }
            /// <summary>
            /// One entry of OtherIncDtls. NatureOfIncome has no emptiness check, so under default
            /// settings a null string is written as null.
            /// </summary>
            public class OtherIncDtlsJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }
            }
            /// <summary>
            /// Debit side of profit and loss. Json.NET normally writes properties in declaration
            /// order, so moving a property here changes the order of keys in the output text.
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
                /// Nested groups start as null until the caller assigns them. With no ignore rule,
                /// a null group is written as null under default settings.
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
                /// Itemised other expenses. The key is omitted when the list is null; OtherExpenses
                /// below is a separate stored figure, not computed from this list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                public long OtherExpenses { get; set; }
                /// <summary>
                /// Unlike the other nested groups in this class, BadDebtDtls is dropped when null,
                /// so a return without bad-debt details has no BadDebtDtls key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BaddebtdtlsJSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                /// <summary>
                /// PBIDTA, DepreciationAmort and PBT are independent stored values; no code here
                /// derives one from another or from the expense lines.
                /// </summary>
                public long PBIDTA { get; set; }
                public InterestexpdrtdtlsJSon InterestExpdrtDtls { get; set; }
                public long DepreciationAmort { get; set; }
                public long PBT { get; set; }

                #region OtherExpensesDtlsJson
                /// <summary>
                /// Declared inside DebitstoplJSon, so code elsewhere must name it
                /// DebitstoplJSon.OtherExpensesDtlsJson. Each instance is one item of
                /// OtherExpensesDtls.
                /// </summary>
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }
                #endregion
            }
            /// <summary>
            /// Employee compensation breakdown. TotEmployeeComp is stored, not summed from the
            /// lines above it.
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
                /// <summary>
                /// A string flag rather than a bool, so any text the caller sets is passed through
                /// unchanged.
                /// </summary>
                public string AnyCompPaidToNonRes { get; set; }
                /// <summary>
                /// Drops the flag when it is null or "". A single space is not empty, so " " would
                /// still be written.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(this.AnyCompPaidToNonRes))
                        return false;
                    else
                        return true;
                }
                public long AmtPaidToNonRes { get; set; }
                /// <summary>
                /// Independent of the flag above. An amount of 0 is omitted even if
                /// AnyCompPaidToNonRes is set, and a nonzero amount is written even when the flag
                /// is empty.
                /// </summary>
                public bool ShouldSerializeAmtPaidToNonRes()
                {
                    if (this.AmtPaidToNonRes != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Insurance breakdown. TotInsurances is stored and has no zero check, so it is written
            /// even when every component is 0.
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
            /// Same three-field shape as RoyalitydtlsJSon and ProfessionalconstdtlsJSon. Total is
            /// stored rather than computed from NonResOtherCompany and Others.
            /// </summary>
            public class CommissionexpdrdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Separate type from the commission and professional classes despite identical fields,
            /// so a change to one leaves the other two untouched.
            /// </summary>
            public class RoyalitydtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Third class of the same shape; all three fields are written, zeros included, under
            /// default settings.
            /// </summary>
            public class ProfessionalconstdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Wraps one ExciseCustomsVATJson object. AmtExciseCustomsVATOutstandingJson uses the
            /// same type, so changing that type changes both places in the output.
            /// </summary>
            public class RatestaxespaysJSon
            {
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// Two itemised lists, each with its own stored total, plus two single figures.
            /// BadDebtAmtDtlsTotal and OthersPANNotAvlblDtlTotal are not derived from their lists
            /// here.
            /// </summary>
            public class BaddebtdtlsJSon
            {
                /// <summary>
                /// Both lists are omitted when null, while their totals are written as numbers even
                /// when the lists are absent.
                /// </summary>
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
            /// One bad-debt entry keyed by PAN. PAN has no emptiness check and is written even when
            /// null; Aadhaar is optional.
            /// </summary>
            public class BadDebtAmtDtlsJSon
            {
                public string PAN { get; set; }
                public string Aadhaar { get; set; }
                /// <summary>
                /// Omits Aadhaar when it is null or "", so an entry with only a PAN and an Amount
                /// carries no Aadhaar key.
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
            /// Address-style entry for bad debts listed without a PAN. The optional parts of the
            /// address are dropped when empty; the rest are written as set.
            /// </summary>
            public class OthersPANNotAvlblDtlJSon
            {
                public string Name { get; set; }
                public string FlatDoorBlockNumber { get; set; }
                public string PremisesBuildingName { get; set; }
                /// <summary>
                /// PremisesBuildingName is left out when null or "".
                /// </summary>
                public bool ShouldSerializePremisesBuildingName()
                {
                    if (string.IsNullOrEmpty(this.PremisesBuildingName))
                        return false;
                    else
                        return true;
                }
                public string RoadStreetPostOffice { get; set; }
                /// <summary>
                /// RoadStreetPostOffice follows the same null-or-empty rule as
                /// PremisesBuildingName.
                /// </summary>
                public bool ShouldSerializeRoadStreetPostOffice()
                {
                    if (string.IsNullOrEmpty(this.RoadStreetPostOffice))
                        return false;
                    else
                        return true;
                }
                public string AreaLocality { get; set; }
                public string TownCityDistrict { get; set; }
                /// <summary>
                /// StateCode and CountryCode have no checks, so under default settings a null is
                /// written as null.
                /// </summary>
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                /// <summary>
                /// A PinCode of 0 is omitted. Together with the ZipCode check below, an entry can
                /// carry either code and leave the other out.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (this.PinCode != 0)
                        return true;
                    else
                        return false;
                }
                public string ZipCode { get; set; }
                /// <summary>
                /// ZipCode is dropped when null or "". A PinCode of 0 and an empty ZipCode together
                /// leave the entry with neither code.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(this.ZipCode))
                        return false;
                    else
                        return true;
                }
                public long Amount { get; set; }
            }
            /// <summary>
            /// Interest split into two parts plus InterestExpdr, which is stored rather than
            /// computed from NonResOtherCompany and Others.
            /// </summary>
            public class InterestexpdrtdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long InterestExpdr { get; set; }
            }
            #endregion
            #region Tax Provision and Appropriation
            /// <summary>
            /// Tax provision and appropriation figures. ProfitAfterTax and AmtAvlAppr are plain
            /// fields with no arithmetic linking them to the provisions or to BalBFPrevYr.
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
            #endregion
            #region Natue of Bus
            /// <summary>
            /// Differs from the ADA and AE variants only in the name of its code property. That
            /// name, CodeAD here, is the JSON key the code is read from and written to.
            /// </summary>
            public class NatOfBus44ADJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAD { get; set; }
                public string Description { get; set; }
                /// <summary>
                /// Description is omitted when null or "", while NameOfBusiness and CodeAD are
                /// written as set.
                /// </summary>
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(this.Description))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// Same shape as NatOfBus44ADJSon, but the code is carried under the key CodeADA.
            /// </summary>
            public class NatOfBus44ADAJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeADA { get; set; }
                public string Description { get; set; }
                /// <summary>
                /// Same null-or-empty test as the other nature-of-business classes.
                /// </summary>
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(this.Description))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// Element type of PARTA_PLJSon.NatOfBus44AE. The code is carried under the key CodeAE.
            /// </summary>
            public class NatOfBus44AEJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAE { get; set; }
                public string Description { get; set; }
                /// <summary>
                /// Same null-or-empty test; an entry without a description has no Description key.
                /// </summary>
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(this.Description))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// Element type of PARTA_PLJSon.GoodsDtlsUs44AE. None of its fields has a check, so
            /// every field is written for each vehicle, zeros included.
            /// </summary>
            public class GoodsDtlsUs44AEJSon
            {
                public string RegNumberGoodsCarriage { get; set; }
                public string OwnedLeasedHiredFlag { get; set; }
                public long TonnageCapacity { get; set; }
                public long HoldingPeriod { get; set; }
                public long PresumptiveIncome { get; set; }
            }
            #endregion
            #region Persumptive Income
            /// <summary>
            /// Presumptive income figures. The bank, cash and other-mode turnovers and the two
            /// rate-split incomes drop out at zero; GrsTrnOverOrReceipt and TotPersumptiveInc44AD
            /// are written even when 0.
            /// </summary>
            public class Persumptiveinc44adJSon
            {
                public long GrsTrnOverOrReceipt { get; set; }
                public long GrsTrnOverBank { get; set; }
                /// <summary>
                /// A zero bank turnover is omitted. For example, 0 bank, 50000 cash and 0 other
                /// mode writes only GrsTotalTrnOverInCash among the three.
                /// </summary>
                public bool ShouldSerializeGrsTrnOverBank()
                {
                    if (this.GrsTrnOverBank != 0)
                        return true;
                    else
                        return false;
                }
                public long GrsTotalTrnOverInCash { get; set; }
                /// <summary>
                /// Zero cash turnover is omitted, using the same test as the bank figure.
                /// </summary>
                public bool ShouldSerializeGrsTotalTrnOverInCash()
                {
                    if (this.GrsTotalTrnOverInCash != 0)
                        return true;
                    else
                        return false;
                }
                public long GrsTrnOverAnyOthMode { get; set; }
                /// <summary>
                /// Zero turnover by any other mode is omitted.
                /// </summary>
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
                /// The two rate-split incomes are tested independently, so either one, both or
                /// neither may appear next to the total.
                /// </summary>
                public bool ShouldSerializePersumptiveInc44AD6Per()
                {
                    if (this.PersumptiveInc44AD6Per != 0)
                        return true;
                    else
                        return false;
                }
                public long PersumptiveInc44AD8Per { get; set; }
                /// <summary>
                /// A zero amount at this rate is omitted, just as at the other rate.
                /// </summary>
                public bool ShouldSerializePersumptiveInc44AD8Per()
                {
                    if (this.PersumptiveInc44AD8Per != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Unlike the 44AD class, this one also drops its total, TotPersumptiveInc44ADA, when
            /// it is 0. GrsReceipt has no check and is written regardless.
            /// </summary>
            public class Persumptiveinc44adaJSon
            {
                public long GrsTrnOverBank44ADA { get; set; }
                /// <summary>
                /// A zero bank receipt is omitted.
                /// </summary>
                public bool ShouldSerializeGrsTrnOverBank44ADA()
                {
                    if (this.GrsTrnOverBank44ADA != 0)
                        return true;
                    else
                        return false;
                }
                public long GrsTotalTrnOverInCash44ADA { get; set; }
                /// <summary>
                /// A zero cash receipt is omitted.
                /// </summary>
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
                /// An all-zero ADA block writes GrsReceipt but omits TotPersumptiveInc44ADA.
                /// </summary>
                public bool ShouldSerializeTotPersumptiveInc44ADA()
                {
                    if (this.TotPersumptiveInc44ADA != 0)
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Two parallel sets of figures, one plain and one with a Prf suffix, plus a combined
            /// TotBusinessProfession. All of them are stored values with no checks.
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
            #endregion

            #region Other Info
            /// <summary>
            /// Other-information block. Most nested groups are written even when null; only
            /// MethodOfValClgStk is dropped when null.
            /// </summary>
            public class PARTA_OIJSon
            {
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                public long DecProOrIncLossUs145_2 { get; set; }
                /// <summary>
                /// A null valuation-method object is left out of the JSON.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MethodOfValClgStkJson MethodOfValClgStk { get; set; }
                /// <summary>
                /// Disallowance groups without an ignore rule. An unassigned group is written as
                /// null under default settings.
                /// </summary>
                public NoCredToPLAmtJson NoCredToPLAmt { get; set; }
                public AmtDisallUs36Json AmtDisallUs36 { get; set; }
                public AmtDisallUs37Json AmtDisallUs37 { get; set; }
                public AmtDisallUs40Json AmtDisallUs40 { get; set; }
                public AmtDisallUs40AJson AmtDisallUs40A { get; set; }
                public AmtDisallUs43BPyNowAllJson AmtDisallUs43BPyNowAll { get; set; }
                public AmtDisall43BJson AmtDisall43B { get; set; }
                public AmtExciseCustomsVATOutstandingJson AmtExciseCustomsVATOutstanding { get; set; }
     /// <summary>
     /// DeemedProfUs33ABs has no zero check, so it is written even when the two figures below are
     /// omitted.
     /// </summary>
     public long DeemedProfUs33ABs { get; set; }
                public long DeemedProfUs33AB { get; set; }
                /// <summary>
                /// A DeemedProfUs33AB of 0 is omitted.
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
                /// DeemedProfUs33ABA uses the same zero test, independently of DeemedProfUs33AB.
                /// </summary>
                public bool ShouldSerializeDeemedProfUs33ABA()
                {
                    if (this.DeemedProfUs33ABA != 0)
                        return true;
                    else
                        return false;
                }

                /// <summary>
                /// These figures and the ScheduleTPSAFlg string have no checks and are written as
                /// set.
                /// </summary>
                public long ProfTaxAmtUs41 { get; set; }
                public long PriorAmtIncCrDrPL { get; set; }
                public long AmountOfExpDisAllwUs14A { get; set; }
                public string ScheduleTPSAFlg { get; set; }

                #region MethodOfValClgStkJson
                /// <summary>
                /// Declared inside PARTA_OIJSon, so code elsewhere names it
                /// PARTA_OIJSon.MethodOfValClgStkJson. Valuation methods are held as strings, and
                /// EffectOnPL as a whole amount.
                /// </summary>
                public class MethodOfValClgStkJson
                {
                    public string ValRawMaterial { get; set; }
                    public string ValFinishedGoods { get; set; }
                    public string ChngStockValMetFlg { get; set; }
                    public long EffectOnPL { get; set; }
                    public long DecProOrIncLossUs145_A { get; set; }
                }
                #endregion
                #region NoCredToPLAmtJson
                /// <summary>
                /// Amounts not credited to profit and loss. TotNoCredToPLAmt is stored, not summed
                /// from the items above it.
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
                #endregion
                #region AmtDisallUs36Json
                /// <summary>
                /// Disallowances grouped under one object. TotAmtDisallUs36 is a stored figure with
                /// no arithmetic tying it to the lines above.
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
                #endregion
                #region AmtDisallUs37Json
                /// <summary>
                /// Same pattern as the previous group: itemised amounts plus a stored total.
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
                #endregion
                #region AmtDisallUs40Json
                /// <summary>
                /// Itemised amounts and a stored total. AmtDisallUs40PyNowAll is a further field in
                /// the same object, written after the total.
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
                    /// <summary>
                    /// Separate from TotAmtDisallUs40; nothing here adds it into the total or
                    /// subtracts it out.
                    /// </summary>
                    public long AmtDisallUs40PyNowAll { get; set; }
                }
                #endregion
                #region AmtDisallUs40AJson
                /// <summary>
                /// Itemised amounts with a stored total, TotAmtDisallUs40A.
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
                #endregion
                #region AmtDisallUs43BPyNowAllJson
                /// <summary>
                /// Wraps one AmtUs43BNowAllJson under the key AmtUs43B. AmtDisall43BJson uses the
                /// same key name but a different nested type whose fields are declared in another
                /// order, so the two objects list their keys differently.
                /// </summary>
                public class AmtDisallUs43BPyNowAllJson
                {
                    public AmtUs43BNowAllJson AmtUs43B { get; set; }
                    #region AmtUs43BNowAllJson
                    /// <summary>
                    /// Field set matches AmtUs43BJson, but SumPayaleLoanBrToFinComp comes last
                    /// here, after TotAmtUs43b, so it is written last.
                    /// </summary>
                    public class AmtUs43BNowAllJson
                    {
                        public long TaxDutyCesAmt { get; set; }
                        public long ContToEmpPFSFGF { get; set; }
                        public long EmpBonusComm { get; set; }
                        public long IntPayaleToFI { get; set; }
                        /// <summary>
                        /// Initialised to 0, which is also a long's default, so a new instance
                        /// reads 0 here just like its uninitialised siblings.
                        /// </summary>
                        public long IntPayaleToFISchBank { get; set; } = 0;
                        public long LeaveEncashPayable { get; set; }
                        public long RailwayAssetsPayable { get; set; } = 0;
                        public long MSEPayable { get; set; }
                        public long TotAmtUs43b { get; set; }
                        /// <summary>
                        /// Declared after the total, so it appears after TotAmtUs43b in the output;
                        /// it is not part of TotAmtUs43b in this code.
                        /// </summary>
                        public long SumPayaleLoanBrToFinComp { get; set; } = 0;
                    }
                    #endregion
                }
                #endregion
                #region AmtDisall43BJson
                /// <summary>
                /// Counterpart of AmtDisallUs43BPyNowAllJson, also exposing its nested object under
                /// the key AmtUs43B.
                /// </summary>
                public class AmtDisall43BJson
                {
                    public AmtUs43BJson AmtUs43B { get; set; }
                    #region AmtUs43BJson
                    /// <summary>
                    /// Here SumPayaleLoanBrToFinComp sits right after IntPayaleToFI and before the
                    /// total, so the key order differs from AmtUs43BNowAllJson.
                    /// </summary>
                    public class AmtUs43BJson
                    {
                        public long TaxDutyCesAmt { get; set; }
                        public long ContToEmpPFSFGF { get; set; }
                        public long EmpBonusComm { get; set; }
                        public long IntPayaleToFI { get; set; }
                        public long SumPayaleLoanBrToFinComp { get; set; }
                        public long IntPayaleToFISchBank { get; set; } = 0;
                        public long LeaveEncashPayable { get; set; } = 0;
                        public long RailwayAssetsPayable { get; set; } = 0;
                        public long MSEPayable { get; set; }
                        public long TotAmtUs43b { get; set; }
                    }
                    #endregion
                }
                #endregion
                #region AmtExciseCustomsVATOutstandingJson
                /// <summary>
                /// Holds the same ExciseCustomsVATJson type as RatestaxespaysJSon, under the key
                /// ExciseCustomsVAT.
                /// </summary>
                public class AmtExciseCustomsVATOutstandingJson
                {
                    public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                }
                #endregion

            }
            #endregion
            #region Maintain Books of Accounts
            /// <summary>
            /// Quantity details. Each of the two concerns is omitted when null, so filling only one
            /// of them produces only that key.
            /// </summary>
            public class PARTA_QDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingconcernJSon TradingConcern { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManfactrconcernJSon ManfactrConcern { get; set; }

                #region TradingconcernJSon
                /// <summary>
                /// A null QuantitDet list has no ignore rule, so it is written as null under
                /// default settings.
                /// </summary>
                public class TradingconcernJSon
                {
                    public List<QuantitDetJson> QuantitDet { get; set; }
                }
                #endregion
                #region ManfactrconcernJSon
                /// <summary>
                /// Manufacturing splits into raw material and finished or by-products, each holding
                /// its own QuantitDetJson list.
                /// </summary>
                public class ManfactrconcernJSon
                {
                    public RawmaterialJSon RawMaterial { get; set; }
                    public FinishrbyprodJSon FinishrByProd { get; set; }

                    #region RawmaterialJSon
                    /// <summary>
                    /// Raw-material quantities use the same element type as the trading and
                    /// finished-goods lists.
                    /// </summary>
                    public class RawmaterialJSon
                    {
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                    #endregion
                    #region FinishrbyprodJSon
                    /// <summary>
                    /// Finished-goods and by-product quantities, again as a list of QuantitDetJson.
                    /// </summary>
                    public class FinishrbyprodJSon
                    {
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                    #endregion
                }
                #endregion
                #region QuantitDetJson
                /// <summary>
                /// One item row shared by all three quantity lists. The consumption, manufacture
                /// and yield fields drop out at zero, so a trading row writes only the stock,
                /// purchase and sale figures when those are 0.
                /// </summary>
                public class QuantitDetJson
                {
                    public string ItemName { get; set; }
                    public string UnitOfMeasure { get; set; }
                    public long OpeningStock { get; set; }
                    public long PurchaseQty { get; set; }
                    public long PrevYrConsum { get; set; }
                    /// <summary>
                    /// A PrevYrConsum of 0 is omitted.
                    /// </summary>
                    public bool ShouldSerializePrevYrConsum()
                    {
                        if (this.PrevYrConsum != 0)
                            return true;
                        else
                            return false;
                    }
                    public long PrevyrManfact { get; set; }
                    /// <summary>
                    /// A PrevyrManfact of 0 is omitted.
                    /// </summary>
                    public bool ShouldSerializePrevyrManfact()
                    {
                        if (this.PrevyrManfact != 0)
                            return true;
                        else
                            return false;
                    }
                    public long SaleQty { get; set; }
                    public long ClgStock { get; set; }
                    public long yldFinisProd { get; set; }
                    /// <summary>
                    /// Json.NET matches "ShouldSerialize" plus the exact property name, lowercase y
                    /// included. Renaming yldFinisProd therefore requires renaming this method to
                    /// match.
                    /// </summary>
                    public bool ShouldSerializeyldFinisProd()
                    {
                        if (this.yldFinisProd != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The percentage is held as a whole number in a long. A value of 0 is omitted.
                    /// </summary>
                    public long PercentYld { get; set; }
                    public bool ShouldSerializePercentYld()
                    {
                        if (this.PercentYld != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// AnyShortExces has no check and is written for every row, including 0.
                    /// </summary>
                    public long AnyShortExces { get; set; }
                }
                #endregion
            }
            #endregion
        }
        #endregion
    }
}

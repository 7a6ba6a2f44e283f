/*
 * Defines nested Json.NET data classes for a document's profit-and-loss, trading, manufacturing,
 * tax-provision and appropriation sections, and extends ITR6_26MainJson.ITRJSon and its
 * DebitPlAcntJSon as partial classes. The classes hold only auto-properties. Nothing here
 * computes, validates or reconciles a total, so every amount is written exactly as the caller set
 * it. Output shape is controlled in two ways: NullValueHandling.Ignore drops a null child object
 * or list, and ShouldSerialize methods, which Json.NET finds by name, drop empty strings or zero
 * amounts. Two parallel families exist, such as DebitPlAcntJSon and Debitplacnt1JSon, and each
 * uses its own nested detail types.
 */
namespace BriteRex.API21
{
    using System.Collections.Generic;
    using System.Xml.Serialization;
    using Newtonsoft.Json;
    using Newtonsoft.Json.Schema;
    using Newtonsoft.Json.Serialization;

    public partial class ITR6_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class DebitPlAcntJSon
            {
                /// <summary>
                /// Json.NET leaves this key out when the property is null, so an unset breakdown
                /// produces no key rather than "RoyalityDtls":null. The same attribute is used on
                /// most child objects and lists in this file.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RoyalityDtlsJSon RoyalityDtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfessionalConstDtlsJSon ProfessionalConstDtls { get; set; }

                /// <summary>
                /// Plain long amounts have no attribute and no ShouldSerialize method, so under
                /// Json.NET's defaults a zero is still written as 0. A key missing from input JSON
                /// leaves the property at 0.
                /// </summary>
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

                /// <summary>
                /// The wrapper is dropped when null, but a wrapper whose only member is null is
                /// still written, as {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RatesTaxesPaysJSon RatesTaxesPays { get; set; }

                public long AuditFee { get; set; }

                /// <summary>
                /// Items use the OtherExpensesDtlsJson nested in this class. The same-named class
                /// nested in Debitplacnt1JSon is a distinct type, so a list built for one family
                /// cannot be assigned to the other.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }

                /// <summary>
                /// OtherExpenses is stored separately from OtherExpensesDtls, and nothing here sums
                /// the list into it.
                /// </summary>
                public long OtherExpenses { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BadDebtDtlsJSon BadDebtDtls { get; set; }

                public long ProvForBadDoubtDebt { get; set; }

                public long OthProvisionsExpdr { get; set; }

                /// <summary>
                /// PBIDTA and PBT are stored values like any other amount, and this class derives
                /// neither from the expenses above.
                /// </summary>
                public long PBIDTA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InterestExpdrtDtlsJSon InterestExpdrtDtls { get; set; }

                public long DepreciationAmort { get; set; }

                public long PBT { get; set; }

                /// <summary>
                /// Neither property has a condition. Both keys are always written, and a null
                /// ExpenseNature follows the serializer's own null setting.
                /// </summary>
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }

                /// <summary>
                /// Each detail list is followed directly by its total. Json.NET writes properties
                /// in reflection order, which is normally declaration order, so the keys come out
                /// as list, total, list, total. Neither total is computed from its list.
                /// </summary>
                public class BadDebtDtlsJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }

                    public long BadDebtAmtDtlsTotal { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }

                    public long OthersPANNotAvlblDtlTotal { get; set; }

                    /// <summary>
                    /// OthersAmtLt1Lakh and BadDebt are set by the caller independently of the two
                    /// totals above.
                    /// </summary>
                    public long OthersAmtLt1Lakh { get; set; }

                    public long BadDebt { get; set; }

                    /// <summary>
                    /// PAN and Amount are always written, and only Aadhaar is conditional.
                    /// </summary>
                    public class BadDebtAmtDtlsJson
                    {
                        public string PAN { get; set; }

                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Json.NET calls this by name before writing Aadhaar. It returns false for
                        /// both null and "", so an entry with Aadhaar = "" is written with only PAN
                        /// and Amount. It affects writing only and is never called when reading
                        /// JSON.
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

                    /// <summary>
                    /// Name, FlatDoorBlockNumber, TownCityDistrict, StateCode and CountryCode are
                    /// always written. PremisesBuildingName, RoadStreetPostOffice, AreaLocality,
                    /// ZipCode and PinCode are dropped when empty or zero.
                    /// </summary>
                    public class OthersPANNotAvlblDtlJson
                    {
                        public string Name { get; set; }

                        public string FlatDoorBlockNumber { get; set; }

                        public string PremisesBuildingName { get; set; }
                        /// <summary>
                        /// A null or empty building name drops the key entirely instead of writing
                        /// "".
                        /// </summary>
                        public bool ShouldSerializePremisesBuildingName()
                        {
                            if (string.IsNullOrEmpty(PremisesBuildingName))
                                return false;
                            else
                                return true;
                        }
                        public string RoadStreetPostOffice { get; set; }
                        /// <summary>
                        /// Renaming RoadStreetPostOffice without renaming this method breaks the
                        /// name match, and the property would then be written unconditionally.
                        /// </summary>
                        public bool ShouldSerializeRoadStreetPostOffice()
                        {
                            if (string.IsNullOrEmpty(RoadStreetPostOffice))
                                return false;
                            else
                                return true;

                        }
                        public string AreaLocality { get; set; }
                        public bool ShouldSerializeAreaLocality()
                        {
                            if (string.IsNullOrEmpty(AreaLocality))
                                return false;
                            else
                                return true;

                        }
                        /// <summary>
                        /// With no ShouldSerialize method, an empty TownCityDistrict is written as
                        /// "", unlike the gated address parts above.
                        /// </summary>
                        public string TownCityDistrict { get; set; }

                        public string StateCode { get; set; }

                        public string CountryCode { get; set; }

                        public string ZipCode { get; set; }
                        /// <summary>
                        /// ZipCode and PinCode are gated separately. A record with ZipCode "" and
                        /// PinCode 0 writes neither key, while ZipCode "" with PinCode 400001
                        /// writes only PinCode.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;

                        }
                        public long PinCode { get; set; }
                        /// <summary>
                        /// Only exactly 0 is dropped. Any other value passes the != 0 test and is
                        /// written, a negative one included.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0) return true; else return false;

                        }
                        /// <summary>
                        /// Amount has no condition and is written even when 0.
                        /// </summary>
                        public long Amount { get; set; }
                    }
                }
            }

            /// <summary>
            /// Compensation amounts are stored as given, and TotEmployeeComp is not summed from the
            /// fields above it. Employeecomp1JSon has the same members but is a separate type with
            /// no conversion between the two.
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
                /// A null or empty AnyCompPaidToNonRes is dropped. AmtPaidToNonRes has no gate, so
                /// it is written, 0 included, even when this key is omitted.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(AnyCompPaidToNonRes))
                        return false;
                    else
                        return true;

                }
                public long AmtPaidToNonRes { get; set; }
            }

            /// <summary>
            /// TotInsurances is a stored value, not computed from the four insurance amounts.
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
            /// This shares its three-amount shape with RoyalityDtlsJSon and
            /// ProfessionalConstDtlsJSon, and in each one Total is stored, not added up from the
            /// other two.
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
            /// The wrapper holds only the ExciseCustomsVATWithCess object. When that object is
            /// null, the wrapper serializes as {}.
            /// </summary>
            public class RatesTaxesPaysJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// InterestExpdr takes the place of Total in this shape and is likewise not derived
            /// from the two amounts before it.
            /// </summary>
            public class InterestExpdrtDtlsJSon
            {
                public long NonResOtherCompany { get; set; }

                public long Others { get; set; }

                public long InterestExpdr { get; set; }
            }

            /// <summary>
            /// ProfitAfterTax and AmtAvlAppr are set by the caller. Nothing here subtracts the
            /// provisions or adds BalBFPrevYr.
            /// </summary>
            public class TaxProvApprJSon
            {
                public long ProvForCurrTax { get; set; }

                public long ProvDefTax { get; set; }

                public long ProfitAfterTax { get; set; }

                public long BalBFPrevYr { get; set; }

                public long AmtAvlAppr { get; set; }

                /// <summary>
                /// Appropriations is omitted when null. PartnerAccBalTrf is still written after it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AppropriationsJSon Appropriations { get; set; }

                public long PartnerAccBalTrf { get; set; }
            }

            /// <summary>
            /// TotAppropriations is a stored value, independent of the five appropriation amounts.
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

            /// <summary>
            /// Unlike most child objects here, OpeningInventory and ClosingStock carry no
            /// NullValueHandling attribute. A null one follows the serializer's setting, which
            /// writes null under Json.NET's default.
            /// </summary>
            public class ManufacturingAccountIndASJSon
            {
                public Openinginventory1JSon OpeningInventory { get; set; }

                public Closingstock1JSon ClosingStock { get; set; }

                public long CostOfGoodsPrdcd { get; set; }
            }

            /// <summary>
            /// OpngInvntryTotal, TotalFactoryOverheads and TotalDebtsManfctrngAcc are plain stored
            /// subtotals that sit among the inputs they summarize.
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
            /// ClsngStckTotal is stored, not the sum of the two closing stock amounts.
            /// </summary>
            public class Closingstock1JSon
            {
                public long ClsngStckRawMaterial { get; set; }

                public long ClsngStckWrkInPrgrs { get; set; }

                public long ClsngStckTotal { get; set; }
            }

            /// <summary>
            /// Three distinct types share the key name ExciseCustomsVAT in this file:
            /// ExciseCustomsVATJson here, ExciseCustomsVATWithCustomJson under DutyTaxPay, and
            /// ExciseCustomsVATWithCess in the rates wrappers.
            /// </summary>
            public class TradingAccountIndASJSon
            {
                public long SaleOfGoods { get; set; }

                public long SaleOfServices { get; set; }

                /// <summary>
                /// A null list is omitted, but an empty list is not null and is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }

                public long OperatingRevenueTotal { get; set; }

                public long SalesGrossReceiptsTotal { get; set; }

                public long GrossRcptFromProfession { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }

                public long TotRevenueFrmOperations { get; set; }

                public long ClsngStckOfFinishedStcks { get; set; }

                /// <summary>
                /// No PropertyName is set on any property, so each property name is its JSON key,
                /// as spelled here. Renaming a property changes the output key and stops input with
                /// the old key from binding.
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

                public long GoodsCostPrdcdFrmMA { get; set; }

                public long GrossProfitFrmBusProf { get; set; }

                public long IntradayTradingTurnOver { get; set; }

                public long IntradayTradingIncome { get; set; }

                public long TurnoverFutureTrd { get; set; }

                public long IncomeFutureTrd { get; set; }

                /// <summary>
                /// Description and amount pair, both written unconditionally.
                /// </summary>
                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { get; set; }

                    public long Amount { get; set; }
                }

                /// <summary>
                /// Both members are written unconditionally, with OperatingRevenueAmt even when 0.
                /// </summary>
                public class OtherOperatingRevenueDtlsJson
                {
                    public string OperatingRevenueName { get; set; }

                    public long OperatingRevenueAmt { get; set; }
                }
            }

            /// <summary>
            /// Wraps only the duty object. A null inner object leaves {} when the wrapper itself is
            /// set.
            /// </summary>
            public class Dutytaxpay1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Entry point of the 1JSon family. CreditsToPL leads to Creditstopl1JSon, and
            /// DebitsToPL leads to Debitstopl1JSon, which holds Debitplacnt1JSon and
            /// Taxprovappr1JSon. Each branch is omitted when null.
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

            public class Creditstopl1JSon
            {
                /// <summary>
                /// GrossProfitTrnsfFrmTrdAcc and TotCreditsToPL are stored values. Nothing copies
                /// them from a trading account object or adds up OthIncome.
                /// </summary>
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Othincome1JSon OthIncome { get; set; }

                public long TotCreditsToPL { get; set; }
            }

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

                /// <summary>
                /// Items use OtherIncDtlsJson nested below. MiscOthIncome and TotOthIncome are not
                /// computed from this list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }



                public long MiscOthIncome { get; set; }

                public long TotOthIncome { get; set; }

                /// <summary>
                /// Unlike the other income amounts, this and AmtofInterest are dropped when 0. For
                /// example, LiabilityWrittenBack 0 with AmtofInterest 250 writes only
                /// "AmtofInterest":250.
                /// </summary>
                public long LiabilityWrittenBack
                {
                    get; set;
                }

                /// <summary>
                /// Json.NET pairs this method with LiabilityWrittenBack by exact name. Both must be
                /// renamed together, or the amount is written unconditionally again.
                /// </summary>
                public bool ShouldSerializeLiabilityWrittenBack()
                {
                    if (this.LiabilityWrittenBack != 0)
                        return true;
                    else
                        return false;
                }

                public long AmtofInterest
                {
                    get; set;
                }

                /// <summary>
                /// Only a nonzero AmtofInterest is written. The check is != 0, so a negative value
                /// also passes.
                /// </summary>
                public bool ShouldSerializeAmtofInterest()
                {
                    if (this.AmtofInterest != 0)
                        return true;
                    else
                        return false;
                }


                /// <summary>
                /// Both keys are always written for each item.
                /// </summary>
                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }

                    public long OthersAmount { get; set; }
                }
            }

            /// <summary>
            /// Groups the expense account and the tax provision sections. Either is omitted when
            /// null, and an instance with both null serializes as {}.
            /// </summary>
            public class Debitstopl1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Debitplacnt1JSon DebitPlAcnt { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Taxprovappr1JSon TaxProvAppr { get; set; }
            }

            /// <summary>
            /// For the members shown in both, this follows the order of DebitPlAcntJSon from
            /// RoyalityDtls to PBT. Its child objects use the 1JSon types and its own nested detail
            /// classes instead.
            /// </summary>
            public class Debitplacnt1JSon
            {
                public long Freight { get; set; }

                public long ConsumptionOfStores { get; set; }

                public long PowerFuel { get; set; }

                public long RentExpdr { get; set; }

                public long RepairsBldg { get; set; }

                public long RepairMach { get; set; }

                /// <summary>
                /// This is Employeecomp1JSon, not EmployeeCompJSon, so objects built for
                /// DebitPlAcntJSon cannot be reused here directly.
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
                /// Resolves to OtherExpensesDtlsJson nested in this class, because C# looks in the
                /// enclosing type's nested types first.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }

                public long OtherExpenses { get; set; }

                /// <summary>
                /// Baddebtdtls1JSon's lists resolve to the item classes nested in Baddebtdtls1JSon
                /// itself, not the BadDebtAmtDtlsJson nested in this class.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Baddebtdtls1JSon BadDebtDtls { get; set; }

                public long ProvForBadDoubtDebt { get; set; }

                public long OthProvisionsExpdr { get; set; }

                /// <summary>
                /// PBIDTA and PBT are stored like any other amount, and nothing here derives them.
                /// </summary>
                public long PBIDTA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Interestexpdrtdtls1JSon InterestExpdrtDtls { get; set; }

                public long DepreciationAmort { get; set; }

                public long PBT { get; set; }

                /// <summary>
                /// Same shape as the other BadDebtAmtDtlsJson classes: Aadhaar is dropped when null
                /// or empty, while PAN and Amount are always written.
                /// </summary>
                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }

                    public string Aadhaar { get; set; }
                    /// <summary>
                    /// Returns false for both null and "", so an empty Aadhaar never appears as an
                    /// empty key.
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

                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }

                    public long Amount { get; set; }
                }
            }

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
                /// <summary>
                /// A null or empty value drops the key, but AmtPaidToNonRes below is still written.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(AnyCompPaidToNonRes))
                        return false;
                    else
                        return true;

                }
                public long AmtPaidToNonRes { get; set; }
            }

            /// <summary>
            /// TotInsurances is stored, not summed.
            /// </summary>
            public class Insurances1JSon
            {
                public long MedInsur { get; set; }

                public long LifeInsur { get; set; }

                public long KeyManInsur { get; set; }

                public long OthInsur { get; set; }

                public long TotInsurances { get; set; }
            }

            /// <summary>
            /// Total is stored alongside its parts and is never recomputed.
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
            /// Same wrapper shape as RatesTaxesPaysJSon, written as {} when its only member is
            /// null.
            /// </summary>
            public class Ratestaxespays1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Declares both lists before both totals, so keys are written in the order list, list,
            /// total, total, unlike BadDebtDtlsJSon.
            /// </summary>
            public class Baddebtdtls1JSon
            {
                /// <summary>
                /// Resolves to the BadDebtAmtDtlsJson nested in this class, because nested types of
                /// the enclosing class are found before the one in Debitplacnt1JSon.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }

                /// <summary>
                /// Neither total is computed from the lists above, so an empty or null list can sit
                /// beside a nonzero total.
                /// </summary>
                public long BadDebtAmtDtlsTotal { get; set; }

                public long OthersPANNotAvlblDtlTotal { get; set; }

                public long OthersAmtLt1Lakh { get; set; }

                public long BadDebt { get; set; }

                /// <summary>
                /// The gated address parts are the same as in BadDebtDtlsJSon, so a record with
                /// ZipCode "" and PinCode 0 writes neither key.
                /// </summary>
                public class OthersPANNotAvlblDtlJson
                {
                    public string Name { get; set; }

                    public string FlatDoorBlockNumber { get; set; }

                    public string PremisesBuildingName { get; set; }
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
                    public bool ShouldSerializeAreaLocality()
                    {
                        if (string.IsNullOrEmpty(AreaLocality))
                            return false;
                        else
                            return true;

                    }
                    public string TownCityDistrict { get; set; }

                    public string StateCode { get; set; }

                    public string CountryCode { get; set; }

                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;

                    }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// Only exactly 0 is dropped, and any other value is written.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode != 0) return true; else return false;

                    }
                    public long Amount { get; set; }
                }
                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }

                    public string Aadhaar { get; set; }
                    /// <summary>
                    /// Drops Aadhaar for null or "". The test runs only on writing, so input JSON
                    /// is read into this type unchanged.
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
            }

            /// <summary>
            /// InterestExpdr is stored separately from NonResOtherCompany and Others.
            /// </summary>
            public class Interestexpdrtdtls1JSon
            {
                public long NonResOtherCompany { get; set; }

                public long Others { get; set; }

                public long InterestExpdr { get; set; }
            }

            public class Taxprovappr1JSon
            {
                public long ProvForCurrTax { get; set; }

                public long ProvDefTax { get; set; }

                public long ProfitAfterTax { get; set; }

                public long BalBFPrevYr { get; set; }

                public long AmtAvlAppr { get; set; }

                /// <summary>
                /// Omitted when null. PartnerAccBalTrf follows it and is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Appropriations1JSon Appropriations { get; set; }

                public long PartnerAccBalTrf { get; set; }
            }

            /// <summary>
            /// TotAppropriations is a stored value, independent of the five appropriation amounts
            /// before it.
            /// </summary>
            public class Appropriations1JSon
            {
                public long TrfToReserves { get; set; }

                public long ProposedDividend { get; set; }

                public long TaxOnDividend { get; set; }

                public long AppropriationsCSR { get; set; }

                public long AnyOtherAppr { get; set; }

                public long TotAppropriations { get; set; }
            }
        }

    }
}

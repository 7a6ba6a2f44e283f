/*
 * Defines the Newtonsoft.Json data shapes nested under ITRJSon for profit-and-loss debits and
 * credits, employee and insurance costs, manufacturing and trading accounts, tax provision and
 * appropriation, and other comprehensive income. Money fields are whole-number long values, and
 * free text is held as strings. Parent objects hold child objects and lists, so one object graph
 * is serialized top-down: for example, PARTA_PLIndASJSon leads to Creditstopl1JSon,
 * Debitstopl1JSon and OtherComprnsvIncJSon. Null children marked NullValueHandling.Ignore, and
 * blank strings or a zero PinCode caught by ShouldSerialize methods, are left out of the output.
 * No code here computes or checks totals, so callers must fill them.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class DebitPlAcntJSon
            {
                /// <summary>
                /// One free-text expense line with its amount. It is a separate type from
                /// Debitplacnt1JSon.OtherExpensesDtlsJson even though both have the same fields, so
                /// a list of one cannot be assigned to a property typed with the other.
                /// </summary>
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }

                    public long Amount { get; set; }
                }

                /// <summary>
                /// Groups the bad-debt lines with their totals. The list properties only hold
                /// lines, and nothing in this class sums them, so BadDebtAmtDtlsTotal,
                /// OthersPANNotAvlblDtlTotal and BadDebt keep whatever the caller sets.
                /// </summary>
                public class BadDebtDtlsJSon
                {
                    /// <summary>
                    /// One bad-debt line keyed by PAN. PAN and Amount are always emitted, while
                    /// Aadhaar is written only when its ShouldSerialize method allows it.
                    /// </summary>
                    public class BadDebtAmtDtlsJson
                    {
                        public string PAN { get; set; }

                        public string Aadhaar { get; set; }
                        /// <summary>
                        /// Json.NET finds this method by its ShouldSerialize prefix and calls it
                        /// before writing Aadhaar. For null or "" it returns false, so the key is
                        /// left out of the output instead of being written as null or an empty
                        /// string. Deserialization is not affected.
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
                    /// With NullValueHandling.Ignore, a null list produces no key at all. An empty
                    /// list is not null, so it is still written as []. On reading, a JSON null
                    /// leaves the property at its current value and does not assign null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }

                    /// <summary>
                    /// This is a plain stored number. It is not derived from BadDebtAmtDtls, and
                    /// like every long here it is written as 0 when unset, unless the serializer's
                    /// default-value settings say otherwise.
                    /// </summary>
                    public long BadDebtAmtDtlsTotal { get; set; }

                    /// <summary>
                    /// Bad-debt line for a party identified by name and address instead of PAN.
                    /// Name, FlatDoorBlockNumber, TownCityDistrict, StateCode and CountryCode have
                    /// no ShouldSerialize method or attribute, so a null value for them follows the
                    /// serializer's own null settings.
                    /// </summary>
                    public class OthersPANNotAvlblDtlJson
                    {
                        public string Name { get; set; }

                        public string FlatDoorBlockNumber { get; set; }

                        public string PremisesBuildingName { get; set; }

                        /// <summary>
                        /// Returns false for null or "", which drops the key. The same test guards
                        /// RoadStreetPostOffice, AreaLocality and ZipCode below, so these four
                        /// address parts appear in the output only when they hold text.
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

                        /// <summary>
                        /// Only text decides whether ZipCode is written. A whitespace-only string
                        /// such as " " is not empty, so it is still written.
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
                        /// Unlike the string checks, this one tests the number against zero. For
                        /// example, PinCode 0 leaves the key out, while 110001 is written. A
                        /// negative value is not 0, so it is also written.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }

                        public long Amount { get; set; }
                    }

                    /// <summary>
                    /// A null list is dropped from the output. The separate total below is not
                    /// recalculated from the list entries.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }

                    public long OthersPANNotAvlblDtlTotal { get; set; }

                    /// <summary>
                    /// This is a single caller-supplied amount with no list of lines behind it in
                    /// this class.
                    /// </summary>
                    public long OthersAmtLt1Lakh { get; set; }

                    public long BadDebt { get; set; }
                }

                /// <summary>
                /// A null BadDebtDtls object leaves the whole nested block out of the output. When
                /// the object is present, all of its long fields are written even if they are zero.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BadDebtDtlsJSon BadDebtDtls { get; set; }

                public long ProvForBadDoubtDebt { get; set; }

                public long OthProvisionsExpdr { get; set; }

                public long PBIDTA { get; set; }

                /// <summary>
                /// This uses the shared InterestExpdrtDtlsJSon type declared later in ITRJSon. Null
                /// omits the block.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public InterestExpdrtDtlsJSon InterestExpdrtDtls { get; set; }

                public long DepreciationAmort { get; set; }

                public long PBT { get; set; }
            }

            /// <summary>
            /// Employee cost breakdown. TotEmployeeComp is stored and not computed from the other
            /// fields, so the caller must keep it consistent with them.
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
                /// AnyCompPaidToNonRes is written only when it holds text. AmtPaidToNonRes has no
                /// such guard and is written even when it is 0, whatever the flag holds.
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
            /// Insurance cost breakdown with a stored total. Nothing in this type adds MedInsur,
            /// LifeInsur, KeyManInsur and OthInsur into TotInsurances.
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
            /// Splits an expense between NonResOtherCompany and Others with a caller-set Total.
            /// RoyalityDtlsJSon and ProfessionalConstDtlsJSon below have the same three fields but
            /// are distinct types.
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
            /// Wrapper whose only content is the ExciseCustomsVAT child. When that child is null,
            /// the wrapper serializes as an empty object {}.
            /// </summary>
            public class RatesTaxesPaysJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Referenced by DebitPlAcntJSon.InterestExpdrtDtls. Here InterestExpdr takes the place
            /// of the Total field used by the similar split types above.
            /// </summary>
            public class InterestExpdrtDtlsJSon
            {
                public long NonResOtherCompany { get; set; }

                public long Others { get; set; }

                public long InterestExpdr { get; set; }
            }

            /// <summary>
            /// Tax provision and appropriation figures. ProfitAfterTax and AmtAvlAppr are stored
            /// values, not calculated from the provisions or from BalBFPrevYr.
            /// </summary>
            public class TaxProvApprJSon
            {
                public long ProvForCurrTax { get; set; }

                public long ProvDefTax { get; set; }

                public long ProfitAfterTax { get; set; }

                public long BalBFPrevYr { get; set; }

                public long AmtAvlAppr { get; set; }

                /// <summary>
                /// A null Appropriations object omits the nested block, while PartnerAccBalTrf
                /// after it is still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AppropriationsJSon Appropriations { get; set; }

                public long PartnerAccBalTrf { get; set; }
            }

            /// <summary>
            /// Appropriation lines with a stored TotAppropriations that is not summed here.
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
            /// OpeningInventory and ClosingStock have no NullValueHandling attribute, unlike most
            /// child objects in this file. When they are null, whether they are written as null or
            /// skipped depends on the serializer settings in use.
            /// </summary>
            public class ManufacturingAccountIndASJSon
            {
                public Openinginventory1JSon OpeningInventory { get; set; }

                public Closingstock1JSon ClosingStock { get; set; }

                public long CostOfGoodsPrdcd { get; set; }
            }

            /// <summary>
            /// Opening stock together with the direct costs and factory overheads of the
            /// manufacturing account. OpngInvntryTotal, TotalFactoryOverheads and
            /// TotalDebtsManfctrngAcc are caller-set and not derived from the other fields.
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
            /// Closing stock figures. ClsngStckTotal is stored as given, not computed from the
            /// raw-material and work-in-progress values.
            /// </summary>
            public class Closingstock1JSon
            {
                public long ClsngStckRawMaterial { get; set; }

                public long ClsngStckWrkInPrgrs { get; set; }

                public long ClsngStckTotal { get; set; }
            }

            /// <summary>
            /// Trading account shape holding revenue lines, direct costs and gross profit. Its two
            /// nested line types are private to this class, and its totals are plain fields that
            /// the caller must keep in step with the lists.
            /// </summary>
            public class TradingAccountIndASJSon
            {
                /// <summary>
                /// One named operating-revenue line, collected in OtherOperatingRevenueDtls.
                /// </summary>
                public class OtherOperatingRevenueDtlsJson
                {
                    public string OperatingRevenueName { get; set; }

                    public long OperatingRevenueAmt { get; set; }
                }

                /// <summary>
                /// One direct-expense line whose amounts the caller must reflect in
                /// TotOthDirectExpenses.
                /// </summary>
                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { get; set; }

                    public long Amount { get; set; }
                }

                public long SaleOfGoods { get; set; }

                public long SaleOfServices { get; set; }

                /// <summary>
                /// A null list is omitted, an empty list is written as [], and
                /// OperatingRevenueTotal is not derived from it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }

                public long OperatingRevenueTotal { get; set; }

                public long SalesGrossReceiptsTotal { get; set; }

                public long GrossRcptFromProfession { get; set; }

                /// <summary>
                /// Uses the ExciseCustomsVATJson type. DutyTaxPay below uses
                /// ExciseCustomsVATWithCustomJson and the rates wrappers use
                /// ExciseCustomsVATWithCess, so these three ExciseCustomsVAT properties are not
                /// interchangeable.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }

                public long TotRevenueFrmOperations { get; set; }

                public long ClsngStckOfFinishedStcks { get; set; }

                public long TardingAccTotCred { get; set; }

                public long OpngStckOfFinishedStcks { get; set; }

                public long Purchases { get; set; }

                public long DirectExpenses { get; set; }

                public long CarriageInward { get; set; }

                public long PowerAndFuel { get; set; }

                /// <summary>
                /// A null list is dropped from the output. The caller must set TotOthDirectExpenses
                /// separately.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }

                public long TotOthDirectExpenses { get; set; }

                /// <summary>
                /// A null DutyTaxPay omits the block, while a present DutyTaxPay with a null child
                /// is written as {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Dutytaxpay1JSon DutyTaxPay { get; set; }

                public long GoodsCostPrdcdFrmMA { get; set; }

                public long GrossProfitFrmBusProf { get; set; }

                public long IntradayTradingTurnOver { get; set; }

                public long IntradayTradingIncome { get; set; }
            }

            public class Dutytaxpay1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Root of the second profit-and-loss shape. Each of its three sections is left out
            /// entirely when null, so a partly filled graph serializes only the branches that were
            /// set.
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
            /// Credits side. A null OthIncome block is skipped, while GrossProfitTrnsfFrmTrdAcc and
            /// TotCreditsToPL are always written, and TotCreditsToPL is not computed here.
            /// </summary>
            public class Creditstopl1JSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Othincome1JSon OthIncome { get; set; }

                public long TotCreditsToPL { get; set; }
            }

            /// <summary>
            /// Other income items plus a free-text list. TotOthIncome is caller-set and not summed
            /// from the fields or from OtherIncDtls.
            /// </summary>
            public class Othincome1JSon
            {
                /// <summary>
                /// Free-text income line. It is distinct from
                /// ItemsNotReclsfdPnLJSon.OtherIncDtlsJson even though both have OthersDesc and
                /// OthersAmount.
                /// </summary>
                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }

                    public long OthersAmount { get; set; }
                }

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
            }

            /// <summary>
            /// Debits side. It pairs the expense block with the tax-provision block, and each is
            /// omitted when null.
            /// </summary>
            public class Debitstopl1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Debitplacnt1JSon DebitPlAcnt { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Taxprovappr1JSon TaxProvAppr { get; set; }
            }

            /// <summary>
            /// Debit expense block for the PARTA_PLIndASJSon path. It has its own nested line types
            /// and its child objects use the "1JSon" types, so values cannot be moved from
            /// DebitPlAcntJSon by assignment and must be copied field by field.
            /// </summary>
            public class Debitplacnt1JSon
            {
                /// <summary>
                /// Same fields as DebitPlAcntJSon.OtherExpensesDtlsJson, but a separate nested type
                /// used by OtherExpensesDtls in this class.
                /// </summary>
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }

                    public long Amount { get; set; }
                }

                /// <summary>
                /// Declared here but not used by any property of Debitplacnt1JSon. BadDebtDtls is
                /// typed Baddebtdtls1JSon, which has its own nested BadDebtAmtDtlsJson.
                /// </summary>
                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }

                    public string Aadhaar { get; set; }
                    /// <summary>
                    /// Leaves Aadhaar out of the output when it is null or "", the same rule used
                    /// by the other bad-debt line types.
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

                /// <summary>
                /// A null list is omitted, and the OtherExpenses amount that follows is stored on
                /// its own.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }

                public long OtherExpenses { get; set; }

                /// <summary>
                /// Uses Baddebtdtls1JSon. A null value drops all bad-debt detail from this block.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Baddebtdtls1JSon BadDebtDtls { get; set; }

                public long ProvForBadDoubtDebt { get; set; }

                public long OthProvisionsExpdr { get; set; }

                public long PBIDTA { get; set; }

                /// <summary>
                /// Uses Interestexpdrtdtls1JSon rather than the InterestExpdrtDtlsJSon type used by
                /// DebitPlAcntJSon.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Interestexpdrtdtls1JSon InterestExpdrtDtls { get; set; }

                public long DepreciationAmort { get; set; }

                public long PBT { get; set; }
            }

            /// <summary>
            /// Employee cost breakdown with the same fields and serialization rules as
            /// EmployeeCompJSon, kept as a separate type for Debitplacnt1JSon.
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
                /// <summary>
                /// Returns false for null or "", so the flag key disappears, while AmtPaidToNonRes
                /// is still written.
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
            /// Insurance breakdown with a caller-set TotInsurances, matching the fields of
            /// InsurancesJSon.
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
            /// NonResOtherCompany and Others split with a stored Total, the same shape as
            /// CommissionExpdrDtlsJSo. The two royalty and professional types below repeat this
            /// shape.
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
            /// Serializes as {} when ExciseCustomsVAT is null, the same as RatesTaxesPaysJSon.
            /// </summary>
            public class Ratestaxespays1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Bad-debt detail for Debitplacnt1JSon. BadDebtAmtDtlsTotal is declared after
            /// OthersPANNotAvlblDtl here but before it in BadDebtDtlsJSon, so the key order in the
            /// output can differ between the two.
            /// </summary>
            public class Baddebtdtls1JSon
            {
                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }

                    public string Aadhaar { get; set; }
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
                /// A null list is skipped on write, and on read a JSON null is not assigned.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }

                /// <summary>
                /// Name-and-address bad-debt line. Its optional address parts use the same
                /// empty-string checks, and PinCode uses the same zero check, as
                /// BadDebtDtlsJSon.OthersPANNotAvlblDtlJson.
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
                    /// Writes PinCode only when it is not 0, so an unset pin never appears as 0 in
                    /// the output.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Amount { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }

                /// <summary>
                /// Caller-set total that is not summed from BadDebtAmtDtls. BadDebt is likewise
                /// stored as given.
                /// </summary>
                public long BadDebtAmtDtlsTotal { get; set; }

                public long OthersPANNotAvlblDtlTotal { get; set; }

                public long OthersAmtLt1Lakh { get; set; }

                public long BadDebt { get; set; }
            }

            /// <summary>
            /// Referenced by Debitplacnt1JSon.InterestExpdrtDtls, with InterestExpdr in place of a
            /// Total field.
            /// </summary>
            public class Interestexpdrtdtls1JSon
            {
                public long NonResOtherCompany { get; set; }

                public long Others { get; set; }

                public long InterestExpdr { get; set; }
            }

            /// <summary>
            /// Tax provision and appropriation figures matching TaxProvApprJSon. ProfitAfterTax and
            /// AmtAvlAppr are stored values, not derived.
            /// </summary>
            public class Taxprovappr1JSon
            {
                public long ProvForCurrTax { get; set; }

                public long ProvDefTax { get; set; }

                public long ProfitAfterTax { get; set; }

                public long BalBFPrevYr { get; set; }

                public long AmtAvlAppr { get; set; }

                /// <summary>
                /// A null Appropriations object omits its block, while the other fields of this
                /// class are still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Appropriations1JSon Appropriations { get; set; }

                public long PartnerAccBalTrf { get; set; }
            }

            /// <summary>
            /// Appropriation lines with a stored TotAppropriations, matching AppropriationsJSon.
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

            /// <summary>
            /// Holds the two item groups and TotalComprIncome. The total is caller-set and is
            /// written even when both groups are null and left out.
            /// </summary>
            public class OtherComprnsvIncJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ItemsNotReclsfdPnLJSon ItemsNotReclsfdPnL { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ItemsReclsfdPnLJSon ItemsReclsfdPnL { get; set; }

                public long TotalComprIncome { get; set; }
            }

            /// <summary>
            /// Items of comprehensive income that are not reclassified. OthersTotal and TotalNotPnL
            /// are stored values, not computed from OtherIncDtls or the other fields.
            /// </summary>
            public class ItemsNotReclsfdPnLJSon
            {
                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }

                    public long OthersAmount { get; set; }
                }

                public long ChangesInSurplus { get; set; }

                public long ReMesDefinedBenftPlans { get; set; }

                public long EquityOCI { get; set; }

                public long FairValFVTPl { get; set; }

                public long ShareOfOtherComprInc { get; set; }

                public long OthersTotal { get; set; }

                public long IncomeTaxNotPnL { get; set; }

                public long TotalNotPnL { get; set; }

                /// <summary>
                /// This list is declared after the totals. A null list is omitted, and an empty one
                /// is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
            }

            public partial class ItemsReclsfdPnLJSon
            {
                /// <summary>
                /// The reclassified items carry no total of their own here. Every field is a long
                /// that is written even when it is 0.
                /// </summary>
                public long ExchangeDiff { get; set; }

                public long DebtsOCI { get; set; }

                public long EffecPortionGainnLoss { get; set; }

                public long ShareOCI { get; set; }
            }
        }
    }
}

/*
 * Declares nested data classes whose public properties Newtonsoft.Json maps to JSON keys, so a
 * document is built by filling a PARTA_PLJson or PARTA_OIJSon object graph and serializing it, or
 * is read back by deserializing into the same graph. Money and count fields are long, so an unset
 * field is 0 and is written as 0, while strings and nested objects start as null. Output is
 * trimmed in two ways: properties marked NullValueHandling.Ignore are left out when null, and
 * ShouldSerialize methods leave out blank strings or zero numbers. No code here computes or checks
 * any total; every Tot, Total and profit figure is written exactly as assigned.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;
using System.Web;

namespace BriteRex.API21
{
    public partial class ITR5_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class TradingAccountJson
                {
                    public partial class ExciseCustomsVATReceiveJson
                    {
                        /// <summary>
                        /// These longs default to 0. A key missing from incoming JSON leaves 0, and
                        /// TotExciseCustomsVAT is not summed from the other amounts, so callers
                        /// must set it themselves.
                        /// </summary>
                        public long StateGoodServiceTax { get; set; }
                        public long IntegratedGoodServiceTax { get; set; }
                        public long UnionTerrGoodServiceTax { get; set; }
                        public long OthDutyTaxCess { get; set; }
                        public long TotExciseCustomsVAT { get; set; }
                    }

                    /// <summary>
                    /// A free-form name and amount pair. Neither property has an attribute or
                    /// ShouldSerialize method, so a null OperatingRevenueName is written as JSON
                    /// null unless the serializer settings drop nulls.
                    /// </summary>
                    public class OtherOperatingRevenueDtlsJson
                    {
                        public string OperatingRevenueName { get; set; }
                        public long OperatingRevenueAmt { get; set; }
                    }

                }
                /// <summary>
                /// Top-level container for the credit and debit sections, the business lists and
                /// the summary amounts. Only the list properties carry NullValueHandling.Ignore. An
                /// unset CreditsToPL, DebitsToPL, PersumptiveInc44AD, PersumptiveInc44ADA or
                /// NoBooksOfAccPL is still written as null under default settings.
                /// </summary>
                public class PARTA_PLJson
                {
                    public CreditsToPLJson CreditsToPL { get; set; }

                    public DebitsToPLJson DebitsToPL { get; set; }

                    /// <summary>
                    /// A null list leaves the NatOfBus44AD key out entirely, but an empty list is
                    /// still written as []. To drop the key, assign null, not a new empty List.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }

                    /// <summary>
                    /// Has no Ignore attribute, so when left unset it appears as
                    /// "PersumptiveInc44AD": null rather than being omitted.
                    /// </summary>
                    public PersumptiveInc44ADJson PersumptiveInc44AD { get; set; }

                    /// <summary>
                    /// Follows the same null-omission rule as NatOfBus44AD: null drops the key, and
                    /// an empty list writes [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }

                    public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }

                    /// <summary>
                    /// These two lists are independent. Nothing links the entries in NatOfBus44AE
                    /// to the rows in GoodsDtlsUs44AE or checks their counts.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44AEJson> NatOfBus44AE { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }

                    /// <summary>
                    /// These summary longs are always written, so a deliberate zero and a
                    /// never-assigned value produce the same JSON; TotalPrsumptvIncUs44E is not
                    /// derived from the two figures before it.
                    /// </summary>
                    public long TotalNumOfMonths { get; set; }
                    public long TotalPrsumptvIncUs44EGoods { get; set; }
                    public long TotalPrsumptvIncGCUs44E { get; set; }
                    public long SalRemrtnToPartnerFirm { get; set; }
                    public long TotalPrsumptvIncUs44E { get; set; }
                    public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }
                    public long TurnverFrmSpecActivity { get; set; }
                    public long GrossProfit { get; set; }
                    public long Expenditure { get; set; }
                    public long NetIncomeFrmSpecActivity { get; set; }

                    /// <summary>
                    /// Holds two parallel sets of figures, the plain ones and those with the Prf
                    /// suffix, followed by TotBusinessProfession. Every value is stored as
                    /// assigned. For example, GrossReceipt 500 with GrossProfit 100 and Expenses 40
                    /// still writes whatever NetProfit holds, even 0.
                    /// </summary>
                    public class NoBooksOfAccPLJson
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
                    /// One row per vehicle entry. OwnedLeasedHiredFlag is a free string that
                    /// nothing here restricts, and PresumptiveIncome is not computed from
                    /// TonnageCapacity or HoldingPeriod.
                    /// </summary>
                    public class GoodsDtlsUs44AEJson
                    {
                        public string RegNumberGoodsCarriage { get; set; }
                        public string OwnedLeasedHiredFlag { get; set; }
                        public long TonnageCapacity { get; set; }
                        public long HoldingPeriod { get; set; }
                        public long PresumptiveIncome { get; set; }
                    }

                    /// <summary>
                    /// NameOfBusiness and CodeAE are always written, with null as JSON null; only
                    /// Description is conditional.
                    /// </summary>
                    public class NatOfBus44AEJson
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeAE { get; set; }

                        public string Description { get; set; }
                        /// <summary>
                        /// Json.NET calls a public bool method named ShouldSerialize plus the exact
                        /// property name, and leaves the property out when it returns false. Null
                        /// or "" omits Description, while " " is still written. This only affects
                        /// writing: deserializing still fills Description when the key is present.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if (String.IsNullOrEmpty(Description))
                                return false;
                            else
                                return true;
                        }

                    }

                    /// <summary>
                    /// Follows the same layout and Description rule as NatOfBus44AEJson, with
                    /// CodeADA in place of CodeAE.
                    /// </summary>
                    public class NatOfBus44ADAJSon
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeADA { get; set; }
                        public string Description { get; set; }
                        /// <summary>
                        /// Description is omitted when null or empty; a whitespace-only value is
                        /// kept because IsNullOrEmpty does not trim.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if (String.IsNullOrEmpty(Description))
                                return false;
                            else
                                return true;
                        }
                    }


                    /// <summary>
                    /// Follows the same pattern as the 44ADA and 44AE entries, with CodeAD always
                    /// written and Description optional.
                    /// </summary>
                    public class NatOfBus44ADJSon
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeAD { get; set; }

                        public string Description { get; set; }
                        /// <summary>
                        /// Returning false for null or "" keeps an empty Description key out of
                        /// each list entry; other properties of the entry are unaffected.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            if (String.IsNullOrEmpty(Description))
                                return false;
                            else
                                return true;
                        }
                    }

                    /// <summary>
                    /// Two independent longs. TotPersumptiveInc44ADA is not derived from
                    /// GrsReceipt.
                    /// </summary>
                    public class PersumptiveInc44ADAJson
                    {
                        public long GrsReceipt { get; set; }
                        public long TotPersumptiveInc44ADA { get; set; }
                    }

                    /// <summary>
                    /// The receipt fields split by payment mode, but no sum is enforced. For
                    /// example, GrsTrnOverBank 100 and GrsTrnOverAnyOthMode 50 with
                    /// GrsTrnOverOrReceipt left at 0 serialize as 100, 50 and 0.
                    /// </summary>
                    public class PersumptiveInc44ADJson
                    {
                        public long GrsTrnOverOrReceipt { get; set; }
                        public long GrsTrnOverBank { get; set; }
                        public long GrsTrnOverAnyOthMode { get; set; }
                        public long TotPersumptiveInc44AD { get; set; }
                        /// <summary>
                        /// The 6Per and 8Per figures are plain stored values; no percentage is
                        /// applied here to any receipt amount.
                        /// </summary>
                        public long PersumptiveInc44AD6Per { get; set; }
                        public long PersumptiveInc44AD8Per { get; set; }
                    }

                    /// <summary>
                    /// Groups the expense account and the tax and appropriation block. Both are
                    /// written as null when unset under default settings, since neither carries an
                    /// attribute.
                    /// </summary>
                    public class DebitsToPLJson
                    {
                        public DebitPlAcntJson DebitPlAcnt { get; set; }

                        public TaxProvApprJson TaxProvAppr { get; set; }

                        /// <summary>
                        /// The steps from current tax through profit after tax to the amount
                        /// available are all stored values, with no arithmetic linking them.
                        /// </summary>
                        public class TaxProvApprJson
                        {
                            public long ProvForCurrTax { get; set; }
                            public long ProvDefTax { get; set; }
                            public long ProfitAfterTax { get; set; }
                            public long BalBFPrevYr { get; set; }
                            public long AmtAvlAppr { get; set; }
                            /// <summary>
                            /// Has no Ignore attribute, so an unset Appropriations object is
                            /// written as null.
                            /// </summary>
                            public AppropriationsJson Appropriations { get; set; }

                            public class AppropriationsJson
                            {
                                public long TrfToReserves { get; set; }
                            }
                            /// <summary>
                            /// Declared after the nested AppropriationsJson class, but it belongs
                            /// to TaxProvApprJson, not to AppropriationsJson, so it serializes
                            /// beside Appropriations rather than inside it.
                            /// </summary>
                            public long PartnerAccBalTrf { get; set; }
                        }

                        /// <summary>
                        /// Mixes flat expense longs with nested breakdown objects. The breakdowns
                        /// without attributes (EmployeeComp, Insurances, the commission, royalty
                        /// and professional details, RatesTaxesPays) appear as null when unset,
                        /// while BadDebtDtls and InterestExpdrtDtls are dropped when null.
                        /// </summary>
                        public class DebitPlAcntJson
                        {
                            public long Freight { get; set; }
                            public long ConsumptionOfStores { get; set; }
                            public long PowerFuel { get; set; }
                            public long RentExpdr { get; set; }
                            public long RepairsBldg { get; set; }
                            public long RepairMach { get; set; }
                            public EmployeeCompJson EmployeeComp { get; set; }
                            public InsurancesJson Insurances { get; set; }
                            public long StaffWelfareExp { get; set; }
                            public long Entertainment { get; set; }
                            public long Hospitality { get; set; }
                            public long Conference { get; set; }
                            public long SalePromoExp { get; set; }
                            public long Advertisement { get; set; }
                            public CommissionExpdrDtlsJson CommissionExpdrDtls { get; set; }
                            public RoyalityDtlsJson RoyalityDtls { get; set; }
                            public ProfessionalConstDtlsJson ProfessionalConstDtls { get; set; }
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
                            public RatesTaxesPaysJson RatesTaxesPays { get; set; }

                            /// <summary>
                            /// Wraps a single ExciseCustomsVAT object. The type is written with the
                            /// PARTA_PLJson qualifier because ExciseCustomsVATJson is declared on
                            /// PARTA_PLJson, not inside DebitPlAcntJson.
                            /// </summary>
                            public class RatesTaxesPaysJson
                            {
                                public PARTA_PLJson.ExciseCustomsVATJson ExciseCustomsVAT { get; set; }

                            }
                            public long AuditFee { get; set; }
                            public long SalRemuneration { get; set; }
                            /// <summary>
                            /// A null list omits the OtherExpensesDtls key. OtherExpenses is not
                            /// summed from it: entries of 300 and 200 with OtherExpenses left at 0
                            /// still write OtherExpenses as 0.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                            public long OtherExpenses { get; set; }

                            /// <summary>
                            /// Dropped from the output when null, unlike most sibling objects in
                            /// this class, so a return without bad debts can leave it unset.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public BadDebtDtlsJson BadDebtDtls { get; set; }
                            public long ProvForBadDoubtDebt { get; set; }
                            public long OthProvisionsExpdr { get; set; }
                            /// <summary>
                            /// PBIDTA and PBT are independent stored values; neither is computed
                            /// from the expense fields above them.
                            /// </summary>
                            public long PBIDTA { get; set; }
                            /// <summary>
                            /// Omitted when null; when present, InterestExpdrtDtlsJson carries its
                            /// own InterestExpdr total.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public InterestExpdrtDtlsJson InterestExpdrtDtls { get; set; }
                            public long DepreciationAmort { get; set; }
                            public long PBT { get; set; }

                            /// <summary>
                            /// The four category amounts and InterestExpdr are all written as
                            /// assigned, with no summation.
                            /// </summary>
                            public class InterestExpdrtDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long ResPartners { get; set; }
                                public long ResOthers { get; set; }
                                public long InterestExpdr { get; set; }
                            }

                            /// <summary>
                            /// Two detail lists, each with a stored total, plus OthersAmtLt1Lakh
                            /// and BadDebt. Each list is omitted when null. The totals are not
                            /// recomputed: entries of 70 and 30 with BadDebtAmtDtlsTotal left at 0
                            /// write 0.
                            /// </summary>
                            public class BadDebtDtlsJson
                            {
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<BadDebtAmtDtlsJSon> BadDebtAmtDtls { get; set; }
                                public long BadDebtAmtDtlsTotal { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersPANNotAvlblDtlJSon> OthersPANNotAvlblDtl { get; set; }
                                public long OthersPANNotAvlblDtlTotal { get; set; }
                                public long OthersAmtLt1Lakh { get; set; }
                                public long BadDebt { get; set; }

                                /// <summary>
                                /// One counterparty row. PAN and Amount are always written, so a
                                /// null PAN appears as JSON null.
                                /// </summary>
                                public class BadDebtAmtDtlsJSon
                                {
                                    public string PAN { get; set; }
                                    public string Aadhaar { get; set; }

                                    /// <summary>
                                    /// An Aadhaar that is null or "" is left out of the row
                                    /// entirely instead of being written as null or an empty
                                    /// string.
                                    /// </summary>
                                    public bool ShouldSerializeAadhaar()
                                    {
                                        if (String.IsNullOrEmpty(Aadhaar))
                                            return false;
                                        else
                                            return true;
                                    }
                                    public long Amount { get; set; }
                                }

                                /// <summary>
                                /// Address record for a counterparty. Name, FlatDoorBlockNumber,
                                /// AreaLocality, TownCityDistrict, StateCode, CountryCode and
                                /// Amount are always written, and the other fields are conditional.
                                /// </summary>
                                public class OthersPANNotAvlblDtlJSon
                                {
                                    public string Name { get; set; }
                                    public string FlatDoorBlockNumber { get; set; }
                                    public string PremisesBuildingName { get; set; }
                                    /// <summary>
                                    /// Omits PremisesBuildingName when null or "".
                                    /// </summary>
                                    public bool ShouldSerializePremisesBuildingName()
                                    {
                                        if (String.IsNullOrEmpty(PremisesBuildingName))
                                            return false;
                                        else
                                            return true;
                                    }
                                    public string RoadStreetPostOffice { get; set; }
                                    /// <summary>
                                    /// Omits RoadStreetPostOffice when null or "", in the same way
                                    /// as the building name.
                                    /// </summary>
                                    public bool ShouldSerializeRoadStreetPostOffice()
                                    {
                                        if (String.IsNullOrEmpty(RoadStreetPostOffice))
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
                                    /// PinCode is omitted when it is 0. Because a long defaults to
                                    /// 0, an unassigned PinCode never appears, and any nonzero
                                    /// value, negative included, is written.
                                    /// </summary>
                                    public bool ShouldSerializePinCode()
                                    {
                                        if (PinCode != 0)
                                            return true;
                                        else
                                            return false;
                                    }

                                    public string ZipCode { get; set; }
                                    /// <summary>
                                    /// ZipCode is omitted when null or "". Nothing here makes
                                    /// ZipCode and PinCode exclusive, so a record with both set
                                    /// writes both.
                                    /// </summary>
                                    public bool ShouldSerializeZipCode()
                                    {
                                        if (String.IsNullOrEmpty(ZipCode))
                                            return false;
                                        else
                                            return true;
                                    }
                                    public long Amount { get; set; }
                                }
                            }

                            /// <summary>
                            /// A free-form nature and amount pair, used only by the
                            /// OtherExpensesDtls list.
                            /// </summary>
                            public class OtherExpensesDtlsJson
                            {
                                public string ExpenseNature { get; set; }
                                public long Amount { get; set; }
                            }

                            /// <summary>
                            /// Total is stored, not summed: NonResOtherCompany 40 and Others 60
                            /// with Total unassigned serialize Total as 0. The same holds for the
                            /// royalty and commission classes below.
                            /// </summary>
                            public class ProfessionalConstDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }

                            /// <summary>
                            /// Same three-field layout as ProfessionalConstDtlsJson, with Total not
                            /// derived from its parts.
                            /// </summary>
                            public class RoyalityDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }

                            /// <summary>
                            /// Same layout again; callers must set Total themselves.
                            /// </summary>
                            public class CommissionExpdrDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }

                            /// <summary>
                            /// TotInsurances is not the computed sum of the four insurance amounts;
                            /// each field is written as assigned.
                            /// </summary>
                            public class InsurancesJson
                            {
                                public long MedInsur { get; set; }
                                public long LifeInsur { get; set; }
                                public long KeyManInsur { get; set; }
                                public long OthInsur { get; set; }
                                public long TotInsurances { get; set; }
                            }

                            /// <summary>
                            /// The wage and contribution amounts are not summed into
                            /// TotEmployeeComp. AnyCompPaidToNonRes is a free string flag, and
                            /// nothing ties it to AmtPaidToNonRes, so a flag with amount 0, or the
                            /// reverse, serializes as given.
                            /// </summary>
                            public class EmployeeCompJson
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
                                public long AmtPaidToNonRes { get; set; }
                            }
                        }
                    }

                    /// <summary>
                    /// OthIncome has no Ignore attribute and appears as null when unset.
                    /// TotCreditsToPL is stored, not computed from GrossProfitTrnsfFrmTrdAcc and
                    /// OthIncome.
                    /// </summary>
                    public class CreditsToPLJson
                    {
                        public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                        public OthIncomeJson OthIncome { get; set; }
                        public long TotCreditsToPL { get; set; }
                        public class OthIncomeJson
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
                            /// Omitted when null. MiscOthIncome and TotOthIncome are separate
                            /// stored figures that do not reflect the list contents.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                            public long MiscOthIncome { get; set; }
                            public long TotOthIncome { get; set; }
                            public long LiabilityWrittenBack { get; set; }

                            /// <summary>
                            /// One free-form income entry for the OtherIncDtls list.
                            /// </summary>
                            public class OtherIncDtlsJson
                            {
                                public string NatureOfIncome { get; set; }
                                public long Amount { get; set; }
                            }
                        }
                    }
                    /// <summary>
                    /// Reached from DebitPlAcntJson through RatesTaxesPays. TotExciseCustomsVAT is
                    /// not summed from the nine duty and tax fields above it.
                    /// </summary>
                    public class ExciseCustomsVATJson
                    {
                        public long UnionExciseDuty { get; set; }
                        public long ServiceTax { get; set; }
                        public long VATorSaleTax { get; set; }
                        public long Cess { get; set; }
                        public long CentralGoodServiceTax { get; set; }
                        public long StateGoodServiceTax { get; set; }
                        public long IntegratedGoodServiceTax { get; set; }
                        public long UnionTerrGoodServiceTax { get; set; }
                        public long OthDutyTaxCess { get; set; }
                        public long TotExciseCustomsVAT { get; set; }
                    }
                }
                public partial class PARTA_OIJSon
                {
                    /// <summary>
                    /// First property of PARTA_OIJSon, a separate section built and serialized on
                    /// its own. Its string flags are free text with no value check, and a null one
                    /// is written as JSON null.
                    /// </summary>
                    public string MethodOfAcct { get; set; }
                    public string ChangeInAcctMethFlg { get; set; }
                    public long ProfDeviatDueAcctMeth { get; set; }
                    public long DecProOrIncLossUs145_2 { get; set; }

                    /// <summary>
                    /// Only this section object is dropped when null. The disallowance objects
                    /// below are written as null when unset.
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
                    /// DeemedProfUs33ABs is always written. The ShouldSerializeDeemedProfUs33AB
                    /// method matches DeemedProfUs33AB by exact name, so it does not govern this
                    /// property.
                    /// </summary>
                    public long DeemedProfUs33ABs { get; set; }
                    public long DeemedProfUs33AB { get; set; }
                    /// <summary>
                    /// Leaves DeemedProfUs33AB out when it is 0. For example, with both it and
                    /// DeemedProfUs33ABs at 0, only DeemedProfUs33ABs appears in the output.
                    /// </summary>
                    public bool ShouldSerializeDeemedProfUs33AB()
                    {
                        if (DeemedProfUs33AB != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Has no ShouldSerialize method, so it is written even when 0, unlike its 33AB
                    /// and 33ABA neighbours.
                    /// </summary>
                    public long DeemedProfUs33AC { get; set; }
                    public long DeemedProfUs33ABA { get; set; }

                    /// <summary>
                    /// Same zero rule for DeemedProfUs33ABA: a value of 0 drops the key, and any
                    /// other value is written.
                    /// </summary>
                    public bool ShouldSerializeDeemedProfUs33ABA()
                    {
                        if (DeemedProfUs33ABA != 0)
                            return true;
                        else
                            return false;
                    }
                    public long ProfTaxAmtUs41 { get; set; }
                    public long PriorAmtIncCrDrPL { get; set; }
                    public long AmountOfExpDisAllwUs14A { get; set; }
                    /// <summary>
                    /// A free-text flag, always written, with null as JSON null under default
                    /// settings.
                    /// </summary>
                    public string ScheduleTPSAFlg { get; set; }

                    /// <summary>
                    /// Stock valuation details. EffectOnPL and DecProOrIncLossUs145_A are stored
                    /// values, not derived from the method strings or the change flag.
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
                    /// TotNoCredToPLAmt is not summed from the five items; set it explicitly.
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
                    /// TotAmtDisallUs36 is independent of the many amounts listed here.
                    /// NoOfEmployeesEmployed is a nested object that appears as null when unset.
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
                        public long ExpGovtApprovedSugarPrice { get; set; }
                        public long AnyOthDisallowance { get; set; }
                        public long TotAmtDisallUs36 { get; set; }
                        public NoOfEmployeesEmployedJson NoOfEmployeesEmployed { get; set; }

                        /// <summary>
                        /// Total is not computed: DeployedInIndia 10 and DeployedOutSideIndia 2
                        /// with Total unassigned write Total as 0.
                        /// </summary>
                        public class NoOfEmployeesEmployedJson
                        {
                            public long DeployedInIndia { get; set; }
                            public long DeployedOutSideIndia { get; set; }
                            public long Total { get; set; }
                        }
                    }

                    /// <summary>
                    /// TotAmtDisallUs37 is a stored value and does not reflect the nine amounts
                    /// before it.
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
                    /// TotAmtDisallUs40 is stored as given. AnyAmtOfSec40AllowPrevYr is a separate
                    /// field beside the total, not part of any computation here.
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
                        public long AnyOthDisallowance { get; set; }
                        public long TotAmtDisallUs40 { get; set; }
                        public long AnyAmtOfSec40AllowPrevYr { get; set; }
                    }

                    /// <summary>
                    /// TotAmtDisallUs40A is stored and is not summed from the five amounts.
                    /// </summary>
                    public class AmtDisallUs40AJson
                    {
                        public long AmtPaidUs40A2b { get; set; }
                        public long AmtGT20kCash { get; set; }
                        public long ProvPmtGrat { get; set; }
                        public long ContToSetupTrust { get; set; }
                        public long AnyOthDisallowance { get; set; }
                        public long TotAmtDisallUs40A { get; set; }
                    }

                }
            }
        }
    }
}

/*
 * Defines the object shape that Newtonsoft.Json maps to and from JSON for two sections of a nested
 * model, PARTA_PLJson and PARTA_OIJSon. Data moves only through public properties: property names
 * become JSON keys, nested property types become nested objects and List properties become arrays,
 * while class nesting itself only scopes type names. Nothing here computes, validates or links
 * values, so every total is a settable property the caller must fill. Output is trimmed in two
 * ways: per-property NullValueHandling.Ignore, and ShouldSerialize methods the serializer calls
 * before writing a property, which drop empty strings or zero amounts.
 */
using System.Collections.Generic;


using Newtonsoft.Json;


namespace BriteRex.API21
{
    public partial class ITR5_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PARTA_PLJson

                {

                    #region ProfLoss

                    /// <summary>
                    /// Ignore on this attribute overrides the serializer's own NullValueHandling
                    /// setting for this one property. A null list is left out of the output, and a
                    /// JSON null leaves the property unset on read. An empty list is not null, so
                    /// it is still written as an empty array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }
                    /// <summary>
                    /// There is no NullValueHandling attribute here, so a null value follows the
                    /// serializer's own setting. Under Newtonsoft's default it is written as a JSON
                    /// null rather than omitted, unlike the neighbouring lists.
                    /// </summary>
                    public PersumptiveInc44ADAJson PersumptiveInc44ADA { get; set; }
                    /// <summary>
                    /// Same null rule as NatOfBus44ADA, and each element's Description is further
                    /// trimmed by its own ShouldSerialize method.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<NatOfBus44AEJson> NatOfBus44AE { get; set; }
                    /// <summary>
                    /// A null list is omitted. Each element carries its own PresumptiveIncome, and
                    /// nothing here sums those into the total properties below.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }
                    /// <summary>
                    /// These long totals default to 0 and have no link to the lists above. For
                    /// example, two GoodsDtlsUs44AE entries with PresumptiveIncome 1000 and 2000
                    /// still leave TotalPrsumptvIncUs44EGoods at 0 unless the caller assigns 3000.
                    /// </summary>
                    public long TotalNumOfMonths { get; set; }
                    public long TotalPrsumptvIncUs44EGoods { get; set; }
                    public long TotalPrsumptvIncGCUs44E { get; set; }
                    public long SalRemrtnToPartnerFirm { get; set; }
                    public long TotalPrsumptvIncUs44E { get; set; }
                    /// <summary>
                    /// This nested object has no NullValueHandling attribute, so when unset it
                    /// follows the serializer's null handling rather than being dropped as the
                    /// lists are.
                    /// </summary>
                    public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }
                    /// <summary>
                    /// Being long rather than long?, these amounts cannot represent a missing
                    /// value. An absent JSON key reads back as 0, and 0 is written out like any
                    /// other amount under default settings.
                    /// </summary>
                    public long TurnverFrmSpecActivity { get; set; }
                    public long GrossProfit { get; set; }
                    public long Expenditure { get; set; }
                    public long NetIncomeFrmSpecActivity { get; set; }

                    // Nested classes for specific sections

                    public class NoBooksOfAccPLJson
                    {
                        /// <summary>
                        /// The amounts come in two parallel groups: plain names, and the same names
                        /// with a Prf suffix. The class adds neither group.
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
                        /// <summary>
                        /// Nothing here derives this value from the fields above. Whatever the
                        /// caller assigns, including the default 0, is what gets written.
                        /// </summary>
                        public long TotBusinessProfession { get; set; }
                    }

                    public class GoodsDtlsUs44AEJson
                    {
                        /// <summary>
                        /// Strings are written as given with no format check. A null here is output
                        /// as a JSON null under default settings, because no ShouldSerialize method
                        /// or Ignore rule covers it.
                        /// </summary>
                        public string RegNumberGoodsCarriage { get; set; }
                        /// <summary>
                        /// This is held as free text, and the class places no limit on which values
                        /// are accepted.
                        /// </summary>
                        public string OwnedLeasedHiredFlag { get; set; }
                        /// <summary>
                        /// These per-entry numbers are copied through unchanged and play no part in
                        /// computing PresumptiveIncome, which the caller supplies.
                        /// </summary>
                        public long TonnageCapacity { get; set; }
                        public long HoldingPeriod { get; set; }
                        public long PresumptiveIncome { get; set; }
                    }

                    /// <summary>
                    /// Element type of the NatOfBus44AE list, in which only Description is optional
                    /// in the output.
                    /// </summary>
                    public class NatOfBus44AEJson
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeAE { get; set; }
                        public string Description { get; set; } // Conditional using ShouldSerialize
                        /// <summary>
                        /// Newtonsoft.Json finds this method by its name, ShouldSerialize plus the
                        /// property name, and calls it for each instance while writing. Returning
                        /// false drops the Description key, so null or an empty string is dropped,
                        /// while a single space is kept because IsNullOrEmpty does not treat
                        /// whitespace as empty. Reading JSON ignores this method, so a Description
                        /// present in the input is still loaded.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            // This will conditionally serialize the property based on whether Description is null or empty
                            return !string.IsNullOrEmpty(Description);
                        }
                    }

                    /// <summary>
                    /// Same layout as NatOfBus44AEJson except that the code property is CodeADA, so
                    /// the JSON key differs while the Description rule is identical.
                    /// </summary>
                    public class NatOfBus44ADAJSon
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeADA { get; set; }
                        public string Description { get; set; } // Conditional using ShouldSerialize
                        /// <summary>
                        /// This hook runs once per element of the NatOfBus44ADA list, so some
                        /// elements can carry Description in the output and others not.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            // This will conditionally serialize the property based on whether Description is null or empty
                            return !string.IsNullOrEmpty(Description);
                        }
                    }

                    /// <summary>
                    /// Third copy of the name, code and optional Description pattern, here with the
                    /// key CodeAD.
                    /// </summary>
                    public class NatOfBus44ADJSon
                    {
                        public string NameOfBusiness { get; set; }
                        public string CodeAD { get; set; }
                        public string Description { get; set; } // Conditional using ShouldSerialize
                        /// <summary>
                        /// The test is identical to the other two Description hooks. Each class has
                        /// its own method, so changing one does not change the others.
                        /// </summary>
                        public bool ShouldSerializeDescription()
                        {
                            // This will conditionally serialize the property based on whether Description is null or empty
                            return !string.IsNullOrEmpty(Description);
                        }
                    }

                    /// <summary>
                    /// Both amounts are independent settable values, and TotPersumptiveInc44ADA is
                    /// not calculated from GrsReceipt here.
                    /// </summary>
                    public class PersumptiveInc44ADAJson
                    {
                        public long GrsReceipt { get; set; }
                        public long TotPersumptiveInc44ADA { get; set; }
                    }

                    /// <summary>
                    /// None of these amounts is cross-checked. For example, GrsTrnOverBank 600 and
                    /// GrsTrnOverAnyOthMode 400 leave GrsTrnOverOrReceipt at whatever was assigned,
                    /// not 1000.
                    /// </summary>
                    public class PersumptiveInc44ADJson
                    {
                        public long GrsTrnOverOrReceipt { get; set; }
                        public long GrsTrnOverBank { get; set; }
                        public long GrsTrnOverAnyOthMode { get; set; }
                        public long TotPersumptiveInc44AD { get; set; }
                        public long PersumptiveInc44AD6Per { get; set; }
                        public long PersumptiveInc44AD8Per { get; set; }
                    }

                    /// <summary>
                    /// Groups the debit side as two nested objects. Neither has a NullValueHandling
                    /// attribute, so an unset one follows the serializer's null handling.
                    /// </summary>
                    public class DebitsToPLJson
                    {
                        public DebitPlAcntJson DebitPlAcnt { get; set; }
                        public TaxProvApprJson TaxProvAppr { get; set; }

                        public class TaxProvApprJson
                        {


                            /// <summary>
                            /// These amounts are stored side by side. ProfitAfterTax and AmtAvlAppr
                            /// are not derived from ProvForCurrTax, ProvDefTax or BalBFPrevYr in
                            /// this class.
                            /// </summary>
                            public long ProvForCurrTax { get; set; }
                            public long ProvDefTax { get; set; }
                            public long ProfitAfterTax { get; set; }
                            public long BalBFPrevYr { get; set; }
                            public long AmtAvlAppr { get; set; }
                            /// <summary>
                            /// Because it is wrapped in its own type, this serializes as a nested
                            /// JSON object holding one key, TrfToReserves, rather than as a flat
                            /// amount.
                            /// </summary>
                            public AppropriationsJson Appropriations { get; set; }
                            public long PartnerAccBalTrf { get; set; }


                            public class AppropriationsJson
                            {
                                public long TrfToReserves { get; set; }
                            }
                        }

                        /// <summary>
                        /// Mixes flat amounts with nested breakdown objects. Each breakdown carries
                        /// its own total field, and nothing keeps that total equal to its parts.
                        /// </summary>
                        public class DebitPlAcntJson
                        {

                            public long Freight { get; set; }
                            public long ConsumptionOfStores { get; set; }
                            public long PowerFuel { get; set; }
                            public long RentExpdr { get; set; }
                            public long RepairsBldg { get; set; }
                            public long RepairMach { get; set; }
                            /// <summary>
                            /// Without a null-handling attribute, an unset EmployeeComp or
                            /// Insurances object is handled by the serializer's settings.
                            /// BadDebtDtls and InterestExpdrtDtls further down differ: they are
                            /// dropped when null.
                            /// </summary>
                            public EmployeeCompJson EmployeeComp { get; set; }
                            public InsurancesJson Insurances { get; set; }
                            public long StaffWelfareExp { get; set; }
                            public long Entertainment { get; set; }
                            public long Hospitality { get; set; }
                            public long Conference { get; set; }
                            public long SalePromoExp { get; set; }
                            public long Advertisement { get; set; }
                            /// <summary>
                            /// These three breakdowns share one layout of NonResOtherCompany,
                            /// Others and Total but are distinct types, so a change to one does not
                            /// reach the others.
                            /// </summary>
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
                            /// <summary>
                            /// Inside RatesTaxesPaysJson, the type name ExciseCustomsVATJson
                            /// resolves through enclosing-type lookup to the class declared
                            /// directly in PARTA_PLJson. The output therefore nests
                            /// ExciseCustomsVAT one level inside RatesTaxesPays.
                            /// </summary>
                            public RatesTaxesPaysJson RatesTaxesPays { get; set; }
                            public long AuditFee { get; set; }
                            public long SalRemuneration { get; set; }

                            /// <summary>
                            /// A null list is dropped. OtherExpenses below is a separate stored
                            /// amount and is not summed from the list entries.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                            public long OtherExpenses { get; set; }
                            /// <summary>
                            /// A null BadDebtDtls is left out entirely. The neighbouring long
                            /// amounts have no null state and are written even at 0 under default
                            /// settings.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public BadDebtDtlsJson BadDebtDtls { get; set; }
                            public long ProvForBadDoubtDebt { get; set; }
                            public long OthProvisionsExpdr { get; set; }
                            /// <summary>
                            /// PBIDTA and PBT are stored results, not computed from the expense
                            /// fields in this class, so the caller must keep them consistent.
                            /// </summary>
                            public long PBIDTA { get; set; }
                            /// <summary>
                            /// Dropped when null, like BadDebtDtls.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public InterestExpdrtDtlsJson InterestExpdrtDtls { get; set; }
                            public long DepreciationAmort { get; set; }
                            public long PBT { get; set; }

                            /// <summary>
                            /// Interest is split into four parts plus InterestExpdr. Unlike the
                            /// Total-named breakdowns, the aggregate here is called InterestExpdr,
                            /// and it is likewise just a stored value.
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
                            /// Two detail lists, each paired with its own stored total, plus an
                            /// amount with no detail list and the overall BadDebt. None of the
                            /// totals is derived from the lists.
                            /// </summary>
                            public class BadDebtDtlsJson
                            {

                                /// <summary>
                                /// A null list is omitted while BadDebtAmtDtlsTotal is still
                                /// written, so a total can appear in the output without any
                                /// entries.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<BadDebtAmtDtlsJSon> BadDebtAmtDtls { get; set; }
                                public long BadDebtAmtDtlsTotal { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersPANNotAvlblDtlJSon> OthersPANNotAvlblDtl { get; set; }
                                public long OthersPANNotAvlblDtlTotal { get; set; }
                                public long OthersAmtLt1Lakh { get; set; }
                                public long BadDebt { get; set; }

                                /// <summary>
                                /// One entry per counterparty identified by PAN, with Aadhaar
                                /// optional in the output.
                                /// </summary>
                                public class BadDebtAmtDtlsJSon
                                {

                                    public string PAN { get; set; }
                                    public string Aadhaar { get; set; } //Conditional
                                    /// <summary>
                                    /// Newtonsoft.Json calls this through the ShouldSerialize name
                                    /// convention for each list element, and a null or empty
                                    /// Aadhaar drops the key. PAN has no such rule and is written
                                    /// even when null under default settings.
                                    /// </summary>
                                    public bool ShouldSerializeAadhaar() //Conditional
                                    {
                                        return !string.IsNullOrEmpty(Aadhaar);
                                    }
                                    public long Amount { get; set; }
                                }
                                /// <summary>
                                /// Entry for a counterparty without a PAN, carrying an address.
                                /// Four address fields are conditional, and the rest are written
                                /// even when null under default settings.
                                /// </summary>
                                public class OthersPANNotAvlblDtlJSon
                                {

                                    public string Name { get; set; }
                                    public string FlatDoorBlockNumber { get; set; }
                                    public string PremisesBuildingName { get; set; } // Condition
                                    /// <summary>
                                    /// Drops the key for null or empty values. A value made only of
                                    /// spaces passes IsNullOrEmpty and is written.
                                    /// </summary>
                                    public bool ShouldSerializePremisesBuildingName() //Conditional
                                    {
                                        return !string.IsNullOrEmpty(PremisesBuildingName);
                                    }

                                    public string RoadStreetPostOffice { get; set; } // Condition
                                    /// <summary>
                                    /// Same null-or-empty test as PremisesBuildingName.
                                    /// </summary>
                                    public bool ShouldSerializeRoadStreetPostOffice() //Conditional
                                    {
                                        return !string.IsNullOrEmpty(RoadStreetPostOffice);
                                    }
                                    public string AreaLocality { get; set; }
                                    public string TownCityDistrict { get; set; }
                                    public string StateCode { get; set; }
                                    public string CountryCode { get; set; }
                                    public long PinCode { get; set; } // Condition
                                    /// <summary>
                                    /// Numeric counterpart of the string checks. A PinCode of 0,
                                    /// which is also what an absent JSON key reads back as, drops
                                    /// the key, while any other value, including a negative one, is
                                    /// written. A code of 0 therefore can never be output.
                                    /// </summary>
                                    public bool ShouldSerializePinCode() //Conditional
                                    {
                                        if (PinCode != 0) return true;
                                        return false;
                                    }
                                    public string ZipCode { get; set; } // Condition
                                    /// <summary>
                                    /// ZipCode and PinCode are tested independently, so an entry
                                    /// can output both, either or neither.
                                    /// </summary>
                                    public bool ShouldSerializeZipCode()
                                    {
                                        return !string.IsNullOrEmpty(ZipCode);
                                    }
                                    /// <summary>
                                    /// Amount has no condition and is present for every entry under
                                    /// default settings.
                                    /// </summary>
                                    public long Amount { get; set; }
                                }
                            }

                            /// <summary>
                            /// Element of OtherExpensesDtls: a free-text nature with an amount.
                            /// Entries are not aggregated here.
                            /// </summary>
                            public class OtherExpensesDtlsJson
                            {
                                public string ExpenseNature { get; set; }
                                public long Amount { get; set; }
                            }

                            /// <summary>
                            /// Holds only the ExciseCustomsVAT breakdown, so in JSON it is a
                            /// one-key object wrapping that breakdown.
                            /// </summary>
                            public class RatesTaxesPaysJson
                            {
                                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }

                            }

                            public class ProfessionalConstDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                /// <summary>
                                /// Total is stored, not computed. NonResOtherCompany 100 and Others
                                /// 50 leave Total at 0 unless the caller sets 150.
                                /// </summary>
                                public long Total { get; set; }
                            }

                            public class RoyalityDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }

                            public class CommissionExpdrDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }

                            public class InsurancesJson
                            {
                                public long MedInsur { get; set; }
                                public long LifeInsur { get; set; }
                                public long KeyManInsur { get; set; }
                                public long OthInsur { get; set; }
                                /// <summary>
                                /// TotInsurances is written as assigned. For MedInsur 100 and
                                /// LifeInsur 200 with the rest at 0, the caller must set 300
                                /// itself.
                                /// </summary>
                                public long TotInsurances { get; set; }
                            }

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
                                /// <summary>
                                /// TotEmployeeComp is not summed from the ten amounts above it.
                                /// </summary>
                                public long TotEmployeeComp { get; set; }
                                /// <summary>
                                /// Stored as a string beside a numeric amount. Nothing ties
                                /// AmtPaidToNonRes to this string's value or checks which values it
                                /// holds.
                                /// </summary>
                                public string AnyCompPaidToNonRes { get; set; }
                                public long AmtPaidToNonRes { get; set; }
                            }
                        }
                    }

                    /// <summary>
                    /// Credit side: a transferred gross profit, an OthIncome breakdown and a stored
                    /// TotCreditsToPL that is not summed from them.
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
                            /// A null list is omitted. MiscOthIncome and TotOthIncome below are
                            /// separate stored amounts, not sums of the list.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherIncDtlsJson> OtherIncDtls { get; set; }

                            public long MiscOthIncome { get; set; }
                            public long TotOthIncome { get; set; }

                            public class OtherIncDtlsJson
                            {
                                public string NatureOfIncome { get; set; }
                                public long Amount { get; set; }
                            }
                        }
                    }

                    /// <summary>
                    /// Declared at PARTA_PLJson level yet referenced from the nested
                    /// RatesTaxesPaysJson, so moving or renaming it breaks that reference.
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
                        /// <summary>
                        /// Like the other totals, TotExciseCustomsVAT is whatever the caller
                        /// assigns, and the nine amounts above are not added up here.
                        /// </summary>
                        public long TotExciseCustomsVAT { get; set; }
                    }

                    #endregion ProfLoss

                }

                public partial class PARTA_OIJSon
                {
                    #region OtherInformation

                    /// <summary>
                    /// Free-text fields with no enforced values. Null strings are written as JSON
                    /// null under default settings.
                    /// </summary>
                    public string MethodOfAcct { get; set; }
                    public string ChangeInAcctMethFlg { get; set; }
                    public long ProfDeviatDueAcctMeth { get; set; }
                    public long DecProOrIncLossUs145_2 { get; set; }
                    /// <summary>
                    /// The only property in this class with NullValueHandling.Ignore. A null
                    /// MethodOfValClgStk is dropped, whereas the other nested objects below follow
                    /// the serializer's null handling.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public MethodOfValClgStkJson MethodOfValClgStk { get; set; }
                    public NoCredToPLAmtJson NoCredToPLAmt { get; set; }
                    public AmtDisallUs36Json AmtDisallUs36 { get; set; }
                    public AmtDisallUs37Json AmtDisallUs37 { get; set; }

                    public AmtDisallUs40Json AmtDisallUs40 { get; set; }
                    public AmtDisallUs40AJson AmtDisallUs40A { get; set; }
                    /// <summary>
                    /// AmtDisallUs43BPyNowAll and AmtDisall43B both wrap a child named AmtUs43B, so
                    /// that JSON key appears under two parents with different shapes. The first has
                    /// nine fields including TotAmtUs43b; the second has six and no total.
                    /// </summary>
                    public AmtDisallUs43BPyNowAllJson AmtDisallUs43BPyNowAll { get; set; }
                    public AmtDisall43BJson AmtDisall43B { get; set; }
                    public AmtExciseCustomsVATOutstandingJson AmtExciseCustomsVATOutstanding { get; set; }
                    /// <summary>
                    /// DeemedProfUs33ABs has no ShouldSerialize method, so it is written even at 0,
                    /// while DeemedProfUs33AB beside it is conditional. The two names differ only
                    /// by the trailing s.
                    /// </summary>
                    public long DeemedProfUs33ABs { get; set; }
                    public long DeemedProfUs33AB { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json picks this up by name, and it returns false only for exactly
                    /// 0. An unset or zero amount omits the key, and any nonzero value, negative
                    /// included, is written. Reading JSON is unaffected.
                    /// </summary>
                    public bool ShouldSerializeDeemedProfUs33AB() //Conditional
                    {
                        if (DeemedProfUs33AB != 0) return true;
                        return false;
                    }
                    /// <summary>
                    /// DeemedProfUs33AC has no condition and is written at 0, unlike the AB and ABA
                    /// amounts on either side.
                    /// </summary>
                    public long DeemedProfUs33AC { get; set; }
                    public long DeemedProfUs33ABA { get; set; }
                    /// <summary>
                    /// Same zero test as ShouldSerializeDeemedProfUs33AB, applied to
                    /// DeemedProfUs33ABA.
                    /// </summary>
                    public bool ShouldSerializeDeemedProfUs33ABA() //Conditional
                    {
                        if (DeemedProfUs33ABA != 0) return true;
                        return false;
                    }
                    /// <summary>
                    /// The remaining amounts and the flag string carry no conditions of their own.
                    /// </summary>
                    public long ProfTaxAmtUs41 { get; set; }
                    public long PriorAmtIncCrDrPL { get; set; }
                    public long AmountOfExpDisAllwUs14A { get; set; }
                    public string ScheduleTPSAFlg { get; set; }

                    /// <summary>
                    /// Emitted only when set, because of the attribute on MethodOfValClgStk. Its
                    /// own fields have no conditions.
                    /// </summary>
                    public class MethodOfValClgStkJson
                    {
                        public string ValRawMaterial { get; set; }
                        public string ValFinishedGoods { get; set; }
                        public string ChngStockValMetFlg { get; set; }
                        public long EffectOnPL { get; set; }
                        /// <summary>
                        /// The underscore in the property name carries straight into the JSON key,
                        /// as with DecProOrIncLossUs145_2 on the parent.
                        /// </summary>
                        public long DecProOrIncLossUs145_A { get; set; }
                    }

                    public class NoCredToPLAmtJson
                    {
                        public long Section28Items { get; set; }
                        public long ProformaCreditsDue { get; set; }
                        public long PrevYrEscalClaim { get; set; }
                        public long OthItemInc { get; set; }
                        public long CapReceipt { get; set; }
                        /// <summary>
                        /// TotNoCredToPLAmt is stored, not the sum of the five amounts above it.
                        /// </summary>
                        public long TotNoCredToPLAmt { get; set; }
                    }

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
                        /// <summary>
                        /// TotAmtDisallUs36 is stored, not summed from the nineteen amounts above.
                        /// </summary>
                        public long TotAmtDisallUs36 { get; set; }
                        /// <summary>
                        /// Declared inside AmtDisallUs36Json, so the employee counts serialize
                        /// under the AmtDisallUs36 key rather than at the top of this section.
                        /// </summary>
                        public NoOfEmployeesEmployedJson NoOfEmployeesEmployed { get; set; }


                        public class NoOfEmployeesEmployedJson
                        {
                            public long DeployedInIndia { get; set; }
                            public long DeployedOutSideIndia { get; set; }
                            /// <summary>
                            /// Total is stored. For DeployedInIndia 40 and DeployedOutSideIndia 10,
                            /// the caller sets 50 itself.
                            /// </summary>
                            public long Total { get; set; }
                        }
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
                        /// TotAmtDisallUs37 holds the caller's figure, and the nine amounts above
                        /// are not added into it.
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
                        public long AnyOthDisallowance { get; set; }
                        /// <summary>
                        /// Stored total. AnyAmtOfSec40AllowPrevYr follows it as a separate amount,
                        /// and neither is derived from the others.
                        /// </summary>
                        public long TotAmtDisallUs40 { get; set; }
                        public long AnyAmtOfSec40AllowPrevYr { get; set; }
                    }

                    public class AmtDisallUs40AJson
                    {
                        public long AmtPaidUs40A2b { get; set; }
                        public long AmtGT20kCash { get; set; }
                        public long ProvPmtGrat { get; set; }
                        public long ContToSetupTrust { get; set; }
                        public long AnyOthDisallowance { get; set; }
                        /// <summary>
                        /// Stored, not computed from the five amounts above.
                        /// </summary>
                        public long TotAmtDisallUs40A { get; set; }
                    }

                    public class AmtDisallUs43BPyNowAllJson
                    {
                        public AmtUs43BNowAllJson AmtUs43B { get; set; }

                        public class AmtUs43BNowAllJson
                        {
                            public long TaxDutyCesAmt { get; set; }
                            public long ContToEmpPFSFGF { get; set; }
                            public long EmpBonusComm { get; set; }
                            public long IntPayaleToFI { get; set; }
                            public long SumPayaleLoanBrToFinComp { get; set; }
                            public long IntPayaleToFISchBank { get; set; }
                            public long LeaveEncashPayable { get; set; }
                            public long RailwayAsstsPyble { get; set; }
                            /// <summary>
                            /// TotAmtUs43b is stored, and the eight amounts above are not summed
                            /// into it.
                            /// </summary>
                            public long TotAmtUs43b { get; set; }
                        }
                    }

                    public partial class AmtDisall43BJson
                    {
                        /// <summary>
                        /// Uses the same AmtUs43B key name as AmtDisallUs43BPyNowAllJson but maps
                        /// to the different type declared just below.
                        /// </summary>
                        public AmtUs43BJson AmtUs43B { get; set; }

                        public partial class AmtUs43BJson
                        {
                            public long TaxDutyCesAmt { get; set; }
                            public long ContToEmpPFSFGF { get; set; }
                            public long EmpBonusComm { get; set; }
                            public long IntPayaleToFI { get; set; }
                            public long SumPayaleLoanBrToFinComp { get; set; }
                            public long IntPayaleToFISchBank { get; set; }
                        }
                    }

                    #endregion OtherInformation
                }
            }
        }
    }
}

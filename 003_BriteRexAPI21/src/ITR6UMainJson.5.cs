/*
 * Defines the object model that Newtonsoft.Json turns into, or reads from, the accounting sections
 * of the ITR6UMainJson.ITRJSon document: a manufacturing account, a trading account, a profit and
 * loss part and a part of further questions with many disallowance groups. Control does not pass
 * between these classes; the link is nesting, with a parent object holding child objects or lists
 * that are written as nested JSON. Each property name is used as the JSON key as it stands,
 * because no property sets a name of its own. Every long amount is a plain stored value, so no
 * total or derived figure is worked out here. Optional child objects and lists carry
 * NullValueHandling.Ignore, so they are left out of the output when null.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6UMainJson
    {
        public partial class ITRJSon
        {
            public partial class AppropriationsJSon
            {
            }
            /// <summary>
            /// Holds the opening inventory group, the closing stock group and a cost figure.
            /// Neither child object has an Ignore attribute, so an unset child is written as null
            /// unless the serializer settings say otherwise.
            /// </summary>
            public class ManufacturingAccountIndASJSon
            {
                public Openinginventory1JSon OpeningInventory { get; set; }
                public Closingstock1JSon ClosingStock { get; set; }
                /// <summary>
                /// The cost is set by the caller and is never worked out from OpeningInventory or
                /// ClosingStock. The three values must be kept consistent before serializing.
                /// </summary>
                public long CostOfGoodsPrdcd { get; set; }
            }
            /// <summary>
            /// Lists each opening item as a long. A long is never null, so an item that was never
            /// set is written as 0 and is not left out, and a key missing from incoming JSON reads
            /// back as 0.
            /// </summary>
            public class Openinginventory1JSon
            {
                public long OpngStckRawMat { get; set; }
                public long OpngStckWrkinPrgrs { get; set; }
                /// <summary>
                /// The total is not computed. For example, with OpngStckRawMat 100 and
                /// OpngStckWrkinPrgrs 50, this stays 0 unless the caller assigns 150 to it.
                /// </summary>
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
                /// <summary>
                /// Like the other totals in this class, this is never summed from the factory
                /// overhead items above it. It carries whatever the caller puts in it.
                /// </summary>
                public long TotalFactoryOverheads { get; set; }
                public long TotalDebtsManfctrngAcc { get; set; }
            }
            /// <summary>
            /// Closing stock amounts. As with the opening group, ClsngStckTotal is not derived from
            /// the raw material and work-in-progress values.
            /// </summary>
            public class Closingstock1JSon
            {
                public long ClsngStckRawMaterial { get; set; }
                public long ClsngStckWrkInPrgrs { get; set; }
                public long ClsngStckTotal { get; set; }
            }
            /// <summary>
            /// Trading account figures. The flat long amounts are always written. The lists and
            /// nested objects marked Ignore appear only when they are not null.
            /// </summary>
            public class TradingAccountIndASJSon
            {
                public long SaleOfGoods { get; set; }
                public long SaleOfServices { get; set; }
                /// <summary>
                /// Ignore applies only to null, so an empty list is still written as []. Leave the
                /// property null when there are no entries and the key should be absent.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherOperatingRevenueDtlsJson> OtherOperatingRevenueDtls { get; set; }
                public long OperatingRevenueTotal { get; set; }
                public long SalesGrossReceiptsTotal { get; set; }
                public long GrossRcptFromProfession { get; set; }
                /// <summary>
                /// The trading account, DutyTaxPay and RatesTaxesPays each use the key
                /// ExciseCustomsVAT, but each has a different type: ExciseCustomsVATJson here,
                /// ExciseCustomsVATWithCustomJson in Dutytaxpay1JSon and ExciseCustomsVATWithCess
                /// in Ratestaxespays1JSon. A change to one does not carry over to the others.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                public long TotRevenueFrmOperations { get; set; }
                public long ClsngStckOfFinishedStcks { get; set; }
                /// <summary>
                /// The key is written exactly as this property is spelled. Renaming the property
                /// changes the JSON that is produced and the JSON that is read back.
                /// </summary>
                public long TardingAccTotCred { get; set; }
                public long OpngStckOfFinishedStcks { get; set; }
                public long Purchases { get; set; }
                public long DirectExpenses { get; set; }
                public long CarriageInward { get; set; }
                public long PowerAndFuel { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
                /// <summary>
                /// Not summed from the OtherDirectExpenses list. For example, two entries of 40 and
                /// 60 leave this at 0 until 100 is assigned.
                /// </summary>
                public long TotOthDirectExpenses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Dutytaxpay1JSon DutyTaxPay { get; set; }
                public long GoodsCostPrdcdFrmMA { get; set; }
                public long GrossProfitFrmBusProf { get; set; }
                public long IntradayTradingTurnOver { get; set; }
                public long IntradayTradingIncome { get; set; }

                /// <summary>
                /// Nested inside TradingAccountIndASJSon, so code outside this class must name it
                /// TradingAccountIndASJSon.OtherDirectExpensesJson. The list property above refers
                /// to it by its short name.
                /// </summary>
                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { get; set; }
                    public long Amount { get; set; }
                }
                public class OtherOperatingRevenueDtlsJson
                {
                    public string OperatingRevenueName { get; set; }
                    public long OperatingRevenueAmt { get; set; }
                }
            }
            /// <summary>
            /// A wrapper with a single optional child. If DutyTaxPay is set but its
            /// ExciseCustomsVAT is null, the output is an empty object {}, not an absent key.
            /// </summary>
            public class Dutytaxpay1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// Each of the three sections of the profit and loss part is optional, and each is
            /// omitted when null. An instance with nothing set serializes as {}.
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
            /// GrossProfitTrnsfFrmTrdAcc and TotCreditsToPL are stored as they are given. Nothing
            /// here copies the value from TradingAccountIndASJSon or adds up OthIncome.
            /// </summary>
            public class Creditstopl1JSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Othincome1JSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }
            }
            /// <summary>
            /// Its nested OtherIncDtlsJson is a different type from the classes of the same name in
            /// ItemsNotReclsfdPnLJSon and ItemsReclsfdPnLJSon. The one in ItemsReclsfdPnLJSon has
            /// different field names, so they cannot be swapped.
            /// </summary>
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                public long MiscOthIncome { get; set; }
                /// <summary>
                /// Stored only. It is not the sum of the named income items, MiscOthIncome or the
                /// OtherIncDtls amounts.
                /// </summary>
                public long TotOthIncome { get; set; }
                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }
                    public long OthersAmount { get; set; }
                }
            }
            /// <summary>
            /// Groups the expense account and the tax and appropriation block. Both are optional
            /// objects that are omitted when null.
            /// </summary>
            public class Debitstopl1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Debitplacnt1JSon DebitPlAcnt { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Taxprovappr1JSon TaxProvAppr { get; set; }
            }
            /// <summary>
            /// Mixes flat long expense amounts, which are always written, with optional nested
            /// groups and lists that are written only when set.
            /// </summary>
            public class Debitplacnt1JSon
            {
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                public long OtherExpenses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Baddebtdtls1JSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                /// <summary>
                /// Like PBT and the other subtotals in this class, this is a caller-supplied number
                /// and is not derived from the expense lines.
                /// </summary>
                public long PBIDTA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Interestexpdrtdtls1JSon InterestExpdrtDtls { get; set; }
                public long DepreciationAmort { get; set; }
                public long PBT { get; set; }

                /// <summary>
                /// The BadDebtAmtDtls list in Baddebtdtls1JSon resolves by C# name lookup to the
                /// class of this name nested there, not to this one. Changes meant for the bad-debt
                /// output belong in that copy.
                /// </summary>
                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }

                    /// <summary>
                    /// Newtonsoft.Json calls a method named ShouldSerialize plus a property name
                    /// before writing that property. Returning false for a null or empty Aadhaar
                    /// drops the key. For example, with PAN set and Aadhaar "", only PAN and Amount
                    /// are written. PAN has no such method, so it is written even when null.
                    /// </summary>
                    public Boolean ShouldSerializeAadhaar()
                    {

                        if (String.IsNullOrEmpty(Aadhaar))
                        {
                            return false;
                        }

                        return true;

                    }
                    public long Amount { get; set; }
                }
                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }
                /// <summary>
                /// An address-and-amount record. PinCode is a long while ZipCode is a string. The
                /// copy nested in Baddebtdtls1JSon declares PinCode as an int instead.
                /// </summary>
                public class OthersPANNotAvlblDtlJson
                {
                    public string Name { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    public string RoadStreetPostOffice { get; set; }
                    public string AreaLocality { get; set; }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public long PinCode { get; set; }
                    public string ZipCode { get; set; }
                    public long Amount { get; set; }
                }
            }
            /// <summary>
            /// Employee cost items. TotEmployeeComp is not summed from them.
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
                /// <summary>
                /// A string flag next to AmtPaidToNonRes. Nothing here ties the two together, so
                /// the flag's value does not stop an amount from being written, and no amount
                /// forces the flag.
                /// </summary>
                public string AnyCompPaidToNonRes { get; set; }
                public long AmtPaidToNonRes { get; set; }
            }
            /// <summary>
            /// Insurance amounts. TotInsurances is stored as given rather than added up.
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
            /// Commission, royalty and professional groups have the same three fields but are
            /// separate classes, so each can change on its own. In each, Total is not the sum of
            /// NonResOtherCompany and Others.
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
            /// A wrapper whose only child uses the cess variant of the excise type. When that child
            /// is null, this object is written as {}.
            /// </summary>
            public class Ratestaxespays1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExciseCustomsVATWithCess ExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Bad-debt details split into two optional lists plus stored totals.
            /// BadDebtAmtDtlsTotal and OthersPANNotAvlblDtlTotal are not computed from the list
            /// entries.
            /// </summary>
            public class Baddebtdtls1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BadDebtAmtDtlsJson> BadDebtAmtDtls { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPANNotAvlblDtlJson> OthersPANNotAvlblDtl { get; set; }
                public long BadDebtAmtDtlsTotal { get; set; }
                public long OthersPANNotAvlblDtlTotal { get; set; }
                public long OthersAmtLt1Lakh { get; set; }
                public long BadDebt { get; set; }
                /// <summary>
                /// The entry type the OthersPANNotAvlblDtl list above actually uses. Unlike the
                /// copy under Debitplacnt1JSon, it declares PinCode as an int.
                /// </summary>
                public class OthersPANNotAvlblDtlJson
                {
                    public string Name { get; set; }
                    public string FlatDoorBlockNumber { get; set; }
                    public string PremisesBuildingName { get; set; }
                    public string RoadStreetPostOffice { get; set; }
                    public string AreaLocality { get; set; }
                    public string TownCityDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// As an int, this holds values only up to 2,147,483,647, a narrower range than
                    /// the long PinCode in the other copy.
                    /// </summary>
                    public int PinCode { get; set; }
                    public long Amount { get; set; }
                }
                public class BadDebtAmtDtlsJson
                {
                    public string PAN { get; set; }
                    public string Aadhaar { get; set; }
                    /// <summary>
                    /// This is the same rule as the copy under Debitplacnt1JSon, and it is the one
                    /// that applies to bad-debt entries. A null or empty Aadhaar leaves the key
                    /// out, while PAN and Amount are always written.
                    /// </summary>
                    public Boolean ShouldSerializeAadhaar()
                    {

                        if (String.IsNullOrEmpty(Aadhaar))
                        {
                            return false;
                        }

                        return true;

                    }
                    public long Amount { get; set; }
                }
            }
            /// <summary>
            /// Interest split into two parts plus InterestExpdr, which the caller sets. It is not
            /// derived from the two parts.
            /// </summary>
            public class Interestexpdrtdtls1JSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long InterestExpdr { get; set; }
            }
            /// <summary>
            /// Tax provisions and profit figures with an optional Appropriations block.
            /// ProfitAfterTax, AmtAvlAppr and PartnerAccBalTrf are all stored rather than
            /// calculated.
            /// </summary>
            public class Taxprovappr1JSon
            {
                public long ProvForCurrTax { get; set; }
                public long ProvDefTax { get; set; }
                public long ProfitAfterTax { get; set; }
                public long BalBFPrevYr { get; set; }
                public long AmtAvlAppr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Appropriations1JSon Appropriations { get; set; }
                public long PartnerAccBalTrf { get; set; }
            }
            /// <summary>
            /// This is a separate class from the partial AppropriationsJSon declared earlier in
            /// ITRJSon. Appropriations uses this one, and TotAppropriations is not summed from the
            /// lines above it.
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
            /// Two optional groups plus a stored total. TotalComprIncome is not derived from
            /// TotalNotPnL or TotalPnL.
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
            /// OthersTotal and TotalNotPnL are plain values. The OtherIncDtls list is omitted when
            /// null and written as [] when empty.
            /// </summary>
            public class ItemsNotReclsfdPnLJSon
            {
                public long ChangesInSurplus { get; set; }
                public long ReMesDefinedBenftPlans { get; set; }
                public long EquityOCI { get; set; }
                public long FairValFVTPl { get; set; }
                public long ShareOfOtherComprInc { get; set; }
                public long OthersTotal { get; set; }
                public long IncomeTaxNotPnL { get; set; }
                public long TotalNotPnL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                public class OtherIncDtlsJson
                {
                    public string OthersDesc { get; set; }
                    public long OthersAmount { get; set; }
                }
            }
            /// <summary>
            /// Its OtherIncDtlsJson uses NatureOfIncome and Amount, not OthersDesc and
            /// OthersAmount. JSON shaped for the other classes of that name would leave these
            /// fields unset.
            /// </summary>
            public class ItemsReclsfdPnLJSon
            {
                public long ExchangeDiff { get; set; }
                public long DebtsOCI { get; set; }
                public long EffecPortionGainnLoss { get; set; }
                public long ShareOCI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                public long OthersTotal { get; set; }
                public long IncomeTaxReclsPnL { get; set; }
                public long TotalPnL { get; set; }
                public class OtherIncDtlsJson
                {
                    public string NatureOfIncome { get; set; }
                    public long Amount { get; set; }
                }
            }
            /// <summary>
            /// Only MethodOfValClgStk carries Ignore. Every other nested object here, from
            /// NoCredToPLAmt through AmtExciseCustomsVATOutstanding, is written as null when unset
            /// unless the serializer settings say otherwise.
            /// </summary>
            public class PARTA_OIJSon
            {
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                /// <summary>
                /// The underscore is part of the key as written. The same applies to
                /// DecProOrIncLossUs145_A in MethodOfValClgStkJSon.
                /// </summary>
                public long DecProOrIncLossUs145_2 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MethodOfValClgStkJSon MethodOfValClgStk { get; set; }
                public NoCredToPLAmtJSon NoCredToPLAmt { get; set; }
                public AmtDisallUs36JSo AmtDisallUs36 { get; set; }
                public AmtDisallUs37JSon AmtDisallUs37 { get; set; }
                public AmtDisallUs40JSon AmtDisallUs40 { get; set; }
                public AmtDisallUs40AJSon AmtDisallUs40A { get; set; }
                public AmtDisallUs43BPyNowAllJSon AmtDisallUs43BPyNowAll { get; set; }
                public AmtDisall43BJSon AmtDisall43B { get; set; }
                public AmtExciseCustomsVATOutstandingJSon AmtExciseCustomsVATOutstanding { get; set; }
                /// <summary>
                /// DeemedProfUs33ABs and DeemedProfUs33AB are two separate keys that differ only by
                /// the final letter. Each is written on its own.
                /// </summary>
                public long DeemedProfUs33ABs { get; set; }
                public long DeemedProfUs33AB { get; set; }
                public long DeemedProfUs33ABA { get; set; }
                public long DeemedProfUs33AC { get; set; }
                public long ProfTaxAmtUs41 { get; set; }
                public long PriorAmtIncCrDrPL { get; set; }
                public long AmountOfExpDisAllwUs14A { get; set; }
                public string ScheduleTPSAFlg { get; set; }
            }
            /// <summary>
            /// Valuation methods are free strings with no check on their values, beside a stored
            /// EffectOnPL amount.
            /// </summary>
            public class MethodOfValClgStkJSon
            {
                public string ValRawMaterial { get; set; }
                public string ValFinishedGoods { get; set; }
                public string ChngStockValMetFlg { get; set; }
                public long EffectOnPL { get; set; }
                public long DecProOrIncLossUs145_A { get; set; }
            }
            /// <summary>
            /// TotNoCredToPLAmt is stored and not summed from the five items above it.
            /// </summary>
            public class NoCredToPLAmtJSon
            {
                public long Section28Items { get; set; }
                public long ProformaCreditsDue { get; set; }
                public long PrevYrEscalClaim { get; set; }
                public long OthItemInc { get; set; }
                public long CapReceipt { get; set; }
                public long TotNoCredToPLAmt { get; set; }
            }
            /// <summary>
            /// The class name ends in JSo, and AmtDisallUs36 in PARTA_OIJSon refers to it by that
            /// exact name. Renaming one means renaming the other.
            /// </summary>
            public class AmtDisallUs36JSo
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
                public long AnyOthDisallowance { get; set; }
                public long TotAmtDisallUs36 { get; set; }
                /// <summary>
                /// The employee count group is the only optional member of this class. It is
                /// omitted when null, while every long above it is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NoOfEmployeesEmployedJSon NoOfEmployeesEmployed { get; set; }
            }
            /// <summary>
            /// Three counts. Total is not computed from the two deployment figures.
            /// </summary>
            public class NoOfEmployeesEmployedJSon
            {
                public long DeployedInIndia { get; set; }
                public long DeployedOutSideIndia { get; set; }
                public long Total { get; set; }
            }
            /// <summary>
            /// Disallowance amounts with a stored TotAmtDisallUs37 that the caller must keep equal
            /// to the items if the two are to agree.
            /// </summary>
            public class AmtDisallUs37JSon
            {
                public long CapitalNatureExp { get; set; }
                public long PersonalExp { get; set; }
                public long BusOrProfessnExp { get; set; }
                public long PoliticPartyExp { get; set; }
                public long LawVoilatPenalExp { get; set; }
                public long OthPenalFineExp { get; set; }
                public long OffenceExp { get; set; }
                public long SocialRespCSR { get; set; }
                public long ContigentLiability { get; set; }
                public long OthAmtNotAllowUs37 { get; set; }
                public long TotAmtDisallUs37 { get; set; }
            }
            /// <summary>
            /// AnyAmtOfSec40AllowPrevYr sits after the total and is not part of TotAmtDisallUs40.
            /// Neither value is computed here.
            /// </summary>
            public class AmtDisallUs40JSon
            {
                public long NonCompChapXVIIBAmt { get; set; }
                public long NonComp40aiaChapXVIIBAmt { get; set; }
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
            /// TotAmtDisallUs40A is stored as given and is not summed from the four items.
            /// </summary>
            public class AmtDisallUs40AJSon
            {
                public long AmtPaidUs40A2b { get; set; }
                public long AmtGT20kCash { get; set; }
                public long ProvPmtGrat { get; set; }
                public long ContToSetupTrust { get; set; }
                public long AnyOthDisallowance { get; set; }
                public long TotAmtDisallUs40A { get; set; }
            }
            /// <summary>
            /// A wrapper with one optional child. If the child is null, this object serializes as
            /// {}.
            /// </summary>
            public class AmtDisallUs43BPyNowAllJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AmtUs43BJSon AmtUs43B { get; set; }
            }
        }

    }
}

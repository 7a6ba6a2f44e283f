/*
 * Declares nested classes that Newtonsoft.Json maps to and from a nested JSON document. The
 * document has asset, liability, manufacturing, trading and profit-and-loss groups, built from
 * long amounts, string descriptions and lists of description/amount pairs. The classes have no
 * behavior. A serializer walks from an outer object down through properties such as NonCurrAssets,
 * PropertyPlantEquip and FinancialAssets; nesting a class declaration only scopes its C# type
 * name, and the JSON shape follows the properties. Object and list properties marked with
 * NullValueHandling.Ignore are left out of the output when null, while long amounts have no null
 * state and are never dropped by that setting. No total is computed anywhere here, so whoever
 * fills an object must set each total to agree with its parts before serializing.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using System.Xml.Serialization;

namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        public partial class ITRJSon
        {

            public partial class PARTA_BSIndASJSon
            {

                public partial class EquityAndLiablitiesIAS
                {

                    public partial class LiabilitiesIAS
                    {

                        public partial class CurrentLiabilitiesIAS
                        {

                            public partial class OthFinancialLiabilitiesIAS
                            {

                                public partial class OthPayablesIAS
                                {

                                    /// <summary>
                                    /// Adds one amount to the partial OthPayablesIAS class; as a
                                    /// long it starts at 0 and is written as 0 if never assigned.
                                    /// </summary>
                                    public long OthersAmount { get; set; }
                                }
                            }

                            /// <summary>
                            /// Other current liabilities as one fixed amount, two open-ended
                            /// described lists each paired with its own stored total, and an
                            /// overall total. This class is not partial, so all its members are in
                            /// this declaration.
                            /// </summary>
                            public class OtherCuurLiabilitiesIAS
                            {

                                /// <summary>
                                /// One entry of the Others list, a free-text description with its
                                /// amount. OthersDesc carries no null-handling attribute, so an
                                /// unset description is written according to the serializer's own
                                /// null setting rather than being dropped.
                                /// </summary>
                                public class OthersIAS
                                {

                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }

                                /// <summary>
                                /// Has the same two members as OthersIAS but is a separate type, so
                                /// items cannot be moved between the OtherAdvance and Others lists
                                /// without copying field by field, even though their JSON looks
                                /// identical.
                                /// </summary>
                                public class OtherAdvanceIAS
                                {

                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }

                                public long RevenueRecvdAdvance { get; set; }
                                /// <summary>
                                /// Dropped from the output when null, while an empty list is still
                                /// written as an empty array. On reading, a missing key and an
                                /// explicit null both leave the property null.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherAdvanceIAS> OtherAdvance { get; set; }
                                /// <summary>
                                /// Stored independently of OtherAdvance. With entries of 500 and
                                /// 300 and this left unassigned, the JSON carries 0 here next to
                                /// the two items, so the caller has to set 800 itself.
                                /// </summary>
                                public long OthersAdvTotal { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersIAS> Others { get; set; }
                                /// <summary>
                                /// Kept by hand for the Others list in the same way as
                                /// OthersAdvTotal.
                                /// </summary>
                                public long OthersTotal { get; set; }
                                /// <summary>
                                /// Overall figure for this class; nothing here ties it to
                                /// RevenueRecvdAdvance or to either list total.
                                /// </summary>
                                public long TotalOthCurrLiab { get; set; }
                            }

                            /// <summary>
                            /// Same pattern as the class above: a fixed amount, an optional
                            /// described list, that list's stored total and a grand total, all
                            /// assigned by the caller.
                            /// </summary>
                            public class ProvosionsIAS
                            {

                                public class OthersProvisionsIAS
                                {

                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }

                                public long ProvosionEmpBenft { get; set; }
                                /// <summary>
                                /// When null the output has no OthersProvisions key at all rather
                                /// than an empty array; assign an empty list if readers need the
                                /// key present.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersProvisionsIAS> OthersProvisions { get; set; }
                                public long OthersTotal { get; set; }
                                /// <summary>
                                /// Not summed here. With ProvosionEmpBenft 1000 and one listed
                                /// provision of 250, the value is 1250 only if the caller sets
                                /// OthersTotal to 250 and adds the two figures itself.
                                /// </summary>
                                public long TotalProvosions { get; set; }
                            }
                        }
                    }
                }

                /// <summary>
                /// Holds the assets side as NonCurrAssets and CurrentAssets, each omitted when
                /// null. It is a sibling of EquityAndLiablitiesIAS inside PARTA_BSIndASJSon, not
                /// nested within it.
                /// </summary>
                public class AssetsIAS
                {

                    /// <summary>
                    /// Has PropertyPlantEquip as its only property, so every non-current figure,
                    /// financial assets included, is reached through that one object.
                    /// </summary>
                    public class NonCurrAssetsIAS
                    {

                        /// <summary>
                        /// Carries gross, reduction and net figures for several asset groups, and
                        /// also owns FinancialAssets. As a result the JSON puts financial assets
                        /// one level deeper than these block figures.
                        /// </summary>
                        public class PropertyPlantEquipIAS
                        {

                            /// <summary>
                            /// Shares its simple name with CurrentAssetsIAS.FinancialAssetsIAS but
                            /// is a distinct type with different members. Code must use the
                            /// enclosing class names to reach the intended one.
                            /// </summary>
                            public class FinancialAssetsIAS
                            {

                                /// <summary>
                                /// OtherInvestment here is a list of described amounts, while the
                                /// current-assets InvestmentsIAS declares OtherInvestment as one
                                /// long. The same JSON key therefore holds an array under this type
                                /// and a number under that one.
                                /// </summary>
                                public class InvestmentsIAS
                                {

                                    public class OtherInvestmentIAS
                                    {

                                        public string OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }

                                    public long ListedEquities { get; set; }
                                    public long UnListedEquities { get; set; }
                                    /// <summary>
                                    /// Stored next to ListedEquities and UnListedEquities without
                                    /// being added from them, so it stays 0 unless the caller
                                    /// assigns it.
                                    /// </summary>
                                    public long Total { get; set; }
                                    public long InvstPrfShares { get; set; }
                                    public long InvstGovtTrust { get; set; }
                                    public long InvstInDebenture { get; set; }
                                    public long InvstInMutualFunds { get; set; }
                                    public long InvstInPartnershpFirm { get; set; }
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherInvestmentIAS> OtherInvestment { get; set; }
                                    public long OthersTotal { get; set; }
                                    /// <summary>
                                    /// Grand total for this class, assigned by the caller rather
                                    /// than derived from the amounts and the OtherInvestment list.
                                    /// </summary>
                                    public long TotalNonCurrentInvst { get; set; }
                                }

                                /// <summary>
                                /// Has the same members as the current-assets TradeReceivablesIAS,
                                /// yet is a separate type, so values pass between the two only by
                                /// assigning each field.
                                /// </summary>
                                public class TradeReceivablesIAS
                                {

                                    public long SecuredConsGoods { get; set; }
                                    public long UnSecuredConsGoods { get; set; }
                                    public long Doubtful { get; set; }
                                    public long TotalTradeReceivbls { get; set; }
                                }

                                /// <summary>
                                /// Loans with a described list and its stored total.
                                /// LoansBPPurpose, LoansNotBPPurpose and LoansToShrHolders come
                                /// after TotalLoans as further stored figures, with no arithmetic
                                /// linking them in this class.
                                /// </summary>
                                public class LoansIAS
                                {

                                    public class OtherLoansIAS
                                    {

                                        public string OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }

                                    public long SecurityDepsts { get; set; }
                                    public long LoansRltdParties { get; set; }
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherLoansIAS> OtherLoans { get; set; }
                                    public long OthersTotal { get; set; }
                                    public long TotalLoans { get; set; }
                                    public long LoansBPPurpose { get; set; }
                                    public long LoansNotBPPurpose { get; set; }
                                    public long LoansToShrHolders { get; set; }
                                }

                                /// <summary>
                                /// A flat set of amounts with no list. Whether DefrdTaxAsst counts
                                /// toward TotalOthFinancialAsst is left entirely to the caller,
                                /// since nothing here adds anything.
                                /// </summary>
                                public class OtherFinacialAssetsIAS
                                {

                                    public long BankDeposits { get; set; }
                                    public long OtherDeposits { get; set; }
                                    public long TotalOthFinancialAsst { get; set; }
                                    public long DefrdTaxAsst { get; set; }
                                }

                                /// <summary>
                                /// Two fixed advances, a described list, its total, the class total
                                /// and one more figure, following the same caller-maintained total
                                /// pattern as the other groups with an Others list.
                                /// </summary>
                                public class OtherNonCurrentAssetsIAS
                                {

                                    public class OtherNonCurrAsstIAS
                                    {

                                        public string OthersDesc { get; set; }
                                        public long OthersAmount { get; set; }
                                    }

                                    public long CapitalAdvanc { get; set; }
                                    public long AdvancOthCapital { get; set; }
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<OtherNonCurrAsstIAS> OtherNonCurrAsst { get; set; }
                                    public long OthersTotal { get; set; }
                                    public long TotalNonCurrAsst { get; set; }
                                    public long NonCurrAsstDueShrHldr { get; set; }
                                }
                                /// <summary>
                                /// Each of the five child objects is left out of the output when
                                /// null, so a partly filled section writes only the groups that
                                /// were created.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public InvestmentsIAS Investments { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public TradeReceivablesIAS TradeReceivables { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public LoansIAS Loans { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public OtherFinacialAssetsIAS OtherFinacialAssets { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public OtherNonCurrentAssetsIAS OtherNonCurrentAssets { get; set; }
                                /// <summary>
                                /// A total stored on this class rather than summed from the five
                                /// child objects.
                                /// </summary>
                                public long TotalNonCurrntAsst { get; set; }
                            }
                            /// <summary>
                            /// These block figures are independent stored values. For example,
                            /// NetBlock is not derived from GrossBlock, Depreciation and
                            /// ImpairmentLosses, so any relation among them has to be set up by the
                            /// caller.
                            /// </summary>
                            public long GrossBlock { get; set; }
                            public long Depreciation { get; set; }
                            public long ImpairmentLosses { get; set; }
                            public long NetBlock { get; set; }
                            public long CapWrkProg { get; set; }
                            public long InvstPropGrossBlock { get; set; }
                            public long InvstPropDepreciation { get; set; }
                            public long InvstPropImprLosses { get; set; }
                            public long InvstPropNetBlock { get; set; }
                            /// <summary>
                            /// The goodwill group has gross, impairment and net figures but no
                            /// depreciation field. The biological-asset group below uses the same
                            /// three-field pattern.
                            /// </summary>
                            public long GoodWlGrossBlock { get; set; }
                            public long GoodWlImprLosses { get; set; }
                            public long GoodWlNetBlock { get; set; }
                            /// <summary>
                            /// This group has an amortisation field in the place the first group
                            /// uses depreciation, giving four figures.
                            /// </summary>
                            public long OthIntAstGrossBlock { get; set; }
                            public long OthIntAstAmortisation { get; set; }
                            public long OthIntAstImprLosses { get; set; }
                            public long OthIntAstNetBlock { get; set; }
                            /// <summary>
                            /// A single figure with no gross, reduction or net split.
                            /// </summary>
                            public long IntAstUndrDevlpmnt { get; set; }
                            public long BioAstGrossBlock { get; set; }
                            public long BioAstImprLosses { get; set; }
                            public long BioAstNetBlock { get; set; }
                            /// <summary>
                            /// When null, this object's output contains only the block figures
                            /// above.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public FinancialAssetsIAS FinancialAssets { get; set; }
                        }
                        /// <summary>
                        /// PropertyPlantEquip is the only member of NonCurrAssetsIAS, so if it is
                        /// null the enclosing object serializes as an empty object {}.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PropertyPlantEquipIAS PropertyPlantEquip { get; set; }
                    }

                    /// <summary>
                    /// Current assets as two optional groups; with both null the object serializes
                    /// as {}.
                    /// </summary>
                    public class CurrentAssetsIAS
                    {

                        /// <summary>
                        /// A flat set of inventory amounts. Others is a single long here, not a
                        /// described list as elsewhere, so that member name carries a number in
                        /// this object.
                        /// </summary>
                        public class InventoriesIAS
                        {

                            public long RawMaterials { get; set; }
                            public long WorkInProgress { get; set; }
                            public long FinishedGoods { get; set; }
                            public long StockInTrade { get; set; }
                            public long StoresSpares { get; set; }
                            public long LooseTools { get; set; }
                            public long Others { get; set; }
                            /// <summary>
                            /// Stored, not summed from the seven amounts above it.
                            /// </summary>
                            public long TotalInventories { get; set; }
                        }

                        /// <summary>
                        /// Besides its optional child objects, this class holds three plain amounts
                        /// and nests OtherCurrentAssetsIAS. That inner class declares
                        /// TotalCurrAsst, so that figure appears at
                        /// CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalCurrAsst in the
                        /// JSON.
                        /// </summary>
                        public class FinancialAssetsIAS
                        {

                            /// <summary>
                            /// All members are plain amounts, including OtherInvestment, so
                            /// Newtonsoft raises an error if asked to read a JSON array, such as
                            /// the one the non-current type writes, into that property.
                            /// </summary>
                            public class InvestmentsIAS
                            {

                                public long ListedEquities { get; set; }
                                public long UnListedEquities { get; set; }
                                public long Total { get; set; }
                                public long InvstPrfShares { get; set; }
                                public long InvstGovtTrust { get; set; }
                                public long InvstInDebenture { get; set; }
                                public long InvstInMutualFunds { get; set; }
                                public long InvstInPartnershpFirm { get; set; }
                                public long OtherInvestment { get; set; }
                                public long TotalCurrentInvst { get; set; }
                            }

                            public class TradeReceivablesIAS
                            {

                                public long SecuredConsGoods { get; set; }
                                public long UnSecuredConsGoods { get; set; }
                                public long Doubtful { get; set; }
                                public long TotalTradeReceivbls { get; set; }
                            }

                            /// <summary>
                            /// Cash figures plus a described list and its total. BankBalanceOther
                            /// comes after TotalCashEquivalents as a separate amount with no link
                            /// to it in this class.
                            /// </summary>
                            public class CashEquivalentsIAS
                            {

                                public class OtherCashDtlsIAS
                                {

                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }

                                public long BalancesWithBanks { get; set; }
                                public long ChequeDraftsInHand { get; set; }
                                public long CashOnHand { get; set; }
                                /// <summary>
                                /// An unassigned list leaves the OtherCashDtls key out entirely;
                                /// OthersTotal below is written either way.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherCashDtlsIAS> OtherCashDtls { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalCashEquivalents { get; set; }
                                public long BankBalanceOther { get; set; }
                            }

                            /// <summary>
                            /// Same members as the non-current LoansIAS but a distinct type, with
                            /// its own nested OtherLoansIAS.
                            /// </summary>
                            public class LoansIAS
                            {

                                public class OtherLoansIAS
                                {

                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }

                                public long SecurityDepsts { get; set; }
                                public long LoansRltdParties { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OtherLoansIAS> OtherLoans { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalLoans { get; set; }
                                public long LoansBPPurpose { get; set; }
                                public long LoansNotBPPurpose { get; set; }
                                public long LoansToShrHolders { get; set; }
                            }

                            /// <summary>
                            /// Keeps the described extra current assets with their total, and also
                            /// carries TotalCurrAsst, the deepest-placed total in the
                            /// current-assets branch.
                            /// </summary>
                            public class OtherCurrentAssetsIAS
                            {

                                public class OthersCurrentAsstsIAS
                                {

                                    public string OthersDesc { get; set; }
                                    public long OthersAmount { get; set; }
                                }

                                public long AdvancOthCapital { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<OthersCurrentAsstsIAS> OthersCurrentAssts { get; set; }
                                public long OthersTotal { get; set; }
                                public long TotalOthCurrentAsst { get; set; }
                                public long TotalCurrAsst { get; set; }
                            }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public InvestmentsIAS Investments { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TradeReceivablesIAS TradeReceivables { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CashEquivalentsIAS CashEquivalents { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public LoansIAS Loans { get; set; }
                            /// <summary>
                            /// A single stored amount, separate from the optional Investments,
                            /// TradeReceivables, CashEquivalents and Loans objects beside it.
                            /// </summary>
                            public long OtherFinancialAsst { get; set; }
                            public long TotalFinancialAsst { get; set; }
                            public long CurrentTaxAsst { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public OtherCurrentAssetsIAS OtherCurrentAssets { get; set; }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public InventoriesIAS Inventories { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public FinancialAssetsIAS FinancialAssets { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NonCurrAssetsIAS NonCurrAssets { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CurrentAssetsIAS CurrentAssets { get; set; }
                }
            }

            /// <summary>
            /// Links an opening-inventory object and a closing-stock object, declared as sibling
            /// classes rather than nested ones, with a stored cost figure. Neither reference has a
            /// null-handling attribute, so when they are null the serializer settings decide
            /// whether they are written, instead of them being dropped.
            /// </summary>
            public class ManufacturingAccountJSon
            {
                public OpeningInventoryJSon OpeningInventory { get; set; }
                public ClosingStockJSon ClosingStock { get; set; }
                /// <summary>
                /// Stored rather than computed from the two objects, and nothing here copies it
                /// into TradingAccountJSon.GoodsCostPrdcdFrmMA.
                /// </summary>
                public long CostOfGoodsPrdcd { get; set; }
            }

            /// <summary>
            /// Flat amounts: besides opening stock it holds purchase, wage, direct expense and
            /// factory overhead figures, with two stored totals.
            /// </summary>
            public class OpeningInventoryJSon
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
                /// <summary>
                /// Not summed from the five factory fields before it; the caller assigns it.
                /// </summary>
                public long TotalFactoryOverheads { get; set; }
                public long TotalDebtsManfctrngAcc { get; set; }
            }

            /// <summary>
            /// Two closing amounts and their total. With 300 and 200 the caller must assign 500 to
            /// ClsngStckTotal, as nothing here adds them.
            /// </summary>
            public class ClosingStockJSon
            {
                public long ClsngStckRawMaterial { get; set; }
                public long ClsngStckWrkInPrgrs { get; set; }
                public long ClsngStckTotal { get; set; }
            }


            /// <summary>
            /// Revenue, stock and direct-cost amounts with three nested helper types. It has two
            /// ExciseCustomsVAT properties at different depths and of different types:
            /// ExciseCustomsVATJson directly on this class and ExciseCustomsVATWithCustomJson
            /// inside DutyTaxPay.
            /// </summary>
            public class TradingAccountJSon
            {


                public class OtherOperatingRevenueDtlsJson
                {
                    public string OperatingRevenueName { get; set; }
                    public long OperatingRevenueAmt { get; set; }
                }

                /// <summary>
                /// Uses NatureOfDirectExpense and Amount rather than the OthersDesc and
                /// OthersAmount names used elsewhere, so its JSON keys differ from the other
                /// description/amount pairs.
                /// </summary>
                public class OtherDirectExpensesJson
                {
                    public string NatureOfDirectExpense { get; set; }
                    public long Amount { get; set; }
                }

                /// <summary>
                /// A wrapper with one optional member. If ExciseCustomsVAT is null, a non-null
                /// DutyTaxPay still serializes, as an empty object {}.
                /// </summary>
                public class DutyTaxPayJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExciseCustomsVATWithCustomJson ExciseCustomsVAT { get; set; }
                }

                public long SaleOfGoods { get; set; }
                public long SaleOfServices { get; set; }
                /// <summary>
                /// Left out when null; OperatingRevenueTotal is stored separately and is not summed
                /// from this list.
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
                /// Written under this exact spelling because no JsonProperty name is given.
                /// Renaming the property changes the JSON key, and with it what existing readers
                /// expect.
                /// </summary>
                public long TardingAccTotCred { get; set; }
                public long OpngStckOfFinishedStcks { get; set; }
                public long Purchases { get; set; }
                public long DirectExpenses { get; set; }
                public long CarriageInward { get; set; }
                public long PowerAndFuel { get; set; }
                /// <summary>
                /// A stored figure kept apart from the OtherDirectExpenses list below it; no sum of
                /// that list is taken here.
                /// </summary>
                public long TotOthDirectExpenses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherDirectExpensesJson> OtherDirectExpenses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DutyTaxPayJSon DutyTaxPay { get; set; }
                /// <summary>
                /// Not read from ManufacturingAccountJSon.CostOfGoodsPrdcd; the caller fills it.
                /// </summary>
                public long GoodsCostPrdcdFrmMA { get; set; }
                public long GrossProfitFrmBusProf { get; set; }
                /// <summary>
                /// Two plain amounts that default to 0 like every other long here.
                /// </summary>
                public long IntradayTradingTurnOver { get; set; }
                public long IntradayTradingIncome { get; set; }
            }

            /// <summary>
            /// Groups optional credit and debit objects, two optional lists, three stored figures,
            /// a details list and a summary object. NoBooksOfAccPL alone among the object members
            /// has no null-handling attribute.
            /// </summary>
            public class PARTA_PLJSon
            {
                /// <summary>
                /// Three strings with no attribute, so null members follow the serializer's null
                /// setting.
                /// </summary>
                public class NatOfBus44AEJson
                {
                    public string NameOfBusiness { get; set; }
                    public string CodeAE { get; set; }
                    public string Description { get; set; }
                }

                /// <summary>
                /// OwnedLeasedHiredFlag is a free string, and no set of allowed values is enforced
                /// here. The three numeric members are longs, so fractional values cannot be held.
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
                /// The per-entry form of the no-books figures; NoBooksOfAccPLJson below has the
                /// same two amounts without Section.
                /// </summary>
                public class NoBooksOfAccPLDetailsJson
                {
                    public string Section { get; set; }
                    public long GrossReceipt { get; set; }
                    public long NetProfit { get; set; }
                }

                public class NoBooksOfAccPLJson
                {
                    public long GrossReceipt { get; set; }
                    public long NetProfit { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CreditsToPLJSon CreditsToPL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DebitsToPLJSon DebitsToPL { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44AEJson> NatOfBus44AE { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<GoodsDtlsUs44AEJson> GoodsDtlsUs44AE { get; set; }
                /// <summary>
                /// Stored independently of the GoodsDtlsUs44AE entries and their HoldingPeriod
                /// values.
                /// </summary>
                public long TotalNumOfMonths { get; set; }
                public long TotalPrsumptvIncUs44EGoods { get; set; }
                public long TotalPrsumptvIncUs44E { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NoBooksOfAccPLDetailsJson> NoBooksOfAccPLDetails { get; set; }
                /// <summary>
                /// Without a null-handling attribute, an unset summary is written or left out
                /// according to the serializer settings, unlike the list above it.
                /// </summary>
                public NoBooksOfAccPLJson NoBooksOfAccPL { get; set; }
            }

            /// <summary>
            /// A transferred gross-profit amount, optional other income and a stored total of
            /// credits.
            /// </summary>
            public class CreditsToPLJSon
            {

                /// <summary>
                /// Not read from TradingAccountJSon.GrossProfitFrmBusProf; the caller copies it if
                /// the two must agree.
                /// </summary>
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthIncomeJSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }
            }

            public partial class OthIncomeJSon
            {
                /// <summary>
                /// Four income amounts on the partial OthIncomeJSon class, each 0 until assigned,
                /// and none of them added into TotCreditsToPL by this code.
                /// </summary>
                public long RentInc { get; set; }
                public long Comissions { get; set; }
                public long Dividends { get; set; }
                public long InterestInc { get; set; }
            }
        }
    }
}

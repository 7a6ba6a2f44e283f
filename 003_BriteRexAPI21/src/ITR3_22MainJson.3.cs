/*
 * Holds plain data classes that Newtonsoft.Json turns into nested JSON objects, one class per
 * group of return figures, with parent classes reaching child groups through properties typed with
 * the nested classes. Nothing here computes, sums or checks values: every total is written exactly
 * as the caller set it. What appears in the output is settled only at serialization time, by
 * NullValueHandling.Ignore on some object and list properties and by ShouldSerialize methods that
 * Json.NET finds by name and calls per property. Callers fill an object tree and then serialize
 * it; no state is shared between objects and no other call order is needed.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3_22MainJson
    {
        public partial class ITRJSon
        {
            //DebitstoProfitLossAcc
            public partial class DebitstoplJSon
            {
                /// <summary>
                /// Both amounts are whole numbers and carry no ShouldSerialize method in this
                /// class, so they are written even when zero.
                /// </summary>
                public long DepreciationAmort { get; set; }
                public long PBT { get; set; }

                /// <summary>
                /// One line of other expenses; under default serializer settings a null
                /// ExpenseNature is written as a JSON null, not dropped, and a zero Amount is
                /// written as 0.
                /// </summary>
                public class OtherExpensesDtlsJson // Sec G
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }
            }
            /// <summary>
            /// The component amounts and TotEmployeeComp are independent properties, so the total
            /// is whatever the caller stores; for 300000 wages and 20000 bonus alone,
            /// TotEmployeeComp must be set to 320000 by the caller to match.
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
                public string AnyCompPaidToNonRes { get; set; }
                /// <summary>
                /// Json.NET calls this before writing AnyCompPaidToNonRes; null and "" both return
                /// false, so an empty flag drops the key entirely rather than writing an empty
                /// string.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(AnyCompPaidToNonRes))
                        return false;
                    else return true;
                }
                public long AmtPaidToNonRes { get; set; }
                /// <summary>
                /// Decided apart from the flag above: a flag of "N" with amount 0 writes only the
                /// flag, while a null flag with amount 5000 writes only the amount; negative
                /// amounts are non-zero and are written.
                /// </summary>
                public bool ShouldSerializeAmtPaidToNonRes()
                {
                    if (AmtPaidToNonRes != 0)
                        return true;
                    else return false;
                }
            }

            /// <summary>
            /// TotInsurances is stored, not summed from the four amounts above it, and all five are
            /// written even when zero.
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
            /// This class and the two below have the same three members but are distinct types, so
            /// an instance of one cannot be assigned where another is expected.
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
            /// No NullValueHandling attribute here, so with default settings an unset
            /// ExciseCustomsVAT is written as null; the same ExciseCustomsVATJson type is reused by
            /// AmtExciseCustomsVATOutstandingJson.
            /// </summary>
            public class RatestaxespaysJSon
            {
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }
            public class BaddebtdtlsJSon
            {
                /// <summary>
                /// A null list drops the key, but an empty list is not null and is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BadDebtAmtDtlsJSon> BadDebtAmtDtls { get; set; }
                /// <summary>
                /// Not derived from the list: with two entries of 5000 and 3000 the caller has to
                /// store 8000 here, and it is written even when the list is omitted.
                /// </summary>
                public long BadDebtAmtDtlsTotal { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPANNotAvlblDtlJSon> OthersPANNotAvlblDtl { get; set; }
                public long OthersPANNotAvlblDtlTotal { get; set; }
                /// <summary>
                /// These two amounts are written unconditionally, including zero.
                /// </summary>
                public long OthersAmtLt1Lakh { get; set; }
                public long BadDebt { get; set; }
            }
            /// <summary>
            /// PAN has no condition and is written even when null, while Aadhaar appears only when
            /// it holds at least one character.
            /// </summary>
            public class BadDebtAmtDtlsJSon
            {
                public string PAN { get; set; }
                public string Aadhaar { get; set; }
                public bool ShouldSerializeAadhaar()
                {
                    if (string.IsNullOrEmpty(Aadhaar))
                        return false;
                    else return true;
                }
                public long Amount { get; set; }
            }
            /// <summary>
            /// Address lines for a debtor without a PAN; Name, FlatDoorBlockNumber, AreaLocality,
            /// TownCityDistrict, StateCode and CountryCode are always written, and the optional
            /// lines below drop out when empty.
            /// </summary>
            public class OthersPANNotAvlblDtlJSon
            {
                public string Name { get; set; }
                public string FlatDoorBlockNumber { get; set; }
                public string PremisesBuildingName { get; set; }
                public bool ShouldSerializePremisesBuildingName()
                {
                    if (string.IsNullOrEmpty(PremisesBuildingName))
                        return false;
                    else return true;
                }
                public string RoadStreetPostOffice { get; set; }
                public bool ShouldSerializeRoadStreetPostOffice()
                {
                    if (string.IsNullOrEmpty(RoadStreetPostOffice))
                        return false;
                    else return true;
                }
                public string AreaLocality { get; set; }
                public string TownCityDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                /// <summary>
                /// A PinCode of 0 means no pin code and omits the key; this is checked
                /// independently of ZipCode, so both, either or neither may appear.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode != 0)
                        return true;
                    else return false;
                }
                public string ZipCode { get; set; }
                /// <summary>
                /// Null or "" omits ZipCode; with PinCode 0 and ZipCode "" the entry has neither
                /// key.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else return true;
                }
                public long Amount { get; set; }
            }
            /// <summary>
            /// The total here is named InterestExpdr rather than Total, so the JSON key differs
            /// from the three similar classes above.
            /// </summary>
            public class InterestexpdrtdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long InterestExpdr { get; set; }
            }
            /// <summary>
            /// Profit after tax, amount available and transfers are separate stored values; nothing
            /// ties ProfitAfterTax or AmtAvlAppr to the provisions or balance brought forward.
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
            /// This class and the next two share one shape and differ only in the code property's
            /// name, so the JSON key is CodeAD, CodeADA or CodeAE depending on which type is used.
            /// </summary>
            public class NatOfBus44ADJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAD { get; set; }
                public string Description { get; set; }
                /// <summary>
                /// An empty or null Description omits the key; NameOfBusiness and CodeAD are
                /// written regardless.
                /// </summary>
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(Description))
                        return false;
                    else return true;
                }
            }

            public class NatOfBus44ADAJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeADA { get; set; }
                public string Description { get; set; }
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(Description))
                        return false;
                    else return true;
                }
            }

            public class NatOfBus44AEJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAE { get; set; }
                public string Description { get; set; }
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(Description))
                        return false;
                    else return true;
                }
            }

            /// <summary>
            /// Every vehicle field is written as set, including a null registration number or flag
            /// and zero tonnage, holding period or income.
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
            /// GrsTrnOverOrReceipt and TotPersumptiveInc44AD are always written; the split amounts
            /// appear only when non-zero, so 250000 received by other modes and 0 by bank writes
            /// GrsTrnOverAnyOthMode alone.
            /// </summary>
            public class Persumptiveinc44adJSon
            {
                public long GrsTrnOverOrReceipt { get; set; }
                public long GrsTrnOverBank { get; set; }
                public bool ShouldSerializeGrsTrnOverBank()
                {
                    if (GrsTrnOverBank != 0)
                        return true;
                    else return false;
                }
                public long GrsTrnOverAnyOthMode { get; set; }
                public bool ShouldSerializeGrsTrnOverAnyOthMode()
                {
                    if (GrsTrnOverAnyOthMode != 0)
                        return true;
                    else return false;
                }
                public long TotPersumptiveInc44AD { get; set; }
                public long PersumptiveInc44AD6Per { get; set; }
                /// <summary>
                /// The 6 and 8 percent figures are tested separately, so an object with only the 8
                /// percent amount set omits the 6 percent key.
                /// </summary>
                public bool ShouldSerializePersumptiveInc44AD6Per()
                {
                    if (PersumptiveInc44AD6Per != 0)
                        return true;
                    else return false;
                }
                public long PersumptiveInc44AD8Per { get; set; }
                public bool ShouldSerializePersumptiveInc44AD8Per()
                {
                    if (PersumptiveInc44AD8Per != 0)
                        return true;
                    else return false;
                }
            }

            public class Persumptiveinc44adaJSon
            {
                public long GrsReceipt { get; set; }
                public long TotPersumptiveInc44ADA { get; set; }
                /// <summary>
                /// GrsReceipt is always written, while the total is dropped when it is zero.
                /// </summary>
                public bool ShouldSerializeTotPersumptiveInc44ADA()
                {
                    if (TotPersumptiveInc44ADA != 0)
                        return true;
                    else return false;
                }
            }

            /// <summary>
            /// Two parallel sets of receipt, profit and expense amounts, the second with a Prf
            /// suffix; all thirteen are written even when zero, and TotBusinessProfession is stored
            /// rather than added up.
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
            public class PARTA_OIJSon
            {
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                public long DecProOrIncLossUs145_2 { get; set; }

                /// <summary>
                /// Only this nested object is skipped when null; NoCredToPLAmt and the disallowance
                /// objects below have no attribute, so under default settings an unset one is
                /// written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MethodOfValClgStkJson MethodOfValClgStk { get; set; }
                public class MethodOfValClgStkJson
                {
                    public string ValRawMaterial { get; set; }
                    public string ValFinishedGoods { get; set; }
                    public string ChngStockValMetFlg { get; set; }
                    public long EffectOnPL { get; set; }
                    public long DecProOrIncLossUs145_A { get; set; }
                }
                public NoCredToPLAmtJson NoCredToPLAmt { get; set; }

                public class NoCredToPLAmtJson
                {
                    public long Section28Items { get; set; }
                    public long ProformaCreditsDue { get; set; }
                    public long PrevYrEscalClaim { get; set; }
                    public long OthItemInc { get; set; }
                    public long CapReceipt { get; set; }
                    public long TotNoCredToPLAmt { get; set; }
                }

                public AmtDisallUs36Json AmtDisallUs36 { get; set; }
                /// <summary>
                /// TotAmtDisallUs36 is independent of the amounts above it; the caller keeps it
                /// equal to their sum.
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

                public AmtDisallUs37Json AmtDisallUs37 { get; set; }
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

                public AmtDisallUs40Json AmtDisallUs40 { get; set; }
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

                public AmtDisallUs40AJson AmtDisallUs40A { get; set; }
                public class AmtDisallUs40AJson
                {
                    public long AmtPaidUs40A2b { get; set; }
                    public long AmtGT20kCash { get; set; }
                    public long ProvPmtGrat { get; set; }
                    public long ContToSetupTrust { get; set; }
                    public long OthDisallow { get; set; }
                    public long TotAmtDisallUs40A { get; set; }

                }
                public AmtDisallUs43BPyNowAllJson AmtDisallUs43BPyNowAll { get; set; }
                /// <summary>
                /// Has the same member names as AmtDisall43BJson but declares
                /// SumPayaleLoanBrToFinComp before IntPayaleToFISchBank, the reverse of that class;
                /// the two nested types cannot be swapped for each other.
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
                        /// <summary>
                        /// The explicit zero is the same value a long gets by default, so an
                        /// untouched object writes 0 for this key.
                        /// </summary>
                        public long SumPayaleLoanBrToFinComp { get; set; } = 0;
                        public long LeaveEncashPayable { get; set; }
                        public long RailwayAssetsPayable { get; set; }
                        public long TotAmtUs43b { get; set; }
                    }
                }

                public AmtDisall43BJson AmtDisall43B { get; set; }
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
                public AmtExciseCustomsVATOutstandingJson AmtExciseCustomsVATOutstanding { get; set; }
                /// <summary>
                /// Wraps the same ExciseCustomsVATJson type used by RatestaxespaysJSon, so any
                /// change to that type affects both places.
                /// </summary>
                public class AmtExciseCustomsVATOutstandingJson
                {
                    public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                }



                /// <summary>
                /// DeemedProfUs33ABs has no condition and is always written, unlike the two
                /// similarly named amounts below, which disappear at zero.
                /// </summary>
                public long DeemedProfUs33ABs { get; set; }
                public long DeemedProfUs33AB { get; set; }
                public bool ShouldSerializeDeemedProfUs33AB()
                {
                    if (DeemedProfUs33AB != 0)
                        return true;
                    else return false;
                }
                public long DeemedProfUs33ABA { get; set; }
                public bool ShouldSerializeDeemedProfUs33ABA()
                {
                    if (DeemedProfUs33ABA != 0)
                        return true;
                    else return false;
                }
                public long ProfTaxAmtUs41 { get; set; }
                public long PriorAmtIncCrDrPL { get; set; }
                public long AmountOfExpDisAllwUs14A { get; set; }
                /// <summary>
                /// Written even when null under default settings, since no ShouldSerialize method
                /// covers it.
                /// </summary>
                public string ScheduleTPSAFlg { get; set; }
            }
            /// <summary>
            /// Quantity details for a trading concern, a manufacturing concern or both; each
            /// concern object drops out when null, so a pure trader leaves ManfactrConcern unset.
            /// </summary>
            public class PARTA_QDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingconcernJSon TradingConcern { get; set; }
                public class TradingconcernJSon
                {
                    /// <summary>
                    /// Without an Ignore attribute, a null QuantitDet list is written as null and
                    /// an empty one as [].
                    /// </summary>
                    public List<QuantitDetJson> QuantitDet { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManfactrconcernJSon ManfactrConcern { get; set; }
                public class ManfactrconcernJSon
                {
                    public RawmaterialJSon RawMaterial { get; set; }
                    public class RawmaterialJSon
                    {
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                    public FinishrbyprodJSon FinishrByProd { get; set; }
                    public class FinishrbyprodJSon
                    {
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                }
                /// <summary>
                /// Shared by the trading list and both manufacturing lists; the four conditional
                /// fields below let a trading item omit consumption, manufacture and yield by
                /// leaving them at zero.
                /// </summary>
                public class QuantitDetJson
                {
                    public string ItemName { get; set; }
                    public string UnitOfMeasure { get; set; }
                    public long OpeningStock { get; set; }
                    public long PurchaseQty { get; set; }
                    public long PrevYrConsum { get; set; }
                    /// <summary>
                    /// Zero drops the key; the same zero test is repeated for PrevyrManfact,
                    /// yldFinisProd and PercentYld.
                    /// </summary>
                    public bool ShouldSerializePrevYrConsum()
                    {
                        if (PrevYrConsum != 0)
                            return true;
                        else return false;
                    }
                    public long PrevyrManfact { get; set; }
                    public bool ShouldSerializePrevyrManfact()
                    {
                        if (PrevyrManfact != 0)
                            return true;
                        else return false;
                    }
                    public long SaleQty { get; set; }
                    public long ClgStock { get; set; }
                    public long yldFinisProd { get; set; }
                    /// <summary>
                    /// The method name matches the property name exactly, including the lower-case
                    /// y, which Json.NET needs to pair them.
                    /// </summary>
                    public bool ShouldSerializeyldFinisProd()
                    {
                        if (yldFinisProd != 0)
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// Held as a long, so the yield percentage is a whole number.
                    /// </summary>
                    public long PercentYld { get; set; }
                    public bool ShouldSerializePercentYld()
                    {
                        if (PercentYld != 0)
                            return true;
                        else return false;
                    }
                    /// <summary>
                    /// Written unconditionally, so a zero shortage or excess appears as 0.
                    /// </summary>
                    public long AnyShortExces { get; set; }

                }
            }
            public partial class ScheduleSJson
            {
                /// <summary>
                /// A null list removes the Salaries key; each employer entry carries its own
                /// address and salary breakdown.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }
                public class SalariesJson
                {
                    public string NameOfEmployer { get; set; }
                    public string NatureOfEmployment { get; set; }
                    public string TANofEmployer { get; set; }
                    /// <summary>
                    /// A missing TAN, null or "", removes the key; the other employer strings are
                    /// always written.
                    /// </summary>
                    public bool ShouldSerializeTANofEmployer()
                    {
                        if (string.IsNullOrEmpty(TANofEmployer))
                            return false;
                        else return true;
                    }

                    /// <summary>
                    /// Omitted when null; its fields belong to AddressDetailJson.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailJson AddressDetail { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalarysJson Salarys { get; set; }
                    /// <summary>
                    /// The amounts are always written, while each nature-of object and the 89A type
                    /// list is dropped when null.
                    /// </summary>
                    public class SalarysJson
                    {
                        public long GrossSalary { get; set; }
                        public long Salary { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfSalaryJson NatureOfSalary { get; set; }
                        public long ValueOfPerquisites { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfPerquisitesJson NatureOfPerquisites { get; set; }
                        public long ProfitsinLieuOfSalary { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfProfitInLieuOfSalaryJson NatureOfProfitInLieuOfSalary { get; set; }
                        public long IncomeNotified89A { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                        public long IncomeNotifiedOther89A { get; set; }
                    }
                    public class NatureOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        /// <summary>
                        /// This class and the two OthersIncDtlsJson classes below share a name and
                        /// members but are distinct nested types, each reachable only through its
                        /// own parent.
                        /// </summary>
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// OthNatOfInc appears only when non-empty, while NatureDesc and
                            /// OthAmount are always written.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else return true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                    public class NatureOfPerquisitesJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else return true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else return true;
                            }
                            public long OthAmount { get; set; }
                        }
                    }
                }
                /// <summary>
                /// The salary totals and deductions below belong to the whole schedule, not to one
                /// employer, and none is calculated from the Salaries list.
                /// </summary>
                public long TotalGrossSalary { get; set; }
                public long AllwncExtentExemptUs10 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }
                public partial class AllwncExemptUs10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
                    public partial class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// SalOthNatOfInc is dropped when null or empty; SalNatureDesc is written
                        /// regardless.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(SalOthNatOfInc))
                                return false;
                            else return true;
                        }
                    }

                }
                public long NetSalary { get; set; }
                public long Increliefus89A { get; set; }
                /// <summary>
                /// The property is a long, which is never null, so the key is written for every
                /// value including 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long DeductionUS16 { get; set; }
                public long DeductionUnderSection16ia { get; set; }
                public long EntertainmntalwncUs16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                /// <summary>
                /// Stored as given; the caller keeps it consistent with NetSalary and the section
                /// 16 deductions above.
                /// </summary>
                public long TotIncUnderHeadSalaries { get; set; }
            }
        }
    }
}

/*
 * Nested data classes describe a JSON document that Newtonsoft.Json writes from these objects and
 * reads back into them. Outer objects hold inner ones as properties or lists, and the serializer
 * walks that graph key by key. The only methods are ShouldSerialize predicates, which
 * Newtonsoft.Json finds by naming convention while writing; they drop zero numbers or
 * null-or-empty strings. Some properties carry a JsonProperty attribute that drops them when null.
 * Several shapes are reused, such as ExciseCustomsVATJson, QuantitDetJson and
 * BusLossCurrYearSetoffTypeJson, so editing one class changes several places in the output. Totals
 * are plain stored values that nothing here computes or checks, and an unset member is written as
 * its default.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5U_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PARTA_PLJson
                {
                    public partial class DebitsToPLJson
                    {
                        public partial class DebitPlAcntJson
                        {
                            public partial class BadDebtDtlsJson
                            {
                                /// <summary>
                                /// Holds one name-and-address entry plus an amount. Members are
                                /// written as set, except the four that have ShouldSerialize
                                /// predicates. When JSON is read back, a missing key leaves a
                                /// string null and a long at 0. An omitted PinCode therefore comes
                                /// back as 0, and its predicate omits it again on the next write.
                                /// </summary>
                                public  class OthersPANNotAvlblDtlJSon
                                {
                                    /// <summary>
                                    /// Name and FlatDoorBlockNumber have no predicate, so they are
                                    /// written even when they hold an empty string.
                                    /// </summary>
                                    public string Name { get; set; }
                                    public string FlatDoorBlockNumber { get; set; }
                                    public string PremisesBuildingName { get; set; }
                                    /// <summary>
                                    /// Newtonsoft.Json finds this method by the name
                                    /// ShouldSerialize plus the property name, and skips the key
                                    /// when it returns false. Null and "" both count as absent, so
                                    /// PremisesBuildingName = "" produces no key, while a single
                                    /// space is still written. If the property is renamed and this
                                    /// method is not, the method no longer matches and the property
                                    /// is always written.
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
                                    /// Uses the same null-or-empty rule as PremisesBuildingName, so
                                    /// a road value of null or "" is left out of the output.
                                    /// </summary>
                                    public bool ShouldSerializeRoadStreetPostOffice()
                                    {
                                        if (string.IsNullOrEmpty(RoadStreetPostOffice))
                                            return false;
                                        else
                                            return true;
                                    }
                                    /// <summary>
                                    /// AreaLocality through CountryCode have no predicate. An empty
                                    /// string is written as an empty value, and a null follows the
                                    /// serializer's null setting.
                                    /// </summary>
                                    public string AreaLocality { get; set; }
                                    public string TownCityDistrict { get; set; }
                                    public string StateCode { get; set; }
                                    public string CountryCode { get; set; }

                                    /// <summary>
                                    /// PinCode is stored as a long, so leading zeros cannot be
                                    /// kept, and a value of 0 also serves as "not given".
                                    /// </summary>
                                    public long PinCode { get; set; }
                                    /// <summary>
                                    /// Zero means absent: PinCode = 0 drops the key, and any other
                                    /// value, including a negative one, is written. Nothing here
                                    /// requires PinCode or ZipCode to be set, so an entry with
                                    /// PinCode 0 and ZipCode "" carries neither key.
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
                                    /// ZipCode is the string counterpart of PinCode and is omitted
                                    /// on null or "", independently of PinCode.
                                    /// </summary>
                                    public bool ShouldSerializeZipCode()
                                    {
                                        if (string.IsNullOrEmpty(ZipCode))
                                            return false;
                                        else
                                            return true;
                                    }
                                    /// <summary>
                                    /// Amount has no predicate, so unlike PinCode it is written
                                    /// even when it is 0.
                                    /// </summary>
                                    public long Amount { get; set; }
                                }
                                
                            }
                            public partial class OtherExpensesDtlsJson
                            {
                                /// <summary>
                                /// Holds a nature text and a whole-number amount. Neither has an
                                /// omission rule, so both keys appear on every entry.
                                /// </summary>
                                public string ExpenseNature { get; set; }
                                public long Amount { get; set; }
                            }
                            public partial class RatesTaxesPaysJson
                            {
                                /// <summary>
                                /// Points to the ExciseCustomsVATJson shape declared under
                                /// PARTA_PLJson. AmtExciseCustomsVATOutstandingJson uses the same
                                /// class, so a field added there appears under both properties.
                                /// </summary>
                                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                            }
                            public partial class ProfessionalConstDtlsJson
                            {
                                /// <summary>
                                /// ProfessionalConstDtlsJson, RoyalityDtlsJson and
                                /// CommissionExpdrDtlsJson share this three-field layout but are
                                /// separate classes. Total is stored as given and nothing here
                                /// recomputes it from NonResOtherCompany and Others, so changing
                                /// either part leaves Total as it was.
                                /// </summary>
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }
                            public partial class RoyalityDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }
                            public partial class CommissionExpdrDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }
                            public partial class InsurancesJson
                            {
                                /// <summary>
                                /// Each insurance line and TotInsurances are written even when 0.
                                /// TotInsurances is a stored figure: with MedInsur 100 and
                                /// LifeInsur 50 it keeps whatever was assigned rather than becoming
                                /// 150.
                                /// </summary>
                                public long MedInsur { get; set; }
                                public long LifeInsur { get; set; }
                                public long KeyManInsur { get; set; }
                                public long OthInsur { get; set; }
                                public long TotInsurances { get; set; }
                            }
                            public partial class EmployeeCompJson
                            {
                                /// <summary>
                                /// All amounts here are written even when 0. AnyCompPaidToNonRes is
                                /// a string with no format check, and AmtPaidToNonRes is emitted
                                /// whatever that string holds, so both must be set for them to
                                /// agree.
                                /// </summary>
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
                    /// Holds GrossProfitTrnsfFrmTrdAcc, an OthIncome breakdown and a stored
                    /// TotCreditsToPL. OthIncome has no per-property null rule, so how a null
                    /// breakdown is written depends on the serializer settings in use.
                    /// </summary>
                    public class CreditsToPLJson
                    {
                        public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                        public OthIncomeJson OthIncome { get; set; }
                        public long TotCreditsToPL { get; set; }

                        /// <summary>
                        /// The ten named income amounts, MiscOthIncome, TotOthIncome and
                        /// LiabilityWrittenBack are written whether or not they are zero; only the
                        /// OtherIncDtls list can disappear from the output.
                        /// </summary>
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
                            /// With NullValueHandling.Ignore, a null list produces no key, but an
                            /// empty list still writes an empty JSON array. Assign null rather than
                            /// a new empty list to leave the key out.
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                            public long MiscOthIncome { get; set; }
                            public long TotOthIncome { get; set; }
                            public long LiabilityWrittenBack { get; set; }
                            /// <summary>
                            /// Holds one free-form income line inside OtherIncDtls. Entries are
                            /// written in list order, and entries with the same nature are kept as
                            /// separate entries.
                            /// </summary>
                            public class OtherIncDtlsJson
                            {
                                public string NatureOfIncome { get; set; }
                                public long Amount { get; set; }
                            }
                        }
                    }

                    /// <summary>
                    /// Shared by RatesTaxesPaysJson.ExciseCustomsVAT and
                    /// AmtExciseCustomsVATOutstandingJson.ExciseCustomsVAT. Each tax line is
                    /// written even when 0, and TotExciseCustomsVAT is a stored value with no link
                    /// to the lines above it.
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

                /// <summary>
                /// Nine of this class's properties are nested objects, and only MethodOfValClgStk
                /// carries the ignore-null attribute. DeemedProfUs33AB and DeemedProfUs33ABA are
                /// the only numbers here that are dropped at 0.
                /// </summary>
                public class PARTA_OIJSon
                {
                    /// <summary>
                    /// MethodOfAcct and ChangeInAcctMethFlg are plain strings, and no list of
                    /// allowed values is enforced here.
                    /// </summary>
                    public string MethodOfAcct { get; set; }
                    public string ChangeInAcctMethFlg { get; set; }
                    public long ProfDeviatDueAcctMeth { get; set; }
                    public long DecProOrIncLossUs145_2 { get; set; }
                    /// <summary>
                    /// When MethodOfValClgStk is null, the whole key is omitted. The other nested
                    /// objects in this class lack the attribute and follow the serializer's null
                    /// setting instead.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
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
                    /// DeemedProfUs33ABs and DeemedProfUs33AB are separate properties that produce
                    /// separate keys. DeemedProfUs33ABs has no predicate and is written even at 0,
                    /// while the predicate below governs only DeemedProfUs33AB.
                    /// </summary>
                    public long DeemedProfUs33ABs { get; set; }
                    public long DeemedProfUs33AB { get; set; }
                    /// <summary>
                    /// Returns false exactly when the value is 0. DeemedProfUs33AB = 0 is dropped,
                    /// while 5000 or -5000 is written.
                    /// </summary>
                    public bool ShouldSerializeDeemedProfUs33AB()
                    {
                        if (DeemedProfUs33AB != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// DeemedProfUs33AC has no predicate, so unlike its two neighbours it is
                    /// written at 0.
                    /// </summary>
                    public long DeemedProfUs33AC { get; set; }
                    public long DeemedProfUs33ABA { get; set; }
                    /// <summary>
                    /// Applies the same zero rule as DeemedProfUs33AB to DeemedProfUs33ABA.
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
                    public string ScheduleTPSAFlg { get; set; }
                    
                    #region "MethodOfValClgStk"
                    /// <summary>
                    /// This class is reached only through MethodOfValClgStk, which is left out when
                    /// null. Once that property is present, its strings and both amounts are
                    /// written in full, so EffectOnPL = 0 still appears as 0.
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
                    #region "NoCredToPLAmt"
                    /// <summary>
                    /// TotNoCredToPLAmt is stored independently of the five items above it.
                    /// Changing one item leaves the total unchanged until the total is set again.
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
                    #region "AmtDisallUs36"
                    /// <summary>
                    /// Every amount here is a long written even when 0, and TotAmtDisallUs36 is
                    /// stored rather than computed. The nested employee counts are the only object
                    /// member.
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
                        /// <summary>
                        /// Has no ignore-null attribute, so a null NoOfEmployeesEmployed follows
                        /// the serializer's null setting rather than being dropped.
                        /// </summary>
                        public NoOfEmployeesEmployedJson NoOfEmployeesEmployed { get; set; }
                        /// <summary>
                        /// Total is a stored count, not a derived one. DeployedInIndia 10 and
                        /// DeployedOutSideIndia 2 do not make Total 12 unless 12 is assigned.
                        /// </summary>
                        public class NoOfEmployeesEmployedJson
                        {
                            public long DeployedInIndia { get; set; }
                            public long DeployedOutSideIndia { get; set; }
                            public long Total { get; set; }
                        }
                    }
                    #endregion 
                    #region "AmtDisallUs37"
                    /// <summary>
                    /// Holds ten amounts, all written even at 0. TotAmtDisallUs37 is stored
                    /// separately from the nine items.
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
                    #region "AmtDisallUs40"
                    /// <summary>
                    /// All eleven amounts are written even when 0. AnyAmtOfSec40AllowPrevYr is
                    /// declared after TotAmtDisallUs40 and is stored independently of it.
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
                    #endregion 
                    #region "AmtDisallUs40A"
                    /// <summary>
                    /// Holds six amounts, each written even at 0. TotAmtDisallUs40A is independent
                    /// of the five items.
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
                    #endregion 
                    #region "AmtDisallUs43BPyNowAll"
                    /// <summary>
                    /// Wraps one AmtUs43B object. Its inner class AmtUs43BNowAllJson has the same
                    /// ten fields and the same JSON key as AmtDisall43BJson.AmtUs43BJson, but the
                    /// two are distinct types. A field added to one does not appear in the other.
                    /// </summary>
                    public class AmtDisallUs43BPyNowAllJson
                    {
                        public AmtUs43BNowAllJson AmtUs43B { get; set; }
                        /// <summary>
                        /// A null AmtUs43B has no ignore rule here. Once the object is set, all ten
                        /// amounts are written, including those at 0.
                        /// </summary>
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
                            public long MSEPayable { get; set; }
                            public long TotAmtUs43b { get; set; }
                        }

                    }
                    #endregion 
                    #region "AmtDisall43B"
                    /// <summary>
                    /// Second wrapper that uses the key AmtUs43B. Its values are independent of
                    /// AmtDisallUs43BPyNowAll, so an amount meant to appear in both objects must be
                    /// assigned in each.
                    /// </summary>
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
                            public long RailwayAsstsPyble { get; set; }
                            public long MSEPayable { get; set; }
                            public long TotAmtUs43b { get; set; }
                        }
                    }
                    #endregion 
                    #region "AmtExciseCustomsVATOutstanding"

                    /// <summary>
                    /// Holds only the shared ExciseCustomsVATJson, so this branch and
                    /// RatesTaxesPaysJson emit the same tax line keys.
                    /// </summary>
                    public class AmtExciseCustomsVATOutstandingJson
                    {
                        public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                    }
                    #endregion 
                }

                /// <summary>
                /// Both branches are left out when null, so an object can carry trading details,
                /// manufacturing details, both, or neither. Every list entry in either branch uses
                /// the same QuantitDetJson shape.
                /// </summary>
                public class PARTA_QDJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public TradingconcernJSon TradingConcern { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ManfactrconcernJSon ManfactrConcern { get; set; }

                    #region "TradingconcernJSon"
                    /// <summary>
                    /// QuantitDet has no ignore-null attribute. A TradingConcern object with a null
                    /// list still writes the key according to the serializer's null setting, and an
                    /// empty list writes [].
                    /// </summary>
                    public class TradingconcernJSon
                    {
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                    #endregion
                    #region "ManfactrconcernJSon"
                    /// <summary>
                    /// RawMaterial and FinishrByProd are plain properties with no null rule. Each
                    /// wraps its own QuantitDet list of the shared row type.
                    /// </summary>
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
                    #endregion
                    #region
                    /// <summary>
                    /// Holds one item's quantities. Stock and sale figures are always written, but
                    /// the four quantity fields with predicates are dropped when 0. For example, a
                    /// row with PrevYrConsum 0, PrevyrManfact 0, yldFinisProd 0 and PercentYld 0
                    /// produces none of those four keys.
                    /// </summary>
                    public class QuantitDetJson
                    {
                        public string ItemName { get; set; }
                        public string UnitOfMeasure { get; set; }
                        public long OpeningStock { get; set; }
                        public long PurchaseQty { get; set; }
                        public long PrevYrConsum { get; set; }
                        /// <summary>
                        /// Drops PrevYrConsum at 0. The predicate name must match the property name
                        /// for the serializer to find it.
                        /// </summary>
                        public bool ShouldSerializePrevYrConsum()
                        {
                            if (PrevYrConsum != 0)
                                return true;
                            else
                                return false;
                        }
                        public long PrevyrManfact { get; set; }
                        public bool ShouldSerializePrevyrManfact()
                        {
                            if (PrevyrManfact != 0)
                                return true;
                            else
                                return false;
                        }
                        public long SaleQty { get; set; }
                        public long ClgStock { get; set; }
                        public long yldFinisProd { get; set; }
                        /// <summary>
                        /// The predicate name keeps the lower-case y of yldFinisProd so that it
                        /// matches the property.
                        /// </summary>
                        public bool ShouldSerializeyldFinisProd()
                        {
                            if (yldFinisProd != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// PercentYld is a whole number, so a yield such as 92.5 cannot be stored,
                        /// and a value of 0 drops the key.
                        /// </summary>
                        public long PercentYld { get; set; }
                        public bool ShouldSerializePercentYld()
                        {
                            if (PercentYld != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// AnyShortExces has no predicate, so unlike the yield fields it is written
                        /// at 0.
                        /// </summary>
                        public long AnyShortExces { get; set; }
                    }
                    #endregion
                }

                /// <summary>
                /// PropertyDetails is omitted when null, while PassThroghIncome and
                /// TotalIncomeChargeableUnHP are always written. An object with no properties still
                /// emits both totals, as 0 if unset.
                /// </summary>
                public class ScheduleHPJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<PropertyDetailsJson> PropertyDetails { get; set; }
                    public long PassThroghIncome { get; set; }
                    public long TotalIncomeChargeableUnHP { get; set; }

                    #region "PropertyDetailsJson"
                    /// <summary>
                    /// HPSNo is assigned by the caller with no uniqueness check, so duplicates
                    /// across list entries are written as given.
                    /// </summary>
                    public class PropertyDetailsJson
                    {
                        public long HPSNo { get; set; }
                        /// <summary>
                        /// A null address drops the key. Once an address is present, its PinCode
                        /// and ZipCode follow their own zero and empty rules.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        public string PropertyOwner { get; set; }
                        /// <summary>
                        /// PropertyOwnerOther uses the attribute, so null omits it, but "" is still
                        /// written as an empty string. The predicate-based string fields behave
                        /// differently and drop "".
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public string PropertyOwnerOther { get; set; }
                        public string PropCoOwnedFlg { get; set; }
                        /// <summary>
                        /// AssessePercentShareProp is a double with no predicate, so 0 is written.
                        /// Nothing here checks whether it agrees with PropCoOwnedFlg or the
                        /// CoOwners shares.
                        /// </summary>
                        public double AssessePercentShareProp { get; set; }

                        /// <summary>
                        /// Omitted only when null. The list is written whatever PropCoOwnedFlg
                        /// holds.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<CoOwnersJson> CoOwners { get; set; }
                        public string ifLetOut { get; set; }

                        /// <summary>
                        /// TenantDetails and Rentdetails likewise depend only on being null, not on
                        /// ifLetOut.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<TenantDetailsJson> TenantDetails { get; set; }

                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public RentdetailsJson Rentdetails { get; set; }

                        #region "AddressDetailWithZipCodeJson"
                        /// <summary>
                        /// PinCode and ZipCode are optional independently of each other, while the
                        /// other address strings are always present as keys.
                        /// </summary>
                        public class AddressDetailWithZipCodeJson
                        {
                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            public long PinCode { get; set; }
                            /// <summary>
                            /// Written as PinCode == 0 returning false, which gives the same
                            /// behaviour as the != 0 form used elsewhere: 0 omits the key and any
                            /// other value keeps it.
                            /// </summary>
                            public bool ShouldSerializePinCode()
                            {
                                if (PinCode == 0)
                                    return false;
                                else
                                    return true;
                            }

                            public string ZipCode { get; set; }
                            /// <summary>
                            /// Null or "" omits ZipCode, and a value is written even when PinCode
                            /// is also set.
                            /// </summary>
                            public bool ShouldSerializeZipCode()
                            {
                                if (string.IsNullOrEmpty(ZipCode))
                                    return false;
                                else
                                    return true;
                            }
                        }
                        #endregion

                        #region "CoOwnersJson"
                        /// <summary>
                        /// CoOwnersSNo and NameCoOwner are always written. PAN_CoOwner and
                        /// Aadhaar_CoOwner are each omitted on null or "", so an entry may carry
                        /// either, both or neither.
                        /// </summary>
                        public class CoOwnersJson
                        {
                            public long CoOwnersSNo { get; set; }
                            public string NameCoOwner { get; set; }
                            public string PAN_CoOwner { get; set; }
                            public bool ShouldSerializePAN_CoOwner()
                            {
                                if (string.IsNullOrEmpty(PAN_CoOwner))
                                    return false;
                                else
                                    return true;
                            }

                            public string Aadhaar_CoOwner { get; set; }
                            public bool ShouldSerializeAadhaar_CoOwner()
                            {
                                if (string.IsNullOrEmpty(Aadhaar_CoOwner))
                                    return false;
                                else
                                    return true;
                            }

                            /// <summary>
                            /// PercentShareProperty is a float compared to 0 exactly, so 0 and -0
                            /// drop the key while a tiny value such as 0.001 is still written. It
                            /// is a float while AssessePercentShareProp is a double, so arithmetic
                            /// that mixes them widens to double.
                            /// </summary>
                            public float PercentShareProperty { get; set; }
                            public bool ShouldSerializePercentShareProperty()
                            {
                                if (PercentShareProperty == 0)
                                    return false;
                                else
                                    return true;
                            }
                        }
                        #endregion  
                        #region "TenantDetailsJson"
                        /// <summary>
                        /// TenantSNo and NameofTenant are always written. The three identifier
                        /// strings are each dropped on null or "", independently of one another.
                        /// </summary>
                        public class TenantDetailsJson
                        {
                            public long TenantSNo { get; set; }
                            public string NameofTenant { get; set; }
                            public string PANofTenant { get; set; }
                            public bool ShouldSerializePANofTenant()
                            {
                                if (string.IsNullOrEmpty(PANofTenant))
                                    return false;
                                else
                                    return true;
                            }

                            public string AadhaarofTenant { get; set; }
                            public bool ShouldSerializeAadhaarofTenant()
                            {
                                if (string.IsNullOrEmpty(AadhaarofTenant))
                                    return false;
                                else
                                    return true;
                            }

                            /// <summary>
                            /// PANTANofTenant is a third identifier string with the same
                            /// null-or-empty omission as the two above.
                            /// </summary>
                            public string PANTANofTenant { get; set; }
                            public bool ShouldSerializePANTANofTenant()
                            {
                                if (string.IsNullOrEmpty(PANTANofTenant))
                                    return false;
                                else
                                    return true;
                            }
                        }
                        #endregion
                        #region "RentdetailsJson"
                        /// <summary>
                        /// Every rent figure apart from ArrearsUnrealizedRentRcvd is a stored long
                        /// written even at 0. BalanceALV, ThirtyPercentOfBalance, TotalDeduct and
                        /// IncomeOfHP are not computed here, so they keep whatever was assigned
                        /// even after the inputs change.
                        /// </summary>
                        public class RentdetailsJson
                        {
                            public long AnnualLetableValue { get; set; }
                            public long RentNotRealized { get; set; }
                            public long LocalTaxes { get; set; }
                            public long TotalUnrealizedAndTax { get; set; }
                            public long BalanceALV { get; set; }
                            public long AnnualOfPropOwned { get; set; }
                            public long ThirtyPercentOfBalance { get; set; }
                            public long IntOnBorwCap { get; set; }
                            public long TotalDeduct { get; set; }

                            public long ArrearsUnrealizedRentRcvd { get; set; }
                            /// <summary>
                            /// ArrearsUnrealizedRentRcvd is the only rent field dropped at 0. A
                            /// nonzero amount, positive or negative, is written.
                            /// </summary>
                            public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                            {
                                if (ArrearsUnrealizedRentRcvd != 0)
                                    return true;
                                else
                                    return false;                                
                            }
                            public long IncomeOfHP { get; set; }
                        }
                        #endregion
                    }
                    #endregion
                }

                public partial class CorpScheduleBPJson
                {
                    /// <summary>
                    /// The four object members carry no null rule, so their output when null
                    /// depends on the serializer settings. IncChrgUnHdProftGain is always written,
                    /// including when it is 0.
                    /// </summary>
                    public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }
                    public SpecBusinessIncJson SpecBusinessInc { get; set; }
                    public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }
                    public long IncChrgUnHdProftGain { get; set; }
                    public BusSetoffCurrYrJson BusSetoffCurrYr { get; set; }
                    #region "BusSetoffCurrYrJson"
                    /// <summary>
                    /// LossSetOffOnBusLoss and the two totals sit beside two rows of the same
                    /// nested type. TotLossSetOffOnBus and LossRemainSetOffOnBus are stored values,
                    /// not derived ones.
                    /// </summary>
                    public class BusSetoffCurrYrJson
                    {
                        public long LossSetOffOnBusLoss { get; set; }
                        public BusLossCurrYearSetoffTypeJson SpeculativeInc { get; set; }

                        public BusLossCurrYearSetoffTypeJson SpecifiedInc { get; set; }
                        public long TotLossSetOffOnBus { get; set; }
                        public long LossRemainSetOffOnBus { get; set; }
                        /// <summary>
                        /// Shared by SpeculativeInc and SpecifiedInc. IncOfCurYrAfterSetOff is a
                        /// stored field: with IncOfCurYrUnderThatHead 1000 and BusLossSetoff 400,
                        /// it keeps whatever was set rather than 600 until it is assigned.
                        /// </summary>
                        public class BusLossCurrYearSetoffTypeJson
                        {
                            public long IncOfCurYrUnderThatHead { get; set; }
                            public long BusLossSetoff { get; set; }
                            public long IncOfCurYrAfterSetOff { get; set; }
                        }
                    }
                    #endregion 
                    #region "BusinessIncOthThanSpecJson"
                    public partial class BusinessIncOthThanSpecJson
                    {
                        /// <summary>
                        /// The six long members here are written even at 0. The four object-typed
                        /// members have no null rule in this class.
                        /// </summary>
                        public long ProfBfrTaxPL { get; set; }
                        public long NetPLFromSpecBus { get; set; }
                        public long NetProfLossSpecifiedBus { get; set; }
                        public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                        public long PLUs44sChapXIIGOthrUs115B { get; set; }
                        public ProfitLossInclRefrdSecJson ProfitLossInclRefrdSec { get; set; }
                        public long TotalProfitFrmActCvrd { get; set; }
                        public ProfitFrmActCvrdJson ProfitFrmActCvrd { get; set; }
                        public IncCredPLJSon IncCredPL { get; set; }
                        public long BalancePLOthThanSpecBus { get; set; }
                    }
                    #endregion
                }
            }
        }
    }
}

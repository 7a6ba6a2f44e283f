/*
 * Defines the nested data classes that Newtonsoft.Json turns into one section of a filing document
 * under ITR5_26MainJson. The sections are profit-and-loss debits and credits, an "other
 * information" block of disallowance groups, quantity details and a house-property schedule. The
 * classes hold only data; the caller builds the object graph, sets values, then serializes it. Two
 * mechanisms trim the output. NullValueHandling.Ignore drops a property whose value is null, and
 * each ShouldSerialize method is found by Newtonsoft through its name and called during
 * serialization. Those predicates read the current value, so every field must be set before
 * serializing. No total or derived field is computed anywhere here.
 */
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_26MainJson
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

                            /// <summary>
                            /// With NullValueHandling.Ignore the BadDebtDtls key is left out
                            /// entirely when the property is null, rather than written as null. An
                            /// account with no bad-debt breakdown therefore simply lacks this
                            /// object.
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public BadDebtDtlsJson BadDebtDtls { get; set; }
                            /// <summary>
                            /// Long amounts with no attribute and no predicate are always written.
                            /// An unassigned one serializes as 0, so in the output a zero and a
                            /// value never given look the same.
                            /// </summary>
                            public long ProvForBadDoubtDebt { get; set; }
                            public long OthProvisionsExpdr { get; set; }
                            public long PBIDTA { get; set; }

                            /// <summary>
                            /// Follows the same null rule as BadDebtDtls: when InterestExpdrtDtls
                            /// is null, the key is missing from the output.
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public InterestExpdrtDtlsJson InterestExpdrtDtls { get; set; }
                            /// <summary>
                            /// DepreciationAmort and PBT are plain stored values. Nothing here
                            /// derives PBT from PBIDTA or the other amounts; what is written is
                            /// whatever the caller assigned.
                            /// </summary>
                            public long DepreciationAmort { get; set; }
                            public long PBT { get; set; }


                            /// <summary>
                            /// Holds interest split by payee group, with all five amounts always
                            /// written, zeros included. InterestExpdr is stored alongside the parts
                            /// and is not summed from them.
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
                            /// Pairs each detail list with its own total property, and the totals
                            /// are independent of the lists. For example, two entries with Amount
                            /// 500 and 300 leave BadDebtAmtDtlsTotal at 0 unless the caller sets it
                            /// to 800.
                            /// </summary>
                            public class BadDebtDtlsJson
                            {
                                /// <summary>
                                /// A null list is omitted. An empty list is not null, so it is
                                /// written as an empty array.
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public List<BadDebtAmtDtlsJSon> BadDebtAmtDtls { get; set; }
                                public long BadDebtAmtDtlsTotal { get; set; }

                                /// <summary>
                                /// Same rule as the other list: left out when null, written as an
                                /// empty array when empty.
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public List<OthersPANNotAvlblDtlJSon> OthersPANNotAvlblDtl { get; set; }
                                public long OthersPANNotAvlblDtlTotal { get; set; }
                                /// <summary>
                                /// OthersAmtLt1Lakh and BadDebt carry no predicate, so they appear
                                /// in every serialized BadDebtDtls object even at 0.
                                /// </summary>
                                public long OthersAmtLt1Lakh { get; set; }
                                public long BadDebt { get; set; }
                                /// <summary>
                                /// Holds one row per debtor identified by PAN or Aadhaar. Each
                                /// identifier has its own predicate, so a row can carry either one,
                                /// both or neither, and always carries Amount.
                                /// </summary>
                                public class BadDebtAmtDtlsJSon
                                {
                                    public string PAN { get; set; }
                                    /// <summary>
                                    /// Returning false drops the PAN key. String.IsNullOrEmpty
                                    /// treats null and "" alike, so PAN = "" is omitted, while a
                                    /// single space is not empty and is written.
                                    /// </summary>
                                    public bool ShouldSerializePAN()
                                    {
                                        if (String.IsNullOrEmpty(PAN))
                                            return false;
                                        else
                                            return true;
                                    }
                                    public string Aadhaar { get; set; }
                                    /// <summary>
                                    /// Applies the same test to Aadhaar, independently of PAN. With
                                    /// PAN set and Aadhaar null, the row serializes as PAN and
                                    /// Amount only.
                                    /// </summary>
                                    public bool ShouldSerializeAadhaar()
                                    {
                                        if (String.IsNullOrEmpty(Aadhaar))
                                            return false;
                                        else
                                            return true;
                                    }
                                    /// <summary>
                                    /// Amount has no predicate, so every row carries it, even when
                                    /// it is 0.
                                    /// </summary>
                                    public long Amount { get; set; }
                                }

                                /// <summary>
                                /// Holds a row for a party identified by name and address instead
                                /// of an identifier. Only PremisesBuildingName,
                                /// RoadStreetPostOffice, PinCode and ZipCode are written
                                /// conditionally. Name, FlatDoorBlockNumber, AreaLocality,
                                /// TownCityDistrict, StateCode and CountryCode always appear, as
                                /// null when unset unless the serializer settings drop nulls.
                                /// </summary>
                                public class OthersPANNotAvlblDtlJSon
                                {
                                    public string Name { get; set; }
                                    public string FlatDoorBlockNumber { get; set; }
                                    public string PremisesBuildingName { get; set; }
                                    /// <summary>
                                    /// The key is omitted when the value is null or "".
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
                                    /// The key is omitted when the value is null or "", using the
                                    /// same test as PremisesBuildingName.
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
                                    /// PinCode is a long, so an unset one is 0, and the predicate
                                    /// treats 0 as absent. PinCode 0 drops the key; PinCode 123456
                                    /// is written.
                                    /// </summary>
                                    public bool ShouldSerializePinCode()
                                    {
                                        if (PinCode != 0) return true;
                                        else return false;
                                    }
                                    public string ZipCode { get; set; }
                                    /// <summary>
                                    /// ZipCode is checked separately from PinCode, so a row may
                                    /// serialize with both, one, or neither of them.
                                    /// </summary>
                                    public bool ShouldSerializeZipCode()
                                    {
                                        if (String.IsNullOrEmpty(ZipCode))
                                            return false;
                                        else
                                            return true;
                                    }
                                    /// <summary>
                                    /// Amount is unconditional, like the Amount in the PAN/Aadhaar
                                    /// rows.
                                    /// </summary>
                                    public long Amount { get; set; }
                                }
                            }
                            /// <summary>
                            /// Holds a free-text nature paired with an amount; both are always
                            /// written.
                            /// </summary>
                            public class OtherExpensesDtlsJson
                            {                                
                                public string ExpenseNature { get; set; }
                                public long Amount { get; set; }
                            }
                            /// <summary>
                            /// Wraps the shared ExciseCustomsVATJson shape, which
                            /// AmtExciseCustomsVATOutstandingJson also uses. The wrapped property
                            /// is not null-ignored, so a null value is written as null.
                            /// </summary>
                            public class RatesTaxesPaysJson
                            {
                                public PARTA_PLJson.ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                            }

                            /// <summary>
                            /// ProfessionalConstDtlsJson, RoyalityDtlsJson and
                            /// CommissionExpdrDtlsJson share this three-field layout, and Total is
                            /// stored, not computed. With NonResOtherCompany 100 and Others 50,
                            /// Total stays 0 unless set to 150.
                            /// </summary>
                            public class ProfessionalConstDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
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
                            /// <summary>
                            /// TotInsurances is an independent field and does not follow from the
                            /// four insurance amounts.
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
                            /// All thirteen members are always written. AnyCompPaidToNonRes is a
                            /// string flag, and nothing here links its value to AmtPaidToNonRes,
                            /// which is emitted regardless.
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
                                /// <summary>
                                /// TotEmployeeComp is stored as assigned; the salary, bonus and
                                /// contribution fields above it are not added up here.
                                /// </summary>
                                public long TotEmployeeComp { get; set; }
                                public string AnyCompPaidToNonRes { get; set; }
                                public long AmtPaidToNonRes { get; set; }
                            }
                        }
                    }
                    /// <summary>
                    /// Sits directly under PARTA_PLJson, beside DebitsToPLJson. OthIncome has no
                    /// NullValueHandling, so a null is written as null.
                    /// </summary>
                    public class CreditsToPLJson
                    {
                        public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                        public OthIncomeJson OthIncome { get; set; }
                        /// <summary>
                        /// TotCreditsToPL is not derived from GrossProfitTrnsfFrmTrdAcc plus
                        /// TotOthIncome; it holds whatever was assigned.
                        /// </summary>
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
                            /// OtherIncDtls is dropped when null. Each entry pairs NatureOfIncome
                            /// with Amount, both always written.
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                            public long MiscOthIncome { get; set; }
                            public long AmtofInterest { get; set; }
                            /// <summary>
                            /// AmtofInterest is the only conditionally written amount in
                            /// OthIncomeJson. Exactly 0 is omitted, and any other value is written,
                            /// including a negative one such as -5.
                            /// </summary>
                            public bool ShouldSerializeAmtofInterest()
                            {
                                if (AmtofInterest == 0)
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// TotOthIncome and LiabilityWrittenBack are always written, and the
                            /// total is not summed from the income lines above.
                            /// </summary>
                            public long TotOthIncome { get; set; }
                            public long LiabilityWrittenBack { get; set; }

                            public class OtherIncDtlsJson
                            {
                                public string NatureOfIncome { get; set; }
                                public long Amount { get; set; }
                            }
                        }
                    }
                    /// <summary>
                    /// Shared by RatesTaxesPaysJson and AmtExciseCustomsVATOutstandingJson. All ten
                    /// amounts are always written, and TotExciseCustomsVAT is not derived from the
                    /// other nine.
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
                /// Mixes string flags, stored amounts and nested disallowance groups. Among the
                /// nested objects only MethodOfValClgStk is null-ignored; the others are written as
                /// null when unset.
                /// </summary>
                public class PARTA_OIJSon
                {
                    public string MethodOfAcct { get; set; }
                    public string ChangeInAcctMethFlg { get; set; }
                    public long ProfDeviatDueAcctMeth { get; set; }
                    public long DecProOrIncLossUs145_2 { get; set; }

                    /// <summary>
                    /// MethodOfValClgStk is left out of the output when null.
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
                    /// DeemedProfUs33ABs and DeemedProfUs33AB are separate keys. The first has no
                    /// predicate and is always written; the second is governed by the predicate
                    /// below.
                    /// </summary>
                    public long DeemedProfUs33ABs { get; set; }
                    public long DeemedProfUs33AB { get; set; }
                    /// <summary>
                    /// Omits DeemedProfUs33AB when it is 0 and writes any other value.
                    /// </summary>
                    public bool ShouldSerializeDeemedProfUs33AB()
                    {
                        if (DeemedProfUs33AB == 0)
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// DeemedProfUs33AC has no predicate, so it is always written, even at 0.
                    /// </summary>
                    public long DeemedProfUs33AC { get; set; }
                    public long DeemedProfUs33ABA { get; set; }
                    /// <summary>
                    /// Omits DeemedProfUs33ABA at 0, the same rule as DeemedProfUs33AB.
                    /// </summary>
                    public bool ShouldSerializeDeemedProfUs33ABA()
                    {
                        if (DeemedProfUs33ABA == 0)
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// ProfTaxAmtUs41, PriorAmtIncCrDrPL and AmountOfExpDisAllwUs14A are written
                    /// unconditionally.
                    /// </summary>
                    public long ProfTaxAmtUs41 { get; set; }
                    public long PriorAmtIncCrDrPL { get; set; }
                    public long AmountOfExpDisAllwUs14A { get; set; }
                    public long InterestDisAllowUs23SMEAct { get; set; }
                    public bool ShouldSerializInterestDisAllowUs23SMEAct()
                    {
                        if (InterestDisAllowUs23SMEAct == 0)
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// ScheduleTPSAFlg has no predicate or attribute, so an unset value is written
                    /// as null unless the serializer settings drop nulls.
                    /// </summary>
                    public string ScheduleTPSAFlg { get; set; }

                    /// <summary>
                    /// Both string fields, ChngStockValMetFlg, EffectOnPL and
                    /// DecProOrIncLossUs145_A are always written once this object exists. Nothing
                    /// here ties EffectOnPL to the flag's value.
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
                    /// TotNoCredToPLAmt is stored separately and not added up from the five items
                    /// above it.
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
                    /// Holds nineteen disallowance amounts plus a stored total and a nested
                    /// headcount object. NoOfEmployeesEmployed is not null-ignored.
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
                        /// Total is an assigned field: DeployedInIndia 10 and DeployedOutSideIndia
                        /// 2 give Total 12 only if the caller sets it.
                        /// </summary>
                        public class NoOfEmployeesEmployedJson
                        {
                            public long DeployedInIndia { get; set; }
                            public long DeployedOutSideIndia { get; set; }
                            public long Total { get; set; }
                        }
                    }

                    /// <summary>
                    /// All ten amounts are always written, and TotAmtDisallUs37 is stored rather
                    /// than computed.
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
                    /// All members are unconditional. AnyAmtOfSec40AllowPrevYr comes after
                    /// TotAmtDisallUs40 and is a separate field, not part of that total.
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
                    /// TotAmtDisallUs40A is stored like the other totals and does not follow from
                    /// the five amounts.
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

                    /// <summary>
                    /// AmtDisallUs43BPyNowAllJson and AmtDisall43BJson have the same property name,
                    /// AmtUs43B, and inner classes with identical members. Both therefore emit the
                    /// same keys under different parent keys, but they are distinct types, so a
                    /// change to one does not reach the other.
                    /// </summary>
                    public class AmtDisallUs43BPyNowAllJson
                    {
                        /// <summary>
                        /// AmtUs43B is not null-ignored, so an unset value is written as null under
                        /// AmtDisallUs43BPyNowAll.
                        /// </summary>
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
                            public long MSEPayable { get; set; }
                            public long TotAmtUs43b { get; set; }
                        }
                    }

                    public class AmtDisall43BJson
                    {
                        /// <summary>
                        /// AmtUs43B is not null-ignored, so it is written as null when unset, here
                        /// under AmtDisall43B.
                        /// </summary>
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

                    /// <summary>
                    /// Reuses PARTA_PLJson.ExciseCustomsVATJson. The qualified name is needed
                    /// because this class is nested in PARTA_OIJSon, a sibling of PARTA_PLJson.
                    /// </summary>
                    public class AmtExciseCustomsVATOutstandingJson
                    {
                        public PARTA_PLJson.ExciseCustomsVATJson ExciseCustomsVAT { get; set; }

                    }
                }

                /// <summary>
                /// Either concern object, or both, may be present; each is dropped from the output
                /// when null.
                /// </summary>
                public class PARTA_QDJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public TradingconcernJSon TradingConcern { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ManfactrconcernJSon ManfactrConcern { get; set; }

                    /// <summary>
                    /// Trading uses a single list, while manufacturing splits into raw-material and
                    /// finished/by-product lists, all made of QuantitDetJson rows. These inner
                    /// lists are not null-ignored, so a null list is written as null.
                    /// </summary>
                    public class TradingconcernJSon
                    {
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                    /// <summary>
                    /// RawMaterial and FinishrByProd carry no attribute, so either one is written
                    /// as null when unset inside a present ManfactrConcern.
                    /// </summary>
                    public class ManfactrconcernJSon
                    {
                        public RawmaterialJSon RawMaterial { get; set; }
                        public FinishrbyprodJSon FinishrByProd { get; set; }
                        public class RawmaterialJSon
                        {
                            public List<QuantitDetJson> QuantitDet { get; set; }
                        }

                        public class FinishrbyprodJSon
                        {
                            public List<QuantitDetJson> QuantitDet { get; set; }
                        }
                    }

                    /// <summary>
                    /// Four predicates drop PrevYrConsum, PrevyrManfact, yldFinisProd and
                    /// PercentYld when they are 0. The other quantities are always written. A row
                    /// with only the opening, purchase, sale and closing figures set serializes
                    /// those, the two strings, and AnyShortExces 0.
                    /// </summary>
                    public class QuantitDetJson
                    {
                        public string ItemName { get; set; }
                        public string UnitOfMeasure { get; set; }
                        public long OpeningStock { get; set; }
                        public long PurchaseQty { get; set; }
                        public long PrevYrConsum { get; set; }
                        /// <summary>
                        /// Omits PrevYrConsum when it is 0.
                        /// </summary>
                        public bool ShouldSerializePrevYrConsum()
                        {
                            if (PrevYrConsum == 0)
                                return false;
                            else
                                return true;
                        }
                        public long PrevyrManfact { get; set; }
                        /// <summary>
                        /// Omits PrevyrManfact when it is 0.
                        /// </summary>
                        public bool ShouldSerializePrevyrManfact()
                        {
                            if (PrevyrManfact == 0)
                                return false;
                            else
                                return true;
                        }
                        public long SaleQty { get; set; }
                        public long ClgStock { get; set; }
                        public long yldFinisProd { get; set; }
                        /// <summary>
                        /// The method name matches the lower-case property name yldFinisProd
                        /// exactly, which is what the naming convention needs to pair them.
                        /// </summary>
                        public bool ShouldSerializeyldFinisProd()
                        {
                            if (yldFinisProd == 0)
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// PercentYld is a long, so only whole percentages can be held, and 0 is
                        /// omitted.
                        /// </summary>
                        public long PercentYld { get; set; }
                        public bool ShouldSerializePercentYld()
                        {
                            if (PercentYld == 0)
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// AnyShortExces is stored and not computed from the opening, purchase,
                        /// sale and closing figures.
                        /// </summary>
                        public long AnyShortExces { get; set; }
                    }
                }

                public partial class ScheduleHPJson
                {
                    /// <summary>
                    /// PropertyDetails is omitted when null. PassThroghIncome and
                    /// TotalIncomeChargeableUnHP are always written and are not derived from the
                    /// property rows.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<PropertyDetailsJson> PropertyDetails { get; set; }
                    public long PassThroghIncome { get; set; }
                    public long TotalIncomeChargeableUnHP { get; set; }
                    public partial class PropertyDetailsJson
                    {
                        /// <summary>
                        /// HPSNo is a serial number that is always written; nothing here checks
                        /// that it is unique across rows.
                        /// </summary>
                        public long HPSNo { get; set; }

                        /// <summary>
                        /// The address object is dropped when null.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        public string PropertyOwner { get; set; }
                        /// <summary>
                        /// NullValueHandling.Ignore drops only null, so PropertyOwnerOther = "" is
                        /// written as an empty string. The ShouldSerialize predicates elsewhere,
                        /// which use IsNullOrEmpty, drop both.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public string PropertyOwnerOther { get; set; }
                        public string PropCoOwnedFlg { get; set; }
                        /// <summary>
                        /// AssessePercentShareProp is a double and always written. The co-owner
                        /// share is a float behind a zero-check predicate, so the two percentages
                        /// follow different rules.
                        /// </summary>
                        public double AssessePercentShareProp { get; set; }

                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<CoOwnersJson> CoOwners { get; set; }
                        /// <summary>
                        /// ifLetOut is a string that is always written. TenantDetails and
                        /// Rentdetails are dropped only when null, whatever ifLetOut holds.
                        /// </summary>
                        public string ifLetOut { get; set; }

                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<TenantDetailsJson> TenantDetails { get; set; }

                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public RentdetailsJson Rentdetails { get; set; }
                        /// <summary>
                        /// PinCode and ZipCode follow the same rules as in the address rows of
                        /// BadDebtDtlsJson. The predicate tests == 0 rather than != 0, but the
                        /// outcome is the same.
                        /// </summary>
                        public class AddressDetailWithZipCodeJson
                        {
                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            public long PinCode { get; set; }
                            public bool ShouldSerializePinCode()
                            {
                                if (PinCode == 0)
                                    return false;
                                else
                                    return true;
                            }
                            public string ZipCode { get; set; }
                            public bool ShouldSerializeZipCode()
                            {
                                if (String.IsNullOrEmpty(ZipCode))
                                    return false;
                                else
                                    return true;
                            }
                        }
                        public class CoOwnersJson
                        {
                            /// <summary>
                            /// CoOwnersSNo and NameCoOwner have no predicate, so every co-owner row
                            /// carries them.
                            /// </summary>
                            public long CoOwnersSNo { get; set; }
                            public string NameCoOwner { get; set; }

                            public string PAN_CoOwner { get; set; }
                            /// <summary>
                            /// Omits PAN_CoOwner when null or empty, independently of
                            /// Aadhaar_CoOwner.
                            /// </summary>
                            public bool ShouldSerializePAN_CoOwner()
                            {
                                if (String.IsNullOrEmpty(PAN_CoOwner))
                                    return false;
                                else
                                    return true;
                            }
                            public string Aadhaar_CoOwner { get; set; }
                            /// <summary>
                            /// Omits Aadhaar_CoOwner when null or empty, independently of
                            /// PAN_CoOwner.
                            /// </summary>
                            public bool ShouldSerializeAadhaar_CoOwner()
                            {
                                if (String.IsNullOrEmpty(Aadhaar_CoOwner))
                                    return false;
                                else
                                    return true;
                            }
                            public float PercentShareProperty { get; set; }
                            public bool ShouldSerializePercentShareProperty()
                            {
                                // Compares the float with 0, so 0.0f is omitted and any non-zero
                                // share such as 0.5f is written.
                                if (PercentShareProperty == 0)
                                    return false;
                                else
                                    return true;
                            }
                        }
                        public class TenantDetailsJson
                        {
                            /// <summary>
                            /// TenantSNo and NameofTenant are unconditional. The three identifier
                            /// fields below each have their own null-or-empty predicate, so a
                            /// tenant row can carry any mix of them.
                            /// </summary>
                            public long TenantSNo { get; set; }
                            public string NameofTenant { get; set; }
                            public string PANofTenant { get; set; }
                            /// <summary>
                            /// Omits PANofTenant when null or empty.
                            /// </summary>
                            public bool ShouldSerializePANofTenant()
                            {
                                if (String.IsNullOrEmpty(PANofTenant))
                                    return false;
                                else
                                    return true;
                            }
                            public string AadhaarofTenant { get; set; }
                            /// <summary>
                            /// Omits AadhaarofTenant when null or empty.
                            /// </summary>
                            public bool ShouldSerializeAadhaarofTenant()
                            {
                                if (String.IsNullOrEmpty(AadhaarofTenant))
                                    return false;
                                else
                                    return true;
                            }
                            public string PANTANofTenant { get; set; }
                            /// <summary>
                            /// Omits PANTANofTenant when null or empty, using the same test as the
                            /// other two identifiers.
                            /// </summary>
                            public bool ShouldSerializePANTANofTenant()
                            {
                                if (String.IsNullOrEmpty(PANTANofTenant))
                                    return false;
                                else
                                    return true;
                            }
                        }
                        public partial class RentdetailsJson
                        {
                            /// <summary>
                            /// All eight amounts are always written, and none is derived here. With
                            /// BalanceALV 1000, ThirtyPercentOfBalance stays 0 unless the caller
                            /// sets it to 300; likewise TotalUnrealizedAndTax is not
                            /// RentNotRealized plus LocalTaxes unless assigned so.
                            /// </summary>
                            public long AnnualLetableValue { get; set; }
                            public long RentNotRealized { get; set; }
                            public long LocalTaxes { get; set; }
                            public long TotalUnrealizedAndTax { get; set; }
                            public long BalanceALV { get; set; }
                            public long AnnualOfPropOwned { get; set; }
                            public long ThirtyPercentOfBalance { get; set; }
                            public long IntOnBorwCap { get; set; }
                        }
                    }
                }
            }
        }
    }
}

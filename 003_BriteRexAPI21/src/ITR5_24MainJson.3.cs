/*
 * Declares the Newtonsoft.Json object shapes for the PARTA_PL, PARTA_OI, PARTA_QD, ScheduleHP and
 * CorpScheduleBP sections of the ITR5 structure, nested as partial classes so that the class
 * nesting mirrors the nesting of the JSON objects. Each public property becomes one JSON key named
 * exactly as the property, under the default contract resolver. Nothing here computes, sums or
 * validates a value: totals and derived figures are stored just as the caller sets them. Output is
 * trimmed in two ways. NullValueHandling.Ignore drops null references, and ShouldSerialize
 * methods, which Json.NET looks up by name before writing the matching property, drop zero or
 * empty values.
 */
using Newtonsoft.Json; using System; using System.Collections.Generic;
namespace BriteRex.API21
{
    public partial class ITR5_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PARTA_PLJson
                {
                    #region SerializationSequence1
                    public partial class CreditsToPLJson
                    {
                        public partial class OthIncomeJson
                        {
                            /// <summary>
                            /// One entry of the OtherIncDtls list. Amount is a long, so an entry
                            /// whose amount was never set still serializes as 0 rather than being
                            /// left out.
                            /// </summary>
                            public class OtherIncDtlsJson
                            {
                                public string NatureOfIncome { get; set; }
                                public long Amount { get; set; }
                            }
                            /// <summary>
                            /// A null list drops the OtherIncDtls key entirely. An empty list is
                            /// not null, so it is still written as [].
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                            public long MiscOthIncome { get; set; }
                            /// <summary>
                            /// Stored as given. Nothing here checks it against MiscOthIncome plus
                            /// the Amount values in OtherIncDtls.
                            /// </summary>
                            public long TotOthIncome { get; set; }
                            public long LiabilityWrittenBack { get; set; }
                        }
                    }
                    #endregion

                    /// <summary>
                    /// Also reused through AmtExciseCustomsVATOutstandingJson in PARTA_OIJSon, so
                    /// the same key names appear in both places. No field has a ShouldSerialize
                    /// guard, so all ten are written even when 0.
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
                        /// Not derived from the nine fields above. Any agreement with their sum
                        /// depends on whoever fills the object.
                        /// </summary>
                        public long TotExciseCustomsVAT { get; set; }
                    }
                }
                public partial class PARTA_OIJSon
                {
                    /// <summary>
                    /// The three string fields have no attribute, so under default settings an
                    /// unset string is written as null. The two longs are written as 0.
                    /// </summary>
                    public class MethodOfValClgStkJson
                    {
                        public string ValRawMaterial { get; set; }
                        public string ValFinishedGoods { get; set; }
                        /// <summary>
                        /// A free string. Nothing here restricts the flag to particular values.
                        /// </summary>
                        public string ChngStockValMetFlg { get; set; }
                        public long EffectOnPL { get; set; }
                        public long DecProOrIncLossUs145_A { get; set; }
                    }
                    public string MethodOfAcct { get; set; }
                    public string ChangeInAcctMethFlg { get; set; }
                    public long ProfDeviatDueAcctMeth { get; set; }
                    public long DecProOrIncLossUs145_2 { get; set; }
                    /// <summary>
                    /// When no valuation details are set, the whole MethodOfValClgStk object is
                    /// left out of the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public MethodOfValClgStkJson MethodOfValClgStk { get; set; }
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
                    /// Carries no attribute, so a null value follows the serializer's null
                    /// handling, which by default writes the key with null.
                    /// </summary>
                    public NoCredToPLAmtJson NoCredToPLAmt { get; set; }
                    public class AmtDisallUs36Json
                    {
                        public class NoOfEmployeesEmployedJson
                        {
                            public long DeployedInIndia { get; set; }
                            public long DeployedOutSideIndia { get; set; }
                            /// <summary>
                            /// Stored, not computed. For example, 10 deployed in India and 2
                            /// outside leave Total at 0 unless the caller also sets it to 12.
                            /// </summary>
                            public long Total { get; set; }
                        }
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
                        /// With no NullValueHandling attribute, a null here is written as a null
                        /// key under default settings, not omitted.
                        /// </summary>
                        public NoOfEmployeesEmployedJson NoOfEmployeesEmployed { get; set; }
                    }
                    public AmtDisallUs36Json AmtDisallUs36 { get; set; }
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
                    public AmtDisallUs37Json AmtDisallUs37 { get; set; }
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
                        /// <summary>
                        /// Also declared in AmtDisallUs36Json and AmtDisallUs40AJson. Each is a
                        /// separate property of its own class, so the three values are independent.
                        /// </summary>
                        public long AnyOthDisallowance { get; set; }
                        public long TotAmtDisallUs40 { get; set; }
                        /// <summary>
                        /// Declared after the total and not part of it here. The total field holds
                        /// whatever was assigned.
                        /// </summary>
                        public long AnyAmtOfSec40AllowPrevYr { get; set; }
                    }
                    public AmtDisallUs40Json AmtDisallUs40 { get; set; }

                    public class AmtDisallUs40AJson
                    {
                        public long AmtPaidUs40A2b { get; set; }
                        public long AmtGT20kCash { get; set; }
                        public long ProvPmtGrat { get; set; }
                        public long ContToSetupTrust { get; set; }
                        public long AnyOthDisallowance { get; set; }
                        public long TotAmtDisallUs40A { get; set; }
                    }
                    public AmtDisallUs40AJson AmtDisallUs40A { get; set; }
                    /// <summary>
                    /// Has the same member names as AmtDisall43BJson, nested under the same
                    /// AmtUs43B key, so both produce identical JSON. The nested classes are still
                    /// distinct types, so values have to be copied field by field between them.
                    /// </summary>
                    public class AmtDisallUs43BPyNowAllJson
                    {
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
                            /// <summary>
                            /// The key is written with the lowercase trailing b exactly as the
                            /// property is named.
                            /// </summary>
                            public long TotAmtUs43b { get; set; }
                        }
                        public AmtUs43BNowAllJson AmtUs43B { get; set; }
                    }
                    public AmtDisallUs43BPyNowAllJson AmtDisallUs43BPyNowAll { get; set; }
                    public class AmtDisall43BJson
                    {
                        /// <summary>
                        /// Same shape as AmtUs43BNowAllJson above, but a separate type that cannot
                        /// be assigned to or from it.
                        /// </summary>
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
                        public AmtUs43BJson AmtUs43B { get; set; }
                    }
                    public AmtDisall43BJson AmtDisall43B { get; set; }
                    /// <summary>
                    /// Exists only to add one level of nesting, so the amounts appear under
                    /// AmtExciseCustomsVATOutstanding.ExciseCustomsVAT using the PARTA_PL key
                    /// names.
                    /// </summary>
                    public class AmtExciseCustomsVATOutstandingJson
                    {
                        public PARTA_PLJson.ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                    }
                    public AmtExciseCustomsVATOutstandingJson AmtExciseCustomsVATOutstanding { get; set; }
                    /// <summary>
                    /// A separate key from DeemedProfUs33AB below. It has no ShouldSerialize
                    /// method, so it is always written, including when 0.
                    /// </summary>
                    public long DeemedProfUs33ABs { get; set; }
                    public long DeemedProfUs33AB { get; set; }
                    /// <summary>
                    /// Json.NET calls this before writing DeemedProfUs33AB. The value is dropped
                    /// only when it is exactly 0: 0 is omitted, while 5 or -3 are written. This
                    /// affects writing only; on reading, a missing key simply leaves the property
                    /// at 0.
                    /// </summary>
                    public bool ShouldSerializeDeemedProfUs33AB()
                    {   if (DeemedProfUs33AB == 0) { return false; } else { return true; } }
                    /// <summary>
                    /// Has no guard, so unlike its neighbours it is written even when 0.
                    /// </summary>
                    public long DeemedProfUs33AC { get; set; }
                    
                    public long DeemedProfUs33ABA { get; set; }
                    /// <summary>
                    /// Same rule as above: DeemedProfUs33ABA is left out of the JSON only when it
                    /// equals 0.
                    /// </summary>
                    public bool ShouldSerializeDeemedProfUs33ABA()
                    {   if (DeemedProfUs33ABA == 0) { return false; } else { return true; } }
                    public long ProfTaxAmtUs41 { get; set; }
                    public long PriorAmtIncCrDrPL { get; set; }
                    public long AmountOfExpDisAllwUs14A { get; set; }
                    public string ScheduleTPSAFlg { get; set; }
                }
                public partial class PARTA_QDJson
                {
                    /// <summary>
                    /// One item shape shared by the TradingConcern list and both ManfactrConcern
                    /// lists. Four fields are guarded and drop out at 0: PrevYrConsum,
                    /// PrevyrManfact, yldFinisProd and PercentYld. OpeningStock, PurchaseQty,
                    /// SaleQty, ClgStock and AnyShortExces are always written.
                    /// </summary>
                    public class QuantitDetJson
                    {
                        public string ItemName { get; set; }
                        public string UnitOfMeasure { get; set; }
                        public long OpeningStock { get; set; }
                        public long PurchaseQty { get; set; }
                        public long PrevYrConsum { get; set; }
                        /// <summary>
                        /// Json.NET ties this method to PrevYrConsum by its name, so renaming
                        /// either side breaks the link and the value is then always written.
                        /// </summary>
                        public bool ShouldSerializePrevYrConsum() { if (PrevYrConsum == 0) { return false; } else { return true; } }
                        public long PrevyrManfact { get; set; }
                        public bool ShouldSerializePrevyrManfact() { if (PrevyrManfact == 0) { return false; } else { return true; } }
                        public long SaleQty { get; set; }
                        public long ClgStock { get; set; }
                        /// <summary>
                        /// The guard method below has to repeat the property's lowercase first
                        /// letter exactly, as ShouldSerializeyldFinisProd does, for Json.NET to
                        /// match it.
                        /// </summary>
                        public long yldFinisProd { get; set; }
                        public bool ShouldSerializeyldFinisProd() { if (yldFinisProd == 0) { return false; } else { return true; } }
                        /// <summary>
                        /// A long, so it can hold only whole numbers. A value of 0 is omitted by
                        /// the guard below.
                        /// </summary>
                        public long PercentYld { get; set; }
                        public bool ShouldSerializePercentYld() { if (PercentYld == 0) { return false; } else { return true; } }
                        public long AnyShortExces { get; set; }
                    }
                    public class TradingconcernJSon
                    {
                        /// <summary>
                        /// No attribute, so a null list is written as null under default settings,
                        /// while an empty list is written as [].
                        /// </summary>
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                    /// <summary>
                    /// Omitted when null, and ManfactrConcern below behaves the same way. Setting
                    /// only one of the two writes only that one.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TradingconcernJSon TradingConcern { get; set; }
                    public class ManfactrconcernJSon
                    {
                        public class RawmaterialJSon
                        {
                            public List<QuantitDetJson> QuantitDet { get; set; }
                        }
                        /// <summary>
                        /// RawMaterial and FinishrByProd carry no attribute, so an unset one
                        /// appears as null inside ManfactrConcern.
                        /// </summary>
                        public RawmaterialJSon RawMaterial { get; set; }
                        public class FinishrbyprodJSon
                        {
                            public List<QuantitDetJson> QuantitDet { get; set; }
                        }
                        public FinishrbyprodJSon FinishrByProd { get; set; }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ManfactrconcernJSon ManfactrConcern { get; set; }
                }
                public partial class ScheduleHPJson
                {
                    /// <summary>
                    /// One element of the PropertyDetails list. Its address, co-owners, tenants and
                    /// rent blocks are each optional and left out when null.
                    /// </summary>
                    public class PropertyDetailsJson
                    {
                        public class AddressDetailWithZipCodeJson
                        {
                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            /// <summary>
                            /// Held as a long, so any leading zero cannot be kept. A value of 0 is
                            /// omitted by the guard below.
                            /// </summary>
                            public long PinCode { get; set; }
                            public bool ShouldSerializePinCode() { if (PinCode == 0) { return false; } else { return true; } }
                            public string ZipCode { get; set; }
                            /// <summary>
                            /// Drops ZipCode when it is null or an empty string. This is broader
                            /// than NullValueHandling.Ignore, which would drop only null.
                            /// </summary>
                            public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) { return false; } else { return true; } }
                        }
                        public class CoOwnersJson
                        {
                            /// <summary>
                            /// CoOwnersSNo and NameCoOwner are always written. The PAN, Aadhaar and
                            /// share fields below each drop out when empty or 0.
                            /// </summary>
                            public long CoOwnersSNo { get; set; }
                            public string NameCoOwner { get; set; }
                            public string PAN_CoOwner { get; set; }
                            /// <summary>
                            /// An empty string is treated the same as null, so a blank PAN_CoOwner
                            /// produces no key at all.
                            /// </summary>
                            public bool ShouldSerializePAN_CoOwner()
                            {   if (string.IsNullOrEmpty(PAN_CoOwner)) { return false; } else { return true; } }
                            public string Aadhaar_CoOwner { get; set; }
                            public bool ShouldSerializeAadhaar_CoOwner()
                            {   if (string.IsNullOrEmpty(Aadhaar_CoOwner)) { return false; } else { return true; } }
                            /// <summary>
                            /// A float compared for exact equality with 0: 0f is omitted, while
                            /// 0.01f is written. A share such as 33.33 is stored only to float
                            /// precision.
                            /// </summary>
                            public float PercentShareProperty { get; set; }
                            public bool ShouldSerializePercentShareProperty() { if (PercentShareProperty == 0) { return false; } else { return true; } }
                        }

                        /// <summary>
                        /// NameofTenant and TenantSNo are always written. Each of the three
                        /// identifier strings is omitted when null or empty.
                        /// </summary>
                        public class TenantDetailsJson
                        {
                            public long TenantSNo { get; set; }
                            public string NameofTenant { get; set; }
                            public string PANofTenant { get; set; }
                            public bool ShouldSerializePANofTenant()
                            {   if (string.IsNullOrEmpty(PANofTenant)) { return false; } else { return true; } }
                            public string AadhaarofTenant { get; set; }
                            public bool ShouldSerializeAadhaarofTenant()
                            {   if (string.IsNullOrEmpty(AadhaarofTenant)) { return false; } else { return true; } }
                            public string PANTANofTenant { get; set; }
                            public bool ShouldSerializePANTANofTenant()
                            {   if (string.IsNullOrEmpty(PANTANofTenant)) { return false; } else { return true; } }
                        }
                        /// <summary>
                        /// Every figure is stored as given, and nothing here derives BalanceALV,
                        /// TotalDeduct or IncomeOfHP from the others. Only
                        /// ArrearsUnrealizedRentRcvd is dropped at 0; the rest are written as 0.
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
                            public bool ShouldSerializeArrearsUnrealizedRentRcvd() { if (ArrearsUnrealizedRentRcvd == 0) { return false; } else { return true; } }
                            public long IncomeOfHP { get; set; }
                        }

                        public long HPSNo { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        public string PropertyOwner { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public string PropertyOwnerOther { get; set; }
                        public string PropCoOwnedFlg { get; set; }
                        /// <summary>
                        /// A double with no guard, so it is always written, even as 0. The co-owner
                        /// share above is a float instead.
                        /// </summary>
                        public double AssessePercentShareProp { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CoOwnersJson> CoOwners { get; set; }
                        /// <summary>
                        /// The key keeps the lowercase first letter exactly as the property is
                        /// named.
                        /// </summary>
                        public string ifLetOut { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TenantDetailsJson> TenantDetails { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public RentdetailsJson Rentdetails { get; set; }
                    }
                    /// <summary>
                    /// A null list leaves PropertyDetails out. The two totals below are always
                    /// written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PropertyDetailsJson> PropertyDetails { get; set; }
                    public long PassThroghIncome { get; set; }
                    /// <summary>
                    /// Stored as given, not summed from the IncomeOfHP values in PropertyDetails.
                    /// </summary>
                    public long TotalIncomeChargeableUnHP { get; set; }
                }
            }
            public partial class ITR5Json
            {
                public partial class CorpScheduleBPJson
                {
                    public partial class BusinessIncOthThanSpecJson
                    {
                        /// <summary>
                        /// Holds the figures of BusinessIncOthThanSpec as plain stored longs, with
                        /// nothing computed between them. Of its object-valued properties only
                        /// ExpDebToPLOthHeadDtls is dropped when null; the others are written as
                        /// null under default settings.
                        /// </summary>
                        public long ProfBfrTaxPL { get; set; }
                        public long NetPLFromSpecBus { get; set; }
                        public long NetProfLossSpecifiedBus { get; set; }

                        /// <summary>
                        /// Named by its full nested path, which resolves to SchBpHeadsIncTypeJson
                        /// inside CorpScheduleBPJson. This is the same type the shorter names
                        /// elsewhere in the class refer to.
                        /// </summary>
                        public ITR5_24MainJson.ITRJson.ITR5Json.CorpScheduleBPJson.SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                        public long PLUs44sChapXIIGOthrUs115B { get; set; }
                        public ProfitLossInclRefrdSecJson ProfitLossInclRefrdSec { get; set; }
                        public long TotalProfitFrmActCvrd { get; set; }
                        public ProfitFrmActCvrdJson ProfitFrmActCvrd { get; set; }

                        public IncCredPLJSon IncCredPL { get; set; }
                        public long BalancePLOthThanSpecBus { get; set; }
                        /// <summary>
                        /// Omitted when null, unlike IncRecCredPLOthHeadDtls above, which has no
                        /// attribute and is written as null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadDtls { get; set; }
                        public long ExpDebToPLExemptInc { get; set; }
                        public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                        public long TotExpDebPL { get; set; }
                        public long AdjustedPLOthThanSpecBus { get; set; }
                        public long DepreciationDebPLCosAct { get; set; }
                        public DepreciationAllowITAct32Json DepreciationAllowITAct32 { get; set; }
                        public long AdjustPLAfterDeprOthSpecInc { get; set; }
                        /// <summary>
                        /// These five amounts are independent of the TotAmtDisallUs36,
                        /// TotAmtDisallUs37, TotAmtDisallUs40, TotAmtDisallUs40A and TotAmtUs43b
                        /// fields in PARTA_OIJSon. Any match between them depends on whoever fills
                        /// both.
                        /// </summary>
                        public long AmtDebPLDisallowUs36 { get; set; }
                        public long AmtDebPLDisallowUs37 { get; set; }
                        public long AmtDebPLDisallowUs40 { get; set; }
                        public long AmtDebPLDisallowUs40A { get; set; }
                        public long AmtDebPLDisallowUs43B { get; set; }

                        public long InterestDisAllowUs23SMEAct { get; set; }
                        public long DeemIncUs41 { get; set; }
                        public long DeemIncUs3380HHD80IA { get; set; }
                        public long DeemIncUs32AC { get; set; }
                        public long DeemIncUs32AD { get; set; }
                        /// <summary>
                        /// Has no ShouldSerialize guard here, so it is written as 0 when unset,
                        /// unlike DeemedProfUs33AB in PARTA_OIJSon.
                        /// </summary>
                        public long DeemIncUs33AB { get; set; }
                        public long DeemIncUs33ABA { get; set; }
                        public long DeemIncUs35ABA { get; set; }
                        public long DeemIncUs35ABB { get; set; }
                        public long DeemIncUs35AC { get; set; }
                        public long DeemIncUs40A3A { get; set; }

                        public long DeemIncUs33AC { get; set; }
                        public long DeemIncUs72A { get; set; }
                        public long DeemIncUs80HHD { get; set; }
                        public long DeemIncUs80IA { get; set; }
                        public long DeemIncUs43CA { get; set; }
                        public long OthItemDisallowUs28To44DB { get; set; }
                        public long AnyOthIncNotInclInExpDisallowPL { get; set; }
                        public long SalaryExpDisallowPL { get; set; }
                        public long BonusExpDisallowPL { get; set; }
                        public long CommissionExpDisallowPL { get; set; }
                        public long InterestExpDisallowPL { get; set; }
                        public long OthersExpDisallowPL { get; set; }

                        public long IncProfDecLossAccICDSAdj { get; set; }
                        /// <summary>
                        /// A stored total. It is not recomputed from the additions listed above it.
                        /// </summary>
                        public long TotAfterAddToPLDeprOthSpecInc { get; set; }
                        public long DeductUs32_1_iii { get; set; }
                        public long DebPLUs35ExcessAmt { get; set; }
                        public long AmtDisallUs40NowAllow { get; set; }
                        public long AmtDisallUs43BNowAllow { get; set; }
                        public long AnyOthAmtAllDeduct { get; set; }
                        public long DecProfIncLossAccICDSAdj { get; set; }
                        /// <summary>
                        /// Likewise stored as given, not summed from the deduction fields before
                        /// it.
                        /// </summary>
                        public long TotDeductionAmts { get; set; }
                        public long PLAftAdjDedBusOthThanSpec { get; set; }
                        public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }
                        public long NetPLAftAdjBusOthThanSpec { get; set; }
                        public long NetPLBusOthThanSpec7A7B7C { get; set; }
                        public long ChrgblIncUndrRule7 { get; set; }
                        public long DeemedChrgblIncUndrRule7A { get; set; }
                        public long DeemedChrgblIncUndrRule7B1 { get; set; }
                        public long DeemedChrgblIncUndrRule7B1A { get; set; }
                        public long DeemedChrgblIncUndrRule8 { get; set; }
                        public long IncomeOtherThanRule { get; set; }
                        public long BalIncDeemedFrmAgri { get; set; }
                    }

                    public partial class IncSpecifiedBusinessJson
                    {
                        /// <summary>
                        /// Six stored figures for IncSpecifiedBusiness. None has a guard or
                        /// attribute, so all six are written, zeros included.
                        /// </summary>
                        public long NetPLFrmSpecifiedBus { get; set; }
                        public long AddSec28to44DB { get; set; }
                        public long DedSec28to44DBOTDedSec35AD { get; set; }
                        public long ProfitLossSpecifiedBusiness { get; set; }
                        public long DedSec35AD { get; set; }
                        public long ProfitLossSpecifiedBusFinal { get; set; }
                    }

                    public partial class BusSetoffCurrYrJson
                    {
                        /// <summary>
                        /// One shape used for both SpeculativeInc and SpecifiedInc, so the two
                        /// objects carry the same three keys.
                        /// </summary>
                        public class BusLossCurrYearSetoffTypeJson
                        {
                            public long IncOfCurYrUnderThatHead { get; set; }
                            public long BusLossSetoff { get; set; }
                            public long IncOfCurYrAfterSetOff { get; set; }
                        }
                        public long LossSetOffOnBusLoss { get; set; }
                        public BusLossCurrYearSetoffTypeJson SpeculativeInc { get; set; }
                        public BusLossCurrYearSetoffTypeJson SpecifiedInc { get; set; }
                        public long TotLossSetOffOnBus { get; set; }
                        public long LossRemainSetOffOnBus { get; set; }
                    }
                    /// <summary>
                    /// None of these four object properties carries an attribute, so an unset one
                    /// is written as a null key under default settings.
                    /// </summary>
                    public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }
                    public SpecBusinessIncJson SpecBusinessInc { get; set; }
                    public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }
                    /// <summary>
                    /// A plain long, written even when 0.
                    /// </summary>
                    public long IncChrgUnHdProftGain { get; set; }
                    public BusSetoffCurrYrJson BusSetoffCurrYr { get; set; }
                }
            }
        }
    }
}

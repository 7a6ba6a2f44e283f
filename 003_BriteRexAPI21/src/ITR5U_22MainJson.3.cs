/*
 * Nested classes that Newtonsoft.Json writes to and reads from JSON. They cover the PARTA_OIJSon
 * disallowance amounts, quantity details, ScheduleHPJson, CorpScheduleBPJson and the
 * plant-machinery rate blocks. The types hold only auto-properties plus serialization hints, so
 * each total field keeps whatever the caller stores and nothing here checks it against its parts.
 * JsonProperty with NullValueHandling.Ignore drops a property whose value is null.
 * ShouldSerialize-named methods, which Json.NET pairs with a property by name, drop a property
 * whose value is zero or an empty string. Neither hint applies when reading, so an absent property
 * deserializes to null or 0.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5U_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {

                public partial class PARTA_OIJSon
                {
                    public partial class AmtDisallUs36Json
                    {
                        /// <summary>
                        /// Each amount in this class is a long, so only whole values fit. None has
                        /// a ShouldSerialize method, so an unset amount stays 0 and is still
                        /// written as 0.
                        /// </summary>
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
                        /// TotAmtDisallUs36 is a plain auto-property that is not summed from the
                        /// fields above, so the caller must fill it and keep it consistent with
                        /// them.
                        /// </summary>
                        public long TotAmtDisallUs36 { get; set; }

                        /// <summary>
                        /// No JsonProperty rule is set here, so whether a null
                        /// NoOfEmployeesEmployed is written depends on the serializer settings in
                        /// use, not on this class.
                        /// </summary>
                        public NoOfEmployeesEmployedJson NoOfEmployeesEmployed { get; set; }

                        /// <summary>
                        /// Reached only through the NoOfEmployeesEmployed property of
                        /// AmtDisallUs36Json.
                        /// </summary>
                        public class NoOfEmployeesEmployedJson
                        {
                            public long DeployedInIndia { get; set; }
                            public long DeployedOutSideIndia { get; set; }
                            /// <summary>
                            /// Total is stored, not computed: with DeployedInIndia 40 and
                            /// DeployedOutSideIndia 10 it stays 0 until the caller sets 50.
                            /// </summary>
                            public long Total { get; set; }
                        }
                    }

                    /// <summary>
                    /// A flat set of long amounts with TotAmtDisallUs37 as a caller-filled total;
                    /// an all-zero instance still writes every field as 0.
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
                        /// <summary>
                        /// Not derived from CapitalNatureExp through OthAmtNotAllowUs37; it keeps
                        /// whatever was assigned.
                        /// </summary>
                        public long TotAmtDisallUs37 { get; set; }
                    }

                    /// <summary>
                    /// Follows the same pattern as the other disallowance classes: separate long
                    /// amounts plus a total that nothing here adds up.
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
                        /// <summary>
                        /// AnyAmtOfSec40AllowPrevYr comes after TotAmtDisallUs40 and is a separate
                        /// stored value, not folded into the total by this class.
                        /// </summary>
                        public long AnyAmtOfSec40AllowPrevYr { get; set; }
                    }

                    /// <summary>
                    /// Five long amounts and TotAmtDisallUs40A, all written even when 0.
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
                    /// Wraps one AmtUs43B object whose nested type has the same property names as
                    /// AmtDisall43BJson.AmtUs43BJson. The two types are still distinct, so a value
                    /// of one cannot be assigned to the other without copying field by field.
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
                            public long SumPayaleLoanBrToFinComp { get; set; }
                            public long IntPayaleToFISchBank { get; set; }
                            public long LeaveEncashPayable { get; set; }
                            public long RailwayAsstsPyble { get; set; }
                            /// <summary>
                            /// Stored as given, like every total in this file.
                            /// </summary>
                            public long TotAmtUs43b { get; set; }
                        }
                    }
                    /// <summary>
                    /// Same shape as AmtDisallUs43BPyNowAllJson but with its own nested
                    /// AmtUs43BJson type.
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
                            /// <summary>
                            /// The caller must set TotAmtUs43b; with TaxDutyCesAmt 100 and
                            /// EmpBonusComm 50 and nothing else, it stays 0 unless 150 is assigned.
                            /// </summary>
                            public long TotAmtUs43b { get; set; }
                        }
                    }
                    /// <summary>
                    /// Holds a single ExciseCustomsVAT value with no null rule of its own.
                    /// </summary>
                    public class AmtExciseCustomsVATOutstandingJson
                    {
                        public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                    }
                }

                /// <summary>
                /// Either concern may be left null and is then absent from the JSON, so a caller
                /// can fill only the one that applies.
                /// </summary>
                public class PARTA_QDJson
                {

                    /// <summary>
                    /// With Ignore, a null TradingConcern produces no key at all rather than a JSON
                    /// null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TradingconcernJSon TradingConcern { get; set; }
                    /// <summary>
                    /// The same rule applies here, so a null ManfactrConcern writes no key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ManfactrconcernJSon ManfactrConcern { get; set; }

                    public class TradingconcernJSon
                    {

                        /// <summary>
                        /// QuantitDet has no null rule: an empty list is written as an empty array,
                        /// while a null list follows the serializer settings.
                        /// </summary>
                        public List<QuantitDetJson> QuantitDet { get; set; }

                    }

                    public class ManfactrconcernJSon
                    {

                        /// <summary>
                        /// RawMaterial and FinishrByProd carry no null rule, unlike the two concern
                        /// properties of PARTA_QDJson.
                        /// </summary>
                        public RawmaterialJSon RawMaterial { get; set; }
                        public FinishrbyprodJSon FinishrByProd { get; set; }

                        /// <summary>
                        /// Wraps the same QuantitDetJson list type used by TradingconcernJSon, so
                        /// one row shape serves trading, raw-material and finished-product rows.
                        /// </summary>
                        public class RawmaterialJSon
                        {
                            public List<QuantitDetJson> QuantitDet { get; set; }
                        }

                        /// <summary>
                        /// Uses the same row type as RawmaterialJSon; the two wrappers differ only
                        /// in which property of ManfactrconcernJSon holds them.
                        /// </summary>
                        public class FinishrbyprodJSon
                        {
                            public List<QuantitDetJson> QuantitDet { get; set; }
                        }

                    }

                    /// <summary>
                    /// Row type shared by all three QuantitDet lists. PrevYrConsum, PrevyrManfact,
                    /// yldFinisProd and PercentYld are left out of the JSON when 0, while the other
                    /// amounts are always written.
                    /// </summary>
                    public class QuantitDetJson
                    {
                        public string ItemName { get; set; }
                        public string UnitOfMeasure { get; set; }
                        /// <summary>
                        /// OpeningStock, PurchaseQty, SaleQty and ClgStock are independent stored
                        /// values; ClgStock is not computed from the others.
                        /// </summary>
                        public long OpeningStock { get; set; }
                        public long PurchaseQty { get; set; }
                        /// <summary>
                        /// Json.NET pairs a method named ShouldSerialize plus a property name with
                        /// that property, so PrevYrConsum 0 is omitted while -3 or 7 is written.
                        /// Reading JSON without the key leaves the property at 0, so a zero
                        /// survives a round trip.
                        /// </summary>
                        public bool ShouldSerializePrevYrConsum() { if (PrevYrConsum == 0) return false; else return true; }
                        public long PrevYrConsum { get; set; }
                        /// <summary>
                        /// Applies the same rule to PrevyrManfact: only a non-zero value is
                        /// written.
                        /// </summary>
                        public bool ShouldSerializePrevyrManfact() { if (PrevyrManfact == 0) return false; else return true; }
                        public long PrevyrManfact { get; set; }
                        public long SaleQty { get; set; }
                        public long ClgStock { get; set; }
                        /// <summary>
                        /// The method name is matched to the property name as spelled, including
                        /// the lower-case first letter of yldFinisProd.
                        /// </summary>
                        public bool ShouldSerializeyldFinisProd() { if (yldFinisProd == 0) return false; else return true; }
                        public long yldFinisProd { get; set; }
                        /// <summary>
                        /// PercentYld is a long, so a yield such as 92.5 cannot be held; a value of
                        /// 0 is omitted.
                        /// </summary>
                        public bool ShouldSerializePercentYld() { if (PercentYld == 0) return false; else return true; }
                        public long PercentYld { get; set; }
                        /// <summary>
                        /// AnyShortExces has no ShouldSerialize method, so it is written even when
                        /// 0.
                        /// </summary>
                        public long AnyShortExces { get; set; }

                    }

                }

                /// <summary>
                /// Holds a list of property entries plus two long totals of its own.
                /// </summary>
                public class ScheduleHPJson
                {
                    /// <summary>
                    /// A null list is dropped, but an empty list is written as an empty array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PropertyDetailsJson> PropertyDetails { get; set; }

                    /// <summary>
                    /// One entry per property. Its optional nested objects and lists are dropped
                    /// when null, and its identifiers are dropped when null or empty.
                    /// </summary>
                    public class PropertyDetailsJson
                    {
                        public long HPSNo { get; set; }
                        /// <summary>
                        /// A null address writes no key; a present address still applies its own
                        /// PinCode and ZipCode rules.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }

                        public string PropertyOwner { get; set; }
                        /// <summary>
                        /// Ignore drops only null, so an empty PropertyOwnerOther is still written
                        /// as "", unlike the IsNullOrEmpty rules used below.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public string PropertyOwnerOther { get; set; }
                        public string PropCoOwnedFlg { get; set; }
                        /// <summary>
                        /// This is a double with no rule, so 0 is written; CoOwnersJson uses a
                        /// float for its share and drops 0.
                        /// </summary>
                        public double AssessePercentShareProp { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CoOwnersJson> CoOwners { get; set; }
                        public string ifLetOut { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TenantDetailsJson> TenantDetails { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public RentdetailsJson Rentdetails { get; set; }

                        /// <summary>
                        /// PinCode and ZipCode are both optional: PinCode is dropped at 0, and
                        /// ZipCode is dropped when null or empty. An address that fills only one of
                        /// them therefore writes only that one.
                        /// </summary>
                        public class AddressDetailWithZipCodeJson
                        {
                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            /// <summary>
                            /// A PinCode of 0 means unset and is never written.
                            /// </summary>
                            public bool ShouldSerializePinCode() { if (PinCode == 0) return false; else return true; }
                            public long PinCode { get; set; }
                            /// <summary>
                            /// Both null and "" count as absent here.
                            /// </summary>
                            public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                            public string ZipCode { get; set; }
                        }

                        /// <summary>
                        /// Co-owner row in which the identifiers and the share are written only
                        /// when they hold a value.
                        /// </summary>
                        public class CoOwnersJson
                        {
                            public long CoOwnersSNo { get; set; }
                            public string NameCoOwner { get; set; }
                            /// <summary>
                            /// IsNullOrEmpty means a blank PAN_CoOwner never appears as an empty
                            /// string in the output.
                            /// </summary>
                            public bool ShouldSerializePAN_CoOwner() { if (string.IsNullOrEmpty(PAN_CoOwner)) return false; else return true; }
                            public string PAN_CoOwner { get; set; }
                            public bool ShouldSerializeAadhaar_CoOwner() { if (string.IsNullOrEmpty(Aadhaar_CoOwner)) return false; else return true; }
                            public string Aadhaar_CoOwner { get; set; }
                            /// <summary>
                            /// The float is compared with 0, so only an exact zero is dropped; 0.5
                            /// or 0.001 is written.
                            /// </summary>
                            public bool ShouldSerializePercentShareProperty() { if (PercentShareProperty == 0) return false; else return true; }
                            public float PercentShareProperty { get; set; }
                        }

                        /// <summary>
                        /// Tenant row: each of the three identifiers is written only when it is
                        /// non-empty.
                        /// </summary>
                        public class TenantDetailsJson
                        {
                            public long TenantSNo { get; set; }
                            public string NameofTenant { get; set; }
                            public bool ShouldSerializePANofTenant() { if (string.IsNullOrEmpty(PANofTenant)) return false; else return true; }
                            public string PANofTenant { get; set; }
                            public bool ShouldSerializeAadhaarofTenant() { if (string.IsNullOrEmpty(AadhaarofTenant)) return false; else return true; }
                            public string AadhaarofTenant { get; set; }
                            public bool ShouldSerializePANTANofTenant() { if (string.IsNullOrEmpty(PANTANofTenant)) return false; else return true; }
                            public string PANTANofTenant { get; set; }
                        }

                        /// <summary>
                        /// Rent figures are stored as given. BalanceALV, ThirtyPercentOfBalance,
                        /// TotalDeduct and IncomeOfHP are not derived here from the other fields.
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
                            /// <summary>
                            /// ArrearsUnrealizedRentRcvd is the only property of this class that is
                            /// dropped at 0.
                            /// </summary>
                            public bool ShouldSerializeArrearsUnrealizedRentRcvd() { if (ArrearsUnrealizedRentRcvd == 0) return false; else return true; }
                            public long ArrearsUnrealizedRentRcvd { get; set; }
                            public long IncomeOfHP { get; set; }

                        }
                    }

                    /// <summary>
                    /// These two totals belong to ScheduleHPJson itself, not to
                    /// PropertyDetailsJson, even though they follow its nested types.
                    /// </summary>
                    public long PassThroghIncome { get; set; }
                    public long TotalIncomeChargeableUnHP { get; set; }
                }


                /// <summary>
                /// Groups the business-income blocks with the final IncChrgUnHdProftGain amount and
                /// the current-year set-off block.
                /// </summary>
                public class CorpScheduleBPJson
                {
                    public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }
                    public SpecBusinessIncJson SpecBusinessInc { get; set; }
                    public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }
                    /// <summary>
                    /// Stored, not summed from the three blocks above.
                    /// </summary>
                    public long IncChrgUnHdProftGain { get; set; }

                    public BusSetoffCurrYrJson BusSetoffCurrYr { get; set; }
                    public class BusSetoffCurrYrJson
                    {
                        public long LossSetOffOnBusLoss { get; set; }
                        /// <summary>
                        /// SpeculativeInc and SpecifiedInc share BusLossCurrYearSetoffTypeJson, so
                        /// both carry the same three amounts.
                        /// </summary>
                        public BusLossCurrYearSetoffTypeJson SpeculativeInc { get; set; }
                        public BusLossCurrYearSetoffTypeJson SpecifiedInc { get; set; }
                        public long TotLossSetOffOnBus { get; set; }
                        /// <summary>
                        /// TotLossSetOffOnBus and LossRemainSetOffOnBus are both caller-filled;
                        /// nothing keeps them consistent with LossSetOffOnBusLoss.
                        /// </summary>
                        public long LossRemainSetOffOnBus { get; set; }


                        /// <summary>
                        /// IncOfCurYrAfterSetOff is stored rather than computed from
                        /// IncOfCurYrUnderThatHead minus BusLossSetoff.
                        /// </summary>
                        public class BusLossCurrYearSetoffTypeJson
                        {
                            public long IncOfCurYrUnderThatHead { get; set; }
                            public long BusLossSetoff { get; set; }
                            public long IncOfCurYrAfterSetOff { get; set; }
                        }
                    }
                    /// <summary>
                    /// The largest block. All of its long fields are written even when 0, and
                    /// ExpDebToPLOthHeadDtls is the only member dropped when null.
                    /// </summary>
                    public class BusinessIncOthThanSpecJson
                    {
                        public long ProfBfrTaxPL { get; set; }
                        public long NetPLFromSpecBus { get; set; }
                        public long NetProfLossSpecifiedBus { get; set; }
                        /// <summary>
                        /// IncRecCredPLOthHeadDtls uses SchBpHeadsIncTypeJson, which has Dividend
                        /// and OtherThanDividend. ExpDebToPLOthHeadDtls uses
                        /// SchBpHeadsIncTypeExpenseJson, which lacks those two.
                        /// </summary>
                        public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                        public long PLUs44sChapXIIGOthrUs115B { get; set; }
                        public ProfitLossInclRefrdSecJson ProfitLossInclRefrdSec { get; set; }
                        public long TotalProfitFrmActCvrd { get; set; }
                        /// <summary>
                        /// ProfitFrmActCvrd, IncCredPL, DepreciationAllowITAct32 and
                        /// DeemedProfitBusUs have no null rule, so serializer settings decide how a
                        /// null is written.
                        /// </summary>
                        public ProfitFrmActCvrdJson ProfitFrmActCvrd { get; set; }
                        public IncCredPLJson IncCredPL { get; set; }




                        public long BalancePLOthThanSpecBus { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadDtls { get; set; }
                        public long ExpDebToPLExemptInc { get; set; }
                        public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                        /// <summary>
                        /// Like every subtotal in this class, TotExpDebPL is an assigned value and
                        /// does not track the fields before it.
                        /// </summary>
                        public long TotExpDebPL { get; set; }
                        public long AdjustedPLOthThanSpecBus { get; set; }

                        public long DepreciationDebPLCosAct { get; set; }
                        public DepreciationAllowITAct32Json DepreciationAllowITAct32 { get; set; }
                        public long AdjustPLAfterDeprOthSpecInc { get; set; }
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
                        /// Not computed from the additions above it.
                        /// </summary>
                        public long TotAfterAddToPLDeprOthSpecInc { get; set; }
                        public long DeductUs32_1_iii { get; set; }
                        public long DebPLUs35ExcessAmt { get; set; }
                        public long AmtDisallUs40NowAllow { get; set; }
                        public long AmtDisallUs43BNowAllow { get; set; }
                        public long AnyOthAmtAllDeduct { get; set; }
                        public long DecProfIncLossAccICDSAdj { get; set; }
                        /// <summary>
                        /// Not computed from the deductions above it.
                        /// </summary>
                        public long TotDeductionAmts { get; set; }
                        public long PLAftAdjDedBusOthThanSpec { get; set; }
                        public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }
                        /// <summary>
                        /// The caller fills NetPLAftAdjBusOthThanSpec; it is not derived from
                        /// PLAftAdjDedBusOthThanSpec and DeemedProfitBusUs.
                        /// </summary>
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

                    /// <summary>
                    /// Specified-business amounts stored one by one, plus an optional list of
                    /// sub-section details.
                    /// </summary>
                    public class IncSpecifiedBusinessJson
                    {
                        public long NetPLFrmSpecifiedBus { get; set; }

                        public long AddSec28to44DB { get; set; }

                        public long DedSec28to44DBOTDedSec35AD { get; set; }

                        public long ProfitLossSpecifiedBusiness { get; set; }

                        public long DedSec35AD { get; set; }
                        /// <summary>
                        /// ProfitLossSpecifiedBusFinal is stored as given and not computed from
                        /// ProfitLossSpecifiedBusiness and DedSec35AD.
                        /// </summary>
                        public long ProfitLossSpecifiedBusFinal { get; set; }
                        /// <summary>
                        /// A null list is dropped, while an empty list is written as an empty
                        /// array.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }

                        /// <summary>
                        /// Each entry holds one string and has no rule, so a null DedUs35ADSubSec5
                        /// follows the serializer settings.
                        /// </summary>
                        public class DedUs35ADSubSec5DtlsJson
                        {
                            public string DedUs35ADSubSec5 { get; set; }
                        }

                    }

                    /// <summary>
                    /// Four long amounts; AdjustedPLFrmSpecuBus is stored, not computed from the
                    /// other three.
                    /// </summary>
                    public class SpecBusinessIncJson
                    {
                        public long NetPLFrmSpecBus { get; set; }
                        public long AdditionUs28to44DB { get; set; }
                        public long DeductUs28to44DB { get; set; }
                        public long AdjustedPLFrmSpecuBus { get; set; }
                    }

                    /// <summary>
                    /// One long per named section plus TotDeemedProfitBusUs, which the caller keeps
                    /// in step.
                    /// </summary>
                    public class DeemedProfitBusUsJson
                    {
                        public long Section44AD { get; set; }
                        public long Section44ADA { get; set; }
                        public long Section44AE { get; set; }
                        public long Section44B { get; set; }
                        public long Section44BB { get; set; }
                        public long Section44BBA { get; set; }
                        public long Section44DA { get; set; }
                        public long FirstSchTActOther { get; set; }
                        public long TotDeemedProfitBusUs { get; set; }
                    }
                    /// <summary>
                    /// TotDeprAllowITAct is an assigned value alongside the two depreciation
                    /// amounts.
                    /// </summary>
                    public class DepreciationAllowITAct32Json
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }

                        public long TotDeprAllowITAct { get; set; }
                    }
                    /// <summary>
                    /// Income split used by IncRecCredPLOthHeadDtls; each field is written even
                    /// when 0.
                    /// </summary>
                    public class SchBpHeadsIncTypeJson
                    {

                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long Dividend { get; set; }
                        public long OtherThanDividend { get; set; }
                        public long UnderSec115BBF { get; set; }
                        public long UnderSec115BBG { get; set; }
                    }

                    /// <summary>
                    /// Expense counterpart without Dividend and OtherThanDividend.
                    /// </summary>
                    public class SchBpHeadsIncTypeExpenseJson
                    {

                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long UnderSec115BBF { get; set; }
                        public long UnderSec115BBG { get; set; }
                    }
                    /// <summary>
                    /// Five long amounts, one per rule property, with no total of their own.
                    /// </summary>
                    public class ProfitFrmActCvrdJson
                    {

                        public long ProfitFrmActCvrdUndrRule7 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7A { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1A { get; set; }
                        public long ProfitFrmActCvrdUndrRule8 { get; set; }
                    }
                    /// <summary>
                    /// Eight long amounts, all written even when 0.
                    /// </summary>
                    public class ProfitLossInclRefrdSecJson
                    {
                        public long ProfitLossUs44AD { get; set; }
                        public long ProfitLossUs44ADA { get; set; }

                        public long ProfitLossUs44AE { get; set; }

                        public long ProfitLossUs44B { get; set; }

                        public long ProfitLossUs44BB { get; set; }

                        public long ProfitLossUs44BBA { get; set; }

                        public long ProfitLossUs44DA { get; set; }
                        public long FirstSchITActOthr115B { get; set; }
                    }
                    /// <summary>
                    /// Exempt-income amounts with an optional list of named revenue entries.
                    /// </summary>
                    public class IncCredPLJson
                    {

                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        /// <summary>
                        /// Dropped when null; the list does not feed OthExempInc or TotExempInc,
                        /// which are stored separately.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherExmptIncDtlsJson> OtherExmptIncDtls { get; set; }
                        public long OthExempInc { get; set; }
                        public long TotExempInc { get; set; }

                        /// <summary>
                        /// Pairs a revenue name with its whole-number amount.
                        /// </summary>
                        public class OtherExmptIncDtlsJson
                        {
                            public string OperatingRevenueName { get; set; }
                            public long OperatingRevenueAmt { get; set; }
                        }


                    }

                }

                public partial class ScheduleDPMJson
                {
                    /// <summary>
                    /// No null rule here, so a null PlantMachinery follows the serializer settings.
                    /// </summary>
                    public PlantMachineryJSon PlantMachinery { get; set; }

                    public partial class PlantMachineryJSon
                    {
                        /// <summary>
                        /// Rate15, Rate30 and Rate40 share RateDtlsJSon, while Rate45 uses the
                        /// distinct type Rate45DtlsJSon.
                        /// </summary>
                        public RateDtlsJSon Rate15 { get; set; }

                        public RateDtlsJSon Rate30 { get; set; }
                        public RateDtlsJSon Rate40 { get; set; }
                        public Rate45DtlsJSon Rate45 { get; set; }

                        public partial class RateDtlsJSon
                        {
                            /// <summary>
                            /// The only member of RateDtlsJSon and holds a
                            /// DepreciationDetailDPMJson.
                            /// </summary>
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        }
                    }
                }
            }
        }
    }
}

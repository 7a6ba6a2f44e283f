/*
 * Defines nested data-shape classes that Newtonsoft.Json writes to JSON and reads back. They cover
 * stock valuation effects, several groups of disallowed amounts, quantity details of goods, house
 * property details and a business income schedule. The classes hold only properties and small
 * ShouldSerialize checks, and each JSON key is the C# property name, so the class nesting and the
 * property names fix the layout of the document. Output is trimmed in two ways: properties marked
 * NullValueHandling.Ignore are left out when null, and ShouldSerialize methods drop a value that
 * is zero or an empty string. On reading, any key that is absent leaves its property at the
 * default, 0 or null.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5U_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PARTA_OIJSon
                {
                    public partial class MethodOfValClgStkJson
                    {
                        /// <summary>
                        /// Whole-number amounts held as long. Because no ShouldSerialize method
                        /// covers them, a zero is still written as 0, and a JSON document without
                        /// the key reads back as 0.
                        /// </summary>
                        public long EffectOnPL { get; set; }
                        public long DecProOrIncLossUs145_A { get; set; }
                    }
                    /// <summary>
                    /// Holds five component amounts and a total. Nothing here computes
                    /// TotNoCredToPLAmt or checks it against the components, so the code that fills
                    /// the object must keep them consistent before serializing.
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
                    /// A flat set of amounts ending in a stored total, plus one nested
                    /// employee-count object. Every long is written even when it is zero, so the
                    /// JSON always carries the full set of keys.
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
                        /// <summary>
                        /// TotAmtDisallUs36 is a plain stored value. A mismatch with the lines
                        /// above passes through serialization unchanged.
                        /// </summary>
                        public long TotAmtDisallUs36 { get; set; }
                        /// <summary>
                        /// There is no NullValueHandling attribute here, so if this is left null it
                        /// is written as "NoOfEmployeesEmployed": null under default serializer
                        /// settings, not omitted.
                        /// </summary>
                        public NoOfEmployeesEmployedJson NoOfEmployeesEmployed { get; set; }
                        /// <summary>
                        /// Nested inside AmtDisallUs36Json, so other code names it
                        /// AmtDisallUs36Json.NoOfEmployeesEmployedJson. Total is stored, not
                        /// derived: setting DeployedInIndia = 3 and DeployedOutSideIndia = 2 leaves
                        /// Total at 0 until it is assigned 5.
                        /// </summary>
                        public class NoOfEmployeesEmployedJson
                        {
                            public long DeployedInIndia { get; set; }
                            public long DeployedOutSideIndia { get; set; }
                            public long Total { get; set; }
                        }
                    }
                    /// <summary>
                    /// Amounts plus a stored total in TotAmtDisallUs37. As elsewhere in this file,
                    /// the total is not recomputed from the other properties.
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
                    /// AnyAmtOfSec40AllowPrevYr is an ordinary property like the rest. Its position
                    /// after the total has no effect on any computation, because this class
                    /// performs none.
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
                    /// Five amounts and a stored total. Each is written even at zero.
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
                    /// Has the same property set as AmtDisall43BJson below but its own nested type.
                    /// Both produce the same JSON shape, yet an AmtUs43BNowAllJson cannot be
                    /// assigned where an AmtUs43BJson is expected, so moving data between them
                    /// means copying property by property.
                    /// </summary>
                    public class AmtDisallUs43BPyNowAllJson
                    {
                        /// <summary>
                        /// There is no null handling attribute, so a null here is written as a JSON
                        /// null by default, not dropped.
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
                            public long TotAmtUs43b { get; set; }
                        }
                    }
                    public class AmtDisall43BJson
                    {
                        /// <summary>
                        /// The property name matches the one in AmtDisallUs43BPyNowAllJson, so both
                        /// wrappers emit the key AmtUs43B.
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
                            public long TotAmtUs43b { get; set; }
                        }
                    }
                    /// <summary>
                    /// Wraps one value of type ExciseCustomsVATJson, which only adds one level of
                    /// nesting under the key ExciseCustomsVAT.
                    /// </summary>
                    public class AmtExciseCustomsVATOutstandingJson
                    {
                        public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                    }
                }
                /// <summary>
                /// Quantity details for two kinds of concern. Each kind sits behind a property that
                /// is dropped when null, so a filled object can carry either kind, both, or
                /// neither.
                /// </summary>
                public class PARTA_QDJson
                {
                    /// <summary>
                    /// Ignore removes the TradingConcern key from the output when it is null. On
                    /// reading, an explicit JSON null is skipped and the property keeps whatever
                    /// value it already had.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TradingconcernJSon TradingConcern { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ManfactrconcernJSon ManfactrConcern { get; set; }
                    public class TradingconcernJSon
                    {
                        /// <summary>
                        /// The list itself has no null attribute. A TradingconcernJSon with a null
                        /// list writes "QuantitDet": null by default, while an empty list writes
                        /// [].
                        /// </summary>
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                    public class ManfactrconcernJSon
                    {
                        /// <summary>
                        /// RawMaterial and FinishrByProd carry no Ignore attribute, so a
                        /// manufacturing object with only one of them filled still writes the other
                        /// as null.
                        /// </summary>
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
                    /// One row shape is shared by trading lines, raw material lines and finished or
                    /// by-product lines. Four fields are optional through the ShouldSerialize
                    /// methods below. Fields without such a method, such as OpeningStock,
                    /// PurchaseQty, SaleQty and ClgStock, are always written, zero included.
                    /// </summary>
                    public class QuantitDetJson
                    {
                        public string ItemName { get; set; }
                        public string UnitOfMeasure { get; set; }
                        public long OpeningStock { get; set; }
                        public long PurchaseQty { get; set; }
                        public long PrevYrConsum { get; set; }
                        /// <summary>
                        /// Before writing a property, Newtonsoft looks for a public bool method
                        /// named ShouldSerialize followed by the exact property name, and it drops
                        /// the key when that method returns false. For example, PrevYrConsum = 0
                        /// gives no key, while PrevYrConsum = 5 gives "PrevYrConsum": 5.
                        /// </summary>
                        public bool ShouldSerializePrevYrConsum()
                        {
                            if (PrevYrConsum == 0) { return false; } else { return true; }
                        }
                        /// <summary>
                        /// The pairing with ShouldSerializePrevyrManfact depends only on the name.
                        /// Renaming the property alone silently breaks the link, and the value
                        /// would then be written even at zero.
                        /// </summary>
                        public long PrevyrManfact { get; set; }
                        public bool ShouldSerializePrevyrManfact()
                        {
                            if (PrevyrManfact == 0) { return false; } else { return true; }
                        }
                        public long SaleQty { get; set; }
                        public long ClgStock { get; set; }
                        public long yldFinisProd { get; set; }
                        /// <summary>
                        /// The lower-case method suffix matches the property yldFinisProd exactly,
                        /// which the name lookup needs. The JSON key is also written in lower case.
                        /// </summary>
                        public bool ShouldSerializeyldFinisProd()
                        {
                            if (yldFinisProd == 0) { return false; } else { return true; }
                        }
                        /// <summary>
                        /// PercentYld is declared long, so it holds whole numbers only. A real
                        /// yield of 0 is omitted exactly like an unset one, so a reader of the JSON
                        /// cannot tell the two apart.
                        /// </summary>
                        public long PercentYld { get; set; }
                        public bool ShouldSerializePercentYld()
                        {
                            if (PercentYld == 0) { return false; } else { return true; }
                        }
                        /// <summary>
                        /// AnyShortExces has no ShouldSerialize method and is always written, even
                        /// when it is 0.
                        /// </summary>
                        public long AnyShortExces { get; set; }
                    }
                }
                /// <summary>
                /// House property schedule: a list of property entries followed by two amounts that
                /// are always written. A null list drops the PropertyDetails key entirely.
                /// </summary>
                public class ScheduleHPJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PropertyDetailsJson> PropertyDetails { get; set; }
                    public long PassThroghIncome { get; set; }
                    public long TotalIncomeChargeableUnHP { get; set; }
                    public class PropertyDetailsJson
                    {
                        /// <summary>
                        /// HPSNo is a stored number. Nothing here keeps it unique or in sequence
                        /// across the list.
                        /// </summary>
                        public long HPSNo { get; set; }
                        /// <summary>
                        /// The address object is omitted when null, and inside it the postal fields
                        /// are further trimmed by their own ShouldSerialize checks.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        public string PropertyOwner { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public string PropertyOwnerOther { get; set; }
                        /// <summary>
                        /// PropCoOwnedFlg is a free string, and no code links it to CoOwners. The
                        /// flag and the list must be kept in agreement by the code that fills them.
                        /// </summary>
                        public string PropCoOwnedFlg { get; set; }
                        /// <summary>
                        /// This share is a double and is always written, so 50 is emitted as 50.0.
                        /// The co-owner share in CoOwnersJson differs: it is a float and is omitted
                        /// at zero.
                        /// </summary>
                        public double AssessePercentShareProp { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CoOwnersJson> CoOwners { get; set; }
                        /// <summary>
                        /// The lower-case property name becomes the lower-case JSON key ifLetOut.
                        /// </summary>
                        public string ifLetOut { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TenantDetailsJson> TenantDetails { get; set; }
                        /// <summary>
                        /// Rentdetails is omitted when null, so an entry can carry tenant and rent
                        /// data or leave both keys out.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public RentdetailsJson Rentdetails { get; set; }
                        public class AddressDetailWithZipCodeJson
                        {
                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }
                            /// <summary>
                            /// PinCode and ZipCode are each optional on output. An address with
                            /// PinCode = 110 and ZipCode = null writes only PinCode; with PinCode =
                            /// 0 and ZipCode = "", both keys are gone.
                            /// </summary>
                            public long PinCode { get; set; }
                            public bool ShouldSerializePinCode() {
                                if (PinCode == 0) { return false; } else { return true; }
                            }
                            public string ZipCode { get; set; }
                            public bool ShouldSerializeZipCode()
                            {
                                // IsNullOrEmpty means a ZipCode made of spaces is still written.
                                // Only null and "" are dropped.
                                if (String.IsNullOrEmpty(ZipCode)) { return false; } else { return true; }
                            }
                        }
                        /// <summary>
                        /// A co-owner row whose two identifiers and share are each optional in the
                        /// output, while CoOwnersSNo and NameCoOwner are always written.
                        /// </summary>
                        public class CoOwnersJson
                        {
                            public long CoOwnersSNo { get; set; }
                            public string NameCoOwner { get; set; }
                            public string PAN_CoOwner { get; set; }
                            /// <summary>
                            /// With both PAN_CoOwner and Aadhaar_CoOwner null or empty, the row is
                            /// written with neither identifier key.
                            /// </summary>
                            public bool ShouldSerializePAN_CoOwner()
                            {
                                if (String.IsNullOrEmpty(PAN_CoOwner)) { return false; } else { return true; }
                            }
                            public string Aadhaar_CoOwner { get; set; }
                            public bool ShouldSerializeAadhaar_CoOwner()
                            {
                                if (String.IsNullOrEmpty(Aadhaar_CoOwner)) { return false; } else { return true; }
                            }
                            /// <summary>
                            /// The float is compared with == 0, so only an exact zero (including
                            /// negative zero) is dropped. A small value such as 0.01f is still
                            /// written.
                            /// </summary>
                            public float PercentShareProperty { get; set; }
                            public bool ShouldSerializePercentShareProperty()
                            {
                                if (PercentShareProperty == 0) { return false; } else { return true; }
                            }

                        }
                        /// <summary>
                        /// A tenant row with three optional identifier strings. Each one is dropped
                        /// on its own when null or empty, and TenantSNo and NameofTenant are always
                        /// written.
                        /// </summary>
                        public class TenantDetailsJson
                        {
                            public long TenantSNo { get; set; }
                            public string NameofTenant { get; set; }
                            public string PANofTenant { get; set; }
                            public bool ShouldSerializePANofTenant()
                            {
                                if (String.IsNullOrEmpty(PANofTenant)) { return false; } else { return true; }
                            }
                            public string AadhaarofTenant { get; set; }
                            public bool ShouldSerializeAadhaarofTenant()
                            {
                                if (String.IsNullOrEmpty(AadhaarofTenant)) { return false; } else { return true; }
                            }
                            public string PANTANofTenant { get; set; }
                            public bool ShouldSerializePANTANofTenant()
                            {
                                if (String.IsNullOrEmpty(PANTANofTenant)) { return false; } else { return true; }
                            }

                        }
                        /// <summary>
                        /// A chain of rent amounts. BalanceALV, ThirtyPercentOfBalance, TotalDeduct
                        /// and IncomeOfHP are stored as given, not computed here, so their relation
                        /// to the other fields depends on the code that fills them.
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
                            /// This is the only optional field in the class. It is dropped at 0 by
                            /// the method below, while every other amount here is written even at
                            /// 0.
                            /// </summary>
                            public long ArrearsUnrealizedRentRcvd {
                                get;
                                set;
                            }
                            public bool ShouldSerializeArrearsUnrealizedRentRcvd() {
                                if (ArrearsUnrealizedRentRcvd == 0)
                                { return false; }
                                else
                                {
                                    return true;
                                }
                            }
                            /// <summary>
                            /// IncomeOfHP is always written, including 0.
                            /// </summary>
                            public long IncomeOfHP { get; set; }
                        }
                    }
                }
                public partial class CorpScheduleBPJson
                {
                    /// <summary>
                    /// None of the nested objects in this class has a null attribute, so any that
                    /// is left null appears as a JSON null under default settings.
                    /// </summary>
                    public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }
                    public SpecBusinessIncJson SpecBusinessInc { get; set; }
                    public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }
                    public long IncChrgUnHdProftGain { get; set; }
                    public BusSetoffCurrYrJson BusSetoffCurrYr { get; set; }
                    /// <summary>
                    /// Set-off figures with one shared row type used twice. SpeculativeInc and
                    /// SpecifiedInc serialize to the same three keys under different parent keys.
                    /// </summary>
                    public class BusSetoffCurrYrJson
                    {
                        /// <summary>
                        /// Nested inside BusSetoffCurrYrJson, so other code names it
                        /// BusSetoffCurrYrJson.BusLossCurrYearSetoffTypeJson.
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
                    /// A long, flat list of amounts, where only ExpDebToPLOthHeadDtls is dropped
                    /// when null. Every long is written even at zero, and no total in the class is
                    /// computed from the others.
                    /// </summary>
                    public class BusinessIncOthThanSpecJson
                    {
                        public long ProfBfrTaxPL { get; set; }
                        public long NetPLFromSpecBus { get; set; }
                        public long NetProfLossSpecifiedBus { get; set; }
                        /// <summary>
                        /// This uses SchBpHeadsIncTypeJson, which has Dividend and
                        /// OtherThanDividend keys. The expense counterpart below uses a type
                        /// without those two, so the income and expense objects do not share a
                        /// shape.
                        /// </summary>
                        public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                        public long PLUs44sChapXIIGOthrUs115B { get; set; }
                        public ProfitLossInclRefrdSecJson ProfitLossInclRefrdSec { get; set; }
                        public long TotalProfitFrmActCvrd { get; set; }
                        public ProfitFrmActCvrdJson ProfitFrmActCvrd { get; set; }
                        public IncCredPLJson IncCredPL { get; set; }
                        public long BalancePLOthThanSpecBus { get; set; }
                        /// <summary>
                        /// Only this nested object in the class is omitted when null. The other
                        /// nested objects, such as ProfitLossInclRefrdSec and IncCredPL, are
                        /// written as null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadDtls { get; set; }
                        public long ExpDebToPLExemptInc { get; set; }
                        public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                        public long TotExpDebPL { get; set; }
                        public long AdjustedPLOthThanSpecBus { get; set; }
                        public long DepreciationDebPLCosAct { get; set; }
                        /// <summary>
                        /// Holds two depreciation amounts and a stored total. The total is not
                        /// derived from them.
                        /// </summary>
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
                        public long TotAfterAddToPLDeprOthSpecInc { get; set; }
                        public long DeductUs32_1_iii { get; set; }
                        public long DebPLUs35ExcessAmt { get; set; }
                        public long AmtDisallUs40NowAllow { get; set; }
                        public long AmtDisallUs43BNowAllow { get; set; }
                        public long AnyOthAmtAllDeduct { get; set; }
                        public long DecProfIncLossAccICDSAdj { get; set; }
                        public long TotDeductionAmts { get; set; }
                        public long PLAftAdjDedBusOthThanSpec { get; set; }
                        /// <summary>
                        /// This is a nested object, unlike the neighbouring plain amounts. If it is
                        /// left null it serializes as null.
                        /// </summary>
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
                    /// <summary>
                    /// Amounts for a separate business stream plus an optional list of one-string
                    /// entries. The list key is dropped when the list is null.
                    /// </summary>
                    public class IncSpecifiedBusinessJson
                    {
                        public long NetPLFrmSpecifiedBus { get; set; }
                        public long AddSec28to44DB { get; set; }
                        public long DedSec28to44DBOTDedSec35AD { get; set; }
                        public long ProfitLossSpecifiedBusiness { get; set; }
                        public long DedSec35AD { get; set; }
                        public long ProfitLossSpecifiedBusFinal { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }
                        /// <summary>
                        /// Each list entry wraps one string. A list with one entry serializes as
                        /// [{"DedUs35ADSubSec5":"x"}], not as a plain array of strings.
                        /// </summary>
                        public class DedUs35ADSubSec5DtlsJson
                        {
                            public string DedUs35ADSubSec5 { get; set; }
                        }
                    }
                    /// <summary>
                    /// Four amounts, all always written. The adjusted figure is stored, not
                    /// computed from the other three.
                    /// </summary>
                    public class SpecBusinessIncJson
                    {
                        public long NetPLFrmSpecBus { get; set; }
                        public long AdditionUs28to44DB { get; set; }
                        public long DeductUs28to44DB { get; set; }
                        public long AdjustedPLFrmSpecuBus { get; set; }
                    }
                    /// <summary>
                    /// Section amounts plus a stored total. FirstSchTActOther here and
                    /// FirstSchITActOthr115B in ProfitLossInclRefrdSecJson are different keys, so
                    /// mapping between the two classes has to be done by hand.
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
                    public class DepreciationAllowITAct32Json
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }
                        public long TotDeprAllowITAct { get; set; }
                    }
                    /// <summary>
                    /// The income-side row type. It has two more keys, Dividend and
                    /// OtherThanDividend, than the expense-side type below.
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
                        public long UnderSec115BBH { get; set; }
                    }
                    /// <summary>
                    /// The expense-side row type. Because it lacks the dividend keys, JSON read
                    /// into it skips any Dividend key present in the input.
                    /// </summary>
                    public class SchBpHeadsIncTypeExpenseJson
                    {
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long UnderSec115BBF { get; set; }
                        public long UnderSec115BBG { get; set; }
                        public long UnderSec115BBH { get; set; }
                    }
                    /// <summary>
                    /// Five amounts, each always written. Their sum is held separately in
                    /// TotalProfitFrmActCvrd on the parent, which nothing here keeps in step.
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
                    /// Parallel in layout to DeemedProfitBusUsJson but without a total property.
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
                    public partial class IncCredPLJson
                    {
                        /// <summary>
                        /// Share amounts and exemption totals are always written. TotExempInc is
                        /// stored, not summed from the list or from OthExempInc.
                        /// </summary>
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        /// <summary>
                        /// The detail list is omitted when null. On reading, an explicit null
                        /// leaves the current value in place.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherExmptIncDtlsJson> OtherExmptIncDtls { get; set; }
                        public long OthExempInc { get; set; }
                        public long TotExempInc { get; set; }
                    }
                }
            }
        }
    }
}

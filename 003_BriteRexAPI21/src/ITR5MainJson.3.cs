/*
 * Defines plain data classes that Json.NET turns into nested JSON objects. They cover quantity
 * rows with conditional output, a house-property schedule with property, co-owner, tenant and rent
 * details, a business-income schedule with set-off and deemed-profit breakdowns, and two
 * depreciation schedules grouped by asset type and rate. The class nesting mirrors the JSON
 * nesting, and each property name is written unchanged as its JSON key, so renaming a property
 * changes the output. No member computes or validates anything; callers fill every figure. Output
 * is trimmed two ways: ShouldSerialize methods, which Json.NET finds by naming convention, drop
 * zero or empty values, and JsonProperty attributes drop null references.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            /// <summary>
            /// ITR5Json Json
            /// </summary>
            public partial class ITR5Json
            {
                public partial class PARTA_QDJson
                {
                    public partial class QuantitDetJson
                    {
                        /// <summary>
                        /// Json.NET finds this method by the name ShouldSerialize plus the property
                        /// name and calls it before writing PrevYrConsum. Returning false leaves
                        /// the key out entirely, so a zero consumption never appears in the JSON
                        /// instead of being written as 0.
                        /// </summary>
                        public bool ShouldSerializePrevYrConsum()
                        {
                            // Only exactly zero is suppressed; negative values pass and are
                            // written.
                            if (PrevYrConsum != 0)
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// Must keep its exact spelling, including the lower-case y, because
                        /// ShouldSerializePrevyrManfact below is linked to it only by name.
                        /// Renaming one without the other makes the check silently stop applying,
                        /// and zero is written again.
                        /// </summary>
                        public long PrevyrManfact { get; set; }

                        public bool ShouldSerializePrevyrManfact()
                        {
                            if (PrevyrManfact != 0)
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// SaleQty and ClgStock have no ShouldSerialize method, so they are always
                        /// written, as 0 when unset.
                        /// </summary>
                        public long SaleQty { get; set; }

                        public long ClgStock { get; set; }

                        /// <summary>
                        /// The lower-case first letter becomes the JSON key as-is, and the method
                        /// below relies on that same spelling.
                        /// </summary>
                        public long yldFinisProd { get; set; }

                        public bool ShouldSerializeyldFinisProd()
                        {
                            if (yldFinisProd != 0)
                                return true;
                            else
                                return false;
                        }

                        public double PercentYld { get; set; }

                        /// <summary>
                        /// Compares a double with zero, so 0.0 and -0.0 are both treated as zero
                        /// and omitted. NaN is unequal to everything, so it passes this check and
                        /// reaches the writer. Any non-zero fraction such as 0.01 is written.
                        /// </summary>
                        public bool ShouldSerializePercentYld()
                        {
                            if (PercentYld != 0)
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// Has no ShouldSerialize method, so it is always present, including zero
                        /// and negative values.
                        /// </summary>
                        public long AnyShortExces { get; set; }
                    }
                }

                /// <summary>
                /// Holds the list of properties plus two totals. The totals are plain stored values
                /// and are not derived from PropertyDetails here, so a caller that changes the list
                /// must update them itself.
                /// </summary>
                public class ScheduleHPJson
                {
                    /// <summary>
                    /// Ignore applies only to null: a null list drops the key, but an empty list is
                    /// still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PropertyDetailsJson> PropertyDetails { get; set; }
                    /// <summary>
                    /// The spelling PassThroghIncome is the JSON key itself, so changing the
                    /// spelling would change the output.
                    /// </summary>
                    public long PassThroghIncome { get; set; }
                    public long TotalIncomeChargeableUnHP { get; set; }



                    /// <summary>
                    /// Describes one property. HPSNo is a plain number the caller assigns, and no
                    /// uniqueness or ordering is enforced here.
                    /// </summary>
                    public class PropertyDetailsJson
                    {
                        public long HPSNo { get; set; }
                        /// <summary>
                        /// Omitted when null. PropertyOwner and PropCoOwnedFlg below carry no
                        /// attribute, so they follow the serializer's own null setting instead.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                        public string PropertyOwner { get; set; }
                        /// <summary>
                        /// Dropped when null, but an empty string is still written as "". The
                        /// attribute tests only for null, unlike the IsNullOrEmpty checks used for
                        /// the PAN and Aadhaar fields below.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public string PropertyOwnerOther { get; set; }
                        public string PropCoOwnedFlg { get; set; }
                        /// <summary>
                        /// Always written, including 0, because it has no ShouldSerialize method.
                        /// </summary>
                        public double AssessePercentShareProp { get; set; }
                        /// <summary>
                        /// CoOwners, TenantDetails and Rentdetails are each omitted independently
                        /// when null. Nothing here ties their presence to PropCoOwnedFlg or
                        /// ifLetOut, so the caller must keep them consistent.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CoOwnersJson> CoOwners { get; set; }
                        public string ifLetOut { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TenantDetailsJson> TenantDetails { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public RentdetailsJson Rentdetails { get; set; }

                        /// <summary>
                        /// Carries both a numeric PinCode and a string ZipCode, and each is dropped
                        /// when unset, so an address normally shows only one of them. If a caller
                        /// sets both, both are written.
                        /// </summary>
                        public class AddressDetailWithZipCodeJson
                        {
                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public string CountryCode { get; set; }

                            public long PinCode { get; set; }

                            /// <summary>
                            /// A zero PinCode is treated as absent. Since a long defaults to 0, an
                            /// address created without a pin produces no PinCode key.
                            /// </summary>
                            public bool ShouldSerializePinCode()
                            {
                                if (this.PinCode == 0)
                                    return false;
                                else
                                    return true;
                            }

                            public string ZipCode { get; set; }

                            /// <summary>
                            /// Returns false for both null and "", so an empty string never reaches
                            /// the output. A string of spaces is not empty and is written.
                            /// </summary>
                            public bool ShouldSerializeZipCode()
                            {
                                if (string.IsNullOrEmpty(this.ZipCode))
                                    return false;
                                else
                                    return true;
                            }

                        }

                        /// <summary>
                        /// Describes one co-owner. PAN, Aadhaar and share are each optional and
                        /// omitted when empty or zero, while the serial number and name are always
                        /// written.
                        /// </summary>
                        public class CoOwnersJson
                        {
                            public long CoOwnersSNo { get; set; }
                            public string NameCoOwner { get; set; }
                            public string PAN_CoOwner { get; set; }

                            public bool ShouldSerializePAN_CoOwner()
                            {
                                if (string.IsNullOrEmpty(this.PAN_CoOwner))
                                    return false;
                                else
                                    return true;
                            }


                            /// <summary>
                            /// Both identifiers may be left out at once; nothing here requires
                            /// either PAN_CoOwner or Aadhaar_CoOwner to be set.
                            /// </summary>
                            public string Aadhaar_CoOwner { get; set; }

                            public bool ShouldSerializeAadhaar_CoOwner()
                            {
                                if (string.IsNullOrEmpty(this.Aadhaar_CoOwner))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// Stored as a float, whereas AssessePercentShareProp in the parent is
                            /// a double, so a value such as 33.33 is held with less precision here.
                            /// </summary>
                            public float PercentShareProperty { get; set; }

                            /// <summary>
                            /// Only exactly 0 omits the key; any other value, including a negative
                            /// one, is written.
                            /// </summary>
                            public bool ShouldSerializePercentShareProperty()
                            {
                                if (this.PercentShareProperty == 0)
                                    return false;
                                else
                                    return true;
                            }
                        }

                        /// <summary>
                        /// Describes one tenant with three optional identifiers. Each is checked
                        /// separately by IsNullOrEmpty, so any combination of them may appear.
                        /// </summary>
                        public class TenantDetailsJson
                        {

                            public long TenantSNo { get; set; }
                            public string NameofTenant { get; set; }
                            public string PANofTenant { get; set; }

                            public bool ShouldSerializePANofTenant()
                            {
                                if (string.IsNullOrEmpty(this.PANofTenant))
                                    return false;
                                else
                                    return true;
                            }
                            public string AadhaarofTenant { get; set; }

                            public bool ShouldSerializeAadhaarofTenant()
                            {
                                if (string.IsNullOrEmpty(this.AadhaarofTenant))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// PANTANofTenant has its own check, independent of PANofTenant, so
                            /// setting both writes both keys.
                            /// </summary>
                            public string PANTANofTenant { get; set; }

                            public bool ShouldSerializePANTANofTenant()
                            {
                                if (string.IsNullOrEmpty(this.PANTANofTenant))
                                    return false;
                                else
                                    return true;
                            }
                        }

                        /// <summary>
                        /// Holds the rent computation for one let-out property. Every figure is
                        /// stored as given, and the relations between them (deductions, balances,
                        /// final income) are neither calculated nor checked here.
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
                            /// The only member of this class with a ShouldSerialize method. Zero
                            /// arrears are left out, while every other rent figure is written even
                            /// when 0.
                            /// </summary>
                            public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                            {
                                if (this.ArrearsUnrealizedRentRcvd != 0)
                                    return true;
                                else
                                    return false;
                            }
                            public long IncomeOfHP { get; set; }
                        }
                    }
                }

                /// <summary>
                /// None of the four child objects here carries a null-handling attribute, so an
                /// unset child follows the serializer's global null setting instead of always being
                /// dropped.
                /// </summary>
                public class CorpScheduleBPJson
                {
                    public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }
                    public SpecBusinessIncJson SpecBusinessInc { get; set; }
                    public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }
                    /// <summary>
                    /// A single stored total, not summed from the child objects here.
                    /// </summary>
                    public long IncChrgUnHdProftGain { get; set; }
                    public BusSetoffCurrYrJson BusSetoffCurrYr { get; set; }



                    /// <summary>
                    /// Groups an overall set-off amount, two entries of the same three-figure shape
                    /// and two stored totals; none of these values is computed here.
                    /// </summary>
                    public class BusSetoffCurrYrJson
                    {
                        public long LossSetOffOnBusLoss { get; set; }
                        public BusLossCurrYearSetoffTypeJson SpeculativeInc { get; set; }
                        public BusLossCurrYearSetoffTypeJson SpecifiedInc { get; set; }
                        public long TotLossSetOffOnBus { get; set; }
                        public long LossRemainSetOffOnBus { get; set; }


                        /// <summary>
                        /// Shared by SpeculativeInc and SpecifiedInc. IncOfCurYrAfterSetOff is
                        /// stored as given, not computed from the other two fields.
                        /// </summary>
                        public class BusLossCurrYearSetoffTypeJson
                        {
                            public long IncOfCurYrUnderThatHead { get; set; }
                            public long BusLossSetoff { get; set; }
                            public long IncOfCurYrAfterSetOff { get; set; }
                        }
                    }

                    /// <summary>
                    /// A long chain of stored figures in which every total and adjusted amount is
                    /// supplied by the caller. No property reads another, so changing one line item
                    /// does not update any total.
                    /// </summary>
                    public class BusinessIncOthThanSpecJson
                    {
                        public long ProfBfrTaxPL { get; set; }
                        public long NetPLFromSpecBus { get; set; }
                        public long NetProfLossSpecifiedBus { get; set; }
                        /// <summary>
                        /// Has the same SchBpHeadsIncTypeJson shape as ExpDebToPLOthHeadDtls below
                        /// but lacks the null-ignore attribute, so only the expense breakdown is
                        /// dropped when null.
                        /// </summary>
                        public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                        public long PLUs44sChapXIIGOthrUs115B { get; set; }
                        public ProfitLossInclRefrdSecJson ProfitLossInclRefrdSec { get; set; }
                        public long TotalProfitFrmActCvrd { get; set; }
                        public ProfitFrmActCvrdJson ProfitFrmActCvrd { get; set; }
                        public IncCredPLJson IncCredPL { get; set; }
                        public long BalancePLOthThanSpecBus { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchBpHeadsIncTypeJson ExpDebToPLOthHeadDtls { get; set; }
                        public long ExpDebToPLExemptInc { get; set; }
                        public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                        public long TotExpDebPL { get; set; }
                        public long AdjustedPLOthThanSpecBus { get; set; }
                        public long DepreciationDebPLCosAct { get; set; }
                        /// <summary>
                        /// No attribute on this property suppresses a null, so an unset value
                        /// follows the serializer's setting.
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
                        /// <summary>
                        /// Underscores are part of the JSON key, so DeductUs32_1_iii and similar
                        /// names must be kept character for character.
                        /// </summary>
                        public long DeductUs32_1_iii { get; set; }
                        public long DeductUs32AD { get; set; }
                        public long DebPLUs35ExcessAmt { get; set; }
                        public long AmtDisallUs40NowAllow { get; set; }
                        public long AmtDisallUs43BNowAllow { get; set; }
                        public long AnyOthAmtAllDeduct { get; set; }
                        public long DecProfIncLossAccICDSAdj { get; set; }
                        public long TotDeductionAmts { get; set; }
                        public long PLAftAdjDedBusOthThanSpec { get; set; }
                        /// <summary>
                        /// Its own total, TotDeemedProfitBusUs, is stored rather than summed from
                        /// the section amounts.
                        /// </summary>
                        public DeemedProfitBusUsJson DeemedProfitBusUs { get; set; }
                        public long NetPLAftAdjBusOthThanSpec { get; set; }
                        public long NetPLBusOthThanSpec7A7B7C { get; set; }


                        /// <summary>
                        /// These rule-wise amounts are separate stored fields and are not derived
                        /// from ProfitFrmActCvrd.
                        /// </summary>
                        public long ChrgblIncUndrRule7 { get; set; }
                        public long DeemedChrgblIncUndrRule7A { get; set; }
                        public long DeemedChrgblIncUndrRule7B1 { get; set; }
                        public long DeemedChrgblIncUndrRule7B1A { get; set; }
                        public long DeemedChrgblIncUndrRule8 { get; set; }
                        public long IncomeOtherThanRule { get; set; }
                        public long BalIncDeemedFrmAgri { get; set; }

                    }

                    /// <summary>
                    /// Each step of this computation is a stored value, and the list below is the
                    /// only member with null suppression.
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
                        /// Wraps a single string per entry, so each list element is written as an
                        /// object with one key instead of as a bare string.
                        /// </summary>
                        public class DedUs35ADSubSec5DtlsJson
                        {
                            public string DedUs35ADSubSec5 { get; set; }
                        }
                    }

                    public class SpecBusinessIncJson
                    {
                        public long NetPLFrmSpecBus { get; set; }
                        public long AdditionUs28to44DB { get; set; }
                        public long DeductUs28to44DB { get; set; }
                        public long AdjustedPLFrmSpecuBus { get; set; }
                    }

                    /// <summary>
                    /// Every section amount is always written, including zeros, because this class
                    /// has no ShouldSerialize methods.
                    /// </summary>
                    public class DeemedProfitBusUsJson
                    {
                        public long Section44AD { get; set; }
                        public long Section44ADA { get; set; }
                        public long Section44AE { get; set; }
                        public long Section44B { get; set; }
                        public long Section44BB { get; set; }
                        public long Section44BBA { get; set; }
                        public long Section44D { get; set; }
                        public long Section44DA { get; set; }
                        public long Section44DB { get; set; }
                        public long FirstSchTActOther { get; set; }
                        public long TotDeemedProfitBusUs { get; set; }
                    }

                    /// <summary>
                    /// Holds two depreciation amounts and a stored total that is not recomputed
                    /// from them.
                    /// </summary>
                    public class DepreciationAllowITAct32Json
                    {
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }
                        public long TotDeprAllowITAct { get; set; }
                    }



                    /// <summary>
                    /// Reused for both the income and the expense breakdowns in
                    /// BusinessIncOthThanSpecJson, so a field added here appears in both JSON
                    /// objects.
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
                    /// These fields parallel the ChrgblIncUndrRule properties of
                    /// BusinessIncOthThanSpecJson but are independent stored values.
                    /// </summary>
                    public class ProfitFrmActCvrdJson
                    {
                        public long ProfitFrmActCvrdUndrRule7 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7A { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1A { get; set; }
                        public long ProfitFrmActCvrdUndrRule8 { get; set; }
                    }

                    public class ProfitLossInclRefrdSecJson
                    {
                        public long ProfitLossUs44AD { get; set; }
                        public long ProfitLossUs44ADA { get; set; }
                        public long ProfitLossUs44AE { get; set; }
                        public long ProfitLossUs44B { get; set; }
                        public long ProfitLossUs44BB { get; set; }
                        public long ProfitLossUs44BBA { get; set; }
                        public long ProfitLossUs44D { get; set; }
                        public long ProfitLossUs44DA { get; set; }
                        public long ProfitLossUs44DB { get; set; }
                        public long FirstSchITActOthr115B { get; set; }
                    }

                    /// <summary>
                    /// OthExempInc and TotExempInc are stored values, not summed from
                    /// OtherExmptIncDtls or the share incomes.
                    /// </summary>
                    public class IncCredPLJson
                    {
                        public long FirmShareInc { get; set; }

                        public long AOPBOISharInc { get; set; }

                        /// <summary>
                        /// Omitted when null; an empty list is still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherExmptIncDtlsJson> OtherExmptIncDtls { get; set; }
                        public long OthExempInc { get; set; }
                        public long TotExempInc { get; set; }


                        /// <summary>
                        /// Holds one name-and-amount pair per list item; no ordering or duplicate
                        /// check applies.
                        /// </summary>
                        public class OtherExmptIncDtlsJson
                        {
                            public string OperatingRevenueName { get; set; }
                            public long OperatingRevenueAmt { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Groups plant and machinery depreciation by rate. Rate15, Rate30 and Rate40 share
                /// one detail shape, and Rate45 uses a shorter one.
                /// </summary>
                public class ScheduleDPMJson
                {
                    public PlantMachineryJSon PlantMachinery { get; set; }
                    public class PlantMachineryJSon
                    {
                        public RateDtlsJSon Rate15 { get; set; }
                        public RateDtlsJSon Rate30 { get; set; }
                        public RateDtlsJSon Rate40 { get; set; }
                        /// <summary>
                        /// Typed differently from the other three rates, so its JSON object carries
                        /// a different set of keys.
                        /// </summary>
                        public Rate45DtlsJSon Rate45 { get; set; }

                        /// <summary>
                        /// Here DepreciationDetail resolves to the DepreciationDetailDPMJson
                        /// declared at PlantMachineryJSon level further down, the longer shape with
                        /// adjusted and half-rate fields.
                        /// </summary>
                        public class RateDtlsJSon
                        {
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }

                        }
                        public class Rate45DtlsJSon
                        {
                            /// <summary>
                            /// Resolves to the DepreciationDetailDPMJson nested just below, not the
                            /// same-named class at PlantMachineryJSon level, because C# searches
                            /// the nearest enclosing scope first. Moving or renaming the inner
                            /// class would silently switch this property to the longer shape.
                            /// </summary>
                            public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                            /// <summary>
                            /// The shorter shape, without the AdjustedWDVFirstDay, half-rate and
                            /// during-year fields. The two same-named classes are distinct types
                            /// and cannot be assigned to each other.
                            /// </summary>
                            public class DepreciationDetailDPMJson
                            {
                                public long WDVFirstDay { get; set; }
                                public long RealizationTotalPeriod { get; set; }
                                public long FullRateDeprAmt { get; set; }
                                public long DepreciationAtFullRate { get; set; }
                                public long AddlnDeprOnGT180DayAdditions { get; set; }
                                public long AddlnDeprOnLessThan180DayAdditions { get; set; }
                                public long TotalDepreciation { get; set; }
                                public long DepDisAllowUs38_2 { get; set; }
                                public long NetAggregateDepreciation { get; set; }
                                public long ProportionateAggDepreciation { get; set; }
                                public long ExpdrOnTrforSaleAsset { get; set; }
                                public long CapGainUs50 { get; set; }
                                public long WDVLastDay { get; set; }
                            }
                        }
                        /// <summary>
                        /// The longer shape used by Rate15, Rate30 and Rate40. All values,
                        /// including WDVLastDay, are stored as given and not worked out from the
                        /// other figures.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            public long WDVFirstDay { get; set; }
                            public long AdjustAccTax115BADAmt { get; set; }
                            public long AdjustedWDVFirstDay { get; set; }
                            public long AdditionsGrThan180Days { get; set; }
                            public long RealizationTotalPeriod { get; set; }
                            public long FullRateDeprAmt { get; set; }
                            public long AdditionsLessThan180Days { get; set; }
                            public long RealizationPeriodDuringYear { get; set; }
                            public long HalfRateDeprAmt { get; set; }
                            public long DepreciationAtFullRate { get; set; }
                            public long DepreciationAtHalfRate { get; set; }
                            public long AddlnDeprOnGT180DayAdditions { get; set; }
                            public long AddlnDeprDuringYearAdditions { get; set; }
                            public long AddlnDeprOnLessThan180DayAdditions { get; set; }
                            public long TotalDepreciation { get; set; }
                            public long DepDisAllowUs38_2 { get; set; }
                            public long NetAggregateDepreciation { get; set; }
                            public long ProportionateAggDepreciation { get; set; }
                            public long ExpdrOnTrforSaleAsset { get; set; }
                            public long CapGainUs50 { get; set; }
                            public long WDVLastDay { get; set; }
                        }
                    }

                }
                /// <summary>
                /// Every asset slot here except Land uses DepreciationDetailDOAJson.
                /// </summary>
                public class ScheduleDOAJson
                {
                    public LandJSon Land { get; set; }
                    public BuildingJSon Building { get; set; }
                    public FurniturefittingsJSon FurnitureFittings { get; set; }
                    public IntangibleassetsJSon IntangibleAssets { get; set; }
                    public ShipsJSon Ships { get; set; }


                    /// <summary>
                    /// Land carries only WDVFirstDay and WDVLastDay, in its own two-field class.
                    /// </summary>
                    public class LandJSon
                    {
                        public DepreciationDetailForLandJSon DepreciationDetail { get; set; }
                        public class DepreciationDetailForLandJSon
                        {
                            public long WDVFirstDay { get; set; }
                            public long WDVLastDay { get; set; }
                        }
                    }
                    public class BuildingJSon
                    {
                        public Rate5JSon Rate5 { get; set; }
                        public Rate10JSon Rate10 { get; set; }
                        public Rate40JSon Rate40 { get; set; }

                        /// <summary>
                        /// Rate5JSon, Rate10JSon and Rate40JSon are separate classes with the same
                        /// single property, so each rate is its own type even though the JSON shape
                        /// is identical.
                        /// </summary>
                        public class Rate5JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        public class Rate10JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                        public class Rate40JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }

                    }
                    public class FurniturefittingsJSon
                    {
                        public Rate10JSon Rate10 { get; set; }
                        /// <summary>
                        /// A different type from BuildingJSon.Rate10JSon despite the same name and
                        /// shape, so code outside must qualify which one it means.
                        /// </summary>
                        public class Rate10JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }
                    public class IntangibleassetsJSon
                    {
                        public Rate25JSon Rate25 { get; set; }
                        public class Rate25JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }
                    public class ShipsJSon
                    {
                        public Rate20JSon Rate20 { get; set; }
                        public class Rate20JSon
                        {
                            public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                        }
                    }
                    /// <summary>
                    /// The detail shape shared by the non-land asset slots in this schedule. Unlike
                    /// the plant and machinery shape, it has no AdjustAccTax115BADAmt or
                    /// additional-depreciation fields, and every field is always written.
                    /// </summary>
                    public class DepreciationDetailDOAJson
                    {
                        public long WDVFirstDay { get; set; }
                        public long AdditionsGrThan180Days { get; set; }
                        public long RealizationTotalPeriod { get; set; }
                        public long FullRateDeprAmt { get; set; }
                        public long AdditionsLessThan180Days { get; set; }
                        public long RealizationPeriodDuringYear { get; set; }
                        public long HalfRateDeprAmt { get; set; }
                        public long DepreciationAtFullRate { get; set; }
                        public long DepreciationAtHalfRate { get; set; }
                        public long TotalDepreciation { get; set; }
                        public long DepDisAllowUs38_2 { get; set; }
                        public long NetAggregateDepreciation { get; set; }
                        public long ProportionateAggDepreciation { get; set; }
                        public long ExpdrOnTrforSaleAsset { get; set; }
                        public long CapGainUs50 { get; set; }
                        public long WDVLastDay { get; set; }
                    }

                }
            }
        }
    }
}

/*
 * Defines nested classes that Newtonsoft.Json turns into, and fills from, JSON objects covering
 * salary detail lists, house-property details, business-income figures and depreciation blocks.
 * Each class only holds values and no method computes anything, so every total or balance is
 * stored exactly as the caller sets it. What gets written is decided per member in two ways.
 * JsonProperty with NullValueHandling.Ignore drops a member when it is null. Public
 * ShouldSerializeX methods, which the serializer finds by name, drop a string when it is null or
 * empty and drop a number when it is zero.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR3UMainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleSJson
            {
                public partial class SalariesJson
                {

                    /// <summary>
                    /// Nested inside the partial SalariesJson, so other declarations of that
                    /// partial class can refer to it by its short name.
                    /// </summary>
                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        /// <summary>
                        /// When the list is null the key is left out of the output entirely, and no
                        /// empty array is written in its place; an empty list is still written as
                        /// [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        /// <summary>
                        /// One entry of the list; the two text members describe the item and
                        /// OthAmount carries its value.
                        /// </summary>
                        public class OthersIncDtlsJson
                        {

                            /// <summary>
                            /// Has no ShouldSerialize method, so a null value is written as JSON
                            /// null under default serializer settings.
                            /// </summary>
                            public string NatureDesc { get; set; }


                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// The serializer calls this by naming convention before writing
                            /// OthNatOfInc, so both null and "" leave the key out; reading such
                            /// JSON back leaves the property null.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                return !string.IsNullOrEmpty(OthNatOfInc);
                            }


                            /// <summary>
                            /// A non-nullable Int64 with no ShouldSerialize method, so it is always
                            /// written, and an unset amount appears as 0.
                            /// </summary>
                            public Int64 OthAmount { get; set; }
                        }



                    }

                }

                /// <summary>
                /// Declared in ScheduleSJson beside SalariesJson, not inside it, so its full name
                /// skips the SalariesJson level.
                /// </summary>
                public class AllwncExemptUs10Json
                {
                    /// <summary>
                    /// Same null rule as the other detail lists: a null list is omitted, while an
                    /// empty list becomes [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
                    public class AllwncExemptUs10DtlsJson
                    {

                        public string SalNatureDesc { get; set; }

                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// Drops the key for null or empty text, while SalNatureDesc next to it is
                        /// written even when null.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            return !string.IsNullOrEmpty(SalOthNatOfInc);
                        }
                        /// <summary>
                        /// Always written, so every detail entry carries an amount key, even when
                        /// the amount is zero.
                        /// </summary>
                        public Int64 SalOthAmount { get; set; }
                    }



                }
            }

            /// <summary>
            /// Holds the property list plus two whole-number totals; the totals are stored
            /// independently and are not summed from PropertyDetails.
            /// </summary>
            public class ScheduleHPJson
            {

                /// <summary>
                /// A null list is omitted from the output; each element is written through the
                /// rules of PropertyDetailsJson.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                public class PropertyDetailsJson
                {

                    /// <summary>
                    /// Serial number for the entry; nothing here checks that numbers are unique or
                    /// in sequence across the list.
                    /// </summary>
                    public Int64 HPSNo { get; set; }

                    /// <summary>
                    /// A null address object is omitted, and a non-null one is written with its own
                    /// member rules.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }

                    public string PropertyOwner { get; set; }

                    /// <summary>
                    /// NullValueHandling only drops null, so an empty string here is still written
                    /// as "", unlike the string members guarded by ShouldSerialize methods, which
                    /// drop both.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }

                    /// <summary>
                    /// Plain string with no guard, so null is written as JSON null by default;
                    /// nothing ties its value to whether CoOwners is filled.
                    /// </summary>
                    public string PropCoOwnedFlg { get; set; }

                    /// <summary>
                    /// A double, unlike the Int64 amounts, so fractional shares round-trip; it is
                    /// always written, including 0.
                    /// </summary>
                    public double AsseseeShareProperty { get; set; }

                    /// <summary>
                    /// Omitted when null; no check links the list to PropCoOwnedFlg or makes the
                    /// shares add up to any total.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    public class CoOwnersJson
                    {
                        /// <summary>
                        /// Serial number stored as given, with no uniqueness check.
                        /// </summary>
                        public Int64 CoOwnersSNo { get; set; }

                        public string NameCoOwner { get; set; }

                        public string PAN_CoOwner { get; set; }

                        /// <summary>
                        /// Matched to PAN_CoOwner by exact name, underscore included; if the
                        /// property is renamed without renaming this method, the key is always
                        /// written.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            return !string.IsNullOrEmpty(PAN_CoOwner);
                        }

                        public string Aadhaar_CoOwner { get; set; }

                        /// <summary>
                        /// Each identifier is checked on its own, so a co-owner may carry one, both
                        /// or neither key.
                        /// </summary>
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            return !string.IsNullOrEmpty(Aadhaar_CoOwner);
                        }

                        public double PercentShareProperty { get; set; }

                        public bool ShouldSerializePercentShareProperty()
                        {
                            // Exact floating-point comparison: 0.0 and -0.0 leave the key out,
                            // while any nonzero value, however small, is written.
                            return PercentShareProperty != 0;
                        }
                    }

                    /// <summary>
                    /// Key is written with its lowercase first letter as declared, because no
                    /// JsonProperty name overrides it and the default naming copies the property
                    /// name.
                    /// </summary>
                    public string ifLetOut { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }
                    /// <summary>
                    /// One tenant entry; three identifier fields each decide on their own whether
                    /// they appear.
                    /// </summary>
                    public class TenantDetailsJson
                    {
                        /// <summary>
                        /// Declared int rather than Int64 like the other serial numbers, so values
                        /// outside the Int32 range cannot be held.
                        /// </summary>
                        public int TenantSNo { get; set; }


                        /// <summary>
                        /// Unguarded, so a null name is written as JSON null by default.
                        /// </summary>
                        public string NameofTenant { get; set; }

                        public string PANofTenant { get; set; }

                        /// <summary>
                        /// Leaves the key out for null or "", so an entry with only a name
                        /// serializes without any identifier keys.
                        /// </summary>
                        public bool ShouldSerializePANofTenant()
                        {
                            return !string.IsNullOrEmpty(PANofTenant);
                        }
                        public string AadhaarofTenant { get; set; }
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            return !string.IsNullOrEmpty(AadhaarofTenant);
                        }

                        public string PANTANofTenant { get; set; }

                        /// <summary>
                        /// A third identifier field with the same null-or-empty rule, independent
                        /// of the other two.
                        /// </summary>
                        public bool ShouldSerializePANTANofTenant()
                        {
                            return !string.IsNullOrEmpty(PANTANofTenant);
                        }
                    }

                    /// <summary>
                    /// Omitted when null; a caller that sets no rent block writes no Rentdetails
                    /// key at all.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }
                    public class RentdetailsJson
                    {
                        /// <summary>
                        /// Always written, even as 0, because it has no guard method.
                        /// </summary>
                        public Int64 AnnualLetableValue { get; set; }

                        public Int64 RentNotRealized { get; set; }
                        /// <summary>
                        /// Example: RentNotRealized = 0 leaves the key out; reading that JSON back
                        /// leaves the property at its default 0, so the value survives a round
                        /// trip.
                        /// </summary>
                        public bool ShouldSerializeRentNotRealized()
                        {
                            return (RentNotRealized != 0);
                        }

                        public Int64 LocalTaxes { get; set; }
                        public bool ShouldSerializeLocalTaxes()
                        {
                            // Same zero rule as RentNotRealized; the total fields below are still
                            // written when they are zero.
                            return (LocalTaxes != 0);
                        }

                        /// <summary>
                        /// This class does not derive TotalUnrealizedAndTax, BalanceALV or the
                        /// later deduction figures from the fields above; the caller must set them
                        /// consistently.
                        /// </summary>
                        public Int64 TotalUnrealizedAndTax { get; set; }

                        public Int64 BalanceALV { get; set; }

                        public Int64 AnnualOfPropOwned { get; set; }

                        public Int64 ThirtyPercentOfBalance { get; set; }

                        public Int64 IntOnBorwCap { get; set; }

                        public Int64 TotalDeduct { get; set; }

                        public Int64 ArrearsUnrealizedRentRcvd { get; set; }
                        /// <summary>
                        /// A zero value leaves this key out of the output.
                        /// </summary>
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            return (ArrearsUnrealizedRentRcvd != 0);
                        }

                        /// <summary>
                        /// Stored result for the property and always written; nothing here
                        /// recomputes it from the other rent fields.
                        /// </summary>
                        public Int64 IncomeOfHP { get; set; }
                    }
                }

                /// <summary>
                /// Key is spelled exactly as the property name, and renaming it changes the JSON
                /// key.
                /// </summary>
                public Int64 PassThroghIncome { get; set; }

                /// <summary>
                /// Stored total, not summed from PropertyDetails by this class.
                /// </summary>
                public Int64 TotalIncomeChargeableUnHP { get; set; }
            }

            /// <summary>
            /// Holds business-income figures as flat Int64 members plus nested grouping objects.
            /// The nested object members carry no NullValueHandling, so under default settings an
            /// unset group is written as null rather than omitted.
            /// </summary>
            public class Itr3scheduleBPJSon
            {
                /// <summary>
                /// Unset groups inside this object are written as JSON null by default, because
                /// none of its object members carries NullValueHandling.
                /// </summary>
                public BusinessincoththanspecJSon BusinessIncOthThanSpec { get; set; }
                public class BusinessincoththanspecJSon
                {
                    public Int64 ProfBfrTaxPL { get; set; }

                    /// <summary>
                    /// NetPLFromSpecBus and NetPLFromSpecifiedBus are separate keys with separate
                    /// values; nothing copies one into the other.
                    /// </summary>
                    public Int64 NetPLFromSpecBus { get; set; }

                    public Int64 NetPLFromSpecifiedBus { get; set; }

                    /// <summary>
                    /// Every member of this group is an unguarded Int64, so all eight keys are
                    /// always written, zeros included.
                    /// </summary>
                    public IncreccredplothheaddtlsJSon IncRecCredPLOthHeadDtls { get; set; }
                    public class IncreccredplothheaddtlsJSon
                    {
                        public Int64 Salary { get; set; }

                        public Int64 HouseProperty { get; set; }

                        public Int64 CapitalGains { get; set; }

                        public Int64 OtherSources { get; set; }

                        public Int64 Dividend { get; set; }

                        public Int64 OtherThanDividend { get; set; }

                        /// <summary>
                        /// Names starting with a digit are not allowed in C#, so this member and
                        /// Us115BBG begin with letters; the JSON key matches the property name.
                        /// </summary>
                        public Int64 Us115BBF { get; set; }

                        public Int64 Us115BBG { get; set; }
                    }

                    public Int64 PLUs44sChapXIIG { get; set; }

                    /// <summary>
                    /// A group of seven amounts that are all always written; no total for them is
                    /// kept inside the group.
                    /// </summary>
                    public ProfitlossinclrefrdsecJSon ProfitLossInclRefrdSec { get; set; }
                    public class ProfitlossinclrefrdsecJSon
                    {
                        public Int64 ProfitLossUs44AD { get; set; }

                        public Int64 ProfitLossUs44ADA { get; set; }

                        public Int64 ProfitLossUs44AE { get; set; }

                        public Int64 ProfitLossUs44B { get; set; }

                        public Int64 ProfitLossUs44BB { get; set; }

                        public Int64 ProfitLossUs44BBA { get; set; }

                        public Int64 ProfitLossUs44DA { get; set; }
                    }

                    /// <summary>
                    /// Stored separately from the ProfitFrmActCvrd group below, and not summed from
                    /// it by this class.
                    /// </summary>
                    public Int64 TotalProfitFrmActCvrd { get; set; }

                    public ProfitfrmactcvrdJSon ProfitFrmActCvrd { get; set; }
                    /// <summary>
                    /// All five amounts are unguarded, so every key appears in the output even when
                    /// its value is zero.
                    /// </summary>
                    public class ProfitfrmactcvrdJSon
                    {
                        public Int64 ProfitFrmActCvrdUndrRule7 { get; set; }

                        public Int64 ProfitFrmActCvrdUndrRule7A { get; set; }

                        public Int64 ProfitFrmActCvrdUndrRule7B1 { get; set; }

                        public Int64 ProfitFrmActCvrdUndrRule7B1A { get; set; }

                        public Int64 ProfitFrmActCvrdUndrRule8 { get; set; }
                    }


                    public IncCredPLJSon IncCredPL { get; set; }
                    /// <summary>
                    /// Mixes plain amounts with an optional detail list; OthExempInc and
                    /// TotExempIncPL are not derived from the list.
                    /// </summary>
                    public class IncCredPLJSon
                    {
                        public Int64 FirmShareInc { get; set; }

                        public Int64 AOPBOISharInc { get; set; }

                        /// <summary>
                        /// A null list is omitted, while an empty list is written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
                        public class OtherExmptIncDtlsJSon
                        {
                            public string OperatingRevenueName { get; set; }

                            /// <summary>
                            /// Whole-number amount, always written, paired with the name string
                            /// above it.
                            /// </summary>
                            public Int64     OperatingRevenueAmt { get; set; }
                        }

                        public Int64 OthExempInc { get; set; }

                        public Int64 TotExempIncPL { get; set; }
                    }

                    public Int64 BalancePLOthThanSpecBus { get; set; }

                    public ExpdebtoplothheaddtlsJSon ExpDebToPLOthHeadDtls { get; set; }
                    /// <summary>
                    /// Most members are always written, but Dividend and Inccredpl are dropped at
                    /// zero, so this group's key set varies with its values.
                    /// </summary>
                    public class ExpdebtoplothheaddtlsJSon
                    {
                        public Int64 Salary { get; set; }

                        public Int64 HouseProperty { get; set; }

                        public Int64 CapitalGains { get; set; }

                        public Int64 OtherSources { get; set; }

                        public Int64 Dividend { get; set; }

                        public bool ShouldSerializeDividend()
                        {
                            // Example: Dividend = 0 leaves the key out, while Salary = 0 is still
                            // written as "Salary": 0.
                            return Dividend != 0;
                        }

                        public Int64 Inccredpl { get; set; }
                        public bool ShouldSerializeInccredpl()
                        {
                            // Same zero rule as Dividend; this key has no counterpart in
                            // IncreccredplothheaddtlsJSon.
                            return Inccredpl != 0;
                        }

                        public Int64 Us115BBF { get; set; }

                        public Int64 Us115BBG { get; set; }
                    }

                    public Int64 ExpDebToPLExemptInc { get; set; }

                    public Int64 ExpDebToPLExemptIncDisAllwUs14A { get; set; }

                    public Int64 TotExpDebPL { get; set; }

                    public Int64 AdjustedPLOthThanSpecBus { get; set; }

                    public Int64 DepreciationDebPLCosAct { get; set; }

                    public DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }
                    /// <summary>
                    /// Three amounts, all always written; TotDeprAllowITAct is stored as set and
                    /// not added up from the other two.
                    /// </summary>
                    public class DepreciationAllowITAct32JSon
                    {
                        public Int64 DepreciationAllowUs32_1_ii { get; set; }

                        public Int64 DepreciationAllowUs32_1_i { get; set; }

                        public Int64 TotDeprAllowITAct { get; set; }
                    }

                    public Int64 AdjustPLAfterDeprOthSpecInc { get; set; }
                    /// <summary>
                    /// These disallowance amounts are all unguarded and always written, zeros
                    /// included.
                    /// </summary>
                    public Int64 AmtDebPLDisallowUs36 { get; set; }
                    public Int64 AmtDebPLDisallowUs37 { get; set; }
                    public Int64 AmtDebPLDisallowUs40 { get; set; }
                    public Int64 AmtDebPLDisallowUs40A { get; set; }
                    public Int64 AmtDebPLDisallowUs43B { get; set; }
                    public Int64 InterestDisAllowUs23SMEAct { get; set; }

                    public Int64 DeemIncUs41 { get; set; }

                    public Int64 DeemIncUs3380HHD80IA { get; set; }

                    public Int64 DeemIncUs32AD { get; set; }
                    /// <summary>
                    /// Starts a run of DeemInc members that each have a zero guard, so only the
                    /// nonzero ones appear in the output.
                    /// </summary>
                    public bool ShouldSerializeDeemIncUs32AD()
                    {
                        return DeemIncUs32AD != 0;
                    }

                    public Int64 DeemIncUs33AB { get; set; }
                    public bool ShouldSerializeDeemIncUs33AB()
                    {
                        return DeemIncUs33AB != 0;
                    }

                    public Int64 DeemIncUs33ABA { get; set; }
                    public bool ShouldSerializeDeemIncUs33ABA()
                    {
                        return DeemIncUs33ABA != 0;
                    }

                    public Int64 DeemIncUs35ABA { get; set; }
                    public bool ShouldSerializeDeemIncUs35ABA()
                    {
                        return DeemIncUs35ABA != 0;
                    }

                    public Int64 DeemIncUs35ABB { get; set; }
                    public bool ShouldSerializeDeemIncUs35ABB()
                    {
                        return DeemIncUs35ABB != 0;
                    }

                    public Int64 DeemIncUs40A3A { get; set; }
                    public bool ShouldSerializeDeemIncUs40A3A()
                    {
                        return DeemIncUs40A3A != 0;
                    }

                    public Int64 DeemIncUs72A { get; set; }
                    public bool ShouldSerializeDeemIncUs72A()
                    {
                        return DeemIncUs72A != 0;
                    }

                    public Int64 DeemIncUs80HHD { get; set; }
                    public bool ShouldSerializeDeemIncUs80HHD()
                    {
                        return DeemIncUs80HHD != 0;
                    }

                    public Int64 DeemIncUs80IA { get; set; }
                    public bool ShouldSerializeDeemIncUs80IA()
                    {
                        return DeemIncUs80IA != 0;
                    }
                    /// <summary>
                    /// No guard method, unlike the DeemInc members just above, so this key is
                    /// always written, even as 0.
                    /// </summary>
                    public Int64 DeemIncUs43CA { get; set; }

                    /// <summary>
                    /// This amount and the AnyOthInc amounts below are unguarded and always
                    /// written.
                    /// </summary>
                    public Int64 OthItemDisallowUs28To44DA { get; set; }

                    public Int64 AnyOthIncNotInclInExpDisallowPL { get; set; }

                    public Int64 AnyOthIncNotInclInSalary { get; set; }

                    public Int64 AnyOthIncNotInclInBonus { get; set; }

                    public Int64 AnyOthIncNotInclInCommission { get; set; }

                    public Int64 AnyOthIncNotInclInInterest { get; set; }

                    public Int64 AnyOthIncNotInclInOthers { get; set; }

                    public Int64 IncProfDecLossAccICDSAdj { get; set; }

                    /// <summary>
                    /// Stored total; this class does not add up the additions above it.
                    /// </summary>
                    public Int64 TotAfterAddToPLDeprOthSpecInc { get; set; }

                    public Int64 DeductUs32_1_iii { get; set; }

                    public Int64 DeductUs32_AD { get; set; }
                    /// <summary>
                    /// Leaves the key out when zero, while DeductUs32_1_iii just above is always
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeDeductUs32_AD()
                    {
                        return DeductUs32_AD != 0;
                    }

                    /// <summary>
                    /// These deduction amounts and the total are unguarded, and TotDeductionAmts is
                    /// not computed from them by this class.
                    /// </summary>
                    public Int64 DebPLUs35ExcessAmt { get; set; }
                    public Int64 AmtDisallUs40NowAllow { get; set; }
                    public Int64 AmtDisallUs43BNowAllow { get; set; }
                    public Int64 AnyOthAmtAllDeduct { get; set; }
                    public Int64 DecProfIncLossAccICDSAdj { get; set; }
                    public Int64 TotDeductionAmts { get; set; }
                    public Int64 PLAftAdjDedBusOthThanSpec { get; set; }

                    public DeemedprofitbususJSon DeemedProfitBusUs { get; set; }
                    /// <summary>
                    /// Seven amounts and a total, all always written; TotDeemedProfitBusUs is not
                    /// computed from the others by this class.
                    /// </summary>
                    public class DeemedprofitbususJSon
                    {
                        public Int64 Section44AD { get; set; }

                        public Int64 Section44ADA { get; set; }

                        public Int64 Section44AE { get; set; }

                        public Int64 Section44B { get; set; }

                        public Int64 Section44BB { get; set; }

                        public Int64 Section44BBA { get; set; }

                        public Int64 Section44DA { get; set; }

                        public Int64 TotDeemedProfitBusUs { get; set; }
                    }

                    /// <summary>
                    /// The net figures and rule-based amounts from here on are stored values with
                    /// no zero guards, so all of them appear in the output.
                    /// </summary>
                    public Int64 NetPLAftAdjBusOthThanSpec { get; set; }
                    public Int64 NetPLBusOthThanSpec7A7B7C { get; set; }

                    public Int64 ChrgblIncUndrRule7 { get; set; }
                    public Int64 DeemedChrgblIncUndrRule7A { get; set; }
                    public Int64 DeemedChrgblIncUndrRule7B1 { get; set; }
                    public Int64 DeemedChrgblIncUndrRule7B1A { get; set; }
                    public Int64 DeemedChrgblIncUndrRule8 { get; set; }
                    public Int64 IncomeOtherThanRule { get; set; }
                    public Int64 BalIncDeemedFrmAgri { get; set; }


                }

                public SpecBusinessIncJSon SpecBusinessInc { get; set; }
                /// <summary>
                /// Four amounts, all always written; AdjustedPLFrmSpecuBus is stored, not computed
                /// from the other three.
                /// </summary>
                public class SpecBusinessIncJSon
                {
                    public Int64 NetPLFrmSpecBus { get; set; }

                    public Int64 AdditionUs28to44DA { get; set; }

                    public Int64 DeductUs28to44DA { get; set; }

                    public Int64 AdjustedPLFrmSpecuBus { get; set; }
                }


                public SpecifiedBusinessIncJSon SpecifiedBusinessInc { get; set; }
                /// <summary>
                /// Only DeductionUs35AD in this group has a zero guard; the other amounts are
                /// always written.
                /// </summary>
                public class SpecifiedBusinessIncJSon
                {

                    public Int64 NetPLFrmSpecifiedBus { get; set; }

                    public Int64 AddSec28to44DA { get; set; }

                    public Int64 DedSec28to44DAOTDedSec35AD { get; set; }

                    public Int64 ProfitLossSpecifiedBusiness { get; set; }

                    public Int64 DeductionUs35AD { get; set; }
                    public bool ShouldSerializeDeductionUs35AD()
                    {
                        // A zero deduction leaves the key out; a nonzero one, negative values
                        // included, is written.
                        return DeductionUs35AD != 0;
                    }

                    public Int64 PLFrmSpecifiedBus { get; set; }

                    /// <summary>
                    /// A null list is omitted; each entry holds only a string, written as null when
                    /// unset under default settings.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedUs35ADSubSec5DtlsJSon> DedUs35ADSubSec5Dtls { get; set; }
                    public class DedUs35ADSubSec5DtlsJSon
                    {
                        public string DedUs35ADSubSec5 { get; set; }
                    }
                }

                /// <summary>
                /// Top-level amount of the business object, always written.
                /// </summary>
                public Int64 IncChrgUnHdProftGain { get; set; }

                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }
                /// <summary>
                /// Two optional sub-objects sit between always-written amounts; when the
                /// sub-objects are null, only their keys disappear.
                /// </summary>
                public class BusSetoffCurrYrJSon
                {
                    public Int64 LossSetOffOnBusLoss { get; set; }

                    /// <summary>
                    /// Omitted when null; when set, it is written with the member rules of its own
                    /// type.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpeculativeIncJSon SpeculativeInc { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SpecifiedIncJSon SpecifiedInc { get; set; }

                    /// <summary>
                    /// Stored totals that are always written; nothing here derives them from the
                    /// sub-objects.
                    /// </summary>
                    public Int64 TotLossSetOffOnBus { get; set; }
                    public Int64 LossRemainSetOffOnBus { get; set; }

                }

            }

            /// <summary>
            /// Holds plant-and-machinery depreciation blocks by rate. Rate15, Rate30 and Rate40
            /// share one wrapper type with the full set of detail fields, while Rate45 uses its own
            /// smaller detail type.
            /// </summary>
            public class ScheduleDPMJSon
            {
                public PlantMachineryJSon PlantMachinery { get; set; }

                public class PlantMachineryJSon
                {
                    /// <summary>
                    /// One wrapper type serves Rate15, Rate30 and Rate40, so a field added to its
                    /// detail class appears in all three blocks.
                    /// </summary>
                    public RateDtlsJSon Rate15 { get; set; }
                    public class RateDtlsJSon
                    {
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                    }

                    /// <summary>
                    /// Every member is an unguarded Int64, so each rate block writes the full set
                    /// of keys, with zeros for unset values.
                    /// </summary>
                    public class DepreciationDetailDPMJson
                    {
                        public Int64 WDVFirstDay { get; set; }
                        public Int64 AdjustAccTax115BACAmt { get; set; }
                        public Int64 AdjustedWDVFirstDay { get; set; }
                        public Int64 AdditionsGrThan180Days { get; set; }
                        public Int64 RealizationTotalPeriod { get; set; }
                        public Int64 FullRateDeprAmt { get; set; }
                        public Int64 AdditionsLessThan180Days { get; set; }
                        public Int64 RealizationPeriodLessThan180days { get; set; }
                        public Int64 HalfRateDeprAmt { get; set; }
                        public Int64 DepreciationAtFullRate { get; set; }
                        public Int64 DepreciationAtHalfRate { get; set; }
                        public Int64 AddlnDeprOnGT180DayAdditions { get; set; }
                        public Int64 AddlnDeprOnLessThan180DayAdditions { get; set; }
                        public Int64 AddlnDeprOnAssetLessThan180Days { get; set; }
                        public Int64 TotalDepreciation { get; set; }
                        public Int64 DepDisAllowUs38_2 { get; set; }
                        public Int64 NetAggregateDepreciation { get; set; }
                        public Int64 ProportionateAggDepreciation { get; set; }
                        public Int64 ExpdrOnTrforSaleAsset { get; set; }
                        public Int64 CapGainUs50 { get; set; }
                        public Int64 WDVLastDay { get; set; }
                    }

                    /// <summary>
                    /// Same wrapper type as Rate15, so its output has the same shape.
                    /// </summary>
                    public RateDtlsJSon Rate30 { get; set; }

                    public RateDtlsJSon Rate40 { get; set; }

                    /// <summary>
                    /// Uses its own wrapper type, so it can carry fewer fields than the other rate
                    /// blocks.
                    /// </summary>
                    public Rate45DtlsJSon Rate45 { get; set; }
                    public class Rate45DtlsJSon
                    {
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                        /// <summary>
                        /// Shares its name with the detail class in PlantMachineryJSon but is a
                        /// separate, smaller type; inside Rate45DtlsJSon this name refers to the
                        /// nested class, so the half-rate and additions fields are not part of
                        /// Rate45 output.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            public Int64 WDVFirstDay { get; set; }
                            public Int64 RealizationTotalPeriod { get; set; }
                            public Int64 FullRateDeprAmt { get; set; }
                            public Int64 DepreciationAtFullRate { get; set; }
                            public Int64 AddlnDeprOnGT180DayAdditions { get; set; }
                            public Int64 AddlnDeprOnAssetLessThan180Days { get; set; }
                            public Int64 TotalDepreciation { get; set; }
                            public Int64 DepDisAllowUs38_2 { get; set; }
                            public Int64 NetAggregateDepreciation { get; set; }
                            public Int64 ProportionateAggDepreciation { get; set; }
                            public Int64 ExpdrOnTrforSaleAsset { get; set; }
                            public Int64 CapGainUs50 { get; set; }
                            public Int64 WDVLastDay { get; set; }
                        }

                    }
                }
            }

            public partial class ScheduleDOAJSon
            {


                /// <summary>
                /// Like the other asset groups here, this member has no NullValueHandling, so under
                /// default settings it is written as null when unset.
                /// </summary>
                public LandJSon Land { get; set; }

                public class LandJSon
                {
                    public DepreciationDetailForLandJSon DepreciationDetail { get; set; }

                    /// <summary>
                    /// Only opening and closing values, both always written; no rate or
                    /// depreciation amount is carried for this block.
                    /// </summary>
                    public class DepreciationDetailForLandJSon
                    {
                        public Int64 WDVFirstDay { get; set; }

                        public Int64 WDVLastDay { get; set; }
                    }
                }
                public BuildingJSon Building { get; set; }
                /// <summary>
                /// Three rate wrappers that each hold the same detail type, so the Rate5, Rate10
                /// and Rate40 blocks serialize with one shape.
                /// </summary>
                public class BuildingJSon
                {
                    public Rate5JSon Rate5 { get; set; }
                    public class Rate5JSon
                    {
                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }

                    public Rate10JSon Rate10 { get; set; }
                    public class Rate10JSon
                    {
                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }

                    public Rate40JSon Rate40 { get; set; }
                    public class Rate40JSon
                    {
                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }

                }
                public FurniturefittingsJSon FurnitureFittings { get; set; }
                /// <summary>
                /// Declares its own Rate10JSon, separate from the one in BuildingJSon; the two have
                /// the same shape but are different types and cannot be assigned to each other.
                /// </summary>
                public class FurniturefittingsJSon
                {
                    public Rate10JSon Rate10 { get; set; }
                    public class Rate10JSon
                    {
                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                }

                public IntangibleassetsJSon IntangibleAssets { get; set; }
                /// <summary>
                /// A single rate wrapper using the same detail type as the building blocks.
                /// </summary>
                public class IntangibleassetsJSon
                {
                    public Rate25JSon Rate25 { get; set; }
                    public class Rate25JSon
                    {
                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                }
                public ShipsJSon Ships { get; set; }
                public partial class ShipsJSon
                {
                    public Rate20JSon Rate20 { get; set; }
                }
            }
        }
    }
}

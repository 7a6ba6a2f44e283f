/*
 * Declares nested data classes whose public properties mirror the keys of a JSON document that is
 * written and read with Newtonsoft.Json. Class nesting and object-typed properties give the
 * nesting of the JSON objects. Amounts are held as long and repeated entries as List<T>. No class
 * here computes anything: totals sit beside their parts only as values the caller sets, and
 * object-typed properties start as null until the caller assigns them. Output is shaped in two
 * ways: public ShouldSerialize methods drop selected amounts when they are zero, and JsonProperty
 * attributes drop selected lists and objects when they are null.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleHPJson
            {

                public partial class PropertyDetailsJson
                {

                    /// <summary>
                    /// Holds one set of rent figures. Most amounts are always written, but
                    /// RentNotRealized, LocalTaxes and ArrearsUnrealizedRentRcvd appear in the JSON
                    /// only when they are non-zero.
                    /// </summary>
                    public class RentdetailsJson
                    {

                        /// <summary>
                        /// Written even when 0, because this property has no ShouldSerialize
                        /// method.
                        /// </summary>
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }

                        /// <summary>
                        /// Json.NET finds this public method by the name ShouldSerialize plus the
                        /// property name, and writes no RentNotRealized key when it returns false.
                        /// For example, 0 returns false and the key is dropped, while 1500 or -200
                        /// return true and are written. When the key is missing on reading, the
                        /// property keeps long's default of 0, so writing and then reading gives
                        /// back the same value. Renaming the property without renaming this method
                        /// makes the key appear every time.
                        /// </summary>
                        public bool ShouldSerializeRentNotRealized()
                        {

                            if (this.RentNotRealized != 0)
                                return true;
                            else
                                return false;
                        }

                        public long LocalTaxes { get; set; }

                        /// <summary>
                        /// Same rule as RentNotRealized: a LocalTaxes of 0 is left out, and any
                        /// other value, negative ones included, is written.
                        /// </summary>
                        public bool ShouldSerializeLocalTaxes()
                        {

                            if (this.LocalTaxes != 0)
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// These derived figures are not calculated from the fields above. For
                        /// example, TotalUnrealizedAndTax is not worked out from RentNotRealized
                        /// and LocalTaxes, so the caller must keep them consistent.
                        /// </summary>
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long AnnualOfPropOwned { get; set; }
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }

                        /// <summary>
                        /// Drops the ArrearsUnrealizedRentRcvd key when the value is exactly 0.
                        /// </summary>
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {

                            if (this.ArrearsUnrealizedRentRcvd != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Always written, 0 included, because no ShouldSerialize method names it.
                        /// </summary>
                        public long IncomeOfHP { get; set; }

                    }




                }

            }






            /// <summary>
            /// Root of one business-income section. It holds three sub-objects and two trailing
            /// members, declared after the nested types. Where the nested classes sit among the
            /// properties does not affect the JSON keys.
            /// </summary>
            public class Itr3scheduleBPJSon
            {

                /// <summary>
                /// These three references start as null and nothing here creates them. The caller
                /// must assign an instance before setting any field through them, or a
                /// NullReferenceException is thrown.
                /// </summary>
                public BusinessincoththanspecJSon BusinessIncOthThanSpec { get; set; }
                public SpecBusinessIncJSon SpecBusinessInc { get; set; }
                public SpecifiedBusinessIncJSon SpecifiedBusinessInc { get; set; }

                /// <summary>
                /// A long flat run of amounts interleaved with the nested types they use. Each
                /// object-typed property in it likewise starts as null.
                /// </summary>
                public class BusinessincoththanspecJSon
                {

                    public long ProfBfrTaxPL { get; set; }
                    public long NetPLFromSpecBus { get; set; }
                    public long NetPLFromSpecifiedBus { get; set; }
                    /// <summary>
                    /// Breakdown object. Like the other object-typed properties without a
                    /// JsonProperty attribute, a null here is governed by the serializer-wide null
                    /// handling, not by this class.
                    /// </summary>
                    public IncreccredplothheaddtlsJSon IncRecCredPLOthHeadDtls { get; set; }

                    /// <summary>
                    /// All eight amounts are always written, Dividend included. This differs from
                    /// the debit-side class further down, where Dividend is dropped at 0.
                    /// </summary>
                    public class IncreccredplothheaddtlsJSon
                    {

                        public long Salary { get; set; }
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long Dividend { get; set; }
                        public long OtherThanDividend { get; set; }
                        public long Us115BBF { get; set; }
                        public long Us115BBG { get; set; }
                    }





                    public long PLUs44sChapXIIG { get; set; }
                    /// <summary>
                    /// Parts object for the amounts named by section. No total is held inside it.
                    /// </summary>
                    public ProfitlossinclrefrdsecJSon ProfitLossInclRefrdSec { get; set; }

                    public class ProfitlossinclrefrdsecJSon
                    {

                        public long ProfitLossUs44AD { get; set; }
                        public long ProfitLossUs44ADA { get; set; }
                        public long ProfitLossUs44AE { get; set; }
                        public long ProfitLossUs44B { get; set; }
                        public long ProfitLossUs44BB { get; set; }
                        public long ProfitLossUs44BBA { get; set; }
                        public long ProfitLossUs44DA { get; set; }
                    }



                    /// <summary>
                    /// A scalar total declared beside the ProfitFrmActCvrd parts object. Nothing
                    /// links the two values.
                    /// </summary>
                    public long TotalProfitFrmActCvrd { get; set; }
                    public ProfitfrmactcvrdJSon ProfitFrmActCvrd { get; set; }

                    public class ProfitfrmactcvrdJSon
                    {

                        public long ProfitFrmActCvrdUndrRule7 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7A { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1 { get; set; }
                        public long ProfitFrmActCvrdUndrRule7B1A { get; set; }
                        public long ProfitFrmActCvrdUndrRule8 { get; set; }
                    }



                    /// <summary>
                    /// Object for credited amounts, holding two scalars, an optional list and two
                    /// totals.
                    /// </summary>
                    public IncCredPLJSon IncCredPL { get; set; }


                    public class IncCredPLJSon
                    {
                        public long FirmShareInc { get; set; }
                        public long AOPBOISharInc { get; set; }
                        /// <summary>
                        /// With NullValueHandling.Ignore on the property itself, a null list is
                        /// left out whatever the serializer settings are. An empty list is not
                        /// null, so it is written as []. A list with two entries becomes a JSON
                        /// array of two objects.
                        /// </summary>
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }

                        /// <summary>
                        /// One list entry. The string name has no attribute, so a null name is
                        /// handled by the serializer-wide settings.
                        /// </summary>
                        public class OtherExmptIncDtlsJSon
                        {
                            public string OperatingRevenueName { get; set; }
                            public long OperatingRevenueAmt { get; set; }
                        }
                        public long OthExempInc { get; set; }
                        /// <summary>
                        /// Stored as set and not summed from the list or from OthExempInc.
                        /// </summary>
                        public long TotExempIncPL { get; set; }
                    }

                    public long BalancePLOthThanSpecBus { get; set; }
                    /// <summary>
                    /// Debit-side breakdown object paired with IncRecCredPLOthHeadDtls.
                    /// </summary>
                    public ExpdebtoplothheaddtlsJSon ExpDebToPLOthHeadDtls { get; set; }

                    /// <summary>
                    /// Shares several key names with IncreccredplothheaddtlsJSon but is a separate
                    /// type. It has no OtherThanDividend and adds Inccredpl, and it drops two of
                    /// its keys when they are zero.
                    /// </summary>
                    public class ExpdebtoplothheaddtlsJSon
                    {

                        public long Salary { get; set; }
                        public long HouseProperty { get; set; }
                        public long CapitalGains { get; set; }
                        public long OtherSources { get; set; }
                        public long Dividend { get; set; }


                        /// <summary>
                        /// A Dividend of 0 leaves the key out here, although the credit-side
                        /// Dividend is always written.
                        /// </summary>
                        public bool ShouldSerializeDividend()
                        {

                            if (this.Dividend != 0)
                                return true;
                            else
                                return false;
                        }

                        public long Inccredpl { get; set; }

                        /// <summary>
                        /// Leaves the Inccredpl key out at 0. The JSON key is taken from the
                        /// property name as spelled, so changing its casing changes the output
                        /// unless a contract resolver intervenes.
                        /// </summary>
                        public bool ShouldSerializeInccredpl()
                        {

                            if (this.Inccredpl != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Always written, 0 included.
                        /// </summary>
                        public long Us115BBF { get; set; }
                        public long Us115BBG { get; set; }
                    }



                    public long ExpDebToPLExemptInc { get; set; }
                    public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                    public long TotExpDebPL { get; set; }
                    public long AdjustedPLOthThanSpecBus { get; set; }
                    public long DepreciationDebPLCosAct { get; set; }
                    /// <summary>
                    /// Depreciation object with two parts and a total, none of them derived here.
                    /// </summary>
                    public DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }

                    public class DepreciationAllowITAct32JSon
                    {

                        /// <summary>
                        /// The _ii field is declared before _i. The JSON key names come from the
                        /// property names, not from this order.
                        /// </summary>
                        public long DepreciationAllowUs32_1_ii { get; set; }
                        public long DepreciationAllowUs32_1_i { get; set; }
                        public long TotDeprAllowITAct { get; set; }
                    }



                    /// <summary>
                    /// Disallowance and deemed-income amounts. From DeemIncUs32AD to DeemIncUs80IA,
                    /// each one has its own zero-suppressing method.
                    /// </summary>
                    public long AdjustPLAfterDeprOthSpecInc { get; set; }
                    public long AmtDebPLDisallowUs36 { get; set; }
                    public long AmtDebPLDisallowUs37 { get; set; }
                    public long AmtDebPLDisallowUs40 { get; set; }
                    public long AmtDebPLDisallowUs40A { get; set; }
                    public long AmtDebPLDisallowUs43B { get; set; }
                    public long InterestDisAllowUs23SMEAct { get; set; }
                    public long DeemIncUs41 { get; set; }
                    public long DeemIncUs3380HHD80IA { get; set; }
                    public long DeemIncUs32AD { get; set; }

                    /// <summary>
                    /// First of nine such methods running through DeemIncUs80IA. Each returns false
                    /// only at exactly 0, which removes that key from the object.
                    /// </summary>
                    public bool ShouldSerializeDeemIncUs32AD()
                    {

                        if (this.DeemIncUs32AD != 0)
                            return true;
                        else
                            return false;
                    }

                    public long DeemIncUs33AB { get; set; }

                    public bool ShouldSerializeDeemIncUs33AB()
                    {

                        if (this.DeemIncUs33AB != 0)
                            return true;
                        else
                            return false;
                    }

                    public long DeemIncUs33ABA { get; set; }

                    public bool ShouldSerializeDeemIncUs33ABA()
                    {

                        if (this.DeemIncUs33ABA != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// The 35ABA and 35ABB methods are separate, and each checks only its own
                    /// property.
                    /// </summary>
                    public long DeemIncUs35ABA { get; set; }

                    public bool ShouldSerializeDeemIncUs35ABA()
                    {

                        if (this.DeemIncUs35ABA != 0)
                            return true;
                        else
                            return false;
                    }

                    public long DeemIncUs35ABB { get; set; }

                    public bool ShouldSerializeDeemIncUs35ABB()
                    {

                        if (this.DeemIncUs35ABB != 0)
                            return true;
                        else
                            return false;
                    }

                    public long DeemIncUs40A3A { get; set; }

                    public bool ShouldSerializeDeemIncUs40A3A()
                    {

                        if (this.DeemIncUs40A3A != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Dropped at 0; any other value, negative ones included, is written.
                    /// </summary>
                    public long DeemIncUs72A { get; set; }

                    public bool ShouldSerializeDeemIncUs72A()
                    {

                        if (this.DeemIncUs72A != 0)
                            return true;
                        else
                            return false;
                    }

                    public long DeemIncUs80HHD { get; set; }

                    public bool ShouldSerializeDeemIncUs80HHD()
                    {

                        if (this.DeemIncUs80HHD != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Last zero-suppressed deemed-income key. DeemIncUs43CA and the amounts after
                    /// it are always written.
                    /// </summary>
                    public long DeemIncUs80IA { get; set; }

                    public bool ShouldSerializeDeemIncUs80IA()
                    {

                        if (this.DeemIncUs80IA != 0)
                            return true;
                        else
                            return false;
                    }


                    /// <summary>
                    /// Always written, even at 0.
                    /// </summary>
                    public long DeemIncUs43CA { get; set; }
                    public long OthItemDisallowUs28To44DA { get; set; }
                    public long AnyOthIncNotInclInExpDisallowPL { get; set; }
                    public long AnyOthIncNotInclInSalary { get; set; }
                    public long AnyOthIncNotInclInBonus { get; set; }
                    public long AnyOthIncNotInclInCommission { get; set; }
                    public long AnyOthIncNotInclInInterest { get; set; }
                    public long AnyOthIncNotInclInOthers { get; set; }
                    public long IncProfDecLossAccICDSAdj { get; set; }
                    /// <summary>
                    /// A total stored as given; it is not summed from the additions above it.
                    /// </summary>
                    public long TotAfterAddToPLDeprOthSpecInc { get; set; }
                    public long DeductUs32_1_iii { get; set; }
                    public long DeductUs32_AD { get; set; }

                    /// <summary>
                    /// The only zero-suppressed amount in the deductions run.
                    /// </summary>
                    public bool ShouldSerializeDeductUs32_AD()
                    {

                        if (this.DeductUs32_AD != 0)
                            return true;
                        else
                            return false;
                    }

                    public long DebPLUs35ExcessAmt { get; set; }
                    public long AmtDisallUs40NowAllow { get; set; }
                    public long AmtDisallUs43BNowAllow { get; set; }
                    public long AnyOthAmtAllDeduct { get; set; }
                    public long DecProfIncLossAccICDSAdj { get; set; }
                    /// <summary>
                    /// Stored total of deductions; no arithmetic in this class ties it to the
                    /// amounts above.
                    /// </summary>
                    public long TotDeductionAmts { get; set; }
                    public long PLAftAdjDedBusOthThanSpec { get; set; }
                    /// <summary>
                    /// Object grouping the deemed-profit amounts by section, together with their
                    /// stored total.
                    /// </summary>
                    public DeemedprofitbususJSon DeemedProfitBusUs { get; set; }

                    public class DeemedprofitbususJSon
                    {

                        public long Section44AD { get; set; }
                        public long Section44ADA { get; set; }
                        public long Section44AE { get; set; }
                        public long Section44B { get; set; }
                        public long Section44BB { get; set; }
                        public long Section44BBA { get; set; }
                        public long Section44DA { get; set; }
                        /// <summary>
                        /// Not summed from the seven section amounts; the caller sets it.
                        /// </summary>
                        public long TotDeemedProfitBusUs { get; set; }
                    }




                    public long NetPLAftAdjBusOthThanSpec { get; set; }
                    /// <summary>
                    /// The rule-based amounts from here to the end of the class are written
                    /// unconditionally.
                    /// </summary>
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
                /// Four always-written amounts. AdjustedPLFrmSpecuBus is not derived here from the
                /// other three.
                /// </summary>
                public class SpecBusinessIncJSon
                {

                    public long NetPLFrmSpecBus { get; set; }
                    public long AdditionUs28to44DA { get; set; }
                    public long DeductUs28to44DA { get; set; }
                    public long AdjustedPLFrmSpecuBus { get; set; }

                }



                /// <summary>
                /// Holds amounts, one zero-suppressed deduction and an optional list of string
                /// entries.
                /// </summary>
                public class SpecifiedBusinessIncJSon
                {

                    public long NetPLFrmSpecifiedBus { get; set; }
                    public long AddSec28to44DA { get; set; }
                    public long DedSec28to44DAOTDedSec35AD { get; set; }
                    public long ProfitLossSpecifiedBusiness { get; set; }
                    public long DeductionUs35AD { get; set; }

                    /// <summary>
                    /// A DeductionUs35AD of 0 is not written; any other value is.
                    /// </summary>
                    public bool ShouldSerializeDeductionUs35AD()
                    {

                        if (this.DeductionUs35AD != 0)
                            return true;
                        else
                            return false;
                    }
                    public long PLFrmSpecifiedBus { get; set; }
                    /// <summary>
                    /// A null list is omitted whatever the serializer settings are, while an empty
                    /// list is written as [].
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DedUs35ADSubSec5DtlsJSon> DedUs35ADSubSec5Dtls { get; set; }

                    /// <summary>
                    /// Wraps a single string so that each entry becomes an object with one
                    /// DedUs35ADSubSec5 key, not a bare string.
                    /// </summary>
                    public class DedUs35ADSubSec5DtlsJSon
                    {
                        public string DedUs35ADSubSec5 { get; set; }
                    }

                }






                /// <summary>
                /// Declared after the nested classes but still a direct key of the enclosing
                /// object.
                /// </summary>
                public long IncChrgUnHdProftGain { get; set; }
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }

                /// <summary>
                /// Set-off object. Two of its child objects are optional and its totals are plain
                /// stored values.
                /// </summary>
                public class BusSetoffCurrYrJSon
                {

                    public long LossSetOffOnBusLoss { get; set; }
                    /// <summary>
                    /// Left out of the JSON when null. Set an instance only when the object should
                    /// appear.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public SpeculativeIncJSon SpeculativeInc { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public SpecifiedIncJSon SpecifiedInc { get; set; }
                    /// <summary>
                    /// Not computed from LossSetOffOnBusLoss or the optional children.
                    /// </summary>
                    public long TotLossSetOffOnBus { get; set; }
                    public long LossRemainSetOffOnBus { get; set; }
                }
            }



            /// <summary>
            /// Plant and machinery depreciation, arranged by rate. Each rate property starts as
            /// null.
            /// </summary>
            public class ScheduleDPMJSon
            {

                public PlantMachineryJSon PlantMachinery { get; set; }

                public class PlantMachineryJSon
                {

                    /// <summary>
                    /// Rate15, Rate30 and Rate40 share RateDtlsJSon and therefore carry the full
                    /// detail set.
                    /// </summary>
                    public RateDtlsJSon Rate15 { get; set; }

                    public class RateDtlsJSon
                    {

                        /// <summary>
                        /// Inside this class the name resolves to
                        /// PlantMachineryJSon.DepreciationDetailDPMJson, the fuller type declared
                        /// next.
                        /// </summary>
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                    }

                    /// <summary>
                    /// Full detail set of twenty-one amounts, used by every rate that goes through
                    /// RateDtlsJSon.
                    /// </summary>
                    public class DepreciationDetailDPMJson
                    {

                        public long WDVFirstDay { get; set; }
                        public long AdjustAccTax115BACAmt { get; set; }
                        public long AdjustedWDVFirstDay { get; set; }
                        public long AdditionsGrThan180Days { get; set; }
                        public long RealizationTotalPeriod { get; set; }
                        public long FullRateDeprAmt { get; set; }
                        public long AdditionsLessThan180Days { get; set; }
                        public long RealizationPeriodLessThan180days { get; set; }
                        public long HalfRateDeprAmt { get; set; }
                        public long DepreciationAtFullRate { get; set; }
                        public long DepreciationAtHalfRate { get; set; }
                        public long AddlnDeprOnGT180DayAdditions { get; set; }
                        public long AddlnDeprOnLessThan180DayAdditions { get; set; }
                        public long AddlnDeprOnAssetLessThan180Days { get; set; }
                        public long TotalDepreciation { get; set; }
                        public long DepDisAllowUs38_2 { get; set; }
                        public long NetAggregateDepreciation { get; set; }
                        public long ProportionateAggDepreciation { get; set; }
                        public long ExpdrOnTrforSaleAsset { get; set; }
                        public long CapGainUs50 { get; set; }
                        public long WDVLastDay { get; set; }
                    }
                    public RateDtlsJSon Rate30 { get; set; }
                    public RateDtlsJSon Rate40 { get; set; }
                    /// <summary>
                    /// Rate45 uses its own type, so its detail object has a different, smaller
                    /// shape.
                    /// </summary>
                    public Rate45DtlsJSon Rate45 { get; set; }

                    public class Rate45DtlsJSon
                    {

                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }

                        /// <summary>
                        /// Has the same simple name as the outer detail class. C# resolves the
                        /// DepreciationDetail property above to this nearer type, which has
                        /// thirteen fields and lacks the adjustment, half-rate and
                        /// less-than-180-day addition fields. Moving or deleting this class would
                        /// silently switch Rate45 to the fuller outer type.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {

                            public long WDVFirstDay { get; set; }
                            public long RealizationTotalPeriod { get; set; }
                            public long FullRateDeprAmt { get; set; }
                            public long DepreciationAtFullRate { get; set; }
                            public long AddlnDeprOnGT180DayAdditions { get; set; }
                            public long AddlnDeprOnAssetLessThan180Days { get; set; }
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

            /// <summary>
            /// Depreciation for further asset groups. Land has its own two-field detail, and every
            /// other group goes through one shared DepreciationDetailDOAJson.
            /// </summary>
            public class ScheduleDOAJSon
            {

                public LandJSon Land { get; set; }

                public class LandJSon
                {

                    public DepreciationDetailForLandJSon DepreciationDetail { get; set; }

                    /// <summary>
                    /// Holds only opening and closing values; there are no rate or addition fields
                    /// for land.
                    /// </summary>
                    public class DepreciationDetailForLandJSon
                    {

                        public long WDVFirstDay { get; set; }
                        public long WDVLastDay { get; set; }
                    }


                }

                public BuildingJSon Building { get; set; }

                public class BuildingJSon
                {

                    public Rate5JSon Rate5 { get; set; }

                    /// <summary>
                    /// Rate5JSon, Rate10JSon and Rate40JSon have identical shapes but stay separate
                    /// types, and each resolves its detail to
                    /// ScheduleDOAJSon.DepreciationDetailDOAJson.
                    /// </summary>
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

                public class FurniturefittingsJSon
                {

                    public Rate10JSon Rate10 { get; set; }

                    /// <summary>
                    /// A different type from BuildingJSon.Rate10JSon despite the same name and
                    /// shape, because each is nested in its own class. The two cannot be assigned
                    /// to each other.
                    /// </summary>
                    public class Rate10JSon
                    {

                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                }

                public IntangibleassetsJSon IntangibleAssets { get; set; }

                public class IntangibleassetsJSon
                {

                    public Rate25JSon Rate25 { get; set; }

                    /// <summary>
                    /// Same wrapper pattern: a rate object holding the shared detail type.
                    /// </summary>
                    public class Rate25JSon
                    {

                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                }

                public ShipsJSon Ships { get; set; }

                public class ShipsJSon
                {

                    public Rate20JSon Rate20 { get; set; }

                    /// <summary>
                    /// Ships use the same wrapper pattern with the shared detail.
                    /// </summary>
                    public class Rate20JSon
                    {

                        public DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                }

                /// <summary>
                /// Shared detail of sixteen amounts. Unlike the plant-and-machinery detail, it has
                /// no 115BAC adjustment or additional-depreciation fields.
                /// </summary>
                public class DepreciationDetailDOAJson
                {

                    public long WDVFirstDay { get; set; }
                    public long AdditionsGrThan180Days { get; set; }
                    public long RealizationTotalPeriod { get; set; }
                    public long FullRateDeprAmt { get; set; }
                    public long AdditionsLessThan180Days { get; set; }
                    public long RealizationPeriodLessThan180days { get; set; }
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

            /// <summary>
            /// Wrapper whose single key holds the depreciation summary object.
            /// </summary>
            public class ScheduleDEPJSon
            {

                public SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
            }

            /// <summary>
            /// Mixes two nested summary objects with three scalar summaries and a stored total.
            /// TotalDepreciation is not computed from the others.
            /// </summary>
            public class SummaryfromdeprschJSon
            {

                public PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }
                public BuildingsummaryJSon BuildingSummary { get; set; }
                public long FurnitureSummary { get; set; }
                public long IntangibleAssetSummary { get; set; }
                public long ShipsSummary { get; set; }
                public long TotalDepreciation { get; set; }
            }

            /// <summary>
            /// Per-rate totals and a stored TotPlntMach that nothing here sums.
            /// </summary>
            public class PlantmachinerysummaryJSon
            {

                public long DeprBlockTot15Percent { get; set; }
                public long DeprBlockTot30Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long DeprBlockTot45Percent { get; set; }
                public long TotPlntMach { get; set; }
            }

            /// <summary>
            /// Building per-rate totals and a stored TotBuildng.
            /// </summary>
            public class BuildingsummaryJSon
            {

                public long DeprBlockTot5Percent { get; set; }
                public long DeprBlockTot10Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long TotBuildng { get; set; }
            }

            /// <summary>
            /// Parallel to ScheduleDEPJSon, but under the key SummaryFromDeprSchCG.
            /// </summary>
            public class ScheduleDCGJson
            {

                public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
            }

            /// <summary>
            /// Same fields as SummaryfromdeprschJSon, but its nested keys end in CG. An instance of
            /// one summary type cannot be used for the other.
            /// </summary>
            public class SummaryfromdeprschcgJSon
            {

                public PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }
                public BuildingsummarycgJSon BuildingSummaryCG { get; set; }
                public long FurnitureSummary { get; set; }
                public long IntangibleAssetSummary { get; set; }
                public long ShipsSummary { get; set; }
                public long TotalDepreciation { get; set; }
            }

            /// <summary>
            /// Field-for-field copy of PlantmachinerysummaryJSon, kept as a distinct type.
            /// </summary>
            public class PlantmachinerysummarycgJSon
            {

                public long DeprBlockTot15Percent { get; set; }
                public long DeprBlockTot30Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long DeprBlockTot45Percent { get; set; }
                public long TotPlntMach { get; set; }
            }

            /// <summary>
            /// Field-for-field copy of BuildingsummaryJSon, kept as a distinct type.
            /// </summary>
            public class BuildingsummarycgJSon
            {

                public long DeprBlockTot5Percent { get; set; }
                public long DeprBlockTot10Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long TotBuildng { get; set; }
            }

            public partial class ScheduleESRJSon
            {

                /// <summary>
                /// Object grouping the deduction sections. It starts as null until the caller
                /// assigns it.
                /// </summary>
                public DeductionUs35JSon DeductionUs35 { get; set; }

                public partial class DeductionUs35JSon
                {

                    /// <summary>
                    /// Each property name has underscores and lower-case numerals, and that exact
                    /// spelling becomes the JSON key. Its type name uses different casing, which
                    /// does not affect the output.
                    /// </summary>
                    public Section35_1_IJSon Section35_1_i { get; set; }

                    public Section35_1_IiJSon Section35_1_ii { get; set; }

                    public Section35_1_IiaJSon Section35_1_iia { get; set; }

                    public Section35_1_IiiJSon Section35_1_iii { get; set; }

                    public Section35_1_IvJSon Section35_1_iv { get; set; }
                }
            }


        }
    }
}

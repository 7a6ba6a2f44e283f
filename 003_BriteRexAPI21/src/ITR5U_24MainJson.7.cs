/*
 * Plain data classes that Newtonsoft.Json fills from, and writes back to, the return's
 * current-year loss set-off tables, accrual date ranges, exemption rows, share-sale schedules,
 * ScheduleVDA rows and other-sources figures. Each parent exposes a property typed by a nested
 * class, so the JSON nesting follows the class nesting, and lists of detail rows sit beside long
 * totals that are stored as given and never derived here. Under default serializer settings an
 * absent JSON key leaves 0 in numbers and null in strings, objects and lists. Properties marked
 * NullValueHandling.Ignore are left out of the output when null; unmarked ones are written as
 * null. The only behaviour beyond storage is one ShouldSerialize switch in the 115AD row class.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

/* Note - This part of code belongs to ITR5Main json model file (i.e. ITR5MainJson.cs) which
        is the serialized representation of XSD as per JSON 96 standards. Main purpose of this 
        code is to do JSON model validations based on the XSD validations and business rules.

  Description      :  This C# class is added as per the XSLT code for validating the Income Tax Return - 5 Json file.
  Sub-Description  :  This C# file contains all the individual schedules present in the ITR which is been called from the ITR5MainJson.cs.

  Located At        :   ITR5MainJson.ITR5Json.ScheduleCGJson["CapGain.CurrYrLosses.InLossSetOff"]
                        /eft:DeducClaimInfo/eft:DeducClaimDtlsUs115F["ITR5MainJson.ITR5Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtlsUs115FJSon"]
                        ITR5MainJson.ITR5Json.ScheduleOSJson.Schedule112ADtlsJson["ITR112ADtlsJson"]
                        ITR5MainJson.ITR5Json.ScheduleOSJson.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson["ITR112ADtlsJson"]
                        /eft:ITR5/eft:ScheduleVDA/eft:ScheduleVDADtls["ITR5MainJson.ITR5Json.ScheduleVDA.ScheduleVDADtlsJson"]
                        ITR5MainJson.ITR5Json.ScheduleCGJson.AccruOrRecOfCGJson["ITR5MainJson.ITR5Json.ScheduleCGJson.AccruOrRecOfCGJson"]
                        /eft:ITR5/eft:ExemptionOrDednUs54/eft:ExemptionOrDednUs54Dtls["ExemptionOrDednUs54JSon"]
                        ITR5MainJson.ITR5Json.ScheduleOSJson.DividendIncUs115AD1iDivJSon["ITR5MainJson.ITR5Json.ScheduleOSJson.DividendIncUs115AD1iDivJSon"]
                        /eft:ScheduleCGBFLA/eft:ScheduleCGBFLADtls["ITR5MainJson.ITR5Json.ScheduleCGBFLA.ScheduleCGBFLADtlsJson"]
                        /eft:ITR5/eft:Schedule115AD/eft:Schedule115ADDtls["ITR5MainJson.ITR5Json.Schedule115ADJson.Schedule115ADDtlsJson"]

  Description       : Class file for ITR Schedules.
 */

namespace BriteRex.API21
{
    public partial class ITR5U_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleCGJson
                {
                    public partial class DeducClaimInfoJson   //DeducClaimDtlsUs115F  -Aditional 
                    {
                        public partial class DeducClaimDtlsUs115FJson
                        {
                            //Rule- ITR4_RULE_24_24_3.1
                            //XSD-eft:DeducClaimDtlsUs115F
                            //Error-IncomeFromNRIRulesNotSatisfied
                        }
                    }

                    //Rule- ITR4_RULE_24_21_5_B.1
                    //Located At-ITR5MainJson.ITR5Json.ScheduleCGJson["CapGain.CurrYrLosses.InLossSetOff"]
                    //XSD-eft:eft:ScheduleCGNRI
                    //Error-ItrCapGainCurrYrLossesInValid

                    public class CurrYrLossesJson
                    {
                        //XSD-eft:ScheduleCGNRI/eft:CurrYrLosses/eft:InLossSetOff                    
                        public InLossSetOffJson InLossSetOff { get; set; }
                        /// <summary>
                        /// Loss row with seven columns, StclSetoff15Per through LtclSetOffDTAARate,
                        /// and no CurrYearIncome or CurrYrCapGain. TotLossSetOffJson and
                        /// LossRemainSetOffJson repeat exactly these seven names, so the three rows
                        /// line up column by column in the JSON.
                        /// </summary>
                        public class InLossSetOffJson
                        {
                            /// <summary>
                            /// Every column in these rows is a long, so a JSON object that lacks
                            /// the key reads as 0 and is written back as 0. After reading, an
                            /// absent value cannot be told apart from an explicit zero.
                            /// </summary>
                            public long StclSetoff15Per { get; set; }

                            public long StclSetoff30Per { get; set; }

                            public long StclSetoffAppRate { get; set; }

                            public long StclSetoffDTAARate { get; set; }

                            public long LtclSetOff10Per { get; set; }

                            public long LtclSetOff20Per { get; set; }

                            public long LtclSetOffDTAARate { get; set; }
                            //XSD - INLossSetOffTypCurrYrLossesTypeScheduleCGNRI
                            //Rule - ITR4_RULE_24_21_5_B.1
                            //Error -  ItrScheduleCGBFLACYLSTOTALINVALID
                        }
                        //Located At-ITR5MainJson.ITR5Json.ScheduleCGJson["CapGain.CurrYrLosses.InStcg15Per"]
                        //XSD-eft:ScheduleCGNRI/eft:CurrYrLosses/eft:InStcg15Per

                        public InStcg15PerJson InStcg15Per { get; set; }
                        /// <summary>
                        /// Gain row laid out as CurrYearIncome, then set-off columns, then
                        /// CurrYrCapGain. It has StclSetoff30Per, StclSetoffAppRate and
                        /// StclSetoffDTAARate but no StclSetoff15Per and no Ltcl columns, so the
                        /// row has five keys under default naming.
                        /// </summary>
                        public class InStcg15PerJson
                        {
                            /// <summary>
                            /// CurrYearIncome and CurrYrCapGain are separate stored values; nothing
                            /// in this class computes one from the other and the set-off columns.
                            /// </summary>
                            public long CurrYearIncome { get; set; }

                            public long StclSetoff30Per { get; set; }

                            public long StclSetoffAppRate { get; set; }

                            public long StclSetoffDTAARate { get; set; }

                            public long CurrYrCapGain { get; set; }
                            //XSD - InStcg15PerTypeCurrYrLossesTypeScheduleCGNRI
                            //Rule - ITR4_RULE_24_21_5_B.1
                            //Error -  ItrScheduleCGBFLAStcl15PerTotalInvalid
                        }

                        //Located At-ITR5MainJson.ITR5Json.ScheduleCGJson["CapGain.CurrYrLosses.InStcg30Per"]
                        //XSD-eft:ScheduleCGNRI/eft:CurrYrLosses/eft:InStcg30Per 
                        public InStcg30PerJson InStcg30Per { get; set; }

                        /// <summary>
                        /// Same five-key layout as InStcg15PerJson, except that the missing set-off
                        /// column is StclSetoff30Per and StclSetoff15Per takes its place.
                        /// </summary>
                        public class InStcg30PerJson
                        {
                            public long CurrYearIncome { get; set; }

                            public long StclSetoff15Per { get; set; }

                            public long StclSetoffAppRate { get; set; }

                            public long StclSetoffDTAARate { get; set; }

                            public long CurrYrCapGain { get; set; }
                            //XSD - InStcg30PerTypeCurrYrLossesTypeScheduleCGNRI
                            //Rule - ITR4_RULE_24_21_5_B.1
                            //Error -  ItrScheduleCGBFLAStcl30PerTotalInvalid
                        }

                        //Located At-ITR5MainJson.ITR5Json.ScheduleCGJson["CapGain.CurrYrLosses.InStcgAppRate"]
                        //XSD-eft:ScheduleCGNRI/eft:CurrYrLosses/eft:InStcgAppRate
                        public InStcgAppRateJson InStcgAppRate { get; set; }
                        /// <summary>
                        /// Same layout again, with StclSetoffAppRate the column left out.
                        /// </summary>
                        public class InStcgAppRateJson
                        {
                            public long CurrYearIncome { get; set; }

                            public long StclSetoff15Per { get; set; }

                            public long StclSetoff30Per { get; set; }

                            public long StclSetoffDTAARate { get; set; }

                            public long CurrYrCapGain { get; set; }
                            //XSD - InStcgTypCurrYrLossesTypeScheduleCGNRI
                            //Rule - ITR4_RULE_24_21_5_B.1
                            //Error -  ItrScheduleCGBFLAStclAppTotalInvalid
                        }

                        //Located At-ITR5MainJson.ITR5Json.ScheduleCGJson["CapGain.CurrYrLosses.InStcgDTAARate"]
                        //XSD-eft:ScheduleCGNRI/eft:CurrYrLosses/eft:InStcgDTAARate
                        public InStcgDTAARateJson InStcgDTAARate { get; set; }

                        /// <summary>
                        /// Same layout, with StclSetoffDTAARate left out; each of the four
                        /// short-term rows drops exactly the one Stcl column that shares its own
                        /// suffix.
                        /// </summary>
                        public class InStcgDTAARateJson
                        {
                            public long CurrYearIncome { get; set; }

                            public long StclSetoff15Per { get; set; }

                            public long StclSetoff30Per { get; set; }

                            public long StclSetoffAppRate { get; set; }

                            public long CurrYrCapGain { get; set; }
                            //XSD - InStcgTypCurrYrLossesTypeScheduleCGNRI
                            //Rule - ITR4_RULE_24_21_5_B.1
                            //Error -  ItrScheduleCGBFLAStclDtaaTotalInvalid
                        }

                        //XSD-eft:ScheduleCGNRI/eft:CurrYrLosses/eft:InLtcg10Per
                        //Located At-ITR5MainJson.ITR5Json.ScheduleCGJson["CapGain.CurrYrLosses.InLtcg10Per"]

                        public InLtcg10PerJson InLtcg10Per { get; set; }
                        /// <summary>
                        /// Long-term rows are wider: beside CurrYearIncome and CurrYrCapGain they
                        /// carry all four Stcl columns plus the Ltcl columns of the other two
                        /// long-term rows. Here that means LtclSetOff20Per and LtclSetOffDTAARate,
                        /// with no LtclSetOff10Per, which makes eight keys in total.
                        /// </summary>
                        public class InLtcg10PerJson
                        {
                            public long CurrYearIncome { get; set; }

                            public long StclSetoff15Per { get; set; }

                            public long StclSetoff30Per { get; set; }

                            public long StclSetoffAppRate { get; set; }

                            public long StclSetoffDTAARate { get; set; }

                            public long LtclSetOff20Per { get; set; }

                            public long LtclSetOffDTAARate { get; set; }

                            public long CurrYrCapGain { get; set; }
                            //XSD - InLtcg10PerTypeCurrYrLossesTypeScheduleCGNRI
                            //Rule - ITR4_RULE_24_21_5_B.1
                            //Error -  ItrScheduleCGBFLALtcl10PerTotalInvalid
                        }

                        //XSD-eft:ScheduleCGNRI/eft:CurrYrLosses/eft:InLtcg20Per
                        //Located At-ITR5MainJson.ITR5Json.ScheduleCGJson["CapGain.CurrYrLosses.InLtcg20Per"]

                        public InLtcg20PerJson InLtcg20Per { get; set; }
                        /// <summary>
                        /// Eight keys as in InLtcg10PerJson, but the Ltcl pair is LtclSetOff10Per
                        /// and LtclSetOffDTAARate; LtclSetOff20Per is the one left out.
                        /// </summary>
                        public class InLtcg20PerJson
                        {
                            public long CurrYearIncome { get; set; }

                            public long StclSetoff15Per { get; set; }

                            public long StclSetoff30Per { get; set; }

                            public long StclSetoffAppRate { get; set; }

                            public long StclSetoffDTAARate { get; set; }

                            public long LtclSetOff10Per { get; set; }

                            public long LtclSetOffDTAARate { get; set; }

                            public long CurrYrCapGain { get; set; }
                            //XSD - InLtcg20PerTypeCurrYrLossesTypeScheduleCGNRI
                            //Rule - ITR4_RULE_24_21_5_B.1
                            //Error -  ItrScheduleCGBFLALtcl20PerTotalInvalid
                        }

                        //XSD-eft:ScheduleCGNRI/eft:CurrYrLosses/eft:InLtcgDTAARate
                        //Located At-ITR5MainJson.ITR5Json.ScheduleCGJson["CapGain.CurrYrLosses.InLtcgDTAARate"]

                        public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                        /// <summary>
                        /// Eight keys, with LtclSetOff10Per and LtclSetOff20Per present and
                        /// LtclSetOffDTAARate left out. StclSetoffDTAARate is still present because
                        /// the Stcl and Ltcl columns are kept apart.
                        /// </summary>
                        public class InLtcgDTAARateJson
                        {
                            public long CurrYearIncome { get; set; }

                            public long StclSetoff15Per { get; set; }

                            public long StclSetoff30Per { get; set; }

                            public long StclSetoffAppRate { get; set; }

                            public long StclSetoffDTAARate { get; set; }

                            public long LtclSetOff10Per { get; set; }

                            public long LtclSetOff20Per { get; set; }

                            public long CurrYrCapGain { get; set; }
                            //XSD - InLtcgTypCurrYrLossesTypeScheduleCGNRI
                            //Rule - ITR4_RULE_24_21_5_B.1
                            //Error -  ItrScheduleCGBFLALtclDtaaTotalInvalid
                        }
                        //XSD-eft:ScheduleCGNRI/eft:CurrYrLosses/eft:TotLossSetOff
                        public TotLossSetOffJson TotLossSetOff { get; set; }
                        /// <summary>
                        /// Uses the same seven column names as InLossSetOffJson. The class sums
                        /// nothing, so any total here is only what the JSON or the caller put in.
                        /// </summary>
                        public class TotLossSetOffJson
                        {
                            public long StclSetoff15Per { get; set; }

                            public long StclSetoff30Per { get; set; }

                            public long StclSetoffAppRate { get; set; }

                            public long StclSetoffDTAARate { get; set; }

                            public long LtclSetOff10Per { get; set; }

                            public long LtclSetOff20Per { get; set; }

                            public long LtclSetOffDTAARate { get; set; }

                            //Rule - ITR4_RULE_24_21_6_D.1
                            //Error -  ItrScheduleCGNriCYLToTotalInvalid
                        }
                        //XSD-eft:ScheduleCGNRI/eft:CurrYrLosses/eft:LossRemainSetOff

                        public LossRemainSetOffJson LossRemainSetOff { get; set; }

                        /// <summary>
                        /// Another seven-column row with the InLossSetOffJson names. Like the other
                        /// totals it is held as read, and a missing object stays null and is
                        /// written as null because the property above has no Ignore setting.
                        /// </summary>
                        public class LossRemainSetOffJson
                        {
                            public long StclSetoff15Per { get; set; }

                            public long StclSetoff30Per { get; set; }

                            public long StclSetoffAppRate { get; set; }

                            public long StclSetoffDTAARate { get; set; }

                            public long LtclSetOff10Per { get; set; }

                            public long LtclSetOff20Per { get; set; }

                            public long LtclSetOffDTAARate { get; set; }

                            // Rule - ITR2_RULE_24_21_7_E.1
                            //Error -  ItrScheduleCGNriCYLLossRemainSetOffInvalid
                        }
                    }

                    //Located At-ITR5MainJson.ITR5Json.ScheduleCGJson.AccruOrRecOfCGJson["ITR5MainJson.ITR5Json.ScheduleCGJson.AccruOrRecOfCGJson"]
                    //  eft:ShortTermUnder15Per
                    //  eft:ShortTermUnder30Per
                    //  eft:ShortTermUnderAppRate
                    //  eft:ShortTermUnderDTAARate
                    //  eft:LongTermUnder10Per
                    //  eft:LongTermUnder20Per
                    //  eft:LongTermUnderDTAARate
                    // eft:VDATrnsfGainsUnder30Per


                    public class AccruOrRecOfCGJson
                    {
                        //Rule - ITR5_RULE_24_21_5_G.1
                        //Error - ItrAccuredOrReceivedCapitalGainTotInvalid
                        //XSD-eft:ShortTermUnder15Per
                        public ShortTermUnder15PerJson ShortTermUnder15Per { get; set; }

                        /// <summary>
                        /// Each of the eight accrual wrappers holds only a DateRange. They are
                        /// separate types with an identical shape, so in the JSON only the key
                        /// under AccruOrRecOfCG, such as ShortTermUnder30Per, tells the categories
                        /// apart.
                        /// </summary>
                        public class ShortTermUnder15PerJson
                        {
                            /// <summary>
                            /// This property has no NullValueHandling attribute, so under default
                            /// settings an unset DateRange is written as null rather than left out.
                            /// The same holds for every wrapper below.
                            /// </summary>
                            public DateRangeJson DateRange { get; set; }
                        }

                        //XSD-eft:ShortTermUnder30Per
                        public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }

                        public class ShortTermUnder30PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }

                        //XSD-eft:ShortTermUnderAppRate
                        public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }

                        public class ShortTermUnderAppRateJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }

                        //XSD-eft:ShortTermUnderDTAARate
                        public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }

                        public class ShortTermUnderDTAARateJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }

                        //XSD-eft:LongTermUnder10Per
                        public LongTermUnder10PerJson LongTermUnder10Per { get; set; }

                        public class LongTermUnder10PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }

                        //XSD-eft:LongTermUnder20Per
                        public LongTermUnder20PerJson LongTermUnder20Per { get; set; }

                        public class LongTermUnder20PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }

                        //XSD-eft:LongTermUnderDTAARate
                        public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }

                        public class LongTermUnderDTAARateJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }

                        //XSD-eft:VDATrnsfGainsUnder30Per
                        public VDATrnsfGainsUnder30PerJson VDATrnsfGainsUnder30Per { get; set; }
                        /// <summary>
                        /// This is the eighth wrapper. It is typed like the seven capital-gain ones
                        /// and uses the same DateRangeJson.
                        /// </summary>
                        public class VDATrnsfGainsUnder30PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Holds a list of per-section rows beside ExemptionGrandTotal. The model does not
                /// add up ExemptionAmount across the rows, so the grand total is whatever the JSON
                /// carried.
                /// </summary>
                public class ExemptionOrDednUs54JSon
                {
                    //Located At-ITR5MainJson.ITR5Json.ExemptionOrDednUs54JSon["ExemptionOrDednUs54JSon"]
                    //XSD -//eft:ITR5/eft:ExemptionOrDednUs54/eft:ExemptionOrDednUs54Dtls
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                    /// <summary>
                    /// This total is written even when it is 0, because a long is never null. The
                    /// Ignore setting above skips only a null list, so an empty list is still
                    /// written as [].
                    /// </summary>
                    public long ExemptionGrandTotal { get; set; }

                    /// <summary>
                    /// ExemptionSecCode is carried as a raw string with no check against any list
                    /// of codes in this class, and ExemptionAmount holds whole numbers only.
                    /// </summary>
                    public class ExemptionOrDednUs54DtlsJson
                    {
                        //Located At-ITR5MainJson.ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson["ExemptionOrDednUs54Dtls"]
                        //XSD -//eft:ITR5/eft:ExemptionOrDednUs54/eft:ExemptionOrDednUs54Dtls/eft:ExemptionSecCode
                        public string ExemptionSecCode { get; set; }

                        //Located At-ITR5MainJson.ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson["ExemptionOrDednUs54Dtls"]
                        //XSD -//eft:ITR5/eft:ExemptionOrDednUs54/eft:ExemptionOrDednUs54Dtls/eft:ExemptionAmount
                        public long ExemptionAmount { get; set; }
                        //Business-Rule ExemptionOrDednUs54DtlsInvalid  ITR3_RULE_6_6_4_F
                        //Business-Rule ExemptionUs54FSECErrInvalid  ITR3_RULE_6_1_5   
                    }
                }
                /// <summary>
                /// Share-sale schedule made of a row list plus eight aggregate longs. The Ignore
                /// attribute drops the list from output when it is null, while the eight totals are
                /// always written, 0 if unset.
                /// </summary>
                public class Schedule112AJson
                {
                    //Rule- ITR4_RULE_24_24_3.2
                    //XSD-Schedule112A
                    //Located At-ITR5MainJson.ITR5Json.ScheduleOSJson.Schedule112ADtlsJson["SharesOnOrBefore"]
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                    /// <summary>
                    /// The totals are longs while several row fields are doubles. A row
                    /// AcquisitionCost such as 1500.75 keeps its fraction, but AcquisitionCost112A
                    /// can hold only a whole number.
                    /// </summary>
                    public long SaleValue112A { get; set; }
                    public long CostAcqWithoutIndx112A { get; set; }
                    public long AcquisitionCost112A { get; set; }
                    /// <summary>
                    /// Under default naming the JSON key is exactly LTCGBeforelowerB1B2112A. The
                    /// matching row field below is spelled LTCGBeforelower6and11, so the two keys
                    /// are not interchangeable.
                    /// </summary>
                    public long LTCGBeforelowerB1B2112A { get; set; }
                    public long FairMktValueCapAst112A { get; set; }
                    public long ExpExclCnctTransfer112A { get; set; }
                    public long Deductions112A { get; set; }
                    /// <summary>
                    /// Balance112A is not derived from Deductions112A or the other totals here.
                    /// </summary>
                    public long Balance112A { get; set; }


                    /// <summary>
                    /// One row per share or unit sold. NumSharesUnits, SalePricePerShareUnit,
                    /// AcquisitionCost, FairMktValuePerShareunit and ExpExclCnctTransfer are
                    /// doubles, and the rest of the amounts are longs. This row has no
                    /// ShouldSerialize method, so NumSharesUnits is written even when it is 0,
                    /// unlike in the 115AD row.
                    /// </summary>
                    public class Schedule112ADtlsJson
                    {
                        //XSD-Schedule112A/eft:ShareOnOrBefore
                        //Rule - ITR5_RULE_114.1
                        public string ShareOnOrBefore { get; set; }

                        //XSD-Schedule112A/eft:ISINCode
                        //Rule - ITR5_RULE_114.2
                        public string ISINCode { get; set; }

                        //XSD-Schedule112A/eft:ShareUnitName
                        //Rule - ITR5_RULE_114.3
                        public string ShareUnitName { get; set; }

                        //XSD-Schedule112A/eft:NumSharesUnits
                        //Rule - ITR5_RULE_114.4
                        public double NumSharesUnits { get; set; }

                        //XSD-Schedule112A/eft:SalePricePerShareUnit
                        //Rule - ITR5_RULE_114.5
                        public double SalePricePerShareUnit { get; set; }

                        //XSD-Schedule112A/eft:TotSaleValue
                        //Rule - ITR5_RULE_114.6
                        public long TotSaleValue { get; set; }

                        //XSD-Schedule112A/eft:CostAcqWithoutIndx
                        //Rule - ITR5_RULE_114.7
                        public long CostAcqWithoutIndx { get; set; }

                        //XSD-Schedule112A/eft:AcquisitionCost
                        //Rule - ITR5_RULE_114.8
                        public double AcquisitionCost { get; set; }

                        //XSD-Schedule112A/eft:LTCGBeforelowerB6B11
                        //Rule - ITR5_RULE_114.9
                        public long LTCGBeforelower6and11 { get; set; }

                        //XSD-Schedule112A/eft:FairMktValuePerShareunit
                        //Rule - ITR5_RULE_114.10
                        public double FairMktValuePerShareunit { get; set; }

                        //XSD-Schedule112A/eft:TotFairMktValueCapAst
                        //Rule - ITR5_RULE_114.11
                        public long TotFairMktValueCapAst { get; set; }

                        //XSD-Schedule112A/eft:ExpExclCnctTransfer
                        //Rule - ITR5_RULE_114.12
                        public double ExpExclCnctTransfer { get; set; }

                        //XSD-Schedule112A/eft:TotalDeductions
                        //Rule - ITR5_RULE_114.13
                        public long TotalDeductions { get; set; }

                        //XSD-Schedule112A/eft:Balance
                        //Rule - ITR5_RULE_114.14
                        public long Balance { get; set; }


                    }

                }
                /// <summary>
                /// Same shape as Schedule112AJson, with totals ending in 115AD and a row list
                /// omitted when null. The only difference in behaviour is the ShouldSerialize
                /// method in its row class.
                /// </summary>
                public class Schedule115ADJson
                {
                    //Rule- ITR6_RULE_23_60_2.1
                    //XSD-eft:ITR6/eft:Schedule115AD
                    //Located At-ITR6MainJson.ITR6Json.ScheduleOSJson.Schedule115ADDtlsJson["SharesOnOrBefore"]
                    //Schedule115ADDtls

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }
                    /// <summary>
                    /// The eight totals are longs, always written, and held as read rather than
                    /// computed from the rows.
                    /// </summary>
                    public long SaleValue115AD { get; set; }
                    public long CostAcqWithoutIndx115AD { get; set; }
                    public long AcquisitionCost115AD { get; set; }
                    /// <summary>
                    /// The key is LTCGBeforelowerB1B2115AD, while the row field keeps the spelling
                    /// LTCGBeforelower6and11.
                    /// </summary>
                    public long LTCGBeforelowerB1B2115AD { get; set; }
                    public long FairMktValueCapAst115AD { get; set; }
                    public long ExpExclCnctTransfer115AD { get; set; }
                    public long Deductions115AD { get; set; }
                    public long Balance115AD { get; set; }


                    /// <summary>
                    /// Field set and types match Schedule112ADtlsJson one for one, so a row can be
                    /// mapped across by name. The exception is that this class can omit
                    /// NumSharesUnits from output.
                    /// </summary>
                    public class Schedule115ADDtlsJson
                    {
                        //XSD-Schedule112A/eft:ShareOnOrBefore
                        //Rule - ITR6_RULE_23.2
                        public string ShareOnOrBefore { get; set; }

                        //XSD-Schedule112A/eft:ISINCode
                        //Rule - ITR6_RULE_23.3
                        public string ISINCode { get; set; }

                        //XSD-Schedule112A/eft:ShareUnitName
                        //Rule - ITR6_RULE_23.4
                        public string ShareUnitName { get; set; }

                        //XSD-Schedule112A/eft:NumSharesUnits
                        //Rule - ITR6_RULE_23.5
                        public double NumSharesUnits { get; set; }

                        //Conditional-tag
                        public bool ShouldSerializeNumSharesUnits()
                        {
                            // Json.NET calls a public method named ShouldSerialize plus the
                            // property name before it writes NumSharesUnits. The comparison is
                            // exact: 0.0 and -0.0 both count as zero and drop the key, while 0.001
                            // or 12.5 keep it. Reading is unaffected, so a value present in the
                            // JSON is still assigned.
                            if (NumSharesUnits != 0.00)
                            {
                                // Nonzero count: the key is written with its value.
                                return true;
                            }
                            // Zero count: the key is left out of this row entirely rather than
                            // written as 0.
                            return false;
                        }

                        //XSD-Schedule112A/eft:SalePricePerShareUnit
                        //Rule - ITR6_RULE_23.6
                        public double SalePricePerShareUnit { get; set; }

                        //XSD-Schedule112A/eft:TotSaleValue
                        //Rule - ITR6_RULE_23.7
                        public long TotSaleValue { get; set; }

                        //XSD-Schedule112A/eft:CostAcqWithoutIndx
                        //Rule - ITR6_RULE_23.8
                        public long CostAcqWithoutIndx { get; set; }

                        //XSD-Schedule112A/eft:AcquisitionCost
                        //Rule - ITR6_RULE_23.9
                        public double AcquisitionCost { get; set; }

                        //XSD-Schedule112A/eft:LTCGBeforelowerB6B11
                        //Rule - ITR6_RULE_23.10
                        public long LTCGBeforelower6and11 { get; set; }

                        //XSD-Schedule112A/eft:FairMktValuePerShareunit
                        //Rule - ITR6_RULE_23.11
                        public double FairMktValuePerShareunit { get; set; }

                        //XSD-Schedule112A/eft:TotFairMktValueCapAst
                        //Rule - ITR6_RULE_23.12
                        public long TotFairMktValueCapAst { get; set; }

                        //XSD-Schedule112A/eft:ExpExclCnctTransfer
                        //Rule - ITR6_RULE_23.13
                        public double ExpExclCnctTransfer { get; set; }

                        //XSD-Schedule112A/eft:TotalDeductions
                        //Rule - ITR6_RULE_23.14
                        public long TotalDeductions { get; set; }

                        //XSD-Schedule112A/eft:Balance
                        //Rule - ITR6_RULE_23.15
                        public long Balance { get; set; }
                    }
                }
                /// <summary>
                /// Holds the ScheduleVDADtls rows plus the longs TotIncCapGain and TotIncBusiness.
                /// The list is omitted from output when null, and both totals are always written.
                /// </summary>
                public class ScheduleVDAJson
                {
                    //Rule- ITR4_RULE_24_24_3.4
                    //XSD-eft:ScheduleVDA/eft:ScheduleVDADtls
                    public class ScheduleVDADtlsJson
                    {
                        /// <summary>
                        /// Both dates are plain strings, so the serializer passes the JSON text
                        /// through without parsing it. Neither the format nor the order of
                        /// acquisition and transfer is checked in this class.
                        /// </summary>
                        public string DateofAcquisition { get; set; }

                        /// <summary>
                        /// The same applies to HeadUndIncTaxed below, which holds free text with no
                        /// fixed set of values here.
                        /// </summary>
                        public string DateofTransfer { get; set; }

                        //XSD-eft:ScheduleVDA/eft:ScheduleVDADtls/eft:HeadUndIncTaxed
                        public string HeadUndIncTaxed { get; set; }

                        //XSD-eft:ScheduleVDA/eft:ScheduleVDADtls/eft:AcquisitionCost                                
                        public long AcquisitionCost { get; set; }

                        //XSD-eft:ScheduleVDA/eft:ScheduleVDADtls/eft:ConsidReceived                            
                        public long ConsidReceived { get; set; }

                        //XSD-eft:ScheduleVDA/eft:ScheduleVDADtls/eft:IncomeFromVDA
                        public long IncomeFromVDA { get; set; }


                    }

                    //Rule- ITR5_RULE_6_4_4.2
                    //XSD-//eft:ScheduleVDA/eft:ScheduleVDADtls
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                    /// <summary>
                    /// Both totals are stored as read. The model does not split or sum
                    /// IncomeFromVDA across the rows by HeadUndIncTaxed.
                    /// </summary>
                    public long TotIncCapGain { get; set; }
                    public long TotIncBusiness { get; set; }
                }
                public partial class ScheduleOSJson
                {
                    //Rule- ITR4_RULE_24_24_3.3
                    //XSD-ScheduleOS
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                    /// <summary>
                    /// Plain long with no attribute, so it is always written and is 0 when absent.
                    /// </summary>
                    public long TotOthSrcNoRaceHorse { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                    /// <summary>
                    /// Like TotOthSrcNoRaceHorse, this figure is held independently of the nested
                    /// objects and is not derived from them here.
                    /// </summary>
                    public long IncChargeableFrmOthSrc { get; set; }
                    /// <summary>
                    /// IncFrmLottery has no NullValueHandling.Ignore, unlike the objects around it.
                    /// When it is unset the output contains "IncFrmLottery": null instead of
                    /// leaving the key out.
                    /// </summary>
                    public IncFrmLotteryJson IncFrmLottery { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncFrmOnGamesJson IncFrmOnGames { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                    /// <summary>
                    /// This object and the dividend objects that follow are omitted from output
                    /// when null. Only their key names, which follow the property names under
                    /// default settings, separate one dividend category from another.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendDTAAJSon DividendDTAA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115A1aAJson DividendIncUs115A1aA { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115ACJSon DividendIncUs115AC { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115AD1iDivJSon DividendIncUs115AD1iDiv { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DividendIncUs115AD1IBdSon DividendIncUs115AD1IBd { get; set; }


                    /// <summary>
                    /// A flat set of long amounts with a few nested groups. Fields such as
                    /// DividendGross, DividendOthThan22e and Dividend22e, or InterestGross and the
                    /// interest fields after it, are stored separately, and none is computed from
                    /// another in this class.
                    /// </summary>
                    public class IncOthThanOwnRaceHorseJson
                    {
                        public long GrossIncChrgblTaxAtAppRate { get; set; }

                        public long DividendGross { get; set; }

                        public long DividendOthThan22e { get; set; }

                        public long Dividend22e { get; set; }

                        public long InterestGross { get; set; }

                        public long IntrstFrmSavingBank { get; set; }

                        public long IntrstFrmTermDeposit { get; set; }

                        public long IntrstFrmIncmTaxRefund { get; set; }

                        public long NatofPassThrghIncome { get; set; }

                        public long IntrstFrmOthers { get; set; }

                        public long RentFromMachPlantBldgs { get; set; }

                        /// <summary>
                        /// Tot562x and the five fields ending in 562x, along with
                        /// SumRecdPrYrBusTRU562xii, are independent longs, and any relation among
                        /// them is left to the data supplied.
                        /// </summary>
                        public long Tot562x { get; set; }

                        public long Aggrtvaluewithoutcons562x { get; set; }

                        public long Immovpropwithoutcons562x { get; set; }

                        public long Immovpropinadeqcons562x { get; set; }

                        public long Anyotherpropwithoutcons562x { get; set; }

                        public long Anyotherpropinadeqcons562x { get; set; }

                        public long SumRecdPrYrBusTRU562xii { get; set; }


                        public long AnyOtherIncome { get; set; }

                        /// <summary>
                        /// Omitted from output when null, so a return with no such block writes no
                        /// OthersInc key at all.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OthersIncJson OthersInc { get; set; }

                        public long IncChargeableSpecialRates { get; set; }

                        public long LtryPzzlChrgblUs115BB { get; set; }

                        public long IncChrgblUs115BBE { get; set; }

                        public long IncChrgblUs115BBJ { get; set; }

                        public long CashCreditsUs68 { get; set; }

                        public long UnExplndInvstmntsUs69 { get; set; }

                        public long UnExplndMoneyUs69A { get; set; }

                        public long UnDsclsdInvstmntsUs69B { get; set; }

                        public long UnExplndExpndtrUs69C { get; set; }

                        public long AmtBrwdRepaidOnHundiUs69D { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                        /// <summary>
                        /// The wrapper object is skipped when null because of the attribute above.
                        /// Its TaxAccmltdBalRecPFDtls list has no attribute, so an unset list
                        /// inside a present wrapper is written as null.
                        /// </summary>
                        public class TaxAccumulatedBalRecPFJson
                        {
                            public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                            public class TaxAccmltdBalRecPFDtlsJson
                            {
                                /// <summary>
                                /// AssessmentYear is kept as a string, so its text is passed
                                /// through exactly as the JSON holds it.
                                /// </summary>
                                public string AssessmentYear { get; set; }

                                public long IncomeBenefit { get; set; }

                                public long TaxBenefit { get; set; }
                            }
                            /// <summary>
                            /// TotalIncomeBenefit and TotalTaxBenefit are stored values and are not
                            /// computed from IncomeBenefit and TaxBenefit in the rows.
                            /// </summary>
                            public long TotalIncomeBenefit { get; set; }
                            public long TotalTaxBenefit { get; set; }
                        }

                        public long OthersGross { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }
                        /// <summary>
                        /// This row type and PTIOthersGrossDtlsJson below share an identical shape
                        /// but are separate types, and each belongs only to its own list.
                        /// </summary>
                        public class OthersGrossDtlsJson
                        {
                            public string SourceDescription { get; set; }

                            public long SourceAmount { get; set; }
                        }

                        /// <summary>
                        /// PassThrIncOSChrgblSplRate is a single long kept apart from the
                        /// PTIOthersGrossDtls rows; no sum ties the two together here.
                        /// </summary>
                        public long PassThrIncOSChrgblSplRate { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }
                        public class PTIOthersGrossDtlsJson
                        {
                            public string SourceDescription { get; set; }

                            public long SourceAmount { get; set; }
                        }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                        /// <summary>
                        /// Omitted from output when null. Inside it, TotalAmtTaxUsDTAASchOs is
                        /// always written while NRIOsDTAA, having no attribute, is written as null
                        /// when unset.
                        /// </summary>
                        public class IncChargblSplRateOSJson
                        {
                            public long TotalAmtTaxUsDTAASchOs { get; set; }
                            public NRIOsDTAAJson NRIOsDTAA { get; set; }
                            public class NRIOsDTAAJson
                            {
                                /// <summary>
                                /// This list has no Ignore attribute either, so a present NRIOsDTAA
                                /// with no rows writes NRIDTAADtlsSchOS as null unless a list is
                                /// assigned.
                                /// </summary>
                                public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }
                                public class NRIDTAADtlsSchOSJson
                                {
                                    public long DTAAamt { get; set; }

                                    public string NatureOfIncome { get; set; }

                                    public string CountryName { get; set; }

                                    /// <summary>
                                    /// The code is a plain string and is not checked against a
                                    /// country list or against CountryName in this class.
                                    /// </summary>
                                    public string CountryCodeExcludingIndia { get; set; }

                                    public long DTAAarticle { get; set; }

                                    /// <summary>
                                    /// RateAsPerTreaty is a double and can hold a rate like 12.5.
                                    /// RateAsPerITAct and ApplicableRate below are longs and hold
                                    /// whole numbers only, so the three rate fields cannot be
                                    /// copied into one another without conversion.
                                    /// </summary>
                                    public double RateAsPerTreaty { get; set; }

                                    /// <summary>
                                    /// TaxRescertifiedFlag and ItemNoincl are free strings, and
                                    /// this class puts no allowed values on them.
                                    /// </summary>
                                    public string TaxRescertifiedFlag { get; set; }

                                    public string ItemNoincl { get; set; }

                                    public long RateAsPerITAct { get; set; }

                                    public long ApplicableRate { get; set; }


                                }
                            }
                        }

                        /// <summary>
                        /// There is no Ignore attribute here, so when Deductions is unset the
                        /// output contains "Deductions": null.
                        /// </summary>
                        public DeductionsJSon Deductions { get; set; }
                        public class DeductionsJSon
                        {
                            public long Expenses { get; set; }

                            public long UsrIntExp57 { get; set; }

                            public long IntExp57 { get; set; }

                            public long Depreciation { get; set; }

                            /// <summary>
                            /// TotDeductions is stored, not computed from Expenses, UsrIntExp57,
                            /// IntExp57 and Depreciation; a value of 0 may simply mean the key was
                            /// absent.
                            /// </summary>
                            public long TotDeductions { get; set; }
                            //XSD - TotDeductionsScheduleOS 
                            // Rule - ITR4_RULE_24_24_7.6
                            // Error - TotDeductionsScheduleOSInvalid

                        }


                        public long AmtNotDeductibleUs58 { get; set; }
                        public long ProfitChargTaxUs59 { get; set; }
                        /// <summary>
                        /// AmtNotDeductibleUs58, ProfitChargTaxUs59 and BalanceNoRaceHorse are
                        /// plain longs that are always written, and BalanceNoRaceHorse is not
                        /// derived from the fields above it here.
                        /// </summary>
                        public long BalanceNoRaceHorse { get; set; }
                        //XSD - IncomeFromOwnRaceHorseScheduleOS 
                        // Rule - ITR4_RULE_24_24_7.1
                        // Error - ItrIncomeFromOwnRaceHorseScheduleOSInvalid

                        //XSD - BalanceNoRaceHorse
                        // Rule - ITR4_RULE_24_24_7.2
                        // Error - ItrIncomefromNotownRaceHorseScheduleOSInvalid
                    }
                    /// <summary>
                    /// Five longs from Receipts to BalanceOwnRaceHorse, each stored as read. The
                    /// class holds no subtraction, and the property that refers to it is omitted
                    /// from output when null.
                    /// </summary>
                    public class IncFromOwnHorseJson
                    {
                        public long Receipts { get; set; }

                        public long DeductSec57 { get; set; }

                        public long AmtNotDeductibleUs58 { get; set; }

                        public long ProfitChargTaxUs59 { get; set; }

                        public long BalanceOwnRaceHorse { get; set; }
                    }
                    /// <summary>
                    /// The ScheduleOS date ranges here use DateRangeTypeOSJson, a different type
                    /// from the DateRangeJson used by the capital-gain accrual wrappers, so the two
                    /// are not interchangeable.
                    /// </summary>
                    public class DividendIncUs115BBDAJson
                    {
                        //Located At-ITR5MainJson.ITR5Json.DividendIncUs115BBDAJson["ITR5MainJson.ITR5Json.DividendIncUs115BBDAJson"]
                        //"ScheduleOS/IncOthThanOwnRaceHorse/DividendIncUs115BBDA/DateRange",
                        public DateRangeTypeOSJson DateRange { get; set; }

                    }
                    /// <summary>
                    /// Same single-property shape as DividendIncUs115BBDAJson. This is the object
                    /// behind IncFrmLottery, which is written as null when unset.
                    /// </summary>
                    public class IncFrmLotteryJson
                    {
                        //Located At-ITR5MainJson.ITR5Json.IncFrmLotteryJson["ITR5MainJson.ITR5Json.IncFrmLotteryJson"]
                        //IncFrmLottery/DateRange
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                    /// <summary>
                    /// Another single-DateRange wrapper with the same shape. The IncFrmOnGames
                    /// property that uses it is omitted from output when null.
                    /// </summary>
                    public class IncFrmOnGamesJson
                    {
                        //Located At-ITR5MainJson.ITR5Json.IncFrmOnGamesJson["ITR5MainJson.ITR5Json.IncFrmOnGamesJson"]
                        //ScheduleOS/IncOthThanOwnRaceHorse/IncFrmOnGames/DateRange
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                    /// <summary>
                    /// A fourth wrapper identical in shape to the three above. Only the key
                    /// DividendDTAA in the parent object separates it from the others in the JSON.
                    /// </summary>
                    public class DividendDTAAJSon
                    {
                        //Located At-ITR5MainJson.ITR5Json.DividendDTAAJSon["ITR5MainJson.ITR5Json.DividendDTAAJSon"]
                        //ScheduleOS/IncOthThanOwnRaceHorse/DividendIncUs115BBDA/DateRange
                        public DateRangeTypeOSJson DateRange { get; set; }
                    }
                }
            }
        }
    }
}

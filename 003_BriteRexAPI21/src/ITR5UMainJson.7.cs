/*
 * Plain data classes that Newtonsoft.Json writes to and reads from JSON for one return's
 * deduction, exempt-income, pass-through, transfer-pricing and foreign-income schedules. They do
 * no arithmetic and hold no state beyond their own properties. A caller fills the nested objects
 * and hands the outermost one to the serializer. Two mechanisms trim the output: a per-property
 * NullValueHandling.Ignore drops a null object or list, and a public ShouldSerialize method named
 * after a property drops that property whenever it returns false. Each total here is a stored long
 * that the caller must set and keep consistent with its detail rows.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5UMainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class Schedule80_ICJson
                {
                    public partial class DeductInNorthEastJson
                    {
                        /// <summary>
                        /// These four state objects carry no Ignore attribute, so under
                        /// Newtonsoft's default settings a null one is written as JSON null. Only
                        /// the lists inside them are dropped when null.
                        /// </summary>
                        public Mizoram_UndJson Mizoram_Und { get; set; }
                        public Meghalaya_UndJson Meghalaya_Und { get; set; }
                        public Nagaland_UndJson Nagaland_Und { get; set; }
                        public Tripura_UndJson Tripura_Und { get; set; }
                        /// <summary>
                        /// Nothing in these classes adds up the per-state rows, so the caller must
                        /// set this total from the DeductAmountSec80 values it placed in the lists.
                        /// </summary>
                        public long TotDeductInNorthEast { get; set; }
                        /// <summary>
                        /// All seven state classes below have the same two members. Because they
                        /// are separate types, a shape change meant for every state has to be
                        /// repeated in each one.
                        /// </summary>
                        public class Assam_UndJson
                        {
                            /// <summary>
                            /// This property has no guard, so a null code is written as null and an
                            /// empty code is written as "".
                            /// </summary>
                            public string Sch80LocOrDescCode { get; set; }
                            /// <summary>
                            /// With Ignore, a null list is left out of the JSON, but an empty list
                            /// is still written as []. When reading JSON without this key the list
                            /// stays null, so code that walks it must check for null first.
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        public class ArunachalPradesh_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        public class Manipur_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        public class Mizoram_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        public class Meghalaya_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        public class Nagaland_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        public class Tripura_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Holds thirteen groups of three members, each group being a Code string, a plain
                /// long and an Amt long. Every long defaults to 0 and is always written, so unused
                /// groups appear as zeros rather than being omitted.
                /// </summary>
                public class Schedule80PJson
                {
                    /// <summary>
                    /// The Code strings have no attribute or ShouldSerialize method, so a null is
                    /// emitted as JSON null under default settings.
                    /// </summary>
                    public string Sec80P2aiCode { get; set; }
                    public long Sec80P2ai { get; set; }
                    public long Sec80P2aiAmt { get; set; }
                    public string Sec80P2aiiCode { get; set; }
                    public long Sec80P2aii { get; set; }
                    public long Sec80P2aiiAmt { get; set; }
                    public string Sec80P2aiiiCode { get; set; }
                    public long Sec80P2aiii { get; set; }
                    public long Sec80P2aiiiAmt { get; set; }
                    public string Sec80P2aivCode { get; set; }
                    public long Sec80P2aiv { get; set; }
                    public long Sec80P2aivAmt { get; set; }
                    public string Sec80P2avCode { get; set; }
                    public long Sec80P2av { get; set; }
                    public long Sec80P2avAmt { get; set; }
                    public string Sec80P2aviCode { get; set; }
                    public long Sec80P2avi { get; set; }
                    public long Sec80P2aviAmt { get; set; }
                    public string Sec80P2aviiCode { get; set; }
                    public long Sec80P2avii { get; set; }
                    public long Sec80P2aviiAmt { get; set; }
                    public string Sec80P2bCode { get; set; }
                    public long Sec80P2b { get; set; }
                    public long Sec80P2bAmt { get; set; }
                    public string Sec80P2ciCode { get; set; }
                    public long Sec80P2ci { get; set; }
                    public long Sec80P2ciAmt { get; set; }
                    public string Sec80P2ciiCode { get; set; }
                    public long Sec80P2cii { get; set; }
                    public long Sec80P2ciiAmt { get; set; }
                    public string Sec80P2dCode { get; set; }
                    public long Sec80P2d { get; set; }
                    public long Sec80P2dAmt { get; set; }
                    public string Sec80P2eCode { get; set; }
                    public long Sec80P2e { get; set; }
                    public long Sec80P2eAmt { get; set; }
                    public string Sec80P2fCode { get; set; }
                    public long Sec80P2f { get; set; }
                    public long Sec80P2fAmt { get; set; }
                    /// <summary>
                    /// Both totals are set by the caller. No code here sums the thirteen groups
                    /// above.
                    /// </summary>
                    public long Sec80PTotal { get; set; }
                    public long Sec80PTotalAmt { get; set; }
                }
                /// <summary>
                /// Row type used by all seven state classes above, which find it by the ordinary
                /// outward name lookup of C# through their enclosing classes.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    /// <summary>
                    /// This is a long, so only whole amounts can be stored.
                    /// </summary>
                    public long DeductAmountSec80 { get; set; }
                }
                /// <summary>
                /// Holds two blocks with identical member lists. They are distinct types, so one
                /// cannot be assigned to the other, and a member added to one must also be added to
                /// the other if the two JSON shapes are to stay alike.
                /// </summary>
                public class ScheduleVIAJson
                {
                    public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                    public DeductUndChapVIAJson DeductUndChapVIA { get; set; }
                    /// <summary>
                    /// TotPartBchapterVIA, TotPartCchapterVIA and TotalChapVIADeductions are stored
                    /// values and are not derived from the section members around them.
                    /// </summary>
                    public class UsrDeductUndChapVIAJson
                    {
                        public long Section80G { get; set; }
                        public long Section80GGA { get; set; }
                        public long Section80GGC { get; set; }
                        public long TotPartBchapterVIA { get; set; }
                        public long Section80IA { get; set; }
                        public long Section80IAB { get; set; }
                        public long Section80IAC { get; set; }
                        public long Section80IB { get; set; }
                        public long Section80IBA { get; set; }
                        public long Section80IC { get; set; }
                        public long Section80JJA { get; set; }
                        public long Section80JJAA { get; set; }
                        public long Section80LA { get; set; }
                        public long Section80LA_1A { get; set; }
                        public long Section80P { get; set; }
                        public long TotPartCchapterVIA { get; set; }
                        public long TotalChapVIADeductions { get; set; }
                    }
                    /// <summary>
                    /// Has the same seventeen longs as the block above, and each one is written
                    /// even when it is zero.
                    /// </summary>
                    public class DeductUndChapVIAJson
                    {
                        public long Section80G { get; set; }
                        public long Section80GGA { get; set; }
                        public long Section80GGC { get; set; }
                        public long TotPartBchapterVIA { get; set; }
                        public long Section80IA { get; set; }
                        public long Section80IAB { get; set; }
                        public long Section80IAC { get; set; }
                        public long Section80IB { get; set; }
                        public long Section80IBA { get; set; }
                        public long Section80IC { get; set; }
                        public long Section80JJA { get; set; }
                        public long Section80JJAA { get; set; }
                        public long Section80LA { get; set; }
                        public long Section80LA_1A { get; set; }
                        public long Section80P { get; set; }
                        public long TotPartCchapterVIA { get; set; }
                        public long TotalChapVIADeductions { get; set; }
                    }
                }
                /// <summary>
                /// AdjustmentSec115JC has no Ignore attribute, so a null list is written as null,
                /// while the three longs are always written.
                /// </summary>
                public class ScheduleAMTJson
                {
                    public long TotalIncItem13 { get; set; }
                    public List<AdjustmentSec115JCJson> AdjustmentSec115JC { get; set; }
                    public long AdjustedUnderSec115JC { get; set; }
                    public long TaxPayableUnderSec115JC { get; set; }
                    /// <summary>
                    /// Total is stored next to the three claim amounts and the class never sums
                    /// them. For example, claims of 100, 200 and 0 leave Total at whatever the
                    /// caller set, which is 0 by default.
                    /// </summary>
                    public class AdjustmentSec115JCJson
                    {
                        public long DeductClaimSec6A { get; set; }
                        public long DeductClaimSec10AA { get; set; }
                        public long DeductClaimSec35AD { get; set; }
                        /// <summary>
                        /// A consumer comparing Total with its parts sees only what the caller
                        /// assigned.
                        /// </summary>
                        public long Total { get; set; }
                    }
                }
                /// <summary>
                /// Combines a credit summary with per-year rows. Every long is always written, the
                /// detail list only when it is non-null, and CurrAssYr only when it holds text.
                /// </summary>
                public class ScheduleAMTCJson
                {
                    public long TaxSection115JC { get; set; }
                    public long TaxOthProvisions { get; set; }
                    public long AmtTaxCreditAvailable { get; set; }
                    /// <summary>
                    /// A null list is omitted, but an empty list still appears as [].
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }
                    public string CurrAssYr { get; set; }
                    /// <summary>
                    /// Newtonsoft calls a public bool method named ShouldSerialize plus the
                    /// property name before writing that property. Null and "" both return false
                    /// here, so CurrAssYr = "" is omitted, which NullValueHandling alone would not
                    /// do. This method has no effect when reading JSON.
                    /// </summary>
                    public bool ShouldSerializeCurrAssYr()
                    {
                        if (string.IsNullOrEmpty(CurrAssYr))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// These current-year and Tot members are not computed from ScheduleAMTCDtls.
                    /// The caller keeps them in step with the rows.
                    /// </summary>
                    public long CurrYrAmtCreditFwd { get; set; }
                    public long CurrYrCreditBalBF { get; set; }
                    public long CurrYrCreditCarryFwd { get; set; }
                    public long TotAMTGross { get; set; }
                    public long TotSetOffEys { get; set; }
                    public long TotBalBF { get; set; }
                    public long TotAmtCreditUtilisedCY { get; set; }
                    public long TotBalAMTCreditCF { get; set; }
                    public long TaxSection115JD { get; set; }
                    public long AmtLiabilityAvailable { get; set; }
                    /// <summary>
                    /// Holds one row per assessment year. AssYr is a free string, and no format is
                    /// checked here.
                    /// </summary>
                    public class ScheduleAMTCDtlsJson
                    {
                        public string AssYr { get; set; }
                        public long AmtCreditFwd { get; set; }
                        public long AmtCreditSetOfEy { get; set; }
                        public long AmtCreditBalBroughtFwd { get; set; }
                        public long AmtCreditUtilized { get; set; }
                        /// <summary>
                        /// Each of the five amounts is stored independently; nothing here enforces
                        /// any relation between them.
                        /// </summary>
                        public long BalAmtCreditCarryFwd { get; set; }
                    }
                }
                /// <summary>
                /// TotSplRateInc and TotSplRateIncTax are stored totals and are not summed from
                /// SplCodeRateTax. The list has no Ignore attribute, so a null list is written as
                /// null.
                /// </summary>
                public class ScheduleSIJson
                {
                    public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                    public long TotSplRateInc { get; set; }
                    public long TotSplRateIncTax { get; set; }
                    /// <summary>
                    /// Holds one row per section code in SecCode.
                    /// </summary>
                    public class SplCodeRateTaxJson
                    {
                        public string SecCode { get; set; }
                        /// <summary>
                        /// This is the only double among these classes, so a fractional rate can be
                        /// stored, while incomes and taxes stay whole longs.
                        /// </summary>
                        public double SplRatePercent { get; set; }
                        public long SplRateInc { get; set; }
                        public long SplRateIncTax { get; set; }
                        public long SplTaxIncome { get; set; }
                        /// <summary>
                        /// Zero suppresses the property. A row with SplTaxIncome = 0 has no
                        /// SplTaxIncome key at all, while 5000 is written. Reading that JSON back
                        /// yields 0 because a missing long keeps its default. Negative values are
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeSplTaxIncome()
                        {
                            if (this.SplTaxIncome == 0)
                                return false;
                            return true;
                        }
                    }
                }
                /// <summary>
                /// PartnerInNumberOfFirms is stored separately and is not checked against the
                /// number of PartnerFirmDetails entries. The two totals are likewise not summed
                /// from the rows.
                /// </summary>
                public class ScheduleIFJson
                {
                    public long PartnerInNumberOfFirms { get; set; }
                    /// <summary>
                    /// A null list is omitted; an empty list is written as [].
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }
                    public long TotalProfitShareAmt { get; set; }
                    public long TotalFirmCapBalOn31Mar { get; set; }
                }
                /// <summary>
                /// Declared at the schedule level rather than inside ScheduleIFJson, and
                /// ScheduleIFJson refers to it by its short name.
                /// </summary>
                public class PartnerFirmDetailsJson
                {
                    public string FirmName { get; set; }
                    public string FirmPAN { get; set; }
                    /// <summary>
                    /// Held as a string rather than a bool, so the allowed values are whatever the
                    /// caller writes.
                    /// </summary>
                    public string IsLiableToAudit { get; set; }
                    /// <summary>
                    /// Returns false for null or "", which drops the key entirely; any other text,
                    /// even whitespace, is written.
                    /// </summary>
                    public bool ShouldSerializeIsLiableToAudit()
                    {
                        if (string.IsNullOrEmpty(IsLiableToAudit))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// Follows the same rule as IsLiableToAudit: the flag appears only when it has
                    /// text.
                    /// </summary>
                    public string Sec92EFirmFlag { get; set; }
                    public bool ShouldSerializeSec92EFirmFlag()
                    {
                        if (string.IsNullOrEmpty(Sec92EFirmFlag))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// This is a long, so a share such as 33.5 percent cannot be held. None of the
                    /// three amounts is derived from the others.
                    /// </summary>
                    public long ProfitSharePercent { get; set; }
                    public long ProfitShareAmt { get; set; }
                    public long FirmCapBalOn31Mar { get; set; }
                }
                /// <summary>
                /// Plain longs are always written. ExcNetAgriInc, OthersInc and
                /// IncNotChrgblAsPerDTAA are dropped when null, and IncChrgblAsPerDTAA and
                /// PassThrIncNotChrgblTax are dropped when zero. TotalExemptInc is not computed
                /// from the rest.
                /// </summary>
                public class ScheduleEIJson
                {
                    public long InterestInc { get; set; }
                    public long GrossAgriRecpt { get; set; }
                    public long ExpIncAgri { get; set; }
                    public long UnabAgriLossPrev8 { get; set; }
                    public long NetAgriIncRelateToRule7 { get; set; }
                    public long NetAgriIncOrOthrIncRule7 { get; set; }
                    /// <summary>
                    /// The wrapper is omitted when null, but its inner list has no attribute, so a
                    /// wrapper with a null list is written as an object whose list value is null.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                    public class ExcNetAgriIncJson
                    {
                        public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                        public class ExcNetAgriIncDtlsJson
                        {
                            public string NameOfDistrict { get; set; }
                            /// <summary>
                            /// PinCode and MeasurementOfLand are longs, so they are written as
                            /// unquoted numbers and cannot carry fractions. The two flags are free
                            /// strings and are written even when null.
                            /// </summary>
                            public long PinCode { get; set; }
                            public long MeasurementOfLand { get; set; }
                            public string AgriLandOwnedFlag { get; set; }
                            public string AgriLandIrrigatedFlag { get; set; }
                        }
                    }
                    /// <summary>
                    /// Dropped when null.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    /// <summary>
                    /// Others is a separate long that is always written, even as 0. Nothing links
                    /// it to the OthersInc object above.
                    /// </summary>
                    public long Others { get; set; }
                    /// <summary>
                    /// The wrapper is dropped when null; as with ExcNetAgriInc, a null inner list
                    /// is still written as null.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                    public class IncNotChrgblAsPerDTAAJson
                    {
                        public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                        public class IncNotChrgblAsPerDTAADtlsJson
                        {
                            public long AmountOfIncome { get; set; }
                            public string NatureOfIncome { get; set; }
                            /// <summary>
                            /// Drops NatureOfIncome when it is null or empty, so a row can appear
                            /// without that key.
                            /// </summary>
                            public bool ShouldSerializeNatureOfIncome()
                            {
                                if (string.IsNullOrEmpty(NatureOfIncome))
                                    return false;
                                return true;
                            }
                            public string CountryName { get; set; }
                            public string CountryCode { get; set; }
                            /// <summary>
                            /// ArticleOfDTAA is a long, so it is written as a number. CountryName,
                            /// CountryCode and HeadOfIncome have no guard and are written even when
                            /// null.
                            /// </summary>
                            public long ArticleOfDTAA { get; set; }
                            public string HeadOfIncome { get; set; }
                            public string TRCFlag { get; set; }
                            /// <summary>
                            /// TRCFlag appears only when it holds text.
                            /// </summary>
                            public bool ShouldSerializeTRCFlag()
                            {
                                if (string.IsNullOrEmpty(TRCFlag))
                                    return false;
                                return true;
                            }
                        }
                    }
                    public long IncChrgblAsPerDTAA { get; set; }
                    /// <summary>
                    /// Zero means absent: IncChrgblAsPerDTAA = 0 writes no key, while 1200 writes
                    /// 1200. The if/else is equivalent to returning value != 0.
                    /// </summary>
                    public bool ShouldSerializeIncChrgblAsPerDTAA()
                    {
                        if (this.IncChrgblAsPerDTAA == 0)
                            return false;
                        else return true;
                    }
                    public long PassThrIncNotChrgblTax { get; set; }

                    /// <summary>
                    /// Applies the same zero test to PassThrIncNotChrgblTax. Because a missing key
                    /// deserializes to 0, omitting it loses no information when the JSON is read
                    /// back.
                    /// </summary>
                    public bool ShouldSerializePassThrIncNotChrgblTax()
                    {
                        if (this.PassThrIncNotChrgblTax == 0)
                            return false;
                        else return true;
                    }
                    /// <summary>
                    /// Always written, and set by the caller.
                    /// </summary>
                    public long TotalExemptInc { get; set; }
                }
                /// <summary>
                /// Every nested object in a detail row carries Ignore, so a row shows only the
                /// income heads that were filled in.
                /// </summary>
                public class SchedulePTIJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                    public class SchedulePTIDtlsJson
                    {
                        /// <summary>
                        /// These three strings have no guard and are written even when null.
                        /// </summary>
                        public string InvstmntCvrdUs115UA115UB { get; set; }
                        public string BusinessName { get; set; }
                        public string BusinessPAN { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public SchedulePTITypeJson IncFromHP { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public IncClmdPTIJson IncClmdPTI { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Others { get; set; }
                        /// <summary>
                        /// A four-amount type used for house property and for each capital-gain
                        /// category. It differs from SchedulePTITypeOS23FBBJson below only by
                        /// CurrYrLossShareByInvstFund.
                        /// </summary>
                        public class SchedulePTITypeJson
                        {
                            public long AmountOfInc { get; set; }
                            public long CurrYrLossShareByInvstFund { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        /// <summary>
                        /// Holds six optional categories, each dropped when null. An instance whose
                        /// categories are all null serializes as {}.
                        /// </summary>
                        public class CapitalGainsPTIJson
                        {
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public SchedulePTITypeJson ShortTermCG { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public SchedulePTITypeJson STCG_Sec111A { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public SchedulePTITypeJson STCG_Others { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LongTermCG { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LTCG_Sec112A { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LTCG_Others { get; set; }
                        }
                        /// <summary>
                        /// TotalSec23FBB and Sec23FBB share one type, and SecBIncExmptDtl and
                        /// SecCIncExmptDtl share another. Each is omitted when null.
                        /// </summary>
                        public class IncClmdPTIJson
                        {
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                        }
                        /// <summary>
                        /// A three-amount type shared by the other-source heads, the dividend and
                        /// other heads, and the 23FBB entries. All three longs are always written.
                        /// </summary>
                        public class SchedulePTITypeOS23FBBJson
                        {
                            public long AmountOfInc { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        /// <summary>
                        /// Pairs a section code with a three-amount object. The code is always
                        /// written, and the amounts only when the object is non-null.
                        /// </summary>
                        public class SchedulePTIIncExmtTypeJson
                        {
                            public string SectionCode { get; set; }
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                        }
                    }
                }
                /// <summary>
                /// The tax amounts and TotalAmountDeposited are stored values, not computed from
                /// the primary adjustment or from the deposit rows.
                /// </summary>
                public class ScheduleTPSAJson
                {
                    public long AmtPrimaryAdjUs92CE_2A { get; set; }
                    /// <summary>
                    /// A null list is omitted; an empty list is written as [].
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<ScheduleTPSADtlsJSon> ScheduleTPSADtls { get; set; }
                    /// <summary>
                    /// Holds one row per financial year. FinYr is a free string.
                    /// </summary>
                    public class ScheduleTPSADtlsJSon
                    {
                        public string FinYr { get; set; }
                        public long Amount { get; set; }
                    }
                    /// <summary>
                    /// AdditionalIncTax18PercAbove, Surcharge12Perc, HealthEducationCess and
                    /// TotalAdditionalTax are not calculated from AmtPrimaryAdjUs92CE_2A here. The
                    /// caller assigns each one.
                    /// </summary>
                    public long AdditionalIncTax18PercAbove { get; set; }
                    public long Surcharge12Perc { get; set; }
                    public long HealthEducationCess { get; set; }
                    public long TotalAdditionalTax { get; set; }
                    public long TaxesPaid { get; set; }
                    public long NetTaxPayable { get; set; }
                    /// <summary>
                    /// The deposit rows are dropped when the list is null.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
                    /// <summary>
                    /// DateDep is a string, so the serializer writes it exactly as given and
                    /// applies no date formatting. SrlNoOfChaln is a long, so leading zeros in a
                    /// serial number cannot be kept.
                    /// </summary>
                    public class DtlsTaxesPaidJson
                    {
                        public string BSRCode { get; set; }
                        public string BankBranchName { get; set; }
                        public string DateDep { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }
                    /// <summary>
                    /// Not summed from the Amount values in DtlsTaxesPaid.
                    /// </summary>
                    public long TotalAmountDeposited { get; set; }
                }
                public partial class ScheduleFSIJson
                {
                    /// <summary>
                    /// This list has no Ignore attribute, unlike most lists here, so a null list is
                    /// written as null under default settings.
                    /// </summary>
                    public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                    public partial class ScheduleFSIDtlsJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string TaxIdentificationNo { get; set; }
                        /// <summary>
                        /// The three income heads share ScheduleFSIIncType and have no Ignore
                        /// attribute, so a null head is written as null unless the serializer
                        /// settings drop nulls.
                        /// </summary>
                        public ScheduleFSIIncType IncFromHP { get; set; }
                        public ScheduleFSIIncType IncFromBusiness { get; set; }
                        public ScheduleFSIIncType IncCapGain { get; set; }
                    }
                }
            }
        }
    }
}

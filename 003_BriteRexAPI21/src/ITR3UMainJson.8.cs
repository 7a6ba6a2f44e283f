/*
 * Declares nested data classes that Newtonsoft.Json writes to and reads from JSON. They cover
 * per-location deduction details, two parallel sets of deduction amounts, credit carry-forward
 * rows, special-rate income, specified persons, partner firms, exempt income, pass-through income,
 * an additional-tax block with payment rows, and income by country. The classes hold no logic
 * beyond auto-properties and Json.NET's ShouldSerialize convention: when writing, the serializer
 * calls a public bool method named ShouldSerialize plus a property name and skips that property if
 * the method returns false. Properties marked NullValueHandling.Ignore are also left out while
 * null. Neither rule applies on reading, where numeric fields missing from the input stay 0.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3UMainJson
    {

        public partial class ITRJSon
        {

            public partial class Schedule80_ICJSon {
                public partial class DeductInNorthEastJson
                {
                    public partial class Assam_UndJson
                    {
                        /// <summary>
                        /// Because the class is partial, this declaration adds only the
                        /// amount-detail list. The list is left out of the output while it is null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    /// <summary>
                    /// This class and the five after it each declare the same two members, a code
                    /// string and an amount-detail list. None of them declares a base type, so a
                    /// change to that shape has to be repeated in all six.
                    /// </summary>
                    public class ArunachalPradesh_UndJson
                    {

                        /// <summary>
                        /// This code string carries no attribute, so this class does not drop it
                        /// when it is null. What gets written for null is left to the serializer's
                        /// own settings.
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }


                        /// <summary>
                        /// A null list drops the key entirely. An empty list is not null, so it is
                        /// still written as an empty JSON array.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class Manipur_UndJson
                    {

                        public string Sch80LocOrDescCode { get; set; }


                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class Mizoram_UndJson
                    {

                        public string Sch80LocOrDescCode { get; set; }


                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class Meghalaya_UndJson
                    {

                        public string Sch80LocOrDescCode { get; set; }



                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class Nagaland_UndJson
                    {

                        public string Sch80LocOrDescCode { get; set; }


                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    public class Tripura_UndJson
                    {

                        public string Sch80LocOrDescCode { get; set; }


                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                }

            }

            /// <summary>
            /// Holds two blocks with the same deduction section names. The first block has
            /// per-field ShouldSerialize hooks and three extra user-type strings. The second writes
            /// every one of its fields.
            /// </summary>
            public class ScheduleVIAJSon
            {
                /// <summary>
                /// Neither child object carries a null-handling attribute, so an unset child
                /// reaches the serializer as null instead of being dropped here.
                /// </summary>
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }

                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }

                /// <summary>
                /// Only seven members can be omitted when writing. The three user-type strings are
                /// dropped when null or "", and Section80IA, Section80IB, Section80IC and
                /// Section80JJAA are dropped when 0. Every other long is always written, so
                /// Section80IAB = 0 still appears as "Section80IAB": 0.
                /// </summary>
                public class UsrDeductUndChapVIAJson

                {

                    /// <summary>
                    /// A long holds whole amounts only. If this key is missing when reading, the
                    /// property keeps its default of 0.
                    /// </summary>
                    public long Section80C { get; set; }

                    public long Section80CCC { get; set; }

                    public long Section80CCDEmployeeOrSE { get; set; }

                    public long Section80CCD1B { get; set; }

                    public long Section80CCDEmployer { get; set; }

                    public long Section80D { get; set; }

                    /// <summary>
                    /// The attribute and the hook below split the work. The attribute drops the
                    /// value when it is null, and the hook drops it when it is "". For example,
                    /// null is dropped by the attribute, "" is dropped by the hook, and "1" passes
                    /// both and is written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public string Section80DDUsrType { get; set; }

                    /// <summary>
                    /// Json.NET finds this method by its name alone. Renaming the property without
                    /// renaming the method silently stops the filtering. The != "" test returns
                    /// true for null, which is why the null case relies on the attribute above.
                    /// </summary>
                    public bool ShouldSerializeSection80DDUsrType()
                    {
                        if (Section80DDUsrType != "")
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// This amount has no hook, so it is written even when its user-type string
                    /// above is omitted.
                    /// </summary>
                    public long Section80DD { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public string Section80DDBUsrType { get; set; }

                    /// <summary>
                    /// Follows the same rule as the Section80DD user type: null is dropped by the
                    /// attribute and "" is dropped by this method.
                    /// </summary>
                    public bool ShouldSerializeSection80DDBUsrType()
                    {
                        if (Section80DDBUsrType != "")
                            return true;
                        else
                            return false;
                    }

                    public long Section80DDB { get; set; }

                    public long Section80E { get; set; }

                    public long Section80EE { get; set; }

                    public long Section80EEA { get; set; }

                    public long Section80EEB { get; set; }

                    public long Section80G { get; set; }

                    public long Section80GG { get; set; }

                    public long Section80GGC { get; set; }

                    /// <summary>
                    /// This subtotal is only stored. Nothing here adds up the section fields, so
                    /// whatever fills the object decides its value.
                    /// </summary>
                    public long TotPartBchapterVIA { get; set; }

                    public long Section80IA { get; set; }

                    /// <summary>
                    /// Only exactly 0 is tested, so a negative value such as -5 is still written.
                    /// Only 0 makes the key disappear.
                    /// </summary>
                    public bool ShouldSerializeSection80IA()
                    {
                        if (Section80IA != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Section80IAB has no hook, unlike the Section80IA field beside it, so 0 is
                    /// written here.
                    /// </summary>
                    public long Section80IAB { get; set; }

                    public long Section80IB { get; set; }

                    /// <summary>
                    /// Follows the same zero test as Section80IA: the key is dropped only when the
                    /// value is 0.
                    /// </summary>
                    public bool ShouldSerializeSection80IB()
                    {
                        if (Section80IB != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Section80IBA has no hook and is always written.
                    /// </summary>
                    public long Section80IBA { get; set; }

                    public long Section80IC { get; set; }

                    /// <summary>
                    /// Drops the key only when the value is 0; every other value, negatives
                    /// included, is written.
                    /// </summary>
                    public bool ShouldSerializeSection80IC()
                    {
                        if (Section80IC != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Section80JJA is always written, while Section80JJAA just below is dropped
                    /// when 0.
                    /// </summary>
                    public long Section80JJA { get; set; }

                    public long Section80JJAA { get; set; }

                    /// <summary>
                    /// Uses the same zero test as the other three section hooks in this class.
                    /// </summary>
                    public bool ShouldSerializeSection80JJAA()
                    {
                        if (Section80JJAA != 0)
                            return true;
                        else
                            return false;
                    }

                    public long Section80QQB { get; set; }

                    public long Section80RRB { get; set; }

                    public long TotPartCchapterVIA { get; set; }

                    public long Section80TTA { get; set; }

                    public long Section80TTB { get; set; }

                    /// <summary>
                    /// Uses the same pairing as the other user-type strings: the attribute removes
                    /// null, and the hook below removes "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public string Section80UUsrType { get; set; }

                    /// <summary>
                    /// The != "" test lets null through. The attribute above is what keeps a null
                    /// value out of the output.
                    /// </summary>
                    public bool ShouldSerializeSection80UUsrType()
                    {
                        if (Section80UUsrType != "")
                            return true;
                        else
                            return false;
                    }

                    public long Section80U { get; set; }

                    public long TotPartCAandDchapterVIA { get; set; }

                    /// <summary>
                    /// This grand total is stored as given and is not derived from the subtotals in
                    /// this class.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }

                }

                /// <summary>
                /// Uses the same section keys as the class above, minus the three user-type
                /// strings. It has no hooks or attributes, so every field, including each zero,
                /// appears in the output.
                /// </summary>
                public class DeductUndChapVIAJson
                {

                    public long Section80C { get; set; }

                    public long Section80CCC { get; set; }

                    public long Section80CCDEmployeeOrSE { get; set; }

                    public long Section80CCD1B { get; set; }

                    public long Section80CCDEmployer { get; set; }

                    public long Section80D { get; set; }

                    public long Section80DD { get; set; }

                    public long Section80DDB { get; set; }

                    public long Section80E { get; set; }

                    public long Section80EE { get; set; }

                    public long Section80EEA { get; set; }

                    public long Section80EEB { get; set; }

                    public long Section80G { get; set; }

                    public long Section80GG { get; set; }

                    public long Section80GGC { get; set; }

                    public long TotPartBchapterVIA { get; set; }

                    public long Section80IA { get; set; }

                    public long Section80IAB { get; set; }

                    public long Section80IB { get; set; }

                    public long Section80IBA { get; set; }

                    public long Section80IC { get; set; }

                    public long Section80JJA { get; set; }

                    public long Section80JJAA { get; set; }

                    public long Section80QQB { get; set; }

                    public long Section80RRB { get; set; }

                    public long TotPartCchapterVIA { get; set; }

                    public long Section80TTA { get; set; }

                    public long Section80TTB { get; set; }

                    public long Section80U { get; set; }

                    public long TotPartCAandDchapterVIA { get; set; }

                    public long TotalChapVIADeductions { get; set; }

                }

            }

            /// <summary>
            /// Four top-level values and one nested adjustment object. With no null-handling
            /// attribute on it, an unset AdjustmentSec115JC is passed to the serializer as null.
            /// </summary>
            public class ScheduleAMTJSon
            {
                public long TotalIncItem11 { get; set; }

                public AdjustmentSec115JCJson AdjustmentSec115JC { get; set; }

                public long AdjustedUnderSec115JC { get; set; }

                public long TaxPayableUnderSec115JC { get; set; }

                /// <summary>
                /// Total is a stored field. Setting the three claims to 100, 200 and 0 does not
                /// make Total 300; it keeps whatever value was assigned to it.
                /// </summary>
                public class AdjustmentSec115JCJson
                {

                    public long DeductClaimSec6A { get; set; }

                    public long DeductClaimSec10AA { get; set; }

                    public long DeductClaimSec35AD { get; set; }

                    public long Total { get; set; }

                }

            }

            /// <summary>
            /// Holds credit figures, a row list that is dropped when null, and an assessment-year
            /// string that is dropped when null or empty. All other long fields are always written.
            /// </summary>
            public class ScheduleAMTCJSon
            {
                public long TaxSection115JC { get; set; }

                public long TaxOthProvisions { get; set; }

                public long AmtTaxCreditAvailable { get; set; }

                /// <summary>
                /// An empty list is still written as an empty array. Only null removes the key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }

                public string CurrAssYr { get; set; }

                /// <summary>
                /// This hook uses IsNullOrEmpty, so it removes both null and "" on its own, without
                /// needing a null-handling attribute.
                /// </summary>
                public bool ShouldSerializeCurrAssYr()
                {
                    if (string.IsNullOrEmpty(CurrAssYr))
                        return false;
                    else
                        return true;
                }

                public long CurrYrAmtCreditFwd { get; set; }

                public long CurrYrCreditCarryFwd { get; set; }

                public long TotAMTGross { get; set; }

                public long TotSetOffEys { get; set; }

                public long TotBalBF { get; set; }

                public long TotAmtCreditUtilisedCY { get; set; }

                public long TotBalAMTCreditCF { get; set; }

                public long TaxSection115JD { get; set; }

                public long AmtLiabilityAvailable { get; set; }

                /// <summary>
                /// One row of the credit list. The year is kept as text and the amounts as whole
                /// numbers, and no field here is ever omitted.
                /// </summary>
                public class ScheduleAMTCDtlsJson
                {
                    public string AssYr { get; set; }

                    public long AmtCreditFwd { get; set; }

                    public long AmtCreditSetOfEy { get; set; }

                    public long AmtCreditBalBroughtFwd { get; set; }

                    public long AmtCreditUtilized { get; set; }

                    public long BalAmtCreditCarryFwd { get; set; }

                }

            }

            /// <summary>
            /// The rate list carries no attribute, so an unset list reaches the serializer as null
            /// instead of being dropped by this class.
            /// </summary>
            public class ScheduleSIJson
            {
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }

                public long TotSplRateInc { get; set; }

                public long TotSplRateIncTax { get; set; }

                public class SplCodeRateTaxJson
                {

                    public string SecCode { get; set; }

                    /// <summary>
                    /// The only floating-point field in this file, so it can carry fractional
                    /// rates. Every other numeric field here is a long or an int.
                    /// </summary>
                    public double SplRatePercent { get; set; }

                    public long SplRateInc { get; set; }

                    public long SplRateIncTax { get; set; }

                    public long SplTaxIncome { get; set; }

                    /// <summary>
                    /// Only this field of the row can be omitted, and only when it is 0. SecCode,
                    /// SplRatePercent, SplRateInc and SplRateIncTax are always written.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if (SplTaxIncome == 0)
                            return false;
                        else
                            return true;
                    }

                }

            }

            /// <summary>
            /// The person list is dropped from the output while null. Each entry is a
            /// SpecifiedPersonJson.
            /// </summary>
            public class ScheduleSPIJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }

                public class SpecifiedPersonJson
                {

                    /// <summary>
                    /// The name has no hook, so it is written even when null or empty.
                    /// </summary>
                    public string SpecifiedPersonName { get; set; }

                    public string PANofSpecPerson { get; set; }

                    /// <summary>
                    /// Drops the key when the string is null or "". Because of this, a person row
                    /// can carry a PAN, an Aaadhaar value, both or neither.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson()
                    {
                        if (string.IsNullOrEmpty(PANofSpecPerson))
                            return false;
                        else
                            return true;
                    }

                    public string AaadhaarOfSpecPerson { get; set; }

                    /// <summary>
                    /// Applies the same IsNullOrEmpty rule as the PAN field above. The name is used
                    /// here as it is spelled.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfSpecPerson()
                    {
                        if (string.IsNullOrEmpty(AaadhaarOfSpecPerson))
                            return false;
                        else
                            return true;
                    }

                    public string ReltnShip { get; set; }

                    /// <summary>
                    /// Always written, including 0.
                    /// </summary>
                    public long AmtIncluded { get; set; }

                    public string HeadIncIncluded { get; set; }

                }

            }

            /// <summary>
            /// The list's element type, PartnerFirmDetailsJson, is declared alongside this class
            /// rather than inside it. It is resolved by its simple name within ITRJSon.
            /// </summary>
            public class ScheduleIFJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }

                /// <summary>
                /// Both totals are stored values. Nothing here sums them from the firm rows.
                /// </summary>
                public long TotalProfitShareAmt { get; set; }

                public long TotalFirmCapBalOn31Mar { get; set; }

            }

            /// <summary>
            /// One firm row. The two flag strings are omitted when null or "", and the three
            /// amounts are always written.
            /// </summary>
            public class PartnerFirmDetailsJson
            {

                public string FirmName { get; set; }

                public string FirmPAN { get; set; }

                public string IsLiableToAudit { get; set; }

                /// <summary>
                /// IsNullOrEmpty removes both null and "", so an unset audit flag leaves no key.
                /// </summary>
                public bool ShouldSerializeIsLiableToAudit()
                {
                    if (string.IsNullOrEmpty(IsLiableToAudit))
                        return false;
                    else
                        return true;
                }

                public string Sec92EFirmFlag { get; set; }

                /// <summary>
                /// Applies the same rule as the audit flag: null or "" removes the key.
                /// </summary>
                public bool ShouldSerializeSec92EFirmFlag()
                {
                    if (string.IsNullOrEmpty(Sec92EFirmFlag))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Held as a long, so only whole percentages fit. For example, 25 is written as 25.
                /// </summary>
                public long ProfitSharePercent { get; set; }

                public long ProfitShareAmt { get; set; }

                public long FirmCapBalOn31Mar { get; set; }

            }

            /// <summary>
            /// The three child objects are dropped when null. Every scalar amount, including Others
            /// and TotalExemptInc, is always written and is not derived from the others.
            /// </summary>
            public class ScheduleEIJSon
            {

                public long InterestInc { get; set; }

                public long GrossAgriRecpt { get; set; }

                public long ExpIncAgri { get; set; }

                public long UnabAgriLossPrev8 { get; set; }

                /// <summary>
                /// An int rather than a long like the other amounts, so its range stops at
                /// int.MaxValue.
                /// </summary>
                public int AgriIncRule7and8 { get; set; }

                public long NetAgriIncOrOthrIncRule7 { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public OthersIncDtlsExemptJson OthersInc { get; set; }

                public long Others { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }

                public long IncChrgblAsPerDTAA { get; set; }

                public long PassThrIncNotChrgblTax { get; set; }

                public long TotalExemptInc { get; set; }

                public class ExcNetAgriIncJson
                {
                    /// <summary>
                    /// The district list has no attribute, so a null list goes to the serializer as
                    /// null.
                    /// </summary>
                    public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }


                    public class ExcNetAgriIncDtlsJson
                    {

                        public string NameOfDistrict { get; set; }

                        /// <summary>
                        /// Held as a number, so it is written as a JSON number and not as a string.
                        /// </summary>
                        public long PinCode { get; set; }

                        public long MeasurementOfLand { get; set; }

                        /// <summary>
                        /// Both flags are plain strings that are written as given. No hook drops
                        /// them when empty.
                        /// </summary>
                        public string AgriLandOwnedFlag { get; set; }

                        public string AgriLandIrrigatedFlag { get; set; }

                    }

                }

                public class IncNotChrgblAsPerDTAAJson
                {
                    /// <summary>
                    /// Like the agricultural list above, this list has no null-handling attribute.
                    /// </summary>
                    public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }

                    public class IncNotChrgblAsPerDTAADtlsJson
                    {

                        public long AmountOfIncome { get; set; }

                        public string NatureOfIncome { get; set; }

                        /// <summary>
                        /// Drops the nature text when it is null or "". Amount, country name and
                        /// country code are always written.
                        /// </summary>
                        public bool ShouldSerializeNatureOfIncome()
                        {
                            if (string.IsNullOrEmpty(NatureOfIncome))
                                return false;
                            else
                                return true;
                        }

                        public string CountryName { get; set; }

                        public string CountryCode { get; set; }

                        public long ArticleOfDTAA { get; set; }

                        /// <summary>
                        /// Dropped when 0, so an article number is written only when it has been
                        /// set to a non-zero value.
                        /// </summary>
                        public bool ShouldSerializeArticleOfDTAA()
                        {
                            if (ArticleOfDTAA != 0)
                                return true;
                            else
                                return false;
                        }

                        public string HeadOfIncome { get; set; }

                        public string TRCFlag { get; set; }

                        /// <summary>
                        /// Follows the same IsNullOrEmpty rule as the nature field. HeadOfIncome
                        /// has no hook and is always written.
                        /// </summary>
                        public bool ShouldSerializeTRCFlag()
                        {
                            if (string.IsNullOrEmpty(TRCFlag))
                                return false;
                            else
                                return true;
                        }

                    }

                }

            }

            public class SchedulePTIJson
            {

                /// <summary>
                /// The row list is omitted while null. Each row holds up to six optional child
                /// blocks.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                /// <summary>
                /// Each of the six child objects is dropped when null, so a row lists only the
                /// income kinds actually assigned. The three identity strings are always written.
                /// </summary>
                public class SchedulePTIDtlsJson
                {

                    public string InvstmntCvrdUs115UA115UB { get; set; }

                    public string BusinessName { get; set; }

                    public string BusinessPAN { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public SchedulePTITypeJson IncFromHP { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public IncClmdPTIJson IncClmdPTI { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                    /// <summary>
                    /// Has four amounts, including the loss-share field that the other-sources type
                    /// lacks. It serves house property and all six capital-gains slots.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {

                        public long AmountOfInc { get; set; }

                        public long CurrYrLossShareByInvstFund { get; set; }

                        public long NetIncomeLoss { get; set; }

                        public long TDSAmount { get; set; }

                    }

                    /// <summary>
                    /// Six slots that all share SchedulePTITypeJson. Each is dropped when null, so
                    /// setting only LTCG_Sec112A writes just that one key.
                    /// </summary>
                    public class CapitalGainsPTIJson

                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeJson ShortTermCG { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeJson STCG_Sec111A { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeJson STCG_Others { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeJson LongTermCG { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeJson LTCG_Sec112A { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeJson LTCG_Others { get; set; }

                    }

                    /// <summary>
                    /// All four members are optional blocks. The last two use the exempt-income
                    /// type, which in turn nests the three-amount type.
                    /// </summary>
                    public class IncClmdPTIJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                    }

                    /// <summary>
                    /// Has three amounts and no loss-share field. It is shared by IncOthSrc,
                    /// OS_Dividend, OS_Others, TotalSec23FBB, Sec23FBB and SecBCIncExmptDtl, so a
                    /// change here affects all six uses.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {

                        public long AmountOfInc { get; set; }

                        public long NetIncomeLoss { get; set; }

                        public long TDSAmount { get; set; }

                    }

                    /// <summary>
                    /// SectionCode is always written, even when null. The nested amounts are
                    /// dropped when null.
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson
                    {

                        public string SectionCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }

                    }

                }

            }

            /// <summary>
            /// All amounts are stored and always written. The two lists are dropped when null.
            /// </summary>
            public class ScheduleTPSAJson
            {
                public long AmtPrimaryAdjUs92CE_2A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<ScheduleTPSADtlsJSon> ScheduleTPSADtls { get; set; }

                /// <summary>
                /// None of these figures is computed from the others here. For example,
                /// NetTaxPayable is not TotalAdditionalTax minus TaxesPaid unless it is set that
                /// way.
                /// </summary>
                public long AdditionalIncTax18PercAbove { get; set; }

                public long Surcharge12Perc { get; set; }

                public long HealthEducationCess { get; set; }

                public long TotalAdditionalTax { get; set; }

                public long TaxesPaid { get; set; }

                public long NetTaxPayable { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }

                public long TotalAmountDeposited { get; set; }

                public class DtlsTaxesPaidJson
                {

                    public string BSRCode { get; set; }

                    public string BankBranchName { get; set; }

                    /// <summary>
                    /// The deposit date is plain text and is written exactly as given. No format is
                    /// enforced by this class.
                    /// </summary>
                    public string DateDep { get; set; }

                    /// <summary>
                    /// The serial number is held as a long and is written as a number.
                    /// </summary>
                    public long SrlNoOfChaln { get; set; }

                    public long Amount { get; set; }

                }

                public class ScheduleTPSADtlsJSon
                {

                    /// <summary>
                    /// The year is kept as text, while the amount is a whole number.
                    /// </summary>
                    public string FinYr { get; set; }

                    public long Amount { get; set; }

                }

            }

            public partial class ScheduleFSIJson
            {
                /// <summary>
                /// The country list has no null-handling attribute, unlike most lists in this file.
                /// </summary>
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                public partial class ScheduleFSIDtlsJson
                {

                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string TaxIdentificationNo { get; set; }

                    /// <summary>
                    /// All five income heads share ScheduleFSIIncType. None is marked to drop
                    /// nulls, so an unset head goes to the serializer as null.
                    /// </summary>
                    public ScheduleFSIIncType IncFromSal { get; set; }

                    public ScheduleFSIIncType IncFromHP { get; set; }

                    public ScheduleFSIIncType IncFromBusiness { get; set; }

                    public ScheduleFSIIncType IncCapGain { get; set; }

                    public ScheduleFSIIncType IncOthSrc { get; set; }

                    public TotalcountrywiseJSon TotalCountryWise { get; set; }

                    public partial class ScheduleFSIIncType
                    {

                        /// <summary>
                        /// The four amounts are always written, including 0.
                        /// </summary>
                        public long IncFrmOutsideInd { get; set; }

                        public long TaxPaidOutsideInd { get; set; }

                        public long TaxPayableinInd { get; set; }

                        public long TaxReliefinInd { get; set; }

                        /// <summary>
                        /// The relief indicator is a string written as given, with no hook to drop
                        /// it when empty.
                        /// </summary>
                        public string DTAAReliefUs90or90A { get; set; }

                    }

                }

            }


        }
    }
}

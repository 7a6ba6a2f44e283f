/*
 * Nested classes that Newtonsoft.Json maps to and from the JSON of one return document, covering
 * the Schedule80_IC, VIA, AMT, AMTC, SI, SPI, IF, EI, PTI and TPSA sections. The classes contain
 * only properties and a few ShouldSerialize methods. Each total is a plain settable value, so
 * whatever fills these objects must keep totals and detail rows consistent. Two mechanisms shape
 * the output. NullValueHandling.Ignore drops a member whose value is null, and ShouldSerialize
 * methods drop a member that is empty or zero; Json.NET finds these by name and calls them only
 * while writing. Reading accepts every key whatever these methods would return.
 */
namespace BriteRex.API21 {
    using Newtonsoft.Json;

    public partial class ITR3U_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class Schedule80_ICJSon
            {
                /// <summary>
                /// Holds one location code and a list of amount rows. With no JsonProperty name
                /// set, Json.NET's default resolver takes each key from the property name, so
                /// renaming a property renames its key.
                /// </summary>
                public class DeductInHimachalP_UndJson
                {
                    /// <summary>
                    /// This property has no attribute, so under default serializer settings a null
                    /// code is written as an explicit null rather than omitted.
                    /// </summary>
                    public string Sch80LocOrDescCode { get; set; }

                    /// <summary>
                    /// Ignore applies only to null. A null list leaves the key out, while an empty
                    /// list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                /// <summary>
                /// Same shape as DeductInHimachalP_UndJson but a separate type, so changing one
                /// leaves the other's JSON unchanged.
                /// </summary>
                public class DeductInUttaranchal_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                /// <summary>
                /// Groups seven sub-objects of identical shape plus a total. The sub-object
                /// properties carry no Ignore attribute, so under default settings an unset one is
                /// written as null.
                /// </summary>
                public class DeductInNorthEastJson
                {
                    public Assam_UndJson Assam_Und { get; set; }

                    public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }

                    public Manipur_UndJson Manipur_Und { get; set; }

                    public Mizoram_UndJson Mizoram_Und { get; set; }

                    public Meghalaya_UndJson Meghalaya_Und { get; set; }

                    public Nagaland_UndJson Nagaland_Und { get; set; }

                    public Tripura_UndJson Tripura_Und { get; set; }

                    /// <summary>
                    /// Each of the seven nested classes below repeats the code-plus-rows layout as
                    /// its own type. A change meant for all of them must be made in all seven.
                    /// </summary>
                    public class Assam_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class ArunachalPradesh_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class Manipur_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class Mizoram_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class Meghalaya_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class Nagaland_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class Tripura_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    /// <summary>
                    /// Nothing in these classes adds up the seven sub-objects into this value. The
                    /// caller must set it, and it stays 0 if never assigned.
                    /// </summary>
                    public long TotDeductInNorthEast { get; set; }
                }
            }

            /// <summary>
            /// Carries two parallel deduction blocks with the same section fields but different
            /// omission rules: UsrDeductUndChapVIA can hide some keys, while DeductUndChapVIA
            /// writes every key.
            /// </summary>
            public class ScheduleVIAJSon
            {
                /// <summary>
                /// Differs from DeductUndChapVIAJson in three ways. It has two extra type strings,
                /// it checks Section80JJAA for zero, and it places AnyOthSec80CCH before
                /// TotPartCAandDchapterVIA instead of after the grand total.
                /// </summary>
                public class UsrDeductUndChapVIAJson
                {
                    public long Section80C { get; set; }

                    public long Section80CCC { get; set; }

                    public long Section80CCDEmployeeOrSE { get; set; }

                    public long Section80CCD1B { get; set; }

                    public long Section80CCDEmployer { get; set; }

                    public long Section80D { get; set; }

                    /// <summary>
                    /// The attribute removes null and ShouldSerializeSection80DDUsrType removes the
                    /// empty string, so the key is written only for a non-empty value. A value of a
                    /// single space still counts as non-empty and is written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDUsrType { get; set; }
                    /// <summary>
                    /// Json.NET binds this method through its name suffix, so it must keep matching
                    /// the property name. It returns true for null and leaves that case to the
                    /// attribute above. Example: "" gives false and the key is dropped, while "1"
                    /// gives true.
                    /// </summary>
                    public bool ShouldSerializeSection80DDUsrType()
                    {
                        if (Section80DDUsrType != "")
                            return true;
                        else
                            return false;
                    }
                    public long Section80DD { get; set; }

                    /// <summary>
                    /// Same pairing as Section80DDUsrType: the attribute drops null and the method
                    /// below drops the empty string.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string Section80DDBUsrType { get; set; }
                    /// <summary>
                    /// Returns false only for "". Renaming Section80DDBUsrType without renaming
                    /// this method would silently stop the check.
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

                    public long Section80GGA { get; set; }

                    public long Section80GGC { get; set; }

                    /// <summary>
                    /// Part totals sit among the section fields. Json.NET writes members in the
                    /// order reflection returns them, normally declaration order, so moving a
                    /// property usually moves its key in the output.
                    /// </summary>
                    public long TotPartBchapterVIA { get; set; }

                    public long Section80IA { get; set; }

                    public long Section80IAB { get; set; }

                    public long Section80IB { get; set; }

                    public long Section80IBA { get; set; }

                    public long Section80IC { get; set; }

                    public long Section80JJA { get; set; }

                    public long Section80JJAA { get; set; }

                    /// <summary>
                    /// Drops Section80JJAA when it equals 0. For example, 0 is omitted while 5 or
                    /// -5 is written. The matching property in DeductUndChapVIAJson has no such
                    /// method and is always written.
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

                    public long Section80U { get; set; }

                    public long AnyOthSec80CCH { get; set; }

                    public long TotPartCAandDchapterVIA { get; set; }

                    /// <summary>
                    /// Like every total in this file, this is not computed from the fields above;
                    /// it holds whatever was assigned.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }

                /// <summary>
                /// Every member is a long with no ShouldSerialize method, so each key is written
                /// even when its value is 0.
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

                    public long Section80GGA { get; set; }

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

                    /// <summary>
                    /// Declared last here, unlike in the user block, so under declaration ordering
                    /// its key follows TotalChapVIADeductions in the written JSON.
                    /// </summary>
                    public long AnyOthSec80CCH { get; set; }
                }

                /// <summary>
                /// Neither block has an Ignore attribute, so under default settings an unset block
                /// is written as null instead of being left out.
                /// </summary>
                public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }

                public DeductUndChapVIAJson DeductUndChapVIA { get; set; }
            }

            /// <summary>
            /// Holds the adjustment figures together with the resulting amounts; none of the values
            /// are derived inside the class.
            /// </summary>
            public class ScheduleAMTJSon
            {
                public class AdjustmentSec115JCJson
                {
                    public long DeductClaimSec6A { get; set; }

                    public long DeductClaimSec10AA { get; set; }

                    public long DeductClaimSec35AD { get; set; }

                    /// <summary>
                    /// Not computed from the three claim fields above. A caller that changes one
                    /// claim must update Total itself.
                    /// </summary>
                    public long Total { get; set; }
                }

                public long TotalIncItem11 { get; set; }

                public AdjustmentSec115JCJson AdjustmentSec115JC { get; set; }

                public long AdjustedUnderSec115JC { get; set; }

                public long AdjustedUnderSec115JCIFSC { get; set; }

                public long AdjustedUnderSec115JCOther { get; set; }

                public long TaxPayableUnderSec115JC { get; set; }
            }

            /// <summary>
            /// Per-year credit rows in ScheduleAMTCDtls sit beside aggregate Tot fields, and
            /// nothing in the class checks that the totals match the rows.
            /// </summary>
            public class ScheduleAMTCJSon
            {
                public class ScheduleAMTCDtlsJson
                {
                    /// <summary>
                    /// Kept as a string, so any year text passes through unchanged. Unlike
                    /// CurrAssYr, it has no omission rule and is written even when null.
                    /// </summary>
                    public string AssYr { get; set; }

                    public long AmtCreditFwd { get; set; }

                    public long AmtCreditSetOfEy { get; set; }

                    public long AmtCreditBalBroughtFwd { get; set; }

                    public long AmtCreditUtilized { get; set; }

                    public long BalAmtCreditCarryFwd { get; set; }
                }

                public long TaxSection115JC { get; set; }

                public long TaxOthProvisions { get; set; }

                public long AmtTaxCreditAvailable { get; set; }

                /// <summary>
                /// A null list is omitted and an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }

                /// <summary>
                /// Written only when non-empty. ShouldSerializeCurrAssYr returns false for both
                /// null and "", so either one leaves the key out.
                /// </summary>
                public string CurrAssYr { get; set; }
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
            }

            /// <summary>
            /// Holds rate lines in SplCodeRateTax plus two totals. The totals are plain fields and
            /// are not summed from the list.
            /// </summary>
            public class ScheduleSIJson
            {
                public class SplCodeRateTaxJson
                {
                    public string SecCode { get; set; }

                    public long SplRatePercent { get; set; }

                    public long SplRateInc { get; set; }

                    public long SplRateIncTax { get; set; }

                    public long SplTaxIncome { get; set; }

                    /// <summary>
                    /// Omits SplTaxIncome only when it is exactly zero. A negative amount such as
                    /// -100 is still written. Reading is unaffected, so a JSON value of 0 still
                    /// deserializes into the property.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if (SplTaxIncome == 0)
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// A null list drops the key; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }

                public long TotSplRateInc { get; set; }

                public long TotSplRateIncTax { get; set; }
            }

            public class ScheduleSPIJSon
            {
                /// <summary>
                /// The PAN and Aaadhaar strings are each dropped when null or empty, so a row may
                /// carry either, both or neither of them. The name, ReltnShip and HeadIncIncluded
                /// strings have no such rule and are written even when null.
                /// </summary>
                public class SpecifiedPersonJson
                {
                    public string SpecifiedPersonName { get; set; }

                    public string PANofSpecPerson { get; set; }
                    /// <summary>
                    /// Uses string.IsNullOrEmpty, so this check covers null too, which the
                    /// Section80DD checks leave to an attribute.
                    /// </summary>
                    public bool ShouldSerializePANofSpecPerson()
                    {
                        if (string.IsNullOrEmpty(PANofSpecPerson))
                            return false;
                        else
                            return true;
                    }

                    public string AaadhaarOfSpecPerson { get; set; }
                    public bool ShouldSerializeAaadhaarOfSpecPerson()
                    {
                        if (string.IsNullOrEmpty(AaadhaarOfSpecPerson))
                            return false;
                        else
                            return true;
                    }

                    public string ReltnShip { get; set; }

                    public long AmtIncluded { get; set; }

                    public string HeadIncIncluded { get; set; }
                }

                /// <summary>
                /// A null list leaves SpecifiedPerson out; each element is one SpecifiedPersonJson
                /// row.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<SpecifiedPersonJson> SpecifiedPerson { get; set; }
            }

            /// <summary>
            /// Rows use PartnerFirmDetailsJson, which is declared directly in ITRJSon rather than
            /// nested here; it is therefore referenced as ITRJSon.PartnerFirmDetailsJson.
            /// </summary>
            public class ScheduleIFJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }

                /// <summary>
                /// Not summed from PartnerFirmDetails; it must be set to match the rows, and the
                /// same holds for TotalFirmCapBalOn31Mar.
                /// </summary>
                public long TotalProfitShareAmt { get; set; }

                public long TotalFirmCapBalOn31Mar { get; set; }
            }

            public class PartnerFirmDetailsJson
            {
                public string FirmName { get; set; }

                public string FirmPAN { get; set; }

                /// <summary>
                /// The two flag strings are omitted when null or empty, while FirmName and FirmPAN
                /// have no such check and are always written.
                /// </summary>
                public string IsLiableToAudit { get; set; }
                public bool ShouldSerializeIsLiableToAudit()
                {
                    if (string.IsNullOrEmpty(IsLiableToAudit))
                        return false;
                    else
                        return true;
                }

                public string Sec92EFirmFlag { get; set; }
                public bool ShouldSerializeSec92EFirmFlag()
                {
                    if (string.IsNullOrEmpty(Sec92EFirmFlag))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// A whole-number long, so a fractional share can only be stored after the caller
                /// rounds it.
                /// </summary>
                public long ProfitSharePercent { get; set; }

                public long ProfitShareAmt { get; set; }

                public long FirmCapBalOn31Mar { get; set; }
            }

            public class ScheduleEIJSon
            {
                /// <summary>
                /// Wraps only the detail list. A null wrapper is dropped by the attribute on
                /// ExcNetAgriInc, and a null list inside it is dropped separately.
                /// </summary>
                public class ExcNetAgriIncJson
                {
                    public class ExcNetAgriIncDtlsJson
                    {
                        public string NameOfDistrict { get; set; }

                        public long PinCode { get; set; }

                        public long MeasurementOfLand { get; set; }

                        public string AgriLandOwnedFlag { get; set; }

                        public string AgriLandIrrigatedFlag { get; set; }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                }

                public class IncNotChrgblAsPerDTAAJson
                {
                    public class IncNotChrgblAsPerDTAADtlsJson
                    {
                        public long AmountOfIncome { get; set; }

                        public string NatureOfIncome { get; set; }
                        /// <summary>
                        /// Each of the three optional strings in this row uses the same
                        /// null-or-empty check. AmountOfIncome, CountryName,
                        /// CountryCodeExcludingIndia and HeadOfIncome are written unconditionally.
                        /// </summary>
                        public bool ShouldSerializeNatureOfIncome()
                        {
                            if (string.IsNullOrEmpty(NatureOfIncome))
                                return false;
                            else
                                return true;
                        }

                        public string CountryName { get; set; }

                        public string CountryCodeExcludingIndia { get; set; }

                        public string ArticleOfDTAA { get; set; }
                        public bool ShouldSerializeArticleOfDTAA()
                        {
                            if (string.IsNullOrEmpty(ArticleOfDTAA))
                                return false;
                            else
                                return true;
                        }

                        public string HeadOfIncome { get; set; }

                        public string TRCFlag { get; set; }
                        public bool ShouldSerializeTRCFlag()
                        {
                            if (string.IsNullOrEmpty(TRCFlag))
                                return false;
                            else
                                return true;
                        }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                }

                public long InterestInc { get; set; }

                public long GrossAgriRecpt { get; set; }

                public long ExpIncAgri { get; set; }

                public long UnabAgriLossPrev8 { get; set; }

                /// <summary>
                /// Declared int, unlike the surrounding long fields, so it holds at most
                /// 2,147,483,647. A larger JSON number makes deserialization of this property fail.
                /// </summary>
                public int AgriIncRule7and8 { get; set; }

                public long NetAgriIncOrOthrIncRule7 { get; set; }

                /// <summary>
                /// The nested objects in this class carry Ignore, so a null object leaves its key
                /// out entirely, while the plain long fields are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ExcNetAgriIncJson ExcNetAgriInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersIncDtlsExemptJson OthersInc { get; set; }

                public long Others { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }

                public long IncChrgblAsPerDTAA { get; set; }

                public long PassThrIncNotChrgblTax { get; set; }

                /// <summary>
                /// Not computed from the income fields above; it holds only the value assigned to
                /// it.
                /// </summary>
                public long TotalExemptInc { get; set; }
            }

            public class SchedulePTIJson
            {
                public class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// A four-amount row reused for IncFromHP and each capital-gains bucket.
                    /// SchedulePTITypeOS23FBBJson has the same layout without
                    /// CurrYrLossShareByInvstFund.
                    /// </summary>
                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }

                        public long CurrYrLossShareByInvstFund { get; set; }

                        /// <summary>
                        /// Not derived from AmountOfInc and CurrYrLossShareByInvstFund; the caller
                        /// supplies it.
                        /// </summary>
                        public long NetIncomeLoss { get; set; }

                        public long TDSAmount { get; set; }
                    }

                    /// <summary>
                    /// Six optional buckets. Each null one is omitted, so a detail row writes only
                    /// the buckets that were set.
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
                    /// The four members mix two row types, so the 23FBB entries never carry
                    /// CurrYrLossShareByInvstFund.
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
                    /// Used for the 23FBB entries and the IncOthSrc, OS_Dividend and OS_Others
                    /// slots of a detail row.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson
                    {
                        public long AmountOfInc { get; set; }

                        public long NetIncomeLoss { get; set; }

                        public long TDSAmount { get; set; }
                    }

                    /// <summary>
                    /// Pairs a SectionCode string with one SchedulePTITypeJson row. The row is
                    /// omitted when null, but SectionCode is always written.
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson
                    {
                        public string SectionCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson SecBCIncExmptDtl { get; set; }
                    }

                    /// <summary>
                    /// The three identifying strings carry no attribute, so under default settings
                    /// null values are written as null.
                    /// </summary>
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
                }

                /// <summary>
                /// Each element describes one business; a null list drops the SchedulePTIDtls key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
            }

            public partial class ScheduleTPSAJson
            {
                public partial class DtlsTaxesPaidJson
                {
                    /// <summary>
                    /// Each DtlsTaxesPaidJson instance is one element of the DtlsTaxesPaid list
                    /// below.
                    /// </summary>
                    public string BSRCode { get; set; }
                }

                public long AmtPrimaryAdjUs92CE_2A { get; set; }

                /// <summary>
                /// This attribute does not affect writing, because a long is never null, so the
                /// value is always written. On reading, a JSON null is skipped and the property
                /// keeps 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long AdditionalIncTax18PercAbove { get; set; }

                public long Surcharge12Perc { get; set; }

                public long HealthEducationCess { get; set; }

                /// <summary>
                /// Not computed from the tax, surcharge and cess fields. NetTaxPayable and
                /// TotalAmountDeposited are likewise plain values that the caller must keep
                /// consistent.
                /// </summary>
                public long TotalAdditionalTax { get; set; }

                public long TaxesPaid { get; set; }

                public long NetTaxPayable { get; set; }

                /// <summary>
                /// A null list drops the key, while an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public System.Collections.Generic.List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }

                public long TotalAmountDeposited { get; set; }
            }
        }
    }
}

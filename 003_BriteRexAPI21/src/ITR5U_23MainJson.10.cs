/*
 * Plain data classes that Newtonsoft.Json writes to and reads from nested JSON objects. Each
 * nested class maps to one JSON object and each property to one member; amounts are whole long
 * values, and codes, names, flags and dates are strings. No derived value is computed here: totals
 * and net figures are stored as assigned, so callers must keep them consistent with the detail
 * rows. Output is trimmed two ways: NullValueHandling.Ignore drops a null object or list, and
 * public ShouldSerialize methods, which Json.NET finds by name, drop a null or empty string or a
 * zero number.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5U_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleAMTCJson
                {
                    public partial class ScheduleAMTCDtlsJson
                    {
                        /// <summary>
                        /// These five long amounts have no ShouldSerialize method or attribute, so
                        /// under default serializer settings each is written even when it is 0;
                        /// nothing here checks that the brought-forward, utilized and
                        /// carried-forward figures agree.
                        /// </summary>
                        public long AmtCreditFwd { get; set; }
                        public long AmtCreditSetOfEy { get; set; }
                        public long AmtCreditBalBroughtFwd { get; set; }
                        public long AmtCreditUtilized { get; set; }
                        public long BalAmtCreditCarryFwd { get; set; }

                    }
                }
                /// <summary>
                /// Holds a list of per-code rows plus two totals; TotSplRateInc and
                /// TotSplRateIncTax are separate stored properties, not sums worked out from
                /// SplCodeRateTax, so editing the rows leaves them unchanged.
                /// </summary>
                public class ScheduleSIJson
                {
                    // description:SplCodeRateTax ScheduleSI  
                    public class SplCodeRateTaxJson
                    {
                        /// <summary>
                        /// SecCode has no ShouldSerialize method, so it is written even when null,
                        /// as a JSON null under default settings.
                        /// </summary>
                        public string SecCode { get; set; }
                        /// <summary>
                        /// SplRatePercent is a long, so only whole-number rates can be held; a
                        /// value such as 7.5 cannot be stored in it.
                        /// </summary>
                        public long SplRatePercent { get; set; }
                        public long SplRateInc { get; set; }
                        public long SplRateIncTax { get; set; }
                        public long SplTaxIncome { get; set; }
                        /// <summary>
                        /// Json.NET calls this by name before writing SplTaxIncome and leaves the
                        /// key out when it returns false. A value of 0 gives no SplTaxIncome key,
                        /// while -5 gives "SplTaxIncome": -5. Reading such JSON back leaves the
                        /// property at its default 0, so the omission round-trips to the same
                        /// value. Renaming the property without renaming this method breaks the
                        /// link, and the key is then always written.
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
                    /// No NullValueHandling attribute here, unlike most lists in this file, so a
                    /// null list is not dropped; under default settings it is written as null, and
                    /// an empty list as [].
                    /// </summary>
                    public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                    public long TotSplRateInc { get; set; }
                    public long TotSplRateIncTax { get; set; }
                }
                public class ScheduleIFJson
                {
                    /// <summary>
                    /// PartnerInNumberOfFirms is written even at 0; it is not counted from
                    /// PartnerFirmDetails, so it can differ from the number of rows.
                    /// </summary>
                    public long PartnerInNumberOfFirms { get; set; }
                    /// <summary>
                    /// Ignore drops the key when the list is null, so an unset list and a null list
                    /// give the same JSON, while an empty list still writes []. When reading, a
                    /// JSON null here leaves the property as it was.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }
                    /// <summary>
                    /// Both totals are stored as given; nothing here sums the rows' ProfitShareAmt
                    /// or FirmCapBalOn31Mar into them.
                    /// </summary>
                    public long TotalProfitShareAmt { get; set; }
                    public long TotalFirmCapBalOn31Mar { get; set; }
                }
                // description:PartnerFirmDetails ScheduleIF  
                public class PartnerFirmDetailsJson
                {
                    /// <summary>
                    /// FirmName and FirmPAN have no ShouldSerialize method, so they are written
                    /// even when null or empty, unlike the two flags below.
                    /// </summary>
                    public string FirmName { get; set; }
                    public string FirmPAN { get; set; }
                    public string IsLiableToAudit { get; set; }
                    /// <summary>
                    /// Returns false for null or "", so the key is left out; a string of spaces is
                    /// not empty to string.IsNullOrEmpty and is written as it is. After a round
                    /// trip, a value of "" comes back as null, because the omitted key is never
                    /// assigned.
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
                    /// Same rule as ShouldSerializeIsLiableToAudit: the Sec92EFirmFlag key appears
                    /// only when the string has at least one character.
                    /// </summary>
                    public bool ShouldSerializeSec92EFirmFlag()
                    {
                        if (string.IsNullOrEmpty(Sec92EFirmFlag))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// ProfitSharePercent is a long, so a share such as 33.5 cannot be stored;
                    /// these three amounts are written even when 0.
                    /// </summary>
                    public long ProfitSharePercent { get; set; }
                    public long ProfitShareAmt { get; set; }
                    public long FirmCapBalOn31Mar { get; set; }

                }
                /// <summary>
                /// Mixes long amounts that are always written with three optional sub-objects and
                /// two zero-suppressed amounts; which keys appear in the output depends on which of
                /// those five are null or 0.
                /// </summary>
                public class ScheduleEIJson
                {
                    // description:ExcNetAgriInc ScheduleEI  
                    public class ExcNetAgriIncJson
                    {
                        /// <summary>
                        /// No Ignore attribute, so a null list inside a non-null ExcNetAgriInc is
                        /// written as null under default settings; only the outer ExcNetAgriInc
                        /// property drops the whole object.
                        /// </summary>
                        public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                        public class ExcNetAgriIncDtlsJson
                        {
                            public string NameOfDistrict { get; set; }
                            /// <summary>
                            /// PinCode is a long, so it is written as a JSON number, and any
                            /// leading zero in the entered code is not kept; ZipCode elsewhere in
                            /// this file is a string.
                            /// </summary>
                            public long PinCode { get; set; }
                            public long MeasurementOfLand { get; set; }
                            /// <summary>
                            /// Both flags are plain strings with no ShouldSerialize method, so null
                            /// values are written rather than dropped.
                            /// </summary>
                            public string AgriLandOwnedFlag { get; set; }
                            public string AgriLandIrrigatedFlag { get; set; }

                        }

                    }
                    // description:IncNotChrgblAsPerDTAA ScheduleEI  
                    public class IncNotChrgblAsPerDTAAJson
                    {
                        public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                        public class IncNotChrgblAsPerDTAADtlsJson
                        {
                            /// <summary>
                            /// AmountOfIncome and ArticleOfDTAA are written even at 0; in this row
                            /// only NatureOfIncome and TRCFlag depend on their values.
                            /// </summary>
                            public long AmountOfIncome { get; set; }
                            public string NatureOfIncome { get; set; }
                            /// <summary>
                            /// Leaves NatureOfIncome out when it is null or empty, by the same
                            /// string test as the other ShouldSerialize methods here.
                            /// </summary>
                            public bool ShouldSerializeNatureOfIncome()
                            {
                                if (string.IsNullOrEmpty(NatureOfIncome))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// CountryName, CountryCodeExcludingIndia and HeadOfIncome are written
                            /// even when null; nothing checks that the name and the code match.
                            /// </summary>
                            public string CountryName { get; set; }
                            public string CountryCodeExcludingIndia { get; set; }
                            public long ArticleOfDTAA { get; set; }
                            public string HeadOfIncome { get; set; }
                            public string TRCFlag { get; set; }
                            /// <summary>
                            /// A TRCFlag of "" and one never set give the same output, since both
                            /// make this return false.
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
                    // description:OthersInc ScheduleEI  
                    public class OthersIncJson
                    {
                        public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsEIJson
                        {
                            public string NatureExempt { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Drops OthNatOfInc when it is null or empty; NatureExempt just above
                            /// has no such method and is always written.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            /// <summary>
                            /// OthAmount is written even at 0, unlike AcknowledgementNum below,
                            /// which is left out at 0.
                            /// </summary>
                            public long OthAmount { get; set; }
                            public long AcknowledgementNum { get; set; }
                            /// <summary>
                            /// With a long, 0 stands for "not given": the key is left out at 0, and
                            /// any nonzero value, negative ones included, is written. Deserializing
                            /// JSON without the key leaves the property at 0, which this method
                            /// again treats as absent.
                            /// </summary>
                            public bool ShouldSerializeAcknowledgementNum()
                            {
                                if (AcknowledgementNum == 0)
                                    return false;
                                else
                                    return true;
                            }
                            public string FormFiled { get; set; }
                            /// <summary>
                            /// Drops FormFiled when it is null or empty. This test is separate from
                            /// the AcknowledgementNum one, so a row can carry either key without
                            /// the other.
                            /// </summary>
                            public bool ShouldSerializeFormFiled()
                            {
                                if (string.IsNullOrEmpty(FormFiled))
                                    return false;
                                else
                                    return true;
                            }
                        }

                    }

                    /// <summary>
                    /// These six amounts are written even at 0; none is derived from GrossAgriRecpt
                    /// or ExpIncAgri, and each figure is stored as assigned.
                    /// </summary>
                    public long InterestInc { get; set; }
                    public long GrossAgriRecpt { get; set; }
                    public long ExpIncAgri { get; set; }
                    public long UnabAgriLossPrev8 { get; set; }
                    public long NetAgriIncRelateToRule7 { get; set; }
                    public long NetAgriIncOrOthrIncRule7 { get; set; }
                    /// <summary>
                    /// A null ExcNetAgriInc removes the whole object from the output, whereas a
                    /// non-null object with a null inner list still writes that list as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    /// <summary>
                    /// Others is a plain long written even at 0, while OthersInc above is the
                    /// object holding detail rows and is dropped when null; the two are stored
                    /// separately.
                    /// </summary>
                    public long Others { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                    public long IncChrgblAsPerDTAA { get; set; }
                    /// <summary>
                    /// This test reads != 0 rather than == 0, but the effect matches
                    /// ShouldSerializeSplTaxIncome: 0 is left out and every other value, negative
                    /// ones included, is kept.
                    /// </summary>
                    public bool ShouldSerializeIncChrgblAsPerDTAA()
                    {

                        if (IncChrgblAsPerDTAA != 0)
                            return true;
                        else
                            return false;
                    }
                    public long PassThrIncNotChrgblTax { get; set; }
                    /// <summary>
                    /// Same zero test as ShouldSerializeIncChrgblAsPerDTAA, applied to
                    /// PassThrIncNotChrgblTax.
                    /// </summary>
                    public bool ShouldSerializePassThrIncNotChrgblTax()
                    {

                        if (PassThrIncNotChrgblTax != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// TotalExemptInc is stored, not computed; nothing in this class recalculates
                    /// it when the amounts above change.
                    /// </summary>
                    public long TotalExemptInc { get; set; }
                }

                /// <summary>
                /// Has only one member, an optional list of rows, so when that list is null the
                /// whole object serializes as {}.
                /// </summary>
                public class SchedulePTIJson
                {
                    // description:SchedulePTIDtls SchedulePTI  
                    public class SchedulePTIDtlsJson
                    {
                        // description:SchedulePTITypeJson SchedulePTIDtls  
                        public class SchedulePTITypeJson
                        {
                            /// <summary>
                            /// These four amounts are always written. The type is reused for
                            /// IncFromHP and for every capital gains slot, so changing it changes
                            /// each of those JSON objects.
                            /// </summary>
                            public long AmountOfInc { get; set; }
                            public long CurrYrLossShareByInvstFund { get; set; }
                            /// <summary>
                            /// NetIncomeLoss is stored as assigned; no member computes it from the
                            /// other three amounts.
                            /// </summary>
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }

                        }
                        // description:CapitalGainsPTIJson SchedulePTIDtls  
                        public class CapitalGainsPTIJson
                        {
                            /// <summary>
                            /// Each of the six slots is dropped when null, so only the gains that
                            /// are set appear; for example, setting only LTCG_Sec112A yields an
                            /// object with that single key.
                            /// </summary>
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
                        // description:IncClmdPTIJson SchedulePTIDtls  
                        public class IncClmdPTIJson
                        {
                            /// <summary>
                            /// TotalSec23FBB and Sec23FBB use the three-field
                            /// SchedulePTITypeOS23FBBJson, which has no CurrYrLossShareByInvstFund,
                            /// unlike SchedulePTITypeJson.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }
                            /// <summary>
                            /// SecBIncExmptDtl and SecCIncExmptDtl share one wrapper type, which
                            /// pairs a SectionCode with an optional amount object.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }

                        }
                        // description:SchedulePTITypeOS23FBBJson SchedulePTIDtls  
                        public class SchedulePTITypeOS23FBBJson
                        {
                            /// <summary>
                            /// Used for the 23FBB slots, the exempt-income detail and the three
                            /// other-sources slots of a row; all three amounts are written even
                            /// when 0.
                            /// </summary>
                            public long AmountOfInc { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }

                        }
                        // description:SchedulePTIIncExmtTypeJson SchedulePTIDtls  
                        public class SchedulePTIIncExmtTypeJson
                        {
                            /// <summary>
                            /// SectionCode is written even when null, and only the nested object
                            /// below is dropped when null, so an unset wrapper serializes as
                            /// {"SectionCode": null} under default settings.
                            /// </summary>
                            public string SectionCode { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }

                        }

                        /// <summary>
                        /// These three strings are always written, and each income block after them
                        /// is left out when null, so a row with only names set serializes to just
                        /// these three keys.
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
                        /// <summary>
                        /// OS_Dividend and OS_Others are stored beside IncOthSrc as separate
                        /// objects; nothing here checks that they add up to it.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                }

                /// <summary>
                /// Combines long amounts that are always written with an optional list of deposit
                /// rows; TotalAdditionalTax and NetTaxPayable are stored as assigned, not computed
                /// from the amounts above them.
                /// </summary>
                public class ScheduleTPSAJson
                {
                    // description:DtlsTaxesPaid ScheduleTPSA  
                    public class DtlsTaxesPaidJson
                    {
                        /// <summary>
                        /// BSRCode and DateDep are strings, so whatever format the caller puts in
                        /// is written unchanged; nothing here parses or validates the date.
                        /// </summary>
                        public string BSRCode { get; set; }
                        public string BankBranchName { get; set; }
                        public string DateDep { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }

                    }

                    // description:ScheduleTPSADtlsJSon ScheduleTPSA  
                    public class ScheduleTPSADtlsJSon
                    {
                        /// <summary>
                        /// FinYr and Amount are both written without conditions; under default
                        /// settings an unset FinYr appears as null.
                        /// </summary>
                        public string FinYr { get; set; }
                        public long Amount { get; set; }

                    }

                    /// <summary>
                    /// None of these amounts has a ShouldSerialize method, so each appears in the
                    /// output even at 0; nothing links TotalAdditionalTax to the three amounts
                    /// listed after AmtPrimaryAdjUs92CE_2A.
                    /// </summary>
                    public long AmtPrimaryAdjUs92CE_2A { get; set; }
                    public long AdditionalIncTax18PercAbove { get; set; }
                    public long Surcharge12Perc { get; set; }
                    public long HealthEducationCess { get; set; }
                    public long TotalAdditionalTax { get; set; }
                    public long TaxesPaid { get; set; }
                    public long NetTaxPayable { get; set; }
                    /// <summary>
                    /// Dropped when null; TotalAmountDeposited after it is stored separately and is
                    /// not summed from each row's Amount.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
                    public long TotalAmountDeposited { get; set; }
                }


                /// <summary>
                /// Holds country rows, each with four income blocks of one type and a country
                /// total; no member here adds the four blocks into TotalCountryWise.
                /// </summary>
                public class ScheduleFSIJson
                {
                    // description:ScheduleFSIDtls ScheduleFSI  
                    public class ScheduleFSIDtlsJson
                    {
                        // description:ScheduleFSIIncType ScheduleFSIDtls  
                        public class ScheduleFSIIncType
                        {
                            /// <summary>
                            /// These four amounts are written even at 0; only the relief string
                            /// below can be left out.
                            /// </summary>
                            public long IncFrmOutsideInd { get; set; }
                            public long TaxPaidOutsideInd { get; set; }
                            public long TaxPayableinInd { get; set; }
                            public long TaxReliefinInd { get; set; }
                            public string DTAAReliefUs90or90A { get; set; }
                            /// <summary>
                            /// Leaves DTAAReliefUs90or90A out when it is null or empty; the four
                            /// amounts above stay in the output either way.
                            /// </summary>
                            public bool ShouldSerializeDTAAReliefUs90or90A()
                            {
                                if (string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                    return false;
                                else
                                    return true;
                            }
                        }
                        // description:TotalcountrywiseJSon ScheduleFSIDtls  
                        public class TotalcountrywiseJSon
                        {
                            /// <summary>
                            /// Has the same four amounts as ScheduleFSIIncType but no relief string
                            /// or ShouldSerialize method, so every key here is always written.
                            /// </summary>
                            public long IncFrmOutsideInd { get; set; }
                            public long TaxPaidOutsideInd { get; set; }
                            public long TaxPayableinInd { get; set; }
                            public long TaxReliefinInd { get; set; }

                        }

                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string TaxIdentificationNo { get; set; }
                        /// <summary>
                        /// These five objects carry no NullValueHandling attribute, so a null head
                        /// is written as null under default settings, not left out. A freshly
                        /// created ScheduleFSIIncType instead writes four zeros and no
                        /// DTAAReliefUs90or90A key.
                        /// </summary>
                        public ScheduleFSIIncType IncFromHP { get; set; }
                        public ScheduleFSIIncType IncFromBusiness { get; set; }
                        public ScheduleFSIIncType IncCapGain { get; set; }
                        public ScheduleFSIIncType IncOthSrc { get; set; }
                        public TotalcountrywiseJSon TotalCountryWise { get; set; }
                    }
                    /// <summary>
                    /// Also has no attribute, so a null list serializes as null under default
                    /// settings, while an empty list gives [].
                    /// </summary>
                    public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                }
                /// <summary>
                /// Mixes totals that are always written with four conditional members: the row
                /// list, dropped when null; two strings, dropped when null or empty; and
                /// AmtTaxRefunded, dropped at 0.
                /// </summary>
                public class ScheduleTR1Json
                {
                    // description:ScheduleTRJson ScheduleTR1  
                    public class ScheduleTRJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string TaxIdentificationNo { get; set; }
                        /// <summary>
                        /// Both amounts in a row are written even when 0; only
                        /// ReliefClaimedUsSection depends on its value.
                        /// </summary>
                        public long TaxPaidOutsideIndia { get; set; }
                        public long TaxReliefOutsideIndia { get; set; }
                        public string ReliefClaimedUsSection { get; set; }

                        /// <summary>
                        /// Leaves ReliefClaimedUsSection out when it is null or empty.
                        /// </summary>
                        public bool ShouldSerializeReliefClaimedUsSection()
                        {
                            if (string.IsNullOrEmpty(ReliefClaimedUsSection))
                                return false;
                            else
                                return true;
                        }
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleTRJson> ScheduleTR { get; set; }
                    /// <summary>
                    /// The four totals are stored as assigned; none is summed from the ScheduleTR
                    /// rows by this class.
                    /// </summary>
                    public long TotalTaxOutsideIndia { get; set; }
                    public long TotalTaxReliefOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndiaDTAA { get; set; }
                    public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                    public string TaxPaidOutsideIndFlg { get; set; }

                    /// <summary>
                    /// Leaves TaxPaidOutsideIndFlg out when it is null or empty; the totals above
                    /// are written whatever its value.
                    /// </summary>
                    public bool ShouldSerializeTaxPaidOutsideIndFlg()
                    {
                        if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg))
                            return false;
                        else
                            return true;
                    }
                    public long AmtTaxRefunded { get; set; }
                    /// <summary>
                    /// AmtTaxRefunded is left out at 0, and any other value is written. It is
                    /// tested apart from the two strings around it, so the output can hold any mix
                    /// of the three.
                    /// </summary>
                    public bool ShouldSerializeAmtTaxRefunded()
                    {

                        if (AmtTaxRefunded != 0)
                            return true;
                        else
                            return false;
                    }
                    public string AssmtYrTaxRelief { get; set; }
                    /// <summary>
                    /// AssmtYrTaxRelief is a string, so its format is whatever the caller stored;
                    /// it is left out when null or empty.
                    /// </summary>
                    public bool ShouldSerializeAssmtYrTaxRelief()
                    {
                        if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                            return false;
                        else
                            return true;
                    }
                }
                public partial class ScheduleFAJson
                {
                    // description:DetailsForiegnBankJson ScheduleFA  
                    public class DetailsForiegnBankJson
                    {
                        /// <summary>
                        /// All eleven members are written without conditions. AccOpenDate is a
                        /// string passed through unchanged, and ZipCode and ForeignAccountNumber
                        /// are strings, so leading zeros and letters are kept.
                        /// </summary>
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string Bankname { get; set; }
                        public string AddressOfBank { get; set; }
                        public string ZipCode { get; set; }
                        public string ForeignAccountNumber { get; set; }
                        public string OwnerStatus { get; set; }
                        public string AccOpenDate { get; set; }
                        public long PeakBalanceDuringYear { get; set; }
                        public long ClosingBalance { get; set; }
                        public long IntrstAccured { get; set; }

                    }
                    // description:DtlsForeignCustodialAccJson ScheduleFA  
                    public class DtlsForeignCustodialAccJson
                    {
                        /// <summary>
                        /// As with the bank rows, every member is written even when null or 0;
                        /// AccOpenDate is again a plain string.
                        /// </summary>
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string FinancialInstName { get; set; }
                        public string FinancialInstAddress { get; set; }
                        public string ZipCode { get; set; }
                        public string AccountNumber { get; set; }
                        public string Status { get; set; }
                        public string AccOpenDate { get; set; }
                        public long PeakBalanceDuringPeriod { get; set; }
                        public long ClosingBalance { get; set; }
                        public long GrossAmtPaidCredited { get; set; }
                        public string NatureOfAmount { get; set; }

                    }
                    // description:DtlsForeignEquityDebtInterestJson ScheduleFA  
                    public class DtlsForeignEquityDebtInterestJson
                    {
                        /// <summary>
                        /// InterestAcquiringDate is a string, not a date type, so no format is
                        /// imposed; the five amounts are written even at 0.
                        /// </summary>
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string NameOfEntity { get; set; }
                        public string AddressOfEntity { get; set; }
                        public string ZipCode { get; set; }
                        public string NatureOfEntity { get; set; }
                        public string InterestAcquiringDate { get; set; }
                        public long InitialValOfInvstmnt { get; set; }
                        public long PeakBalanceDuringPeriod { get; set; }
                        public long ClosingBalance { get; set; }
                        public long TotGrossAmtPaidCredited { get; set; }
                        public long TotGrossProceeds { get; set; }

                    }
                    // description:DtlsForeignCashValueInsuranceJson ScheduleFA  
                    public class DtlsForeignCashValueInsuranceJson
                    {
                        /// <summary>
                        /// ContractDate is also a string; CashValOrSurrenderVal and
                        /// TotGrossAmtPaidCredited are written even when 0.
                        /// </summary>
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string FinancialInstName { get; set; }
                        public string FinancialInstAddress { get; set; }
                        public string ZipCode { get; set; }
                        public string ContractDate { get; set; }
                        public long CashValOrSurrenderVal { get; set; }
                        public long TotGrossAmtPaidCredited { get; set; }

                    }
                    // description:DetailsFinancialInterestJson ScheduleFA  
                    public class DetailsFinancialInterestJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NatureOfEntity { get; set; }
                        /// <summary>
                        /// NatureOfEntity is the only conditional member in this row and is left
                        /// out when null or empty; the other strings, such as DateHeld and
                        /// IncTaxSchNo, are written even when null.
                        /// </summary>
                        public bool ShouldSerializeNatureOfEntity()
                        {
                            if (string.IsNullOrEmpty(NatureOfEntity))
                                return false;
                            else
                                return true;
                        }
                        public string NameOfEntity { get; set; }
                        public string AddressOfEntity { get; set; }
                        public string NatureOfInt { get; set; }
                        public string DateHeld { get; set; }
                        public long TotalInvestment { get; set; }
                        public long IncFromInt { get; set; }
                        public string NatureOfInc { get; set; }
                        /// <summary>
                        /// IncTaxAmt is a long while IncTaxSchNo is a string, so the schedule
                        /// number is written as a JSON string even when it holds only digits.
                        /// </summary>
                        public long IncTaxAmt { get; set; }
                        public string IncTaxSch { get; set; }
                        public string IncTaxSchNo { get; set; }

                    }
                    // description:DetailsImmovablePropertyJson ScheduleFA  
                    public partial class DetailsImmovablePropertyJson
                    {
                        /// <summary>
                        /// Both country members are written even when null; no check ties the name
                        /// to the code.
                        /// </summary>
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                    }

                    /// <summary>
                    /// Each list from here on carries Ignore, so a null list is left out of the
                    /// output while an empty one writes []; when reading, a JSON null leaves the
                    /// list null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }
                    /// <summary>
                    /// As with the lists above, this one is dropped when null, so a caller includes
                    /// the section only by assigning a list, even an empty one.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }

                }
            }
        }
    }
}

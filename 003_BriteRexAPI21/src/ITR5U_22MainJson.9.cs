/*
 * Declares data classes that Newtonsoft.Json converts to and from JSON for several schedules,
 * nested inside ITR5U_22MainJson.ITRJson.ITR5Json. The classes only store values. Totals and
 * per-row amounts are separate settable properties, and nothing here works them out or checks that
 * they agree, so whoever fills them must keep them consistent. The written JSON is trimmed in two
 * ways. A [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] attribute drops a null
 * object or list. A public bool ShouldSerializeX() method, which Json.NET finds by its name, drops
 * a zero number or a null-or-empty string. Both trims act only when writing; on reading, a missing
 * member is left at null or 0.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5U_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                #region ScheduleSI
                /// <summary>
                /// Holds a list of coded rows plus two grand totals that sit beside the list and
                /// are not computed from it.
                /// </summary>
                public class ScheduleSIJson
                {
                    /// <summary>
                    /// This list has no NullValueHandling attribute, so nothing here stops a null
                    /// list from being written as "SplCodeRateTax": null.
                    /// </summary>
                    public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                    /// <summary>
                    /// Set by the caller, not summed from SplCodeRateTax.SplRateInc. Changing a row
                    /// without changing this total leaves the two out of step in the output.
                    /// </summary>
                    public long TotSplRateInc { get; set; }
                    public long TotSplRateIncTax { get; set; }
                    /// <summary>
                    /// One row of the list. Only SplTaxIncome can be left out of the output. The
                    /// other four members are always written, with a null SecCode written as null.
                    /// </summary>
                    public class SplCodeRateTaxJson
                    {
                        /// <summary>
                        /// Json.NET calls this when writing SplTaxIncome. For example, SplTaxIncome
                        /// = 0 omits the member entirely, while 250 or -3 writes it. On reading, a
                        /// missing SplTaxIncome leaves 0, so it is omitted again when written back.
                        /// </summary>
                        public bool ShouldSerializeSplTaxIncome()
                        {
                            if (SplTaxIncome == 0) return false; else return true;
                        }
                        public string SecCode { get; set; }
                        public long SplRatePercent { get; set; }
                        public long SplRateInc { get; set; }
                        public long SplRateIncTax { get; set; }
                        public long SplTaxIncome { get; set; }
                    }
                }
                #endregion
                #region ScheduleIF

                /// <summary>
                /// The firm count and the two totals are plain values kept apart from the detail
                /// list. For example, PartnerInNumberOfFirms = 2 is not checked against the length
                /// of PartnerFirmDetails.
                /// </summary>
                public class ScheduleIFJson
                {
                    public long PartnerInNumberOfFirms { get; set; }
                    /// <summary>
                    /// If PartnerFirmDetails is null, the whole member is left out of the output
                    /// rather than written as null. An empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }
                    public long TotalProfitShareAmt { get; set; }
                    public long TotalFirmCapBalOn31Mar { get; set; }
                }
                /// <summary>
                /// Declared beside ScheduleIFJson rather than inside it, so outside code names it
                /// as ITR5Json.PartnerFirmDetailsJson. It is the element type of
                /// ScheduleIFJson.PartnerFirmDetails.
                /// </summary>
                public class PartnerFirmDetailsJson
                {
                    public string FirmName { get; set; }
                    public string FirmPAN { get; set; }
                    /// <summary>
                    /// Drops IsLiableToAudit when it is null or "". A string made only of spaces,
                    /// such as " ", is not empty, so it is still written.
                    /// </summary>
                    public bool ShouldSerializeIsLiableToAudit()
                    {
                        if (string.IsNullOrEmpty(IsLiableToAudit)) return false; else return true;
                    }
                    public string IsLiableToAudit { get; set; }
                    /// <summary>
                    /// Uses the same null-or-empty rule for Sec92EFirmFlag. The two flags are
                    /// judged independently, so either can appear without the other.
                    /// </summary>
                    public bool ShouldSerializeSec92EFirmFlag()
                    {
                        if (string.IsNullOrEmpty(Sec92EFirmFlag)) return false; else return true;
                    }
                    public string Sec92EFirmFlag { get; set; }
                    /// <summary>
                    /// The numeric members have no ShouldSerialize method, so a value of 0 is
                    /// written as 0 instead of being omitted.
                    /// </summary>
                    public long ProfitSharePercent { get; set; }
                    public long ProfitShareAmt { get; set; }
                    public long FirmCapBalOn31Mar { get; set; }
                }

                #endregion

                #region ScheduleEI
                /// <summary>
                /// Mixes plain amounts, which are always written, with three nested groups that are
                /// dropped when null and two amounts that are dropped when zero.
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
                    /// ExcNetAgriInc, OthersInc and IncNotChrgblAsPerDTAA each carry this
                    /// attribute, so leaving one unset removes it from the JSON.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    /// <summary>
                    /// Others is a plain number kept separate from the OthersInc group, and this
                    /// code does not tie the two together.
                    /// </summary>
                    public long Others { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
                    public long IncChrgblAsPerDTAA { get; set; }
                    /// <summary>
                    /// Writes IncChrgblAsPerDTAA only when it is nonzero. A negative value is
                    /// nonzero, so it is written.
                    /// </summary>
                    public bool ShouldSerializeIncChrgblAsPerDTAA()
                    {
                        if (IncChrgblAsPerDTAA != 0) return true; else return false;
                    }
                    public long PassThrIncNotChrgblTax { get; set; }
                    /// <summary>
                    /// Same rule for PassThrIncNotChrgblTax: 0 is omitted and any other value is
                    /// written.
                    /// </summary>
                    public bool ShouldSerializePassThrIncNotChrgblTax()
                    {
                        if (PassThrIncNotChrgblTax != 0) return true; else return false;
                    }
                    /// <summary>
                    /// Set by the caller and not derived from the amounts above it.
                    /// </summary>
                    public long TotalExemptInc { get; set; }

                    #region Sub classes

                    /// <summary>
                    /// Wraps the detail list in its own object, so the JSON nests as
                    /// ExcNetAgriInc.ExcNetAgriIncDtls[...]. The list itself carries no
                    /// null-skipping attribute.
                    /// </summary>
                    public class ExcNetAgriIncJson
                    {
                        public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }
                        public class ExcNetAgriIncDtlsJson
                        {
                            public string NameOfDistrict { get; set; }
                            /// <summary>
                            /// Stored as a long, so it is written as a JSON number, not a string.
                            /// </summary>
                            public long PinCode { get; set; }
                            public long MeasurementOfLand { get; set; }
                            /// <summary>
                            /// The two flag strings have no ShouldSerialize method, so null values
                            /// are written as null.
                            /// </summary>
                            public string AgriLandOwnedFlag { get; set; }
                            public string AgriLandIrrigatedFlag { get; set; }
                        }
                    }

                    /// <summary>
                    /// Wrapper object for the detail rows, following the same nesting pattern as
                    /// ExcNetAgriIncJson.
                    /// </summary>
                    public class IncNotChrgblAsPerDTAAJson
                    {
                        public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }
                        public class IncNotChrgblAsPerDTAADtlsJson
                        {
                            public long AmountOfIncome { get; set; }
                            /// <summary>
                            /// Omits NatureOfIncome when it is null or "". AmountOfIncome and the
                            /// country members are always written.
                            /// </summary>
                            public bool ShouldSerializeNatureOfIncome()
                            {
                                if (string.IsNullOrEmpty(NatureOfIncome)) return false; else return true;
                            }
                            public string NatureOfIncome { get; set; }
                            public string CountryName { get; set; }
                            public string CountryCodeExcludingIndia { get; set; }
                            public long ArticleOfDTAA { get; set; }
                            public string HeadOfIncome { get; set; }
                            /// <summary>
                            /// Omits TRCFlag when it is null or "". Each row decides this
                            /// independently, so rows in the same list can have different sets of
                            /// members.
                            /// </summary>
                            public bool ShouldSerializeTRCFlag()
                            {
                                if (string.IsNullOrEmpty(TRCFlag)) return false; else return true;
                            }
                            public string TRCFlag { get; set; }
                        }
                    }

                    /// <summary>
                    /// Holds a list whose element type is nested inside this class. The JSON path
                    /// is OthersInc.OthersIncDtls[...].
                    /// </summary>
                    public class OthersIncJson
                    {
                        public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsEIJson
                        {
                            public string NatureExempt { get; set; }
                            /// <summary>
                            /// Omits OthNatOfInc when it is null or "", while NatureExempt and
                            /// OthAmount are always written.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc)) return false; else return true;
                            }
                            public string OthNatOfInc { get; set; }
                            public long OthAmount { get; set; }
                            /// <summary>
                            /// Numeric check: AcknowledgementNum = 0 omits the member, and any
                            /// nonzero long writes it.
                            /// </summary>
                            public bool ShouldSerializeAcknowledgementNum()
                            {
                                if (AcknowledgementNum != 0) return true; else return false;
                            }
                            public long AcknowledgementNum { get; set; }
                            /// <summary>
                            /// Omits FormFiled when it is null or "". It is judged apart from
                            /// AcknowledgementNum, so either can appear alone.
                            /// </summary>
                            public bool ShouldSerializeFormFiled()
                            {
                                if (string.IsNullOrEmpty(FormFiled)) return false; else return true;
                            }
                            public string FormFiled { get; set; }
                        }
                    }
                    #endregion
                }
                #endregion
                #region Schedule PTI
                /// <summary>
                /// The schedule holds only a detail list, so a null list serializes as an empty
                /// object {}.
                /// </summary>
                public class SchedulePTIJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                    #region Sub classes
                    /// <summary>
                    /// One entry combines identifying strings with up to six optional income
                    /// groups. Any group left null is dropped from the output.
                    /// </summary>
                    public class SchedulePTIDtlsJson
                    {

                        /// <summary>
                        /// The three strings at the top have no attribute, so null values are
                        /// written as null.
                        /// </summary>
                        public string InvstmntCvrdUs115UA115UB { get; set; }
                        public string BusinessName { get; set; }
                        public string BusinessPAN { get; set; }

                        /// <summary>
                        /// Uses the four-field SchedulePTITypeJson. IncOthSrc and the OS_ members
                        /// below use the three-field type instead, which has no
                        /// CurrYrLossShareByInvstFund.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson IncFromHP { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public CapitalGainsPTIJson CapitalGainsPTI { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public IncClmdPTIJson IncClmdPTI { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }

                        /// <summary>
                        /// IncOthSrc, OS_Dividend and OS_Others share one type, so a change to
                        /// SchedulePTITypeOS23FBBJson changes the shape of all three and of the
                        /// IncClmdPTI members that use it.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                        /// <summary>
                        /// Shared shape for the amount groups. Its four longs are always written,
                        /// and NetIncomeLoss is stored as given rather than worked out from the
                        /// other fields.
                        /// </summary>
                        public class SchedulePTITypeJson
                        {
                            public long AmountOfInc { get; set; }
                            public long CurrYrLossShareByInvstFund { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        /// <summary>
                        /// Six optional slots of the same shape. Only the slots that are set
                        /// appear, so setting only LTCG_Sec112A writes {"LTCG_Sec112A": {...}}.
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
                        /// Two slots use the three-field amount type and two use the section-code
                        /// wrapper below. Each slot is dropped when it is null.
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
                        /// Three always-written longs. This type is reused as a nested member of
                        /// several classes in this schedule.
                        /// </summary>
                        public class SchedulePTITypeOS23FBBJson
                        {
                            public long AmountOfInc { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }

                        /// <summary>
                        /// Pairs a section code with an optional amount block. SectionCode has no
                        /// skip rule, so it is written as null when unset, even if the amount block
                        /// is dropped.
                        /// </summary>
                        public class SchedulePTIIncExmtTypeJson
                        {
                            public string SectionCode { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                        }

                        #endregion
                    }
                }
                #endregion

                #region Schedule TPSA
                /// <summary>
                /// All nine amounts are always written, and none is computed here. For example,
                /// NetTaxPayable is not derived from TotalAdditionalTax and TaxesPaid.
                /// </summary>
                public class ScheduleTPSAJson
                {

                    public long AmtPrimaryAdjUs92CE_2A { get; set; }
                    public long AdditionalIncTax18PercAbove { get; set; }
                    public long Surcharge12Perc { get; set; }
                    public long HealthEducationCess { get; set; }
                    public long TotalAdditionalTax { get; set; }
                    public long TaxesPaid { get; set; }
                    public long NetTaxPayable { get; set; }
                    /// <summary>
                    /// The payment list is dropped when null. TotalAmountDeposited is kept
                    /// separately and is not summed from the list's Amount values.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
                    public long TotalAmountDeposited { get; set; }


                    #region Sub classes
                    /// <summary>
                    /// One payment row. The date is a string and is written exactly as set, with no
                    /// format check in this class.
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
                    /// Holds a year string and an amount. Both are always written, with a null
                    /// FinYr written as null.
                    /// </summary>
                    public class ScheduleTPSADtlsJSon
                    {
                        public string FinYr { get; set; }
                        public long Amount { get; set; }
                    }
                    #endregion
                }
                #endregion

                #region Schedule FSI
                /// <summary>
                /// The detail list has no null-skipping attribute, so a null list is written as
                /// null.
                /// </summary>
                public class ScheduleFSIJson
                {
                    public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                    #region Sub classes
                    /// <summary>
                    /// One entry per country, with four income groups of the same type and a
                    /// separate total object.
                    /// </summary>
                    public class ScheduleFSIDtlsJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string TaxIdentificationNo { get; set; }
                        /// <summary>
                        /// The income groups carry no NullValueHandling attribute, so an unset
                        /// group is written as null instead of being left out.
                        /// </summary>
                        public ScheduleFSIIncType IncFromHP { get; set; }
                        public ScheduleFSIIncType IncFromBusiness { get; set; }
                        public ScheduleFSIIncType IncCapGain { get; set; }
                        public ScheduleFSIIncType IncOthSrc { get; set; }
                        public TotalcountrywiseJSon TotalCountryWise { get; set; }

                        /// <summary>
                        /// Four always-written amounts plus an optional relief string.
                        /// </summary>
                        public class ScheduleFSIIncType
                        {
                            public long IncFrmOutsideInd { get; set; }
                            public long TaxPaidOutsideInd { get; set; }
                            public long TaxPayableinInd { get; set; }
                            public long TaxReliefinInd { get; set; }
                            /// <summary>
                            /// Omits DTAAReliefUs90or90A when it is null or "". The four numbers
                            /// are written even when they are 0.
                            /// </summary>
                            public bool ShouldSerializeDTAAReliefUs90or90A()
                            {
                                if (string.IsNullOrEmpty(DTAAReliefUs90or90A)) return false; else return true;
                            }
                            public string DTAAReliefUs90or90A { get; set; }
                        }

                        /// <summary>
                        /// Has the same four amount names as ScheduleFSIIncType but lacks the
                        /// relief string, so a total object never carries that member. Its values
                        /// are set directly and are not summed from the four groups.
                        /// </summary>
                        public class TotalcountrywiseJSon
                        {
                            public long IncFrmOutsideInd { get; set; }
                            public long TaxPaidOutsideInd { get; set; }
                            public long TaxPayableinInd { get; set; }
                            public long TaxReliefinInd { get; set; }
                        }
                    }
                    #endregion
                }
                #endregion

                #region Schedule TR1
                public class ScheduleTR1Json
                {
                    /// <summary>
                    /// The country list is dropped when null. The four totals below are independent
                    /// values that the caller must keep in line with it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleTRJson> ScheduleTR { get; set; }
                    public long TotalTaxOutsideIndia { get; set; }
                    public long TotalTaxReliefOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndiaDTAA { get; set; }
                    public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                    /// <summary>
                    /// Omits TaxPaidOutsideIndFlg when it is null or "".
                    /// </summary>
                    public bool ShouldSerializeTaxPaidOutsideIndFlg()
                    {
                        if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg)) return false; else return true;
                    }
                    public string TaxPaidOutsideIndFlg { get; set; }
                    /// <summary>
                    /// Writes AmtTaxRefunded only when it is nonzero. For example, 0 is dropped and
                    /// 1200 is written.
                    /// </summary>
                    public bool ShouldSerializeAmtTaxRefunded()
                    {
                        if (AmtTaxRefunded != 0) return true; else return false;
                    }
                    public long AmtTaxRefunded { get; set; }
                    /// <summary>
                    /// Omits AssmtYrTaxRelief when it is null or "". The three optional members are
                    /// checked independently of each other.
                    /// </summary>
                    public bool ShouldSerializeAssmtYrTaxRelief()
                    {
                        if (string.IsNullOrEmpty(AssmtYrTaxRelief)) return false; else return true;
                    }
                    public string AssmtYrTaxRelief { get; set; }


                    #region Sub classes
                    /// <summary>
                    /// One country row. Only ReliefClaimedUsSection can be omitted, and the two
                    /// amounts are always written.
                    /// </summary>
                    public class ScheduleTRJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string TaxIdentificationNo { get; set; }
                        public long TaxPaidOutsideIndia { get; set; }
                        public long TaxReliefOutsideIndia { get; set; }
                        /// <summary>
                        /// Omits ReliefClaimedUsSection when it is null or "".
                        /// </summary>
                        public bool ShouldSerializeReliefClaimedUsSection()
                        {
                            if (string.IsNullOrEmpty(ReliefClaimedUsSection)) return false; else return true;
                        }
                        public string ReliefClaimedUsSection { get; set; }
                    }
                    #endregion
                }
                #endregion

                #region ScheduleFA
                public partial class ScheduleFAJson
                {

                    /// <summary>
                    /// Each of the ten asset lists carries the attribute, so only the lists that
                    /// are set appear. If all ten are null, the schedule is written as {}.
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
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }




                    #region Sub classes
                    /// <summary>
                    /// Bank row. Everything except the three amounts is a string written as given,
                    /// so AccOpenDate keeps whatever format the caller supplies.
                    /// </summary>
                    public class DetailsForiegnBankJson
                    {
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
                        /// <summary>
                        /// Written even when 0, like the other two longs in this row.
                        /// </summary>
                        public long IntrstAccured { get; set; }
                    }

                    /// <summary>
                    /// Custodial account row. It has the same country and ZipCode strings as the
                    /// bank row, but different names for the institution and amount members.
                    /// </summary>
                    public class DtlsForeignCustodialAccJson
                    {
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

                    /// <summary>
                    /// Entity interest row. All twelve members are always written, with null
                    /// strings written as null.
                    /// </summary>
                    public class DtlsForeignEquityDebtInterestJson
                    {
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

                    /// <summary>
                    /// Insurance row with two always-written amounts and string dates.
                    /// </summary>
                    public class DtlsForeignCashValueInsuranceJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string FinancialInstName { get; set; }
                        public string FinancialInstAddress { get; set; }
                        public string ZipCode { get; set; }
                        public string ContractDate { get; set; }
                        public long CashValOrSurrenderVal { get; set; }
                        public long TotGrossAmtPaidCredited { get; set; }

                    }

                    /// <summary>
                    /// Unlike most rows here, NatureOfEntity is optional in the output, while the
                    /// other strings are written even when null.
                    /// </summary>
                    public class DetailsFinancialInterestJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// Omits NatureOfEntity when it is null or "". The same member in
                        /// DtlsForeignEquityDebtInterestJson has no such method and is always
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeNatureOfEntity()
                        {
                            if (string.IsNullOrEmpty(NatureOfEntity)) return false; else return true;
                        }
                        public string NatureOfEntity { get; set; }
                        public string NameOfEntity { get; set; }
                        public string AddressOfEntity { get; set; }
                        public string NatureOfInt { get; set; }
                        public string DateHeld { get; set; }
                        public long TotalInvestment { get; set; }
                        public long IncFromInt { get; set; }
                        public string NatureOfInc { get; set; }
                        public long IncTaxAmt { get; set; }
                        public string IncTaxSch { get; set; }
                        public string IncTaxSchNo { get; set; }
                    }


                    public partial class DetailsImmovablePropertyJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// Omits AddressOfProperty when it is null or "". Ownership and DateOfAcq
                        /// stay in the output even when null.
                        /// </summary>
                        public bool ShouldSerializeAddressOfProperty()
                        {
                            if (string.IsNullOrEmpty(AddressOfProperty)) return false; else return true;
                        }
                        public string AddressOfProperty { get; set; }
                        public string Ownership { get; set; }
                        public string DateOfAcq { get; set; }
                        /// <summary>
                        /// The two amounts are written even when they are 0.
                        /// </summary>
                        public long TotalInvestment { get; set; }
                        public long IncDrvProperty { get; set; }

                    }




                    #endregion
                }
                #endregion




            }

        }
    }
}

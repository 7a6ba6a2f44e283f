/*
 * Holds the Json.NET data classes for several schedules of the ITRJSon return payload: minimum
 * alternate tax credit, special-rate income, specified persons, partner firms, exempt income,
 * pass-through income, secondary adjustment tax, foreign-source income, tax relief and foreign
 * assets. Each class is a property bag with no logic beyond serialization guards. Newtonsoft.Json
 * drives the output in two ways. Properties marked NullValueHandling.Ignore are left out when
 * null. For any property X that has a ShouldSerializeX method, the serializer calls that method
 * before writing X. Here those methods drop a string that is null or empty, or a long that is
 * zero. Unguarded numeric fields are still written as 0.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
public partial class ITR3MainJson
{
    #region ITRJSon

    public partial class ITRJSon
    {
        #region ScheduleAMTCJSon

        public partial class ScheduleAMTCJSon
        {
            /// <summary>
            /// With NullValueHandling.Ignore, a null list is left out of the object instead of
            /// being written as null. An empty list is not null, so it still appears as []. On
            /// reading, a JSON null for this key is skipped and the property keeps its current
            /// value.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }

            public string CurrAssYr { get; set; }
            /// <summary>
            /// Json.NET finds this method by the ShouldSerialize prefix plus the property name, and
            /// writes CurrAssYr only when it returns true. Example: null or "" returns false and
            /// the key is dropped. A single space is not empty, so " " is written.
            /// </summary>
            public bool ShouldSerializeCurrAssYr()
            {
                if (String.IsNullOrEmpty(CurrAssYr))
                    return false;
                else
                    return true;
            }

            /// <summary>
            /// These long totals have no guard, so an unset value serializes as 0. Nothing in this
            /// class adds up the detail rows into them; the caller must set each total.
            /// </summary>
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
            /// One row of ScheduleAMTCDtls per assessment year. It has no attributes and no
            /// ShouldSerialize methods, so every field is written as it stands under the
            /// serializer's default null handling.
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

        #endregion ScheduleAMTCJSon

        #region ScheduleSIJson

        /// <summary>
        /// SplCodeRateTax has no NullValueHandling attribute, so a null list follows the
        /// serializer's default null handling instead of being dropped. TotSplRateInc and
        /// TotSplRateIncTax are set by the caller, not derived from the rows.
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
                /// This rate is the only floating-point field among these classes; every amount is
                /// a whole-number long.
                /// </summary>
                public double SplRatePercent { get; set; }
                public long SplRateInc { get; set; }
                public long SplRateIncTax { get; set; }
                public long SplTaxIncome { get; set; }
                /// <summary>
                /// Unlike the string guards, this one tests a number. SplTaxIncome of 0 drops the
                /// key, while 1500 or a negative value such as -200 is written, because only exact
                /// zero returns false.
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

        #endregion ScheduleSIJson

        #region ScheduleSPIJSon

        /// <summary>
        /// A null SpecifiedPerson list is omitted entirely. Inside each row, only the two
        /// identifier fields are conditional.
        /// </summary>
        public class ScheduleSPIJSon
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<SpecifiedPersonJson> SpecifiedPerson { get; set; }

            public class SpecifiedPersonJson
            {
                public string SpecifiedPersonName { get; set; }
                public string PANofSpecPerson { get; set; }
                /// <summary>
                /// The PAN is written only when it has text. A person given only by name and
                /// Aadhaar produces no PANofSpecPerson key at all, rather than an empty string.
                /// </summary>
                public bool ShouldSerializePANofSpecPerson()
                {
                    if (String.IsNullOrEmpty(PANofSpecPerson))
                        return false;
                    else
                        return true;
                }
                public string AaadhaarOfSpecPerson { get; set; }
                /// <summary>
                /// This follows the same rule as the PAN guard; a null or "" Aadhaar value is
                /// dropped. ReltnShip, AmtIncluded and HeadIncIncluded below are always written.
                /// </summary>
                public bool ShouldSerializeAaadhaarOfSpecPerson()
                {
                    if (String.IsNullOrEmpty(AaadhaarOfSpecPerson))
                        return false;
                    else
                        return true;
                }
                public string ReltnShip { get; set; }
                public long AmtIncluded { get; set; }
                public string HeadIncIncluded { get; set; }
            }
        }

        #endregion ScheduleSPIJSon

        #region ScheduleIFJSon

        /// <summary>
        /// The firm rows live in PartnerFirmDetails, and that list is omitted when null. The two
        /// totals beside it are plain longs set by the caller.
        /// </summary>
        public class ScheduleIFJSon
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<PartnerFirmDetailsJson> PartnerFirmDetails { get; set; }
            public long TotalProfitShareAmt { get; set; }
            public long TotalFirmCapBalOn31Mar { get; set; }
        }

        /// <summary>
        /// This type is declared at the ITRJSon level rather than inside ScheduleIFJSon.
        /// ScheduleIFJSon names it directly, and other code reaches it as
        /// ITRJSon.PartnerFirmDetailsJson.
        /// </summary>
        public class PartnerFirmDetailsJson
        {
            public string FirmName { get; set; }
            public string FirmPAN { get; set; }
            public string IsLiableToAudit { get; set; }
            /// <summary>
            /// This audit flag is a string, not a bool, so "no value" is expressed as null or "".
            /// The guard then drops the key rather than writing an empty flag.
            /// </summary>
            public bool ShouldSerializeIsLiableToAudit()
            {
                if (String.IsNullOrEmpty(IsLiableToAudit))
                    return false;
                else
                    return true;
            }
            public string Sec92EFirmFlag { get; set; }
            /// <summary>
            /// Works the same way as the audit flag guard: the key appears only when the flag
            /// string has content.
            /// </summary>
            public bool ShouldSerializeSec92EFirmFlag()
            {
                if (String.IsNullOrEmpty(Sec92EFirmFlag))
                    return false;
                else
                    return true;
            }
            /// <summary>
            /// The profit share percent is a long, so it holds whole percentages only. A share such
            /// as 33.5 cannot be represented here.
            /// </summary>
            public long ProfitSharePercent { get; set; }
            public long ProfitShareAmt { get; set; }
            public long FirmCapBalOn31Mar { get; set; }
        }

        #endregion ScheduleIFJSon

        #region ScheduleEIJSon

        /// <summary>
        /// Scalar amounts and nested detail types are declared side by side. Each nested type is
        /// reached only through the property of that type declared after it, such as ExcNetAgriInc
        /// and IncNotChrgblAsPerDTAA.
        /// </summary>
        public class ScheduleEIJSon
        {
            public long InterestInc { get; set; }
            public long GrossAgriRecpt { get; set; }
            public long ExpIncAgri { get; set; }
            public long UnabAgriLossPrev8 { get; set; }
            /// <summary>
            /// This is the one int field in the class; every other amount here is a long.
            /// </summary>
            public int AgriIncRule7and8 { get; set; }
            public long NetAgriIncOrOthrIncRule7 { get; set; }

            /// <summary>
            /// This type only wraps the district-level list. The list inside has no null guard,
            /// while the wrapper property ExcNetAgriInc is dropped when null.
            /// </summary>
            public class ExcNetAgriIncJson
            {
                public List<ExcNetAgriIncDtlsJson> ExcNetAgriIncDtls { get; set; }

                public class ExcNetAgriIncDtlsJson
                {
                    public string NameOfDistrict { get; set; }
                    public long PinCode { get; set; }
                    public long MeasurementOfLand { get; set; }
                    public string AgriLandOwnedFlag { get; set; }
                    public string AgriLandIrrigatedFlag { get; set; }
                }
            }
            /// <summary>
            /// Both wrapper objects are omitted when null, so a return with no agricultural or
            /// other exempt details produces neither key.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ExcNetAgriIncJson ExcNetAgriInc { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public OthersIncDtlsExemptJson OthersInc { get; set; }
            public long Others { get; set; }
            public class IncNotChrgblAsPerDTAAJson
            {
                public List<IncNotChrgblAsPerDTAADtlsJson> IncNotChrgblAsPerDTAADtls { get; set; }

                public class IncNotChrgblAsPerDTAADtlsJson
                {
                    public long AmountOfIncome { get; set; }
                    public string NatureOfIncome { get; set; }
                    /// <summary>
                    /// A DTAA row without a nature-of-income text omits the key. AmountOfIncome,
                    /// CountryName, CountryCode and HeadOfIncome are always written.
                    /// </summary>
                    public bool ShouldSerializeNatureOfIncome()
                    {
                        if (String.IsNullOrEmpty(NatureOfIncome))
                            return false;
                        else
                            return true;
                    }
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public long ArticleOfDTAA { get; set; }
                    /// <summary>
                    /// The inverse of the string guards: it returns true for any non-zero article
                    /// number. Example: 0 drops ArticleOfDTAA, while 12 is written as 12.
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
                    /// The TRC flag is dropped when null or empty, in the same way as the
                    /// nature-of-income guard above.
                    /// </summary>
                    public bool ShouldSerializeTRCFlag()
                    {
                        if (String.IsNullOrEmpty(TRCFlag))
                            return false;
                        else
                            return true;
                    }
                }
            }

            /// <summary>
            /// The DTAA wrapper is omitted when null. The long fields after it are always written,
            /// even when they are 0.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncNotChrgblAsPerDTAAJson IncNotChrgblAsPerDTAA { get; set; }
            public long IncChrgblAsPerDTAA { get; set; }
            public long PassThrIncNotChrgblTax { get; set; }
            /// <summary>
            /// No code in this class computes TotalExemptInc from the fields above. The caller must
            /// keep it consistent with them.
            /// </summary>
            public long TotalExemptInc { get; set; }
        }

        #endregion ScheduleEIJSon

        #region SchedulePTIJson

        /// <summary>
        /// Each SchedulePTIDtls row describes one business or fund. Every nested block on it
        /// ignores nulls, so a row that fills only CapitalGainsPTI serializes with just its
        /// identifying strings and that block.
        /// </summary>
        public class SchedulePTIJson
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

            public class SchedulePTIDtlsJson
            {
                /// <summary>
                /// These three identifying strings have no guards, so they are written even when
                /// null or empty.
                /// </summary>
                public string InvstmntCvrdUs115UA115UB { get; set; }
                public string BusinessName { get; set; }
                public string BusinessPAN { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SchedulePTITypeJson IncFromHP { get; set; }
                /// <summary>
                /// This four-amount block is used for IncFromHP and for all six capital-gains
                /// buckets. It is the only PTI block that carries CurrYrLossShareByInvstFund.
                /// </summary>
                public class SchedulePTITypeJson
                {
                    public long AmountOfInc { get; set; }
                    public long CurrYrLossShareByInvstFund { get; set; }
                    public long NetIncomeLoss { get; set; }
                    public long TDSAmount { get; set; }
                }
                /// <summary>
                /// Each of the six gain buckets is optional, so a fund that reports only
                /// LTCG_Sec112A writes a CapitalGainsPTI object with a single key.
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

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapitalGainsPTIJson CapitalGainsPTI { get; set; }

                /// <summary>
                /// IncClmdPTIJson groups two 23FBB blocks and two section-coded exemption blocks.
                /// Each of the four is omitted when null.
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncClmdPTIJson IncClmdPTI { get; set; }

                /// <summary>
                /// This three-amount block is the four-amount type without
                /// CurrYrLossShareByInvstFund. It backs the 23FBB entries, IncOthSrc, OS_Dividend,
                /// OS_Others and the amounts inside each exemption block.
                /// </summary>
                public class SchedulePTITypeOS23FBBJson
                {
                    public long AmountOfInc { get; set; }
                    public long NetIncomeLoss { get; set; }
                    public long TDSAmount { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                /// <summary>
                /// This type pairs a section code with an amount block and backs SecBIncExmptDtl
                /// and SecCIncExmptDtl. SectionCode is always written, but the nested amounts are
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

        #endregion SchedulePTIJson

        #region ScheduleTPSAJson

        /// <summary>
        /// Every amount in this class is a plain long that the caller sets. None of them is derived
        /// here from the adjustment rows or the tax-paid rows.
        /// </summary>
        public class ScheduleTPSAJson
        {
            public long AmtPrimaryAdjUs92CE_2A { get; set; }

            /// <summary>
            /// Each row records one financial year and its amount. The list is omitted when null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<ScheduleTPSADtlsJSon> ScheduleTPSADtls { get; set; }

            public class ScheduleTPSADtlsJSon
            {
                public string FinYr { get; set; }
                public long Amount { get; set; }
            }
            /// <summary>
            /// The additional tax, surcharge, cess, total, taxes paid and net payable are stored
            /// exactly as supplied. No arithmetic links them in this class.
            /// </summary>
            public long AdditionalIncTax18PercAbove { get; set; }
            public long Surcharge12Perc { get; set; }
            public long HealthEducationCess { get; set; }
            public long TotalAdditionalTax { get; set; }
            public long TaxesPaid { get; set; }
            public long NetTaxPayable { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }

            /// <summary>
            /// Each challan row pairs a bank code and branch with a deposit. DateDep is free text,
            /// so no date format is enforced when the row is written.
            /// </summary>
            public class DtlsTaxesPaidJson
            {
                public string BSRCode { get; set; }
                public string BankBranchName { get; set; }
                public string DateDep { get; set; }
                public long SrlNoOfChaln { get; set; }
                public long Amount { get; set; }
            }
            public long TotalAmountDeposited { get; set; }
        }

        #endregion ScheduleTPSAJson

        #region ScheduleFSIJson

        /// <summary>
        /// The FSI country list has no NullValueHandling attribute, so a null list follows the
        /// serializer's default null handling.
        /// </summary>
        public class ScheduleFSIJson
        {
            public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

            public class ScheduleFSIDtlsJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string TaxIdentificationNo { get; set; }
                /// <summary>
                /// This income-head block is shared by all five heads of a country row. Only its
                /// relief-section string is conditional.
                /// </summary>
                public class ScheduleFSIIncType
                {
                    public long IncFrmOutsideInd { get; set; }
                    public long TaxPaidOutsideInd { get; set; }
                    public long TaxPayableinInd { get; set; }
                    public long TaxReliefinInd { get; set; }
                    public string DTAAReliefUs90or90A { get; set; }
                    /// <summary>
                    /// The relief section is dropped for a head when it is null or empty, while
                    /// that head's four amounts are still written.
                    /// </summary>
                    public bool ShouldSerializeDTAAReliefUs90or90A()
                    {
                        if (String.IsNullOrEmpty(DTAAReliefUs90or90A))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// These five head properties have no null guard, so a head left unset follows the
                /// serializer's default null handling instead of being omitted.
                /// </summary>
                public ScheduleFSIIncType IncFromSal { get; set; }
                public ScheduleFSIIncType IncFromHP { get; set; }
                public ScheduleFSIIncType IncFromBusiness { get; set; }
                public ScheduleFSIIncType IncCapGain { get; set; }
                public ScheduleFSIIncType IncOthSrc { get; set; }
                /// <summary>
                /// The per-country total repeats the four amounts of a head block without the
                /// relief-section string. It is filled by the caller and not summed here.
                /// </summary>
                public class TotalcountrywiseJSon
                {
                    public long IncFrmOutsideInd { get; set; }
                    public long TaxPaidOutsideInd { get; set; }
                    public long TaxPayableinInd { get; set; }
                    public long TaxReliefinInd { get; set; }
                }
                public TotalcountrywiseJSon TotalCountryWise { get; set; }
            }
        }

        #endregion ScheduleFSIJson

        #region ScheduleTR1Json

        public class ScheduleTR1Json
        {
            /// <summary>
            /// The relief rows are omitted when the list is null. The totals below are plain longs
            /// the caller sets.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<ScheduleTRJson> ScheduleTR { get; set; }
            public long TotalTaxPaidOutsideIndia { get; set; }
            public long TotalTaxReliefOutsideIndia { get; set; }
            public long TaxReliefOutsideIndiaDTAA { get; set; }
            public long TaxReliefOutsideIndiaNotDTAA { get; set; }
            /// <summary>
            /// This flag has no guard and is written even when empty, unlike AssmtYrTaxRelief
            /// below.
            /// </summary>
            public string TaxPaidOutsideIndFlg { get; set; }
            public long AmtTaxRefunded { get; set; }
            /// <summary>
            /// This guard has the same effect as the zero checks elsewhere, with its test reversed:
            /// a non-zero refund is written and 0 is dropped.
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
            /// The assessment year of the relief is written only when it is non-empty.
            /// </summary>
            public bool ShouldSerializeAssmtYrTaxRelief()
            {
                if (String.IsNullOrEmpty(AssmtYrTaxRelief))
                    return false;
                else
                    return true;
            }

            public class ScheduleTRJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string TaxIdentificationNo { get; set; }
                public long TaxPaidOutsideIndia { get; set; }
                public long TaxReliefOutsideIndia { get; set; }
                public string ReliefClaimedUsSection { get; set; }
                /// <summary>
                /// Within each country row, only the relief section is conditional. The country,
                /// tax identification number and amounts are always written.
                /// </summary>
                public bool ShouldSerializeReliefClaimedUsSection()
                {
                    if (String.IsNullOrEmpty(ReliefClaimedUsSection))
                        return false;
                    else
                        return true;
                }
            }
        }

        #endregion ScheduleTR1Json

        #region ScheduleFAJson

        public partial class ScheduleFAJson
        {
            /// <summary>
            /// All ten foreign-asset lists carry NullValueHandling.Ignore, so only the categories
            /// the caller fills appear in the output.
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

            /// <summary>
            /// This row describes one foreign bank account. The open date is a string, and the
            /// three balances are whole-number longs written even when 0.
            /// </summary>
            public class DetailsForiegnBankJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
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

            /// <summary>
            /// This row describes a custodial account. It mirrors the bank row but adds the gross
            /// amount paid or credited and its nature as text.
            /// </summary>
            public class DtlsForeignCustodialAccJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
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
            /// The equity and debt interest row records both the initial value and the peak and
            /// closing balances, plus totals of amounts credited and gross proceeds.
            /// </summary>
            public class DtlsForeignEquityDebtInterestJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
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
            /// The insurance row has a single value field covering cash or surrender value,
            /// alongside total amounts paid or credited.
            /// </summary>
            public class DtlsForeignCashValueInsuranceJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string FinancialInstName { get; set; }
                public string FinancialInstAddress { get; set; }
                public string ZipCode { get; set; }
                public string ContractDate { get; set; }
                public long CashValOrSurrenderVal { get; set; }
                public long TotGrossAmtPaidCredited { get; set; }
            }

            public class DetailsFinancialInterestJson
            {
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string NatureOfEntity { get; set; }
                /// <summary>
                /// Only this financial-interest row guards NatureOfEntity. The field of the same
                /// name in DtlsForeignEquityDebtInterestJson has no guard and is always written.
                /// </summary>
                public bool ShouldSerializeNatureOfEntity()
                {
                    if (String.IsNullOrEmpty(NatureOfEntity))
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
                /// <summary>
                /// The income, tax amount, schedule and schedule number fields have no guards.
                /// IncFromInt and IncTaxAmt are written as 0 when unset.
                /// </summary>
                public string NatureOfInc { get; set; }
                public long IncTaxAmt { get; set; }
                public string IncTaxSch { get; set; }
                public string IncTaxSchNo { get; set; }
            }

            public partial class DetailsImmovablePropertyJson
            {
                /// <summary>
                /// These four location strings have no guards, so they are written even when null.
                /// </summary>
                public string CountryName { get; set; }
                public string CountryCode { get; set; }
                public string ZipCode { get; set; }
                public string AddressOfProperty { get; set; }
            }
        }

        #endregion ScheduleFAJson
    }

    #endregion ITRJSon
}
}

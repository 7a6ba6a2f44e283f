/*
 * Holds the Newtonsoft.Json data shapes for several return schedules nested under ITRJSon,
 * including VIA, IF, SI, EI, PTI, MAT, MATC, BBS and TPSA. The classes hold no logic beyond
 * storing properties. The serializer walks each object graph and writes every public property
 * under its own name, so the nesting of C# classes does not change the JSON shape; only the
 * property hierarchy does. Output is trimmed in two ways: properties marked
 * NullValueHandling.Ignore are left out when null, and ShouldSerialize methods, found by
 * Newtonsoft.Json through their naming convention, drop zero numbers or null and empty strings.
 * Neither rule affects reading JSON back in, where missing members keep their default of 0 or
 * null.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
public partial class ITR6_23MainJson
{
    public partial class ITRJSon
    {
        #region SCHEDULE 6 VIA
        public partial class ScheduleVIAJSon
        {
           
            public partial class DeductUndChapVIAJSon
            {
                /// <summary>
                /// Being a long with no ShouldSerialize method, this is written as 0 under default
                /// settings when unset, rather than left out.
                /// </summary>
                public long Section80PA { get; set; }

                public long TotPartCchapterVIA { get; set; }

                /// <summary>
                /// Nothing here derives this total from the other fields. Whatever the caller
                /// assigns is written as is, so the code that builds the object must keep it
                /// consistent with the parts.
                /// </summary>
                public long TotalChapVIADeductions { get; set; }

            }
        }
        #endregion
        #region SCHEDULE IncFromBus

        /// <summary>
        /// PartnerFirmDetails carries no NullValueHandling attribute, so under default settings a
        /// null list is written as JSON null, while an empty list is written as [].
        /// </summary>
        public class ScheduleIFJSon
        {
            public List<PartnerFirmDetailsJSon> PartnerFirmDetails { get; set; }

            /// <summary>
            /// Not summed from PartnerFirmDetails; the caller must set this and
            /// TotalFirmCapBalOn31Mar to match the per-firm ProfitShareAmt and FirmCapBalOn31Mar
            /// values.
            /// </summary>
            public long TotalProfitShareAmt { get; set; }

            public long TotalFirmCapBalOn31Mar { get; set; }

            public class PartnerFirmDetailsJSon
            {
                public string FirmName { get; set; }

                public string FirmType { get; set; }

                public string FirmPAN { get; set; }

                /// <summary>
                /// Flags such as this and Sec92EFirmFlag are plain strings written verbatim, with
                /// no check on their content. A null value is written as null because there is no
                /// ShouldSerialize method.
                /// </summary>
                public string IsLiableToAudit { get; set; }

                public string Sec92EFirmFlag { get; set; }

                /// <summary>
                /// Held as a whole number, unlike SplRatePercent in SplCodeRateTaxJSon, which is a
                /// double and can carry fractions.
                /// </summary>
                public long ProfitSharePercent { get; set; }

                public long ProfitShareAmt { get; set; }

                public long FirmCapBalOn31Mar { get; set; }
            }

        }
        #endregion

        #region SCHEDULE SI
        public class ScheduleSIJSon
        {
            /// <summary>
            /// A null list is omitted from the output, but an empty list is still written as [].
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<SplCodeRateTaxJSon> SplCodeRateTax { get; set; }

            public long TotSplRateInc { get; set; }

            public long TotSplRateIncTax { get; set; }
        }

        public class SplCodeRateTaxJSon
        {
            /// <summary>
            /// Typed as object, so on reading Newtonsoft.Json stores a primitive token as its .NET
            /// value (for example a string or long) and an object or array as a JToken. On writing,
            /// the runtime value is emitted, so the JSON type follows whatever the caller assigned.
            /// </summary>
            public object SecCode { get; set; }

            /// <summary>
            /// A double, so fractional rates survive a round trip, for example 12.5 stays 12.5.
            /// </summary>
            public double SplRatePercent { get; set; }

            public long SplRateInc { get; set; }

            public long SplRateIncTax { get; set; }

            public long SplTaxIncome { get; set; }
            /// <summary>
            /// Newtonsoft.Json calls this before writing SplTaxIncome. A value of 0 returns false
            /// and the member is dropped, while any other value, negatives included, returns true;
            /// for example -5 is written. Reading JSON is not affected.
            /// </summary>
            public bool ShouldSerializeSplTaxIncome()
            {
                if (SplTaxIncome == 0)
                    return false;
                return true;
            }
        }
        #endregion SCHEDULE SI

        #region SCHEDULE EI
        public class ScheduleEIJSon
        {
            public long InterestInc { get; set; }
            public long GrossAgriRecpt { get; set; }
            public long ExpIncAgri { get; set; }
            public long UnabAgriLossPrev8 { get; set; }
            public long NetAgriIncRelateToRule7 { get; set; }
            public long NetAgriIncOrOthrIncRule7 { get; set; }

            /// <summary>
            /// ExcNetAgriInc, OthersInc and IncNotChrgblAsPerDTAA are all skipped when null, so an
            /// EI object with only numeric totals set serializes without these nested objects.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ExcNetAgriIncJSon ExcNetAgriInc { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public OthersIncJSon OthersInc { get; set; }

            /// <summary>
            /// Distinct from OthersInc above: this is a plain number written under the key Others,
            /// and the two JSON members coexist.
            /// </summary>
            public long Others { get; set; }

            /// <summary>
            /// IncNotChrgblAsPerDTAAJSon is declared at the ITRJSon level rather than inside
            /// ScheduleEIJSon; C# resolves the name through the enclosing class.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public IncNotChrgblAsPerDTAAJSon IncNotChrgblAsPerDTAA { get; set; }
            public long IncChrgblAsPerDTAA { get; set; }

            public long PassThrIncNotChrgblTax { get; set; }

            public long TotalExemptInc { get; set; }

            public class ExcNetAgriIncJSon
            {
                /// <summary>
                /// The list is left out when null but still written as [] when empty, so an
                /// ExcNetAgriInc object with a null list serializes as {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExcNetAgriIncDtlsJSon> ExcNetAgriIncDtls { get; set; }

                public class ExcNetAgriIncDtlsJSon
                {
                    public string NameOfDistrict { get; set; }

                    public long PinCode { get; set; }

                    /// <summary>
                    /// A double, so fractional land measures are kept. PinCode above is a long and
                    /// is written as a JSON number.
                    /// </summary>
                    public double MeasurementOfLand { get; set; }

                    public string AgriLandOwnedFlag { get; set; }

                    public string AgriLandIrrigatedFlag { get; set; }

                }
            }

            public class OthersIncJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersIncDtlEiJson> OthersIncDtls { get; set; }

                public class OthersIncDtlEiJson
                {
                    public string NatureExempt { get; set; }

                    public string OthNatOfInc { get; set; }
                    /// <summary>
                    /// An OthNatOfInc of null or "" is omitted, but whitespace such as " " is not
                    /// empty and is still written. NatureExempt has no such check and is written
                    /// even when null.
                    /// </summary>
                    public bool ShouldSerializeOthNatOfInc()
                    {
                        if (String.IsNullOrEmpty(OthNatOfInc))
                            return false;
                        return true;
                    }
                    public long OthAmount { get; set; }

                    public long AcknowledgementNum { get; set; }
                    /// <summary>
                    /// An AcknowledgementNum of 0, including an unset value, is dropped from the
                    /// output; any non-zero number is written.
                    /// </summary>
                    public bool ShouldSerializeAcknowledgementNum()
                    {
                        if (AcknowledgementNum == 0)
                            return false;
                        return true;
                    }

                    public string FormFiled { get; set; }
                    /// <summary>
                    /// FormFiled follows the same rule as OthNatOfInc: null and "" are omitted,
                    /// anything else is written.
                    /// </summary>
                    public bool ShouldSerializeFormFiled()
                    {
                        if (String.IsNullOrEmpty(FormFiled))
                            return false;
                        return true;
                    }
                }
            }
        }
        #endregion

        #region IncNotChrgblAsPerDTAA
        /// <summary>
        /// Placed directly under ITRJSon so ScheduleEIJSon can reference it; the class itself only
        /// wraps the detail list.
        /// </summary>
        public class IncNotChrgblAsPerDTAAJSon
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<IncNotChrgblAsPerDTAADtlsJSon> IncNotChrgblAsPerDTAADtls { get; set; }

        }
        public class IncNotChrgblAsPerDTAADtlsJSon
        {
                public long AmountOfIncome { get; set; }

                public string NatureOfIncome { get; set; }
                /// <summary>
                /// With NatureOfIncome, ArticleOfDTAA and TRCFlag, a null or empty string is
                /// dropped. CountryName, CountryCodeExcludingIndia and HeadOfIncome have no such
                /// method, so they appear as null or "" when unset.
                /// </summary>
                public bool ShouldSerializeNatureOfIncome()
                {
                    if (String.IsNullOrEmpty(NatureOfIncome))
                        return false;
                    return true;
                }

                public string CountryName { get; set; }

                public string CountryCodeExcludingIndia { get; set; }

                public string ArticleOfDTAA { get; set; }
                public bool ShouldSerializeArticleOfDTAA()
                {
                    if (String.IsNullOrEmpty(ArticleOfDTAA))
                        return false;
                    return true;
                }

                public string HeadOfIncome { get; set; }

                public string TRCFlag { get; set; }
                public bool ShouldSerializeTRCFlag()
                {
                    if (String.IsNullOrEmpty(TRCFlag))
                        return false;
                    return true;
                }
        }

        #endregion

        #region SCHEDULE SCHEDULE PTIDtls
        public class SchedulePTIJson
        {
            /// <summary>
            /// The attribute binds to the next member declaration despite the blank line, so a null
            /// SchedulePTIDtls list is omitted.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

            public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

            /// <summary>
            /// Differs only in letter case from the top-level SchedulePTIDtlsJSon. C# names are
            /// case-sensitive, so both exist, and inside SchedulePTIJson the unqualified name
            /// resolves to this nested class.
            /// </summary>
            public class SchedulePTIDtlsJson
            {
                public string InvstmntCvrdUs115UA115UB { get; set; }

                public string BusinessName { get; set; }

                public string BusinessPAN { get; set; }

                /// <summary>
                /// Every sub-object here is omitted when null, so a detail row with only the three
                /// strings set serializes without any income blocks.
                /// </summary>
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
                /// One shape serves IncFromHP and all six capital-gains buckets, so a change to its
                /// members changes every one of those JSON objects at once.
                /// </summary>
                public class SchedulePTITypeJson
                {
                    public long AmountOfInc { get; set; }

                    public long CurrYrLossShareByInvstFund { get; set; }

                    public long NetIncomeLoss { get; set; }

                    public long TDSAmount { get; set; }

                }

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
                /// Lacks CurrYrLossShareByInvstFund, so the other-source, dividend and 23FBB blocks
                /// that use it are written with three numeric members instead of four.
                /// </summary>
                public class SchedulePTITypeOS23FBBJson
                {
                    public long AmountOfInc { get; set; }

                    public long NetIncomeLoss { get; set; }

                    public long TDSAmount { get; set; }

                }

                /// <summary>
                /// Pairs a SectionCode string with one amount block. Both SecBIncExmptDtl and
                /// SecCIncExmptDtl use this type, and each holds its amounts under the key
                /// SecBCIncExmptDtl.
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
        /// A parallel form of the PTI detail row built from separately named classes. It carries no
        /// NullValueHandling attributes, so under default settings unset sub-objects are written as
        /// null instead of being left out. Its IncClmdPTI type also lacks the SecB and SecC
        /// exempt-income members.
        /// </summary>
        public class SchedulePTIDtlsJSon
        {
            public string InvstmntCvrdUs115UA115UB { get; set; }

            public string BusinessName { get; set; }

            public string BusinessPAN { get; set; }

            public IncFromHPJSon IncFromHP { get; set; }

            public CapitalGainsPTIJSon CapitalGainsPTI { get; set; }

            public IncOthSrcJSon IncOthSrc { get; set; }

            public OS_DividendJSon OS_Dividend { get; set; }

            public OS_OthersJSon OS_Others { get; set; }

            public IncClmdPTIJSon IncClmdPTI { get; set; }
        }

        /// <summary>
        /// Has the same four members as ShortTermCGJSOn and the other capital-gains classes below.
        /// The JSON is identical, but the C# types are distinct, so an instance of one cannot be
        /// assigned to a property typed as another.
        /// </summary>
        public class IncFromHPJSon
        {

            public long AmountOfInc { get; set; }

            public long CurrYrLossShareByInvstFund { get; set; }

            public long NetIncomeLoss { get; set; }

            public long TDSAmount { get; set; }

        }

        public class CapitalGainsPTIJSon
        {
            public ShortTermCGJSOn ShortTermCG { get; set; }

            public STCG_Sec111AJSOn STCG_Sec111A { get; set; }

            public STCG_OthersJSon STCG_Others { get; set; }

            public LongTermCGJSon LongTermCG { get; set; }

            public LTCG_Sec112AJSon LTCG_Sec112A { get; set; }

            public LTCG_OthersJSOn LTCG_Others { get; set; }
        }

        public class ShortTermCGJSOn
        {
            public long AmountOfInc { get; set; }

            public long CurrYrLossShareByInvstFund { get; set; }

            public long NetIncomeLoss { get; set; }

            public long TDSAmount { get; set; }

        }

        public class STCG_Sec111AJSOn
        {
            public long AmountOfInc { get; set; }

            public long CurrYrLossShareByInvstFund { get; set; }

            public long NetIncomeLoss { get; set; }

            public long TDSAmount { get; set; }

        }

        public class STCG_OthersJSon
        {
            public long AmountOfInc { get; set; }

            public long CurrYrLossShareByInvstFund { get; set; }

            public long NetIncomeLoss { get; set; }

            public long TDSAmount { get; set; }

        }

        public class LongTermCGJSon
        {
            public long AmountOfInc { get; set; }

            public long CurrYrLossShareByInvstFund { get; set; }

            public long NetIncomeLoss { get; set; }

            public long TDSAmount { get; set; }

        }

        public class LTCG_Sec112AJSon
        {
            public long AmountOfInc { get; set; }

            public long CurrYrLossShareByInvstFund { get; set; }

            public long NetIncomeLoss { get; set; }

            public long TDSAmount { get; set; }

        }

        public class LTCG_OthersJSOn
        {
            public long AmountOfInc { get; set; }

            public long CurrYrLossShareByInvstFund { get; set; }

            public long NetIncomeLoss { get; set; }

            public long TDSAmount { get; set; }

        }

        /// <summary>
        /// Shares its three-member shape with OS_DividendJSon, OS_OthersJSon, Totalsec23fbb and
        /// Sec23fbb; each is its own type, with no common base.
        /// </summary>
        public class IncOthSrcJSon
        {

            public long AmountOfInc { get; set; }

            public long NetIncomeLoss { get; set; }

            public long TDSAmount { get; set; }

        }

        public class OS_DividendJSon
        {

            public long AmountOfInc { get; set; }

            public long NetIncomeLoss { get; set; }

            public long TDSAmount { get; set; }

        }

        public class OS_OthersJSon
        {

            public long AmountOfInc { get; set; }

            public long NetIncomeLoss { get; set; }

            public long TDSAmount { get; set; }

        }

        /// <summary>
        /// Holds only the two 23FBB blocks, and both are written as null when unset because no null
        /// handling is declared.
        /// </summary>
        public class IncClmdPTIJSon
        {
            public Totalsec23fbb TotalSec23FBB { get; set; }

            public Sec23fbb Sec23FBB { get; set; }
        }

        public class Totalsec23fbb
        {

            public long AmountOfInc { get; set; }

            public long NetIncomeLoss { get; set; }

            public long TDSAmount { get; set; }

        }

        public class Sec23fbb
        {

            public long AmountOfInc { get; set; }

            public long NetIncomeLoss { get; set; }

            public long TDSAmount { get; set; }

        }

        #endregion

        #region SCHEDULE SCHEDULE MAT
        /// <summary>
        /// Of the object-valued members, only DeductionsProfUs115JB is skipped when null.
        /// Additions, Deducts and AdditionsProfUs115JB appear as null when not set, and flag
        /// strings such as PLAcctFlg are written verbatim.
        /// </summary>
        public class ScheduleMATJSon
        {
            public string PLAcntPrepSchedVICompAct { get; set; }

            public string PLAcctFlg { get; set; }

            public string PLAcntPrepAsperAGM { get; set; }

            public long ProfAfterTaxPLAcnt { get; set; }

            public AdditionsJSon Additions { get; set; }

            public DeductsJSOn Deducts { get; set; }

            /// <summary>
            /// Book profit and the deemed-income and tax figures after it are stored, not computed,
            /// so the builder must keep them consistent with Additions and Deducts.
            /// </summary>
            public long BookProfUs115JB { get; set; }

            public string FinancialStamentFlag { get; set; }

            public AdditionsProfUs115JBJSon AdditionsProfUs115JB { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public DeductionsProfUs115JBJSon DeductionsProfUs115JB { get; set; }

            public long DeemedTotalIncUs115JB { get; set; }

            public long DeemedTotalIncUs115JBIFSC { get; set; }

            public long DeemedTotalIncUs115JBOther { get; set; }

            public long TaxPayableUs115JB { get; set; }
        }

        public class AdditionsJSon
        {
            public long ITPaidInclDefTax { get; set; }

            public long ResvrNo33AC { get; set; }

            public long ProvUncertainLiab { get; set; }

            public long ProvLossOfSubsComp { get; set; }

            public long DividendPaidOrProposed { get; set; }

            public long ExpendExempIncUs10s { get; set; }

            public long ExpAopBoi { get; set; }

            public long ExpClauseFb { get; set; }

            public long NotLossClauseFc { get; set; }

            public long NotLossUs115bbf { get; set; }

            public long DepreciatAttribToRevalAsset { get; set; }

            public long GainClauseK { get; set; }

            public long Others { get; set; }

            /// <summary>
            /// Not derived from the fields above; the value must be assigned by the caller, as must
            /// TotDeducts in DeductsJSOn.
            /// </summary>
            public long TotAdditions { get; set; }

        }

        public class DeductsJSOn
        {
            public long AmtWithdrawFromResvrIfCredPL { get; set; }

            public long IncExempIncUs10s { get; set; }

            public long AmtWithdrawFromResvrIfCredPLNoAttrib { get; set; }

            public long ShareIncAopBoi { get; set; }

            public long IncClauseiid { get; set; }

            public long NotGainClauseiie { get; set; }

            public long LossTrnsClauseiif { get; set; }

            public long LossTrnsClauseiig { get; set; }

            public long UnAbsorbedDepreciat { get; set; }

            public long ProSickIndustryOrExcedAccumLos { get; set; }

            public long Others { get; set; }

            public long TotDeducts { get; set; }

        }

        public class AdditionsProfUs115JBJSon
        {
            public long AmountsCredited { get; set; }

            public long AmountsDebited { get; set; }

            public long OneFifthTransitionAmt { get; set; }

            public long OthersInclResidualAdjust { get; set; }

            public long TotalAdditions { get; set; }

        }

        /// <summary>
        /// Uses the same member names as AdditionsProfUs115JBJSon, including TotalAdditions, so
        /// both objects serialize with identical keys.
        /// </summary>
        public class DeductionsProfUs115JBJSon
        {
            public long AmountsCredited { get; set; }

            public long AmountsDebited { get; set; }

            public long OneFifthTransitionAmt { get; set; }

            public long OthersInclResidualAdjust { get; set; }

            public long TotalAdditions { get; set; }

        }
        #endregion

        #region SCHEDULE MATC
        public class ScheduleMATCJSon
        {
            public long TaxUs115JBCurrAssYr { get; set; }

            public long TaxOthProvCurrAssYr { get; set; }

            public long AmtOfTaxWithCred { get; set; }

            /// <summary>
            /// Per-year credit rows; null is omitted, and an empty list is written as [].
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<UtilMATCredAvlJSon> UtilMATCredAvl { get; set; }

            public string CurAssYr { get; set; }
            /// <summary>
            /// A CurAssYr of null or "" is left out; any other string, whitespace included, is
            /// written.
            /// </summary>
            public bool ShouldSerializeCurAssYr()
            {
                if (String.IsNullOrEmpty(CurAssYr))
                    return false;
                return true;
            }

            /// <summary>
            /// Current-year figures and the Tot totals below are independent stored values, not
            /// sums over UtilMATCredAvl.
            /// </summary>
            public long MATCredGrossCurAY { get; set; }

            public long BalMATCredCFCurAY { get; set; }

            public long TotMatCredGross { get; set; }

            public long TotMatCredSetOff { get; set; }

            public long TotMatCredBF { get; set; }

            public long TotMatCredUtilCurrYr { get; set; }

            public long TotBalMATCredCF { get; set; }

            public long AmtTaxCredUs115JAA { get; set; }

            public long AmtMATLiabAllAssYrAvailSubseqYr { get; set; }

        }

        /// <summary>
        /// One row per year, keyed by the AssYr string. AssYr has no ShouldSerialize check, so a
        /// null year is written as null.
        /// </summary>
        public class UtilMATCredAvlJSon
        {
            public string AssYr { get; set; }

            public long MATCredGross { get; set; }

            public long MATCredSetOff { get; set; }

            public long MATCredBF { get; set; }

            public long MATCredUtilCurrYr { get; set; }

            public long BalMATCredCF { get; set; }
        }
        #endregion
        #region SCHEDULE BBS
        public class ScheduleBBSJSon
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<BBSJSon> BBS { get; set; }

            public class BBSJSon
            {
                /// <summary>
                /// Dates here and in DateDep are plain strings, so no date format is parsed or
                /// enforced during serialization.
                /// </summary>
                public string DateOfDeclareDividProfDomesComp { get; set; }

                public long CmpBuyBckShrAmt { get; set; }

                public long CmpRecShrAmt { get; set; }

                public long CmpDistIncm { get; set; }

                /// <summary>
                /// Omitted when null, as is the TaxPaymentOnDDTndBBS list below. Both belong to
                /// each BBS row rather than to the schedule as a whole.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Taxpayondividdeclarorpaid1JSon TaxPayOnDividDeclarOrPaid { get; set; }
                

                public long IntPayUs115QB { get; set; }

                public long AddLITPlusIntrestPayable { get; set; }

                public long TotalOfBBS { get; set; }

                public long TaxAndInterestPaid { get; set; }

                /// <summary>
                /// Stored, not computed from TotalOfBBS and TaxAndInterestPaid; the caller supplies
                /// the net figure.
                /// </summary>
                public long NetBBSPayableOrRefund { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentOnDDTndBBSJson> TaxPaymentOnDDTndBBS { get; set; }

                public class TaxPaymentOnDDTndBBSJson
                {
                    public string DateDep { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NameOfBankAndBranchJSOn NameOfBankAndBranch { get; set; }

                    public string BSRCode { get; set; }

                    /// <summary>
                    /// The challan serial number is held as a long and written as a JSON number.
                    /// </summary>
                    public long SrlNoOfChaln { get; set; }

                    public long Amt { get; set; }

                    /// <summary>
                    /// Nested inside TaxPaymentOnDDTndBBSJson, so the bank and branch names form a
                    /// sub-object of each payment rather than flat fields.
                    /// </summary>
                    public class NameOfBankAndBranchJSOn
                    {
                        public string NameOfBank { get; set; }

                        public string NameOfBranch { get; set; }
                    }
                }
            }
        }
        #endregion

        #region  Schedule TPSA
        public partial class ScheduleTPSAJSon
        {
            public long AmtPrimaryAdjUs92CE_2A { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public long AdditionalIncTax18PercAbove { get; set; }

            public long Surcharge12Perc { get; set; }

            public long HealthEducationCess { get; set; }

            /// <summary>
            /// Not computed from the tax, surcharge and cess fields; the caller must assign it,
            /// along with NetTaxPayable and TotalAmountDeposited.
            /// </summary>
            public long TotalAdditionalTax { get; set; }

            public long TaxesPaid { get; set; }

            public long NetTaxPayable { get; set; }

            /// <summary>
            /// A null list is omitted; an empty list is written as [].
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }

            public long TotalAmountDeposited { get; set; }
        }
        #endregion

    }
}
}

/*
 * Defines the object model that Newtonsoft.Json reads and writes for three schedules: a
 * depreciation summary, a breakdown of deductions under 35, and capital gains split into short and
 * long term. The types only hold data. Nothing here computes, checks or reconciles any total, so
 * whatever fills them must keep subtotals and totals consistent. The JSON shape is controlled in
 * two ways. Nested objects and lists carry NullValueHandling.Ignore, so an unset one drops its
 * key. Several optional strings have ShouldSerialize methods that drop the key when the string is
 * empty. Plain long amounts have neither, so an unset amount is written as 0.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        #region ITR Json Specific Classes Start
        public partial class ITRJSon
        {
            #region SCHEDULE DCG - DEPRECIATION ON CAPITAL GOODS
            /// <summary>
            /// Root of the depreciation schedule. With SummaryFromDeprSchCG left null, the
            /// attribute drops the key and the object serializes as {}.
            /// </summary>
            public class ScheduleDCGJSon
            {
                /// <summary>
                /// Ignore applies both ways: null is skipped on write, and a JSON null on read
                /// leaves the property at its default.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SummaryFromDeprSchCGJSon SummaryFromDeprSchCG { get; set; }
            }

            public class SummaryFromDeprSchCGJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PlantMachinerySummaryCGJSon PlantMachinerySummaryCG { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public BuildingSummaryCGHSon BuildingSummaryCG { get; set; }
                /// <summary>
                /// The long amounts sit beside the two nested summaries and are always emitted,
                /// because no attribute or ShouldSerialize method covers them.
                /// </summary>
                public long FurnitureSummary { get; set; }
                public long IntangibleAssetSummary { get; set; }
                public long ShipsSummary { get; set; }
                /// <summary>
                /// Stored, not derived: setting FurnitureSummary to 500 leaves TotalDepreciation at
                /// 0 until it is assigned too.
                /// </summary>
                public long TotalDepreciation { get; set; }
            }
            /// <summary>
            /// Holds four block amounts plus a total, all long and always written.
            /// </summary>
            public class PlantMachinerySummaryCGJSon
            {
                public long DeprBlockTot15Percent{ get; set; }
                public long DeprBlockTot30Percent{ get; set; }
                public long DeprBlockTot40Percent{ get; set; }
                public long DeprBlockTot45Percent{ get; set; }
                /// <summary>
                /// Not summed from the block fields: 100 in DeprBlockTot15Percent and 200 in
                /// DeprBlockTot30Percent still leave TotPlntMach at 0 unless set.
                /// </summary>
                public long TotPlntMach{ get; set; }
            }

            /// <summary>
            /// The JSON key comes from the property name BuildingSummaryCG, not from this class
            /// name. Renaming the class leaves the output unchanged, while renaming the property
            /// changes the key.
            /// </summary>
            public class BuildingSummaryCGHSon
            {
                public long DeprBlockTot5Percent{ get; set; }
                public long DeprBlockTot10Percent{ get; set; }
                /// <summary>
                /// A separate field from the plant-and-machinery DeprBlockTot40Percent; the two
                /// classes share no state.
                /// </summary>
                public long DeprBlockTot40Percent{ get; set; }
                public long TotBuildng{ get; set; }
            }

            #endregion

            #region SCHEDULE ESR DEDUCTION ON EXPENDITURE ON SCIENTENTIFIC RESEARCH

            /// <summary>
            /// Root of the scientific-research schedule, with one child that is dropped when null.
            /// </summary>
            public class ScheduleESRJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductionUs35JSon DeductionUs35 { get; set; }
            }

            /// <summary>
            /// Holds ten children: nine sub-clause wrappers plus TotUs35. Each is ignored when
            /// null, so only the sub-clauses a caller creates appear in the output.
            /// </summary>
            public class DeductionUs35JSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Section35_1_iJSon Section35_1_i { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Section35_1_iiJSon Section35_1_ii { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Section35_1_iiaJSon Section35_1_iia { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Section35_1_iiiJSon Section35_1_iii { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Section35_1_ivJSon Section35_1_iv { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Section35_2AAJSon Section35_2AA { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Section35_2ABJSon Section35_2AB { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Section35_CCCJSon Section35_CCC { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Section35_CCDJSon Section35_CCD { get; set; }

                /// <summary>
                /// Has the same row shape as the sub-clauses, but nothing here adds them into it.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TotUs35JSon TotUs35 { get; set; }
            }

            /// <summary>
            /// Adds one nesting level, producing {"Section35_1_i":{"DeductUs35":{...}}}. The ten
            /// wrapper classes are structurally identical but distinct types, so one cannot be
            /// assigned to another.
            /// </summary>
            public class Section35_1_iJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }

            /// <summary>
            /// The one row shape shared by every sub-clause wrapper and by the total. A field added
            /// or renamed here changes all ten of them at once.
            /// </summary>
            public class DeductUs35JSon
            {
                public long AmtDebPL { get; set; }
                public long AmtUs35Allowable { get; set; }
                /// <summary>
                /// Not computed from AmtDebPL or AmtUs35Allowable; it stays 0 unless assigned.
                /// </summary>
                public long ExcessAmtOverDebPL { get; set; }
            }

            public class Section35_1_iiJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }

            public class Section35_1_iiaJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }

            public class Section35_1_iiiJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }

            public class Section35_1_ivJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }

            public class Section35_2AAJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }

            public class Section35_2ABJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }

            public class Section35_CCCJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }

            public class Section35_CCDJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }

            public class TotUs35JSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }

            #endregion

            #region SCHEDULE CG - CAPITAL GAIN

            /// <summary>
            /// Root of the capital-gains schedule. ShortTermCapGainJSon and LongTermCapGainJSon
            /// resolve to the classes declared directly in ITRJSon.
            /// </summary>
            public class ScheduleCGJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ShortTermCapGainJSon ShortTermCapGain { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public LongTermCapGainJSon LongTermCapGain { get; set; }
                /// <summary>
                /// These three amounts are independent fields. None of them is derived from the
                /// short-term or long-term totals.
                /// </summary>
                public long SumOfCGIncm { get; set; }
                public long IncmFromVDATrnsf { get; set; }
                public long IncChargeableHeadCapGain { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeducClaimInfoJSon DeducClaimInfo { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public CurrYrLossesJSon CurrYrLosses { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AccruOrRecOfCGJSon AccruOrRecOfCG { get; set; }

                /// <summary>
                /// Nested inside ScheduleCGJSon, so outside code names it
                /// ScheduleCGJSon.DeducClaimInfoJSon. For each of the four lists, null drops the
                /// key, while an empty list is still written as [].
                /// </summary>
                public class DeducClaimInfoJSon
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }
                    /// <summary>
                    /// Not summed from the AmtDeducted values in the four lists; it must be
                    /// assigned.
                    /// </summary>
                    public long TotDeductClaim { get; set; }

                    /// <summary>
                    /// One row of the 54D list. Dates are plain strings and are never parsed or
                    /// format-checked here.
                    /// </summary>
                    public class DeducClaimDtlsUs54DJson
                    {
                        /// <summary>
                        /// DateofAcquisition and DateofPurchase have no ShouldSerialize method, so
                        /// a null is written as JSON null unless serializer settings say otherwise.
                        /// </summary>
                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        /// <summary>
                        /// Newtonsoft finds this by its name, ShouldSerialize plus the property
                        /// name, and skips DepositDate when it returns false. Null and "" both drop
                        /// the key, but " " passes IsNullOrEmpty and is written. The check applies
                        /// only on write; reading sets the property either way.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (string.IsNullOrEmpty(DepositDate)) return false;
                            else return true;
                        }

                        public string AccountNo { get; set; }
                        /// <summary>
                        /// Follows the same rule for AccountNo. If the property is renamed without
                        /// renaming this method, the check silently stops applying.
                        /// </summary>
                        public bool ShouldSerializeAccountNo()
                        {
                            if (string.IsNullOrEmpty(AccountNo)) return false;
                            else return true;
                        }

                        public string IFSC { get; set; }
                        /// <summary>
                        /// Follows the same rule: an IFSC of "" is omitted rather than written as
                        /// an empty string.
                        /// </summary>
                        public bool ShouldSerializeIFSC()
                        {
                            if (string.IsNullOrEmpty(IFSC)) return false;
                            else return true;
                        }

                        public long AmtDeducted { get; set; }

                    }

                    /// <summary>
                    /// The 54EC row has no bank fields and no ShouldSerialize methods, so all four
                    /// members are always written.
                    /// </summary>
                    public class DeducClaimDtlsUs54ECJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Has the 54D row's shape, with DateofTransfer and CostofNewAsset in place of
                    /// the acquisition and land fields. Its three optional strings drop out when
                    /// null or empty.
                    /// </summary>
                    public class DeducClaimDtlsUs54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        /// <summary>
                        /// DepositDate is omitted when null or "", just as in the 54D row.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (string.IsNullOrEmpty(DepositDate)) return false;
                            else return true;
                        }

                        public string AccountNo { get; set; }
                        /// <summary>
                        /// AccountNo is omitted when null or "".
                        /// </summary>
                        public bool ShouldSerializeAccountNo()
                        {
                            if (string.IsNullOrEmpty(AccountNo)) return false;
                            else return true;
                        }
                        public string IFSC { get; set; }
                        /// <summary>
                        /// IFSC is omitted when null or "".
                        /// </summary>
                        public bool ShouldSerializeIFSC()
                        {
                            if (string.IsNullOrEmpty(IFSC)) return false;
                            else return true;
                        }

                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Has the same members as the 54G row but is a separate type. Moving data
                    /// between the two lists needs a member-by-member copy.
                    /// </summary>
                    public class DeducClaimDtlsUs54GAJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        /// <summary>
                        /// DepositDate is omitted when null or "".
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (string.IsNullOrEmpty(DepositDate)) return false;
                            else return true;
                        }

                        public string AccountNo { get; set; }
                        /// <summary>
                        /// AccountNo is omitted when null or "".
                        /// </summary>
                        public bool ShouldSerializeAccountNo()
                        {
                            if (string.IsNullOrEmpty(AccountNo)) return false;
                            else return true;
                        }
                        public string IFSC { get; set; }
                        /// <summary>
                        /// IFSC is omitted when null or "".
                        /// </summary>
                        public bool ShouldSerializeIFSC()
                        {
                            if (string.IsNullOrEmpty(IFSC)) return false;
                            else return true;
                        }

                        public long AmtDeducted { get; set; }
                    }
                }
            }
            /// <summary>
            /// Short-term gains. Nested sections are dropped when null, while every long amount,
            /// zero or not, is written.
            /// </summary>
            public class ShortTermCapGainJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SaleofLandBuildJson SaleofLandBuild { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SlumpSaleInStcgJSon SlumpSaleInStcg { get; set; }

                /// <summary>
                /// A list, so there can be several entries; each pairs a section code with one
                /// detail object.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<EquityMFonSTTJSon> EquityMFonSTT { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NRITransacSec48DtlJSon NRITransacSec48Dtl { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NRISecur115ADJSon NRISecur115AD { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SaleOnOtherAssetsJSon SaleOnOtherAssets { get; set; }
                /// <summary>
                /// Carries no attribute, so a null flag is written as JSON null under default
                /// settings rather than dropped.
                /// </summary>
                public string UnutilizedStcgFlag { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }
                /// <summary>
                /// These deemed and pass-through amounts are separate fields, and nothing here adds
                /// them into TotalSTCG.
                /// </summary>
                public long AmtDeemedStcg { get; set; }
                public long TotalAmtDeemedStcg { get; set; }
                public long PassThrIncNatureSTCG { get; set; }
                public long PassThrIncNatureSTCG15Per { get; set; }
                public long PassThrIncNatureSTCG30Per { get; set; }
                public long PassThrIncNatureSTCGAppRate { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NRICgDTAAJson NRICgDTAA { get; set; }
                public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                public long TotalAmtTaxUsDTAAStcg { get; set; }
                /// <summary>
                /// Stored, not derived from the sections above.
                /// </summary>
                public long TotalSTCG { get; set; }
                public class EquityMFonSTTJSon
                {
                    /// <summary>
                    /// A free string with no validation in this class.
                    /// </summary>
                    public string MFSectionCode { get; set; }

                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public EquityMFonSTTDtlsJSon EquityMFonSTTDtls { get; set; }
                    public class EquityMFonSTTDtlsJSon
                    {
                        public long FullConsideration { get; set; }

                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public DeductSec48JSon DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                }

                /// <summary>
                /// Nested in ShortTermCapGainJSon. LongTermCapGainJSon declares its own nested
                /// class with the same name, so the name resolves to a different type in each.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJSon> SaleofLandBuildDtls { get; set; }

                    public class SaleofLandBuildDtlsJSon
                    {
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// DateofPurchase is dropped from the output when null or "".
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (string.IsNullOrEmpty(DateofPurchase)) return false;
                            else return true;
                        }

                        public string DateofSale { get; set; }
                        /// <summary>
                        /// DateofSale is dropped from the output when null or "".
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(DateofSale)) return false;
                            else return true;
                        }

                        public long FullConsideration { get; set; }
                        public long PropertyValuation { get; set; }
                        /// <summary>
                        /// Held apart from FullConsideration and PropertyValuation. No code here
                        /// chooses between them or compares them.
                        /// </summary>
                        public long FullConsideration50C { get; set; }
                        public long AquisitCost { get; set; }
                        public long ImproveCost { get; set; }
                        public long ExpOnTrans { get; set; }
                        /// <summary>
                        /// TotalDedn and Balance are stored values. Filling AquisitCost,
                        /// ImproveCost and ExpOnTrans does not update either one.
                        /// </summary>
                        public long TotalDedn { get; set; }
                        public long Balance { get; set; }

                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }

                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                    }
                }

                /// <summary>
                /// Holds only long amounts, so all five are always written, even when 0.
                /// </summary>
                public class SlumpSaleInStcgJSon
                {
                    public long FMV11UAEii { get; set; }
                    public long FMV11UAEiii { get; set; }
                    public long FullConsideration { get; set; }
                    public long NetWorthOfDivision { get; set; }
                    public long CapgainonAssets { get; set; }
                }
            }
            /// <summary>
            /// Holds the same four long fields as Deductsec481 and Deductsec482. The three are
            /// distinct types and cannot be assigned to one another.
            /// </summary>
            public class DeductSec48JSon
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }

            /// <summary>
            /// Two amounts, always written.
            /// </summary>
            public class NRITransacSec48DtlJSon
            {
                public long NRItaxSTTPaid { get; set; }
                public long NRItaxSTTNotPaid { get; set; }
            }

            /// <summary>
            /// Has the same leading fields as SaleOnOtherAssetsJSon but lacks DeemedSTCGDeprAsset
            /// and ExemptionOrDednUs54.
            /// </summary>
            public class NRISecur115ADJSon
            {
                public long FullValueConsdRecvUnqshr { get; set; }
                public long FairMrktValueUnqshr { get; set; }
                public long FullValueConsdSec50CA { get; set; }
                public long FullValueConsdOthUnqshr { get; set; }
                public long FullConsideration { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Deductsec481 DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long CapgainonAssets { get; set; }

            }
            /// <summary>
            /// Identical in shape to DeductSec48JSon and Deductsec482.
            /// </summary>
            public class Deductsec481
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            public class SaleOnOtherAssetsJSon
            {
                public long FullValueConsdRecvUnqshr { get; set; }
                public long FairMrktValueUnqshr { get; set; }
                public long FullValueConsdSec50CA { get; set; }
                public long FullValueConsdOthUnqshr { get; set; }
                public long FullConsideration { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Deductsec482 DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long DeemedSTCGDeprAsset { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Exemptionordednus541 ExemptionOrDednUs54 { get; set; }
                public long CapgainonAssets { get; set; }

            }
            /// <summary>
            /// Serializes the same way as Deductsec481; only the CLR type differs.
            /// </summary>
            public class Deductsec482
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            /// <summary>
            /// A list of exemption rows plus a grand total. Two rows of 40 and 60 still leave
            /// ExemptionGrandTotal at 0 until it is assigned.
            /// </summary>
            public class Exemptionordednus541
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                public long ExemptionGrandTotal { get; set; }

                public class ExemptionOrDednUs54DtlsJson
                {
                    /// <summary>
                    /// Free text; nothing here checks it against a set of codes.
                    /// </summary>
                    public string ExemptionSecCode { get; set; }
                    public long ExemptionAmount { get; set; }
                }
            }
            public partial class LongTermCapGainJSon
            {
                /// <summary>
                /// Resolves to the nested LongTermCapGainJSon.SaleofLandBuildJson, not the
                /// short-term class of the same name, so a short-term land object cannot be
                /// assigned here.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SaleofLandBuildJson SaleofLandBuild { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Slumpsaleinltcg SlumpSaleInLtcg { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Saleofbondsdebntr SaleofBondsDebntr { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Proviso112applicable Proviso112Applicable { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Saleofequityshareus112a SaleOfEquityShareUs112A { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NRIProvisoSec48JSon NRIProvisoSec48 { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NRIOnSec112and115JSon NRIOnSec112and115 { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NRISaleOfEquityShareUs112AJSon NRISaleOfEquityShareUs112A { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SaleofAssetNAJSon SaleofAssetNA { get; set; }
                /// <summary>
                /// Like the short-term flag, it has no attribute, so null is written as JSON null
                /// under default settings.
                /// </summary>
                public string UnutilizedLtcgFlag { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }
                /// <summary>
                /// These deemed and pass-through amounts stay independent of TotalLTCG.
                /// </summary>
                public long AmtDeemedLtcg { get; set; }
                public long TotalAmtDeemedLtcg { get; set; }
                public long PassThrIncNatureLTCG { get; set; }
                public long PassThrIncNatureLTCGUs112A { get; set; }
                public long PassThrIncNatureLTCG10Per { get; set; }
                public long PassThrIncNatureLTCG20Per { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NRICgDTAAJson NRICgDTAA { get; set; }
                public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                public long TotalAmtTaxUsDTAALtcg { get; set; }
                /// <summary>
                /// Stored, not summed from the sections above.
                /// </summary>
                public long TotalLTCG { get; set; }

                public partial class SaleofLandBuildJson
                {
                    /// <summary>
                    /// Its elements are the nested SaleofLandBuildDtlsJson type, which is distinct
                    /// from the short-term SaleofLandBuildDtlsJSon.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                    public partial class SaleofLandBuildDtlsJson
                    {
                        /// <summary>
                        /// A separate member from the short-term row's DateofPurchase, so a value
                        /// set on one type is never seen by the other.
                        /// </summary>
                        public string DateofPurchase { get; set; }
                    }

                }
            }
            #endregion
        }
        #endregion
    }
}

/*
 * Defines the C# shape of nested JSON objects for Newtonsoft.Json to read and write: depreciation
 * summaries, a set of wrapped deduction rows, and capital-gain details with their deduction claims
 * and exemptions. The classes hold no logic beyond serialization hints. Each JSON key is the
 * property name exactly as written, since no property gives another name. Reference-typed members
 * marked NullValueHandling.Ignore are left out of the output when null, while every long member is
 * always written, 0 included. Several optional strings are left out when null or empty through
 * ShouldSerialize methods that the serializer finds by name.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        /*ITR Json structure*/
        public partial class ITRJSon
        {
            public partial class ScheduleDOAJSon
            {
                /*Ship JSon*/
                public partial class ShipsJSon
                {
                    /*ShopRate20 JSon*/
                    public class ShopRate20Json
                    {

                        /// <summary>
                        /// When DepreciationDetail is null the key is left out of the
                        /// ShopRate20Json object; when set, its own serialization rules apply
                        /// inside it.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }
            }

            /*ScheduleDEP JSon*/
            public class ScheduleDEPJSon
            {

                /// <summary>
                /// ScheduleDEPJSon only wraps this summary, so a null SummaryFromDeprSch serializes
                /// the schedule as an empty object {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchJSon SummaryFromDeprSch { get; set; }
            }

            /// <summary>
            /// Gathers the block summaries for two asset groups as nested objects, plus flat totals
            /// for the other groups. Both nested summaries may be null and are then omitted.
            /// </summary>
            public class SummaryFromDeprSchJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachinerySummaryJSon PlantMachinerySummary { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BuildingSummaryJSon BuildingSummary { get; set; }
                /// <summary>
                /// These four longs have no null state: a key missing on read leaves them at 0, and
                /// they are always written out, even when 0.
                /// </summary>
                public long FurnitureSummary { get; set; }
                public long IntangibleAssetSummary { get; set; }
                public long ShipsSummary { get; set; }
                public long TotalDepreciation { get; set; }
            }

            /// <summary>
            /// Holds one total per depreciation block plus TotPlntMach. All five fields are plain
            /// longs, so an object written with nothing set comes out as five zero-valued keys.
            /// </summary>
            public class PlantMachinerySummaryJSon
            {
                public long DeprBlockTot15Percent { get; set; }
                public long DeprBlockTot30Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long DeprBlockTot45Percent { get; set; }
                /// <summary>
                /// Nothing here derives TotPlntMach from the four block totals. For example, blocks
                /// 100, 200, 0 and 0 still serialize a TotPlntMach of 0 unless the caller assigns
                /// 300.
                /// </summary>
                public long TotPlntMach { get; set; }
            }

            /// <summary>
            /// Building-side counterpart of the plant summary, with three block totals and
            /// TotBuildng. TotBuildng is likewise stored as assigned, not summed here.
            /// </summary>
            public class BuildingSummaryJSon
            {
                public long DeprBlockTot5Percent { get; set; }
                public long DeprBlockTot10Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long TotBuildng { get; set; }
            }

            /*ScheduleDCG JSon*/
            public class ScheduleDCGJSon
            {

                /// <summary>
                /// Same wrapper pattern as ScheduleDEPJSon, but it points at the CG summary types,
                /// so objects of the two schedules cannot be assigned to each other.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchCGJSon SummaryFromDeprSchCG { get; set; }
            }

            /// <summary>
            /// Has the same keys as SummaryFromDeprSchJSon but uses separate nested types. Its JSON
            /// is therefore identical in shape, while copying from one to the other in C# has to go
            /// field by field.
            /// </summary>
            public class SummaryFromDeprSchCGJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachinerySummaryCGJSon PlantMachinerySummaryCG { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BuildingSummaryCGHSon BuildingSummaryCG { get; set; }
                public long FurnitureSummary { get; set; }
                public long IntangibleAssetSummary { get; set; }
                public long ShipsSummary { get; set; }
                public long TotalDepreciation { get; set; }
            }

            public class PlantMachinerySummaryCGJSon
            {
                public long DeprBlockTot15Percent { get; set; }
                public long DeprBlockTot30Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long DeprBlockTot45Percent { get; set; }
                public long TotPlntMach { get; set; }
            }

            /// <summary>
            /// The type name is used as it stands. Only the property name BuildingSummaryCG reaches
            /// the JSON, so the type name has no effect on the output.
            /// </summary>
            public class BuildingSummaryCGHSon
            {
                public long DeprBlockTot5Percent { get; set; }
                public long DeprBlockTot10Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long TotBuildng { get; set; }
            }

            /*ScheduleESR JSon*/
            public class ScheduleESRJSon
            {

                /// <summary>
                /// A null DeductionUs35 is omitted, leaving {} for this schedule.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionUs35JSon DeductionUs35 { get; set; }
            }

            /// <summary>
            /// Holds ten optional sections, each a distinct wrapper type around one DeductUs35JSon,
            /// which gives two levels of nesting per section. Setting only Section35_1_i with
            /// AmtDebPL 500 serializes as
            /// {"Section35_1_i":{"DeductUs35":{"AmtDebPL":500,"AmtUs35Allowable":0,"ExcessAmtOverDebPL":0}}},
            /// and the nine null sections are dropped.
            /// </summary>
            public class DeductionUs35JSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iJSon Section35_1_i { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iiJSon Section35_1_ii { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iiaJSon Section35_1_iia { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iiiJSon Section35_1_iii { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_ivJSon Section35_1_iv { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_2AAJSon Section35_2AA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_2ABJSon Section35_2AB { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_CCCJSon Section35_CCC { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_CCDJSon Section35_CCD { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotUs35JSon TotUs35 { get; set; }
            }

            public class Section35_1_iJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }

            /// <summary>
            /// This row type is shared by all ten section wrappers and by TotUs35JSon. Adding a
            /// field here adds that key under every section at once.
            /// </summary>
            public class DeductUs35JSon
            {
                public long AmtDebPL { get; set; }
                public long AmtUs35Allowable { get; set; }
                public long ExcessAmtOverDebPL { get; set; }
            }

            public class Section35_1_iiJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }

            public class Section35_1_iiaJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }

            public class Section35_1_iiiJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }

            public class Section35_1_ivJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }

            public class Section35_2AAJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }

            public class Section35_2ABJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }

            public class Section35_CCCJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }

            public class Section35_CCDJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }

            /// <summary>
            /// TotUs35JSon has the same shape as the section wrappers. Nothing in it adds up the
            /// other sections, so its DeductUs35 values are exactly what the caller puts there.
            /// </summary>
            public class TotUs35JSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }

            }

            /// <summary>
            /// Top of the capital-gain branch. The nested gain, claim, loss and accrual objects are
            /// optional and omitted when null, while the three long totals between them are always
            /// written.
            /// </summary>
            public class ScheduleCGJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainJSon ShortTermCapGain { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGainJSon LongTermCapGain { get; set; }
                /// <summary>
                /// These three totals are independent fields. Nothing here derives
                /// IncChargeableHeadCapGain from SumOfCGIncm and IncmFromVDATrnsf.
                /// </summary>
                public long SumOfCGIncm { get; set; }
                public long IncmFromVDATrnsf { get; set; }
                public long IncChargeableHeadCapGain { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJSon DeducClaimInfo { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJSon CurrYrLosses { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJSon AccruOrRecOfCG { get; set; }

                /// <summary>
                /// Each claim kind is a separate list. A null list drops its key, while an empty
                /// list is still written as [].
                /// </summary>
                public class DeducClaimInfoJSon
                {

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }
                    /// <summary>
                    /// Written even when 0. It is not computed from the AmtDeducted values of the
                    /// four lists.
                    /// </summary>
                    public long TotDeductClaim { get; set; }

                    /// <summary>
                    /// DateofAcquisition and DateofPurchase have no ShouldSerialize check. Under
                    /// default serializer settings they are written as null when unset, unlike the
                    /// three optional banking fields below.
                    /// </summary>
                    public class DeducClaimDtlsUs54DJson
                    {
                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }

                        public string DepositDate { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json calls a public method named ShouldSerialize plus the
                        /// property name before writing that property. Here null or "" omits
                        /// DepositDate, while " " is still written, because only IsNullOrEmpty is
                        /// tested. Renaming the property without renaming this method silently
                        /// turns the check off.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!String.IsNullOrEmpty(DepositDate))
                                return true;
                            else
                                return false;
                        }
                        public string AccountNo { get; set; }
                        /// <summary>
                        /// Same rule for AccountNo: null or "" leaves the key out. The check
                        /// applies only when writing; reading still fills the property from any key
                        /// present.
                        /// </summary>
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!String.IsNullOrEmpty(AccountNo))
                                return true;
                            else
                                return false;
                        }
                        public string IFSC { get; set; }
                        /// <summary>
                        /// IFSC is left out when null or empty, in the same way as the two fields
                        /// above.
                        /// </summary>
                        public bool ShouldSerializeIFSC()
                        {
                            if (!String.IsNullOrEmpty(IFSC))
                                return true;
                            else
                                return false;
                        }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// This claim type has no optional fields. All four keys are always written,
                    /// and the dates as null when unset under default settings.
                    /// </summary>
                    public class DeducClaimDtlsUs54ECJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Same layout and omission rules as the 54D type, except that the first date
                    /// is DateofTransfer and the cost key is CostofNewAsset.
                    /// </summary>
                    public class DeducClaimDtlsUs54GJson
                    {

                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }

                        public string DepositDate { get; set; }
                        /// <summary>
                        /// Omits DepositDate for null or "", matching the check in the 54D type.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!String.IsNullOrEmpty(DepositDate))
                                return true;
                            else
                                return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!String.IsNullOrEmpty(AccountNo))
                                return true;
                            else
                                return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!String.IsNullOrEmpty(IFSC))
                                return true;
                            else
                                return false;
                        }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Same fields and omission checks as DeducClaimDtlsUs54GJson, but a separate
                    /// type, so its list cannot hold 54G objects.
                    /// </summary>
                    public class DeducClaimDtlsUs54GAJson
                    {

                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }

                        public string DepositDate { get; set; }
                        /// <summary>
                        /// DepositDate, AccountNo and IFSC in this type follow the same
                        /// null-or-empty omission rule.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!String.IsNullOrEmpty(DepositDate))
                                return true;
                            else
                                return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!String.IsNullOrEmpty(AccountNo))
                                return true;
                            else
                                return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!String.IsNullOrEmpty(IFSC))
                                return true;
                            else
                                return false;
                        }
                        public long AmtDeducted { get; set; }
                    }
                }
            }

            /// <summary>
            /// A sibling of ScheduleCGJSon, nested under the same parent class. It groups optional
            /// per-asset sections, all omitted when null, with a set of long totals that are always
            /// written.
            /// </summary>
            public class ShortTermCapGainJSon
            {

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleofLandBuildJson SaleofLandBuild { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SlumpSaleInStcgJSon SlumpSaleInStcg { get; set; }

                /// <summary>
                /// A list of equity entries; a null list is dropped and an empty one is written as
                /// [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<EquityMFonSTTJSon> EquityMFonSTT { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRITransacSec48DtlJSon NRITransacSec48Dtl { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRISecur115ADJSon NRISecur115AD { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SaleOnOtherAssetsJSon SaleOnOtherAssets { get; set; }
                /// <summary>
                /// UnutilizedStcgFlag has no omission rule, so under default settings a null flag
                /// is written as null rather than dropped.
                /// </summary>
                public string UnutilizedStcgFlag { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UnutilizedCgJson UnutilizedCg { get; set; }
                /// <summary>
                /// From AmtDeemedStcg through PassThrIncNatureSTCGAppRate the values are stored
                /// independently; no field here is derived from another.
                /// </summary>
                public long AmtDeemedStcg { get; set; }
                public long TotalAmtDeemedStcg { get; set; }
                public long PassThrIncNatureSTCG { get; set; }
                public long PassThrIncNatureSTCG15Per { get; set; }
                public long PassThrIncNatureSTCG20Per { get; set; }
                public long PassThrIncNatureSTCG30Per { get; set; }
                public long PassThrIncNatureSTCGAppRate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NRICgDTAAJson NRICgDTAA { get; set; }
                public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                public long TotalAmtTaxUsDTAAStcg { get; set; }
                /// <summary>
                /// TotalSTCG is written as assigned and is not summed from the sections above.
                /// </summary>
                public long TotalSTCG { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }

                /// <summary>
                /// TotalCapitalLossBuyBackShares is stored separately from the detail rows. The
                /// detail list has no NullValueHandling attribute, so a null list is written as
                /// null under default settings.
                /// </summary>
                public class CapitalLossBuyBackSharesJson
                {
                    public long TotalCapitalLossBuyBackShares { get; set; }
                    public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }

                }

                /// <summary>
                /// Rate is kept as a string, and no parsing or format check takes place in this
                /// class.
                /// </summary>
                public class CapitalLossBuyBackSharesDtlsJson
                {
                    public string Rate { get; set; }
                    public long Amount { get; set; }
                }

                /// <summary>
                /// EquityMFonSTTDtls and EquityMFonSTTDtls_BE lack the ignore attribute, so
                /// whichever is null is written as null under default settings rather than omitted.
                /// </summary>
                public class EquityMFonSTTJSon
                {
                    public string MFSectionCode { get; set; }
                    public EquityMFonSTTDtlsJSon EquityMFonSTTDtls { get; set; }
                    public EquityMFonSTTDtls_BEJSon EquityMFonSTTDtls_BE { get; set; }
                    public long TotalCapGainonassets { get; set; }

                    /// <summary>
                    /// Same five keys as EquityMFonSTTDtlsJSon. Both reuse DeductSec48JSon, whose
                    /// null value is omitted.
                    /// </summary>
                    public class EquityMFonSTTDtls_BEJSon
                    {
                        public long FullConsideration { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DeductSec48JSon DeductSec48 { get; set; }
                        /// <summary>
                        /// BalanceCG, LossSec94of7Or94of8 and CapgainonAssets are separate inputs;
                        /// no arithmetic links them to FullConsideration in this class.
                        /// </summary>
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    public class EquityMFonSTTDtlsJSon
                    {
                        public long FullConsideration { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DeductSec48JSon DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                }

                /// <summary>
                /// Wraps a list of land and building sale rows. A null list leaves this object as
                /// {}.
                /// </summary>
                public class SaleofLandBuildJson
                {

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJSon> SaleofLandBuildDtls { get; set; }

                    public class SaleofLandBuildDtlsJSon
                    {
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Written with the test inverted compared with the claim types, but the
                        /// effect is the same: DateofPurchase is omitted when null or "".
                        /// </summary>
                        public Boolean ShouldSerializeDateofPurchase()
                        {
                            if (string.IsNullOrEmpty(DateofPurchase))
                                return false;
                            else
                                return true;
                        }
                        public string DateofSale { get; set; }
                        /// <summary>
                        /// DateofSale follows the same null-or-empty omission rule as
                        /// DateofPurchase.
                        /// </summary>
                        public Boolean ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(DateofSale))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// The valuation and cost fields through Balance are plain stored longs.
                        /// TotalDedn is not computed here from AquisitCost, ImproveCost and
                        /// ExpOnTrans.
                        /// </summary>
                        public long FullConsideration { get; set; }
                        public long PropertyValuation { get; set; }
                        public long FullConsideration50C { get; set; }
                        public long AquisitCost { get; set; }
                        public long ImproveCost { get; set; }
                        public long ExpOnTrans { get; set; }
                        public long TotalDedn { get; set; }
                        public long Balance { get; set; }

                        /// <summary>
                        /// Both nested objects in a sale row are optional and omitted when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                    }

                }

                /// <summary>
                /// All five keys are always written, so an unset slump sale still appears as five
                /// zeros if its parent property is non-null.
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
            /// A shared set of four deduction fields used by both equity detail types. TotalDedn is
            /// stored as given, so 10, 20 and 5 for the first three still yield whatever TotalDedn
            /// was set.
            /// </summary>
            public class DeductSec48JSon
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }

            }

            /// <summary>
            /// Holds four independent long amounts, all always written.
            /// </summary>
            public class NRITransacSec48DtlJSon
            {
                public long NRItaxSTTPaid { get; set; }
                public long NRItaxSTTPaidTransferBE { get; set; }
                public long NRItaxSTTPaidTransferAE { get; set; }
                public long NRItaxSTTNotPaid { get; set; }

            }

            /// <summary>
            /// Same leading fields as SaleOnOtherAssetsJSon, but its DeductSec48 uses Deductsec481
            /// and it has no exemption or deemed-gain fields.
            /// </summary>
            public class NRISecur115ADJSon
            {
                public long FullValueConsdRecvUnqshr { get; set; }
                public long FairMrktValueUnqshr { get; set; }
                public long FullValueConsdSec50CA { get; set; }
                public long FullValueConsdOthUnqshr { get; set; }
                public long FullConsideration { get; set; }

                /// <summary>
                /// The JSON key is DeductSec48, as in the other asset types, although the C# type
                /// here is Deductsec481.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec481 DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long CapgainonAssets { get; set; }
            }

            public class Deductsec481
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }

            /// <summary>
            /// Adds DeemedSTCGDeprAsset and an optional exemption block to the NRI security layout.
            /// Its deduction object uses yet another four-field type, Deductsec482.
            /// </summary>
            public class SaleOnOtherAssetsJSon
            {
                public long FullValueConsdRecvUnqshr { get; set; }
                public long FairMrktValueUnqshr { get; set; }
                public long FullValueConsdSec50CA { get; set; }
                public long FullValueConsdOthUnqshr { get; set; }
                public long FullConsideration { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Deductsec482 DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long DeemedSTCGDeprAsset { get; set; }

                /// <summary>
                /// Omitted when null. When present, it serializes as an object holding a detail
                /// list and a grand total.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Exemptionordednus541 ExemptionOrDednUs54 { get; set; }
                public long CapgainonAssets { get; set; }
            }

            public class Deductsec482
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }

            public partial class Exemptionordednus541
            {

                /// <summary>
                /// The detail list is dropped when null. ExemptionGrandTotal is stored separately
                /// and is always written, with no summing of the ExemptionAmount values.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                public long ExemptionGrandTotal { get; set; }

                public partial class ExemptionOrDednUs54DtlsJson
                {
                    /// <summary>
                    /// ExemptionSecCode has no omission rule, so a null code is written as null
                    /// under default settings.
                    /// </summary>
                    public string ExemptionSecCode { get; set; }
                    public long ExemptionAmount { get; set; }
                }
            }
        }
    }
}

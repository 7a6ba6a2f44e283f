/*
 * Declares a tree of nested data classes that Newtonsoft.Json writes to nested JSON objects and
 * reads back, where each class becomes one object and, under default settings, each property
 * becomes a key with the property's name. The classes hold no logic beyond serialization rules.
 * Reference-typed members marked NullValueHandling.Ignore are left out when null, and
 * ShouldSerialize methods drop selected strings when they are null or empty. Every amount is a
 * long, so it is always written and shows 0 when never set. No state is shared and no call order
 * is needed; totals sit beside their parts, but nothing here computes or checks them.
 */
using System.Collections.Generic; 
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6_26MainJson
    {

        public partial class ITRJSon
        {
            /// <summary>
            /// Groups depreciation summaries. The two nested summaries disappear from the output
            /// when null, while the four long amounts are always written. TotalDepreciation is
            /// stored, not derived, so filling the other amounts still leaves it at 0 until the
            /// caller sets it.
            /// </summary>
            public class SummaryFromDeprSchCGJSon
            {
				/// <summary>
				/// With Ignore, an unassigned summary produces no key at all rather than a key with
				/// the value null. On reading, a JSON null leaves the property unassigned.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public PlantMachinerySummaryCGJSon PlantMachinerySummaryCG { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public BuildingSummaryCGHSon BuildingSummaryCG { get; set; }
                /// <summary>
                /// A long can never be null, so this key is always present; an amount that was
                /// never set is written as 0.
                /// </summary>
                public long FurnitureSummary { get; set; }
                public long IntangibleAssetSummary { get; set; }
                public long ShipsSummary { get; set; }
                public long TotalDepreciation { get; set; }
            }
            /// <summary>
            /// The total is independent of the four blocks. For example, blocks of 100, 200, 0 and
            /// 0 still serialize TotPlntMach as 0 unless the caller assigns 300.
            /// </summary>
            public class PlantMachinerySummaryCGJSon
            {
                public long DeprBlockTot15Percent { get; set; }
                public long DeprBlockTot30Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long DeprBlockTot45Percent { get; set; }
                public long TotPlntMach { get; set; }
            }
            /// <summary>
            /// Follows the same pattern as the plant summary, with three blocks and TotBuildng. The
            /// JSON key comes from the property name BuildingSummaryCG, so renaming this class
            /// leaves the output unchanged.
            /// </summary>
            public class BuildingSummaryCGHSon
            {
                public long DeprBlockTot5Percent { get; set; }
                public long DeprBlockTot10Percent { get; set; }
                public long DeprBlockTot40Percent { get; set; }
                public long TotBuildng { get; set; }
            }
            /// <summary>
            /// Holds one optional object; with DeductUs35 null, an instance serializes as an empty
            /// object {}.
            /// </summary>
            public class ScheduleESRJSon
            {
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DeductionUs35JSon DeductionUs35 { get; set; }
            }
            /// <summary>
            /// Has ten optional slots, each dropped when null, so only the sections the caller
            /// fills appear in the JSON. TotUs35 sits alongside them, but its amounts are not
            /// summed from the sections here.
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
            /// <summary>
            /// Each Section35_* wrapper and TotUs35JSon holds one DeductUs35JSon, which gives two
            /// levels of nesting such as {"Section35_1_i":{"DeductUs35":{...}}}. The wrappers are
            /// distinct types with the same shape, so their JSON differs only by the parent key.
            /// </summary>
            public class Section35_1_iJSon
            {
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DeductUs35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// This leaf with three amounts is shared by every section wrapper and by the total.
            /// The relation between AmtDebPL, AmtUs35Allowable and ExcessAmtOverDebPL is not
            /// enforced here; the caller supplies all three.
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
            /// Uses the same leaf type as the sections, so the total carries the same three keys.
            /// </summary>
            public class TotUs35JSon
            {
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public DeductUs35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// The short-term branch, the long-term branch, the deduction claims, the losses and
            /// the accrual details are each optional and left out when null. The three longs in
            /// between are always written.
            /// </summary>
            public class ScheduleCGJSon
            {
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public ShortTermCapGainJSon ShortTermCapGain { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public LongTermCapGainJSon LongTermCapGain { get; set; }
                /// <summary>
                /// SumOfCGIncm, IncmFromVDATrnsf and IncChargeableHeadCapGain are plain stored
                /// values; none of them is derived from the branches above.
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
                /// Each of the four lists is left out when null. An empty list is not null, so it
                /// serializes as []. TotDeductClaim is not computed from the AmtDeducted values of
                /// the list entries.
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
                    public long TotDeductClaim { get; set; }
                    /// <summary>
                    /// Dates are kept as strings with no format check here. DateofAcquisition and
                    /// DateofPurchase have no ShouldSerialize method, so they are written even when
                    /// null. DepositDate, AccountNo and IFSC are dropped when null or empty.
                    /// </summary>
                    public class DeducClaimDtlsUs54DJson
                    {
                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        
                        /// <summary>
                        /// Newtonsoft.Json calls ShouldSerializeDepositDate before writing
                        /// DepositDate and omits the key when it returns false. For example, ""
                        /// makes IsNullOrEmpty true and the result false, so no key is written; any
                        /// non-empty value returns true. The method name must match the property
                        /// name exactly, or the serializer ignores it.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                           
                            if (!string.IsNullOrEmpty(DepositDate))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// AccountNo follows the same rule. The method only affects writing; when
                        /// reading, an AccountNo key is read as usual.
                        /// </summary>
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            
                            if (!string.IsNullOrEmpty(AccountNo))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// IFSC is left out only for null or "". IsNullOrEmpty does not trim, so a
                        /// value made only of spaces is still written.
                        /// </summary>
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            
                            if (!string.IsNullOrEmpty(IFSC))
                                return true;
                            else
                                return false;
                        }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Has no conditional methods, so both date strings are always written, and
                    /// they appear as JSON null when unset under default settings.
                    /// </summary>
                    public class DeducClaimDtlsUs54ECJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Mirrors the 54D entry but with DateofTransfer and CostofNewAsset. It keeps
                    /// the same three conditional keys.
                    /// </summary>
                    public class DeducClaimDtlsUs54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                       
                        /// <summary>
                        /// The same null-or-empty test decides whether DepositDate appears for this
                        /// entry type.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                         
                            if (!string.IsNullOrEmpty(DepositDate))
                                return true;
                            else
                                return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                           
                            if (!string.IsNullOrEmpty(AccountNo))
                                return true;
                            else
                                return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                          
                            if (!string.IsNullOrEmpty(IFSC))
                                return true;
                            else
                                return false;
                        }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Matches the 54G entry member for member. As a separate type, its list is
                    /// written under the DeducClaimDtlsUs54GA key.
                    /// </summary>
                    public class DeducClaimDtlsUs54GAJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                       
                        /// <summary>
                        /// Drops DepositDate when it is null or "", as in the other claim entries.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            
                            if (!string.IsNullOrEmpty(DepositDate))
                                return true;
                            else
                                return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                        
                            if (!string.IsNullOrEmpty(AccountNo))
                                return true;
                            else
                                return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                         
                            if (!string.IsNullOrEmpty(IFSC))
                                return true;
                            else
                                return false;
                        }
                        public long AmtDeducted { get; set; }
                    }
                }
            }
            /// <summary>
            /// Optional sub-objects are dropped when null. UnutilizedStcgFlag has no attribute, so
            /// it is written as null when unset. The long amounts are always written, and TotalSTCG
            /// is stored rather than summed from them.
            /// </summary>
            public class ShortTermCapGainJSon
            {
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public SaleofLandBuildJson SaleofLandBuild { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public SlumpSaleInStcgJSon SlumpSaleInStcg { get; set; }
				/// <summary>
				/// Each entry pairs an MFSectionCode with its own details object. The list keeps
				/// the order the caller adds entries, and the JSON array follows that order.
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
                /// This string flag passes through as given; its values are not checked here.
                /// </summary>
                public string UnutilizedStcgFlag { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public UnutilizedCgJson UnutilizedCg { get; set; }
                public long AmtDeemedStcg { get; set; }
                public long TotalAmtDeemedStcg { get; set; }
                public long PassThrIncNatureSTCG { get; set; }
                public long PassThrIncNatureSTCG20Per { get; set; }
                public long PassThrIncNatureSTCG30Per { get; set; }
                public long PassThrIncNatureSTCGAppRate { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public NRICgDTAAJson NRICgDTAA { get; set; }
                public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                public long TotalAmtTaxUsDTAAStcg { get; set; }
                public long TotalSTCG { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                /// <summary>
                /// The short-term buy-back loss holds a total and a details list. The list has no
                /// Ignore attribute, so a null list is written as null rather than left out. This
                /// is a different type from the same-named class nested in LongTermCapGainJSon,
                /// which has only the total.
                /// </summary>
                public class CapitalLossBuyBackSharesJson
                {
                    public long TotalCapitalLossBuyBackShares { get; set; }
                    public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
                }
                public class CapitalLossBuyBackSharesDtlsJson
                {
                    /// <summary>
                    /// Rate is a string, not a number, so it is written exactly as supplied.
                    /// </summary>
                    public string Rate { get; set; }
                    public long Amount { get; set; }
                }
                /// <summary>
                /// EquityMFonSTTDtls has no Ignore attribute, so an unset details object is written
                /// as null under default settings.
                /// </summary>
                public class EquityMFonSTTJSon
                {
                    public string MFSectionCode { get; set; }
					public EquityMFonSTTDtlsJSon EquityMFonSTTDtls { get; set; }
                    public class EquityMFonSTTDtlsJSon
                    {
                        public long FullConsideration { get; set; }
						/// <summary>
						/// The DeductSec48JSon type here is the ITRJSon-level class with four cost
						/// components.
						/// </summary>
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public DeductSec48JSon DeductSec48 { get; set; }
                        /// <summary>
                        /// BalanceCG, LossSec94of7Or94of8 and CapgainonAssets are stored
                        /// separately; no property is computed from another.
                        /// </summary>
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                }
                /// <summary>
                /// The list of land or building sales is left out when null.
                /// </summary>
                public class SaleofLandBuildJson
                {
					[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
					public List<SaleofLandBuildDtlsJSon> SaleofLandBuildDtls { get; set; }
                    public class SaleofLandBuildDtlsJSon
                    {
                        public string DateofPurchase { get; set; }

                        /// <summary>
                        /// Uses the same null-or-empty test in inverted form: null or "" returns
                        /// false and removes DateofPurchase from the output.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {

                            if (string.IsNullOrEmpty(DateofPurchase))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// DateofSale is handled like DateofPurchase, while the amounts below are
                        /// always written.
                        /// </summary>
                        public string DateofSale { get; set; }
                        public bool ShouldSerializeDateofSale()
                        {
                           
                            if (string.IsNullOrEmpty(DateofSale))
                                return false;
                            else
                                return true;
                        }
                        public long FullConsideration { get; set; }
                        public long PropertyValuation { get; set; }
                        /// <summary>
                        /// FullConsideration50C is not derived from FullConsideration or
                        /// PropertyValuation here; the caller sets all three.
                        /// </summary>
                        public long FullConsideration50C { get; set; }
                        public long AquisitCost { get; set; }
                        public long ImproveCost { get; set; }
                        public long ExpOnTrans { get; set; }
                        /// <summary>
                        /// TotalDedn is not the sum of the three costs above. With AquisitCost 500,
                        /// ImproveCost 100 and ExpOnTrans 20, it stays 0 unless assigned 620.
                        /// </summary>
                        public long TotalDedn { get; set; }
                        public long Balance { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
						[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
						public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                    }
                }
                /// <summary>
                /// All five amounts are always written, and CapgainonAssets is stored rather than
                /// calculated from FullConsideration and NetWorthOfDivision.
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
            /// Deductsec481 and Deductsec482 have the same four members as this class. Each is
            /// serialized under the property name DeductSec48, so the JSON is identical whichever
            /// class is used.
            /// </summary>
            public class DeductSec48JSon
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            public class NRITransacSec48DtlJSon
            {
                /// <summary>
                /// Both amounts are always present, even when only one applies.
                /// </summary>
                public long NRItaxSTTPaid { get; set; }
                public long NRItaxSTTNotPaid { get; set; }
            }
            /// <summary>
            /// Holds several consideration values for unquoted shares plus FullConsideration. No
            /// property ties them together; the caller supplies each one.
            /// </summary>
            public class NRISecur115ADJSon
            {
                public long FullValueConsdRecvUnqshr { get; set; }
                public long FairMrktValueUnqshr { get; set; }
                public long FullValueConsdSec50CA { get; set; }
                public long FullValueConsdOthUnqshr { get; set; }
                public long FullConsideration { get; set; }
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
            /// Has the same members as NRISecur115ADJSon plus DeemedSTCGDeprAsset and an optional
            /// exemption block.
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
				/// The type here is Exemptionordednus541, while SaleofLandBuildDtlsJSon uses
				/// ExemptionOrDednUs54JSon. Both are written under the key ExemptionOrDednUs54.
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
            /// <summary>
            /// Holds a list of section-code and amount pairs plus ExemptionGrandTotal. The grand
            /// total is not summed from the list, and duplicate codes are neither merged nor
            /// rejected.
            /// </summary>
            public class Exemptionordednus541
            {
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                public long ExemptionGrandTotal { get; set; }
                public class ExemptionOrDednUs54DtlsJson
                {
                    public string ExemptionSecCode { get; set; }
                    public long ExemptionAmount { get; set; }
                }

            }

            public partial class LongTermCapGainJSon
            {
				/// <summary>
				/// Mirrors the short-term branch: optional sub-objects are dropped when null, the
				/// flag string is always written, and every long is written even when 0.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public SaleofLandBuildJson SaleofLandBuild { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public SlumpSaleInLtcgDtlsJson SlumpSaleInLtcgDtls { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public Proviso112ApplicableJson Proviso112Applicable { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public NRIProvisoSec48JSon NRIProvisoSec48 { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public NRIOnSec112and115JSon NRIOnSec112and115 { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public NRISaleOfEquityShareUs112AJSon NRISaleOfEquityShareUs112A { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public SaleofAssetNADtlsJson SaleofAssetNADtls { get; set; }
                /// <summary>
                /// Like its short-term counterpart, this flag has no attribute and is written as
                /// null when unset.
                /// </summary>
                public string UnutilizedLtcgFlag { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public UnutilizedCgJson UnutilizedCg { get; set; }
                public long AmtDeemedLtcg { get; set; }
                public long TotalAmtDeemedLtcg { get; set; }
                public long PassThrIncNatureLTCG { get; set; }
                /// <summary>
                /// Each pass-through amount is a separate long; none is derived from
                /// PassThrIncNatureLTCG.
                /// </summary>
                public long PassThrIncNatureLTCGUs112A12_5Per { get; set; }
                public long PassThrIncNatureLTCG12_5Per { get; set; }
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public NRICgDTAAJson NRICgDTAA { get; set; }
                public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                public long TotalAmtTaxUsDTAALtcg { get; set; }
                /// <summary>
                /// TotalLTCG is stored as given and not summed from the amounts above.
                /// </summary>
                public long TotalLTCG { get; set; }
				/// <summary>
				/// The simple name resolves to the nested class below, which has only the total.
				/// The long-term output therefore never carries a details list, unlike the
				/// short-term class with the same name.
				/// </summary>
				[JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                public class CapitalLossBuyBackSharesJson
                {
                    public long TotalCapitalLossBuyBackShares { get; set; }
                }
            }
        }
    }
}

// Nested classes that ITR5_26MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR5_26MainJson
    {
        partial class ITRJson
        {
            partial class ITR5Json
            {
                // Taken from ITR5_25MainJson (ITR5_25MainJson.4.cs), the nearest year that declares it.
				public partial class ScheduleDCGJson
				{
					/// <summary>
					/// SummaryFromDeprSchCG is the only member this part adds to ScheduleDCGJson,
					/// and it points at the summary block declared further down at the ITR5Json
					/// level. It has no NullValueHandling attribute. Under default serializer
					/// settings an unset summary is therefore written as a null value rather than
					/// dropped, and reading JSON without this key leaves it null. Code that reaches
					/// into SummaryFromDeprSchCG.TotalDepreciation must check for null first.
					/// </summary>
					public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }

				}
                // Taken from ITR5_25MainJson (ITR5_25MainJson.4.cs), the nearest year that declares it.
				public partial class ScheduleESRJson
				{
					/// <summary>
					/// DeductionUs35 groups nine per-section entries and one TotUs35 entry into a
					/// single object. Like the other object members in these classes it has no null
					/// suppression. With default settings, a schedule built without it still emits
					/// the DeductionUs35 key holding null. Deserializing JSON that lacks the key
					/// leaves the property null.
					/// </summary>
					public DeductionUs35JSon DeductionUs35 { get; set; }

					public partial class DeductionUs35JSon
					{
						/// <summary>
						/// Each Section35_* member wraps one Deductus35JSon under the key
						/// DeductUs35, so every section carries the same three amounts. The wrapper
						/// object may be null. Once it exists, its amounts are longs and cannot be
						/// null, though the inner DeductUs35 reference itself still can be.
						/// </summary>
						public Section35_1_IJSon Section35_1_i { get; set; }

						/// <summary>
						/// No JsonProperty name is given, so the C# name Section35_1_ii is used
						/// verbatim as the JSON key. Renaming the property changes both the key
						/// written and the key matched when reading back. Older JSON would then
						/// silently stop filling it.
						/// </summary>
						public Section35_1_IiJSon Section35_1_ii { get; set; }

						/// <summary>
						/// When the key is absent on read, the wrapper stays null. When the key
						/// holds an empty object, the wrapper is created but its DeductUs35 stays
						/// null. Readers therefore need two null checks before touching AmtDebPL or
						/// the other amounts.
						/// </summary>
						public Section35_1_IiaJSon Section35_1_iia { get; set; }

						/// <summary>
						/// Assigning a new wrapper here without also creating its DeductUs35 gives
						/// an object whose only key holds null under default settings. The wrapper
						/// class carries no attribute that would suppress that.
						/// </summary>
						public Section35_1_IiiJSon Section35_1_iii { get; set; }

						/// <summary>
						/// Nothing in these classes keeps the nine section entries consistent with
						/// each other or with TotUs35. Each is stored and written exactly as the
						/// caller assigned it.
						/// </summary>
						public Section35_1_IvJSon Section35_1_iv { get; set; }

						/// <summary>
						/// Section35_2AA has its own wrapper class. Although that class has the
						/// same shape as its siblings, a Section35_2ABJSon instance cannot be
						/// assigned here; the values have to be copied across member by member.
						/// </summary>
						public Section35_2AAJSon Section35_2AA { get; set; }

						/// <summary>
						/// Serializes as an object whose sole key DeductUs35 holds the three
						/// amounts. For example, AmtDebPL 500, AmtUs35Allowable 750 and
						/// ExcessAmtOverDebPL 250 come out as those three numbers, exactly as
						/// assigned.
						/// </summary>
						public Section35_2ABJSon Section35_2AB { get; set; }

						/// <summary>
						/// Section35_CCC follows the same one-member wrapper pattern. An unassigned
						/// entry is null, not an empty wrapper, so callers that want the key filled
						/// with zeros must create both the wrapper and its Deductus35JSon.
						/// </summary>
						public Section35_CCCJSon Section35_CCC { get; set; }

						/// <summary>
						/// Section35_CCD is the last per-section entry. Like the others, it is
						/// independent of TotUs35, and setting amounts here does not change any
						/// total.
						/// </summary>
						public Section35_CCDJSon Section35_CCD { get; set; }

						/// <summary>
						/// TotUs35 uses Totus35JSon, which is declared in a second partial part of
						/// DeductionUs35JSon lower down and compiles into this same nested type.
						/// Its total is assigned on its own rather than summed from the nine
						/// sections. For example, sections with AmtDebPL 100 and 200 and an
						/// untouched total give a TotUs35 of null, not 300.
						/// </summary>
						public Totus35JSon TotUs35 { get; set; }

						public partial class Section35_1_IJSon
						{
							/// <summary>
							/// The only member of this wrapper. Because the property type is shared
							/// with every other section class, a single Deductus35JSon instance
							/// could be assigned to several sections at once. A later change to one
							/// section's amounts would then show up in all of them.
							/// </summary>
							public Deductus35JSon DeductUs35 { get; set; }

						}

						public partial class Section35_1_IiJSon
						{
							/// <summary>
							/// Same single DeductUs35 member as the other section wrappers. The
							/// wrapper adds no key of its own, so the JSON nesting is
							/// DeductionUs35, then Section35_1_ii, then DeductUs35, then the three
							/// amounts.
							/// </summary>
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_1_IiaJSon
						{
							/// <summary>
							/// A null here is written as a null DeductUs35 value under default
							/// settings. It is not written as an object of zeros, which matters to
							/// any consumer that treats a missing amount block differently from
							/// zero amounts.
							/// </summary>
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_1_IiiJSon
						{
							/// <summary>
							/// Holds the three amounts for Section35_1_iii. Deserialization creates
							/// the inner object only when the DeductUs35 key is present and holds
							/// an object; a JSON null leaves it null.
							/// </summary>
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_1_IvJSon
						{
							/// <summary>
							/// As with its siblings, no validation runs on the amounts. Negative
							/// values or values near the long limit are stored and written
							/// unchanged.
							/// </summary>
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_2AAJSon
						{
							/// <summary>
							/// Wrapper for the Section35_2AA amounts. To carry an extra field for
							/// this section only, add it to this class rather than to the shared
							/// Deductus35JSon, which would add it to every section and to the
							/// total.
							/// </summary>
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_2ABJSon
						{
							/// <summary>
							/// Holds the Section35_2AB amounts through the shared three-amount
							/// type. The key name DeductUs35 is identical in every wrapper, so JSON
							/// cut from one section pastes cleanly into another.
							/// </summary>
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_CCCJSon
						{
							/// <summary>
							/// Wrapper for Section35_CCC. Reading and writing go through the
							/// DeductUs35 key only; any other key inside this object in incoming
							/// JSON is skipped under default missing-member handling.
							/// </summary>
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_CCDJSon
						{
							/// <summary>
							/// Last of the nine section wrappers. Its DeductUs35 starts null until
							/// set, and it is kept separate from the TotUs35 wrapper, which has the
							/// same shape.
							/// </summary>
							public Deductus35JSon DeductUs35 { get; set; }
						}

					}
				}
                // Taken from ITR5_25MainJson (ITR5_25MainJson.5.cs), the nearest year that declares it.
                    /// <summary>
                    /// The three amounts are longs, so each is always written, and an unset amount
                    /// appears as 0.
                    /// </summary>
                    public class Deductus35JSon
                    {
                     /// <summary>
                                    /// DeductionUs35.DeductUs35.AmtDebPL
                                    /// </summary>
                                    public long AmtDebPL { get; set; }

                                    /// <summary>
                                    /// DeductionUs35.DeductUs35.AmtUs35Allowable
                                    /// </summary>
                                    public long AmtUs35Allowable { get; set; }

                                    /// <summary>
                                    /// DeductionUs35.DeductUs35.ExcessAmtOverDebPL
                                    /// </summary>
                                    public long ExcessAmtOverDebPL { get; set; }
                    }
                // Taken from ITR5_25MainJson (ITR5_25MainJson.4.cs), the nearest year that declares it.
				public partial class SummaryfromdeprschcgJSon
				{
					/// <summary>
					/// PlantMachinerySummaryCG is a nested object reference, so it starts as null.
					/// Without a null-handling attribute it is written as null under default
					/// settings. Its four block totals and TotPlntMach appear only once an instance
					/// is assigned.
					/// </summary>
					public PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }

					/// <summary>
					/// BuildingSummaryCG works the same way as the plant summary. It is an object
					/// that defaults to null, while the three flat summaries below are plain longs
					/// that default to 0.
					/// </summary>
					public BuildingsummarycgJSon BuildingSummaryCG { get; set; }

					/// <summary>
					/// FurnitureSummary is a bare long rather than a nested breakdown like the two
					/// members above. An unset value reads and writes as 0, so it cannot be told
					/// apart from a real zero.
					/// </summary>
					public long FurnitureSummary { get; set; }

					/// <summary>
					/// IntangibleAssetSummary is a single long with no block breakdown.
					/// Deserializing JSON that lacks the key leaves it at 0.
					/// </summary>
					public long IntangibleAssetSummary { get; set; }

					/// <summary>
					/// ShipsSummary is another single long. Like the other flat summaries it is not
					/// tied to TotalDepreciation by any code here.
					/// </summary>
					public long ShipsSummary { get; set; }

					/// <summary>
					/// TotalDepreciation is stored as given, not derived from the five members
					/// above. For example, with TotPlntMach 1000 and FurnitureSummary 200 set but
					/// this property left alone, the output shows TotalDepreciation 0, not 1200.
					/// </summary>
					public long TotalDepreciation { get; set; }

				}
                // Taken from ITR5_25MainJson (ITR5_25MainJson.4.cs), the nearest year that declares it.
				public partial class BuildingsummarycgJSon
				{
					/// <summary>
					/// Building blocks are split into three rate buckets plus a total. All four are
					/// longs, so each key is written with default settings and reads back as 0 when
					/// absent.
					/// </summary>
					public long DeprBlockTot5Percent { get; set; }

					/// <summary>
					/// The ten-percent bucket in the name is only part of the key; no rate is
					/// applied here, and the stored amount is written exactly as assigned.
					/// </summary>
					public long DeprBlockTot10Percent { get; set; }

					/// <summary>
					/// DeprBlockTot40Percent also appears in the plant summary. The two classes are
					/// distinct types, so a value set on one does not appear on the other.
					/// </summary>
					public long DeprBlockTot40Percent { get; set; }

					/// <summary>
					/// TotBuildng is the JSON key spelled as it stands. No code sums the three
					/// buckets into it, so for example 100, 200 and 300 in the buckets with
					/// TotBuildng unset write TotBuildng 0.
					/// </summary>
					public long TotBuildng { get; set; }

				}
                // Taken from ITR5_25MainJson (ITR5_25MainJson.4.cs), the nearest year that declares it.
				public partial class PlantmachinerysummarycgJSon
				{
					/// <summary>
					/// The plant summary carries four rate buckets, one more than the building
					/// summary. Each is a long defaulting to 0.
					/// </summary>
					public long DeprBlockTot15Percent { get; set; }

					/// <summary>
					/// DeprBlockTot30Percent is an independent stored amount. Changing it does not
					/// update TotPlntMach.
					/// </summary>
					public long DeprBlockTot30Percent { get; set; }

					/// <summary>
					/// DeprBlockTot40Percent is shared by name with the building summary but stored
					/// separately. Copying between the two summaries has to be done field by field.
					/// </summary>
					public long DeprBlockTot40Percent { get; set; }

					/// <summary>
					/// DeprBlockTot45Percent exists only in the plant summary. The building summary
					/// has no matching key.
					/// </summary>
					public long DeprBlockTot45Percent { get; set; }

					/// <summary>
					/// TotPlntMach is written as assigned. For example, buckets 10, 20, 30 and 40
					/// with no total set give TotPlntMach 0, and the serializer does not check the
					/// sum.
					/// </summary>
					public long TotPlntMach { get; set; }

				}
                partial class ScheduleESRJson
                {
                    partial class DeductionUs35JSon
                    {
                        // Taken from ITR5_25MainJson (ITR5_25MainJson.5.cs), the nearest year that declares it.
                            /// <summary>
                            /// Wraps a single Deductus35JSon. A null DeductUs35 is written as null
                            /// because nothing suppresses it.
                            /// </summary>
                            public class Totus35JSon
                            {
                                /// <summary>
                                /// This second partial part of DeductionUs35JSon adds only the
                                /// Totus35JSon class, which the TotUs35 property uses. Reading JSON
                                /// without a DeductUs35 key here leaves the inner reference null,
                                /// just as for the section wrappers.
                                /// </summary>
                                public Deductus35JSon DeductUs35 { get; set; }
                            }
                    }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR5_26MainJson
    {
        partial class ITRJson
        {
            partial class ITR5Json
            {
                partial class ScheduleCGJson
                {
                    // Taken from ITR5_25MainJson (ITR5_25MainJson.5.cs), the nearest year that declares it.
                    /// <summary>
                        /// ShortTermCapGain
                        /// </summary>
                        public ShortTermCapGainJSon ShortTermCapGain { get; set; }
                    // Taken from ITR5_25MainJson (ITR5_25MainJson.5.cs), the nearest year that declares it.
                    /// <summary>
                    /// LongTermCapGain
                    /// </summary>
                    public LongTermCapGainJson LongTermCapGain { get; set; }
                    // Taken from ITR5_25MainJson (ITR5_25MainJson.5.cs), the nearest year that declares it.
                    /// <summary>
                                /// SumOfCGIncm
                                /// </summary>
                                public long SumOfCGIncm { get; set; }
                    // Taken from ITR5_25MainJson (ITR5_25MainJson.5.cs), the nearest year that declares it.
                    /// <summary>
                    /// IncmFromVDATrnsf
                    /// </summary>
                    public long IncmFromVDATrnsf { get; set; }
                    // Taken from ITR5_25MainJson (ITR5_25MainJson.5.cs), the nearest year that declares it.
                    /// <summary>
                    /// IncChargeableHeadCapGain
                    /// </summary>
                    public long IncChargeableHeadCapGain { get; set; }
                    // Taken from ITR5_25MainJson (ITR5_25MainJson.5.cs), the nearest year that declares it.
                                    /// <summary>
                                    /// DeducClaimInfo
                                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public DeducClaimInfoJson DeducClaimInfo { get; set; }
                    // Taken from ITR5_25MainJson (ITR5_25MainJson.5.cs), the nearest year that declares it.
                                /// <summary>
                    /// CurrYrLosses
                    /// </summary>
                    public CurrYrLossesJson CurrYrLosses { get; set; }
                    // Taken from ITR5_25MainJson (ITR5_25MainJson.5.cs), the nearest year that declares it.
                    /// <summary>
                    /// AccruOrRecOfCG
                    /// </summary>
                    public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }
                    // Taken from ITR5_25MainJson (ITR5_25MainJson.5.cs), the nearest year that declares it.
                                            /// <summary>
                                            /// Short-term block of the capital gains schedule. Every
                                            /// long field is always written, so an unset amount goes
                                            /// out as 0, never as a missing key. Only the members
                                            /// marked with NullValueHandling.Ignore disappear when
                                            /// null.
                                            /// </summary>
                                            public class ShortTermCapGainJSon
                                        {
                            /// <summary>
                            /// The attribute applies to the SaleofLandBuild property below it even
                            /// though the doc comment sits in between. A null value drops the key
                            /// on write, and a JSON null leaves the property unchanged on read. The
                            /// type resolves to the SaleofLandBuildJson nested in
                            /// ShortTermCapGainJSon, which holds only the detail list, not the
                            /// long-term class of the same name that adds totals.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                        /// <summary>
                                        /// ShortTermCapGain.SaleofLandBuild
                                        /// </summary>
                                        public SaleofLandBuildJson SaleofLandBuild { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.SlumpSaleInStcg
                                        /// </summary>
                                        public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.EquityMFonSTT
                                        /// </summary>
                                        public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.NRITransacSec48Dtl
                                        /// </summary>
                                        public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                                        /// <summary>
                                        /// ShortTermCapGain.NRISecur115AD
                                        /// </summary>
                                        public NRISecur115ADJson NRISecur115AD { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.SaleOnOtherAssets
                                        /// </summary>
                                        public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }
                                        /// <summary>
                                        /// ShortTermCapGain.UnutilizedStcgFlag
                                        /// </summary>
                                        public string UnutilizedStcgFlag { get; set; }

                                        /// <summary>
                                            /// ShortTermCapGain.UnutilizedCg
                                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                            public UnutilizedCgJson UnutilizedCg { get; set; }
                                        /// <summary>
                                        /// ShortTermCapGain.AmtDeemedStcg
                                        /// </summary>
                                        public long AmtDeemedStcg { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.AmtDeemedStcg45iv
                                        /// </summary>
                                        public long AmtDeemedStcg45iv { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.TotalAmtDeemedStcg
                                        /// </summary>
                                        public long TotalAmtDeemedStcg { get; set; }
                                         /// <summary>
                                        /// ShortTermCapGain.PassThrIncNatureSTCG
                                        /// </summary>
                                        public long PassThrIncNatureSTCG { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.PassThrIncNatureSTCG15Per
                                        /// </summary>
                                        public long PassThrIncNatureSTCG15Per { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.PassThrIncNatureSTCG20Per
                                        /// </summary>
                                        public long PassThrIncNatureSTCG20Per { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.PassThrIncNatureSTCG30Per
                                        /// </summary>
                                        public long PassThrIncNatureSTCG30Per { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.PassThrIncNatureSTCGAppRate
                                        /// </summary>
                                        public long PassThrIncNatureSTCGAppRate { get; set; }
                                          /// <summary>
                                        /// ShortTermCapGain.NRICgDTAA
                                        /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                        public NRICgDTAAJson NRICgDTAA { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg
                                        /// </summary>
                                        public long TotalAmtNotTaxUsDTAAStcg { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.TotalAmtTaxUsDTAAStcg
                                        /// </summary>
                                        public long TotalAmtTaxUsDTAAStcg { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.TotalSTCG
                                        /// </summary>
                                        public long TotalSTCG { get; set; }
                            /// <summary>
                            /// CapitalLossBuyBackShares is dropped from the JSON when null. Its
                            /// type resolves to the CapitalLossBuyBackSharesJson nested right here
                            /// in ShortTermCapGainJSon, not the identically shaped class nested in
                            /// LongTermCapGainJson, so instances of the two cannot be assigned
                            /// across.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                        public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                         /// <summary>
                         /// Short-term buy-back loss block: one total plus a list of rate and
                         /// amount rows. The list has no null handling, so with default settings a
                         /// null list is written as null and an empty list as []. The total is not
                         /// summed from the rows; rows of 100 and 250 with the total unset write 0.
                         /// </summary>
                         public class CapitalLossBuyBackSharesJson
                    {
                        /// <summary>
                                                    /// ShortTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares
                                                    /// </summary>
                                                    public long TotalCapitalLossBuyBackShares { get; set; }


                        /// <summary>
                        /// Gets or sets CapitalLossBuyBackSharesDtlsJson Data List.
                        /// 」タグ :ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls」.
                        /// </summary>
                        public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }

                                            }

                                /// <summary>
                                /// One row of the short-term buy-back list. Rate is a string
                                /// written as null when unset under default settings. Amount is a
                                /// long that reads back as 0 when its key is missing, with no check
                                /// on which rates or how many rows appear.
                                /// </summary>
                                public class CapitalLossBuyBackSharesDtlsJson
                        {
                            /// <summary>
                                        /// ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls.Rate
                                        /// </summary>
                                        public string Rate { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls.Amount
                                        /// </summary>
                                        public long Amount { get; set; }

                        }
                        /// <summary>
                        /// Five long amounts for a short-term slump sale, with no nested objects.
                        /// The block appears only when the SlumpSaleInStcg property is assigned;
                        /// otherwise that property is null and, lacking an attribute, is written as
                        /// null.
                        /// </summary>
                        public class SlumpSaleInStcgJson
                        {
                                        /// <summary>
                                        /// ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii」タグ :ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii」.
                                        /// </summary>
                                        public long FMV11UAEii { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii」タグ :ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii」.
                                        /// </summary>
                                        public long FMV11UAEiii { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.SlumpSaleInStcg.FullConsideration」タグ :ShortTermCapGain.SlumpSaleInStcg.FullConsideration」.
                                        /// </summary>
                                        public long FullConsideration { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision」タグ :ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision」.
                                        /// </summary>
                                        public long NetWorthOfDivision { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets」タグ :ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets」.
                                        /// </summary>
                                        public long CapgainonAssets { get; set; }
                        }
                        /// <summary>
                        /// NRITransacSec48DtlJson holds four independent longs split by paid, not
                        /// paid and the BE and AE transfer variants. No code relates NRItaxSTTPaid
                        /// to the two transfer figures, so each is written as assigned.
                        /// </summary>
                        public class NRITransacSec48DtlJson
                        {
                                        /// <summary>
                                        /// ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid
                                        /// </summary>
                                        public long NRItaxSTTPaid { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaidTransferBE
                                        /// </summary>
                                        public long NRItaxSTTPaidTransferBE { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaidTransferAE
                                        /// </summary>
                                        public long NRItaxSTTPaidTransferAE { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid
                                        /// </summary>
                                        public long NRItaxSTTNotPaid { get; set; }
                        }
                        /// <summary>
                        /// Nine members, eight of them longs. DeductSec48 is an object reference
                        /// that defaults to null and has no attribute, so it is written as null
                        /// until assigned. BalanceCG and CapgainonAssets are stored values, not
                        /// computed from FullConsideration minus deductions.
                        /// </summary>
                        public class NRISecur115ADJson
                        {
                                        /// <summary>
                                        /// ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr
                                        /// </summary>
                                        public long FullValueConsdRecvUnqshr { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr
                                        /// </summary>
                                        public long FairMrktValueUnqshr { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA
                                        /// </summary>
                                        public long FullValueConsdSec50CA { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr
                                        /// </summary>
                                        public long FullValueConsdOthUnqshr { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.NRISecur115AD.FullConsideration
                                        /// </summary>
                                        public long FullConsideration { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.NRISecur115AD.DeductSec48
                                        /// </summary>
                                        public DeductSec48Json DeductSec48 { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.NRISecur115AD.BalanceCG
                                        /// </summary>
                                        public long BalanceCG { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8
                                        /// </summary>
                                        public long LossSec94of7Or94of8 { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.NRISecur115AD.CapgainonAssets
                                        /// </summary>
                                        public long CapgainonAssets { get; set; }
                        }
                        /// <summary>
                        /// Shares its first seven members with NRISecur115ADJson and adds
                        /// DeemedSTCGDeprAsset and ExemptionOrDednUs54. As separate nested types,
                        /// the two cannot stand in for each other even where the keys match.
                        /// </summary>
                        public class SaleOnOtherAssetsJson
                        {
                                        /// <summary>
                                        /// ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr
                                        /// </summary>
                                        public long FullValueConsdRecvUnqshr { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr
                                        /// </summary>
                                        public long FairMrktValueUnqshr { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA
                                        /// </summary>
                                        public long FullValueConsdSec50CA { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr
                                        /// </summary>
                                        public long FullValueConsdOthUnqshr { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.SaleOnOtherAssets.FullConsideration
                                        /// </summary>
                                        public long FullConsideration { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.SaleOnOtherAssets.DeductSec48
                                        /// </summary>
                                        public DeductSec48Json DeductSec48 { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.SaleOnOtherAssets.BalanceCG
                                        /// </summary>
                                        public long BalanceCG { get; set; }
                                        /// <summary>
                                        /// ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8
                                        /// </summary>
                                        public long LossSec94of7Or94of8 { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset
                                        /// </summary>
                                        public long DeemedSTCGDeprAsset { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54
                                        /// </summary>
                                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets
                                        /// </summary>
                                        public long CapgainonAssets { get; set; }
                        }
                        /// <summary>
                        /// Element type of the EquityMFonSTT list. The two detail objects are
                        /// handled differently: EquityMFonSTTDtls is dropped when null, but
                        /// EquityMFonSTTDtls_BE is written as null. A row with neither detail set
                        /// therefore emits the _BE key holding null and no EquityMFonSTTDtls key.
                        /// </summary>
                        public class EquityMFonSTTJson
                        {
                                        /// <summary>
                                        /// ShortTermCapGain.EquityMFonSTT.EquityMFonSTTDtls」タグ :ShortTermCapGain.EquityMFonSTT.EquityMFonSTTDtls」.
                                        /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.EquityMFonSTT.MFSectionCode」タグ :ShortTermCapGain.EquityMFonSTT.MFSectionCode」.
                                        /// </summary>
                                        public string MFSectionCode { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.EquityMFonSTT.EquityMFonSTTDtls_BE」タグ :ShortTermCapGain.EquityMFonSTT.EquityMFonSTTDtls_BE」.
                                        /// </summary>
                                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls_BE { get; set; }

                                        /// <summary>
                                        /// ShortTermCapGain.EquityMFonSTT.TotalCapGainonassets
                                        /// </summary>
                                        public long TotalCapGainonassets { get; set; }
                        }
                        /// <summary>
                        /// The short-term land and building block has only the detail list, unlike
                        /// the long-term class of the same name, which adds three totals. A null
                        /// list is written as null under default settings, and an empty list as [].
                        /// </summary>
                        public class SaleofLandBuildJson
                        {

                            /// <summary>
                            /// Gets or sets SaleofLandBuildDtlsJson Data List.
                            /// 」タグ : ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls」.
                            /// </summary>
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                            /// <summary>
                            /// One short-term land or building sale. The two date strings are
                            /// written only when non-empty. The remaining amounts are longs and so
                            /// are written with their values, 0 when unset. ExemptionOrDednUs54 and
                            /// TrnsfImmblPrprty default to null.
                            /// </summary>
                            public class SaleofLandBuildDtlsJson
                            {
                                /// <summary>
                                /// ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.DateofPurchase」タグ :ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.DateofPurchase」.
                                /// </summary>
                                public string DateofPurchase { get; set; }
                                /// <summary>
                                /// Newtonsoft.Json treats a public bool method named
                                /// ShouldSerialize plus a property name as a switch for that
                                /// property and calls it before writing DateofPurchase. Returning
                                /// false removes the key entirely. It has no effect on reading, and
                                /// renaming the property without renaming this method breaks the
                                /// pairing without any error.
                                /// </summary>
                                public bool ShouldSerializeDateofPurchase()
                                {
                                    // A null and an empty string both give false, so the key is
                                    // omitted. A single space is not empty and is written as it
                                    // stands, and any non-empty text is passed through with no
                                    // format check.
                                    if (string.IsNullOrEmpty(DateofPurchase))
                                        return false;
                                    else
                                        return true;
                                }

                                /// <summary>
                                /// ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.DateofSale」タグ :ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.DateofSale」.
                                /// </summary>
                                public string DateofSale { get; set; }
                                /// <summary>
                                /// Same ShouldSerialize convention as DateofPurchase, applied to
                                /// DateofSale. The two dates are decided independently, so a row
                                /// can carry one date and not the other.
                                /// </summary>
                                public bool ShouldSerializeDateofSale()
                                {
                                    // Null or empty omits the DateofSale key; any other string,
                                    // including whitespace, is written unchanged.
                                    if (string.IsNullOrEmpty(DateofSale))
                                        return false;
                                    else
                                        return true;
                                }
                            /// <summary>
                                /// ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.FullConsideration」タグ :ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.FullConsideration」.
                                /// </summary>
                                public long FullConsideration { get; set; }

                                /// <summary>
                                /// ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.PropertyValuation」タグ :ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.PropertyValuation」.
                                /// </summary>
                                public long PropertyValuation { get; set; }

                                /// <summary>
                                /// ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.FullConsideration50C」タグ :ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.FullConsideration50C」.
                                /// </summary>
                                public long FullConsideration50C { get; set; }

                                /// <summary>
                                /// ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.Reduction48iii」タグ :ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.Reduction48iii」.
                                /// </summary>
                                public long Reduction48iii { get; set; }

                                /// <summary>
                                /// ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.AquisitCost」タグ :ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.AquisitCost」.
                                /// </summary>
                                public long AquisitCost { get; set; }

                                /// <summary>
                                /// ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.ImproveCost」タグ :ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.ImproveCost」.
                                /// </summary>
                                public long ImproveCost { get; set; }

                                /// <summary>
                                /// ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.ExpOnTrans」タグ :ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.ExpOnTrans」.
                                /// </summary>
                                public long ExpOnTrans { get; set; }

                                /// <summary>
                                /// ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.TotalDedn」タグ :ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.TotalDedn」.
                                /// </summary>
                                public long TotalDedn { get; set; }

                                /// <summary>
                                /// ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.Balance」タグ :ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.Balance」.
                                /// </summary>
                                public long Balance { get; set; }

                                /// <summary>
                                /// ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.ExemptionOrDednUs54」タグ :ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.ExemptionOrDednUs54」.
                                /// </summary>
                                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                /// <summary>
                                /// ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.CapgainonAssets」タグ :ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.CapgainonAssets」.
                                /// </summary>
                                public long CapgainonAssets { get; set; }

                                /// <summary>
                                /// ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.TrnsfImmblPrprty」タグ :ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.TrnsfImmblPrprty」.
                                /// </summary>
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }


                            }
                        }
                        }
                    // Taken from ITR5_25MainJson (ITR5_25MainJson.5.cs), the nearest year that declares it.
                        public partial class LongTermCapGainJson
                    {
                            /// <summary>
                            /// The long-term SaleofLandBuild is dropped from the JSON when null.
                            /// Its type resolves to the SaleofLandBuildJson nested in
                            /// LongTermCapGainJson. That class combines three totals with detail
                            /// rows whose members are spread over three partial declarations in
                            /// this file.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SaleofLandBuildJson SaleofLandBuild { get; set; }

                            /// <summary>
                            /// LongTermCapGain.SlumpSaleInLtcgDtls
                            /// </summary>
                            public SlumpSaleInLtcgDtlsJson SlumpSaleInLtcgDtls { get; set; }

                            /// <summary>
                            /// LongTermCapGain.SaleofBondsDebntr
                            /// </summary>
                            public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }

                            /// <summary>
                            /// LongTermCapGain.Proviso112Applicable
                            /// </summary>
                            public Proviso112ApplicableJson Proviso112Applicable { get; set; }

                            /// <summary>
                            /// LongTermCapGain.SaleOfEquityShareUs112A
                            /// </summary>
                            public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }

                            /// <summary>
                            /// LongTermCapGain.NRIProvisoSec48
                            /// </summary>
                            public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }

                            /// <summary>
                            /// LongTermCapGain.NRIOnSec112and115
                            /// </summary>
                            public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }

                            /// <summary>
                            /// LongTermCapGain.NRISaleOfEquityShareUs112A
                            /// </summary>
                            public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }

                            /// <summary>
                            /// LongTermCapGain.SaleofAssetNADtls
                            /// </summary>
                            public SaleofAssetNADtlsJson SaleofAssetNADtls { get; set; }

                            /// <summary>
                            /// LongTermCapGain.UnutilizedLtcgFlag
                            /// </summary>
                            public string UnutilizedLtcgFlag { get; set; }

                            /// <summary>
                            /// LongTermCapGain.UnutilizedCg
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public UnutilizedCgJson UnutilizedCg { get; set; }

                            /// <summary>
                            /// LongTermCapGain.AmtDeemedLtcg
                            /// </summary>
                            public long AmtDeemedLtcg { get; set; }

                            /// <summary>
                            /// LongTermCapGain.AmtDeemedLtcg45iv
                            /// </summary>
                            public long AmtDeemedLtcg45iv { get; set; }

                            /// <summary>
                            /// LongTermCapGain.AmtDeemedLtcg45ivTransferBE
                            /// </summary>
                            public long AmtDeemedLtcg45ivTransferBE { get; set; }

                            /// <summary>
                            /// LongTermCapGain.AmtDeemedLtcg45ivTransferAE
                            /// </summary>
                            public long AmtDeemedLtcg45ivTransferAE { get; set; }

                            /// <summary>
                            /// LongTermCapGain.TotalAmtDeemedLtcg
                            /// </summary>
                            public long TotalAmtDeemedLtcg { get; set; }

                            /// <summary>
                            /// LongTermCapGain.TotalAmtDeemedLtcgTransferBE
                            /// </summary>
                            public long TotalAmtDeemedLtcgTransferBE { get; set; }

                            /// <summary>
                            /// LongTermCapGain.TotalAmtDeemedLtcgTransferAE
                            /// </summary>
                            public long TotalAmtDeemedLtcgTransferAE { get; set; }

                            /// <summary>
                            /// LongTermCapGain.AmtDeemedLtcgTransferBE
                            /// </summary>
                            public long AmtDeemedLtcgTransferBE { get; set; }

                            /// <summary>
                            /// LongTermCapGain.AmtDeemedLtcgTransferAE
                            /// </summary>
                            public long AmtDeemedLtcgTransferAE { get; set; }

                            /// <summary>
                                        /// LongTermCapGain.PassThrIncNatureLTCG
                                        /// </summary>
                                        public long PassThrIncNatureLTCG { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.PassThrIncNatureLTCGUs112A
                                        /// </summary>
                                        public long PassThrIncNatureLTCGUs112A { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.PassThrIncNatureLTCGUs112A12_5Per
                                        /// </summary>
                                        public long PassThrIncNatureLTCGUs112A12_5Per { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.PassThrIncNatureLTCG10Per
                                        /// </summary>
                                        public long PassThrIncNatureLTCG10Per { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.PassThrIncNatureLTCG12_5Per
                                        /// </summary>
                                        public long PassThrIncNatureLTCG12_5Per { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.PassThrIncNatureLTCG20Per
                                        /// </summary>
                                        public long PassThrIncNatureLTCG20Per { get; set; }
                            /// <summary>
                            /// NRICgDTAA is omitted when null and left untouched when the incoming
                            /// JSON holds null. The long totals around it carry no attribute, so
                            /// they are written with default settings.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                        public NRICgDTAAJson NRICgDTAA { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.TotalAmtNotTaxUsDTAALtcg
                                        /// </summary>
                                        public long TotalAmtNotTaxUsDTAALtcg { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.TotalAmtTaxUsDTAALtcg
                                        /// </summary>
                                        public long TotalAmtTaxUsDTAALtcg { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.TotalLTCG
                                        /// </summary>
                                        public long TotalLTCG { get; set; }

                            /// <summary>
                            /// The long-term buy-back block is omitted when null. The type is the
                            /// CapitalLossBuyBackSharesJson nested in LongTermCapGainJson, separate
                            /// from the short-term class with the same name and shape.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                            /// <summary>
                            /// SlumpSaleInLtcgDtlsJson pairs a _BE detail and a plain detail with a
                            /// combined total. Both details are object references that default to
                            /// null and are written as null. CapgainonAssets_TOTSlump is not added
                            /// up from the two details' gain figures.
                            /// </summary>
                            public class SlumpSaleInLtcgDtlsJson
                        {
                            /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE
                                        /// </summary>
                                        public SlumpSaleInLtcg_BEJson SlumpSaleInLtcg_BE { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg
                                        /// </summary>
                                        public SlumpSaleInLtcgJson SlumpSaleInLtcg { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.CapgainonAssets_TOTSlump
                                        /// </summary>
                                        public long CapgainonAssets_TOTSlump { get; set; }
                        }

                        /// <summary>
                        /// Seven longs. The last one is keyed CapgainonAssets_BE, while the plain
                        /// variant uses CapgainonAssets, so the JSON keys differ even though the
                        /// first six match. Swapping the two classes would move a value to a
                        /// different key.
                        /// </summary>
                        public class SlumpSaleInLtcg_BEJson
                        {
                                        /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FMV11UAEii
                                        /// </summary>
                                        public long FMV11UAEii { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FMV11UAEiii
                                        /// </summary>
                                        public long FMV11UAEiii { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FullConsideration
                                        /// </summary>
                                        public long FullConsideration { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.NetWorthOfDivision
                                        /// </summary>
                                        public long NetWorthOfDivision { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.SlumpBalance
                                        /// </summary>
                                        public long SlumpBalance { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.DeductionUnderSec54
                                        /// </summary>
                                        public long DeductionUnderSec54 { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.CapgainonAssets_BE
                                        /// </summary>
                                        public long CapgainonAssets_BE { get; set; }
                        }

                        /// <summary>
                        /// Same first six amounts as the _BE variant, ending with CapgainonAssets.
                        /// FullConsideration, NetWorthOfDivision and SlumpBalance are independent
                        /// stored values; no subtraction happens here.
                        /// </summary>
                        public class SlumpSaleInLtcgJson
                        {
                                        /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEii
                                        /// </summary>
                                        public long FMV11UAEii { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEiii
                                        /// </summary>
                                        public long FMV11UAEiii { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration
                                        /// </summary>
                                        public long FullConsideration { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.NetWorthOfDivision
                                        /// </summary>
                                        public long NetWorthOfDivision { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.SlumpBalance
                                        /// </summary>
                                        public long SlumpBalance { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.DeductionUnderSec54
                                        /// </summary>
                                        public long DeductionUnderSec54 { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.CapgainonAssets
                                        /// </summary>
                                        public long CapgainonAssets { get; set; }
                        }
                        /// <summary>
                        /// Long-term buy-back loss block with the same total-plus-rows shape as the
                        /// short-term one. As a separate nested type, moving data between the two
                        /// blocks means copying the total and rebuilding the list.
                        /// </summary>
                        public class CapitalLossBuyBackSharesJson
                    {
                        /// <summary>
                                                    /// LongTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares
                                                    /// </summary>
                                                    public long TotalCapitalLossBuyBackShares { get; set; }


                        /// <summary>
                        /// Gets or sets CapitalLossBuyBackSharesDtlsJson Data List.
                        /// 」タグ :LongTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls」.
                        /// </summary>
                        public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }

                                            }

                                /// <summary>
                                /// One long-term buy-back row. Rate is free text and Amount a long,
                                /// and any number of rows, including duplicates, are written as
                                /// given.
                                /// </summary>
                                public class CapitalLossBuyBackSharesDtlsJson
                        {
                            /// <summary>
                                        /// LongTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls.Rate
                                        /// </summary>
                                        public string Rate { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls.Amount
                                        /// </summary>
                                        public long Amount { get; set; }

                        }
                         /// <summary>
                         /// SaleofAssetNADtlsJson wraps a _BE and a plain detail plus
                         /// TotalCapgainonAssets. The total is stored, not derived, so details with
                         /// gains of 300 and 400 and the total unset write 0.
                         /// </summary>
                         public class SaleofAssetNADtlsJson
                        {
                            /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE
                                        /// </summary>
                                        public SaleofAssetNA_BEJson SaleofAssetNA_BE { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA
                                        /// </summary>
                                        public SaleofAssetNAJson SaleofAssetNA { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.TotalCapgainonAssets
                                        /// </summary>
                                        public long TotalCapgainonAssets { get; set; }
                        }
                                /// <summary>
                                /// Nine members. DeductSec48 and ExemptionOrDednUs54 are object
                                /// references without attributes, so each is written as null until
                                /// assigned. The seven longs read back as 0 when their keys are
                                /// absent.
                                /// </summary>
                                public class SaleofAssetNAJson
                        {
                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdRecvUnqshr
                                        /// </summary>
                                        public long FullValueConsdRecvUnqshr { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FairMrktValueUnqshr
                                        /// </summary>
                                        public long FairMrktValueUnqshr { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdSec50CA
                                        /// </summary>
                                        public long FullValueConsdSec50CA { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdOthUnqshr
                                        /// </summary>
                                        public long FullValueConsdOthUnqshr { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullConsideration
                                        /// </summary>
                                        public long FullConsideration { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48
                                        /// </summary>
                                        public DeductSec48Json DeductSec48 { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.BalanceCG
                                        /// </summary>
                                        public long BalanceCG { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54
                                        /// </summary>
                                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets
                                        /// </summary>
                                        public long CapgainonAssets { get; set; }
                        }

                        /// <summary>
                        /// Same nine members and keys as SaleofAssetNAJson but a distinct class. An
                        /// instance of one cannot be assigned to the other's property even though
                        /// the JSON looks identical.
                        /// </summary>
                        public class SaleofAssetNA_BEJson
                        {
                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdRecvUnqshr
                                        /// </summary>
                                        public long FullValueConsdRecvUnqshr { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FairMrktValueUnqshr
                                        /// </summary>
                                        public long FairMrktValueUnqshr { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdSec50CA
                                        /// </summary>
                                        public long FullValueConsdSec50CA { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdOthUnqshr
                                        /// </summary>
                                        public long FullValueConsdOthUnqshr { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullConsideration
                                        /// </summary>
                                        public long FullConsideration { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48
                                        /// </summary>
                                        public DeductSec48Json DeductSec48 { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.BalanceCG
                                        /// </summary>
                                        public long BalanceCG { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54
                                        /// </summary>
                                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                        /// <summary>
                                        /// LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.CapgainonAssets
                                        /// </summary>
                                        public long CapgainonAssets { get; set; }
                        }

                        /// <summary>
                        /// Bond and debenture sales carry only three members: the consideration, a
                        /// DeductSec48 object that defaults to null, and BalanceCG. BalanceCG is
                        /// not computed from the other two.
                        /// </summary>
                        public class SaleofBondsDebntrJson
                        {
                                        /// <summary>
                                        /// LongTermCapGain.SaleofBondsDebntr.FullConsideration
                                        /// </summary>
                                        public long FullConsideration { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofBondsDebntr.DeductSec48
                                        /// </summary>
                                        public DeductSec48Json DeductSec48 { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleofBondsDebntr.BalanceCG
                                        /// </summary>
                                        public long BalanceCG { get; set; }
                        }

                        /// <summary>
                        /// Proviso112ApplicableJson treats its two details differently. The _BE
                        /// detail is dropped when null, but the plain detail is written as null, so
                        /// a block with only Proviso112SectionCode set emits
                        /// Proviso112Applicabledtls null and no _BE key. The three classes below
                        /// are nested inside this one.
                        /// </summary>
                        public class Proviso112ApplicableJson
                        {
                            /// <summary>
                            /// LongTermCapGain.Proviso112Applicable.Proviso112SectionCode
                            /// </summary>
                            public string Proviso112SectionCode { get; set; }

                            /// <summary>
                            /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE」タグ :LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE」.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public Proviso112Applicabledtls_BEJson Proviso112Applicabledtls_BE { get; set; }

                            /// <summary>
                            /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls」タグ :LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls」.
                            /// </summary>
                            public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }


                        /// <summary>
                        /// The _BE detail uses DeductSec48_BEJson rather than the common
                        /// DeductSec48Json, and it adds excess-gain and tax figures. Tax_S1121_20,
                        /// Tax_S1121P_10 and ExcessTax are stored as assigned; no tax is
                        /// calculated.
                        /// </summary>
                        public class Proviso112Applicabledtls_BEJson
                        {
                            /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.FullConsideration
                                        /// </summary>
                                        public long FullConsideration { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48
                                        /// </summary>
                                        public DeductSec48_BEJson DeductSec48 { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssets
                                        /// </summary>
                                        public long CapgainonAssets { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssetsForExcess
                                        /// </summary>
                                        public long CapgainonAssetsForExcess { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121_20
                                        /// </summary>
                                        public long Tax_S1121_20 { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121P_10
                                        /// </summary>
                                        public long Tax_S1121P_10 { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.ExcessTax
                                        /// </summary>
                                        public long ExcessTax { get; set; }
                        }

                        /// <summary>
                        /// Eight longs, adding indexed costs and TotalDednForExcess to the usual
                        /// deduction fields. All are written with default settings and read back as
                        /// 0 when missing. Being nested in Proviso112ApplicableJson, it is reached
                        /// from outside through that class.
                        /// </summary>
                        public class DeductSec48_BEJson
                        {
                                        /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.Reduction48iii
                                        /// </summary>
                                        public long Reduction48iii { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCostIndexed
                                        /// </summary>
                                        public long AquisitCostIndexed { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCost
                                        /// </summary>
                                        public long AquisitCost { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCostIndexed
                                        /// </summary>
                                        public long ImproveCostIndexed { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCost
                                        /// </summary>
                                        public long ImproveCost { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ExpOnTrans
                                        /// </summary>
                                        public long ExpOnTrans { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDedn
                                        /// </summary>
                                        public long TotalDedn { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDednForExcess
                                        /// </summary>
                                        public long TotalDednForExcess { get; set; }
                        }

                        /// <summary>
                        /// The plain detail has three members and uses the common DeductSec48Json
                        /// for its deductions, unlike the _BE detail above. BalanceCG is not
                        /// FullConsideration minus deductions here; it is stored as given.
                        /// </summary>
                        public class Proviso112ApplicabledtlsJson
                        {
                            /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration
                                        /// </summary>
                                        public long FullConsideration { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48
                                        /// </summary>
                                        public DeductSec48Json DeductSec48 { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG
                                        /// </summary>
                                        public long BalanceCG { get; set; }
                        }
                        }

                        /// <summary>
                        /// Three longs: a combined gain and its TransferBE and TransferAE parts. No
                        /// code checks that the parts add up, so 500 and 700 with CapgainonAssets
                        /// left unset still write 0.
                        /// </summary>
                        public class SaleOfEquityShareUs112AJson
                        {
                                        /// <summary>
                                        /// LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssets
                                        /// </summary>
                                        public long CapgainonAssets { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferBE
                                        /// </summary>
                                        public long CapgainonAssetsTransferBE { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferAE
                                        /// </summary>
                                        public long CapgainonAssetsTransferAE { get; set; }
                        }


                        /// <summary>
                        /// Four independent longs. LTCGWithoutBenefitTransferBEListDb sits beside
                        /// the BE and AE variants as its own key and is not linked to them by any
                        /// code here.
                        /// </summary>
                        public class NRIProvisoSec48Json
                        {
                                        /// <summary>
                                        /// LongTermCapGain.NRIProvisoSec48.BalanceCG
                                        /// </summary>
                                        public long BalanceCG { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferBEListDb
                                        /// </summary>
                                        public long LTCGWithoutBenefitTransferBEListDb { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferBE
                                        /// </summary>
                                        public long LTCGWithoutBenefitTransferBE { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferAE
                                        /// </summary>
                                        public long LTCGWithoutBenefitTransferAE { get; set; }
                        }

                        public partial class NRIOnSec112and115Json
                        {
                            /// <summary>
                            /// Both detail lists are dropped when null and left unchanged when the
                            /// JSON holds null. An empty list still comes out as [].
                            /// TotalNRIOnSec112and115 is not summed from the rows.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls
                                        /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                        public List<NRIOnSec115ADDtlsJson> NRIOnSec115ADDtls { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.TotalNRIOnSec112and115
                                        /// </summary>
                                        public long TotalNRIOnSec112and115 { get; set; }

                            public partial class NRIOnSec112and115DtlsJson
                        {
                            /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.SectionCode
                                        /// </summary>
                                        public string SectionCode { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE
                                        /// </summary>
                                        public NRIOnSec112and115Dtls_BEJson NRIOnSec112and115Dtls_BE { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE
                                        /// </summary>
                                        public NRIOnSec112and115Dtls_AEJson NRIOnSec112and115Dtls_AE { get; set; }

                        }

                        /// <summary>
                        /// The _AE detail holds seven members matching the flat fields added to
                        /// NRIOnSec112and115DtlsJson in this file's third block. That means a row
                        /// can carry the same figures in three places, and nothing here keeps them
                        /// in step.
                        /// </summary>
                        public class NRIOnSec112and115Dtls_AEJson
                        {
                            /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.FullValueConsdRecvUnqshr
                                        /// </summary>
                                        public long FullValueConsdRecvUnqshr { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.FairMrktValueUnqshr
                                        /// </summary>
                                        public long FairMrktValueUnqshr { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.FullValueConsdSec50CA
                                        /// </summary>
                                        public long FullValueConsdSec50CA { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.FullValueConsdOthUnqshr
                                        /// </summary>
                                        public long FullValueConsdOthUnqshr { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.FullConsideration
                                        /// </summary>
                                        public long FullConsideration { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.DeductSec48
                                        /// </summary>
                                        public DeductSec48Json DeductSec48 { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.BalanceCG
                                        /// </summary>
                                        public long BalanceCG { get; set; }
                        }

                        /// <summary>
                        /// The _BE detail has the same seven members as the _AE class but is a
                        /// separate type. DeductSec48 defaults to null and is written as null.
                        /// </summary>
                        public class NRIOnSec112and115Dtls_BEJson
                        {
                            /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.FullValueConsdRecvUnqshr
                                        /// </summary>
                                        public long FullValueConsdRecvUnqshr { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.FairMrktValueUnqshr
                                        /// </summary>
                                        public long FairMrktValueUnqshr { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.FullValueConsdSec50CA
                                        /// </summary>
                                        public long FullValueConsdSec50CA { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.FullValueConsdOthUnqshr
                                        /// </summary>
                                        public long FullValueConsdOthUnqshr { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.FullConsideration
                                        /// </summary>
                                        public long FullConsideration { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.DeductSec48
                                        /// </summary>
                                        public DeductSec48Json DeductSec48 { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.BalanceCG
                                        /// </summary>
                                        public long BalanceCG { get; set; }
                        }    
                         /// <summary>
                         /// Row type for the NRIOnSec115ADDtls list: a SectionCode string, written
                         /// as null under default settings when unset, plus the usual
                         /// consideration, deduction and balance members. Rows are written in list
                         /// order with no duplicate check on SectionCode.
                         /// </summary>
                         public class NRIOnSec115ADDtlsJson
                        {
                            /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls.SectionCode
                                        /// </summary>
                                        public string SectionCode { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls.FullValueConsdRecvUnqshr
                                        /// </summary>
                                        public long FullValueConsdRecvUnqshr { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls.FairMrktValueUnqshr
                                        /// </summary>
                                        public long FairMrktValueUnqshr { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls.FullValueConsdSec50CA
                                        /// </summary>
                                        public long FullValueConsdSec50CA { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls.FullValueConsdOthUnqshr
                                        /// </summary>
                                        public long FullValueConsdOthUnqshr { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls.FullConsideration
                                        /// </summary>
                                        public long FullConsideration { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls.DeductSec48
                                        /// </summary>
                                        public DeductSec48Json DeductSec48 { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls.BalanceCG
                                        /// </summary>
                                        public long BalanceCG { get; set; }
                        }
                        }

                        /// <summary>
                        /// Same three keys as SaleOfEquityShareUs112AJson but a distinct class.
                        /// Figures for the two kinds of seller must be copied field by field
                        /// between them.
                        /// </summary>
                        public class NRISaleOfEquityShareUs112AJson
                        {
                                        /// <summary>
                                        /// LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssets
                                        /// </summary>
                                        public long CapgainonAssets { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferBE
                                        /// </summary>
                                        public long CapgainonAssetsTransferBE { get; set; }

                                        /// <summary>
                                        /// LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferAE
                                        /// </summary>
                                        public long CapgainonAssetsTransferAE { get; set; }
                        }
                        public partial class SaleofLandBuildJson
                        {

                            /// <summary>
                            /// Gets or sets SaleofLandBuildDtlsJson Data List.
                            /// 」タグ : LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls」.
                            /// </summary>
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                            /// <summary>
                            /// LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprty
                            /// </summary>
                            public long TotalLTCGImmblPrprty { get; set; }

                            /// <summary>
                            /// LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyBE
                            /// </summary>
                            public long TotalLTCGImmblPrprtyBE { get; set; }

                            /// <summary>
                            /// LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyAE
                            /// </summary>
                            public long TotalLTCGImmblPrprtyAE { get; set; }
                                public partial class SaleofLandBuildDtlsJson
                                {
                                    /// <summary>
                                    /// LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.DateofPurchase
                                    /// </summary>
                                    public string DateofPurchase { get; set; }
                                    /// <summary>
                                    /// Uses the same ShouldSerialize pairing for the long-term
                                    /// detail row. This method lives in the first partial part of
                                    /// the class, so it must stay in the same type as
                                    /// DateofPurchase for the serializer to find it.
                                    /// </summary>
                                    public bool ShouldSerializeDateofPurchase()
                                    {
                                        // Null or empty omits the DateofPurchase key; any other
                                        // text, including whitespace, is written unchanged and not
                                        // checked as a date.
                                        if (string.IsNullOrEmpty(DateofPurchase))
                                            return false;
                                        else
                                            return true;
                                    }
                                    /// <summary>
                                    /// LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.DateofSale
                                    /// </summary>
                                    public string DateofSale { get; set; }
                                    /// <summary>
                                    /// Governs DateofSale independently of DateofPurchase, so a
                                    /// long-term row may carry either date, both or neither.
                                    /// </summary>
                                    public bool ShouldSerializeDateofSale()
                                    {
                                        // For example, an unset DateofSale is null, so the method
                                        // returns false and the key is absent from the output;
                                        // after assigning any non-empty text it returns true.
                                        if (string.IsNullOrEmpty(DateofSale))
                                            return false;
                                        else
                                            return true;
                                    }
                                    /// <summary>
                                    /// LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.FullConsideration
                                    /// </summary>
                                    public long FullConsideration { get; set; }

                                    /// <summary>
                                    /// LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.PropertyValuation
                                    /// </summary>
                                    public long PropertyValuation { get; set; }

                                    /// <summary>
                                    /// LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.FullConsideration50C
                                    /// </summary>
                                    public long FullConsideration50C { get; set; }

                                    /// <summary>
                                    /// LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.Reduction48iii」タグ :LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.Reduction48iii」.
                                    /// </summary>
                                    public long Reduction48iii { get; set; }

                                    /// <summary>
                                    /// LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.AquisitCost
                                    /// </summary>
                                    public long AquisitCost { get; set; }

                                    /// <summary>
                                    /// LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.AquisitCostIndex
                                    /// </summary>
                                    public long AquisitCostIndex { get; set; }

                                    /// <summary>
                                    /// LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.CostOfImprovements
                                    /// </summary>
                                    public CostOfImprovementsJson CostOfImprovements { get; set; }

                                    /// <summary>
                                    /// LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.ExpOnTrans
                                    /// </summary>
                                    public long ExpOnTrans { get; set; }

                                }
                        }

                        }
                    // Taken from ITR5_25MainJson (ITR5_25MainJson.6.cs), the nearest year that declares it.
                    public partial class LongTermCapGainJson
                    {
                        public partial class SaleofLandBuildJson
                        {
                            public partial class SaleofLandBuildDtlsJson
                            {
                                /// <summary>
                                /// This third partial part adds the deduction and result members of
                                /// the long-term detail row, compiled into the same type as the
                                /// dates and costs above. TotalDedn is stored, not summed from
                                /// AquisitCost, AquisitCostIndex, the improvement costs or
                                /// ExpOnTrans.
                                /// </summary>
                                public long TotalDedn { get; set; }
                                /// <summary>
                                /// Balance is written as assigned. Setting FullConsideration and
                                /// TotalDedn does not fill it in.
                                /// </summary>
                                public long Balance { get; set; }
                                /// <summary>
                                /// In the long-term row, a null ExemptionOrDednUs54 is dropped from
                                /// the output. The short-term row's property of the same name has
                                /// no attribute and is written as null, so the two schedules differ
                                /// for the same empty state.
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                /// <summary>
                                /// CapgainonAssets is a stored long that defaults to 0. It is not
                                /// derived from Balance or from the exemption.
                                /// </summary>
                                public long CapgainonAssets { get; set; }
                                /// <summary>
                                /// TrnsfImmblPrprty has no attribute. Unlike the exemption just
                                /// above it, a null value is written as null under default
                                /// settings.
                                /// </summary>
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                                /// <summary>
                                /// The CostOfImprovements property declared in the first part
                                /// refers to this class by its simple name. That works only because
                                /// both are members of the same SaleofLandBuildDtlsJson across
                                /// partial declarations.
                                /// </summary>
                                public class CostOfImprovementsJson
                                {
                                    /// <summary>
                                    /// A null detail list is omitted from the JSON, but an empty
                                    /// list is still written as []. Incoming null leaves the list
                                    /// as it was.
                                    /// </summary>
                                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                    /// <summary>
                                    /// TotalImprovecost is not computed from the rows. For example,
                                    /// rows with ImproveCost 40000 and 60000 and the total unset
                                    /// write 0.
                                    /// </summary>
                                    public long TotalImprovecost { get; set; }
                                    /// <summary>
                                    /// TotalindexImprovecost is likewise independent of each row's
                                    /// CostOfImpIndex and is written as assigned.
                                    /// </summary>
                                    public long TotalindexImprovecost { get; set; }
                                    /// <summary>
                                    /// One improvement entry with serial number, cost, date text
                                    /// and indexed cost. Rows are written in list order.
                                    /// </summary>
                                    public class CostOfImprovementsDtlsJson
                                    {
                                        /// <summary>
                                        /// slno is an int that defaults to 0. No uniqueness or
                                        /// ordering is enforced, so duplicate or out-of-sequence
                                        /// numbers are written as given.
                                        /// </summary>
                                        public int slno { get; set; }
                                        /// <summary>
                                        /// ImproveCost is a plain long. The ImproveCost added to
                                        /// the detail row in the third block is a different member
                                        /// and is not tied to these rows.
                                        /// </summary>
                                        public long ImproveCost { get; set; }
                                        /// <summary>
                                        /// Unlike DateofPurchase and DateofSale, ImproveDate has no
                                        /// ShouldSerialize method. A null value is written as null
                                        /// under default settings, and an empty string as an empty
                                        /// string.
                                        /// </summary>
                                        public string ImproveDate { get; set; }
                                        /// <summary>
                                        /// CostOfImpIndex is stored per row and, like the cost, is
                                        /// not rolled up into TotalindexImprovecost by any code
                                        /// here.
                                        /// </summary>
                                        public long CostOfImpIndex { get; set; }
                                    }

                                }
                            }

                        }
                    }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR5_26MainJson
    {
        partial class ITRJson
        {
            partial class ITR5Json
            {
                partial class ScheduleCGJson
                {
                    partial class LongTermCapGainJson
                    {
                        partial class NRIOnSec112and115Json
                        {
                            partial class NRIOnSec112and115DtlsJson
                            {
                                // Taken from ITR5_24MainJson (ITR5_24MainJson.5.cs), the nearest year that declares it.
                                public long FullValueConsdRecvUnqshr { get; set; }
                                // Taken from ITR5_24MainJson (ITR5_24MainJson.5.cs), the nearest year that declares it.
                                public long FairMrktValueUnqshr { get; set; }
                                // Taken from ITR5_24MainJson (ITR5_24MainJson.5.cs), the nearest year that declares it.
                                public long FullValueConsdSec50CA { get; set; }
                                // Taken from ITR5_24MainJson (ITR5_24MainJson.5.cs), the nearest year that declares it.
                                public long FullValueConsdOthUnqshr { get; set; }
                                // Taken from ITR5_24MainJson (ITR5_24MainJson.5.cs), the nearest year that declares it.
                                public long FullConsideration { get; set; }
                                // Taken from ITR5_24MainJson (ITR5_24MainJson.5.cs), the nearest year that declares it.
                                public DeductSec48Json DeductSec48 { get; set; }
                                // Taken from ITR5_24MainJson (ITR5_24MainJson.5.cs), the nearest year that declares it.
                                public long BalanceCG { get; set; }
                            }
                        }
                        partial class SaleofLandBuildJson
                        {
                            partial class SaleofLandBuildDtlsJson
                            {
                                // Taken from ITR5_24MainJson (ITR5_24MainJson.5.cs), the nearest year that declares it.
                                public long ImproveCost { get; set; }
                            }
                        }
                    }
                    partial class DeducClaimInfoJson
                    {
                        // Taken from ITR5_25MainJson (ITR5_25MainJson.6.cs), the nearest year that declares it.
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }
                        // Taken from ITR5_25MainJson (ITR5_25MainJson.6.cs), the nearest year that declares it.
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }
                        // Taken from ITR5_25MainJson (ITR5_25MainJson.6.cs), the nearest year that declares it.
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }
                        // Taken from ITR5_25MainJson (ITR5_25MainJson.6.cs), the nearest year that declares it.
                        [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }
                    }
                }
            }
        }
    }
}

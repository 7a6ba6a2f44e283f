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
					public SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }

				}
                // Taken from ITR5_25MainJson (ITR5_25MainJson.4.cs), the nearest year that declares it.
				public partial class ScheduleESRJson
				{
					public DeductionUs35JSon DeductionUs35 { get; set; }

					public partial class DeductionUs35JSon
					{
						public Section35_1_IJSon Section35_1_i { get; set; }

						public Section35_1_IiJSon Section35_1_ii { get; set; }

						public Section35_1_IiaJSon Section35_1_iia { get; set; }

						public Section35_1_IiiJSon Section35_1_iii { get; set; }

						public Section35_1_IvJSon Section35_1_iv { get; set; }

						public Section35_2AAJSon Section35_2AA { get; set; }

						public Section35_2ABJSon Section35_2AB { get; set; }

						public Section35_CCCJSon Section35_CCC { get; set; }

						public Section35_CCDJSon Section35_CCD { get; set; }

						/// <summary>
						/// TotUs35 is declared as Totus35JSon and each section as Deductus35JSon.
						/// Those types are referenced here but not declared in this class.
						/// </summary>
						public Totus35JSon TotUs35 { get; set; }

						public partial class Section35_1_IJSon
						{
							public Deductus35JSon DeductUs35 { get; set; }

						}

						public partial class Section35_1_IiJSon
						{
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_1_IiaJSon
						{
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_1_IiiJSon
						{
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_1_IvJSon
						{
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_2AAJSon
						{
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_2ABJSon
						{
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_CCCJSon
						{
							public Deductus35JSon DeductUs35 { get; set; }
						}

						public partial class Section35_CCDJSon
						{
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
					/// These CG summary types mirror the depreciation summary types field for field
					/// but are distinct classes. An instance of one cannot be assigned to the
					/// other.
					/// </summary>
					public PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }

					public BuildingsummarycgJSon BuildingSummaryCG { get; set; }

					public long FurnitureSummary { get; set; }

					public long IntangibleAssetSummary { get; set; }

					public long ShipsSummary { get; set; }

					public long TotalDepreciation { get; set; }

				}
                // Taken from ITR5_25MainJson (ITR5_25MainJson.4.cs), the nearest year that declares it.
				public partial class BuildingsummarycgJSon
				{
					public long DeprBlockTot5Percent { get; set; }

					public long DeprBlockTot10Percent { get; set; }

					public long DeprBlockTot40Percent { get; set; }

					public long TotBuildng { get; set; }

				}
                // Taken from ITR5_25MainJson (ITR5_25MainJson.4.cs), the nearest year that declares it.
				public partial class PlantmachinerysummarycgJSon
				{
					public long DeprBlockTot15Percent { get; set; }

					public long DeprBlockTot30Percent { get; set; }

					public long DeprBlockTot40Percent { get; set; }

					public long DeprBlockTot45Percent { get; set; }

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
                                /// Deductus35JSon resolves to the class declared directly under
                                /// ITR5Json, outside ScheduleESRJson.
                                /// </summary>
                                public Deductus35JSon DeductUs35 { get; set; }
                            }
                    }
                }
            }
        }
    }
}

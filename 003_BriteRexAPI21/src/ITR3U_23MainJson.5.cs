/*
 * Declares plain property-bag classes, nested inside ITR3U_23MainJson and ITRJSon, that
 * Newtonsoft.Json maps to and from a JSON document. No member computes, checks or links any value.
 * Depreciation is grouped by asset kind and rate under PlantMachineryJSon and ScheduleDOAJSon, and
 * each rate wraps a DepreciationDetail record of long amounts. The summary classes hold per-rate
 * block totals, ScheduleESRJSon sends ten entries to one shared Deductus35JSon shape, and
 * ScheduleCGFor23JSon nests the short-term and long-term gain sections. Because the serializer
 * only reads and writes properties, the class shape is the JSON shape, so renaming or moving a
 * member changes the keys it binds to.
 */
namespace BriteRex.API21
{
	public partial class ITR3U_23MainJson
	{

        public partial class ITRJSon
        {

            public partial class ScheduleDPMJSon
            {

                /// <summary>
                /// Groups depreciation by rate. Rate15, Rate30 and Rate40 share RateDtlsJSon, but
                /// Rate45 uses its own Rate45DtlsJSon with a shorter detail record, so code that
                /// loops over the four rates cannot treat them as one type.
                /// </summary>
                public class PlantMachineryJSon
                {
                    /// <summary>
                    /// An unset rate entry stays null. With no NullValueHandling attribute here it
                    /// is written as null under default serializer settings, so readers must
                    /// null-check each rate before reaching DepreciationDetail.
                    /// </summary>
                    public ITR3U_23MainJson.ITRJSon.ScheduleDPMJSon.PlantMachineryJSon.RateDtlsJSon Rate15 { get; set; }
                    
                    public ITR3U_23MainJson.ITRJSon.ScheduleDPMJSon.PlantMachineryJSon.RateDtlsJSon Rate30 { get; set; }
                    
                    /// <summary>
                    /// Rate40 reuses RateDtlsJSon, so it carries the full set of addition,
                    /// half-rate and additional depreciation fields, the same as Rate15 and Rate30.
                    /// </summary>
                    public ITR3U_23MainJson.ITRJSon.ScheduleDPMJSon.PlantMachineryJSon.RateDtlsJSon Rate40 { get; set; }
                    
                    /// <summary>
                    /// This property's type differs from the other three rates, so a RateDtlsJSon
                    /// cannot be assigned here. Its detail record lacks the addition, half-rate and
                    /// additional depreciation fields.
                    /// </summary>
                    public ITR3U_23MainJson.ITRJSon.ScheduleDPMJSon.PlantMachineryJSon.Rate45DtlsJSon Rate45 { get; set; }

                    /// <summary>
                    /// A wrapper with one property, which adds a DepreciationDetail level in the
                    /// JSON between the rate key and the amounts.
                    /// </summary>
                    public class RateDtlsJSon
                    {
                        /// <summary>
                        /// The fully qualified name selects
                        /// PlantMachineryJSon.DepreciationDetailDPMJson, the nineteen-field record,
                        /// and not the same-named class nested in Rate45DtlsJSon.
                        /// </summary>
                        public ITR3U_23MainJson.ITRJSon.ScheduleDPMJSon.PlantMachineryJSon.DepreciationDetailDPMJson DepreciationDetail { get; set; }
                    }

                    public class Rate45DtlsJSon
                    {
                        /// <summary>
                        /// The path names the class nested in Rate45DtlsJSon, which shares its
                        /// simple name with the longer record in PlantMachineryJSon. They are
                        /// distinct types, so a value cannot be assigned from one to the other
                        /// without copying field by field.
                        /// </summary>
                        public ITR3U_23MainJson.ITRJSon.ScheduleDPMJSon.PlantMachineryJSon.Rate45DtlsJSon.DepreciationDetailDPMJson DepreciationDetail { get; set; }

                        /// <summary>
                        /// Eleven long fields, a subset of the nineteen-field record that drops the
                        /// addition, half-rate and additional depreciation fields. Any field whose
                        /// key is absent from the JSON stays 0.
                        /// </summary>
                        public class DepreciationDetailDPMJson
                        {
                            /// <summary>
                            /// long is a value type, so after deserialization an absent key and an
                            /// explicit 0 look the same. Callers cannot tell whether this amount
                            /// was supplied.
                            /// </summary>
                            public long WDVFirstDay { get; set; }

                            public long RealizationTotalPeriod { get; set; }

                            public long FullRateDeprAmt { get; set; }
                            
                            public long DepreciationAtFullRate { get; set; }
                            
                            /// <summary>
                            /// TotalDepreciation is stored as given and is not derived from
                            /// DepreciationAtFullRate. Code that changes one amount must update the
                            /// totals itself.
                            /// </summary>
                            public long TotalDepreciation { get; set; }
                            
                            public long DepDisAllowUs38_2 { get; set; }
                            
                            public long NetAggregateDepreciation { get; set; }
                            
                            public long ProportionateAggDepreciation { get; set; }
                            
                            public long ExpdrOnTrforSaleAsset { get; set; }
                            
                            public long CapGainUs50 { get; set; }
                            
                            /// <summary>
                            /// Stored as given. For example, with WDVFirstDay 100000 and
                            /// TotalDepreciation 45000, this field still holds whatever was
                            /// assigned, or 0 if nothing was.
                            /// </summary>
                            public long WDVLastDay { get; set; }
                        }
                    }

                    /// <summary>
                    /// Nineteen long fields, reached by Rate15, Rate30 and Rate40 through
                    /// RateDtlsJSon. It differs from ScheduleDOAJSon.DepreciationDetailDOAJson only
                    /// by the three AddlnDepr fields.
                    /// </summary>
                    public class DepreciationDetailDPMJson
                    {
                        public long WDVFirstDay { get; set; }
                        
                        /// <summary>
                        /// Additions and realizations each come as two separate fields, split by
                        /// the 180-day boundary in their names. Nothing here checks that the pairs
                        /// are consistent with each other or with the rate amounts.
                        /// </summary>
                        public long AdditionsGrThan180Days { get; set; }
                        
                        public long RealizationTotalPeriod { get; set; }
                        
                        public long FullRateDeprAmt { get; set; }
                        
                        public long AdditionsLessThan180Days { get; set; }
                        
                        public long RealizationPeriodLessThan180days { get; set; }
                        
                        public long HalfRateDeprAmt { get; set; }
                        
                        public long DepreciationAtFullRate { get; set; }
                        
                        public long DepreciationAtHalfRate { get; set; }
                        
                        /// <summary>
                        /// This field and the two after it are the only members absent from the DOA
                        /// detail record, so code that copies between the two types must skip them.
                        /// </summary>
                        public long AddlnDeprOnGT180DayAdditions { get; set; }
                        
                        public long AddlnDeprOnLessThan180DayAdditions { get; set; }
                        
                        public long AddlnDeprOnAssetLessThan180Days { get; set; }
                        
                        /// <summary>
                        /// Stored, like every amount here. No property getter sums the full-rate,
                        /// half-rate and additional figures.
                        /// </summary>
                        public long TotalDepreciation { get; set; }
                        
                        public long DepDisAllowUs38_2 { get; set; }
                        
                        public long NetAggregateDepreciation { get; set; }
                        
                        public long ProportionateAggDepreciation { get; set; }
                        
                        public long ExpdrOnTrforSaleAsset { get; set; }
                        
                        public long CapGainUs50 { get; set; }
                        
                        public long WDVLastDay { get; set; }
                    }
                }
            }
            /// <summary>
            /// Holds five asset groups. Every group except Land reaches DepreciationDetailDOAJson
            /// through a rate class, while Land has its own two-field detail.
            /// </summary>
            public class ScheduleDOAJSon
            {
                /// <summary>
                /// Land has no rate level: its DepreciationDetail sits directly under LandJSon, one
                /// level shallower in the JSON than in the other four groups.
                /// </summary>
                public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.LandJSon Land { get; set; }

                public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.BuildingJSon Building { get; set; }

                public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.FurniturefittingsJSon FurnitureFittings { get; set; }

                public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.IntangibleassetsJSon IntangibleAssets { get; set; }

                public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.ShipsJSon Ships { get; set; }

                public class LandJSon
                {
                    public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.LandJSon.DepreciationDetailForLandJSon DepreciationDetail { get; set; }

                    /// <summary>
                    /// Holds only the first-day and last-day values. There is no depreciation
                    /// field, so code that sums TotalDepreciation across the groups has nothing to
                    /// read here.
                    /// </summary>
                    public class DepreciationDetailForLandJSon
                    {
                        public long WDVFirstDay { get; set; }
                        
                        public long WDVLastDay { get; set; }
                    }
                }

                /// <summary>
                /// Three rate entries. Each is its own class, although all three hold only a
                /// DepreciationDetailDOAJson, so Rate5JSon, Rate10JSon and Rate40JSon values are
                /// not interchangeable even though their JSON matches.
                /// </summary>
                public class BuildingJSon
                {
                    public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.BuildingJSon.Rate5JSon Rate5 { get; set; }
                    
                    public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.BuildingJSon.Rate10JSon Rate10 { get; set; }

                    public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.BuildingJSon.Rate40JSon Rate40 { get; set; }

                    public class Rate5JSon
                    {
                        public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }

                    /// <summary>
                    /// This is BuildingJSon.Rate10JSon, a different type from
                    /// FurniturefittingsJSon.Rate10JSon further down; the full paths keep them
                    /// apart.
                    /// </summary>
                    public class Rate10JSon
                    {
                        public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }

                    public class Rate40JSon
                    {
                        public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                }

                /// <summary>
                /// Holds a single rate entry, so its summary further down is one long rather than a
                /// per-rate object.
                /// </summary>
                public class FurniturefittingsJSon
                {
                    public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.FurniturefittingsJSon.Rate10JSon Rate10 { get; set; }

                    /// <summary>
                    /// Shares its simple name and JSON shape with the Rate10JSon nested in
                    /// BuildingJSon, but the two are separate nested types.
                    /// </summary>
                    public class Rate10JSon
                    {
                        public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                }

                /// <summary>
                /// Holds a single rate entry, again wrapping the shared DOA detail record.
                /// </summary>
                public class IntangibleassetsJSon
                {
                    public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.IntangibleassetsJSon.Rate25JSon Rate25 { get; set; }
                    
                    public class Rate25JSon
                    {
                        public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                }

                /// <summary>
                /// Holds a single rate entry, again wrapping the shared DOA detail record.
                /// </summary>
                public class ShipsJSon
                {
                    public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.ShipsJSon.Rate20JSon Rate20 { get; set; }
                    
                    public class Rate20JSon
                    {
                        public ITR3U_23MainJson.ITRJSon.ScheduleDOAJSon.DepreciationDetailDOAJson DepreciationDetail { get; set; }
                    }
                }


                /// <summary>
                /// Sixteen long fields, shared by every building, furniture, intangible-asset and
                /// ship rate entry. As with the DPM records, totals and last-day values are stored
                /// rather than derived, and absent keys read as 0.
                /// </summary>
                public class DepreciationDetailDOAJson
                {
                    public long WDVFirstDay { get; set; }
                    
                    public long AdditionsGrThan180Days { get; set; }
                    
                    public long RealizationTotalPeriod { get; set; }
                    
                    public long FullRateDeprAmt { get; set; }
                    
                    public long AdditionsLessThan180Days { get; set; }
                    
                    public long RealizationPeriodLessThan180days { get; set; }
                    
                    public long HalfRateDeprAmt { get; set; }
                    
                    public long DepreciationAtFullRate { get; set; }
                    
                    public long DepreciationAtHalfRate { get; set; }
                    
                    public long TotalDepreciation { get; set; }
                    
                    public long DepDisAllowUs38_2 { get; set; }
                    
                    public long NetAggregateDepreciation { get; set; }
                    
                    public long ProportionateAggDepreciation { get; set; }
                    
                    public long ExpdrOnTrforSaleAsset { get; set; }
                    
                    public long CapGainUs50 { get; set; }
                    
                    public long WDVLastDay { get; set; }
                }
            }

            /// <summary>
            /// Only wraps SummaryFromDeprSch, adding one object level to the JSON.
            /// </summary>
            public class ScheduleDEPJSon
            {
                public ITR3U_23MainJson.ITRJSon.SummaryfromdeprschJSon SummaryFromDeprSch { get; set; }
            }

            /// <summary>
            /// Plant and building totals are per-rate objects, while furniture, intangible assets
            /// and ships are single long values, matching their one-rate groups in ScheduleDOAJSon.
            /// </summary>
            public class SummaryfromdeprschJSon
            {
                public ITR3U_23MainJson.ITRJSon.PlantmachinerysummaryJSon PlantMachinerySummary { get; set; }

                public ITR3U_23MainJson.ITRJSon.BuildingsummaryJSon BuildingSummary { get; set; }
                
                public long FurnitureSummary { get; set; }

                public long IntangibleAssetSummary { get; set; }
                
                public long ShipsSummary { get; set; }
                
                /// <summary>
                /// Stored as given. For example, plant 300000, building 50000 and furniture 10000
                /// sum to 360000, but this field keeps whatever was assigned.
                /// </summary>
                public long TotalDepreciation { get; set; }
            }

            /// <summary>
            /// Four block totals, one for each PlantMachineryJSon rate (15, 30, 40, 45).
            /// TotPlntMach is a separate stored value and is not summed from them.
            /// </summary>
            public class PlantmachinerysummaryJSon
            {
                public long DeprBlockTot15Percent { get; set; }
                
                public long DeprBlockTot30Percent { get; set; }
                
                public long DeprBlockTot40Percent { get; set; }
                
                public long DeprBlockTot45Percent { get; set; }
                
                public long TotPlntMach { get; set; }
            }

            /// <summary>
            /// Three block totals, one for each BuildingJSon rate (5, 10, 40). TotBuildng is
            /// stored, not computed.
            /// </summary>
            public class BuildingsummaryJSon
            {
                public long DeprBlockTot5Percent { get; set; }
                
                public long DeprBlockTot10Percent { get; set; }
                
                public long DeprBlockTot40Percent { get; set; }
                
                public long TotBuildng { get; set; }
            }

            /// <summary>
            /// Parallel to ScheduleDEPJSon, but its property names carry a CG suffix, so the JSON
            /// keys differ even though the numbers have the same layout.
            /// </summary>
            public class ScheduleDCGJson
            {
                public ITR3U_23MainJson.ITRJSon.SummaryfromdeprschcgJSon SummaryFromDeprSchCG { get; set; }
            }

            /// <summary>
            /// Same members as SummaryfromdeprschJSon, but a separate type. Moving data between the
            /// two schedules means copying each field.
            /// </summary>
            public class SummaryfromdeprschcgJSon
            {
                public ITR3U_23MainJson.ITRJSon.PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }

                public ITR3U_23MainJson.ITRJSon.BuildingsummarycgJSon BuildingSummaryCG { get; set; }
                
                public long FurnitureSummary { get; set; }

                public long IntangibleAssetSummary { get; set; }
                
                public long ShipsSummary { get; set; }
                
                public long TotalDepreciation { get; set; }
            }

            /// <summary>
            /// Field for field the same as PlantmachinerysummaryJSon, yet the two types cannot be
            /// assigned to each other.
            /// </summary>
            public class PlantmachinerysummarycgJSon
            {
                public long DeprBlockTot15Percent { get; set; }
                
                public long DeprBlockTot30Percent { get; set; }
                
                public long DeprBlockTot40Percent { get; set; }
                
                public long DeprBlockTot45Percent { get; set; }
                
                public long TotPlntMach { get; set; }
            }

            /// <summary>
            /// Field for field the same as BuildingsummaryJSon, yet the two types cannot be
            /// assigned to each other.
            /// </summary>
            public class BuildingsummarycgJSon
            {
                public long DeprBlockTot5Percent { get; set; }
                
                public long DeprBlockTot10Percent { get; set; }
                
                public long DeprBlockTot40Percent { get; set; }
                
                public long TotBuildng { get; set; }
            }

            /// <summary>
            /// Holds only DeductionUs35, which in turn holds the ten deduction entries.
            /// </summary>
            public class ScheduleESRJSon
            {
                public ITR3U_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon DeductionUs35 { get; set; }

                /// <summary>
                /// Nine section classes plus Totus35JSon. Each holds one DeductUs35 of the shared
                /// Deductus35JSon type, and the wrapper classes differ only by name, which sets the
                /// JSON key for each entry.
                /// </summary>
                public class DeductionUs35JSon
                {
                    public ITR3U_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_1_IJSon Section35_1_i { get; set; }
                    
                    public ITR3U_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_1_IiJSon Section35_1_ii { get; set; }
                    
                    public ITR3U_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_1_IiaJSon Section35_1_iia { get; set; }
                    
                    public ITR3U_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_1_IiiJSon Section35_1_iii { get; set; }
                    
                    public ITR3U_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_1_IvJSon Section35_1_iv { get; set; }
                    
                    public ITR3U_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_2AAJSon Section35_2AA { get; set; }
                    
                    public ITR3U_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_2ABJSon Section35_2AB { get; set; }
                    
                    public ITR3U_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_CCCJSon Section35_CCC { get; set; }
                    
                    public ITR3U_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Section35_CCDJSon Section35_CCD { get; set; }
                    
                    /// <summary>
                    /// TotUs35 has the same three amounts as the section entries, stored as given
                    /// rather than summed from the nine entries above.
                    /// </summary>
                    public ITR3U_23MainJson.ITRJSon.ScheduleESRJSon.DeductionUs35JSon.Totus35JSon TotUs35 { get; set; }

                    public class Section35_1_IJSon
                    {
                        public ITR3U_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Section35_1_IiJSon
                    {
                        public ITR3U_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Section35_1_IiaJSon
                    {
                        public ITR3U_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Section35_1_IiiJSon
                    {
                        public ITR3U_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Section35_1_IvJSon
                    {
                        public ITR3U_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Section35_2AAJSon
                    {
                        public ITR3U_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Section35_2ABJSon
                    {
                        public ITR3U_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Section35_CCCJSon
                    {
                        public ITR3U_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Section35_CCDJSon
                    {
                        public ITR3U_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }

                    public class Totus35JSon
                    {
                        public ITR3U_23MainJson.ITRJSon.Deductus35JSon DeductUs35 { get; set; }
                    }
                }
            }

            /// <summary>
            /// Three long amounts shared by all ten entries. For example, AmtDebPL 100000 and
            /// AmtUs35Allowable 150000 leave ExcessAmtOverDebPL at whatever was set, 0 by default.
            /// </summary>
            public class Deductus35JSon
            {
                public long AmtDebPL { get; set; }
                
                public long AmtUs35Allowable { get; set; }
                
                public long ExcessAmtOverDebPL { get; set; }
            }

            public partial class ScheduleCGFor23JSon
            {
                /// <summary>
                /// No NullValueHandling attribute, so when unset this is written as null rather
                /// than left out.
                /// </summary>
                public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon ShortTermCapGainFor23 { get; set; }

                public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json LongTermCapGain23 { get; set; }
                
                public long SumOfCGIncm { get; set; }
                
                public long IncmFromVDATrnsf { get; set; }
                
                /// <summary>
                /// Stored total. Nothing here adds SumOfCGIncm and IncmFromVDATrnsf into it.
                /// </summary>
                public long TotScheduleCGFor23 { get; set; }

                /// <summary>
                /// With NullValueHandling.Ignore, a null DeducClaimInfo is left out of the output
                /// entirely instead of being written as null. On reading, a missing key leaves it
                /// null.
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson DeducClaimInfo { get; set; }
                
                /// <summary>
                /// No attribute, so a null value here is written out as null.
                /// </summary>
                public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.CurrYrLossesJson CurrYrLosses { get; set; }
                
                public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                /// <summary>
                /// Mixes section objects, a list, a string flag and stored long totals. Only
                /// SaleofLandBuild, UnutilizedCg and NRICgDTAA are dropped when null; the other
                /// reference members are written as null.
                /// </summary>
                public class ShortTermCapGainFor23JSon
                {
                    /// <summary>
                    /// Left out of the output when null, so a reader of that JSON sees no
                    /// SaleofLandBuild key at all.
                    /// </summary>
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.SaleofLandBuildJson SaleofLandBuild { get; set; }

                    public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }

                    /// <summary>
                    /// A null list is written as null and an empty list as [], so the caller
                    /// chooses which one appears. Code that iterates a deserialized value must
                    /// handle null.
                    /// </summary>
                    public System.Collections.Generic.List<ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.EquityMFonSTTJson> EquityMFonSTT { get; set; }

                    public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }

                    public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.NRISecur115ADJson NRISecur115AD { get; set; }

                    public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }

                    /// <summary>
                    /// A plain string with no allowed values enforced here. Nothing ties it to
                    /// whether UnutilizedCg is set.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }

                    /// <summary>
                    /// Left out of the output when null, whatever the flag above holds.
                    /// </summary>
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ITR3U_23MainJson.ITRJSon.UnutilizedCgJson UnutilizedCg { get; set; }

                    public long AmtDeemedStcg { get; set; }

                    /// <summary>
                    /// Stored separately from AmtDeemedStcg, with no derivation between the two.
                    /// </summary>
                    public long TotalAmtDeemedStcg { get; set; }

                    public long PassThrIncNatureSTCG { get; set; }

                    public long PassThrIncNatureSTCG15Per { get; set; }
                    
                    public long PassThrIncNatureSTCG30Per { get; set; }
                    
                    /// <summary>
                    /// The 15Per, 30Per and AppRate figures are stored alongside
                    /// PassThrIncNatureSTCG, and nothing checks that they add up to it.
                    /// </summary>
                    public long PassThrIncNatureSTCGAppRate { get; set; }
                    
                    /// <summary>
                    /// Left out of the output when null.
                    /// </summary>
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ITR3U_23MainJson.ITRJSon.NRICgDTAAJson NRICgDTAA { get; set; }

                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                    
                    public long TotalAmtTaxUsDTAAStcg { get; set; }
                    
                    /// <summary>
                    /// Stored total, not computed from the sections above.
                    /// </summary>
                    public long TotalSTCG { get; set; }

                    /// <summary>
                    /// Five long amounts. CapgainonAssets is stored, not derived from
                    /// FullConsideration and NetWorthOfDivision.
                    /// </summary>
                    public class SlumpSaleInStcgJson
                    {
                        public long FMV11UAEii { get; set; }
                        
                        public long FMV11UAEiii { get; set; }
                        
                        public long FullConsideration { get; set; }
                        
                        public long NetWorthOfDivision { get; set; }
                        
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Two stored amounts, with no total member in this class.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        
                        public long NRItaxSTTNotPaid { get; set; }
                    }

                    /// <summary>
                    /// Its first eight members match SaleOnOtherAssetsJson in name and order. The
                    /// other class adds DeemedStcgOnAssets and ExemptionOrDednUs54 before
                    /// CapgainonAssets.
                    /// </summary>
                    public class NRISecur115ADJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        
                        public long FairMrktValueUnqshr { get; set; }
                        
                        public long FullValueConsdSec50CA { get; set; }
                        
                        public long FullValueConsdOthUnqshr { get; set; }
                        
                        /// <summary>
                        /// Stored beside the four consideration components and not computed from
                        /// them.
                        /// </summary>
                        public long FullConsideration { get; set; }

                        /// <summary>
                        /// A reference with no Ignore attribute, so null is written as null. Code
                        /// reading deductions through it must null-check.
                        /// </summary>
                        public ITR3U_23MainJson.ITRJSon.DeductSec48Json DeductSec48 { get; set; }
                        
                        /// <summary>
                        /// Stored. It is not FullConsideration minus the deductions unless the
                        /// filling code makes it so.
                        /// </summary>
                        public long BalanceCG { get; set; }
                        
                        public long LossSec94of7Or94of8 { get; set; }
                        
                        public long CapgainonAssets { get; set; }
                    }

                    public class SaleOnOtherAssetsJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        
                        public long FairMrktValueUnqshr { get; set; }
                        
                        public long FullValueConsdSec50CA { get; set; }
                        
                        public long FullValueConsdOthUnqshr { get; set; }
                        
                        public long FullConsideration { get; set; }

                        public ITR3U_23MainJson.ITRJSon.DeductSec48Json DeductSec48 { get; set; }
                        
                        public long BalanceCG { get; set; }
                        
                        public long LossSec94of7Or94of8 { get; set; }
                        
                        /// <summary>
                        /// The only member, besides ExemptionOrDednUs54, that NRISecur115ADJson
                        /// lacks.
                        /// </summary>
                        public long DeemedStcgOnAssets { get; set; }

                        public ITR3U_23MainJson.ITRJSon.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// One element of the EquityMFonSTT list: a details object paired with a string
                    /// section code.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        /// <summary>
                        /// Left out of the output when null, so a list element may serialize with
                        /// only MFSectionCode.
                        /// </summary>
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                        public ITR3U_23MainJson.ITRJSon.EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }

                        /// <summary>
                        /// A free string. Nothing stops two list elements from carrying the same
                        /// code.
                        /// </summary>
                        public string MFSectionCode { get; set; }
                    }

                    /// <summary>
                    /// Wraps a list of per-property records, adding an object level above the
                    /// array.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        /// <summary>
                        /// The list has no Ignore attribute, so when the wrapper itself exists, a
                        /// null list is written as null.
                        /// </summary>
                        public System.Collections.Generic.List<ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.ShortTermCapGainFor23JSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                        public class SaleofLandBuildDtlsJson
                        {
                            /// <summary>
                            /// Dates are kept as strings, so no parsing or format check happens
                            /// during serialization or deserialization.
                            /// </summary>
                            public string DateofPurchase { get; set; }
                            
                            public string DateofSale { get; set; }
                            
                            /// <summary>
                            /// FullConsideration, PropertyValuation and FullConsideration50C are
                            /// three independently stored figures, and nothing here picks one of
                            /// them.
                            /// </summary>
                            public long FullConsideration { get; set; }
                            
                            public long PropertyValuation { get; set; }
                            
                            public long FullConsideration50C { get; set; }
                            
                            public long AquisitCost { get; set; }
                            
                            public long ImproveCost { get; set; }
                            
                            public long ExpOnTrans { get; set; }
                            
                            /// <summary>
                            /// Stored. For example, AquisitCost 500000, ImproveCost 100000 and
                            /// ExpOnTrans 20000 sum to 620000, but this field holds whatever was
                            /// assigned.
                            /// </summary>
                            public long TotalDedn { get; set; }
                            
                            /// <summary>
                            /// Stored balance, not derived from the consideration and TotalDedn.
                            /// </summary>
                            public long Balance { get; set; }
                            
                            public ITR3U_23MainJson.ITRJSon.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                            
                            public long CapgainonAssets { get; set; }
                            
                            /// <summary>
                            /// A reference with no Ignore attribute, so a null value is written as
                            /// null.
                            /// </summary>
                            public ITR3U_23MainJson.ITRJSon.TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }
                }

                public partial class LongTermCapGain23Json
                {
                    /// <summary>
                    /// Left out of the output when null, the same as its short-term counterpart.
                    /// </summary>
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.SaleofLandBuildJson SaleofLandBuild { get; set; }

                    public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }

                    public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }

                    /// <summary>
                    /// A list of proviso entries. null and empty serialize differently (null versus
                    /// []), so readers must handle both.
                    /// </summary>
                    public System.Collections.Generic.List<ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.Proviso112ApplicableJson> Proviso112Applicable { get; set; }

                    public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }

                    public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.NRIProvisoSec48Json NRIProvisoSec48 { get; set; }

                    public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.NRIOnSec112and115Json NRIOnSec112and115 { get; set; }

                    public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }

                    public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }

                    public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.SaleofAssetNAJson SaleofAssetNA { get; set; }

                    /// <summary>
                    /// A plain string flag with no allowed values enforced, and not tied to whether
                    /// UnutilizedCg is present.
                    /// </summary>
                    public string UnutilizedLtcgFlag { get; set; }

                    /// <summary>
                    /// Left out of the output when null.
                    /// </summary>
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ITR3U_23MainJson.ITRJSon.UnutilizedCgJson UnutilizedCg { get; set; }

                    public long AmtDeemedLtcg { get; set; }

                    public long TotalAmtDeemedLtcg { get; set; }

                    public long PassThrIncNatureLTCG { get; set; }

                    public long PassThrIncNatureLTCGUs112A { get; set; }
                    
                    public long PassThrIncNatureLTCG10Per { get; set; }
                    
                    /// <summary>
                    /// The Us112A, 10Per and 20Per figures are stored apart from
                    /// PassThrIncNatureLTCG, with no sum check.
                    /// </summary>
                    public long PassThrIncNatureLTCG20Per { get; set; }
                    
                    /// <summary>
                    /// Left out of the output when null.
                    /// </summary>
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ITR3U_23MainJson.ITRJSon.NRICgDTAAJson NRICgDTAA { get; set; }

                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                    
                    public long TotalAmtTaxUsDTAALtcg { get; set; }
                    
                    /// <summary>
                    /// Stored total, not computed from the long-term sections.
                    /// </summary>
                    public long TotalLTCG { get; set; }

                    /// <summary>
                    /// Differs from SlumpSaleInStcgJson by adding SlumpBalance and
                    /// ExemptionOrDednUs54, so the two slump-sale types cannot be used in place of
                    /// each other.
                    /// </summary>
                    public class SlumpSaleInLtcgJSon
                    {
                        public long FMV11UAEii { get; set; }
                        
                        public long FMV11UAEiii { get; set; }
                        
                        public long FullConsideration { get; set; }
                        
                        public long NetWorthOfDivision { get; set; }
                        
                        public long SlumpBalance { get; set; }

                        public ITR3U_23MainJson.ITRJSon.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Five members, with DeductSec48 as a nullable reference among four stored
                    /// long amounts.
                    /// </summary>
                    public class SaleofBondsDebntrJson
                    {
                        public long FullConsideration { get; set; }

                        public ITR3U_23MainJson.ITRJSon.DeductSec48Json DeductSec48 { get; set; }
                        
                        public long BalanceCG { get; set; }
                        
                        /// <summary>
                        /// A long here, whereas the other sale sections hold an ExemptionOrDednUs54
                        /// object for their exemption data.
                        /// </summary>
                        public long DeductionUs54F { get; set; }
                        
                        public long CapgainonAssets { get; set; }
                    }

                    public partial class Proviso112ApplicableJson
                    {
                        /// <summary>
                        /// A free string per list element. Nothing checks for duplicate codes
                        /// across the Proviso112Applicable list.
                        /// </summary>
                        public string Proviso112SectionCode { get; set; }

                        /// <summary>
                        /// The detail type is nested under this class, so its full path must follow
                        /// any rename or move of Proviso112ApplicableJson.
                        /// </summary>
                        public ITR3U_23MainJson.ITRJSon.ScheduleCGFor23JSon.LongTermCapGain23Json.Proviso112ApplicableJson.Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                    }
                }
            }
        }
	}
}

/*
 * Declares nested JSON types for the capital-gains schedule, split across partial class
 * declarations so ScheduleCGJson and CurrYrLossesJson can take more members elsewhere.
 * CurrYrLossesJson here hosts three row types for the current-year loss set-off grid:
 * InLtcgDTAARateJson, the total set-off row and the row for loss remaining after set-off.
 * AccruOrRecOfCGJson groups eight gain buckets, and each one wraps the shared DateRangeJson from
 * ITR5Json, so one period breakdown type serves every bucket. None of these types hold logic or
 * per-property null-handling attributes.
 */
using System.Xml.Schema;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Specialized;using System.Reflection;


namespace BriteRex.API21
 {
   public  partial class ITR5_24MainJson
    {
        public  partial class ITRJson
        {
            
            public partial class ITR5Json
            {
                public partial class ScheduleCGJson
                {
                    public partial class CurrYrLossesJson
                    {
                        /// <summary>
                        /// Unlike the two rows below it, this row carries CurrYearIncome and
                        /// CurrYrCapGain and has no LtclSetOffDTAARate column. Code copying values
                        /// between these row types therefore cannot treat them as interchangeable.
                        /// </summary>
                        public class InLtcgDTAARateJson
                        {
                            /// <summary>
                            /// Every column is a long with no null handling, so an absent JSON
                            /// property reads back as 0 and every column is written even when it is
                            /// 0.
                            /// </summary>
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long LtclSetOff10Per { get; set; }
                            public long LtclSetOff20Per { get; set; }
                            public long CurrYrCapGain { get; set; }

                        }

                        /// <summary>
                        /// TotLossSetOffJson and LossRemainSetOffJson have identical members but
                        /// are distinct types, so moving data from one to the other needs a
                        /// field-by-field copy.
                        /// </summary>
                        public class TotLossSetOffJson
                        {
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long LtclSetOff10Per { get; set; }
                            public long LtclSetOff20Per { get; set; }
                            public long LtclSetOffDTAARate { get; set; }

                        }

                        public class LossRemainSetOffJson
                        {
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long LtclSetOff10Per { get; set; }
                            public long LtclSetOff20Per { get; set; }
                            public long LtclSetOffDTAARate { get; set; }

                        }

                    }
                    /// <summary>
                    /// Each bucket property is a reference that stays null until assigned. With no
                    /// per-property null rule, whether a null bucket appears in the output depends
                    /// on the serializer settings in use.
                    /// </summary>
                    public class AccruOrRecOfCGJson
                    {
                        public ShortTermUnder15PerJson ShortTermUnder15Per { get; set; }
                        public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }
                        public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }
                        public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }
                        public LongTermUnder10PerJson LongTermUnder10Per { get; set; }
                        public LongTermUnder20PerJson LongTermUnder20Per { get; set; }
                        public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }
                        public VDATrnsfGainsUnder30PerJson VDATrnsfGainsUnder30Per { get; set; }

                        /// <summary>
                        /// The eight wrapper classes are structurally identical, each holding only
                        /// a DateRange. They are still separate types, so a ShortTermUnder15PerJson
                        /// cannot be assigned where a LongTermUnder10PerJson is expected.
                        /// </summary>
                        public class ShortTermUnder15PerJson
                        {
                            /// <summary>
                            /// This fully qualified reference points to the DateRangeJson nested in
                            /// ITR5Json. The same type is reused by every bucket in this class, so
                            /// a change to it affects all eight.
                            /// </summary>
                            public ITR5_24MainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class ShortTermUnder30PerJson
                        {
                            public ITR5_24MainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class ShortTermUnderAppRateJson
                        {
                            public ITR5_24MainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class ShortTermUnderDTAARateJson
                        {
                            public ITR5_24MainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class LongTermUnder10PerJson
                        {
                            public ITR5_24MainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class LongTermUnder20PerJson
                        {
                            public ITR5_24MainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class LongTermUnderDTAARateJson
                        {
                            public ITR5_24MainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                        public class VDATrnsfGainsUnder30PerJson
                        {
                            public ITR5_24MainJson.ITRJson.ITR5Json.DateRangeJson DateRange { get; set; }
                        }
                    }
                }
            }

        }
    }

}

/*
 * Declares property-only data classes with no logic, nested inside partial classes, so callers
 * reach them by full path, such as ITR2U_23MainJson.ITRJson.IncomeNotified89ATypeJson.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;

namespace BriteRex.API21
{
    public partial class ITR2U_23MainJson
    {
        public partial class ITRJson
        {
            #region ITR2
            #region ITR2-Main Schedule ESOP
            public partial class ScheduleESOPJson
            {
                public partial class ScheduleESOP2223_TypeJson
                {
                    public partial class ScheduleESOPEventDtlsJson
                    {
                        public partial class ScheduleESOPEventDtlsTypeJson
                        {
                            /// <summary>
                            /// Int64 holds whole amounts only and stays 0 unless set.
                            /// </summary>
                            public Int64 TaxAttributedAmt { get; set; }
                        }
                    }
                }
                #region ScheduleESOP2324_Type

                /// <summary>
                /// Not partial, so these two properties are all it carries.
                /// </summary>
                public class ScheduleESOP2324_TypeJson
                {
                    /// <summary>
                    /// Kept as a string, so the year's format is never checked here.
                    /// </summary>
                    public string AssessmentYear { get; set; }
                    public Int64 BalanceTaxCF { get; set; }
                }
                #endregion
            }
            #endregion

            #region ITR2 9A
            public class IncomeNotified89ATypeJson
            {
                public string NOT89ACountrycode { get; set; }

                /// <summary>
                /// Whole-number amount that defaults to 0 when no value is assigned.
                /// </summary>
                public Int64 NOT89AAmount { get; set; }
            }
            #endregion




            #endregion
        }
    }
}

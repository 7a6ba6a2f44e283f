#pragma warning disable 1591

namespace BriteRex.API21
{

    public partial class ITR2_25MainJson
    {


        public partial class ITRJson
        {
            public partial class ScheduleESOPJson{
				public partial class ScheduleESOP2324_TypeJson
                {
                    /// <summary>
                    /// Typed through its full nested path because this ScheduleESOPEventDtlsJson is
                    /// a separate type from the same-named one under ScheduleESOP2425_TypeJson, so
                    /// an instance of one cannot be assigned to the other without copying its
                    /// fields.
                    /// </summary>
                    public ITR2_25MainJson.ITRJson.ScheduleESOPJson.ScheduleESOP2324_TypeJson.ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public long TotalTaxAttributedAmt23 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }

                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        /// <summary>
                        /// Has no initializer, so the list is null until set, and callers must
                        /// create it before adding entries.
                        /// </summary>
                        public System.Collections.Generic.List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            /// <summary>
                            /// Held as a string, so no date format is enforced here.
                            /// </summary>
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }
                        }
                    }
                }
                public class ScheduleESOP2425_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    public ITR2_25MainJson.ITRJson.ScheduleESOPJson.ScheduleESOP2425_TypeJson.ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public long TotalTaxAttributedAmt23 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }

                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        public System.Collections.Generic.List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Keeps only AssessmentYear and BalanceTaxCF, with none of the event details or
                /// tax amounts that the two other shapes carry.
                /// </summary>
                public class ScheduleESOP2526_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long BalanceTaxCF { get; set; }
                }
            }
            public class IncomeNotified89ATypeJson
            {
                public string NOT89ACountrycode { get; set; }
                /// <summary>
                /// Stored as a long, like every amount in these types, so it holds whole numbers
                /// only.
                /// </summary>
                public long NOT89AAmount { get; set; }

            }
        }
    }
}
#pragma warning restore 1591

/*
 * Describes Schedule80_IA as a section code, five sub-blocks from DeductUs80_IA_4_i through
 * DeductUs80_IA_4_v, and an overall TotSchedule80_IA. Each sub-block has the same two members: a
 * Sch80LocOrDescCode string and a list of Sch80DeductAmtDtlsJson. Each is still a separate class,
 * so the five are not interchangeable in code even though they serialize alike. No member here has
 * a null-handling attribute, so unset sub-blocks and lists are written according to the
 * serializer's global settings.
 */
using System.Collections.Generic;

namespace BriteRex.API21 
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public class Schedule80_IAJson
                {
                    public string Sch80SectionCode { get; set; }

                    public DeductUs80_IA_4_iJson DeductUs80_IA_4_i { get; set; }

                    public DeductUs80_IA_4_iiJson DeductUs80_IA_4_ii { get; set; }

                    public DeductUs80_IA_4_iiiJson DeductUs80_IA_4_iii { get; set; }

                    public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }

                    public DeductUs80_IA_4_vJson DeductUs80_IA_4_v { get; set; }

                    /// <summary>
                    /// A stored value only: it is not summed from the sub-blocks' lists here, so it
                    /// must be assigned separately and is 0 until then.
                    /// </summary>
                    public long TotSchedule80_IA { get; set; }

                    #region Inner Classes

                    #region DeductUs80_IA_4_iJson
                    /// <summary>
                    /// A member added to this class appears only under DeductUs80_IA_4_i, not in
                    /// the other four sub-blocks.
                    /// </summary>
                    public class DeductUs80_IA_4_iJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        /// <summary>
                        /// Null until assigned, so code that iterates it must check for null first.
                        /// </summary>
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #region DeductUs80_IA_4_iiJson
                    public class DeductUs80_IA_4_iiJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #region DeductUs80_IA_4_iiiJson
                    public class DeductUs80_IA_4_iiiJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #region DeductUs80_IA_4_ivJson
                    public class DeductUs80_IA_4_ivJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #region DeductUs80_IA_4_vJson
                    public class DeductUs80_IA_4_vJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #endregion
                }
            }
        }
    }
}

/*
 * Models Schedule80_IB as a section code, nine sub-blocks and a TotSchedule80_IB total. Every
 * sub-block class has the same two members: a Sch80LocOrDescCode string and a Sch80DeductAmtDtls
 * list that Json.NET leaves out while null. At the schedule level only
 * DeductFruitVegUs80_IB_11A_Und is marked NullValueHandling.Ignore. Under Json.NET defaults, a
 * null there vanishes from output, while the other eight sub-blocks are written as JSON null when
 * unset. Nothing computes TotSchedule80_IB from the lists.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21 
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public class Schedule80_IBJson
                {
                    /// <summary>
                    /// Free text with no checks, and nothing ties it to which sub-blocks are
                    /// filled.
                    /// </summary>
                    public string Sch80SectionCode { get; set; }

                    public DeductJKLocUs80_IB_4_UndJson DeductJKLocUs80_IB_4_Und { get; set; }

                    public DeductMultiplexUs80_IB_7A_UndJson DeductMultiplexUs80_IB_7A_Und { get; set; }

                    public DeductConvCentUs80_IB_7B_UndJson DeductConvCentUs80_IB_7B_Und { get; set; }

                    public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }

                    public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }

                    /// <summary>
                    /// The only sub-block here whose null is omitted.
                    /// DeductFoodGrainUs80_IB_11A_Und below shares the 11A part of its name but not
                    /// this attribute.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }

                    public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }

                    public DeductRurHospUs80_IB_11B_UndJson DeductRurHospUs80_IB_11B_Und { get; set; }

                    /// <summary>
                    /// The property name becomes the JSON key. This one reads Us80IB_11C, without
                    /// the underscore after 80 that its siblings have, and renaming it changes the
                    /// key written.
                    /// </summary>
                    public DeductHospAnyAreaUs80IB_11C_UndJson DeductHospAnyAreaUs80IB_11C_Und { get; set; }

                    /// <summary>
                    /// Not derived from the sub-blocks; it holds whatever value is assigned and is
                    /// 0 by default.
                    /// </summary>
                    public long TotSchedule80_IB { get; set; }

                    #region Inner Classes

                    #region DeductJKLocUs80_IB_4_UndJson
                    public class DeductJKLocUs80_IB_4_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        /// <summary>
                        /// A null list is dropped from output, but an empty list is written as [].
                        /// Clearing with null and clearing with a new list therefore give different
                        /// JSON.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #region DeductMultiplexUs80_IB_7A_UndJson
                    public class DeductMultiplexUs80_IB_7A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #region DeductConvCentUs80_IB_7B_UndJson
                    public class DeductConvCentUs80_IB_7B_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #region DeductMinOilUs80_IB_9_UndJson
                    public class DeductMinOilUs80_IB_9_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #region DeductHousUs80_IB_10_UndJson
                    public class DeductHousUs80_IB_10_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #region DeductFruitVegUs80_IB_11A_UndJson
                    /// <summary>
                    /// With the attribute on its property above, a null
                    /// DeductFruitVegUs80_IB_11A_Und and a null list inside it both leave no key in
                    /// the output.
                    /// </summary>
                    public class DeductFruitVegUs80_IB_11A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #region DeductFoodGrainUs80_IB_11A_UndJson
                    public class DeductFoodGrainUs80_IB_11A_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #region DeductRurHospUs80_IB_11B_UndJson
                    public class DeductRurHospUs80_IB_11B_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #region DeductHospAnyAreaUs80IB_11C_UndJson
                    /// <summary>
                    /// The last of the nine, and structurally the same as the rest; it differs only
                    /// in which Schedule80_IBJson property holds it.
                    /// </summary>
                    public class DeductHospAnyAreaUs80IB_11C_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #endregion
                }
            }
        }
    }
}

/*
 * Models Schedule80_IC as a section code, three state sub-blocks, a DeductInNorthEast group and a
 * TotSchedule80_IC total. DeductInNorthEastJson nests seven more sub-blocks, Assam_Und through
 * Tripura_Und, plus its own TotDeductInNorthEast, so the tree is two levels deep there and one
 * level deep elsewhere. Every sub-block class has a Sch80LocOrDescCode string and a
 * Sch80DeductAmtDtls list that Json.NET leaves out while null. The three state sub-blocks are also
 * left out when null, but DeductInNorthEast and its seven members have no such attribute. No total
 * is computed from the lists.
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
                public class Schedule80_ICJson
                {
                    /// <summary>
                    /// A plain string with no checks; a null here is written according to the
                    /// serializer's settings.
                    /// </summary>
                    public string Sch80SectionCode { get; set; }

                    /// <summary>
                    /// On reading, a JSON null for this key is skipped and leaves the property at
                    /// its current value instead of assigning null. On writing, a null drops the
                    /// key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }

                    /// <summary>
                    /// Has no attribute, so under Json.NET's default NullValueHandling.Include a
                    /// null here is written as "DeductInNorthEast": null. The three members above
                    /// are omitted instead.
                    /// </summary>
                    public DeductInNorthEastJson DeductInNorthEast { get; set; }

                    /// <summary>
                    /// Holds an assigned value only. Neither the sub-blocks nor
                    /// TotDeductInNorthEast feed into it here.
                    /// </summary>
                    public long TotSchedule80_IC { get; set; }

                    #region Inner Classes

                    #region DeductInSikkim_UndJson
                    public class DeductInSikkim_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #region DeductInHimachalP_UndJson
                    public class DeductInHimachalP_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #region DeductInUttaranchal_UndJson
                    public class DeductInUttaranchal_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    #endregion

                    #region DeductInNorthEastJson
                    /// <summary>
                    /// Groups seven sub-blocks under one key, giving paths such as
                    /// DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls in the JSON.
                    /// </summary>
                    public class DeductInNorthEastJson
                    {
                        /// <summary>
                        /// These seven members lack the Ignore attribute, so under default settings
                        /// a null one is written as null. Their inner lists, by contrast, are
                        /// omitted when null.
                        /// </summary>
                        public Assam_UndJson Assam_Und { get; set; }

                        public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }

                        public Manipur_UndJson Manipur_Und { get; set; }

                        public Mizoram_UndJson Mizoram_Und { get; set; }

                        public Meghalaya_UndJson Meghalaya_Und { get; set; }

                        public Nagaland_UndJson Nagaland_Und { get; set; }

                        public Tripura_UndJson Tripura_Und { get; set; }

                        /// <summary>
                        /// Defaults to 0. It is not summed from the seven sub-blocks here and is
                        /// kept separate from TotSchedule80_IC.
                        /// </summary>
                        public long TotDeductInNorthEast { get; set; }

                        #region Inner Classes

                        #region Assam_UndJson
                        /// <summary>
                        /// Each of the seven classes repeats the same two members, so a change made
                        /// to one does not reach the others.
                        /// </summary>
                        public class Assam_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        #endregion

                        #region ArunachalPradesh_UndJson
                        public class ArunachalPradesh_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        #endregion

                        #region Manipur_UndJson
                        public class Manipur_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        #endregion

                        #region Mizoram_UndJson
                        public class Mizoram_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        #endregion

                        #region Meghalaya_UndJson
                        public class Meghalaya_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        #endregion

                        #region Nagaland_UndJson
                        public class Nagaland_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        #endregion

                        #region Tripura_UndJson
                        /// <summary>
                        /// The last of the seven classes. Like the rest, its list is omitted when
                        /// null and written as [] when empty.
                        /// </summary>
                        public class Tripura_UndJson
                        {
                            public string Sch80LocOrDescCode { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                        #endregion

                        #endregion
                    }
                    #endregion

                    #endregion
                }
            }
        }
    }
}

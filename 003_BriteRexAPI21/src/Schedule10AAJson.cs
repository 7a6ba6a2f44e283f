/*
 * Describes one part of the ITR5 JSON as nested auto-properties with no logic. Schedule10AAJson
 * holds DeductSEZ, which holds DedUs10Detail, which holds Undertaking, whose list has one
 * DedFromUndertakingWithAyJson per row. With no attributes here, a serializer that keys on
 * property names, as Json.NET does by default, writes each name exactly as it stands, so renaming
 * a property changes the key.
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
                public class Schedule10AAJson
                {
                    /// <summary>
                    /// Null until assigned. A new Schedule10AAJson has no DeductSEZ, so callers
                    /// walking down to the rows must check each level for null.
                    /// </summary>
                    public DeductSEZJson DeductSEZ { get; set; }

                    #region Inner Classes

                    #region DeductSEZJson
                    public class DeductSEZJson
                    {
                        public DedUs10DetailJson DedUs10Detail { get; set; }

                        #region Inner Classes

                        #region DedUs10DetailJson
                        public class DedUs10DetailJson
                        {
                            public UndertakingJson Undertaking { get; set; }

                            /// <summary>
                            /// Stored apart from the rows' DedUs10Sub values, and nothing in this
                            /// class recomputes it. Whoever fills the rows also has to set this
                            /// value; rows of 300 and 200 leave it at 0 unless it is assigned.
                            /// </summary>
                            public long TotalDedUs10Sub { get; set; }

                            #region Inner Classes

                            #region UndertakingJson
                            public class UndertakingJson
                            {
                                /// <summary>
                                /// Starts null rather than empty, and a missing or null array in
                                /// the input JSON leaves it null.
                                /// </summary>
                                public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }

                                #region Inner Classes

                                #region DedFromUndertakingWithAyJson
                                public class DedFromUndertakingWithAyJson
                                {
                                    /// <summary>
                                    /// Held as a string, so its text is written and read as is,
                                    /// with no numeric parsing.
                                    /// </summary>
                                    public string AssmtYrUnit { get; set; }

                                    public string UndertakingDesc { get; set; }

                                    public long DedUs10Sub { get; set; }
                                }
                                #endregion

                                #endregion
                            }
                            #endregion

                            #endregion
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

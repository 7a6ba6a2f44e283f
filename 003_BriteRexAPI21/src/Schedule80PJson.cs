/*
 * Holds the Schedule80PJson values as flat auto-properties in repeating triples. For each suffix
 * from Sec80P2ai through Sec80P2cii, ten in all, there is a Code string, a long, and an Amt long,
 * followed by a lone Sec80P2dCode string. Strings start null and longs start at 0, and nothing
 * here links a code to its amounts or checks one against another.
 */
namespace BriteRex.API21 
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class Schedule80PJson
                {
                    /// <summary>
                    /// The three members of each triple are independent. Setting Sec80P2aiCode does
                    /// not set Sec80P2ai or Sec80P2aiAmt, so the caller fills all three.
                    /// </summary>
                    public string Sec80P2aiCode { get; set; }
                    public long Sec80P2ai { get; set; }
                    public long Sec80P2aiAmt { get; set; }

                    public string Sec80P2aiiCode { get; set; }
                    public long Sec80P2aii { get; set; }
                    public long Sec80P2aiiAmt { get; set; }

                    public string Sec80P2aiiiCode { get; set; }
                    public long Sec80P2aiii { get; set; }
                    public long Sec80P2aiiiAmt { get; set; }

                    public string Sec80P2aivCode { get; set; }
                    public long Sec80P2aiv { get; set; }
                    public long Sec80P2aivAmt { get; set; }

                    public string Sec80P2avCode { get; set; }
                    public long Sec80P2av { get; set; }
                    public long Sec80P2avAmt { get; set; }

                    public string Sec80P2aviCode { get; set; }
                    public long Sec80P2avi { get; set; }
                    public long Sec80P2aviAmt { get; set; }

                    public string Sec80P2aviiCode { get; set; }
                    public long Sec80P2avii { get; set; }
                    public long Sec80P2aviiAmt { get; set; }

                    public string Sec80P2bCode { get; set; }
                    public long Sec80P2b { get; set; }
                    public long Sec80P2bAmt { get; set; }

                    public string Sec80P2ciCode { get; set; }
                    public long Sec80P2ci { get; set; }
                    public long Sec80P2ciAmt { get; set; }

                    public string Sec80P2ciiCode { get; set; }
                    public long Sec80P2cii { get; set; }
                    public long Sec80P2ciiAmt { get; set; }

                    /// <summary>
                    /// Unlike the groups above, this suffix has only a Code string, with no
                    /// matching long or Amt member.
                    /// </summary>
                    public string Sec80P2dCode { get; set; }
                }
            }
        }
    }
}

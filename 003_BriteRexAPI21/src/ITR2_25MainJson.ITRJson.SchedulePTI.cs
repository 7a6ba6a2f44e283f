/*
 * Models a list of rows for Newtonsoft.Json; each row names a business and nests optional income
 * groups built from three small amount shapes. SchedulePTITypeJson has a current-year loss column.
 * SchedulePTITypeOS23FBBJson has only amount, net and TDS. SchedulePTIIncExmtTypeJson pairs a
 * section code with one more three-column block. Every nested object is dropped when null, so a
 * row lists only the groups the caller fills in.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        public partial class ITRJson
        {
            //SchedulePTI
            public class SchedulePTIJson
            {
                /// <summary>
                /// Null list omitted; an empty list still writes [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }

                public class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// The three strings that identify the row have no filter and are written even
                    /// when null under default settings.
                    /// </summary>
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public string BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// IncFromHP uses the four-column shape, while IncOthSrc, OS_Dividend and
                    /// OS_Others below use the three-column one. Swapping a property's type changes
                    /// which keys appear under it.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                    /// <summary>
                    /// Three properties share one type, so each writes its own block under its own
                    /// key. The underscore in OS_Dividend and OS_Others is kept in the key, because
                    /// the property name is used unchanged.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                    public class SchedulePTITypeJson
                    {
                        public long AmountOfInc { get; set; }
                        /// <summary>
                        /// The extra column in this shape. NetIncomeLoss is stored beside
                        /// AmountOfInc and this loss rather than computed from them.
                        /// </summary>
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }

                    public class CapitalGainsPTIJson
                    {
                        /// <summary>
                        /// Six optional sub-blocks of the same four-column shape, each vanishing
                        /// from the JSON when null. A CapitalGainsPTIJson with every sub-block null
                        /// therefore writes as {}.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson ShortTermCG { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson STCG_Sec111A { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson STCG_Others { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LongTermCG { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LTCG_Sec112A { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LTCG_Others { get; set; }
                    }

                    public class IncClmdPTIJson
                    {
                        /// <summary>
                        /// TotalSec23FBB and Sec23FBB are independent blocks; the total is not
                        /// computed from Sec23FBB.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }
                        /// <summary>
                        /// SecBIncExmptDtl and SecCIncExmptDtl share one type, and each carries its
                        /// own SectionCode.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                    }

                    public class SchedulePTITypeOS23FBBJson
                    {
                        /// <summary>
                        /// These three longs have no filter, so a block that is present always
                        /// shows all three, zeros included.
                        /// </summary>
                        public long AmountOfInc { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }

                    public class SchedulePTIIncExmtTypeJson
                    {
                        /// <summary>
                        /// SectionCode has no filter and is written even when null under default
                        /// settings.
                        /// </summary>
                        public string SectionCode { get; set; }

                        /// <summary>
                        /// The nested amounts for this section; when null they are left out,
                        /// leaving only SectionCode in the block.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                    }
                }
            }
        }
    }
}

/*
 * Declares the JSON shape for business income and for setting off business loss against this
 * year's income, as plain settable properties that Newtonsoft.Json maps by name. No member
 * computes anything. Every total, balance and adjusted figure is a separate long that callers fill
 * in, so keeping them consistent with their parts is the caller's job. Amounts are value types, so
 * they are always written, as 0 when unset. The few object properties marked
 * NullValueHandling.Ignore drop out of the output when null.
 */
namespace BriteRex.API21
{
    public partial class ITR7_23MainJson
    {
        public partial class ITR7Json
        {
            public partial class CorpScheduleBPJson
            {
                /// <summary>
                /// This property has no Ignore attribute, so under default serializer settings a
                /// null value is written as a JSON null rather than left out.
                /// </summary>
                public BusinessIncOthThanSpecJson BusinessIncOthThanSpec { get; set; }
                public partial class BusinessIncOthThanSpecJson
                {
                    public long ProfBfrTaxPL { get; set; }
                    public long NetPLFromSpecBus { get; set; }
                    public long NetProfLossSpecifiedBus { get; set; }
                    public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                    public long PLUs44sChapXIIG { get; set; }
                    public IncCredPLJson IncCredPL { get; set; }
                    public long BalancePLOthThanSpecBus { get; set; }
                    /// <summary>
                    /// With Ignore, a null value leaves the key out of the output entirely; the
                    /// sibling ExpDebToPLOthHeadsInc has no such attribute and is written as null.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ExpDebToPLOthHeadsJson ExpDebToPLOthHeads { get; set; }
                    public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadsInc { get; set; }
                    /// <summary>
                    /// Stored as given. Nothing here sums the expense details into this total, so
                    /// it can disagree with them unless callers keep both in step.
                    /// </summary>
                    public long TotExpDebPL { get; set; }
                    public long AdjustedPLOthThanSpecBus { get; set; }
                    public long DepreciationDebPLCosAct { get; set; }
                    public DepreciationAllowITAct32Json DepreciationAllowITAct32 { get; set; }
                    public long AdjustPLAfterDeprOthSpecInc { get; set; }
                    public long AmtDebPLDisallowUs36 { get; set; }
                    public long AmtDebPLDisallowUs37 { get; set; }
                    public long AmtDebPLDisallowUs40 { get; set; }
                    public long AmtDebPLDisallowUs40A { get; set; }
                    public long AmtDebPLDisallowUs43B { get; set; }
                    public long InterestDisAllowUs23SMEAct { get; set; }
                    public long DeemIncUs41 { get; set; }
                    public long Total33ABto35ABB { get; set; }
                    public long DeemIncUs43CA { get; set; }
                    public long OthItemDisallowUs28To44DA { get; set; }
                    public long AnyOthIncNotInclInExpDisallowPL { get; set; }
                    public long TotAfterAddToPLDeprOthSpecInc { get; set; }
                    public long DeductUs32_1_iii { get; set; }
                    public long Amt32AC { get; set; }
                    public long DebPLUs35ExcessAmt { get; set; }
                    public long AmtDisallUs40NowAllow { get; set; }
                    public long AmtDisallUs43BNowAllow { get; set; }
                }

                public SpecBusinessIncJson SpecBusinessInc { get; set; }
                public IncSpecifiedBusinessJson IncSpecifiedBusiness { get; set; }
                public long IncChrgUnHdProftGain { get; set; }
                public BusSetoffCurrYrJSon BusSetoffCurrYr { get; set; }
                /// <summary>
                /// Holds the set-off of business loss with one sub-block per kind of income. The
                /// two sub-blocks share a field layout but are distinct types, so values cannot be
                /// assigned between them without copying field by field.
                /// </summary>
                public class BusSetoffCurrYrJSon
                {
                    public long LossSetOffOnBusLoss { get; set; }
                    /// <summary>
                    /// Each sub-block is omitted from the JSON when null, so a caller with nothing
                    /// to report under one kind can leave it unset.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public SpeculativeIncJSon SpeculativeInc { get; set; }
                    public class SpeculativeIncJSon
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public SpecifiedIncJSon SpecifiedInc { get; set; }
                    public class SpecifiedIncJSon
                    {
                        public long IncOfCurYrUnderThatHead { get; set; }
                        public long BusLossSetoff { get; set; }
                        public long IncOfCurYrAfterSetOff { get; set; }
                    }
                    /// <summary>
                    /// Like the other totals, these two are plain values; nothing here derives them
                    /// from LossSetOffOnBus or from the sub-blocks.
                    /// </summary>
                    public long TotLossSetOffOnBus { get; set; }
                    public long LossRemainSetOffOnBus { get; set; }
                }
            }
        }
    }
}

/*
 * Adds to the partial BusinessIncOthThanSpecJSon a long run of business income amounts and the
 * sub-objects they point to, and defines classes for speculative and specified business income.
 * Like the other ITRJSon classes, these are data only for Newtonsoft.Json: each long is always
 * written, and a sub-object or list marked NullValueHandling.Ignore is left out while null.
 * Sub-object properties without that attribute follow the serializer's own null setting instead.
 * No total in these classes is computed from its parts; every figure is stored exactly as
 * assigned.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class CorpScheduleBPJSon
            {
                public partial class BusinessIncOthThanSpecJSon
                {
                    public long NetProfLossSpecifiedBus { get; set; }
                    /// <summary>
                    /// The income breakdown by other heads is dropped when null. Its expense
                    /// counterpart, ExpDebToPLOthHeadDtls, has no attribute, so the two sides
                    /// behave differently when unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchBpHeadsIncTypeJson IncRecCredPLOthHeadDtls { get; set; }
                    public long PLUs44sChapXIIGOthrUs115B { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ProfitLossInclRefrdSecJSon ProfitLossInclRefrdSec { get; set; }
                    public long PLUs44sChapXIIGUs115B { get; set; }
                    /// <summary>
                    /// ProfitFrmActCvrd, IncCredPL, ExpDebToPLOthHeadDtls, DepreciationAllowITAct32
                    /// and DeemedProfitBusUs carry no attribute. Under Newtonsoft's default
                    /// settings, a null one is written as the key with a null value rather than
                    /// left out. Adding the attribute would change the output shape.
                    /// </summary>
                    public ProfitFrmActCvrdJSon ProfitFrmActCvrd { get; set; }
                    public long TotalProfitFrmActCvrd { get; set; }
                    public IncCredPLJSon IncCredPL { get; set; }
                    public long BalancePLOthThanSpecBus { get; set; }
                    public SchBpHeadsIncTypeExpenseJson ExpDebToPLOthHeadDtls { get; set; }
                    public long ExpDebToPLExemptInc { get; set; }
                    public long ExpDebToPLExemptIncDisAllwUs14A { get; set; }
                    public long TotExpDebPL { get; set; }
                    public long AdjustedPLOthThanSpecBus { get; set; }
                    public long DepreciationDebPLCosAct { get; set; }
                    public DepreciationAllowITAct32JSon DepreciationAllowITAct32 { get; set; }
                    public long AdjustPLAfterDeprOthSpecInc { get; set; }
                    public long AmtDebPLDisallowUs36 { get; set; }
                    public long AmtDebPLDisallowUs37 { get; set; }
                    public long AmtDebPLDisallowUs40 { get; set; }
                    public long AmtDebPLDisallowUs40A { get; set; }
                    public long AmtDebPLDisallowUs43B { get; set; }
                    public long InterestDisAllowUs23SMEAct { get; set; }
                    public long DeemIncUs41 { get; set; }
                    public long DeemIncUs3380HHD80IA { get; set; }
                    public long DeemIncUs32AC { get; set; }
                    public long DeemIncUs32AD { get; set; }
                    public long DeemIncUs33AB { get; set; }
                    public long DeemIncUs33ABA { get; set; }
                    public long DeemIncUs35ABA { get; set; }
                    public long DeemIncUs35ABB { get; set; }
                    public long DeemIncUs35AC { get; set; }
                    public long DeemIncUs40A3A { get; set; }
                    public long DeemIncUs33AC { get; set; }
                    public long DeemIncUs72A { get; set; }
                    public long DeemIncUs80HHD { get; set; }
                    public long DeemIncUs80IA { get; set; }
                    public long DeemIncUs43CA { get; set; }
                    public long OthItemDisallowUs28To44DA { get; set; }
                    public long AnyOthIncNotInclInExpDisallowPL { get; set; }
                    public long SalaryExpDisallowPL { get; set; }
                    public long BonusExpDisallowPL { get; set; }
                    public long CommissionExpDisallowPL { get; set; }
                    public long InterestExpDisallowPL { get; set; }
                    public long OthersExpDisallowPL { get; set; }
                    public long IncProfDecLossAccICDSAdj { get; set; }
                    /// <summary>
                    /// TotAfterAddToPLDeprOthSpecInc and TotDeductionAmts are ordinary fields.
                    /// Nothing here adds up the amounts listed above or below them, so each total
                    /// must be assigned explicitly, or it is written as 0.
                    /// </summary>
                    public long TotAfterAddToPLDeprOthSpecInc { get; set; }
                    public long DeductUs32_1_iii { get; set; }
                    public long Amt32AC { get; set; }
                    public long DebPLUs35ExcessAmt { get; set; }
                    public long AmtDisallUs40NowAllow { get; set; }
                    public long AmtDisallUs43BNowAllow { get; set; }
                    public long AnyOthAmtAllDeduct { get; set; }
                    public long DecProfIncLossAccICDSAdj { get; set; }
                    public long TotDeductionAmts { get; set; }
                    public long PLAftAdjDedBusOthThanSpec { get; set; }
                    public DeemedProfitBusUsJSon DeemedProfitBusUs { get; set; }
                    public long NetPLAftAdjBusOthThanSpec { get; set; }
                    public long NetPLBusOthThanSpec7A7B7C { get; set; }
                    /// <summary>
                    /// These five rule amounts parallel the five in ProfitFrmActCvrdJSon but are
                    /// separate properties. Filling one set does not fill the other.
                    /// </summary>
                    public long ChrgblIncUndrRule7 { get; set; }
                    public long DeemedChrgblIncUndrRule7A { get; set; }
                    public long DeemedChrgblIncUndrRule7B1 { get; set; }
                    public long DeemedChrgblIncUndrRule7B1A { get; set; }
                    public long DeemedChrgblIncUndrRule8 { get; set; }
                    public long IncomeOtherThanRule { get; set; }
                    public long BalIncDeemedFrmAgri { get; set; }
                }
            }
            /// <summary>
            /// Has eight head amounts. SchBpHeadsIncTypeExpenseJson has the same keys except
            /// Dividend and OtherThanDividend, so the two types cannot be swapped without losing
            /// those keys.
            /// </summary>
            public class SchBpHeadsIncTypeJson
            {
                public long HouseProperty { get; set; }
                public long CapitalGains { get; set; }
                public long OtherSources { get; set; }
                public long Dividend { get; set; }
                public long OtherThanDividend { get; set; }
                public long UnderSec115BBF { get; set; }
                public long UnderSec115BBG { get; set; }
                public long UnderSec115BBH { get; set; }
            }
            /// <summary>
            /// Holds nine section amounts with no total field. DeemedProfitBusUsJSon has a similar
            /// list plus a stored TotDeemedProfitBusUs.
            /// </summary>
            public class ProfitLossInclRefrdSecJSon
            {
                public long ProfitLossUs44AE { get; set; }
                public long ProfitLossUs44B { get; set; }
                public long ProfitLossUs44BB { get; set; }
                public long ProfitLossUs44BBA { get; set; }
                public long ProfitLossUs44BBB { get; set; }
                public long ProfitLossUs44D { get; set; }
                public long ProfitLossUs44DA { get; set; }
                public long ProfitChapterXIIG { get; set; }
                public long FirstSchITActOthr115B { get; set; }
            }
            public class ProfitFrmActCvrdJSon
            {
                public long ProfitFrmActCvrdUndrRule7 { get; set; }
                public long ProfitFrmActCvrdUndrRule7A { get; set; }
                public long ProfitFrmActCvrdUndrRule7B1 { get; set; }
                public long ProfitFrmActCvrdUndrRule7B1A { get; set; }
                public long ProfitFrmActCvrdUndrRule8 { get; set; }
            }
            /// <summary>
            /// FirmShareInc, OthExempInc and TotExempInc are always written. OtherExmptIncDtl is
            /// optional and dropped when null. TotExempInc is stored, not summed from the others.
            /// </summary>
            public class IncCredPLJSon
            {
                public long FirmShareInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long AOPBOISharInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }
                public long OthExempInc { get; set; }
                public long TotExempInc { get; set; }

                public class OtherExmptIncDtlJson
                {
                    public long OperatingDividendAmt { get; set; }
                    /// <summary>
                    /// A null list is omitted, but an empty list is still written as []. Entries
                    /// are kept in list order, and nothing checks for duplicate names or negative
                    /// amounts.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }
                    /// <summary>
                    /// Every new instance, including one the deserializer creates before reading
                    /// input, starts with "Dividend". A JSON value replaces it only when the key is
                    /// present, so input without the key keeps "Dividend", and output includes the
                    /// key even if code never sets it.
                    /// </summary>
                    public string OperatingDividendName { get; set; } = "Dividend";

                    public class OtherExmptIncDtlsJSon
                    {
                        public string OperatingRevenueName { get; set; }
                        public long OperatingRevenueAmt { get; set; }
                    }
                }

            }
            public class SchBpHeadsIncTypeExpenseJson
            {
                public long HouseProperty { get; set; }
                public long CapitalGains { get; set; }
                public long OtherSources { get; set; }
                public long UnderSec115BBF { get; set; }
                public long UnderSec115BBG { get; set; }
                public long UnderSec115BBH { get; set; }
            }
            /// <summary>
            /// Holds two sub-clause amounts and TotDeprAllowITAct, which is stored as given rather
            /// than added from the two.
            /// </summary>
            public class DepreciationAllowITAct32JSon
            {
                public long DepreciationAllowUs32_1_ii { get; set; }
                public long DepreciationAllowUs32_1_i { get; set; }
                public long TotDeprAllowITAct { get; set; }
            }
            /// <summary>
            /// The nine section amounts line up with ProfitLossInclRefrdSecJSon.
            /// TotDeemedProfitBusUs is a separate stored field that the code filling the class must
            /// set.
            /// </summary>
            public class DeemedProfitBusUsJSon
            {
                public long Section44AE { get; set; }
                public long Section44B { get; set; }
                public long Section44BB { get; set; }
                public long Section44BBA { get; set; }
                public long Section44BBB { get; set; }
                public long Section44D { get; set; }
                public long Section44DA { get; set; }
                public long ChapterXIIG { get; set; }
                public long FirstSchTActOther { get; set; }
                public long TotDeemedProfitBusUs { get; set; }
            }
            /// <summary>
            /// Has only long amounts and no sub-objects, so every key is always present in the
            /// output. AdjustedPLFrmSpecuBus is stored, not computed from the other three.
            /// </summary>
            public class SpecBusinessIncJSon
            {
                public long NetPLFrmSpecBus { get; set; }
                public long AdditionUs28to44DA { get; set; }
                public long DeductUs28to44DA { get; set; }
                public long AdjustedPLFrmSpecuBus { get; set; }
            }
            /// <summary>
            /// The specified-business amounts are always written. The list of section 35AD
            /// sub-section details is the only optional part and is left out when null.
            /// </summary>
            public class IncSpecifiedBusinessJSon
            {
                public long NetPLFrmSpecifiedBus { get; set; }
                public long AddSec28to44DA { get; set; }
                public long DedSec28to44DAOTDedSec35AD { get; set; }
                public long ProfitLossSpecifiedBusiness { get; set; }
                public long DedSec35AD1 { get; set; }
                public long ProfitLossSpecifiedBusFinal { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }

                /// <summary>
                /// Each entry wraps one string, so the JSON is an array of objects each holding a
                /// DedUs35ADSubSec5 key, like [{"DedUs35ADSubSec5": ...}], rather than an array of
                /// bare strings.
                /// </summary>
                public class DedUs35ADSubSec5DtlsJson
                {
                    public string DedUs35ADSubSec5 { get; set; }
                }
            }
        }
    }

}

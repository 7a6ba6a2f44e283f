/*
 * Defines data-only classes that Newtonsoft.Json maps to and from a deeply nested JSON document.
 * They hold long-term gain detail rows, per-claim deduction records, a grid of loss set-off
 * amounts between buckets, and single-field date-range wrappers. No member computes anything:
 * every amount is a long that callers assign, and fields named Total... or Tot... are stored
 * values that nothing here sums from the rows, so whatever fills them must keep them consistent.
 * The JSON output is trimmed in two ways. [JsonProperty(NullValueHandling =
 * NullValueHandling.Ignore)] leaves out null lists and objects, and ShouldSerialize methods, found
 * by Json.NET's ShouldSerialize{Property} naming convention, leave out null or empty strings.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5U_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleCGJson
                {
                    public partial class LongTermCapGainJson
                    {
                        /// <summary>
                        /// Groups two optional detail lists with one total. Both lists carry
                        /// NullValueHandling.Ignore, so a null list is left out of the output, and
                        /// a JSON null for it on input leaves the property unassigned. An empty
                        /// list is still written as [].
                        /// </summary>
                        public class NRIOnSec112and115Json
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<NRIOnSec115ADDtlsJson> NRIOnSec115ADDtls { get; set; }

                            /// <summary>
                            /// A non-nullable long, so it is written even when zero under default
                            /// settings and reads as 0 when the key is absent. Nothing in this
                            /// class adds the rows of either list into it.
                            /// </summary>
                            public long TotalNRIOnSec112and115 { get; set; }

                            /// <summary>
                            /// One detail row: a section code string plus two objects of identical
                            /// shape. Neither object property has the Ignore attribute, so under
                            /// default serializer settings a null one is written as an explicit
                            /// JSON null rather than left out.
                            /// </summary>
                            public class NRIOnSec112and115DtlsJson
                            {
                                /// <summary>
                                /// Has no ShouldSerialize method, so unlike the guarded date
                                /// strings further down, an empty value is still written as "" and
                                /// null as null.
                                /// </summary>
                                public string SectionCode { get; set; }
                                public NRIOnSec112and115Dtls_BEJson NRIOnSec112and115Dtls_BE { get; set; }
                                public NRIOnSec112and115Dtls_AEJson NRIOnSec112and115Dtls_AE { get; set; }
                            }

                            /// <summary>
                            /// Has the same members in the same order as
                            /// NRIOnSec112and115Dtls_BEJson and as the amount part of
                            /// NRIOnSec115ADDtlsJson. The three are separate types with no shared
                            /// base, so a field added to one has to be added to the others by hand
                            /// if their JSON shapes are to stay aligned.
                            /// </summary>
                            public class NRIOnSec112and115Dtls_AEJson
                            {
                                public long FullValueConsdRecvUnqshr { get; set; }
                                public long FairMrktValueUnqshr { get; set; }
                                public long FullValueConsdSec50CA { get; set; }
                                public long FullValueConsdOthUnqshr { get; set; }
                                /// <summary>
                                /// FullConsideration and BalanceCG are plain settable values. No
                                /// getter derives them from the amounts above or from DeductSec48,
                                /// so the caller has to supply results that agree.
                                /// </summary>
                                public long FullConsideration { get; set; }
                                public DeductSec48Json DeductSec48 { get; set; }
                                public long BalanceCG { get; set; }
                            }
                            /// <summary>
                            /// Twin of the _AE type. The JSON it produces cannot be told apart by
                            /// shape, only by the key of the property that holds it in the row.
                            /// </summary>
                            public class NRIOnSec112and115Dtls_BEJson
                            {
                                public long FullValueConsdRecvUnqshr { get; set; }
                                public long FairMrktValueUnqshr { get; set; }
                                public long FullValueConsdSec50CA { get; set; }
                                public long FullValueConsdOthUnqshr { get; set; }
                                public long FullConsideration { get; set; }
                                public DeductSec48Json DeductSec48 { get; set; }
                                public long BalanceCG { get; set; }
                            }
                            /// <summary>
                            /// Flat variant: the section code and the amount fields sit on one
                            /// object instead of being split across two nested objects. A row in
                            /// NRIOnSec115ADDtls is therefore one level shallower in the JSON than
                            /// a row in NRIOnSec112and115Dtls.
                            /// </summary>
                            public class NRIOnSec115ADDtlsJson
                            {
                                public string SectionCode { get; set; }
                                public long FullValueConsdRecvUnqshr { get; set; }
                                public long FairMrktValueUnqshr { get; set; }
                                public long FullValueConsdSec50CA { get; set; }
                                public long FullValueConsdOthUnqshr { get; set; }
                                public long FullConsideration { get; set; }
                                public DeductSec48Json DeductSec48 { get; set; }
                                public long BalanceCG { get; set; }
                            }
                        }
                        /// <summary>
                        /// Three independent longs with no attributes. Under default settings all
                        /// three are written, even at zero, and a missing key deserialises to 0.
                        /// CapgainonAssets is not computed from the other two.
                        /// </summary>
                        public class NRISaleOfEquityShareUs112AJson
                        {
                            public long CapgainonAssets { get; set; }
                            public long CapgainonAssetsTransferBE { get; set; }
                            public long CapgainonAssetsTransferAE { get; set; }

                        }
                        /// <summary>
                        /// Holds the sale rows and three totals. SaleofLandBuildDtls lacks the
                        /// NullValueHandling.Ignore that the other lists in this file have, so
                        /// under default settings a null list is written as null instead of being
                        /// omitted.
                        /// </summary>
                        public class SaleofLandBuildJson
                        {
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                            public long TotalLTCGImmblPrprty { get; set; }
                            public long TotalLTCGImmblPrprtyBE { get; set; }
                            public long TotalLTCGImmblPrprtyAE { get; set; }

                            /// <summary>
                            /// One sale row. The two date strings are written only when non-empty,
                            /// the amounts are unconditional longs, and ExemptionOrDednUs54 is the
                            /// only nested object here that is dropped when null.
                            /// </summary>
                            public class SaleofLandBuildDtlsJson
                            {
                                public string DateofPurchase { get; set; }
                                /// <summary>
                                /// Json.NET calls this before writing DateofPurchase and skips the
                                /// key when it returns false. With null or "" it returns false and
                                /// the key is absent. With " " it returns true, because
                                /// IsNullOrEmpty does not treat whitespace as empty, so a
                                /// blank-looking date is still sent. Reading JSON is not affected.
                                /// </summary>
                                public bool ShouldSerializeDateofPurchase()
                                {
                                 if (string.IsNullOrEmpty(DateofPurchase))
                                    return false;
                                 else
                                    return true;
                                }
                                public string DateofSale { get; set; }
                                /// <summary>
                                /// Same rule as the purchase-date guard. The link is by name only:
                                /// renaming DateofSale without renaming this method leaves the
                                /// method unused, and the property is then written even when empty.
                                /// </summary>
                                public bool ShouldSerializeDateofSale()
                                {
                                    if (string.IsNullOrEmpty(DateofSale))
                                        return false;
                                    else
                                        return true;
                                }
                                public long FullConsideration { get; set; }
                                public long PropertyValuation { get; set; }
                                public long FullConsideration50C { get; set; }
                                public long Reduction48iii { get; set; }
                                public long AquisitCost { get; set; }
                                public long AquisitCostIndex { get; set; }

                                /// <summary>
                                /// CostOfImprovements and TrnsfImmblPrprty lack the Ignore
                                /// attribute that ExemptionOrDednUs54 has. Under default settings a
                                /// null value for either is written as an explicit JSON null.
                                /// </summary>
                                public CostOfImprovementsJson CostOfImprovements { get; set; }
                                public long ExpOnTrans { get; set; }
                                /// <summary>
                                /// TotalDedn and Balance are independent settable longs. Neither is
                                /// derived here from the acquisition, improvement or transfer
                                /// amounts, so any arithmetic among these fields is the caller's
                                /// job.
                                /// </summary>
                                public long TotalDedn { get; set; }
                                public long Balance { get; set; }
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                public long CapgainonAssets { get; set; }
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                                /// <summary>
                                /// Holds the improvement rows plus two totals. The list is dropped
                                /// when null, while both totals are emitted as numbers even at
                                /// zero.
                                /// </summary>
                                public class CostOfImprovementsJson
                                {
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }

                                    public long TotalImprovecost { get; set; }
                                    public long TotalindexImprovecost { get; set; }

                                    /// <summary>
                                    /// slno is an int while the amounts are longs. Nothing here
                                    /// assigns or checks it, so row numbering and uniqueness are up
                                    /// to the caller.
                                    /// </summary>
                                    public class CostOfImprovementsDtlsJson
                                    {
                                        public int slno { get; set; }
                                        public long ImproveCost { get; set; }
                                        /// <summary>
                                        /// Unlike the sale dates, this date has no ShouldSerialize
                                        /// guard and is written even when null or empty.
                                        /// </summary>
                                        public string ImproveDate { get; set; }
                                        public long CostOfImpIndex { get; set; }
                                    }
                                }
                            }
                        }
                    }

                    /// <summary>
                    /// Holds eight claim lists, each dropped from the JSON when null, then a total
                    /// and an identifier string. TotDeductClaim is stored as given and is not
                    /// summed from the rows' AmtDeducted values. On input, a JSON null for a list
                    /// leaves that property unassigned rather than setting it to null.
                    /// </summary>
                    public class DeducClaimInfoJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54Json> DeducClaimDtlsUs54 { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54BJson> DeducClaimDtlsUs54B { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54FJson> DeducClaimDtlsUs54F { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs115FJson> DeducClaimDtlsUs115F { get; set; }

                        public long TotDeductClaim { get; set; }
                        public string DeductPAN { get; set; }

                        /// <summary>
                        /// Leaves DeductPAN out when it is null or empty. A value made only of
                        /// spaces is still written.
                        /// </summary>
                        public bool ShouldSerializeDeductPAN()
                        {
                            if (string.IsNullOrEmpty(DeductPAN))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// The date fields are plain strings with no format check and no
                        /// ShouldSerialize guard. Null is written as null, and any text passes
                        /// through unchanged in both directions.
                        /// </summary>
                        public class DeducClaimDtlsUs54Json
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewResHouse { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Adds DepositDate, AccountNo and IFSC, each guarded by its own
                        /// ShouldSerialize method, so a row without deposit details leaves those
                        /// three keys out. The negated test gives the same results as the plain
                        /// test used for the sale dates.
                        /// </summary>
                        public class DeducClaimDtlsUs54BJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewAgriLand { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public string DepositDate { get; set; }

                            /// <summary>
                            /// Returns true only for a non-null, non-empty string. For example,
                            /// DepositDate = null drops the key, while "x" keeps it.
                            /// </summary>
                            public bool ShouldSerializeDepositDate()
                            {
                                if (!string.IsNullOrEmpty(DepositDate))
                                    return true;
                                else
                                    return false;
                            }
                            public string AccountNo { get; set; }

                            public bool ShouldSerializeAccountNo()
                            {
                                if (!string.IsNullOrEmpty(AccountNo))
                                    return true;
                                else
                                    return false;
                            }
                            public string IFSC { get; set; }

                            public bool ShouldSerializeIFSC()
                            {
                                if (!string.IsNullOrEmpty(IFSC))
                                    return true;
                                else
                                    return false;
                            }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Has the same three guarded fields as the 54B row. Here DepositDate comes
                        /// after AmtDeducted, and the first date is DateofAcquisition rather than
                        /// DateofTransfer. Json.NET writes key names exactly as declared, so any
                        /// consumer that looks keys up by name sees these differences.
                        /// </summary>
                        public class DeducClaimDtlsUs54DJson
                        {
                            public string DateofAcquisition { get; set; }
                            public long CostofNewLandBuilding { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }

                            public long AmtDeducted { get; set; }

                            public string DepositDate { get; set; }

                            public bool ShouldSerializeDepositDate()
                            {
                                if (!string.IsNullOrEmpty(DepositDate))
                                    return true;
                                else
                                    return false;
                            }
                            public string AccountNo { get; set; }

                            public bool ShouldSerializeAccountNo()
                            {
                                if (!string.IsNullOrEmpty(AccountNo))
                                    return true;
                                else
                                    return false;
                            }
                            public string IFSC { get; set; }

                            public bool ShouldSerializeIFSC()
                            {
                                if (!string.IsNullOrEmpty(IFSC))
                                    return true;
                                else
                                    return false;
                            }
                        }
                        /// <summary>
                        /// Four unguarded fields. It has the same member names and types as
                        /// DeducClaimDtlsUs115FJson, but the two are distinct types, so a row
                        /// cannot be put into the other list without copying.
                        /// </summary>
                        public class DeducClaimDtlsUs54ECJson
                        {
                            public string DateofTransfer { get; set; }
                            public long AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public long AmtDeducted { get; set; }

                        }
                        /// <summary>
                        /// Same member names and types as DeducClaimDtlsUs54Json, but a separate
                        /// type, so changes to one are not reflected in the other.
                        /// </summary>
                        public class DeducClaimDtlsUs54FJson
                        {

                            public string DateofTransfer { get; set; }
                            public long CostofNewResHouse { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }

                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Has the same guarded deposit fields as the 54B and 54D rows, with
                        /// CostofNewAsset as the cost field.
                        /// </summary>
                        public class DeducClaimDtlsUs54GJson
                        {

                            public string DateofTransfer { get; set; }
                            public long CostofNewAsset { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }

                            public string DepositDate { get; set; }

                            public bool ShouldSerializeDepositDate()
                            {
                                if (!string.IsNullOrEmpty(DepositDate))
                                    return true;
                                else
                                    return false;
                            }
                            public string AccountNo { get; set; }

                            public bool ShouldSerializeAccountNo()
                            {
                                if (!string.IsNullOrEmpty(AccountNo))
                                    return true;
                                else
                                    return false;
                            }
                            public string IFSC { get; set; }

                            public bool ShouldSerializeIFSC()
                            {
                                if (!string.IsNullOrEmpty(IFSC))
                                    return true;
                                else
                                    return false;
                            }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// A member-for-member copy of DeducClaimDtlsUs54GJson. A change to the
                        /// guard rules in one is not picked up by the other.
                        /// </summary>
                        public class DeducClaimDtlsUs54GAJson
                        {

                            public string DateofTransfer { get; set; }
                            public long CostofNewAsset { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }

                            public string DepositDate { get; set; }

                            public bool ShouldSerializeDepositDate()
                            {
                                if (!string.IsNullOrEmpty(DepositDate))
                                    return true;
                                else
                                    return false;
                            }
                            public string AccountNo { get; set; }

                            public bool ShouldSerializeAccountNo()
                            {
                                if (!string.IsNullOrEmpty(AccountNo))
                                    return true;
                                else
                                    return false;
                            }
                            public string IFSC { get; set; }

                            public bool ShouldSerializeIFSC()
                            {
                                if (!string.IsNullOrEmpty(IFSC))
                                    return true;
                                else
                                    return false;
                            }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Mirrors DeducClaimDtlsUs54ECJson field for field. None of its strings
                        /// are guarded, so empty dates are still written.
                        /// </summary>
                        public class DeducClaimDtlsUs115FJson
                        {

                            public string DateofTransfer { get; set; }
                            public long AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public long AmtDeducted { get; set; }

                        }
                    }
                    /// <summary>
                    /// A grid of set-off amounts between buckets. InLossSetOff, TotLossSetOff and
                    /// LossRemainSetOff share one nine-field shape of five Stcl and four Ltcl
                    /// columns. Each In... row carries CurrYearIncome and CurrYrCapGain around its
                    /// set-off columns. No property has the Ignore attribute, so under default
                    /// settings a null row is written as null, and nothing checks that the totals
                    /// match the rows.
                    /// </summary>
                    public class CurrYrLossesJson
                    {
                        public InLossSetOffJson InLossSetOff { get; set; }

                        public InStcg15PerJson InStcg15Per { get; set; }

                        public InStcg20PerJson InStcg20Per { get; set; }

                        public InStcg30PerJson InStcg30Per { get; set; }

                        public InStcgAppRateJson InStcgAppRate { get; set; }

                        public InStcgDTAARateJson InStcgDTAARate { get; set; }

                        public InLtcg10PerJson InLtcg10Per { get; set; }

                        public InLtcg12_5PerJson InLtcg12_5Per { get; set; }

                        public InLtcg20PerJson InLtcg20Per { get; set; }

                        public InLtcgDTAARateJson InLtcgDTAARate { get; set; }


                        public TotLossSetOffJson TotLossSetOff { get; set; }

                        public LossRemainSetOffJson LossRemainSetOff { get; set; }

                        #region Classes

                        /// <summary>
                        /// Watch the casing: short-term keys are spelled Setoff and long-term keys
                        /// SetOff. Json.NET writes names exactly as declared, so making the case
                        /// consistent would change the output keys.
                        /// </summary>
                        public class InLossSetOffJson
                        {
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff20Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }

                            public long LtclSetOff10Per { get; set; }
                            public long LtclSetOff12_5Per { get; set; }
                            public long LtclSetOff20Per { get; set; }
                            public long LtclSetOffDTAARate { get; set; }
                        }

                        /// <summary>
                        /// Each InStcg row lists the four short-term columns other than its own
                        /// bucket and no long-term columns. This 15Per row has 20Per, 30Per,
                        /// AppRate and DTAARate but no StclSetoff15Per. A StclSetoff15Per key in
                        /// incoming JSON for this row is dropped on deserialisation under
                        /// Json.NET's default MissingMemberHandling.Ignore.
                        /// </summary>
                        public class InStcg15PerJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff20Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }

                        /// <summary>
                        /// Follows the same exclusion rule as the 15Per row: StclSetoff20Per is
                        /// absent and the other four short-term columns are present.
                        /// </summary>
                        public class InStcg20PerJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }

                        public class InStcg30PerJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff20Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }

                        public class InStcgAppRateJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff20Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }

                        public class InStcgDTAARateJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff20Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long CurrYrCapGain { get; set; }

                        }

                        /// <summary>
                        /// Each InLtcg row carries all five short-term columns plus the three
                        /// long-term columns other than its own. Here LtclSetOff10Per is absent,
                        /// while 12_5Per, 20Per and DTAARate are present.
                        /// </summary>
                        public class InLtcg10PerJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff20Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }

                            public long LtclSetOff12_5Per { get; set; }
                            public long LtclSetOff20Per { get; set; }
                            public long LtclSetOffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }

                        /// <summary>
                        /// Same pattern: LtclSetOff12_5Per is the only long-term column left out.
                        /// </summary>
                        public class InLtcg12_5PerJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff20Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }

                            public long LtclSetOff10Per { get; set; }
                            public long LtclSetOff20Per { get; set; }
                            public long LtclSetOffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }

                        public class InLtcg20PerJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff20Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }

                            public long LtclSetOff10Per { get; set; }
                            public long LtclSetOff12_5Per { get; set; }
                            public long LtclSetOffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }

                        /// <summary>
                        /// Follows the same rule. StclSetoffDTAARate is present, because no
                        /// long-term row leaves out a short-term column, while LtclSetOffDTAARate
                        /// is absent.
                        /// </summary>
                        public class InLtcgDTAARateJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff20Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }

                            public long LtclSetOff10Per { get; set; }
                            public long LtclSetOff12_5Per { get; set; }
                            public long LtclSetOff20Per { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }

                        /// <summary>
                        /// Has the same nine fields as InLossSetOffJson and LossRemainSetOffJson.
                        /// Values are stored as given: nothing here adds the In... rows into these
                        /// totals or checks that the remaining amounts equal loss minus set-off.
                        /// </summary>
                        public class TotLossSetOffJson
                        {
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff20Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }

                            public long LtclSetOff10Per { get; set; }
                            public long LtclSetOff12_5Per { get; set; }
                            public long LtclSetOff20Per { get; set; }
                            public long LtclSetOffDTAARate { get; set; }
                        }

                        public class LossRemainSetOffJson
                        {
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff20Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }

                            public long LtclSetOff10Per { get; set; }
                            public long LtclSetOff12_5Per { get; set; }
                            public long LtclSetOff20Per { get; set; }
                            public long LtclSetOffDTAARate { get; set; }
                        }

                        #endregion
                    }
                    public partial class AccruOrRecOfCGJson
                    {
                        /// <summary>
                        /// Ten object properties, one per bucket, none with the Ignore attribute.
                        /// Under default settings a bucket left null appears in the output as an
                        /// explicit JSON null.
                        /// </summary>
                        public ShortTermUnder15PerJson ShortTermUnder15Per { get; set; }

                        public ShortTermUnder20PerJson ShortTermUnder20Per { get; set; }

                        public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }

                        public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }

                        public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }

                        public LongTermUnder10PerJson LongTermUnder10Per { get; set; }

                        public LongTermUnder12_5PerJson LongTermUnder12_5Per { get; set; }

                        public LongTermUnder20PerJson LongTermUnder20Per { get; set; }

                        public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }

                        public VDATrnsfGainsUnder30PerJson VDATrnsfGainsUnder30Per { get; set; }

                        /// <summary>
                        /// This class and the three below wrap a single DateRangeJson and nothing
                        /// else, so each one's JSON is an object with one DateRange key. They
                        /// differ only in type name, not in shape.
                        /// </summary>
                        public class ShortTermUnder15PerJson
                        {
                            /// <summary>
                            /// No attribute here either, so an unset range is written as
                            /// "DateRange": null under default settings.
                            /// </summary>
                            public DateRangeJson DateRange { get; set; }

                        }

                        public class ShortTermUnder20PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }

                        public class LongTermUnder12_5PerJson
                        {
                            public DateRangeJson DateRange { get; set; }

                        }

                        public class ShortTermUnder30PerJson
                        {
                            public DateRangeJson DateRange { get; set; }

                        }
                    }
               }
            }
        }
    }
}

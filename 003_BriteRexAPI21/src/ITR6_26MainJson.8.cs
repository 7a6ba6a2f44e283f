/*
 * Defines plain data classes that Newtonsoft.Json maps to and from nested JSON objects. Each
 * property becomes a key with the property's name unless a JsonProperty attribute names it. The
 * only logic is two ShouldSerialize methods: callers build an object tree of Int64 amounts, string
 * dates and codes, nested objects and lists, then hand it to the serializer or read one back. A
 * parent holds child objects or a List of detail rows next to its own total fields, and nothing
 * here derives those totals from the rows. Properties marked NullValueHandling.Ignore leave the
 * output when null, while unmarked ones are written even when unset.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class LongTermCapGainJSon
            {
                /// <summary>
                /// Groups the per-property detail rows with one overall figure.
                /// TotalLTCGImmblPrprty is a separate field set by the caller, not a sum computed
                /// from SaleofLandBuildDtls.
                /// </summary>
                public class SaleofLandBuildJson
                {
                    /// <summary>
                    /// With NullValueHandling.Ignore, a null list leaves the key out of the JSON
                    /// entirely, while an empty list is still written as []. On reading, a JSON
                    /// null here is skipped and the property stays null.
                    /// </summary>
                    [JsonProperty("SaleofLandBuildDtls", NullValueHandling = NullValueHandling.Ignore)]
                    public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                    /// <summary>
                    /// Has no JsonProperty, so the key is the property name itself. Renaming the
                    /// property changes the JSON key, and under default settings 0 is written when
                    /// it is never set.
                    /// </summary>
                    public Int64 TotalLTCGImmblPrprty { get; set; }
                    /// <summary>
                    /// One row per transferred property, holding string dates, Int64 amounts and
                    /// two optional nested objects. Every amount is an independent setter: nothing
                    /// here computes TotalDedn, Balance or CapgainonAssets from the other fields,
                    /// so whoever fills the row must keep them consistent.
                    /// </summary>
                    public class SaleofLandBuildDtlsJson
                    {

                        /// <summary>
                        /// Kept as a string rather than a DateTime, so Newtonsoft.Json writes and
                        /// reads it verbatim with no date parsing or format check.
                        /// </summary>
                        public string DateofPurchase { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json finds this method by the
                        /// ShouldSerialize-plus-property-name pattern and calls it before writing
                        /// DateofPurchase, and returning false omits the key. Both null and "" are
                        /// dropped, so DateofPurchase = "" produces no DateofPurchase key at all.
                        /// Without this method the value would appear as null or an empty string.
                        /// It has no effect when reading JSON.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (string.IsNullOrEmpty(DateofPurchase))
                                return false;
                            return true;

                        }
                        public string DateofSale { get; set; }
                        /// <summary>
                        /// Applies the same rule to DateofSale: null or "" omits the key, and any
                        /// other text is written unchanged. The two dates are checked
                        /// independently, so one can appear without the other.
                        /// </summary>
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(DateofSale))
                                return false;
                            return true;

                        }
                        /// <summary>
                        /// These Int64 amounts carry no JsonProperty or ShouldSerialize. Under
                        /// default settings each one is written even when never set, appearing as
                        /// 0.
                        /// </summary>
                        public Int64 FullConsideration { get; set; }
                        public Int64 PropertyValuation { get; set; }
                        public Int64 FullConsideration50C { get; set; }
                        public Int64 AquisitCost { get; set; }
                        public Int64 ImproveCost { get; set; }
                        public Int64 ExpOnTrans { get; set; }
                        public Int64 TotalDedn { get; set; }
                        public Int64 Balance { get; set; }
                        /// <summary>
                        /// Null leaves out the key, so a row without an exemption block carries no
                        /// ExemptionOrDednUs54 entry at all rather than an explicit null.
                        /// </summary>
                        [JsonProperty("ExemptionOrDednUs54", NullValueHandling = NullValueHandling.Ignore)]
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        /// <summary>
                        /// Is a plain field like the other amounts and is not computed from Balance
                        /// or the exemption block.
                        /// </summary>
                        public Int64 CapgainonAssets { get; set; }
                        /// <summary>
                        /// Follows the same rule: a null TrnsfImmblPrprty produces no key, and a
                        /// JSON null for it on reading leaves the property null.
                        /// </summary>
                        [JsonProperty("TrnsfImmblPrprty", NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }


                        /// <summary>
                        /// Holds improvement-cost details as a list of dated rows plus two totals.
                        /// Nesting the type here only affects its C# name; the JSON shape comes
                        /// from whichever property holds an instance.
                        /// </summary>
                        public class CostOfImprovementsJson
                        {
                            /// <summary>
                            /// When the list is null its key is omitted, but an empty list is still
                            /// written as [].
                            /// </summary>
                            [JsonProperty("CostOfImprovementsDtls", NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                            /// <summary>
                            /// Both totals are plain fields set by the caller; neither is summed
                            /// from CostOfImprovementsDtls here.
                            /// </summary>
                            public Int64 TotalImprovecost { get; set; }
                            public Int64 TotalindexImprovecost { get; set; }
                            public class CostOfImprovementsDtlsJson
                            {
                                /// <summary>
                                /// slno is a plain Int32 with no uniqueness or ordering enforced,
                                /// so duplicate or skipped numbers pass through serialization
                                /// unchanged.
                                /// </summary>
                                public Int32 slno { get; set; }
                                public Int64 ImproveCost { get; set; }
                                /// <summary>
                                /// Is a string date written and read verbatim. Unlike the sale
                                /// dates above it has no ShouldSerialize method, so null is written
                                /// as an explicit null under default settings.
                                /// </summary>
                                public string ImproveDate { get; set; }
                                public Int64 CostOfImpIndex { get; set; }
                            }
                        }
                    }
                }
            }

            /// <summary>
            /// Holds a single total. Its only JSON key is ExemptionGrandTotal, written as 0 when
            /// unset under default settings.
            /// </summary>
            public class Exemptionordednus542JSon
            {
                public Int64 ExemptionGrandTotal { get; set; }
            }

          
            /// <summary>
            /// Adds one level of nesting, so the JSON reads {"SlumpSaleInLtcg": {...}}. With no
            /// null handling attribute, a null SlumpSaleInLtcg is written as an explicit null under
            /// default settings rather than omitted.
            /// </summary>
            public class SlumpSaleInLtcgDtlsJson
            {
                public SlumpSaleInLtcgJson SlumpSaleInLtcg { get; set; }
            }

            /// <summary>
            /// Its amounts are independent fields: SlumpBalance and CapgainonAssets are not derived
            /// here from FullConsideration, NetWorthOfDivision or DeductionUnderSec54.
            /// </summary>
            public class SlumpSaleInLtcgJson
            {
                public Int64 FMV11UAEii { get; set; }
                public Int64 FMV11UAEiii { get; set; }
                public Int64 FullConsideration { get; set; }
                public Int64 NetWorthOfDivision { get; set; }
                public Int64 SlumpBalance { get; set; }
                public Int64 DeductionUnderSec54 { get; set; }
                public Int64 CapgainonAssets { get; set; }
            }
            /// <summary>
            /// Declares the same four Int64 fields as Deductsec485. Their JSON is interchangeable,
            /// but they are distinct C# types, so values must be copied field by field to move
            /// between them.
            /// </summary>
            public class Deductsec483
            {
                public Int64 AquisitCost { get; set; }
                public Int64 ImproveCost { get; set; }
                public Int64 ExpOnTrans { get; set; }
                public Int64 TotalDedn { get; set; }
            }

           

            /// <summary>
            /// Pairs a section code string with an optional details object. The code is written
            /// even when null under default settings, whereas Proviso112Applicabledtls disappears
            /// from the JSON when null.
            /// </summary>
            public class Proviso112ApplicableJson
            {
                public string Proviso112SectionCode { get; set; }
                [JsonProperty("Proviso112Applicabledtls", NullValueHandling = NullValueHandling.Ignore)]
                public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }

                /// <summary>
                /// Details row holding FullConsideration, a nested DeductSec48 object and
                /// BalanceCG. DeductSec48 has no null handling attribute, so a missing object is
                /// written as null under default settings.
                /// </summary>
                public class Proviso112ApplicabledtlsJson
                {
                    public Int64 FullConsideration { get; set; }
                    public DeductSec48JSon DeductSec48 { get; set; }
                    public Int64 BalanceCG { get; set; }
                }
            }

            /// <summary>
            /// Wraps a single amount, producing a one-key JSON object.
            /// </summary>
            public class SaleOfEquityShareUs112AJson
            {
                public Int64 CapgainonAssets { get; set; }
            }

            /// <summary>
            /// Wraps a single amount, so its JSON is an object with the one key BalanceCG.
            /// </summary>
            public class NRIProvisoSec48JSon
            {
                public Int64 BalanceCG { get; set; }
            }

            /// <summary>
            /// Holds a list of per-section rows plus a total, which is not computed from the rows
            /// here.
            /// </summary>
            public class NRIOnSec112and115JSon
            {
                [JsonProperty("NRIOnSec112and115Dtls", NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                /// <summary>
                /// The attribute cannot drop this Int64 on writing, because a value type is never
                /// null, so 0 is still written. On reading, a JSON null for it is skipped instead
                /// of failing, and the property keeps 0.
                /// </summary>
                [JsonProperty("TotalNRIOnSec112and115", NullValueHandling = NullValueHandling.Ignore)]
                public Int64 TotalNRIOnSec112and115 { get; set; }
                /// <summary>
                /// Each row carries one SectionCode and its amounts. Nothing here restricts which
                /// codes are allowed or stops two rows from sharing a code.
                /// </summary>
                public class NRIOnSec112and115DtlsJson
                {
                    public string SectionCode { get; set; }
                    public Int64 FullValueConsdRecvUnqshr { get; set; }
                    public Int64 FairMrktValueUnqshr { get; set; }
                    public Int64 FullValueConsdSec50CA { get; set; }
                    public Int64 FullValueConsdOthUnqshr { get; set; }
                    public Int64 FullConsideration { get; set; }
                    public DeductSec48JSon DeductSec48 { get; set; }
                    public Int64 BalanceCG { get; set; }
                }
            }

            /// <summary>
            /// Declares the same four fields as Deductsec483 under a separate type name.
            /// </summary>
            public class Deductsec485
            {
                public Int64 AquisitCost { get; set; }
                public Int64 ImproveCost { get; set; }
                public Int64 ExpOnTrans { get; set; }
                public Int64 TotalDedn { get; set; }
            }

            /// <summary>
            /// Wraps a single amount, producing a one-key JSON object.
            /// </summary>
            public class NRISaleOfEquityShareUs112AJSon
            {
                public Int64 CapgainonAssets { get; set; }
            }

            /// <summary>
            /// Wraps one SaleofAssetNAJson under the key SaleofAssetNA. With no null handling
            /// attribute, a null inner object is written as null under default settings.
            /// </summary>
            public class SaleofAssetNADtlsJson
            {
                public SaleofAssetNAJson SaleofAssetNA { get; set; }


            }

            /// <summary>
            /// Shares its leading amount fields with NRIOnSec112and115DtlsJson and adds
            /// ExemptionOrDednUs54 and CapgainonAssets. Neither nested object carries a null
            /// handling attribute, so under default settings a null DeductSec48 or
            /// ExemptionOrDednUs54 is written as null.
            /// </summary>
            public class SaleofAssetNAJson
            {
                public Int64 FullValueConsdRecvUnqshr { get; set; }
                public Int64 FairMrktValueUnqshr { get; set; }
                public Int64 FullValueConsdSec50CA { get; set; }
                public Int64 FullValueConsdOthUnqshr { get; set; }
                public Int64 FullConsideration { get; set; }
                public DeductSec48JSon DeductSec48 { get; set; }
                public Int64 BalanceCG { get; set; }
                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                public Int64 CapgainonAssets { get; set; }
            }

            /// <summary>
            /// Detail row with two date strings and three Int64 amounts. Under default settings all
            /// five are written on every serialization, since none has a ShouldSerialize method or
            /// a null handling attribute.
            /// </summary>
            public class Deducclaimdtlsus54d
            {
                public string DateofAcquisition { get; set; }
                public Int64 CostofNewLandBuilding { get; set; }
                public string DateofPurchase { get; set; }
                public Int64 AmtDeposited { get; set; }
                public Int64 AmtDeducted { get; set; }
            }

            /// <summary>
            /// Has the same pattern with AmtInvested: dates stay unparsed strings, and no relation
            /// between AmtInvested and AmtDeducted is enforced.
            /// </summary>
            public class Deducclaimdtlsus54ec
            {
                public string DateofTransfer { get; set; }
                public Int64 AmtInvested { get; set; }
                public string DateofInvestment { get; set; }
                public Int64 AmtDeducted { get; set; }

            }

            /// <summary>
            /// Deducclaimdtlsus54g and Deducclaimdtlsus54ga declare identical fields but remain
            /// separate types.
            /// </summary>
            public class Deducclaimdtlsus54g
            {
                public string DateofTransfer { get; set; }
                public Int64 CostofNewAsset { get; set; }
                public string DateofPurchase { get; set; }
                public Int64 AmtDeposited { get; set; }
                public Int64 AmtDeducted { get; set; }
            }
            /// <summary>
            /// Produces the same JSON shape as Deducclaimdtlsus54g, so its output reads into that
            /// type and back without loss.
            /// </summary>
            public class Deducclaimdtlsus54ga
            {
                public string DateofTransfer { get; set; }
                public Int64 CostofNewAsset { get; set; }
                public string DateofPurchase { get; set; }
                public Int64 AmtDeposited { get; set; }
                public Int64 AmtDeducted { get; set; }

            }


            /// <summary>
            /// Groups nine optional blocks, each dropped from the JSON when null, so a caller can
            /// fill only the rows it has and the rest leave no keys.
            /// </summary>
            public class CurrYrLossesJSon
            {
                [JsonProperty("InLossSetOff", NullValueHandling = NullValueHandling.Ignore)]
                public Inlosssetoff InLossSetOff { get; set; }
                [JsonProperty("InStcg20Per", NullValueHandling = NullValueHandling.Ignore)]
                public Instcg20per InStcg20Per { get; set; }
                [JsonProperty("InStcg30Per", NullValueHandling = NullValueHandling.Ignore)]
                public Instcg30per InStcg30Per { get; set; }
                [JsonProperty("InStcgAppRate", NullValueHandling = NullValueHandling.Ignore)]
                public Instcgapprate InStcgAppRate { get; set; }
                [JsonProperty("InStcgDTAARate", NullValueHandling = NullValueHandling.Ignore)]
                public Instcgdtaarate InStcgDTAARate { get; set; }
                [JsonProperty("InLtcg12_5Per", NullValueHandling = NullValueHandling.Ignore)]
                public Inltcg12_5per InLtcg12_5Per { get; set; }
                [JsonProperty("InLtcgDTAARate", NullValueHandling = NullValueHandling.Ignore)]
                public Inltcgdtaarate InLtcgDTAARate { get; set; }
                [JsonProperty("TotLossSetOff", NullValueHandling = NullValueHandling.Ignore)]
                public Totlosssetoff TotLossSetOff { get; set; }
                [JsonProperty("LossRemainSetOff", NullValueHandling = NullValueHandling.Ignore)]
                public Lossremainsetoff LossRemainSetOff { get; set; }
            }

            /// <summary>
            /// Holds six Int64 columns, one per rate bucket. Totlosssetoff and Lossremainsetoff
            /// repeat exactly these six names, so the three blocks line up column by column in the
            /// JSON.
            /// </summary>
            public class Inlosssetoff
            {
                public Int64 StclSetoff20Per { get; set; }
                public Int64 StclSetoff30Per { get; set; }
                public Int64 StclSetoffAppRate { get; set; }
                public Int64 StclSetoffDTAARate { get; set; }
                public Int64 LtclSetOff12_5Per { get; set; }
                public Int64 LtclSetOffDTAARate { get; set; }
            }

            /// <summary>
            /// Row for the 20Per bucket, with set-off columns for the other three short-term
            /// buckets but none named StclSetoff20Per. Instcg30per, Instcgapprate and
            /// Instcgdtaarate below follow the same pattern, each leaving out its own bucket's
            /// column beside CurrYearIncome and CurrYrCapGain.
            /// </summary>
            public class Instcg20per
            {
                public Int64 CurrYearIncome { get; set; }
                public Int64 StclSetoff30Per { get; set; }
                public Int64 StclSetoffAppRate { get; set; }
                public Int64 StclSetoffDTAARate { get; set; }
                public Int64 CurrYrCapGain { get; set; }
            }

            public class Instcg30per
            {
                public Int64 CurrYearIncome { get; set; }
                public Int64 StclSetoff20Per { get; set; }
                public Int64 StclSetoffAppRate { get; set; }
                public Int64 StclSetoffDTAARate { get; set; }
                public Int64 CurrYrCapGain { get; set; }
            }

            public class Instcgapprate
            {
                public Int64 CurrYearIncome { get; set; }
                public Int64 StclSetoff20Per { get; set; }
                public Int64 StclSetoff30Per { get; set; }
                public Int64 StclSetoffDTAARate { get; set; }
                public Int64 CurrYrCapGain { get; set; }
            }

            public class Instcgdtaarate
            {
                public Int64 CurrYearIncome { get; set; }
                public Int64 StclSetoff20Per { get; set; }
                public Int64 StclSetoff30Per { get; set; }
                public Int64 StclSetoffAppRate { get; set; }
                public Int64 CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Unlike the short-term rows, this row includes all four short-term set-off columns
            /// and only LtclSetOffDTAARate of the long-term ones, leaving out LtclSetOff12_5Per,
            /// the column matching its own bucket.
            /// </summary>
            public class Inltcg12_5per
            {
                public Int64 CurrYearIncome { get; set; }
                public Int64 StclSetoff20Per { get; set; }
                public Int64 StclSetoff30Per { get; set; }
                public Int64 StclSetoffAppRate { get; set; }
                public Int64 StclSetoffDTAARate { get; set; }
                public Int64 LtclSetOffDTAARate { get; set; }
                public Int64 CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Mirrors the row above: it includes LtclSetOff12_5Per but not LtclSetOffDTAARate.
            /// </summary>
            public class Inltcgdtaarate
            {
                public Int64 CurrYearIncome { get; set; }
                public Int64 StclSetoff20Per { get; set; }
                public Int64 StclSetoff30Per { get; set; }
                public Int64 StclSetoffAppRate { get; set; }
                public Int64 StclSetoffDTAARate { get; set; }
                public Int64 LtclSetOff12_5Per { get; set; }
                public Int64 CurrYrCapGain { get; set; }
            }

            /// <summary>
            /// Has the same six columns as Inlosssetoff; the caller fills each column separately,
            /// and nothing here sums them.
            /// </summary>
            public class Totlosssetoff
            {
                public Int64 StclSetoff20Per { get; set; }
                public Int64 StclSetoff30Per { get; set; }
                public Int64 StclSetoffAppRate { get; set; }
                public Int64 StclSetoffDTAARate { get; set; }
                public Int64 LtclSetOff12_5Per { get; set; }
                public Int64 LtclSetOffDTAARate { get; set; }
            }

            /// <summary>
            /// Has the same six columns again; nothing here derives them from the two blocks above.
            /// </summary>
            public class Lossremainsetoff
            {
                public Int64 StclSetoff20Per { get; set; }
                public Int64 StclSetoff30Per { get; set; }
                public Int64 StclSetoffAppRate { get; set; }
                public Int64 StclSetoffDTAARate { get; set; }
                public Int64 LtclSetOff12_5Per { get; set; }
                public Int64 LtclSetOffDTAARate { get; set; }
            }


            /// <summary>
            /// Holds seven optional blocks, each wrapping one DateRange object; null blocks are
            /// omitted from the JSON.
            /// </summary>
            public class AccruOrRecOfCGJSon
            {
                [JsonProperty("ShortTermUnder20Per", NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunder20per ShortTermUnder20Per { get; set; }
                [JsonProperty("ShortTermUnder30Per", NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunder30per ShortTermUnder30Per { get; set; }
                [JsonProperty("ShortTermUnderAppRate", NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunderapprate ShortTermUnderAppRate { get; set; }
                [JsonProperty("ShortTermUnderDTAARate", NullValueHandling = NullValueHandling.Ignore)]
                public Shorttermunderdtaarate ShortTermUnderDTAARate { get; set; }
                [JsonProperty("LongTermUnder12_5Per", NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunder12_5per LongTermUnder12_5Per { get; set; }
                [JsonProperty("LongTermUnderDTAARate", NullValueHandling = NullValueHandling.Ignore)]
                public Longtermunderdtaarate LongTermUnderDTAARate { get; set; }
                [JsonProperty("VDATrnsfGainsUnder30Per", NullValueHandling = NullValueHandling.Ignore)]
                public VDATrnsfGainsUnder30Per VDATrnsfGainsUnder30Per { get; set; }
            }

            /// <summary>
            /// Holds five Int64 buckets, each written under its own key. Daterange1 to Daterange7
            /// declare the identical five properties, so their JSON has the same shape and any of
            /// them can read another's output. Only the C# type differs, and a value must be copied
            /// field by field between them.
            /// </summary>
            public class Daterange
            {
                public Int64 Upto15Of6 { get; set; }
                public Int64 Up16Of6To15Of9 { get; set; }
                public Int64 Up16Of9To15Of12 { get; set; }
                public Int64 Up16Of12To15Of3 { get; set; }
                public Int64 Up16Of3To31Of3 { get; set; }
            }

            /// <summary>
            /// Shorttermunder20per and Longtermunder12_5per both point at Daterange itself, while
            /// the other wrappers each use their own numbered copy.
            /// </summary>
            public class Shorttermunder20per
            {
                [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                public Daterange DateRange { get; set; }
            }

            public class Shorttermunder30per
            {
                [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                public Daterange1 DateRange { get; set; }
            }

            /// <summary>
            /// Uses the same five keys as Daterange.
            /// </summary>
            public class Daterange1
            {
                public Int64 Upto15Of6 { get; set; }
                public Int64 Up16Of6To15Of9 { get; set; }
                public Int64 Up16Of9To15Of12 { get; set; }
                public Int64 Up16Of12To15Of3 { get; set; }
                public Int64 Up16Of3To31Of3 { get; set; }
            }

            public class Shorttermunderapprate
            {
                [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                public Daterange2 DateRange { get; set; }
            }

            public class Daterange2
            {
                public Int64 Upto15Of6 { get; set; }
                public Int64 Up16Of6To15Of9 { get; set; }
                public Int64 Up16Of9To15Of12 { get; set; }
                public Int64 Up16Of12To15Of3 { get; set; }
                public Int64 Up16Of3To31Of3 { get; set; }
            }

            public class Shorttermunderdtaarate
            {
                [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                public Daterange3 DateRange { get; set; }
            }

            public class Daterange3
            {
                public Int64 Upto15Of6 { get; set; }
                public Int64 Up16Of6To15Of9 { get; set; }
                public Int64 Up16Of9To15Of12 { get; set; }
                public Int64 Up16Of12To15Of3 { get; set; }
                public Int64 Up16Of3To31Of3 { get; set; }
            }

            /// <summary>
            /// Uses the same five keys as Daterange.
            /// </summary>
            public class Daterange4
            {
                public Int64 Upto15Of6 { get; set; }
                public Int64 Up16Of6To15Of9 { get; set; }
                public Int64 Up16Of9To15Of12 { get; set; }
                public Int64 Up16Of12To15Of3 { get; set; }
                public Int64 Up16Of3To31Of3 { get; set; }
            }

            /// <summary>
            /// Shares the Daterange type with Shorttermunder20per, so changing Daterange changes
            /// both blocks' JSON.
            /// </summary>
            public class Longtermunder12_5per
            {
                [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                public Daterange DateRange { get; set; }
            }

            /// <summary>
            /// Has the same wrapper shape as the others, pointing at Daterange5.
            /// </summary>
            public class Longtermunder20per
            {
                [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                public Daterange5 DateRange { get; set; }
            }

            public class Daterange5
            {
                public Int64 Upto15Of6 { get; set; }
                public Int64 Up16Of6To15Of9 { get; set; }
                public Int64 Up16Of9To15Of12 { get; set; }
                public Int64 Up16Of12To15Of3 { get; set; }
                public Int64 Up16Of3To31Of3 { get; set; }
            }

            public class Longtermunderdtaarate
            {
                [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                public Daterange6 DateRange { get; set; }
            }

            public class Daterange6
            {
                public Int64 Upto15Of6 { get; set; }
                public Int64 Up16Of6To15Of9 { get; set; }
                public Int64 Up16Of9To15Of12 { get; set; }
                public Int64 Up16Of12To15Of3 { get; set; }
                public Int64 Up16Of3To31Of3 { get; set; }
            }

            /// <summary>
            /// The property in AccruOrRecOfCGJSon has the same name as this class, which C#
            /// permits.
            /// </summary>
            public class VDATrnsfGainsUnder30Per
            {
                [JsonProperty("DateRange", NullValueHandling = NullValueHandling.Ignore)]
                public Daterange7 DateRange { get; set; }
            }

            public class Daterange7
            {
                public Int64 Upto15Of6 { get; set; }
                public Int64 Up16Of6To15Of9 { get; set; }
                public Int64 Up16Of9To15Of12 { get; set; }
                public Int64 Up16Of12To15Of3 { get; set; }
                public Int64 Up16Of3To31Of3 { get; set; }
            }


            /// <summary>
            /// Summary block with a list of per-security rows plus eight Int64 totals ending in
            /// 112A. None of the totals is computed from Schedule112ADtls here; the caller sets
            /// each one.
            /// </summary>
            public class Schedule112AJSon
            {
                /// <summary>
                /// A null list is omitted, while an empty list is written as [].
                /// </summary>
                [JsonProperty("Schedule112ADtls", NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJSon> Schedule112ADtls { get; set; }
                public Int64 SaleValue112A { get; set; }
                public Int64 CostAcqWithoutIndx112A { get; set; }
                public Int64 AcquisitionCost112A { get; set; }
                public Int64 LTCGBeforelowerB1B2112A { get; set; }
                public Int64 FairMktValueCapAst112A { get; set; }
                public Int64 ExpExclCnctTransfer112A { get; set; }
                public Int64 Deductions112A { get; set; }
                public Int64 Balance112A { get; set; }
            }

            /// <summary>
            /// One row per security. NumSharesUnits, the per-unit prices, AcquisitionCost and
            /// ExpExclCnctTransfer are Double and keep fractions, while the totals are Int64. For
            /// example, NumSharesUnits = 10.5 and SalePricePerShareUnit = 100.25 serialize as 10.5
            /// and 100.25, while TotSaleValue holds whatever whole number the caller stores.
            /// </summary>
            public class Schedule112ADtlsJSon
            {
                /// <summary>
                /// These three strings are written as given; nothing checks their format or
                /// presence.
                /// </summary>
                public string ShareOnOrBefore { get; set; }
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
                public Double NumSharesUnits { get; set; }
                public Double SalePricePerShareUnit { get; set; }
                public Int64 TotSaleValue { get; set; }
                public Int64 CostAcqWithoutIndx { get; set; }
                public Double AcquisitionCost { get; set; }
                /// <summary>
                /// Like the other Int64 results in this row, it is a stored value, not computed
                /// from the Double fields.
                /// </summary>
                public Int64 LTCGBeforelower6and11 { get; set; }
                public Double FairMktValuePerShareunit { get; set; }
                public Int64 TotFairMktValueCapAst { get; set; }
                public Double ExpExclCnctTransfer { get; set; }
                public Int64 TotalDeductions { get; set; }
                public Int64 Balance { get; set; }
            }

            /// <summary>
            /// Mirrors Schedule112AJSon field for field, with the 115AD suffix on its totals. The
            /// shapes match, but the types are separate.
            /// </summary>
            public class Schedule115ADJSon
            {
                [JsonProperty("Schedule115ADDtls", NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule115ADDtlsJSon> Schedule115ADDtls { get; set; }
                public Int64 SaleValue115AD { get; set; }
                public Int64 CostAcqWithoutIndx115AD { get; set; }
                public Int64 AcquisitionCost115AD { get; set; }
                public Int64 LTCGBeforelowerB1B2115AD { get; set; }
                public Int64 FairMktValueCapAst115AD { get; set; }
                public Int64 ExpExclCnctTransfer115AD { get; set; }
                public Int64 Deductions115AD { get; set; }
                public Int64 Balance115AD { get; set; }
            }

            /// <summary>
            /// Has the same fields as Schedule112ADtlsJSon, with the same mix of Double and Int64.
            /// </summary>
            public class Schedule115ADDtlsJSon
            {
                public string ShareOnOrBefore { get; set; }
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
                public Double NumSharesUnits { get; set; }
                public Double SalePricePerShareUnit { get; set; }
                public Int64 TotSaleValue { get; set; }
                public Int64 CostAcqWithoutIndx { get; set; }
                public Double AcquisitionCost { get; set; }
                public Int64 LTCGBeforelower6and11 { get; set; }
                public Double FairMktValuePerShareunit { get; set; }
                public Int64 TotFairMktValueCapAst { get; set; }
                public Double ExpExclCnctTransfer { get; set; }
                public Int64 TotalDeductions { get; set; }
                public Int64 Balance { get; set; }
            }



            /// <summary>
            /// Holds a list of transfer rows plus two totals, TotIncCapGain and TotIncBusiness,
            /// which are not summed from the rows here.
            /// </summary>
            public class ScheduleVDAJson
            {
                [JsonProperty("ScheduleVDADtls", NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                public Int64 TotIncCapGain { get; set; }
                public Int64 TotIncBusiness { get; set; }
                public class ScheduleVDADtlsJson
                {
                    /// <summary>
                    /// Both dates are plain strings, serialized verbatim and never compared with
                    /// each other.
                    /// </summary>
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    /// <summary>
                    /// HeadUndIncTaxed is free text. Nothing here limits it to particular values or
                    /// uses it to route IncomeFromVDA into either total.
                    /// </summary>
                    public string HeadUndIncTaxed { get; set; }
                    public Int64 AcquisitionCost { get; set; }
                    public Int64 ConsidReceived { get; set; }
                    public Int64 IncomeFromVDA { get; set; }
                }
            }




            public partial class ScheduleOSJSon
            {
                /// <summary>
                /// Each nested block here is dropped from the JSON when null, while the two Int64
                /// totals between them are written under default settings even when their blocks
                /// are absent.
                /// </summary>
                [JsonProperty("IncOthThanOwnRaceHorse", NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJSon IncOthThanOwnRaceHorse { get; set; }
                /// <summary>
                /// Is set by the caller and not derived from IncOthThanOwnRaceHorse.
                /// </summary>
                public Int64 TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty("IncFromOwnHorse", NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJSon IncFromOwnHorse { get; set; }
                public Int64 IncChargeableFrmOthSrc { get; set; }
                [JsonProperty("IncFrmLottery", NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                [JsonProperty("IncFrmOnGames", NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmOnGamesJson IncFrmOnGames { get; set; }
                [JsonProperty("DividendIncUs115BBDA", NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
            }

        }


    }
}

/*
 * Defines the data-transfer classes that Newtonsoft.Json turns into and reads back from the
 * capital-gains part of a nested JSON document, with short-term, long-term, deduction-claim and
 * current-year-loss sections nested inside one another. The classes hold values only and compute
 * nothing, so any totals must be filled in by the caller before serializing. Three mechanisms
 * decide which keys appear in the output: properties marked with NullValueHandling.Ignore are
 * dropped when null, ShouldSerialize methods drop empty or null strings, and every long property
 * is always written, with zero as its default. Two separate SaleofLandBuildJson types exist, one
 * under short-term and one under long-term gains, and they do not share members.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                #region Schedule CG
                public partial class ScheduleCGJson
                {
                    public partial class ShortTermCapGainJSon
                    {
                        public partial class SlumpSaleInStcgJson
                        {
                        }
                        /// <summary>
                        /// Two long values with no attributes, so both keys are always written and
                        /// read as 0 when the key is missing from incoming JSON.
                        /// </summary>
                        public class NRITransacSec48DtlJson
                        {
                            public long NRItaxSTTPaid { get; set; }
                            public long NRItaxSTTNotPaid { get; set; }
                        }
                        /// <summary>
                        /// Every long here is a value type, so a figure that was never set is
                        /// written as 0 rather than left out; callers cannot tell "absent" from
                        /// "zero" after a round trip.
                        /// </summary>
                        public class NRISecur115ADJson
                        {
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }

                            /// <summary>
                            /// This reference has no NullValueHandling attribute, so when it is
                            /// null the serializer's own settings decide whether the key is written
                            /// as null or omitted.
                            /// </summary>
                            public DeductSec48Json DeductSec48 { get; set; }

                            public long BalanceCG { get; set; }
                            public long LossSec94of7Or94of8 { get; set; }
                            public long CapgainonAssets { get; set; }
                        }
                        /// <summary>
                        /// Has the same layout as NRISecur115ADJson plus DeemedSTCGDeprAsset and an
                        /// ExemptionOrDednUs54 block. The two types are unrelated, so a change to
                        /// one is not carried over to the other.
                        /// </summary>
                        public class SaleOnOtherAssetsJson
                        {
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }

                            public DeductSec48Json DeductSec48 { get; set; }

                            public long BalanceCG { get; set; }
                            public long LossSec94of7Or94of8 { get; set; }
                            public long DeemedSTCGDeprAsset { get; set; }

                            /// <summary>
                            /// No attribute, so a null exemption block follows the serializer's
                            /// default null handling, unlike the long-term land record where the
                            /// same property is marked to be skipped.
                            /// </summary>
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                            public long CapgainonAssets { get; set; }
                        }
                        /// <summary>
                        /// Pairs an optional detail object with a section code string.
                        /// </summary>
                        public class EquityMFonSTTJson
                        {
                            /// <summary>
                            /// A null value drops the EquityMFonSTTDtls key entirely. The string
                            /// below has no such marking, so a null MFSectionCode follows the
                            /// serializer's default null handling.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                            public string MFSectionCode { get; set; }
                        }
                        /// <summary>
                        /// This is the short-term version of the land and building record. Unlike
                        /// the long-term type of the same name it has no AquisitCostIndex and no
                        /// CostOfImprovements list, and its exemption block is not marked to be
                        /// skipped when null.
                        /// </summary>
                        public class SaleofLandBuildJson
                        {
                            /// <summary>
                            /// A null list follows default null handling, while an empty list is
                            /// written as [], so the caller's choice between the two changes the
                            /// output.
                            /// </summary>
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                            public class SaleofLandBuildDtlsJson
                            {
                                public string DateofPurchase { get; set; }

                                /// <summary>
                                /// Newtonsoft calls this method by naming convention before writing
                                /// DateofPurchase. For null or "" it returns false and the key is
                                /// left out. A string of spaces such as " " is not empty, so it is
                                /// still written. Deserialization does not call it, so a missing
                                /// key just leaves the property null.
                                /// </summary>
                                public bool ShouldSerializeDateofPurchase() { if (string.IsNullOrEmpty(DateofPurchase)) return false; else return true; }
                                public string DateofSale { get; set; }

                                /// <summary>
                                /// Works the same way for DateofSale: null or "" omits the key, and
                                /// any other text, whitespace included, is written.
                                /// </summary>
                                public bool ShouldSerializeDateofSale() { if (string.IsNullOrEmpty(DateofSale)) return false; else return true; }

                                /// <summary>
                                /// These longs are written as supplied and always appear.
                                /// TotalDedn, Balance and CapgainonAssets are stored values, not
                                /// derived from the fields above, so the caller must keep them
                                /// consistent.
                                /// </summary>
                                public long FullConsideration { get; set; }
                                public long PropertyValuation { get; set; }
                                public long FullConsideration50C { get; set; }
                                public long Reduction48iii { get; set; }
                                public long AquisitCost { get; set; }
                                public long ImproveCost { get; set; }
                                public long ExpOnTrans { get; set; }
                                public long TotalDedn { get; set; }
                                public long Balance { get; set; }
                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                public long CapgainonAssets { get; set; }

                                /// <summary>
                                /// Has no null-handling attribute, so a null transfer block follows
                                /// the serializer's defaults.
                                /// </summary>
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                            }
                        }
                    }
                    /// <summary>
                    /// Only SaleofLandBuild, UnutilizedCg and NRICgDTAA are dropped when null. The
                    /// other object properties follow default null handling, and every long is
                    /// always written.
                    /// </summary>
                    public class LongTermCapGainJson
                    {
                        /// <summary>
                        /// Inside LongTermCapGainJson the type name SaleofLandBuildJson resolves to
                        /// the nested long-term class below, not the short-term class of the same
                        /// name. Moving either class would silently change which shape this
                        /// property has.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SaleofLandBuildJson SaleofLandBuild { get; set; }
                        public SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }
                        public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                        public Proviso112ApplicableJson Proviso112Applicable { get; set; }
                        public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                        public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                        public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }

                        public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                        public SaleofAssetNAJson SaleofAssetNA { get; set; }
                        /// <summary>
                        /// A plain string with no ShouldSerialize method, so an empty string is
                        /// written as "" and a null follows default null handling.
                        /// </summary>
                        public string UnutilizedLtcgFlag { get; set; }

                        /// <summary>
                        /// Dropped from the output when null, so the key appears only when the
                        /// caller assigns an object.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public UnutilizedCgJson UnutilizedCg { get; set; }
                        /// <summary>
                        /// Nothing here computes TotalAmtDeemedLtcg from AmtDeemedLtcg and
                        /// AmtDeemedLtcg45iv. For example, values of 100 and 50 produce a total of
                        /// 150 only if the caller sets it to 150.
                        /// </summary>
                        public long AmtDeemedLtcg { get; set; }
                        public long AmtDeemedLtcg45iv { get; set; }
                        public long TotalAmtDeemedLtcg { get; set; }
                        public long PassThrIncNatureLTCG { get; set; }
                        public long PassThrIncNatureLTCGUs112A { get; set; }
                        public long PassThrIncNatureLTCG10Per { get; set; }
                        public long PassThrIncNatureLTCG20Per { get; set; }

                        /// <summary>
                        /// Dropped when null, the same way as UnutilizedCg.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRICgDTAAJson NRICgDTAA { get; set; }
                        public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                        public long TotalAmtTaxUsDTAALtcg { get; set; }
                        /// <summary>
                        /// Stored as given. It is not summed from the sections above, so any change
                        /// to those sections needs a matching update here by the caller.
                        /// </summary>
                        public long TotalLTCG { get; set; }


                        /// <summary>
                        /// A flat set of long values with no nested objects, so every key is always
                        /// present and defaults to 0.
                        /// </summary>
                        public class SlumpSaleInLtcgJSon
                        {
                            public long FMV11UAEii { get; set; }
                            public long FMV11UAEiii { get; set; }
                            public long FullConsideration { get; set; }
                            public long NetWorthOfDivision { get; set; }
                            public long SlumpBalance { get; set; }
                            public long DeductionUnderSec54 { get; set; }
                            public long CapgainonAssets { get; set; }
                        }
                        /// <summary>
                        /// The DeductSec48 reference follows default null handling, while the two
                        /// longs are always written.
                        /// </summary>
                        public class SaleofBondsDebntrJson
                        {
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }

                            public long BalanceCG { get; set; }
                        }
                        /// <summary>
                        /// Holds a section code string and an optional detail block that is dropped
                        /// when null.
                        /// </summary>
                        public class Proviso112ApplicableJson
                        {
                            public string Proviso112SectionCode { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                            /// <summary>
                            /// Has the same three-member shape as SaleofBondsDebntrJson but is a
                            /// separate type.
                            /// </summary>
                            public class Proviso112ApplicabledtlsJson
                            {
                                public long FullConsideration { get; set; }
                                public DeductSec48Json DeductSec48 { get; set; }

                                public long BalanceCG { get; set; }
                            }
                        }
                        /// <summary>
                        /// Wraps a single long, so the object is written as one key holding 0 when
                        /// unset. When the wrapper itself is null, it follows default null
                        /// handling.
                        /// </summary>
                        public class SaleOfEquityShareUs112AJson
                        {
                            public long CapgainonAssets { get; set; }
                        }
                        /// <summary>
                        /// Wraps a single long in the same way as SaleOfEquityShareUs112AJson.
                        /// </summary>
                        public class NRIProvisoSec48Json
                        {
                            public long BalanceCG { get; set; }
                        }
                        /// <summary>
                        /// Holds a list of records, each carrying its own SectionCode, so several
                        /// codes can sit side by side in one array.
                        /// </summary>
                        public class NRIOnSec112and115Json
                        {
                            public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                            /// <summary>
                            /// SectionCode has no ShouldSerialize method, so an empty code is
                            /// written as "" rather than omitted.
                            /// </summary>
                            public class NRIOnSec112and115DtlsJson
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
                        public class NRISaleOfEquityShareUs112AJson
                        {
                            public long CapgainonAssets { get; set; }
                        }
                        /// <summary>
                        /// Has the same layout as SaleOnOtherAssetsJson without LossSec94of7Or94of8
                        /// and DeemedSTCGDeprAsset. It is still a distinct type.
                        /// </summary>
                        public class SaleofAssetNAJson
                        {
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }

                            public DeductSec48Json DeductSec48 { get; set; }

                            public long BalanceCG { get; set; }

                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                            public long CapgainonAssets { get; set; }
                        }
                        /// <summary>
                        /// This is the long-term record. It adds AquisitCostIndex and a nested
                        /// improvements list compared with the short-term type of the same name,
                        /// and it skips a null exemption block.
                        /// </summary>
                        public class SaleofLandBuildJson
                        {
                            public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                            public class SaleofLandBuildDtlsJson
                            {
                                public string DateofPurchase { get; set; }

                                /// <summary>
                                /// Omits DateofPurchase when it is null or "", exactly as the
                                /// short-term record does.
                                /// </summary>
                                public bool ShouldSerializeDateofPurchase() { if (string.IsNullOrEmpty(DateofPurchase)) return false; else return true; }
                                public string DateofSale { get; set; }

                                /// <summary>
                                /// Omits DateofSale when it is null or "".
                                /// </summary>
                                public bool ShouldSerializeDateofSale() { if (string.IsNullOrEmpty(DateofSale)) return false; else return true; }

                                public long FullConsideration { get; set; }
                                public long PropertyValuation { get; set; }
                                public long FullConsideration50C { get; set; }
                                public long Reduction48iii { get; set; }
                                public long AquisitCost { get; set; }
                                /// <summary>
                                /// Stored next to AquisitCost with no relation enforced between the
                                /// two; both keys are always written.
                                /// </summary>
                                public long AquisitCostIndex { get; set; }
                                public long ImproveCost { get; set; }

                                /// <summary>
                                /// A nested type declared between properties is not a serialized
                                /// member, so it does not affect which keys this record writes.
                                /// </summary>
                                public CostOfImprovementsJson CostOfImprovements { get; set; }
                                public class CostOfImprovementsJson
                                {
                                    /// <summary>
                                    /// A null list removes the CostOfImprovementsDtls key, while an
                                    /// empty list is written as [].
                                    /// </summary>
                                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                    public class CostOfImprovementsDtlsJson
                                    {
                                        /// <summary>
                                        /// The property name is lowercase. By default Newtonsoft
                                        /// matches names case-insensitively when reading, but it
                                        /// writes the key exactly as "slno".
                                        /// </summary>
                                        public int slno { get; set; }
                                        public long ImproveCost { get; set; }
                                        /// <summary>
                                        /// The date is a plain string with no ShouldSerialize
                                        /// method, so unlike DateofPurchase an empty value is still
                                        /// written.
                                        /// </summary>
                                        public string ImproveDate { get; set; }

                                        public long CostOfImpIndex { get; set; }
                                    }
                                }
                                public long ExpOnTrans { get; set; }
                                public long TotalDedn { get; set; }
                                public long Balance { get; set; }

                                /// <summary>
                                /// A null exemption block is skipped here, unlike in the short-term
                                /// record.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                public long CapgainonAssets { get; set; }

                                /// <summary>
                                /// Has no attribute, so a null transfer block follows default null
                                /// handling.
                                /// </summary>
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                            }
                        }
                    }
                    /// <summary>
                    /// Holds one optional list per kind of deduction claim. Every list is dropped
                    /// when null, so only the kinds that were populated appear. TotDeductClaim is
                    /// always written and is not summed from the lists.
                    /// </summary>
                    public class DeducClaimInfoJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54Json> DeducClaimDtlsUs54 { get; set; }
                        public class DeducClaimDtlsUs54Json
                        {
                            /// <summary>
                            /// Dates are free strings that are neither parsed nor validated, and
                            /// without a ShouldSerialize method an empty date is still written.
                            /// </summary>
                            public string DateofTransfer { get; set; }
                            public long CostofNewResHouse { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54BJson> DeducClaimDtlsUs54B { get; set; }
                        /// <summary>
                        /// Adds deposit details whose three strings are each written only when they
                        /// are non-empty.
                        /// </summary>
                        public class DeducClaimDtlsUs54BJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewAgriLand { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public string DepositDate { get; set; }

                            /// <summary>
                            /// Returns true only for a non-empty DepositDate. The negated test
                            /// behaves the same as the non-negated form used elsewhere, so null or
                            /// "" omits the key.
                            /// </summary>
                            public bool ShouldSerializeDepositDate() { if (!string.IsNullOrEmpty(DepositDate)) return true; else return false; }
                            public string AccountNo { get; set; }

                            /// <summary>
                            /// Omits AccountNo when it is null or "".
                            /// </summary>
                            public bool ShouldSerializeAccountNo() { if (!string.IsNullOrEmpty(AccountNo)) return true; else return false; }
                            public string IFSC { get; set; }

                            /// <summary>
                            /// Omits IFSC when it is null or "".
                            /// </summary>
                            public bool ShouldSerializeIFSC() { if (!string.IsNullOrEmpty(IFSC)) return true; else return false; }
                            public long AmtDeducted { get; set; }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }
                        /// <summary>
                        /// Has the same deposit-detail rules as DeducClaimDtlsUs54BJson, but
                        /// AmtDeducted is declared before the deposit fields instead of last.
                        /// </summary>
                        public class DeducClaimDtlsUs54DJson
                        {
                            public string DateofAcquisition { get; set; }
                            public long CostofNewLandBuilding { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                            public string DepositDate { get; set; }

                            /// <summary>
                            /// Writes DepositDate only when it is non-empty.
                            /// </summary>
                            public bool ShouldSerializeDepositDate() { if (!string.IsNullOrEmpty(DepositDate)) return true; else return false; }
                            public string AccountNo { get; set; }

                            public bool ShouldSerializeAccountNo() { if (!string.IsNullOrEmpty(AccountNo)) return true; else return false; }
                            public string IFSC { get; set; }

                            public bool ShouldSerializeIFSC() { if (!string.IsNullOrEmpty(IFSC)) return true; else return false; }
                        }
                        /// <summary>
                        /// Has no deposit fields, so all four members are always written, with an
                        /// empty date appearing as "".
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }
                        public class DeducClaimDtlsUs54ECJson
                        {
                            public string DateofTransfer { get; set; }
                            public long AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public long AmtDeducted { get; set; }
                        }

                        /// <summary>
                        /// Has the same shape as DeducClaimDtlsUs54Json but is a separate type.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54FJson> DeducClaimDtlsUs54F { get; set; }
                        public class DeducClaimDtlsUs54FJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewResHouse { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Has the same conditional deposit fields as the 54B and 54D records.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }
                        public class DeducClaimDtlsUs54GJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewAsset { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public string DepositDate { get; set; }

                            /// <summary>
                            /// Omits the key when DepositDate is null or "".
                            /// </summary>
                            public bool ShouldSerializeDepositDate() { if (!string.IsNullOrEmpty(DepositDate)) return true; else return false; }
                            public string AccountNo { get; set; }

                            public bool ShouldSerializeAccountNo() { if (!string.IsNullOrEmpty(AccountNo)) return true; else return false; }
                            public string IFSC { get; set; }

                            public bool ShouldSerializeIFSC() { if (!string.IsNullOrEmpty(IFSC)) return true; else return false; }
                            public long AmtDeducted { get; set; }
                        }

                        /// <summary>
                        /// A separate type that mirrors DeducClaimDtlsUs54GJson member for member,
                        /// so edits must be repeated in both.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }
                        public class DeducClaimDtlsUs54GAJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewAsset { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public string DepositDate { get; set; }

                            public bool ShouldSerializeDepositDate() { if (!string.IsNullOrEmpty(DepositDate)) return true; else return false; }
                            public string AccountNo { get; set; }

                            public bool ShouldSerializeAccountNo() { if (!string.IsNullOrEmpty(AccountNo)) return true; else return false; }
                            public string IFSC { get; set; }

                            public bool ShouldSerializeIFSC() { if (!string.IsNullOrEmpty(IFSC)) return true; else return false; }
                            public long AmtDeducted { get; set; }
                        }

                        /// <summary>
                        /// Shares the four-member shape of DeducClaimDtlsUs54ECJson without being
                        /// the same type.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DeducClaimDtlsUs115FJson> DeducClaimDtlsUs115F { get; set; }
                        public class DeducClaimDtlsUs115FJson
                        {
                            public string DateofTransfer { get; set; }
                            public long AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// This total is not computed from the AmtDeducted values in the lists. For
                        /// example, two claims of 40 and 60 yield 100 only if the caller sets it.
                        /// </summary>
                        public long TotDeductClaim { get; set; }
                        public string DeductPAN { get; set; }

                        /// <summary>
                        /// Writes DeductPAN only when it is non-empty, so null and "" produce no
                        /// key.
                        /// </summary>
                        public bool ShouldSerializeDeductPAN() { if (string.IsNullOrEmpty(DeductPAN)) return false; else return true; }
                    }
                    public partial class CurrYrLossesJson
                    {
                        /// <summary>
                        /// InLossSetOffJson lists all seven set-off columns. Each In... type that
                        /// follows omits the column for its own category. For example,
                        /// InStcg15PerJson has no StclSetoff15Per, and InLtcg10PerJson has no
                        /// LtclSetOff10Per.
                        /// </summary>
                        public InLossSetOffJson InLossSetOff { get; set; }

                        public class InLossSetOffJson
                        {
                            /// <summary>
                            /// All seven longs are always written.
                            /// </summary>
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long LtclSetOff10Per { get; set; }
                            public long LtclSetOff20Per { get; set; }
                            public long LtclSetOffDTAARate { get; set; }
                        }
                        public InStcg15PerJson InStcg15Per { get; set; }

                        /// <summary>
                        /// Short-term rows carry only short-term set-off columns next to
                        /// CurrYearIncome and CurrYrCapGain. CurrYrCapGain is stored and not
                        /// derived from the other members.
                        /// </summary>
                        public class InStcg15PerJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }
                        public InStcg30PerJson InStcg30Per { get; set; }

                        /// <summary>
                        /// Has the same shape as InStcg15PerJson, with StclSetoff15Per taking the
                        /// place of the missing StclSetoff30Per.
                        /// </summary>
                        public class InStcg30PerJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }
                        public InStcgAppRateJson InStcgAppRate { get; set; }

                        /// <summary>
                        /// Lacks StclSetoffAppRate, the column named for its own category.
                        /// </summary>
                        public class InStcgAppRateJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }
                        public InStcgDTAARateJson InStcgDTAARate { get; set; }

                        /// <summary>
                        /// Lacks StclSetoffDTAARate, the column named for its own category.
                        /// </summary>
                        public class InStcgDTAARateJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }
                        public InLtcg10PerJson InLtcg10Per { get; set; }

                        /// <summary>
                        /// Long-term rows add long-term set-off columns to the four short-term ones
                        /// and leave out LtclSetOff10Per, the column for their own category.
                        /// </summary>
                        public class InLtcg10PerJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long LtclSetOff20Per { get; set; }
                            public long LtclSetOffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }
                        public InLtcg20PerJson InLtcg20Per { get; set; }

                        /// <summary>
                        /// Mirrors InLtcg10PerJson with LtclSetOff10Per present and LtclSetOff20Per
                        /// absent.
                        /// </summary>
                        public class InLtcg20PerJson
                        {
                            public long CurrYearIncome { get; set; }
                            public long StclSetoff15Per { get; set; }
                            public long StclSetoff30Per { get; set; }
                            public long StclSetoffAppRate { get; set; }
                            public long StclSetoffDTAARate { get; set; }
                            public long LtclSetOff10Per { get; set; }
                            public long LtclSetOffDTAARate { get; set; }
                            public long CurrYrCapGain { get; set; }
                        }
                        /// <summary>
                        /// These three references have no null-handling attribute, so each follows
                        /// default null handling when unset.
                        /// </summary>
                        public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                        public TotLossSetOffJson TotLossSetOff { get; set; }

                        public LossRemainSetOffJson LossRemainSetOff { get; set; }
                    }
                }
                #endregion
            }
        }
    }
}

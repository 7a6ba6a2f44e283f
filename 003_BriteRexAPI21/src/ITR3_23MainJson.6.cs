/*
 * Defines nested data classes that Newtonsoft.Json writes to and reads from JSON objects, and by
 * default each property becomes a member with the same name. The classes hold no logic except two
 * ShouldSerialize methods, which Newtonsoft finds by naming convention and calls to decide whether
 * DeductPAN and NumSharesUnits are written. Lists and some nested objects carry
 * NullValueHandling.Ignore, so a null value is dropped from the output instead of being written as
 * null. Under default serializer settings, the long and double members are always written and read
 * 0 when unset. An outer object such as DeducClaimInfoJson owns lists of detail rows, and the
 * caller fills both the rows and every total, because nothing here sums, checks or cross-links any
 * amounts.
 */
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3_23MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleCGFor23JSon
            {
                public partial class LongTermCapGain23Json
                {
                    public partial class SaleofLandBuildJson
                    {
                        public partial class SaleofLandBuildDtlsJson
                        {
                            /// <summary>
                            /// A long, so it is written as a whole number and is 0 when never set;
                            /// a caller holding a fractional figure must convert it before
                            /// assigning.
                            /// </summary>
                            public long CapgainonAssets { get; set; }
                            /// <summary>
                            /// Refers to a type declared directly under ITRJSon by its full path;
                            /// it has no ignore setting, so an unset value is written as
                            /// "TrnsfImmblPrprty": null under default settings.
                            /// </summary>
                            public ITR3_23MainJson.ITRJSon.TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                            /// <summary>
                            /// Its only member is the detail list, so it serializes as an object
                            /// holding an array, not as a bare array.
                            /// </summary>
                            public class CostOfImprovementsJson
                            {
                                /// <summary>
                                /// A null list drops the member entirely, giving {}; an empty list
                                /// is not null and is still written, giving
                                /// {"CostOfImprovementsDtls":[]}.
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }

                                /// <summary>
                                /// One row per entry; nothing here enforces that slno values are
                                /// unique, ordered or start at any number.
                                /// </summary>
                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// Lower-case slno becomes the JSON key exactly as spelled
                                    /// under default naming, so renaming the property changes the
                                    /// output key.
                                    /// </summary>
                                    public int slno { get; set; }
                                    /// <summary>
                                    /// ImproveCost and CostOfImpIndex are independent longs, always
                                    /// written and 0 when unset; any indexed figure must be
                                    /// computed before it is assigned.
                                    /// </summary>
                                    public long ImproveCost { get; set; }

                                    /// <summary>
                                    /// The date is kept as plain text with no parsing or format
                                    /// check, and it is written unchanged; null is written as null
                                    /// because this member has no ignore setting.
                                    /// </summary>
                                    public string ImproveDate { get; set; }

                                    public long CostOfImpIndex { get; set; }
                                }
                            }
                        }
                    }
                }
                /// <summary>
                /// Groups eight optional lists of claim rows, one list per row type, with one total
                /// and an optional PAN string; TotDeductClaim is not derived from the lists.
                /// </summary>
                public class DeducClaimInfoJson
                {
                    /// <summary>
                    /// Each list below has its own NullValueHandling.Ignore, so only lists the
                    /// caller creates appear in the JSON; a null list removes its member, while an
                    /// empty list yields [].
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54Json> DeducClaimDtlsUs54 { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54BJson> DeducClaimDtlsUs54B { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54FJson> DeducClaimDtlsUs54F { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs115FJson> DeducClaimDtlsUs115F { get; set; }
                    /// <summary>
                    /// Always written, 0 by default; keeping it equal to the sum of AmtDeducted
                    /// across the lists is the caller's job, because nothing here adds them.
                    /// </summary>
                    public long TotDeductClaim { get; set; }
                    public string DeductPAN { get; set; }

                    /// <summary>
                    /// Newtonsoft matches this method to DeductPAN by the
                    /// ShouldSerialize-plus-property-name pattern and calls it before writing;
                    /// false omits the member. Renaming either the property or the method silently
                    /// breaks the pairing, and DeductPAN would then always be written.
                    /// </summary>
                    public bool ShouldSerializeDeductPAN()
                    {
                        // Unlike NullValueHandling.Ignore, this also suppresses the empty string.
                        // For example, null or "" leaves the member out, while " " is written
                        // because it is not empty. It has no effect on reading, so an incoming ""
                        // still sets the property.
                        if (String.IsNullOrEmpty(DeductPAN))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Row shape used by several types below: two string dates, a cost, a deposited
                    /// amount and the deducted amount, none of them checked against the others.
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
                    /// Same five-member layout as the row above, with the cost member named
                    /// CostofNewAgriLand, so its JSON key differs.
                    /// </summary>
                    public class DeducClaimDtlsUs54BJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAgriLand { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Uses DateofAcquisition where the neighbouring row types use DateofTransfer,
                    /// so the JSON key differs accordingly.
                    /// </summary>
                    public class DeducClaimDtlsUs54DJson
                    {
                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Has no AmtDeposited and names its date and amount after an investment; the
                    /// 115F row type below has the same four members.
                    /// </summary>
                    public class DeducClaimDtlsUs54ECJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Same members and names as DeducClaimDtlsUs54Json, but a separate type, so
                    /// rows cannot be moved between the two lists without copying each member.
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
                    /// The 54G and 54GA row types have identical members including CostofNewAsset,
                    /// yet each list accepts only its own type.
                    /// </summary>
                    public class DeducClaimDtlsUs54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    public class DeducClaimDtlsUs54GAJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    public class DeducClaimDtlsUs115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                }
                /// <summary>
                /// Holds ten nested objects, each a fixed set of long columns; none has an ignore
                /// setting, so an unset one is written as null under default settings.
                /// </summary>
                public class CurrYrLossesJson
                {
                    public InLossSetOffJson InLossSetOff { get; set; }
                    public InStcg15PerJson InStcg15Per { get; set; }
                    public InStcg30PerJson InStcg30Per { get; set; }
                    public InStcgAppRateJson InStcgAppRate { get; set; }
                    public InStcgDTAARateJson InStcgDTAARate { get; set; }
                    public InLtcg10PerJson InLtcg10Per { get; set; }
                    public InLtcg20PerJson InLtcg20Per { get; set; }
                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                    public TotLossSetOffJson TotLossSetOff { get; set; }
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }

                    /// <summary>
                    /// Seven columns, four Stcl and three Ltcl, one per rate; TotLossSetOffJson and
                    /// LossRemainSetOffJson below repeat these exact seven names.
                    /// </summary>
                    public class InLossSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }
                    /// <summary>
                    /// Each short-term row lists the Stcl columns of the other three rates, leaves
                    /// out its own, and has no Ltcl columns; this one has no StclSetoff15Per.
                    /// Nothing computes CurrYrCapGain from CurrYearIncome and the columns, so the
                    /// caller supplies all five values.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InStcg30PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InStcgAppRateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InStcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Each long-term row has all four Stcl columns plus the Ltcl columns of the
                    /// other two rates. This row leaves out LtclSetOff10Per, InLtcg20PerJson leaves
                    /// out LtclSetOff20Per, and InLtcgDTAARateJson leaves out LtclSetOffDTAARate.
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
                    public class InLtcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Same seven columns as InLossSetOffJson, but as separate types their values
                    /// must be copied member by member to move between them.
                    /// </summary>
                    public class TotLossSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }
                    /// <summary>
                    /// Nothing here derives these remaining amounts from InLossSetOff or
                    /// TotLossSetOff; all three objects are filled independently.
                    /// </summary>
                    public class LossRemainSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }
                }

                /// <summary>
                /// Eight members, each wrapping only a DateRange; with no ignore setting, an unset
                /// member is written as null, and a wrapper whose DateRange is null is written as
                /// {"DateRange": null}.
                /// </summary>
                public class AccruOrRecOfCGJson
                {
                    public ShortTermUnder15PerJson ShortTermUnder15Per { get; set; }
                    public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }
                    public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }
                    public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }
                    public LongTermUnder10PerJson LongTermUnder10Per { get; set; }
                    public LongTermUnder20PerJson LongTermUnder20Per { get; set; }
                    public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }
                    public VDATrnsfGainsUnder30PerJson VDATrnsfGainsUnder30Per { get; set; }
                    

                    public class ShortTermUnder15PerJson
                    {
                        /// <summary>
                        /// All eight wrappers reference the same DaterangeJSon type by its fully
                        /// qualified name, so they share one inner shape and differ only in their
                        /// outer key.
                        /// </summary>
                        public BriteRex.API21.ITR3_23MainJson.ITRJSon.DaterangeJSon DateRange { get; set; }
                    }
                    public class ShortTermUnder30PerJson
                    {
                        public BriteRex.API21.ITR3_23MainJson.ITRJSon.DaterangeJSon DateRange { get; set; }
                    }
                    public class ShortTermUnderAppRateJson
                    {
                        public BriteRex.API21.ITR3_23MainJson.ITRJSon.DaterangeJSon DateRange { get; set; }
                    }
                    public class ShortTermUnderDTAARateJson
                    {
                        public BriteRex.API21.ITR3_23MainJson.ITRJSon.DaterangeJSon DateRange { get; set; }
                    }
                    public class LongTermUnder10PerJson
                    {
                        public BriteRex.API21.ITR3_23MainJson.ITRJSon.DaterangeJSon DateRange { get; set; }
                    }
                    public class LongTermUnder20PerJson
                    {
                        public BriteRex.API21.ITR3_23MainJson.ITRJSon.DaterangeJSon DateRange { get; set; }
                    }
                    public class LongTermUnderDTAARateJson
                    {
                        public BriteRex.API21.ITR3_23MainJson.ITRJSon.DaterangeJSon DateRange { get; set; }
                    }
                    public class VDATrnsfGainsUnder30PerJson
                    {
                        public BriteRex.API21.ITR3_23MainJson.ITRJSon.DaterangeJSon DateRange { get; set; }
                    }
                }
            }

            /// <summary>
            /// The list and ExemptionGrandTotal are independent; the total is written, as 0 if
            /// unset, even when the list is null and therefore omitted.
            /// </summary>
            public class ExemptionOrDednUs54JSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                public long ExemptionGrandTotal { get; set; }

                public class ExemptionOrDednUs54DtlsJson
                {
                    /// <summary>
                    /// Free text with no restriction on its values; an unset code is written as
                    /// null.
                    /// </summary>
                    public string ExemptionSecCode { get; set; }
                    public long ExemptionAmount { get; set; }
                }
            }
            /// <summary>
            /// The totals carrying the 112A suffix sit beside the detail list, none is derived from
            /// the rows, and each is written as 0 if unset.
            /// </summary>
            public class Schedule112AJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }
                public long SaleValue112A { get; set; }
                public long CostAcqWithoutIndx112A { get; set; }
                public long AcquisitionCost112A { get; set; }
                public long LTCGBeforelowerB1B2112A { get; set; }
                public long FairMktValueCapAst112A { get; set; }
                public long ExpExclCnctTransfer112A { get; set; }
                public long Deductions112A { get; set; }
                public long Balance112A { get; set; }

                public class Schedule112ADtlsJson
                {
                    /// <summary>
                    /// Like the other strings in this row, it is written as given with no format
                    /// check, and null stays null in the output.
                    /// </summary>
                    public string ShareOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    /// <summary>
                    /// Counts and per-unit prices are double while TotSaleValue is long, so a
                    /// product such as 3.5 units × 10.25 = 35.875 has to be converted by the caller
                    /// before it can be stored.
                    /// </summary>
                    public double NumSharesUnits { get; set; }
                    public double SalePricePerShareUnit { get; set; }
                    public long TotSaleValue { get; set; }
                    public long CostAcqWithoutIndx { get; set; }
                    /// <summary>
                    /// AcquisitionCost and ExpExclCnctTransfer are double in this row, while the
                    /// matching totals on Schedule112AJSon are long, so summing rows into those
                    /// totals needs a conversion.
                    /// </summary>
                    public double AcquisitionCost { get; set; }
                    public long LTCGBeforelower6and11 { get; set; }
                    public double FairMktValuePerShareunit { get; set; }
                    public long TotFairMktValueCapAst { get; set; }
                    public double ExpExclCnctTransfer { get; set; }
                    public long TotalDeductions { get; set; }
                    public long Balance { get; set; }
                }
            }
            /// <summary>
            /// Same layout as Schedule112AJSon, with 115AD suffixes on its totals; those totals are
            /// long, while every amount in its detail row is double.
            /// </summary>
            public class Schedule115ADJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }
                public long SaleValue115AD { get; set; }
                public long CostAcqWithoutIndx115AD { get; set; }
                public long AcquisitionCost115AD { get; set; }
                public long LTCGBeforelowerB1B2115AD { get; set; }
                public long FairMktValueCapAst115AD { get; set; }
                public long ExpExclCnctTransfer115AD { get; set; }
                public long Deductions115AD { get; set; }
                public long Balance115AD { get; set; }

                public class Schedule115ADDtlsJson
                {
                    public string ShareOnOrBefore { get; set; }

                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }

                    public double NumSharesUnits { get; set; }
                    /// <summary>
                    /// Newtonsoft calls this before writing NumSharesUnits, and false drops the
                    /// member. Both 0 and -0.0 compare equal to 0 and are omitted, while 0.0001 is
                    /// written. The other double members of this row have no such check and are
                    /// written even when 0.
                    /// </summary>
                    public bool ShouldSerializeNumSharesUnits()
                    {
                        if (NumSharesUnits != 0)
                            return true;
                        else
                            return false;
                    }

                    public double SalePricePerShareUnit { get; set; }
                    /// <summary>
                    /// Unlike Schedule112ADtlsJson, the totals here are double, so they may carry
                    /// fractions and serialize as decimals such as 35.875; code that moves rows
                    /// between the two types must convert these members.
                    /// </summary>
                    public double TotSaleValue { get; set; }
                    public double CostAcqWithoutIndx { get; set; }
                    public double AcquisitionCost { get; set; }
                    public double LTCGBeforelower6and11 { get; set; }
                    public double FairMktValuePerShareunit { get; set; }
                    public double TotFairMktValueCapAst { get; set; }
                    public double ExpExclCnctTransfer { get; set; }
                    public double TotalDeductions { get; set; }
                    public double Balance { get; set; }
                }
            }
            /// <summary>
            /// TotIncBusiness and TotIncCapGain are stored apart from the rows; nothing here groups
            /// IncomeFromVDA by HeadUndIncTaxed to fill them.
            /// </summary>
            public class ScheduleVDAJson
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                public long TotIncBusiness { get; set; }
                public long TotIncCapGain { get; set; }

                public class ScheduleVDADtlsJson
                {
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    /// <summary>
                    /// Free text with no fixed set of values enforced here; the totals above do not
                    /// read it.
                    /// </summary>
                    public string HeadUndIncTaxed { get; set; }  
                    public long AcquisitionCost { get; set; }
                    public long ConsidReceived { get; set; }
                    /// <summary>
                    /// Not computed from ConsidReceived and AcquisitionCost; a row with 500
                    /// received and 300 cost still holds 0 here unless the caller sets 200.
                    /// </summary>
                    public long IncomeFromVDA { get; set; }
                }
            }

            public partial class ScheduleOSJSon
            {
                /// <summary>
                /// Nested objects marked NullValueHandling.Ignore disappear from the output when
                /// null, unlike DividendIncUs115BBDA below.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                /// <summary>
                /// TotOthSrcNoRaceHorse and IncChargeable are plain longs, written as 0 when unset
                /// and not derived from the nested objects.
                /// </summary>
                public long TotOthSrcNoRaceHorse { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public long IncChargeable { get; set; }
                /// <summary>
                /// The only nested object in this class without NullValueHandling.Ignore, so
                /// leaving it unset writes "DividendIncUs115BBDA": null under default settings.
                /// </summary>
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DividendIncUs115ACJson DividendIncUs115AC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DividendIncUs115ACAJson DividendIncUs115ACA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DividendIncUs115AD1iJson DividendIncUs115AD1i { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public NOT89AJson NOT89A { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }

                public partial class IncOthThanOwnRaceHorseJson
                {
                    /// <summary>
                    /// Every amount here is a long and is written even when 0; this class does not
                    /// sum gross figures such as DividendGross and InterestGross from their
                    /// component members.
                    /// </summary>
                    public long GrossIncChrgblTaxAtAppRate { get; set; }
                    public long DividendGross { get; set; }
                    public long DividendOthThan22e { get; set; }
                    public long Dividend22e { get; set; }
                    public long InterestGross { get; set; }
                    public long IntrstFrmSavingBank { get; set; }
                    public long IntrstFrmTermDeposit { get; set; }
                    public long IntrstFrmIncmTaxRefund { get; set; }
                    public long NatofPassThrghIncome { get; set; }
                    public long IntrstSec10XIFirstProviso { get; set; }
                    public long IntrstSec10XISecondProviso { get; set; }
                    public long IntrstSec10XIIFirstProviso { get; set; }
                    public long IntrstSec10XIISecondProviso { get; set; }
                    public long IntrstFrmOthers { get; set; }
                    public long RentFromMachPlantBldgs { get; set; }
                    /// <summary>
                    /// Tot562x and the five 562x members beneath it are independent; setting
                    /// Immovpropwithoutcons562x to 100 leaves Tot562x at 0 until the caller sets it
                    /// too.
                    /// </summary>
                    public long Tot562x { get; set; }
                    public long Aggrtvaluewithoutcons562x { get; set; }
                    public long Immovpropwithoutcons562x { get; set; }
                    public long Immovpropinadeqcons562x { get; set; }
                    public long Anyotherpropwithoutcons562x { get; set; }
                    public long Anyotherpropinadeqcons562x { get; set; }
                    public long FamilyPension { get; set; }
                    public long IncomeNotified89AOS { get; set; }
                    /// <summary>
                    /// This list and OthersInc are the only members of this class omitted when
                    /// null; the 89A long members around them are always written.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { get; set; }
                    public long IncomeNotifiedOther89AOS { get; set; }
                    public long IncomeNotifiedPrYr89AOS { get; set; }
                    public long AnyOtherIncome { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }
                    /// <summary>
                    /// Like the other longs, written as 0 when unset and not computed from any
                    /// member of this class.
                    /// </summary>
                    public long IncChargeableSpecialRates { get; set; }

                }
            }
        }
    }
}

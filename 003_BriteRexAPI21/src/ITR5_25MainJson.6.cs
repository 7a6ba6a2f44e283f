/*
 * Nested data classes that Newtonsoft.Json maps to and from one capital-gains part of the
 * ITR5_25MainJson.ITRJson.ITR5Json tree. The parts are land and building sale details, deduction
 * claim rows, current-year loss set-off tables, accrual date ranges, exemption lists and two
 * share-sale schedules. The classes hold only auto-properties and carry no computation or
 * validation, so nothing here checks that any total matches its detail rows. The written JSON is
 * shaped in two ways: properties marked NullValueHandling.Ignore are left out when null, and
 * ShouldSerialize<Name> methods drop strings that are null or empty. Under default naming, each
 * property name is written unchanged as its JSON key, so renaming a property or changing its
 * casing changes the wire format.
 */
namespace BriteRex.API21
{
    using System.Collections.Generic;

    public partial class ITR5_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ScheduleCGJson
                {
                    public partial class LongTermCapGainJson
                    {
                        public partial class SaleofLandBuildJson
                        {
                            public partial class SaleofLandBuildDtlsJson
                            {
                                /// <summary>
                                /// TotalDedn and Balance are long amounts that cannot be null. An
                                /// unset value is 0, and it is written as 0 unless the serializer
                                /// settings skip defaults. No code here relates them to
                                /// CapgainonAssets or to the exemption list below.
                                /// </summary>
                                public long TotalDedn { get; set; }
                                public long Balance { get; set; }
                                /// <summary>
                                /// The property type resolves by enclosing-scope lookup to
                                /// ITR5Json.ExemptionOrDednUs54JSon, declared later in this file;
                                /// it is not a nested type of this class. When the value is null
                                /// the key is left out on write, and a JSON null is skipped on
                                /// read, so the property keeps its prior value.
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                                public long CapgainonAssets { get; set; }
                                /// <summary>
                                /// This property has no NullValueHandling attribute, so whether a
                                /// null is written as "null" or left out depends only on the
                                /// serializer settings in use.
                                /// </summary>
                                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                                /// <summary>
                                /// Groups improvement-cost rows with two running totals.
                                /// TotalImprovecost and TotalindexImprovecost are stored values,
                                /// not computed from the rows, so they go stale if rows are added
                                /// or removed without resetting them.
                                /// </summary>
                                public class CostOfImprovementsJson
                                {
                                    /// <summary>
                                    /// A null list is left out of the output, but an empty list is
                                    /// still written as [], because NullValueHandling only reacts
                                    /// to null.
                                    /// </summary>
                                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                    public long TotalImprovecost { get; set; }
                                    public long TotalindexImprovecost { get; set; }
                                    public class CostOfImprovementsDtlsJson
                                    {
                                        /// <summary>
                                        /// slno is an int while the amounts are long. Nothing
                                        /// checks that serial numbers are unique or in sequence;
                                        /// rows serialize in list order whatever their slno values
                                        /// are.
                                        /// </summary>
                                        public int slno { get; set; }
                                        public long ImproveCost { get; set; }
                                        /// <summary>
                                        /// The date is kept as a string and passed through without
                                        /// parsing, so any format the caller puts here is written
                                        /// exactly as given.
                                        /// </summary>
                                        public string ImproveDate { get; set; }
                                        public long CostOfImpIndex { get; set; }
                                    }

                                }
                            }

                        }
                    }
                    /// <summary>
                    /// Holds up to eight optional claim lists, one per deduction kind, plus a total
                    /// and a PAN string. TotDeductClaim is not summed from the rows' AmtDeducted
                    /// values: with two 54EC rows of 100 and 50, it stays 0 until a caller sets it
                    /// to 150.
                    /// </summary>
                    public class DeducClaimInfoJson
                    {
                        /// <summary>
                        /// Each list carries the same attribute. A kind with no claims should be
                        /// left null so its key is omitted; assigning an empty list instead writes
                        /// an empty array.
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
                        /// A long with no guard, so the total is always present in the output, as 0
                        /// when unset.
                        /// </summary>
                        public long TotDeductClaim { get; set; }
                        public string DeductPAN { get; set; }

                        /// <summary>
                        /// Newtonsoft finds this method by its name and calls it before writing
                        /// DeductPAN; false suppresses the key. With DeductPAN = "", IsNullOrEmpty
                        /// is true, so the method returns false and no key is written. With
                        /// DeductPAN = " ", the value is written, because whitespace is not treated
                        /// as empty. The method plays no part when reading JSON.
                        /// </summary>
                        public bool ShouldSerializeDeductPAN()
                        {
                            if (string.IsNullOrEmpty(DeductPAN))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// Row for 54 claims, with the same five members as the 54F row. It has no
                        /// bank fields and no ShouldSerialize methods, so every member is always
                        /// written, including null dates under default settings.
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
                        /// Row for 54B claims. It adds DepositDate, AccountNo and IFSC, each
                        /// guarded so a row without deposit details omits those keys. AmtDeposited
                        /// is a long with no guard and is written even when 0.
                        /// </summary>
                        public class DeducClaimDtlsUs54BJson
                        {
                            public string DateofTransfer { get; set; }
                            public long CostofNewAgriLand { get; set; }
                            public string DateofPurchase { get; set; }
                            public long AmtDeposited { get; set; }
                            public string DepositDate { get; set; }
                            /// <summary>
                            /// Same test as ShouldSerializeDeductPAN with the branches reversed: it
                            /// returns true only when DepositDate has at least one character, so
                            /// null and "" both drop the key.
                            /// </summary>
                            public bool ShouldSerializeDepositDate()
                            {
                                if (!string.IsNullOrEmpty(DepositDate))
                                    return true;
                                else
                                    return false;
                            }
                            public string AccountNo { get; set; }
                            /// <summary>
                            /// The method name must stay exactly ShouldSerialize plus the property
                            /// name. If the property is renamed without the method, Newtonsoft no
                            /// longer finds the guard and writes the value, null or empty,
                            /// unconditionally.
                            /// </summary>
                            public bool ShouldSerializeAccountNo()
                            {
                                if (!string.IsNullOrEmpty(AccountNo))
                                    return true;
                                else
                                    return false;
                            }
                            public string IFSC { get; set; }
                            /// <summary>
                            /// Same rule for IFSC: setting it to "" removes the key from this row's
                            /// JSON, while any non-empty string is written as is, without format
                            /// checks.
                            /// </summary>
                            public bool ShouldSerializeIFSC()
                            {
                                if (!string.IsNullOrEmpty(IFSC))
                                    return true;
                                else
                                    return false;
                            }
                            /// <summary>
                            /// Unguarded long, written even when 0 and even when all three bank
                            /// keys above were suppressed.
                            /// </summary>
                            public long AmtDeducted { get; set; }

                        }
                        /// <summary>
                        /// Row for 54D claims. It differs from the 54B shape in using
                        /// DateofAcquisition instead of DateofTransfer and CostofNewLandBuilding as
                        /// the cost, and it declares AmtDeducted before the deposit fields. The
                        /// same three empty-string guards apply.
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
                            /// Guard for this class's own DepositDate; each row type needs its own
                            /// ShouldSerialize method, because Newtonsoft looks the method up on
                            /// the object being written.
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
                        }
                        /// <summary>
                        /// Row for 54EC claims, built on an invested amount rather than a purchase
                        /// cost. It has the same four members as the 115F row and no guards.
                        /// </summary>
                        public class DeducClaimDtlsUs54ECJson
                        {
                            public string DateofTransfer { get; set; }
                            public long AmtInvested { get; set; }
                            public string DateofInvestment { get; set; }
                            public long AmtDeducted { get; set; }
                        }
                        /// <summary>
                        /// Same members as the 54 row, but it is a separate type. A change to one
                        /// row shape is not picked up by the other, and rows cannot be moved
                        /// between the two lists without conversion.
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
                        /// Row for 54G claims, with the same members and the same three guards as
                        /// the 54GA row. CostofNewAsset takes the place of a house or land cost.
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
                            /// <summary>
                            /// Returns false for null or "", so a 54G row with no account number
                            /// omits the AccountNo key entirely.
                            /// </summary>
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
                        /// Row for 54GA claims, identical in members and guards to the 54G row. The
                        /// two must be edited together if both are meant to keep the same shape.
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
                        /// Row for 115F claims, the same shape as the 54EC row: a transfer date, an
                        /// invested amount, an investment date and the deducted amount, all
                        /// unguarded.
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
                    /// Twelve sections of a loss set-off table: InLossSetOff, nine per-category
                    /// rows, TotLossSetOff and LossRemainSetOff. None carries a NullValueHandling
                    /// attribute, so unset sections follow the serializer's null setting. No class
                    /// here computes or checks any sums across the rows.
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

                        /// <summary>
                        /// Carries all nine set-off columns: five short-term (15Per, 20Per, 30Per,
                        /// AppRate, DTAARate) and four long-term (10Per, 12_5Per, 20Per, DTAARate).
                        /// Keys differ in casing between StclSetoff and LtclSetOff, and each is
                        /// written as spelled.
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
                        /// Short-term rows follow one pattern: CurrYearIncome, then set-off columns
                        /// for every other short-term category but not their own, then
                        /// CurrYrCapGain. This row has no StclSetoff15Per, and no short-term row
                        /// has any Ltcl column.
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
                        /// Same short-term pattern; the missing column here is StclSetoff20Per, so
                        /// a value for it has nowhere to go in this row.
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
                        /// Long-term rows carry all five short-term columns plus the three
                        /// long-term columns other than their own. This row lacks LtclSetOff10Per,
                        /// and the 12_5Per, 20Per and DTAARate rows each lack their own column in
                        /// the same way.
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
                        /// Follows the long-term pattern; LtclSetOff12_5Per is the column left out
                        /// of this row.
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
                        /// Has the same nine columns as InLossSetOffJson. Whether these values
                        /// equal sums of the row columns is not enforced here.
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
                        /// <summary>
                        /// Again the full nine columns. The values are stored independently of
                        /// TotLossSetOff and the per-category rows, so callers must set them
                        /// consistently.
                        /// </summary>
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
                    }
                    /// <summary>
                    /// Ten properties, each wrapping a single DateRange. Every category has its own
                    /// wrapper type even though all ten have the same shape, so one category's
                    /// wrapper can gain members without affecting the others.
                    /// </summary>
                    public class AccruOrRecOfCGJson
                    {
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

                        public class ShortTermUnder15PerJson
                        {
                            /// <summary>
                            /// DateRange has no attribute, so a null range follows the serializer's
                            /// null setting rather than being left out.
                            /// </summary>
                            public DateRangeJson DateRange { get; set; }
                        }
                        public class ShortTermUnder20PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        /// <summary>
                        /// This type is declared out of sequence among the wrappers. The position
                        /// of a nested type declaration has no effect on the JSON, which only
                        /// reflects the properties declared above.
                        /// </summary>
                        public class LongTermUnder12_5PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public class ShortTermUnder30PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public class ShortTermUnderAppRateJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public class ShortTermUnderDTAARateJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public class LongTermUnder10PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public class LongTermUnder20PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        public class LongTermUnderDTAARateJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }
                        /// <summary>
                        /// Same single-member wrapper as the other categories, matching the
                        /// VDATrnsfGainsUnder30Per property; it has no fields of its own beyond
                        /// DateRange.
                        /// </summary>
                        public class VDATrnsfGainsUnder30PerJson
                        {
                            public DateRangeJson DateRange { get; set; }
                        }


                    }



                }
                /// <summary>
                /// Declared directly in ITR5Json rather than in ScheduleCGJson, and
                /// SaleofLandBuildDtlsJson reaches it by name through enclosing scopes. Moving or
                /// renaming it changes that lookup. ExemptionGrandTotal is stored, not summed from
                /// the detail rows.
                /// </summary>
                public class ExemptionOrDednUs54JSon
                {
                    /// <summary>
                    /// A null detail list is left out on write; an empty list still produces an
                    /// empty array next to ExemptionGrandTotal.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                    public long ExemptionGrandTotal { get; set; }

                    public class ExemptionOrDednUs54DtlsJson
                    {
                        /// <summary>
                        /// The section code is a free-form string, never checked against any set of
                        /// codes, so any value passes through to the output.
                        /// </summary>
                        public string ExemptionSecCode { get; set; }
                        public long ExemptionAmount { get; set; }
                    }
                }
                /// <summary>
                /// Share-sale schedule: a detail list plus eleven aggregate longs. None of the
                /// aggregates is derived from the rows, so SaleValue112A, for example, stays 0 even
                /// when rows with TotSaleValue are present, until a caller sets it.
                /// </summary>
                public class Schedule112AJson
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
                    /// <summary>
                    /// Balance112ABE, Balance112AAE and TotalBalance112A are three separate stored
                    /// values; nothing here ties the total to the two parts.
                    /// </summary>
                    public long Balance112ABE { get; set; }
                    public long Balance112AAE { get; set; }
                    public long TotalBalance112A { get; set; }

                    public class Schedule112ADtlsJson
                    {
                        /// <summary>
                        /// Unlike the bank fields of the claim rows, these strings have no
                        /// ShouldSerialize guard, so unset values are written according to the
                        /// serializer's null setting.
                        /// </summary>
                        public string ShareOnOrBefore { get; set; }
                        public string ShareTransferredOnOrBefore { get; set; }
                        /// <summary>
                        /// Stored as given; no format or length check is made on the code or the
                        /// unit name.
                        /// </summary>
                        public string ISINCode { get; set; }
                        public string ShareUnitName { get; set; }
                        /// <summary>
                        /// Units and per-unit price are doubles, so fractional quantities are
                        /// allowed, while TotSaleValue is a long. Whoever fills the total must
                        /// round: 10.5 units at 100.25 gives 1052.625, which must become a whole
                        /// number before it fits TotSaleValue.
                        /// </summary>
                        public double NumSharesUnits { get; set; }
                        public double SalePricePerShareUnit { get; set; }
                        public long TotSaleValue { get; set; }
                        public long CostAcqWithoutIndx { get; set; }
                        /// <summary>
                        /// AcquisitionCost and ExpExclCnctTransfer are doubles, while
                        /// CostAcqWithoutIndx, TotalDeductions and Balance are longs. Fractional
                        /// inputs and whole-number results sit side by side in one row.
                        /// </summary>
                        public double AcquisitionCost { get; set; }
                        public long LTCGBeforelower6and11 { get; set; }
                        /// <summary>
                        /// Same split: a double per-unit fair value against a long total, so the
                        /// product has to be rounded into TotFairMktValueCapAst by the caller.
                        /// </summary>
                        public double FairMktValuePerShareunit { get; set; }
                        public long TotFairMktValueCapAst { get; set; }
                        public double ExpExclCnctTransfer { get; set; }
                        public long TotalDeductions { get; set; }
                        public long Balance { get; set; }
                    }

                }
                public partial class Schedule115ADJson
                {

                    /// <summary>
                    /// Schedule115ADJson mirrors the 112A schedule, with a 115AD suffix on each
                    /// aggregate. The list is left out when null, and its eleven aggregate longs
                    /// are likewise not computed from the rows.
                    /// </summary>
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
                    /// <summary>
                    /// Balance115ADBE, Balance115ADAE and TotalBalance115AD are stored
                    /// independently, with no check between them.
                    /// </summary>
                    public long Balance115ADBE { get; set; }
                    public long Balance115ADAE { get; set; }
                    public long TotalBalance115AD { get; set; }

                    public partial class Schedule115ADDtlsJson
                    {
                        /// <summary>
                        /// These members have the same names and types as the first five of
                        /// Schedule112ADtlsJson. Because the two are distinct types, a row from one
                        /// schedule cannot be placed in the other's list without copying it.
                        /// </summary>
                        public string ShareOnOrBefore { get; set; }
                        public string ShareTransferredOnOrBefore { get; set; }
                        public string ISINCode { get; set; }
                        public string ShareUnitName { get; set; }
                        /// <summary>
                        /// A double, so fractional unit counts such as 0.5 are kept exactly as JSON
                        /// numbers with a decimal part.
                        /// </summary>
                        public double NumSharesUnits { get; set; }

                    }
                }

            }
        }
    }
}

/*
 * Nested data classes describe parts of a capital-gains and other-sources return as JSON for
 * Newtonsoft.Json. The classes hold no calculation: each total, balance and set-off amount is
 * written as whatever the caller assigned, and nothing here checks it against the rows it sums.
 * Output shape is controlled in two ways. ShouldSerialize methods drop empty strings or a zero
 * share count, and NullValueHandling.Ignore on list and object properties drops nulls. Amounts are
 * long, except in the per-security rows of Schedule112ADtlsJson and Schedule115ADDtlsJson, which
 * use double for some or all numbers.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleCGFor23JSon
            {
                public partial class DeducClaimInfoJson
                {
                    /// <summary>
                    /// Holds one claim row with a transfer date, the cost of the new house, a
                    /// purchase date, a deposit, optional banking details and the amount deducted.
                    /// Dates are plain strings and are neither parsed nor checked here, so the JSON
                    /// carries whatever format the caller supplies. The long amounts cannot be
                    /// null, so an unset amount serializes as 0.
                    /// </summary>
                    public class DeducClaimDtls54n54FJson
                    {
                        /// <summary>
                        /// Has no ShouldSerialize method. Whether a null date is written therefore
                        /// depends on the serializer settings, not on this class.
                        /// </summary>
                        public string DateofTransfer { get; set; }
                        /// <summary>
                        /// A long is never null, so a missing JSON value deserializes to 0. That
                        /// makes "not given" and "zero cost" the same thing.
                        /// </summary>
                        public long CostofNewResHouse { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json finds this method by its name, ShouldSerialize plus the
                        /// property name. Returning false removes the "DepositDate" key entirely
                        /// instead of writing null or "". For example, null and "" are omitted, but
                        /// " " is written because IsNullOrEmpty does not trim. Renaming the
                        /// property without renaming this method breaks the pairing silently.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(DepositDate))
                                return true;
                            return false;
                        }
                        public string AccountNo { get; set; }
                        /// <summary>
                        /// Each banking field is checked on its own, so a row with AccountNo set
                        /// and IFSC empty emits AccountNo and omits IFSC.
                        /// </summary>
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(AccountNo))
                                return true;
                            return false;
                        }
                        public string IFSC { get; set; }
                        /// <summary>
                        /// Same rule for the IFSC string: the key is left out only when the value
                        /// is null or "".
                        /// </summary>
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC))
                                return true;
                            return false;
                        }
                        /// <summary>
                        /// Has no condition of its own, unlike the three banking fields above, so a
                        /// zero deduction still appears in the output.
                        /// </summary>
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Same members and the same three conditional banking fields as
                    /// DeducClaimDtls54n54FJson. The only difference is that the cost field is
                    /// CostofNewAgriLand, so its JSON key differs. A change to the banking rule has
                    /// to be repeated in each of these row classes, because they share no base
                    /// type.
                    /// </summary>
                    public class DeducClaimDtlsUs54BJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAgriLand { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(DepositDate))
                                return true;
                            return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(AccountNo))
                                return true;
                            return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC))
                                return true;
                            return false;
                        }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// The first date here is DateofAcquisition, not DateofTransfer as in the other
                    /// row classes. Code that fills rows generically by property name has to handle
                    /// this class separately. The cost field is CostofNewLandBuilding.
                    /// </summary>
                    public class DeducClaimDtlsUs54DJson
                    {
                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(DepositDate))
                                return true;
                            return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(AccountNo))
                                return true;
                            return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC))
                                return true;
                            return false;
                        }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Has only four members and no deposit, account, IFSC or ShouldSerialize
                    /// methods. Every key is emitted according to the serializer settings alone.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Field for field the same as DeducClaimDtls54n54FJson, including
                    /// CostofNewResHouse and the three conditional banking fields. It is still a
                    /// separate type, so values do not convert between them without copying.
                    /// </summary>
                    public class DeducClaimDtlsUs54FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!string.IsNullOrEmpty(DepositDate))
                                return true;
                            return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(AccountNo))
                                return true;
                            return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC))
                                return true;
                            return false;
                        }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Uses CostofNewAsset as the cost field. Otherwise it follows the shared row
                    /// shape with conditional DepositDate, AccountNo and IFSC.
                    /// </summary>
                    public class DeducClaimDtls54GJson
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
                            return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(AccountNo))
                                return true;
                            return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC))
                                return true;
                            return false;
                        }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Has the same members as DeducClaimDtls54GJson, CostofNewAsset included.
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
                            return false;
                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!string.IsNullOrEmpty(AccountNo))
                                return true;
                            return false;
                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!string.IsNullOrEmpty(IFSC))
                                return true;
                            return false;
                        }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Has the same four members as DeducClaimDtls54ECn115FJson and likewise no
                    /// conditional serialization.
                    /// </summary>
                    public class DeducClaimDtls115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                }

                /// <summary>
                /// Forms a grid of amounts. Each In… row class stands for one gain category and
                /// holds columns named after the other categories. InLossSetOff, TotLossSetOff and
                /// LossRemainSetOff hold all nine columns and no income fields. Nothing here adds
                /// up a column or checks TotLossSetOff against the rows.
                /// </summary>
                public class CurrYrLossesJson
                {
                    /// <summary>
                    /// Holds all nine columns: five Stcl… and four Ltcl…. Unlike the category rows,
                    /// it has no CurrYearIncome or CurrYrCapGain.
                    /// </summary>
                    public class InLossSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        /// <summary>
                        /// The Stcl… columns spell "Setoff" with a lower-case o, while the Ltcl…
                        /// columns spell "SetOff". The emitted keys keep that casing, so a
                        /// case-sensitive consumer has to match each spelling exactly.
                        /// </summary>
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }

                    /// <summary>
                    /// Leaves out the column for its own category: there is no StclSetoff15Per. It
                    /// also has no Ltcl… columns at all. CurrYearIncome and CurrYrCapGain bracket
                    /// the set-off columns, but the class does not derive one from the other.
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
                    /// Has the same shape as InStcg15PerJson, with StclSetoff20Per left out
                    /// instead.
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

                    /// <summary>
                    /// Leaves out StclSetoff30Per and keeps the other four Stcl… columns.
                    /// </summary>
                    public class InStcg30PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Leaves out StclSetoffAppRate and keeps the other four Stcl… columns.
                    /// </summary>
                    public class InStcgAppRateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    /// <summary>
                    /// Leaves out StclSetoffDTAARate and keeps the other four Stcl… columns.
                    /// </summary>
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
                    /// Unlike the short-term rows, each long-term row carries all five Stcl…
                    /// columns plus the Ltcl… columns other than its own. Here LtclSetOff10Per is
                    /// left out, giving eight set-off columns between CurrYearIncome and
                    /// CurrYrCapGain.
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
                    /// Leaves out LtclSetOff12_5Per. The underscore appears in both the class and
                    /// property names and carries into the JSON keys.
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

                    /// <summary>
                    /// Leaves out LtclSetOff20Per and keeps all five Stcl… columns and the other
                    /// three Ltcl… columns.
                    /// </summary>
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
                    /// Leaves out LtclSetOffDTAARate and keeps all five Stcl… columns and
                    /// LtclSetOff10Per, 12_5Per and 20Per.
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
                    /// Has the same nine columns as InLossSetOffJson. Any total is assigned by the
                    /// caller.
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
                    /// Has the same nine columns again. No subtraction of TotLossSetOff from
                    /// anything happens here.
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

                    /// <summary>
                    /// These row references are plain object properties with no NullValueHandling
                    /// attribute. An unassigned row is null, and whether it is written as null or
                    /// dropped depends on the serializer settings.
                    /// </summary>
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
                }

                /// <summary>
                /// Ten wrapper classes, each holding only a DateRange of ITRJSon.DateRangeTypeJson.
                /// The wrapper adds one object level to the JSON, for example
                /// {"ShortTermUnder15Per":{"DateRange":{…}}}.
                /// </summary>
                public class AccruOrRecOfCGJson
                {
                    public class ShortTermUnder15PerJson
                    {
                        /// <summary>
                        /// The type is qualified through ITRJSon because this class is nested
                        /// several levels inside it.
                        /// </summary>
                        public ITRJSon.DateRangeTypeJson DateRange { get; set; }
                    }

                    public class ShortTermUnder20PerJson
                    {
                        public ITRJSon.DateRangeTypeJson DateRange { get; set; }
                    }

                    public class ShortTermUnder30PerJson
                    {
                        public ITRJSon.DateRangeTypeJson DateRange { get; set; }
                    }

                    public class ShortTermUnderAppRateJson
                    {
                        public ITRJSon.DateRangeTypeJson DateRange { get; set; }
                    }

                    public class ShortTermUnderDTAARateJson
                    {
                        public ITRJSon.DateRangeTypeJson DateRange { get; set; }
                    }

                    public class LongTermUnder10PerJson
                    {
                        public ITRJSon.DateRangeTypeJson DateRange { get; set; }
                    }

                    public class LongTermUnder12_5PerJson
                    {
                        public ITRJSon.DateRangeTypeJson DateRange { get; set; }
                    }

                    public class LongTermUnder20PerJson
                    {
                        public ITRJSon.DateRangeTypeJson DateRange { get; set; }
                    }

                    public class LongTermUnderDTAARateJson
                    {
                        public ITRJSon.DateRangeTypeJson DateRange { get; set; }
                    }

                    /// <summary>
                    /// This is the only category here with no matching row in CurrYrLossesJson. The
                    /// other nine mirror its Stcg and Ltcg rows one for one.
                    /// </summary>
                    public class VDATrnsfGainsUnder30PerJson
                    {
                        public ITRJSon.DateRangeTypeJson DateRange { get; set; }
                    }

                    /// <summary>
                    /// Each property is null until assigned, and there is no attribute to drop
                    /// nulls.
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
                }
            }

            /// <summary>
            /// Holds a list of section code and amount pairs plus ExemptionGrandTotal, which is a
            /// separate field and is not summed from the list. For example, entries of 100000 and
            /// 50000 serialize as given, while ExemptionGrandTotal is written as 0 unless the
            /// caller assigns it.
            /// </summary>
            public class ExemptionOrDednUs54JSon
            {
                public class ExemptionOrDednUs54DtlsJson
                {
                    /// <summary>
                    /// A free-form string that no code here checks against known codes.
                    /// </summary>
                    public string ExemptionSecCode { get; set; }
                    public long ExemptionAmount { get; set; }
                }

                /// <summary>
                /// The property-level NullValueHandling.Ignore overrides the serializer setting for
                /// this list. A null list drops the key, but an empty list is still written as [].
                /// When reading, a JSON null is skipped and the property keeps its current value.
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                /// <summary>
                /// Has no condition attached, unlike the list above.
                /// </summary>
                public long ExemptionGrandTotal { get; set; }
            }

            /// <summary>
            /// Holds per-security rows in Schedule112ADtls and long aggregate totals. The rows mix
            /// long totals with double counts, prices and some costs. Summing a double field into a
            /// long total needs an explicit conversion in C#, and the rounding is up to the caller.
            /// </summary>
            public class Schedule112AJSon
            {
                public class Schedule112ADtlsJson
                {
                    /// <summary>
                    /// The two date-like fields are strings, and this class does not parse or
                    /// compare them.
                    /// </summary>
                    public string ShareOnOrBefore { get; set; }
                    public string ShareTransferredOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    /// <summary>
                    /// The share count is a double, so fractional units are allowed. It has no
                    /// ShouldSerialize method here, unlike its counterpart in
                    /// Schedule115ADDtlsJson, so 0 is written.
                    /// </summary>
                    public double NumSharesUnits { get; set; }
                    public double SalePricePerShareUnit { get; set; }
                    public long TotSaleValue { get; set; }
                    public long CostAcqWithoutIndx { get; set; }
                    /// <summary>
                    /// AcquisitionCost is a double while CostAcqWithoutIndx beside it is a long.
                    /// Copying one into the other requires a cast.
                    /// </summary>
                    public double AcquisitionCost { get; set; }
                    public long LTCGBeforelower6and11 { get; set; }
                    public double FairMktValuePerShareunit { get; set; }
                    public long TotFairMktValueCapAst { get; set; }
                    public double ExpExclCnctTransfer { get; set; }
                    public long TotalDeductions { get; set; }
                    public long Balance { get; set; }
                }

                /// <summary>
                /// A null list omits the key, and an empty list writes [].
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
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
                /// Four balance fields sit side by side: Balance112A, Balance112ABE, Balance112AAE
                /// and TotalBalance112A. None is computed from the others here.
                /// </summary>
                public long Balance112ABE { get; set; }
                public long Balance112AAE { get; set; }
                public long TotalBalance112A { get; set; }
            }

            /// <summary>
            /// Has the same row fields and aggregate fields as Schedule112AJSon, with 115AD
            /// suffixes on the totals. Every numeric field in the row is a double, and only
            /// NumSharesUnits has a ShouldSerialize method.
            /// </summary>
            public class Schedule115ADJSon
            {
                public class Schedule115ADDtlsJson
                {
                    public string ShareOnOrBefore { get; set; }
                    public string ShareTransferredOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    public double NumSharesUnits { get; set; }
                    /// <summary>
                    /// Returns false only when the count compares equal to zero, so 0 and -0.0 are
                    /// omitted. Values such as 3, -1 and NaN are written, because NaN != 0 is true.
                    /// </summary>
                    public bool ShouldSerializeNumSharesUnits()
                    {
                        if (NumSharesUnits != 0)
                            return true;

                        return false;
                    }
                    public double SalePricePerShareUnit { get; set; }
                    /// <summary>
                    /// Is a double here but a long in Schedule112ADtlsJson. Newtonsoft.Json writes
                    /// a whole double such as 1500 as 1500.0, so the two schedules produce
                    /// different number formats for the same value.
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

                /// <summary>
                /// A null list omits the key, and an empty list writes [].
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }
                /// <summary>
                /// The aggregates are long even though the rows are double. Each total is whatever
                /// the caller assigns.
                /// </summary>
                public long SaleValue115AD { get; set; }
                public long CostAcqWithoutIndx115AD { get; set; }
                public long AcquisitionCost115AD { get; set; }
                public long LTCGBeforelowerB1B2115AD { get; set; }
                public long FairMktValueCapAst115AD { get; set; }
                public long ExpExclCnctTransfer115AD { get; set; }
                public long Deductions115AD { get; set; }
                public long Balance115AD { get; set; }
                public long Balance115ADBE { get; set; }
                public long Balance115ADAE { get; set; }
                public long TotalBalance115AD { get; set; }
            }

            /// <summary>
            /// Holds rows of acquisition date, transfer date, a head string, cost, consideration
            /// and income, plus two totals. Nothing here splits the rows between TotIncBusiness and
            /// TotIncCapGain.
            /// </summary>
            public class ScheduleVDAJson
            {
                public class ScheduleVDADtlsJson
                {
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    /// <summary>
                    /// A free string. No code in this class links its value to which of the two
                    /// totals a row counts toward.
                    /// </summary>
                    public string HeadUndIncTaxed { get; set; }
                    public long AcquisitionCost { get; set; }
                    public long ConsidReceived { get; set; }
                    public long IncomeFromVDA { get; set; }
                }

                /// <summary>
                /// A null list omits the key, and an empty list writes [].
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }
                public long TotIncBusiness { get; set; }
                public long TotIncCapGain { get; set; }
            }

            public partial class ScheduleOSJSon
            {
                /// <summary>
                /// The nested object properties carry NullValueHandling.Ignore, so a null one is
                /// dropped from the output. The long totals between them cannot be null and have no
                /// condition of their own.
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                /// <summary>
                /// A plain long assigned by the caller and not derived from IncOthThanOwnRaceHorse.
                /// </summary>
                public long TotOthSrcNoRaceHorse { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                /// <summary>
                /// A plain long that sits next to IncFromOwnHorse, and this class does not fill it
                /// from that object.
                /// </summary>
                public long IncChargeable { get; set; }

                /// <summary>
                /// A null value omits this key, as with the other attributed properties in this
                /// class.
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public IncFrmOnGamesJson IncFrmOnGames { get; set; }

                /// <summary>
                /// The dividend properties follow the same rule: each is dropped when null and
                /// written when assigned.
                /// </summary>
                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DividendIncUs115BBDAaiiiJson DividendIncUs115BBDAaiii { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }

                [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DividendIncUs115A1aAJson DividendIncUs115A1aA { get; set; }
            }
        }
    }
}

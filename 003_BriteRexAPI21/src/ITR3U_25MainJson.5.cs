/*
 * Plain data classes that Newtonsoft.Json turns into nested JSON objects and arrays and reads
 * back, with no logic beyond serialization rules. Each nested class becomes a JSON object and each
 * List becomes a JSON array in list order. Amounts are long, dates are plain strings, and the
 * per-unit figures in Schedule112ADtlsJson are double. Two things decide which keys are left out:
 * JsonProperty with NullValueHandling.Ignore drops a null list or object, and ShouldSerialize
 * methods drop bank-detail strings and DeductPAN when they are null or empty. No member computes a
 * total or a balance; callers set every one, and nothing here checks totals against their detail
 * rows.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3U_25MainJson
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
                            /// A non-nullable long has no attribute here, so it is written as a
                            /// JSON number even when never assigned, and then appears as 0 rather
                            /// than being left out. This holds for every long property in this
                            /// file.
                            /// </summary>
                            public long TotalDednForEiB { get; set; }

                            /// <summary>
                            /// This property has no NullValueHandling attribute, so when it is null
                            /// the serializer's own settings decide the output. Under Newtonsoft
                            /// defaults it is written as "CostOfImprovements": null.
                            /// </summary>
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            /// <summary>
                            /// Holds a list of improvement rows next to two stored totals. The
                            /// totals sit beside the list as separate fields and are not worked out
                            /// from it.
                            /// </summary>
                            public class CostOfImprovementsJson
                            {
                                /// <summary>
                                /// Ignore applies only to null. A null list drops the key entirely,
                                /// while an empty list is still written as []. When reading, an
                                /// explicit JSON null is skipped, so the property keeps its current
                                /// value, which is null because there is no initializer.
                                /// </summary>
                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                /// <summary>
                                /// Nothing here adds up the rows. Two rows with ImproveCost 100000
                                /// and 50000 leave this at 0 until a caller sets it to 150000.
                                /// </summary>
                                public long TotalImprovecost { get; set; }
                                /// <summary>
                                /// This is also a stored figure that the caller must set alongside
                                /// the rows. No code in this class reads CostOfImpIndex to produce
                                /// it.
                                /// </summary>
                                public long TotalindexImprovecost { get; set; }
                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// The class does not check that slno values are unique or in
                                    /// sequence. Rows are written in List order, whatever their
                                    /// slno values are.
                                    /// </summary>
                                    public int slno { get; set; }
                                    public long ImproveCost { get; set; }

                                    /// <summary>
                                    /// The date is kept as text and written exactly as set. No
                                    /// format is parsed or checked here, so an unreadable date
                                    /// passes through unchanged.
                                    /// </summary>
                                    public string ImproveDate { get; set; }

                                    /// <summary>
                                    /// The row-level value sits next to ImproveCost. No code here
                                    /// links the two or feeds this into TotalindexImprovecost.
                                    /// </summary>
                                    public long CostOfImpIndex { get; set; }
                                }
                            }

                            /// <summary>
                            /// Balance and BalanceForEiB are separate stored figures. Setting one
                            /// does not change the other.
                            /// </summary>
                            public long Balance { get; set; }
                            public long BalanceForEiB { get; set; }

                            /// <summary>
                            /// The type used here is declared directly inside ITRJSon further down
                            /// this file. A null value removes the whole ExemptionOrDednUs54 key
                            /// from the output.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                            public long CapgainonAssets { get; set; }

                            /// <summary>
                            /// Under default property naming, the underscore stays part of the JSON
                            /// key, so this property is written as "CapgainonAssets_1ea".
                            /// </summary>
                            public long CapgainonAssets_1ea { get; set; }
                            /// <summary>
                            /// These tax fields are plain stored values. Nothing in the class
                            /// derives TaxSec1121aiiB, TaxSec1121a or ExcessAmtSec1121a from
                            /// CapgainonAssets.
                            /// </summary>
                            public long TaxSec1121aiiB { get; set; }

                            public long TaxSec1121a { get; set; }
                            public long ExcessAmtSec1121a { get; set; }
                            /// <summary>
                            /// This property has no attribute, so a null value is handled by the
                            /// serializer settings, which write null by default.
                            /// </summary>
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                         
                        }
                    }

                    
                }

                /// <summary>
                /// Groups eight optional lists of deduction rows with a stored total and a
                /// conditional DeductPAN. Each list is omitted when null, so a claim that has no
                /// rows for a given key produces no array for it.
                /// </summary>
                public class DeducClaimInfoJson
                {
                    /// <summary>
                    /// This list and DeducClaimDtlsUs54F both hold DeducClaimDtls54n54FJson items.
                    /// Any change to that class therefore changes the shape of both JSON arrays.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54 { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54BJson> DeducClaimDtlsUs54B { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }

                    /// <summary>
                    /// The items here are DeducClaimDtls54ECn115FJson. Its four members match
                    /// DeducClaimDtls115FJson, which is the item type of DeducClaimDtlsUs115F.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54F { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54G { get; set; }

                    /// <summary>
                    /// This list uses DeducClaimDtls54GJson, the same item class as
                    /// DeducClaimDtlsUs54G, so both arrays share one element layout.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54GA { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls115FJson> DeducClaimDtlsUs115F { get; set; }

                    /// <summary>
                    /// This is a stored figure and is not summed from the AmtDeducted values in the
                    /// lists above. It is always written, as 0 if never set.
                    /// </summary>
                    public long TotDeductClaim { get; set; }
                    /// <summary>
                    /// Rows where the bank deposit details are optional. The three ShouldSerialize
                    /// methods remove DepositDate, AccountNo and IFSC from the JSON when they are
                    /// null or empty.
                    /// </summary>
                    public class DeducClaimDtls54n54FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }

                        public string DateofPurchase { get; set; }

                        public long AmtDeposited { get; set; }

                        public string DepositDate { get; set; }
                        /// <summary>
                        /// Newtonsoft looks up a method named ShouldSerialize followed by the
                        /// property name and skips the property when it returns false. If
                        /// DepositDate is "", the key is dropped. If it is " " (a single space),
                        /// the key is written, because IsNullOrEmpty does not trim. Renaming the
                        /// property without renaming this method breaks that link.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!(string.IsNullOrEmpty(DepositDate)))
                                return true;
                            else
                                return false;

                        }
                        public string AccountNo { get; set; }
                        /// <summary>
                        /// Same rule for AccountNo: a null or empty value leaves the key out, and
                        /// any other text, blanks included, is written. This only affects writing;
                        /// reading JSON ignores these methods.
                        /// </summary>
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!(string.IsNullOrEmpty(AccountNo)))
                                return true;
                            else
                                return false;

                        }
                        public string IFSC { get; set; }
                        /// <summary>
                        /// Same rule for IFSC, with no check on its length or characters. An empty
                        /// value simply removes the key.
                        /// </summary>
                        public bool ShouldSerializeIFSC()
                        {
                            if (!(string.IsNullOrEmpty(IFSC)))
                                return true;
                            else
                                return false;

                        }
                        /// <summary>
                        /// Unlike the three strings above, this long is always written, as 0 when
                        /// unset.
                        /// </summary>
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Has the same layout and the same three conditional bank fields as
                    /// DeducClaimDtls54n54FJson, except for the name of the cost field.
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
                            if (!(string.IsNullOrEmpty(DepositDate)))
                                return true;
                            else
                                return false;

                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!(string.IsNullOrEmpty(AccountNo)))
                                return true;
                            else
                                return false;

                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!(string.IsNullOrEmpty(IFSC)))
                                return true;
                            else
                                return false;

                        }
                        public long AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Uses DateofAcquisition where the other bank-detail rows use DateofTransfer.
                    /// Otherwise it follows the same serialization rules for DepositDate, AccountNo
                    /// and IFSC.
                    /// </summary>
                    public class DeducClaimDtlsUs54DJson
                    {
                        /// <summary>
                        /// A plain string written as set. A null value follows the serializer
                        /// settings, because no ShouldSerialize method covers it.
                        /// </summary>
                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        
                        public string DateofPurchase { get; set; }

                        public long AmtDeposited { get; set; }

                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!(string.IsNullOrEmpty(DepositDate)))
                                return true;
                            else
                                return false;

                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!(string.IsNullOrEmpty(AccountNo)))
                                return true;
                            else
                                return false;

                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!(string.IsNullOrEmpty(IFSC)))
                                return true;
                            else
                                return false;

                        }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Has no ShouldSerialize methods, so all four members are always emitted. The
                    /// string dates follow the serializer's null handling.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }

                        public long AmtInvested { get; set; }

                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Has exactly the members and conditional rules of DeducClaimDtls54n54FJson,
                    /// as a separate type with its own name.
                    /// </summary>
                    public class DeducClaimDtlsUs54FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                      
                        public string DateofPurchase { get; set; }

                        public long AmtDeposited { get; set; }

                        public string DepositDate { get; set; }
                        /// <summary>
                        /// Newtonsoft applies the same null-or-empty rule through this method for
                        /// this type whenever an instance of it is serialized.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!(string.IsNullOrEmpty(DepositDate)))
                                return true;
                            else
                                return false;

                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!(string.IsNullOrEmpty(AccountNo)))
                                return true;
                            else
                                return false;

                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!(string.IsNullOrEmpty(IFSC)))
                                return true;
                            else
                                return false;

                        }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Rows with DateofTransfer, CostofNewAsset and the optional bank details. Both
                    /// DeducClaimDtlsUs54G and DeducClaimDtlsUs54GA hold this type.
                    /// </summary>
                    public class DeducClaimDtls54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }

                        public string DateofPurchase { get; set; }

                        public long AmtDeposited { get; set; }

                        public string DepositDate { get; set; }
                        /// <summary>
                        /// Works like the other DepositDate checks: an empty or null date is left
                        /// out of the JSON object.
                        /// </summary>
                        public bool ShouldSerializeDepositDate()
                        {
                            if (!(string.IsNullOrEmpty(DepositDate)))
                                return true;
                            else
                                return false;

                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!(string.IsNullOrEmpty(AccountNo)))
                                return true;
                            else
                                return false;

                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!(string.IsNullOrEmpty(IFSC)))
                                return true;
                            else
                                return false;

                        }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Has the same members and rules as DeducClaimDtls54GJson, declared as a
                    /// separate type.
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
                            if (!(string.IsNullOrEmpty(DepositDate)))
                                return true;
                            else
                                return false;

                        }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo()
                        {
                            if (!(string.IsNullOrEmpty(AccountNo)))
                                return true;
                            else
                                return false;

                        }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC()
                        {
                            if (!(string.IsNullOrEmpty(IFSC)))
                                return true;
                            else
                                return false;

                        }
                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// Has the same four always-written members as DeducClaimDtls54ECn115FJson, as
                    /// a separate type.
                    /// </summary>
                    public class DeducClaimDtls115FJson
                    {
                        public string DateofTransfer { get; set; }

                        public long AmtInvested { get; set; }

                        public string DateofInvestment { get; set; }

                        public long AmtDeducted { get; set; }
                    }

                    /// <summary>
                    /// This lives on the claim-info object itself, not on a row, so it appears at
                    /// most once per claim block.
                    /// </summary>
                    public string DeductPAN { get; set; }
                    /// <summary>
                    /// Written with the test inverted compared with the row methods, but the result
                    /// is the same: a null or empty DeductPAN is omitted and any other value is
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeDeductPAN()
                    {
                        if (String.IsNullOrEmpty(DeductPAN))
                            return false;
                        else
                            return true;
                    }


                }

                /// <summary>
                /// Holds one object per rate bucket plus three summary objects. Each In object
                /// carries CurrYearIncome, set-off amounts from other buckets and CurrYrCapGain.
                /// Any of these objects that is null follows the serializer settings, since none
                /// has an attribute.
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
                    /// Lists all nine set-off buckets: five short-term and four long-term.
                    /// TotLossSetOffJson and LossRemainSetOffJson have the same nine members.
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
                    /// Has a set-off field for every short-term bucket except its own. This class
                    /// has no StclSetoff15Per, and InStcg20PerJson likewise has no StclSetoff20Per.
                    /// The same pattern holds for the other short-term In classes.
                    /// </summary>
                    public class InStcg15PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        /// <summary>
                        /// Stored next to the income and set-off fields. No code in this class
                        /// relates CurrYrCapGain to them.
                        /// </summary>
                        public long CurrYrCapGain { get; set; }
                    }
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
                    /// Long-term In classes take all five short-term set-offs plus the long-term
                    /// ones except their own. Here there are LtclSetOff12_5Per, LtclSetOff20Per and
                    /// LtclSetOffDTAARate, but no LtclSetOff10Per.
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
                    /// Following the same pattern, this class has LtclSetOff10Per, LtclSetOff20Per
                    /// and LtclSetOffDTAARate, and leaves out the 12_5Per field.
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
                    /// This class leaves out LtclSetOffDTAARate and keeps the other three long-term
                    /// set-offs, plus all five short-term ones.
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
                    /// Has the same nine fields as InLossSetOffJson. It is a separate type, so the
                    /// two can change independently.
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
                    /// Also has nine fields with the same names. Nothing here subtracts
                    /// TotLossSetOff from InLossSetOff to fill them.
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
                /// Holds ten wrapper objects, each with a single DateRange property of the same
                /// type. This makes every bucket serialize one level deeper than its date range.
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

                    /// <summary>
                    /// With default naming, an instance serializes as "ShortTermUnder15Per":
                    /// {"DateRange": {...}}. If DateRange is null, it is written according to the
                    /// serializer settings.
                    /// </summary>
                    public class ShortTermUnder15PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class ShortTermUnder20PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class ShortTermUnder30PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class ShortTermUnderAppRateJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class ShortTermUnderDTAARateJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class LongTermUnder10PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class LongTermUnder12_5PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class LongTermUnder20PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class LongTermUnderDTAARateJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    /// <summary>
                    /// This is the tenth wrapper and has the same one-property shape as the
                    /// short-term and long-term ones above.
                    /// </summary>
                    public class VDATrnsfGainsUnder30PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }

                 
                }
            }



            /// <summary>
            /// Declared directly inside ITRJSon rather than inside ScheduleCGFor23JSon.
            /// SaleofLandBuildDtlsJson uses it through its ExemptionOrDednUs54 property.
            /// </summary>
            public class ExemptionOrDednUs54JSon
            {
                /// <summary>
                /// A null list is omitted, while an empty list is written as [].
                /// ExemptionGrandTotal is written in either case.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }

                /// <summary>
                /// A stored value, not summed from the ExemptionAmount rows.
                /// </summary>
                public long ExemptionGrandTotal { get; set; }
                public class ExemptionOrDednUs54DtlsJson
                {
                    /// <summary>
                    /// The section code is free text. Nothing in the class restricts its values or
                    /// checks for duplicates across rows.
                    /// </summary>
                    public string ExemptionSecCode { get; set; }

                    public long ExemptionAmount { get; set; }
                }
            }

            /// <summary>
            /// Pairs a detail list with eleven aggregate longs. Every aggregate is set by the
            /// caller; no code here adds up the rows.
            /// </summary>
            public class Schedule112AJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112ADtlsJson> Schedule112ADtls { get; set; }

                public long SaleValue112A { get; set; }

                public long CostAcqWithoutIndx112A { get; set; }

                public long AcquisitionCost112A { get; set; }

                public long LTCGBeforelowerB1B2112A { get; set; }

                public long FairMktValueCapAst112A { get; set; }

                public long ExpExclCnctTransfer112A { get; set; }

                public long Deductions112A { get; set; }

                public long Balance112A { get; set; }

                public long Balance112ABE { get; set; }

                public long Balance112AAE { get; set; }

                public long TotalBalance112A { get; set; }
                /// <summary>
                /// Row figures mix types. Counts and per-unit prices are double, so they can hold
                /// fractions, while row totals are long. Writing a double such as 12.5 keeps its
                /// fraction in the JSON.
                /// </summary>
                public class Schedule112ADtlsJson
                {
                    public string ShareOnOrBefore { get; set; }
                    public string ShareTransferredOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    /// <summary>
                    /// NumSharesUnits and SalePricePerShareUnit are not multiplied here.
                    /// TotSaleValue is set on its own, so nothing in the class keeps the three
                    /// consistent.
                    /// </summary>
                    public double NumSharesUnits { get; set; }
                    public double SalePricePerShareUnit { get; set; }
                    public long TotSaleValue { get; set; }
                    public long CostAcqWithoutIndx { get; set; }
                    /// <summary>
                    /// AcquisitionCost is a double, while CostAcqWithoutIndx beside it is a long,
                    /// so the two are written in different numeric forms.
                    /// </summary>
                    public double AcquisitionCost { get; set; }
                    public long LTCGBeforelower6and11 { get; set; }
                    /// <summary>
                    /// The extra space before the property name has no effect. This double per-unit
                    /// value is stored independently of TotFairMktValueCapAst.
                    /// </summary>
                    public double  FairMktValuePerShareunit { get; set; }
                    public long TotFairMktValueCapAst { get; set; }
                    public double ExpExclCnctTransfer { get; set; }
                    public long TotalDeductions { get; set; }
                    /// <summary>
                    /// The row Balance is stored on its own and is not computed from the sale, cost
                    /// or deduction fields in this row.
                    /// </summary>
                    public long Balance { get; set; }

                }

            }

        }
    }
}

/*
 * These classes give JSON shapes for several schedules of the ITR7_22MainJson document. They are
 * plain property bags that Newtonsoft.Json turns into nested JSON objects and back, each nested
 * class becoming a nested object. Apart from a few ShouldSerialize methods, they hold no logic: no
 * totals are computed, no arithmetic is checked, and no field is validated. Callers must fill
 * every amount, including totals and after-set-off balances. Output size is controlled only in two
 * ways: NullValueHandling.Ignore attributes drop null lists and objects, and ShouldSerialize
 * methods drop zero or empty scalars.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR7_22MainJson
    {

        public partial class ITR7Json
        {
            #region ScheduleCYLA

            public partial class ScheduleCYLAJson
            {
                /// <summary>
                /// Wraps one head's row under the key IncCYLA, using the shape without a
                /// BusLossSetoff column. A null IncCYLA is written as null, because this property
                /// has no NullValueHandling setting.
                /// </summary>
                public class BusProfExclSpecProfJson
                {
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// Has the same shape as BusProfExclSpecProfJson. It is still a separate type, so
                /// changing one does not change the other.
                /// </summary>
                public class SpeculationIncomeJson
                {
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// Another head row that reuses BusIncCYLAJson. Its JSON therefore has no
                /// BusLossSetoff key.
                /// </summary>
                public class SpecifiedBusIncomeJson
                {
                    public BusIncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// Uses IncCYLAJson, which carries all three set-off columns. This differs from the
                /// business rows above, which carry only two.
                /// </summary>
                public class STCGJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// Has the same structure as STCGJson. Both point at the shared IncCYLAJson class,
                /// so adding a field there changes both outputs.
                /// </summary>
                public class LTCGJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// Uses OSIncCYLAJson, so this row lacks the OthSrcLossNoRaceHorseSetoff column.
                /// </summary>
                public class OthSrcExclRaceHorseLotteryJson
                {
                    public OSIncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// Uses the full IncCYLAJson shape, with all three set-off columns, even though
                /// OthSrcExclRaceHorseLotteryJson uses the reduced OS shape.
                /// </summary>
                public class ProfitFrmRaceHorseJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }
                /// <summary>
                /// Holds three current-year loss totals. They are written as given, never summed
                /// from the head rows.
                /// </summary>
                public class TotalCurYrJson
                {
                    /// <summary>
                    /// Being long, an unset total serializes as 0 rather than being omitted. This
                    /// holds for every long in these classes that lacks a ShouldSerialize method.
                    /// </summary>
                    public long TotHPlossCurYr { get; set; }
                    public long TotBusLoss { get; set; }
                    public long TotOthSrcLossNoRaceHorse { get; set; }
                }
                /// <summary>
                /// Holds the amounts of each loss type used in set-off. Together with
                /// TotalCurYrJson and LossRemAftSetOffJson it forms three parallel triplets:
                /// house-property, business and other-source. The field order matches across all
                /// three.
                /// </summary>
                public class TotalLossSetOffJson
                {
                    /// <summary>
                    /// Nothing here checks this value against TotHPlossCurYr or against the
                    /// per-head HPlossCurYrSetoff amounts. Keeping them consistent is up to the
                    /// caller.
                    /// </summary>
                    public long TotHPlossCurYrSetoff { get; set; }
                    public long TotBusLossSetoff { get; set; }
                    public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }
                /// <summary>
                /// Holds the balances left after set-off. The code does not derive them from the
                /// other triplets. For example, a total of 500 and a set-off of 200 leaves
                /// BalHPlossCurYrAftSetoff at whatever the caller assigned, or 0 if the caller
                /// assigned nothing.
                /// </summary>
                public class LossRemAftSetOffJson
                {
                    public long BalHPlossCurYrAftSetoff { get; set; }
                    public long BalBusLossAftSetoff { get; set; }
                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }
                /// <summary>
                /// Row shape without an other-source set-off column. Its JSON has four keys:
                /// income, house-property set-off, business set-off and the after-set-off figure.
                /// </summary>
                public class OSIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long BusLossSetoff { get; set; }
                    /// <summary>
                    /// Stored, not computed. With IncOfCurYrUnderThatHead 1000 and BusLossSetoff
                    /// 300, this field still serializes as 0 unless the caller sets it, for example
                    /// to 700.
                    /// </summary>
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// Row shape without a BusLossSetoff column. BusProfExclSpecProfJson,
                /// SpeculationIncomeJson and SpecifiedBusIncomeJson all use it.
                /// </summary>
                public class BusIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// Row shape without an HPlossCurYrSetoff column. Its remaining fields mirror the
                /// other row shapes in name and order.
                /// </summary>
                public class HPIncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// The widest row shape: it has all three set-off columns between the income figure
                /// and the after-set-off figure.
                /// </summary>
                public class IncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
            }
            #endregion

            #region Schedule PTI

            /// <summary>
            /// A single schedule object holding a list of detail rows.
            /// </summary>
            public class SchedulePTIJson
            {
                /// <summary>
                /// Has no NullValueHandling attribute, so a null list is written as null, while an
                /// empty list is written as [].
                /// </summary>
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                public class SchedulePTIDtlsJson
                {
                    /// <summary>
                    /// Typed long, so the JSON value is a number. Deserializing a non-numeric
                    /// string into it makes Newtonsoft.Json raise an error.
                    /// </summary>
                    public long BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// Each of the four income blocks is a separate nested object. Any one left
                    /// null serializes as null rather than being omitted.
                    /// </summary>
                    public IncFromHPJson IncFromHP { get; set; }
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    public IncOthSrcJson IncOthSrc { get; set; }
                    /// <summary>
                    /// Amount plus TDS pair. The capital-gains, other-source and 23FBB blocks
                    /// repeat this pair, each as its own distinct type.
                    /// </summary>
                    public class IncFromHPJson
                    {
                        public long AmountOfInc { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// Splits capital gains into short-term and long-term objects. The two classes
                    /// have identical fields but are separate types.
                    /// </summary>
                    public class CapitalGainsPTIJson
                    {
                        public ShortTermCGJson ShortTermCG { get; set; }
                    public LongTermCGJson LongTermCG { get; set; }
                        public class ShortTermCGJson
                        {
                            public long AmountOfInc { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        public class LongTermCGJson
                        {
                            public long AmountOfInc { get; set; }
                            public long TDSAmount { get; set; }
                        }

                    }
                    /// <summary>
                    /// Groups four claimed-income blocks. TotalSec23FBB and Sec23FBB share one
                    /// field layout, and SecB/SecC add a SectionCode around a nested amount block.
                    /// </summary>
                    public class IncClmdPTIJson
                    {
                        public TotalSec23FBBJson TotalSec23FBB { get; set; }
                        public Sec23FBBJson Sec23FBB { get; set; }
                        public SecBIncExmptDtlJson SecBIncExmptDtl { get; set; }
                        public SecCIncExmptDtlJson SecCIncExmptDtl { get; set; }
                        /// <summary>
                        /// Has the same three fields as Sec23FBBJson. Nothing here sums Sec23FBB
                        /// into TotalSec23FBB.
                        /// </summary>
                        public class TotalSec23FBBJson
                        {
                            public long AmountOfInc { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        public class Sec23FBBJson
                        {
                            public long AmountOfInc { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        /// <summary>
                        /// Nests its amounts one level deeper under SecBCIncExmptDtl, so the JSON
                        /// reads SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc.
                        /// </summary>
                        public class SecBIncExmptDtlJson {
                            public string SectionCode { get; set; }
                            public SecBCIncExmptDtlJson SecBCIncExmptDtl { get; set; }
                            /// <summary>
                            /// Is declared separately inside both SecBIncExmptDtlJson and
                            /// SecCIncExmptDtlJson. The two are distinct types with the same name,
                            /// so an instance of one cannot be assigned to the other's property.
                            /// </summary>
                            public class SecBCIncExmptDtlJson {
                                public long AmountOfInc { get; set; }
                                public long NetIncomeLoss { get; set; }
                                public long TDSAmount { get; set; }
                            }
                        }
                        /// <summary>
                        /// Mirrors SecBIncExmptDtlJson field for field. It has its own nested
                        /// SecBCIncExmptDtlJson type.
                        /// </summary>
                        public class SecCIncExmptDtlJson {
                            public string SectionCode { get; set; }
                            public SecBCIncExmptDtlJson SecBCIncExmptDtl { get; set; }
                            public class SecBCIncExmptDtlJson {
                                public long AmountOfInc { get; set; }
                                public long NetIncomeLoss { get; set; }
                                public long TDSAmount { get; set; }
                            }
                        }

                    }
                    /// <summary>
                    /// This IncOthSrcJson is scoped to SchedulePTIDtlsJson. It is unrelated to the
                    /// IncOthSrcJson nested in ScheduleFSIDtlsJson, which has different fields.
                    /// </summary>
                    public class IncOthSrcJson
                    {
                        public long AmountOfInc { get; set; }
                        public long TDSAmount { get; set; }
                    }

                }
            }
            #endregion

            #region Schedule SI(Income chargeable to tax at special rates)

            /// <summary>
            /// Holds a list of per-code rows plus two overall totals. The totals are written as
            /// given, not summed from the rows.
            /// </summary>
            public class ScheduleSIJson
            {
                /// <summary>
                /// When the list is null, the SplCodeRateTax key is left out of the JSON. An empty
                /// list still appears as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SplCodeRateTaxJson> SplCodeRateTax { get; set; }
                public long TotSplRateInc { get; set; }
                public long TotSplRateIncTax { get; set; }

                #region splCodeRateTax
                /// <summary>
                /// One row per code. Only SplTaxIncome is conditionally written; every other field
                /// always appears.
                /// </summary>
                public class SplCodeRateTaxJson
                {
                    /// <summary>
                    /// Declared as object, so Newtonsoft.Json writes the runtime value with its own
                    /// JSON type, a string as a string and a number as a number. A null is written
                    /// as null.
                    /// </summary>
                    public object SecCode { get; set; }
                    /// <summary>
                    /// The only double in this schedule, so it can carry a fractional rate, while
                    /// the income and tax amounts are whole longs.
                    /// </summary>
                    public double SplRatePercent { get; set; }
                    public long SplRateInc { get; set; }
                    public long SplTaxIncome { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json calls this by its ShouldSerialize-plus-property-name pattern
                    /// before writing SplTaxIncome. Zero omits the key, while any other value,
                    /// negatives included, keeps it. For example, 0 gives no SplTaxIncome key, and
                    /// 250 gives "SplTaxIncome": 250.
                    /// </summary>
                    public bool ShouldSerializeSplTaxIncome()
                    {
                        if (this.SplTaxIncome != 0)
                            return true;
                        else
                            return false;
                    }
                    public long SplRateIncTax { get; set; }
                }

                #endregion
            }
            #endregion

            #region Schedule 115TD(Computation of tax liability of Trust on accreted income under section 115TD and 115TE

            /// <summary>
            /// Holds flat long amounts, one conditional date string and an optional deposit block.
            /// No field here is computed from another, so totals such as FMVTotal and
            /// NetPaybleRefble must be set by the caller.
            /// </summary>
            public class Schedule115TDJson
            {

                public long FMVTotTrustInst { get; set; }
                public long LessTotLiaTrustInst { get; set; }
                public long NetValAsst { get; set; }
                public long FMVAsstAcqrdRfrdSec101 { get; set; }
                public long FMVAsstAcqPeriodFromDateCrtn { get; set; }
                public long FMVAsstTrnfsrdSec115TD2 { get; set; }
                public long FMVTotal { get; set; }
                public long LiabilityRespectofAsset4Above { get; set; }
                public long AccretedIncomeSection115TD { get; set; }
                public long AddIncPay115TDMarginalRate { get; set; }
                public long InterestPayable115TE { get; set; }
                public string SpecifiedDateUs115TD { get; set; }
                /// <summary>
                /// Found by Newtonsoft.Json's ShouldSerialize naming pattern. A null or empty date
                /// drops the SpecifiedDateUs115TD key entirely instead of writing null or "".
                /// </summary>
                public bool ShouldSerializeSpecifiedDateUs115TD()
                {
                    if (string.IsNullOrEmpty(this.SpecifiedDateUs115TD))
                        return false;
                    else
                        return true;
                }
                public long AddIncIntstPayb { get; set; }
                public long TaxIntstPaid { get; set; }
                public long NetPaybleRefble { get; set; }
                /// <summary>
                /// When no deposit block is set, the key is left out rather than written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }

                #region DepositofTaxAccInc
                /// <summary>
                /// Wraps the deposit rows in one more object, so the JSON path is
                /// DepositofTaxAccInc.DepositofTaxAccIncDtls[...]. Its list has no null handling,
                /// so a present block with a null list writes null.
                /// </summary>
                public class DepositofTaxAccIncJson
                {
                    public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }
                    public class DepositofTaxAccIncDtlsJson
                    {
                        public string DateDep { get; set; }
                        public string NameBankBranch { get; set; }
                        /// <summary>
                        /// Held as a number, so any leading zeros in the code are lost on output.
                        /// </summary>
                        public long BSRCode { get; set; }
                        public string SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }

                }
                #endregion
            }
            #endregion

            #region Schedule FSI

            /// <summary>
            /// Holds a list of per-country rows, each split into four income-head blocks and a
            /// country total.
            /// </summary>
            public class ScheduleFSIJson
            {
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    /// <summary>
                    /// Each head block carries the same four amounts plus a relief-section string.
                    /// The four classes are distinct types despite having identical fields.
                    /// </summary>
                    public IncFromHPJson IncFromHP { get; set; }
                    public IncFromBusinessJson IncFromBusiness { get; set; }
                    public IncCapGainJson IncCapGain { get; set; }
                    public IncOthSrcJson IncOthSrc { get; set; }
                    public TotalCountryWiseJson TotalCountryWise { get; set; }
                    /// <summary>
                    /// Scoped to ScheduleFSIDtlsJson, so it is a different type from
                    /// SchedulePTIJson's IncFromHPJson, which has only AmountOfInc and TDSAmount.
                    /// </summary>
                    public class IncFromHPJson
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                    }
                    public class IncFromBusinessJson
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }

                    }
                    public class IncCapGainJson
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                    }
                    public class IncOthSrcJson
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                    }
                    /// <summary>
                    /// Carries the four amounts without the DTAAReliefUs90or90A string. Its values
                    /// are not summed from the head blocks, so the caller must supply them.
                    /// </summary>
                    public class TotalCountryWiseJson
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                    }
                }
            }
            #endregion

            #region Schedule TR

            /// <summary>
            /// The class name ends in TR1, but its list serializes under the key ScheduleTR,
            /// holding ScheduleTRJson rows.
            /// </summary>
            public class ScheduleTR1Json
            {
                public List<ScheduleTRJson> ScheduleTR { get; set; }
                public long TotalTaxOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                public string TaxPaidOutsideIndFlg { get; set; }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// Newtonsoft.Json calls this before writing AmtTaxRefunded. A zero amount omits
                /// the key, and any non-zero amount writes it.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (AmtTaxRefunded != 0)
                        return true;
                    else
                        return false;
                }
                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// Drops AssmtYrTaxRelief when it is null or empty, in the same way as
                /// SpecifiedDateUs115TD in Schedule115TDJson.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(this.AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// One row per country. All six fields are always written, and a null string
                /// appears as null.
                /// </summary>
                public class ScheduleTRJson
                {
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public long TaxPaidOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndia { get; set; }
                    public string ReliefClaimedUsSection { get; set; }
                }
            }
            #endregion
        }

        #region Schedule FA

        /// <summary>
        /// Declared directly in ITR7_22MainJson rather than inside ITR7Json, as are the detail
        /// classes below it. Each of its ten lists is dropped from the JSON when null, so a caller
        /// can leave any category unset and that key disappears.
        /// </summary>
        public class ScheduleFAJson
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }

        }
        #endregion

        #region DetailsForiegnBank
        /// <summary>
        /// Row type for the DetailsForiegnBank list. The dates are plain strings, so no date format
        /// is enforced, and the balances and accrued interest are longs.
        /// </summary>
        public class DetailsForiegnBankJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string Bankname { get; set; }
            public string AddressOfBank { get; set; }
            public string ZipCode { get; set; }
            public string ForeignAccountNumber { get; set; }
            public string OwnerStatus { get; set; }
            public string AccOpenDate { get; set; }
            public long PeakBalanceDuringYear { get; set; }
            public long ClosingBalance { get; set; }
            public long IntrstAccured { get; set; }
        }

        #endregion

        #region DtlsForeignCustodialAcc

        /// <summary>
        /// Row type for custodial accounts. Unlike the bank rows, it adds GrossAmtPaidCredited and
        /// a NatureOfAmount string.
        /// </summary>
        public class DtlsForeignCustodialAccJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string FinancialInstName { get; set; }
            public string FinancialInstAddress { get; set; }
            public string ZipCode { get; set; }
            public string AccountNumber { get; set; }
            public string Status { get; set; }
            public string AccOpenDate { get; set; }
            public long PeakBalanceDuringPeriod { get; set; }
            public long ClosingBalance { get; set; }
            public long GrossAmtPaidCredited { get; set; }
            public string NatureOfAmount { get; set; }
        }
        #endregion

        #region DtlsForeignEquityDebtInterest
        /// <summary>
        /// Row type for equity and debt interests. It carries initial value, peak, closing, gross
        /// paid and gross proceeds as separate longs.
        /// </summary>
        public class DtlsForeignEquityDebtInterestJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string NameOfEntity { get; set; }
            public string AddressOfEntity { get; set; }
            public string ZipCode { get; set; }
            public string NatureOfEntity { get; set; }
            public string InterestAcquiringDate { get; set; }
            public long InitialValOfInvstmnt { get; set; }
            public long PeakBalanceDuringPeriod { get; set; }
            public long ClosingBalance { get; set; }
            public long TotGrossAmtPaidCredited { get; set; }
            public long TotGrossProceeds { get; set; }

        }
        #endregion

        #region DtlsForeignCashValueInsurance
        /// <summary>
        /// Row type for cash-value insurance. It has only one date string and two amounts.
        /// </summary>
        public class DtlsForeignCashValueInsuranceJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string FinancialInstName { get; set; }
            public string FinancialInstAddress { get; set; }
            public string ZipCode { get; set; }
            public string ContractDate { get; set; }
            public long CashValOrSurrenderVal { get; set; }
            public long TotGrossAmtPaidCredited { get; set; }

        }
        #endregion

        #region DetailsFinancialInterest

        /// <summary>
        /// Row type sharing its tail fields (IncTaxAmt, IncTaxSch, IncTaxSchNo) with the property
        /// and other-asset rows. The schedule number is stored as a string, not a number.
        /// </summary>
        public class DetailsFinancialInterestJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string NatureOfEntity { get; set; }
            public string NameOfEntity { get; set; }
            public string AddressOfEntity { get; set; }
            public string NatureOfInt { get; set; }
            public string DateHeld { get; set; }
            public long TotalInvestment { get; set; }
            public long IncFromInt { get; set; }
            public string NatureOfInc { get; set; }
            public long IncTaxAmt { get; set; }
            public string IncTaxSch { get; set; }
            public string IncTaxSchNo { get; set; }
        }
        #endregion

        #region DetailsImmovableProperty
        /// <summary>
        /// Row type that follows the same layout as DetailsFinancialInterestJson, with
        /// IncDrvProperty in place of IncFromInt.
        /// </summary>
        public class DetailsImmovablePropertyJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string AddressOfProperty { get; set; }
            public string Ownership { get; set; }
            public string DateOfAcq { get; set; }
            public long TotalInvestment { get; set; }
            public long IncDrvProperty { get; set; }
            public string NatureOfInc { get; set; }
            public long IncTaxAmt { get; set; }
            public string IncTaxSch { get; set; }
            public string IncTaxSchNo { get; set; }
        }
        #endregion

        #region DetailsOthAssets
        /// <summary>
        /// Row type with the same layout as the property rows. IncDrvAsset replaces IncDrvProperty.
        /// </summary>
        public class DetailsOthAssetsJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string NatureOfAsset { get; set; }
            public string Ownership { get; set; }
            public string DateOfAcq { get; set; }
            public long TotalInvestment { get; set; }
            public long IncDrvAsset { get; set; }
            public string NatureOfInc { get; set; }
            public long IncTaxAmt { get; set; }
            public string IncTaxSch { get; set; }
            public string IncTaxSchNo { get; set; }
        }
        #endregion

        #region DetailsOfAccntsHvngSigningAuth
        /// <summary>
        /// Row type where a flag string sits beside the accrued amount. Nothing here ties
        /// IncAccuredInAcc or IncOfferedAmt to the flag's value.
        /// </summary>
        public class DetailsOfAccntsHvngSigningAuthJson
        {
            public string NameOfInstitution { get; set; }
            public string AddressOfInstitution { get; set; }
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string NameMentionedInAccnt { get; set; }
            public string InstitutionAccountNumber { get; set; }
            public long PeakBalanceOrInvestment { get; set; }
            public string IncAccuredTaxFlag { get; set; }
            public long IncAccuredInAcc { get; set; }
            public long IncOfferedAmt { get; set; }
            public string IncOfferedSch { get; set; }
            public string IncOfferedSchNo { get; set; }
        }
        #endregion

        #region DetailsOfTrustOutIndiaTrustee
        /// <summary>
        /// Row type holding names and addresses of the trust, other trustees, settlor and
        /// beneficiaries, each as one string rather than as a list.
        /// </summary>
        public class DetailsOfTrustOutIndiaTrusteeJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string NameOfTrust { get; set; }
            public string AddressOfTrust { get; set; }
            public string NameOfOtherTrustees { get; set; }
            public string AddressOfOtherTrustees { get; set; }
            public string NameOfSettlor { get; set; }
            public string AddressOfSettlor { get; set; }
            public string NameOfBeneficiaries { get; set; }
            public string AddressOfBeneficiaries { get; set; }
            public string DateHeld { get; set; }
            public string IncDrvTaxFlag { get; set; }
            public long IncDrvFromTrust { get; set; }
            public long IncOfferedAmt { get; set; }
            public string IncOfferedSch { get; set; }
            public string IncOfferedSchNo { get; set; }
        }
        #endregion

        #region DetailsOfOthSourcesIncOutsideIndia
        /// <summary>
        /// Row type for other income derived abroad. Like the trust rows, it pairs a flag string
        /// with offered-amount and schedule fields.
        /// </summary>
        public class DetailsOfOthSourcesIncOutsideIndiaJson
        {
            public string CountryName { get; set; }
            public string CountryCode { get; set; }
            public string ZipCode { get; set; }
            public string NameOfPerson { get; set; }
            public string AddressOfPerson { get; set; }
            public long IncDerived { get; set; }
            public string NatureOfInc { get; set; }
            public string IncDrvTaxFlag { get; set; }
            public long IncOfferedAmt { get; set; }
            public string IncOfferedSch { get; set; }
            public string IncOfferedSchNo { get; set; }
        }
        #endregion

        #region Schedule SH
        public partial class ScheduleSHJson
        {
            /// <summary>
            /// A null ShrhldngUnlistedCompany is written as null, because this property has no
            /// NullValueHandling attribute, unlike the lists inside it.
            /// </summary>
            public ShrhldngUnlistedCompanyJson ShrhldngUnlistedCompany { get; set; }
            public partial class ShrhldngUnlistedCompanyJson
            {
                /// <summary>
                /// Each of the two lists is omitted when null, so an object with both lists null
                /// serializes as {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsSHEndPreviousYearUCJson> DtlsSHEndPreviousYearUC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsEquityShareEndPrvYrJson> DtlsEquityShareEndPrvYr { get; set; }

            }
        }
        #endregion
    }
}

/*
 * Declares data classes that Json.NET writes to JSON and reads back from it. Amounts are long
 * fields, and codes, names and flags are string fields. Two things shape the output. A
 * [JsonProperty(NullValueHandling = Ignore)] attribute drops a reference-typed property whose
 * value is null. A public bool ShouldSerializeX() method, which Json.NET finds by name and calls
 * before writing property X, drops blank strings and, in one case, a zero amount. No method here
 * computes one field from another or keeps shared state, so each object tree is exactly what its
 * caller filled in before serializing. Some rows exist both as nested types and as flat top-level
 * types with the same JSON key names.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;

namespace BriteRex.API21 {
    public partial class ITR6_26MainJson {
        public partial class ITRJSon {
            public partial class ScheduleEIJSon {
                public partial class OthersIncJSon {
                    public partial class OthersIncDtlEiJson {
                        /// <summary>
                        /// Json.NET calls this before writing Description, so a null or empty
                        /// Description produces no key at all, rather than "Description": null or
                        /// "". Returning false only affects writing: reading JSON that lacks the
                        /// key leaves the property at its default.
                        /// </summary>
                        public bool ShouldSerializeDescription() {
                            if (string.IsNullOrEmpty(Description))
                                return false;
                            else
                                return true;
                        }

                        /// <summary>
                        /// OthAmount is a long with no ShouldSerialize guard, so it is always
                        /// written, as 0 when never set.
                        /// </summary>
                        public long OthAmount { get; set; }
                    }
                }
            }
            /// <summary>
            /// Only holds the detail list. When the list is null, the wrapper itself still
            /// serializes, as an empty object {}.
            /// </summary>
            public class IncNotChrgblAsPerDTAAJSon {
                /// <summary>
                /// Ignore drops the key only for a null list. An empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncNotChrgblAsPerDTAADtlsJSon> IncNotChrgblAsPerDTAADtls { get; set; }
            }
            /// <summary>
            /// One row per item. AmountOfIncome is always written, and the three guarded strings
            /// are left out when blank. CountryName, CountryCodeExcludingIndia and HeadOfIncome
            /// have no guard or attribute, so their null handling follows the serializer's
            /// settings.
            /// </summary>
            public class IncNotChrgblAsPerDTAADtlsJSon {
                public long AmountOfIncome { get; set; }
                public string NatureOfIncome { get; set; }
                /// <summary>
                /// Both "" and null suppress NatureOfIncome. A whitespace value such as " " is
                /// still written, because IsNullOrEmpty does not trim.
                /// </summary>
                public bool ShouldSerializeNatureOfIncome() {
                    if (string.IsNullOrEmpty(NatureOfIncome))
                        return false;
                    else
                        return true;
                }
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string ArticleOfDTAA { get; set; }
                /// <summary>
                /// The method name must match the property name exactly. If either is renamed
                /// alone, Json.NET no longer finds the method and writes ArticleOfDTAA every time.
                /// </summary>
                public bool ShouldSerializeArticleOfDTAA() {
                    if (string.IsNullOrEmpty(ArticleOfDTAA))
                        return false;
                    else
                        return true;
                }
                public string HeadOfIncome { get; set; }
                public string TRCFlag { get; set; }
                /// <summary>
                /// TRCFlag is a string, not a bool, so an unset flag is simply omitted. A value
                /// such as "N" is still written, since only null and "" count as blank.
                /// </summary>
                public bool ShouldSerializeTRCFlag() {
                    if (string.IsNullOrEmpty(TRCFlag))
                        return false;
                    else
                        return true;
                }


            }
            /// <summary>
            /// Nested-type form of the schedule: the list holds detail rows, and each row's income
            /// parts are optional child objects.
            /// </summary>
            public class SchedulePTIJson {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SchedulePTIDtlsJson> SchedulePTIDtls { get; set; }
                /// <summary>
                /// The three strings in a row have no guard, so they follow the serializer's null
                /// handling, while each of the six child objects disappears when null. For example,
                /// a row with only IncFromHP set serializes its three strings and one IncFromHP
                /// object, and none of the other five keys.
                /// </summary>
                public class SchedulePTIDtlsJson {
                    public string InvstmntCvrdUs115UA115UB { get; set; }
                    public string BusinessName { get; set; }
                    public string BusinessPAN { get; set; }
                    /// <summary>
                    /// IncFromHP shares SchedulePTITypeJson with the six capital-gains buckets, so
                    /// a field added to that type appears in all seven places.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeJson IncFromHP { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalGainsPTIJson CapitalGainsPTI { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncClmdPTIJson IncClmdPTI { get; set; }
                    /// <summary>
                    /// IncOthSrc, OS_Dividend and OS_Others share the three-field
                    /// SchedulePTITypeOS23FBBJson. It lacks CurrYrLossShareByInvstFund, which
                    /// exists only in SchedulePTITypeJson.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson IncOthSrc { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SchedulePTITypeOS23FBBJson OS_Others { get; set; }

                    /// <summary>
                    /// Four-amount type. When the object itself is present, all four longs are
                    /// written, zeros included.
                    /// </summary>
                    public class SchedulePTITypeJson {
                        public long AmountOfInc { get; set; }
                        public long CurrYrLossShareByInvstFund { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// Each of the six buckets is an independent optional child. Setting
                    /// ShortTermCG does not fill STCG_Sec111A or STCG_Others, and no amount here is
                    /// derived from another bucket.
                    /// </summary>
                    public class CapitalGainsPTIJson {

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson ShortTermCG { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson STCG_Sec111A { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson STCG_Others { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LongTermCG { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LTCG_Sec112A { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeJson LTCG_Others { get; set; }
                    }
                    /// <summary>
                    /// TotalSec23FBB and Sec23FBB reuse the three-amount type. The two
                    /// exempt-detail children wrap that same amount type together with a
                    /// SectionCode string.
                    /// </summary>
                    public class IncClmdPTIJson {

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                    }
                    /// <summary>
                    /// Three-amount type used by the other-source parts, both 23FBB parts and the
                    /// exempt details. Its zeros are written whenever the object is present.
                    /// </summary>
                    public class SchedulePTITypeOS23FBBJson {
                        public long AmountOfInc { get; set; }
                        public long NetIncomeLoss { get; set; }
                        public long TDSAmount { get; set; }
                    }
                    /// <summary>
                    /// SectionCode has no ShouldSerialize guard, so unlike most strings in this
                    /// file a blank value is still written. Only the nested amount object is
                    /// dropped when null.
                    /// </summary>
                    public class SchedulePTIIncExmtTypeJson {
                        public string SectionCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }
                    }
                }
            }
            /// <summary>
            /// Flat form of the same row, declared directly under ITRJSon. Its child properties
            /// carry no NullValueHandling attribute, so unset children follow the serializer's null
            /// handling instead of always being dropped. Its JSON keys match those of the nested
            /// SchedulePTIDtlsJson, but the two are unrelated types and cannot be assigned to each
            /// other.
            /// </summary>
            public class SchedulePTIDtlsJSon {
                public string InvstmntCvrdUs115UA115UB { get; set; }
                public string BusinessName { get; set; }
                public string BusinessPAN { get; set; }
                public IncFromHPJSon IncFromHP { get; set; }
                public CapitalGainsPTIJSon CapitalGainsPTI { get; set; }
                public IncOthSrcJSon IncOthSrc { get; set; }
                public OS_DividendJSon OS_Dividend { get; set; }
                public OS_OthersJSon OS_Others { get; set; }
                /// <summary>
                /// Here IncClmdPTI has only the two 23FBB children. The exempt-detail children
                /// exist only on the nested IncClmdPTIJson.
                /// </summary>
                public IncClmdPTIJSon IncClmdPTI { get; set; }
            }
            /// <summary>
            /// Holds the same four amounts as SchedulePTITypeJson but is a separate class, so a
            /// change to one is not reflected in the other.
            /// </summary>
            public class IncFromHPJSon {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            /// <summary>
            /// Each of the six properties has its own class, although all six classes carry the
            /// same four long fields. A field added to one bucket class appears only under that
            /// bucket's key.
            /// </summary>
            public class CapitalGainsPTIJSon {
                public ShortTermCGJSOn ShortTermCG { get; set; }
                public STCG_Sec111AJSOn STCG_Sec111A { get; set; }
                public STCG_OthersJSon STCG_Others { get; set; }
                public LongTermCGJSon LongTermCG { get; set; }
                public LTCG_Sec112AJSon LTCG_Sec112A { get; set; }
                public LTCG_OthersJSOn LTCG_Others { get; set; }
            }
            public class ShortTermCGJSOn {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class STCG_Sec111AJSOn {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class STCG_OthersJSon {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class LongTermCGJSon {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class LTCG_Sec112AJSon {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class LTCG_OthersJSOn {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            /// <summary>
            /// The three other-source classes below share one three-amount layout but have no
            /// common base. Each must be edited on its own to keep them alike.
            /// </summary>
            public class IncOthSrcJSon {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class OS_DividendJSon {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class OS_OthersJSon {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            /// <summary>
            /// Holds only the two 23FBB parts, whose classes have identical fields.
            /// </summary>
            public class IncClmdPTIJSon {
                public Totalsec23fbb TotalSec23FBB { get; set; }
                public Sec23fbb Sec23FBB { get; set; }
            }
            public class Totalsec23fbb {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class Sec23fbb {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            /// <summary>
            /// Mixes string flags with long amounts. Nothing here derives BookProfUs115JB, any
            /// deemed-income value or TaxPayableUs115JB from the other fields, so each is written
            /// exactly as the caller assigned it.
            /// </summary>
            public class ScheduleMATJSon {
                public string PLAcntPrepSchedVICompAct { get; set; }
                public string PLAcctFlg { get; set; }
                public string PLAcntPrepAsperAGM { get; set; }
                public long ProfAfterTaxPLAcnt { get; set; }
                /// <summary>
                /// Additions, Deducts and AdditionsProfUs115JB have no NullValueHandling attribute,
                /// so a null child follows the serializer's null handling. DeductionsProfUs115JB is
                /// the only child here that is always left out when null.
                /// </summary>
                public AdditionsJSon Additions { get; set; }
                public DeductsJSOn Deducts { get; set; }
                public long BookProfUs115JB { get; set; }
                public string FinancialStamentFlag { get; set; }
                public AdditionsProfUs115JBJSon AdditionsProfUs115JB { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsProfUs115JBJSon DeductionsProfUs115JB { get; set; }
                public long DeemedTotalIncUs115JB { get; set; }
                public long DeemedTotalIncUs115JBIFSC { get; set; }
                public long DeemedTotalIncUs115JBOther { get; set; }
                public long TaxPayableUs115JB { get; set; }
            }
            /// <summary>
            /// Fourteen amount fields. TotAdditions is a plain stored value and is not summed from
            /// the other thirteen.
            /// </summary>
            public class AdditionsJSon {
                public long ITPaidInclDefTax { get; set; }
                public long ResvrNo33AC { get; set; }
                public long ProvUncertainLiab { get; set; }
                public long ProvLossOfSubsComp { get; set; }
                public long DividendPaidOrProposed { get; set; }
                public long ExpendExempIncUs10s { get; set; }
                public long ExpAopBoi { get; set; }
                public long ExpClauseFb { get; set; }
                public long NotLossClauseFc { get; set; }
                public long NotLossUs115bbf { get; set; }
                public long DepreciatAttribToRevalAsset { get; set; }
                public long GainClauseK { get; set; }
                public long Others { get; set; }
                public long TotAdditions { get; set; }
            }
            /// <summary>
            /// Twelve amount fields. TotDeducts is stored as assigned and is not summed from the
            /// other eleven.
            /// </summary>
            public class DeductsJSOn {
                public long AmtWithdrawFromResvrIfCredPL { get; set; }
                public long IncExempIncUs10s { get; set; }
                public long AmtWithdrawFromResvrIfCredPLNoAttrib { get; set; }
                public long ShareIncAopBoi { get; set; }
                public long IncClauseiid { get; set; }
                public long NotGainClauseiie { get; set; }
                public long LossTrnsClauseiif { get; set; }
                public long LossTrnsClauseiig { get; set; }
                public long UnAbsorbedDepreciat { get; set; }
                public long ProSickIndustryOrExcedAccumLos { get; set; }
                public long Others { get; set; }
                public long TotDeducts { get; set; }
            }
            public class AdditionsProfUs115JBJSon {
                public long AmountsCredited { get; set; }
                public long AmountsDebited { get; set; }
                public long OneFifthTransitionAmt { get; set; }
                public long OthersInclResidualAdjust { get; set; }
                public long TotalAdditions { get; set; }
            }
            /// <summary>
            /// Has the same five fields as AdditionsProfUs115JBJSon, including one named
            /// TotalAdditions, so this object's total is written under the key "TotalAdditions".
            /// </summary>
            public class DeductionsProfUs115JBJSon {
                public long AmountsCredited { get; set; }
                public long AmountsDebited { get; set; }
                public long OneFifthTransitionAmt { get; set; }
                public long OthersInclResidualAdjust { get; set; }
                public long TotalAdditions { get; set; }
            }
            /// <summary>
            /// Current-year amounts sit beside an optional list of per-year rows. The Tot fields
            /// are stored values and are not summed from the rows.
            /// </summary>
            public class ScheduleMATCJSon {
                public long TaxUs115JBCurrAssYr { get; set; }
                public long TaxOthProvCurrAssYr { get; set; }
                public long AmtOfTaxWithCred { get; set; }
                /// <summary>
                /// A null list drops the key. Each UtilMATCredAvlJSon is one row, distinguished
                /// only by its AssYr string.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UtilMATCredAvlJSon> UtilMATCredAvl { get; set; }
                public string CurAssYr { get; set; }
                /// <summary>
                /// CurAssYr is omitted when null or empty, while the long fields around it are
                /// always written.
                /// </summary>
                public bool ShouldSerializeCurAssYr() {
                    if (string.IsNullOrEmpty(CurAssYr))
                        return false;
                    else
                        return true;
                }
                public long MATCredGrossCurAY { get; set; }
                public long BalMATCredCFCurAY { get; set; }
                public long TotMatCredGross { get; set; }
                public long TotMatCredSetOff { get; set; }
                public long TotMatCredBF { get; set; }
                public long TotMatCredUtilCurrYr { get; set; }
                public long TotBalMATCredCF { get; set; }
                public long AmtTaxCredUs115JAA { get; set; }
                public long AmtMATLiabAllAssYrAvailSubseqYr { get; set; }
            }
            /// <summary>
            /// AssYr has no guard, so a blank year string is written as given. The five amounts are
            /// always written.
            /// </summary>
            public class UtilMATCredAvlJSon {
                public string AssYr { get; set; }
                public long MATCredGross { get; set; }
                public long MATCredSetOff { get; set; }
                public long MATCredBF { get; set; }
                public long MATCredUtilCurrYr { get; set; }
                public long BalMATCredCF { get; set; }
            }
            /// <summary>
            /// Amounts plus an optional list of deposit rows. TotalAmountDeposited is stored as
            /// assigned and is not computed from the rows' Amount values.
            /// </summary>
            public class ScheduleTPSAJSon {
                public long AmtPrimaryAdjUs92CE_2A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long AdditionalIncTax18PercAbove { get; set; }
                public long Surcharge12Perc { get; set; }
                public long HealthEducationCess { get; set; }
                public long TotalAdditionalTax { get; set; }
                public long TaxesPaid { get; set; }
                public long NetTaxPayable { get; set; }
                /// <summary>
                /// DtlsTaxesPaid is left out only when null. An empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
                public long TotalAmountDeposited { get; set; }
                /// <summary>
                /// DateDep is a plain string, so its text is written exactly as the caller set it,
                /// with no date formatting applied on output.
                /// </summary>
                public class DtlsTaxesPaidJson {
                    public string BSRCode { get; set; }
                    public string BankBranchName { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amount { get; set; }
                }
            }
            /// <summary>
            /// Four amounts. TotBBSPayable is stored, not computed from the other three.
            /// </summary>
            public class Taxpayondividdeclarorpaid1JSon {
                public long AddLITPayUs115QA { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                public long TotBBSPayable { get; set; }
            }
            /// <summary>
            /// Amounts, one guarded date string and an optional deposit block. Totals such as
            /// FMVTotal and NetPaybleRefble are stored values, not derived here.
            /// </summary>
            public class Schedule115TDJson {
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
                /// SpecifiedDateUs115TD is dropped when null or empty. Any other text, date-like or
                /// not, is written unchanged.
                /// </summary>
                public bool ShouldSerializeSpecifiedDateUs115TD() {
                    if (string.IsNullOrEmpty(SpecifiedDateUs115TD))
                        return false;
                    else
                        return true;

                }
                public long AddIncIntstPayb { get; set; }
                public long TaxIntstPaid { get; set; }
                public long NetPaybleRefble { get; set; }
                /// <summary>
                /// A null DepositofTaxAccInc drops the key. A non-null block whose list is null
                /// serializes as {}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }
                public class DepositofTaxAccIncJson {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }
                    /// <summary>
                    /// Deposit row. The three strings have no guard and follow the serializer's
                    /// null handling, and both longs are always written.
                    /// </summary>
                    public class DepositofTaxAccIncDtlsJson {
                        public string DateDep { get; set; }
                        public string NameBankBranch { get; set; }
                        public string BSRCode { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }
                }
            }
            /// <summary>
            /// A list of per-country rows, dropped only when null.
            /// </summary>
            public class ScheduleFSIJson {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                /// <summary>
                /// Each row has four income children of one shared type plus a total. The children
                /// have no NullValueHandling, so unset ones follow the serializer's null handling.
                /// TotalCountryWise is not summed from the four children.
                /// </summary>
                public class ScheduleFSIDtlsJson {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public ScheduleFSIIncType IncFromHP { get; set; }
                    public ScheduleFSIIncType IncFromBusiness { get; set; }
                    public ScheduleFSIIncType IncCapGain { get; set; }
                    public ScheduleFSIIncType IncOthSrc { get; set; }
                    public TotalcountrywiseJSon TotalCountryWise { get; set; }
                    public class ScheduleFSIIncType {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                        /// <summary>
                        /// Runs separately for each of the four income children, so one child can
                        /// carry DTAAReliefUs90or90A while another omits it.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A() {
                            if (string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                return false;
                            else
                                return true;
                        }
                    }
                    /// <summary>
                    /// Has the same four amounts as ScheduleFSIIncType but no relief string, so a
                    /// total carries no relief-section value.
                    /// </summary>
                    public class TotalcountrywiseJSon {
                        public long IncFrmOutsideInd { get; set; }

                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }

                        public long TaxReliefinInd { get; set; }


                    }
                }
            }
            /// <summary>
            /// Per-country rows plus totals. TotalTaxOutsideIndia and the relief totals are stored
            /// values, not sums over ScheduleTR.
            /// </summary>
            public class ScheduleTR1JSon {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJSon> ScheduleTR { get; set; }
                public long TotalTaxOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                public string TaxPaidOutsideIndFlg { get; set; }
                /// <summary>
                /// TaxPaidOutsideIndFlg is omitted when null or empty.
                /// </summary>
                public bool ShouldSerializeTaxPaidOutsideIndFlg() {
                    if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg))
                        return false;
                    else
                        return true;
                }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// The only numeric guard in this file. A value of 0 drops the key, while 2500 is
                /// written as "AmtTaxRefunded": 2500, and so is -1, since the test is != 0. On
                /// reading, an absent key leaves the long at 0, so zero round-trips as absence.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded() {
                    if (AmtTaxRefunded != 0)
                        return true;
                    else
                        return false;
                }
                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// AssmtYrTaxRelief is omitted when null or empty, independently of AmtTaxRefunded.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief() {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// Per-country row. ReliefClaimedUsSection and the other strings have no guard and
            /// follow the serializer's null handling.
            /// </summary>
            public class ScheduleTRJSon {
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string TaxIdentificationNo { get; set; }
                public long TaxPaidOutsideIndia { get; set; }
                public long TaxReliefOutsideIndia { get; set; }
                public string ReliefClaimedUsSection { get; set; }
            }
            public partial class ScheduleFAJSon {
                /// <summary>
                /// Each of these two lists is left out when null and written as [] when empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJSon> DetailsForiegnBank { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJSon> DtlsForeignCustodialAcc { get; set; }
            }
        }
    }
}

/*
 * Defines the nested classes that Newtonsoft.Json maps to and from the objects and arrays of a
 * return document. The document's sections include per-head income figures and capital gain
 * subdivisions, book-profit and credit schedules, buyback and deposit details, foreign income and
 * relief, and foreign asset lists. The classes hold only auto-properties plus a few
 * ShouldSerialize methods, so they compute nothing and share no state. Nesting of classes and
 * properties mirrors the nesting of JSON objects, and each List property becomes a JSON array.
 * Output is trimmed in two ways: JsonProperty NullValueHandling.Ignore drops null members, and
 * ShouldSerialize methods, which the serializer calls while writing, drop empty strings or a zero
 * amount.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Linq;
using Formatting = Newtonsoft.Json.Formatting;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR6_24MainJson
    {

        public partial class ITRJSon
        {

            public partial class IncFromHPJSon
            {
               
                /// <summary>
                /// Being a signed long, this can hold a negative figure for a loss. Nothing here
                /// checks its sign or range.
                /// </summary>
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            /// <summary>
            /// Groups six sub-objects under one capital gains node. None of them carries
            /// NullValueHandling.Ignore, so with default serializer settings a null sub-object is
            /// written as JSON null rather than left out. When reading, a missing key leaves the
            /// property null, so callers must check before reading its amounts.
            /// </summary>
            public class CapitalGainsPTIJSon
            {
                /// <summary>
                /// The property name, not the class name, becomes the JSON key, so this is written
                /// as "ShortTermCG".
                /// </summary>
                public ShortTermCGJSOn ShortTermCG { get; set; }
                public STCG_Sec111AJSOn STCG_Sec111A { get; set; }
                public STCG_OthersJSon STCG_Others { get; set; }
                public LongTermCGJSon LongTermCG { get; set; }
                public LTCG_Sec112AJSon LTCG_Sec112A { get; set; }
                public LTCG_OthersJSOn LTCG_Others { get; set; }
            }


            /// <summary>
            /// The six capital gain classes have the same four amounts but are separate types. A
            /// value from one can't be assigned to another without copying field by field, and
            /// reshaping one leaves the others unchanged.
            /// </summary>
            public class ShortTermCGJSOn
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                /// <summary>
                /// NetIncomeLoss is not derived from AmountOfInc or CurrYrLossShareByInvstFund
                /// here. Whatever fills the object must set all three consistently itself.
                /// </summary>
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            public class STCG_Sec111AJSOn
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            public class STCG_OthersJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }
            public class LongTermCGJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            public class LTCG_Sec112AJSon
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            public class LTCG_OthersJSOn
            {
                public long AmountOfInc { get; set; }
                public long CurrYrLossShareByInvstFund { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            /// <summary>
            /// The other-sources shapes (this one, OS_DividendJSon and OS_OthersJSon) carry only
            /// three amounts, with no fund loss share. Unset amounts serialize as 0, not as absent
            /// keys.
            /// </summary>
            public class IncOthSrcJSon
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            public class OS_DividendJSon
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }


            public class OS_OthersJSon
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }
            }

            /// <summary>
            /// The property types are Totalsec23fbb and Sec23fbb, but the keys written are the
            /// property names TotalSec23FBB and Sec23FBB.
            /// </summary>
            public class IncClmdPTIJSon
            {
                public Totalsec23fbb TotalSec23FBB { get; set; }
                public Sec23fbb Sec23FBB { get; set; }
            }

            public class Totalsec23fbb
            {
                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }

            }

            public class Sec23fbb
            {

                public long AmountOfInc { get; set; }
                public long NetIncomeLoss { get; set; }
                public long TDSAmount { get; set; }

            }

            /// <summary>
            /// Mixes string flags with long amounts. Additions, Deducts and AdditionsProfUs115JB
            /// are written as JSON null when unset. DeductionsProfUs115JB is the only nested object
            /// here that is left out entirely when null.
            /// </summary>
            public class ScheduleMATJSon
            {
                /// <summary>
                /// The flag strings have no ShouldSerialize method, so a null flag is written as
                /// JSON null and an empty one as "".
                /// </summary>
                public string PLAcntPrepSchedVICompAct { get; set; }
                public string PLAcctFlg { get; set; }
                public string PLAcntPrepAsperAGM { get; set; }
                public long ProfAfterTaxPLAcnt { get; set; }
                public AdditionsJSon Additions { get; set; }
                public DeductsJSOn Deducts { get; set; }
                public long BookProfUs115JB { get; set; }
                public string FinancialStamentFlag { get; set; }
                public AdditionsProfUs115JBJSon AdditionsProfUs115JB { get; set; }
                /// <summary>
                /// Ignore applies only when writing, and only to a null reference. An allocated but
                /// all-zero object is still written with every amount as 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsProfUs115JBJSon DeductionsProfUs115JB { get; set; }
                public long DeemedTotalIncUs115JB { get; set; }
                public long DeemedTotalIncUs115JBIFSC { get; set; }
                public long DeemedTotalIncUs115JBOther { get; set; }
                public long TaxPayableUs115JB { get; set; }
            }

            /// <summary>
            /// TotAdditions is a stored field and is not summed from the other amounts. For
            /// example, with ITPaidInclDefTax = 100, Others = 50 and every other item 0, the caller
            /// must set TotAdditions to 150 itself, or the written total stays 0.
            /// </summary>
            public class AdditionsJSon
            {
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
            /// Like the additions class, TotDeducts is not computed from the eleven items above it.
            /// The code that fills the object keeps the total in step.
            /// </summary>
            public class DeductsJSOn
            {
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

            /// <summary>
            /// TotalAdditions is stored, not derived from the four amounts above it.
            /// </summary>
            public class AdditionsProfUs115JBJSon
            {
                public long AmountsCredited { get; set; }
                public long AmountsDebited { get; set; }
                public long OneFifthTransitionAmt { get; set; }
                public long OthersInclResidualAdjust { get; set; }
                public long TotalAdditions { get; set; }
            }

            /// <summary>
            /// Has the same five properties as the additions class, including a total named
            /// TotalAdditions, so both objects write a key of that name.
            /// </summary>
            public class DeductionsProfUs115JBJSon
            {
                public long AmountsCredited { get; set; }
                public long AmountsDebited { get; set; }
                public long OneFifthTransitionAmt { get; set; }
                public long OthersInclResidualAdjust { get; set; }
                public long TotalAdditions { get; set; }
            }

            /// <summary>
            /// Holds both per-year rows (UtilMATCredAvl) and the totals over them. The Tot
            /// properties are not summed from the list and must be kept in step with the rows by
            /// the caller.
            /// </summary>
            public class ScheduleMATCJSon
            {
                public long TaxUs115JBCurrAssYr { get; set; }
                public long TaxOthProvCurrAssYr { get; set; }
                public long AmtOfTaxWithCred { get; set; }
                /// <summary>
                /// Ignore drops only a null list. An empty list is still written as [], so leave it
                /// null when no rows should appear.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UtilMATCredAvlJSon> UtilMATCredAvl { get; set; }
                public string CurAssYr { get; set; }
                /// <summary>
                /// Newtonsoft finds this method by its name, ShouldSerialize plus the property
                /// name, and skips CurAssYr when it returns false. For example, null and "" are
                /// skipped, but " " is not empty and is written as " ". Reading JSON does not call
                /// it.
                /// </summary>
                public bool ShouldSerializeCurAssYr()
                { if (string.IsNullOrEmpty(CurAssYr)) return false; else return true; }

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
            /// One row per assessment year. Rows are written in list order and nothing here sorts
            /// them or rejects a repeated AssYr.
            /// </summary>
            public class UtilMATCredAvlJSon
            {
                /// <summary>
                /// Kept as a string, so no format check or parsing happens here.
                /// </summary>
                public string AssYr { get; set; }
                public long MATCredGross { get; set; }
                public long MATCredSetOff { get; set; }
                public long MATCredBF { get; set; }
                public long MATCredUtilCurrYr { get; set; }
                public long BalMATCredCF { get; set; }

            }

            /// <summary>
            /// Wraps the buyback rows in one array under the key "BBS". The array is dropped when
            /// the list is null.
            /// </summary>
            public class ScheduleBBSJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BBSJSon> BBS { get; set; }

                /// <summary>
                /// Nested inside ScheduleBBSJSon, so code outside refers to it as
                /// ScheduleBBSJSon.BBSJSon.
                /// </summary>
                public class BBSJSon
                {
                    /// <summary>
                    /// The date is a string written exactly as stored. No date parsing or format is
                    /// applied.
                    /// </summary>
                    public string DateOfDeclareDividProfDomesComp { get; set; }
                    public long CmpBuyBckShrAmt { get; set; }
                    public long CmpRecShrAmt { get; set; }
                    public long CmpDistIncm { get; set; }
                    /// <summary>
                    /// Refers to the class declared at the ITRJSon level, not a nested one. When
                    /// null, the key is left out.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Taxpayondividdeclarorpaid1JSon TaxPayOnDividDeclarOrPaid { get; set; }
                    public long IntPayUs115QB { get; set; }
                    public long AddLITPlusIntrestPayable { get; set; }
                    /// <summary>
                    /// TotalOfBBS and NetBBSPayableOrRefund are stored values and are not computed
                    /// from the amounts above.
                    /// </summary>
                    public long TotalOfBBS { get; set; }
                    public long TaxAndInterestPaid { get; set; }
                    public long NetBBSPayableOrRefund { get; set; }

                    /// <summary>
                    /// Each element is one deposit row. Null drops the key, and an empty list
                    /// writes [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TaxPaymentOnDDTndBBSJson> TaxPaymentOnDDTndBBS { get; set; }

                    /// <summary>
                    /// Nested inside BBSJSon, so its full name runs through
                    /// ScheduleBBSJSon.BBSJSon.
                    /// </summary>
                    public class TaxPaymentOnDDTndBBSJson
                    {
                        public string DateDep { get; set; }

                        /// <summary>
                        /// When a row has no bank object, the key is omitted instead of being
                        /// written as null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NameOfBankAndBranchJSOn NameOfBankAndBranch { get; set; }
                        /// <summary>
                        /// BSRCode is a string, so its characters are kept exactly as given.
                        /// </summary>
                        public string BSRCode { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amt { get; set; }

                        public class NameOfBankAndBranchJSOn
                        {
                            public string NameOfBank { get; set; }
                            public string NameOfBranch { get; set; }
                        }
                    }
                }
            }

            /// <summary>
            /// The tax components and TotalAdditionalTax are independent stored longs. The class
            /// does not add them up or derive NetTaxPayable from TaxesPaid.
            /// </summary>
            public class ScheduleTPSAJSon
            {
                public long AmtPrimaryAdjUs92CE_2A { get; set; }
                /// <summary>
                /// A long can never be null, so the Ignore setting never drops this value, and a
                /// zero is still written as 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long AdditionalIncTax18PercAbove { get; set; }
                public long Surcharge12Perc { get; set; }
                public long HealthEducationCess { get; set; }
                public long TotalAdditionalTax { get; set; }
                public long TaxesPaid { get; set; }
                public long NetTaxPayable { get; set; }

                /// <summary>
                /// Deposit rows are omitted as a whole only when the list is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }

                public class DtlsTaxesPaidJson
                {
                    public string BSRCode { get; set; }
                    public string BankBranchName { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amount { get; set; }
                }

                /// <summary>
                /// Declared after the nested class, but it is still a property of ScheduleTPSAJSon,
                /// not of DtlsTaxesPaidJson.
                /// </summary>
                public long TotalAmountDeposited { get; set; }
            }

            /// <summary>
            /// Used by BBSJSon.TaxPayOnDividDeclarOrPaid. TotBBSPayable is stored as given and not
            /// summed from the surcharge and cess amounts.
            /// </summary>
            public class Taxpayondividdeclarorpaid1JSon
            {
                public long AddLITPayUs115QA { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                public long TotBBSPayable { get; set; }
            }

            /// <summary>
            /// The values and totals here (NetValAsst, FMVTotal, NetPaybleRefble and others) are
            /// all stored fields. None is calculated from the rest inside this class.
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
                /// SpecifiedDateUs115TD is left out when null or "". Any other string, even one
                /// that is not a date, is written.
                /// </summary>
                public bool ShouldSerializeSpecifiedDateUs115TD()
                { if (string.IsNullOrEmpty(SpecifiedDateUs115TD)) return false; else return true; }
                public long AddIncIntstPayb { get; set; }
                public long TaxIntstPaid { get; set; }
                public long NetPaybleRefble { get; set; }

                /// <summary>
                /// Omission works at two levels. A null DepositofTaxAccInc drops the key. A present
                /// object with a null list is written as {}, and a present object with an empty
                /// list is written as {"DepositofTaxAccIncDtls":[]}.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }

                public class DepositofTaxAccIncJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }

                    public class DepositofTaxAccIncDtlsJson
                    {
                        public string DateDep { get; set; }
                        public string NameBankBranch { get; set; }
                        public string BSRCode { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }
                }
            }

            /// <summary>
            /// Each list element describes one country, with four income heads and a country-wise
            /// total.
            /// </summary>
            public class ScheduleFSIJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }

                public class ScheduleFSIDtlsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }

                    /// <summary>
                    /// The four heads share the ScheduleFSIIncType type, but each property is its
                    /// own instance. Its ShouldSerialize check is run separately for each head.
                    /// </summary>
                    public ScheduleFSIIncType IncFromHP { get; set; }
                    public ScheduleFSIIncType IncFromBusiness { get; set; }
                    public ScheduleFSIIncType IncCapGain { get; set; }
                    public ScheduleFSIIncType IncOthSrc { get; set; }

                    /// <summary>
                    /// The totals object is not computed from the four heads. It is written as JSON
                    /// null when unset.
                    /// </summary>
                    public TotalcountrywiseJSon TotalCountryWise { get; set; }

                    /// <summary>
                    /// Nested two levels deep, so outside code names it through
                    /// ScheduleFSIJson.ScheduleFSIDtlsJson.
                    /// </summary>
                    public class ScheduleFSIIncType
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                        public string DTAAReliefUs90or90A { get; set; }
                        /// <summary>
                        /// Drops DTAAReliefUs90or90A from this head's object when it is null or "".
                        /// The four long amounts are always written.
                        /// </summary>
                        public bool ShouldSerializeDTAAReliefUs90or90A()
                        { if (string.IsNullOrEmpty(DTAAReliefUs90or90A)) return false; else return true; }
                    }

                    /// <summary>
                    /// Has the same four amounts as ScheduleFSIIncType but no relief-section
                    /// string, so no key of that name appears in the total.
                    /// </summary>
                    public class TotalcountrywiseJSon
                    {
                        public long IncFrmOutsideInd { get; set; }
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                    }
                }
            }

            /// <summary>
            /// Combines the per-country relief rows with the totals. Three ShouldSerialize methods
            /// control three separate properties, and each decision is made on its own.
            /// </summary>
            public class ScheduleTR1JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJSon> ScheduleTR { get; set; }
                /// <summary>
                /// These totals are stored fields, not sums over the ScheduleTR rows.
                /// </summary>
                public long TotalTaxOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }

                public long TaxReliefOutsideIndiaNotDTAA { get; set; }

                public string TaxPaidOutsideIndFlg { get; set; }

                /// <summary>
                /// TaxPaidOutsideIndFlg is omitted when null or "".
                /// </summary>
                public bool ShouldSerializeTaxPaidOutsideIndFlg()
                { if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg)) return false; else return true; }
                public long AmtTaxRefunded { get; set; }

                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// AssmtYrTaxRelief is dropped when null or "". Since this is independent of
                /// AmtTaxRefunded, either key can appear without the other.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                { if (string.IsNullOrEmpty(AssmtYrTaxRelief)) return false; else return true; }

                /// <summary>
                /// Where this method sits in the class does not matter; the serializer matches it
                /// to AmtTaxRefunded by name. Only 0 is omitted, so -5 and 5 are both written.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                { if (this.AmtTaxRefunded != 0) return true; else return false; }
            }


            /// <summary>
            /// One element of ScheduleTR1JSon.ScheduleTR. ReliefClaimedUsSection has no
            /// ShouldSerialize method, so a null value is written as JSON null.
            /// </summary>
            public class ScheduleTRJSon
            {
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string TaxIdentificationNo { get; set; }
                public long TaxPaidOutsideIndia { get; set; }
                public long TaxReliefOutsideIndia { get; set; }
                public string ReliefClaimedUsSection { get; set; }
            }


            /// <summary>
            /// Each of the ten asset lists is optional. A null list drops its key, and an empty
            /// list writes [].
            /// </summary>
            public class ScheduleFAJSon
            {
                /// <summary>
                /// The key is written as spelled here, DetailsForiegnBank, and incoming JSON must
                /// use the same spelling for it to be read into this property.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJSon> DetailsForiegnBank { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJSon> DtlsForeignCustodialAcc { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignEquityDebtInterestJSon> DtlsForeignEquityDebtInterest { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCashValueInsuranceJSon> DtlsForeignCashValueInsurance { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsFinancialInterestJSon> DetailsFinancialInterest { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsImmovablePropertyJSon> DetailsImmovableProperty { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOthAssetsJSon> DetailsOthAssets { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfAccntsHvngSigningAuthJSon> DetailsOfAccntsHvngSigningAuth { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfTrustOutIndiaTrusteeJSon> DetailsOfTrustOutIndiaTrustee { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJSon> DetailsOfOthSourcesIncOutsideIndia { get; set; }
            }


            /// <summary>
            /// Identifying details are strings, while the balance and interest amounts are long
            /// whole numbers.
            /// </summary>
            public class DetailsForiegnBankJSon
            {
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string Bankname { get; set; }
                public string AddressOfBank { get; set; }
                /// <summary>
                /// ZipCode is a string, so its characters, including letters or leading zeros, are
                /// written exactly as stored.
                /// </summary>
                public string ZipCode { get; set; }
                public string ForeignAccountNumber { get; set; }
                public string OwnerStatus { get; set; }
                public string AccOpenDate { get; set; }
                public long PeakBalanceDuringYear { get; set; }
                public long ClosingBalance { get; set; }
                public long IntrstAccured { get; set; }
            }


            /// <summary>
            /// This row is like the bank row but uses Status and PeakBalanceDuringPeriod instead of
            /// OwnerStatus and PeakBalanceDuringYear. The key names differ from the bank row's even
            /// where the meaning appears close.
            /// </summary>
            public class DtlsForeignCustodialAccJSon
            {
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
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

            /// <summary>
            /// Stores values as reported. No check here ties ClosingBalance or
            /// PeakBalanceDuringPeriod to InitialValOfInvstmnt.
            /// </summary>
            public class DtlsForeignEquityDebtInterestJSon
            {
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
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


            /// <summary>
            /// Carries no account number or open date. The contract date is kept as a string.
            /// </summary>
            public class DtlsForeignCashValueInsuranceJSon
            {
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string FinancialInstName { get; set; }
                public string FinancialInstAddress { get; set; }
                public string ZipCode { get; set; }
                public string ContractDate { get; set; }
                public long CashValOrSurrenderVal { get; set; }
                public long TotGrossAmtPaidCredited { get; set; }
            }


            /// <summary>
            /// Income and tax amounts are longs. The schedule references (IncTaxSch, IncTaxSchNo)
            /// are strings written as given.
            /// </summary>
            public class DetailsFinancialInterestJSon
            {
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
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


            /// <summary>
            /// The country code property is named CountryCode here, not CountryCodeExcludingIndia,
            /// so this row writes and reads a different key from its sibling rows.
            /// </summary>
            public class DetailsImmovablePropertyJSon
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


            public partial class DetailsOthAssetsJSon
            {
                /// <summary>
                /// Holds only strings, with no amounts. An unset field is written as JSON null
                /// under default serializer settings.
                /// </summary>
                public string CountryName { get; set; }
                public string CountryCodeExcludingIndia { get; set; }
                public string ZipCode { get; set; }
                public string NatureOfAsset { get; set; }
                public string Ownership { get; set; }
            }
        }
    }
}

using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {

                #region SchedulePTI
                public partial class SchedulePTIJson
                {
                    public partial class SchedulePTIDtlsJson
                    {
                        /// <summary>
                        /// This is one row of the pass-through income schedule. All four amounts
                        /// are longs, so each is always written, as 0 when unset. NetIncomeLoss is
                        /// expected to equal AmountOfInc less CurrYrLossShareByInvstFund. For
                        /// example, 500000 - 120000 = 380000. Nothing here computes or checks that.
                        /// </summary>
                        public class SchedulePTITypeJson
                        {
                            public long AmountOfInc { get; set; }//LabelVariable=AmountOfInc,LabelName=(In case of income in India - income after claiming deduction under Chapter VIA/115BA/115BB/115BBE/115BBF/115BBG. In case of income outside India - income qualifying for relief. Please refer Instructions.) (iv) Amount of income,DataEntryRequired=True,ErrorMessage=AmountOfInc required,IsReadOnly=False
                            public long CurrYrLossShareByInvstFund { get; set; }//LabelVariable=CurrYrLossShareByInvstFund,LabelName=Current year's loss being share of loss from Investment Fund including loss of erstwhile entity\nAOP/BOI,DataEntryRequired=True,ErrorMessage=CurrYrLossShareByInvstFund required,IsReadOnly=False
                            public long NetIncomeLoss { get; set; }//LabelVariable=NetIncomeLoss,LabelName=(vi) Net income/(loss) [(v) - (vi)],DataEntryRequired=True,ErrorMessage=NetIncomeLoss required,IsReadOnly=False
                            public long TDSAmount { get; set; }//LabelVariable=TDSAmount,LabelName=(vii) Tax deducted at source and taxes paid outside India to be declared at Sr. No. 8,DataEntryRequired=True,ErrorMessage=TDSAmount required,IsReadOnly=False
                        }

                        /// <summary>
                        /// These are capital gains split by term and by section. Each sub-row is
                        /// omitted from the JSON when it is null, so only the heads that are filled
                        /// in appear.
                        /// </summary>
                        public class CapitalGainsPTIJson
                        {
                            /// <summary>
                            /// NullValueHandling.Ignore applies to this property only. A null row
                            /// drops the key, while a row whose amounts are all zero is still
                            /// written with zeros.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson ShortTermCG { get; set; }//LabelVariable=ShortTermCG,LabelName=(ii) Short-term,LabelDescription=ShortTermCG,DataEntryRequired=True,ErrorMessage=ShortTermCG required,IsReadOnly=False
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson STCG_Sec111A { get; set; }//LabelVariable=STCG_Sec111A,LabelName=Under section 111A,LabelDescription=STCG_Sec111A,DataEntryRequired=True,ErrorMessage=STCG_Sec111A required,IsReadOnly=False
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson STCG_Others { get; set; }//LabelVariable=STCG_Others,LabelName=Others,LabelDescription=STCG_Others,DataEntryRequired=True,ErrorMessage=STCG_Others required,IsReadOnly=False
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LongTermCG { get; set; }//LabelVariable=LongTermCG,LabelName=(iii) Long-term,LabelDescription=LongTermCG,DataEntryRequired=True,ErrorMessage=LongTermCG required,IsReadOnly=False
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LTCG_Sec112A { get; set; }//LabelVariable=LTCG_Sec112A,LabelName=Under section 112A,LabelDescription=LTCG_Sec112A,DataEntryRequired=True,ErrorMessage=LTCG_Sec112A required,IsReadOnly=False
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LTCG_Others { get; set; }//LabelVariable=LTCG_Others,LabelName=Others,LabelDescription=LTCG_Others,DataEntryRequired=True,ErrorMessage=LTCG_Others required,IsReadOnly=False
                        }

                        /// <summary>
                        /// This holds the sub-rows for claimed and exempt income. Each object is
                        /// left out when it is null.
                        /// </summary>
                        public class IncClmdPTIJson
                        {

                            /// <summary>
                            /// SchedulePTITypeOS23FBBJson has no loss field, unlike
                            /// SchedulePTITypeJson. These rows carry only the amount, the net
                            /// figure and TDS.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }//LabelVariable=TotalSec23FBB,LabelDescription=Total Income Asst 23FBB, DataEntryRequired=True,ErrorMessage=TotalSec23FBB required,IsReadOnly=False
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }//LabelVariable=Sec23FBB,LabelDescription=Income Asst 23FBB, DataEntryRequired=True,ErrorMessage=Sec23FBB required,IsReadOnly=False
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }//LabelVariable=SecBIncExmptDtl,DataEntryRequired=True,ErrorMessage=SecBIncExmptDtl required,IsReadOnly=False
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }//LabelVariable=SecCIncExmptDtl,DataEntryRequired=True,ErrorMessage=SecCIncExmptDtl required,IsReadOnly=False

                        }

                        /// <summary>
                        /// This is the reduced row shape used for other-sources and exempt income.
                        /// It has no investment-fund loss column, so NetIncomeLoss is not derived
                        /// from a loss here.
                        /// </summary>
                        public class SchedulePTITypeOS23FBBJson
                        {
                            public long AmountOfInc { get; set; }//LabelVariable=AmountOfInc,LabelName=(iv) Amount of Income,DataEntryRequired=True,ErrorMessage=AmountOfInc required,IsReadOnly=False
                            public long NetIncomeLoss { get; set; }//LabelVariable=NetIncomeLoss,LabelName=(vi) Net Income/(Loss)  [(v)-(vi)],DataEntryRequired=True,ErrorMessage=NetIncomeLoss required,IsReadOnly=False
                            public long TDSAmount { get; set; }//LabelVariable=TDSAmount,LabelName=(vii) Tax deducted at source and taxes paid outside India to be declared at Sr. No. 9a,DataEntryRequired=True,ErrorMessage=TDSAmount required,IsReadOnly=False
                        }

                        /// <summary>
                        /// This pairs a section code with its amount row. SectionCode has no
                        /// attribute or ShouldSerialize method, so a null code is written as JSON
                        /// null.
                        /// </summary>
                        public class SchedulePTIIncExmtTypeJson
                        {
                            public string SectionCode { get; set; }//LabelVariable=SectionCode,LabelName=(ii) Section,DataEntryRequired=True,ErrorMessage=SectionCode required,IsReadOnly=False
                            /// <summary>
                            /// The nested amount row is left out when it is null. SectionCode is
                            /// written in either case.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }//LabelVariable=SecBCIncExmptDtl,DataEntryRequired=True,ErrorMessage=SecBCIncExmptDtl required,IsReadOnly=False

                        }


                        /// <summary>
                        /// The dividend and other-income rows are optional. Each one is dropped
                        /// when it is null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Dividend { get; set; }//LabelVariable=OS_Dividend, DataEntryRequired=True,ErrorMessage=OS_Dividend required,IsReadOnly=False
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public SchedulePTITypeOS23FBBJson OS_Others { get; set; }//LabelVariable=OS_Others, DataEntryRequired=True,ErrorMessage=OS_Others required,IsReadOnly=False
                    }

                    
                }
                #endregion
                #region ScheduleTPSA

                /// <summary>
                /// This is the transfer pricing additional tax schedule. All totals are entered
                /// values, and nothing in this class computes them.
                /// </summary>
                public class ScheduleTPSAJson
                {
                    public long AmtPrimaryAdjUs92CE_2A { get; set; }//LabelVariable=AmtPrimaryAdjUs92CE_2A,LabelName=1. Amt of Primary Adjustment made suo-motu in the return of income,LabelDescription=AmtPrimaryAdjUs92CE_2A,DataEntryRequired=True,ErrorMessage=AmtPrimaryAdjUs92CE_2A required,IsReadOnly=False
                    /// <summary>
                    /// Going by the labels, the additional tax is 18.5% of AmtPrimaryAdjUs92CE_2A.
                    /// For 1000000 that gives 185000. Surcharge at 12% of that is 22200. Cess at 4%
                    /// of 185000 + 22200 is 8288. The total is 215488.
                    /// </summary>
                    public long AdditionalIncTax18PercAbove { get; set; }//LabelVariable=AdditionalIncTax18PercAbove,LabelName=2.1 Additional income-tax @ 18.5% of Sl. No. 1,DataEntryRequired=True,ErrorMessage=AdditionalIncTax18PercAbove required,IsReadOnly=False
                    public long Surcharge12Perc { get; set; }//LabelVariable=Surcharge12Perc,LabelName=3.1 Surcharge @ 12%,DataEntryRequired=True,ErrorMessage=Surcharge12Perc required,IsReadOnly=False
                    public long HealthEducationCess { get; set; }//LabelVariable=HealthEducationCess,LabelName=3.2 Health and education cess @ 4%,DataEntryRequired=True,ErrorMessage=HealthEducationCess required,IsReadOnly=False  
                    /// <summary>
                    /// This is the sum of the three items before it. The sum is not enforced.
                    /// </summary>
                    public long TotalAdditionalTax { get; set; }//LabelVariable=TotalAdditionalTax,LabelName=4. Total additional income-tax (2.1+3.1+3.2),DataEntryRequired=True,ErrorMessage=TotalAdditionalTax required,IsReadOnly=False
                    public long TaxesPaid { get; set; }//LabelVariable=TaxesPaid,LabelName=6.A.a Taxes Paid,DataEntryRequired=True,ErrorMessage=TaxesPaid required,IsReadOnly=False
                    public long NetTaxPayable { get; set; }//LabelVariable=NetTaxPayable,LabelName=6.A.b Total (a),DataEntryRequired=True,ErrorMessage=NetTaxPayable required,IsReadOnly=False
                    /// <summary>
                    /// The challan list is omitted when it is null. An empty list is still written
                    /// as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }//LabelVariable=DtlstaxPaid,DataEntryRequired=True,ErrorMessage=DtlstaxPaid required,IsReadOnly=False
                    public long TotalAmountDeposited { get; set; }//LabelVariable=TotalAmountDeposited,LabelName=9. Total Amount deposited under the Scheme,DataEntryRequired=True,ErrorMessage=TotalAmountDeposited required,IsReadOnly=False

                    /// <summary>
                    /// This is one tax payment challan. DateDep is kept as a string, so its format
                    /// is whatever the caller supplies.
                    /// </summary>
                    public class DtlsTaxesPaidJson
                    {
                        public string BSRCode { get; set; }//LabelVariable=BSRCode,LabelName=(a) BSR Code,DataEntryRequired=True,ErrorMessage=BSRCode required,IsReadOnly=False
                        public string BankBranchName { get; set; }//LabelVariable=BankBranchName,LabelName=(b) Name of Bank Branch,DataEntryRequired=True,ErrorMessage=BankBranchName required,IsReadOnly=False
                        public string DateDep { get; set; }//LabelVariable=DateDep,LabelName=(c) Date on which deposited/paid,DataEntryRequired=True,ErrorMessage=DateDep required,IsReadOnly=False
                        public long SrlNoOfChaln { get; set; }//LabelVariable=SrlNoOfChaln,LabelName=(d) Serial Number Of Challan,DataEntryRequired=True,ErrorMessage=SrlNoOfChaln required,IsReadOnly=False
                        public long Amount { get; set; }//LabelVariable=Amount,LabelName=(e) Amount,DataEntryRequired=True,ErrorMessage=Amount required,IsReadOnly=False
                    }

                    /// <summary>
                    /// This class is nested here but no property of ScheduleTPSAJson uses it. It is
                    /// only serialized when referenced from elsewhere.
                    /// </summary>
                    public class ScheduleTPSADtlsJSon
                    {
                        public string FinYr { get; set; }//LabelVariable=FinYr,LabelName=(a) Financial Year in which compensation was received,DataEntryRequired=True,ErrorMessage=FinYr required,IsReadOnly=False
                        public long Amount { get; set; }//LabelVariable=Amount,LabelName=(b) Amount of compensation received,DataEntryRequired=True,ErrorMessage=Amount required,IsReadOnly=False
                    }
                }

                #endregion

                #region ScheduleFSI

                /// <summary>
                /// This is the foreign source income schedule. The list carries no null-handling
                /// attribute, so a null list is written as JSON null.
                /// </summary>
                public class ScheduleFSIJson
                {
                    public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }//LabelVariable=ScheduleFSIDtls,DataEntryRequired=True,ErrorMessage=ScheduleFSIDtls required,IsReadOnly=False
                    /// <summary>
                    /// There is one entry per country. The four income heads and the total are
                    /// objects, and each is written as null when unset.
                    /// </summary>
                    public class ScheduleFSIDtlsJson
                    {
                        public string CountryName { get; set; }//LabelVariable=CountryName,LabelName=(a) Name of Country/Specified Territory with which DTAA exists,DataEntryRequired=True,ErrorMessage=CountryName required,IsReadOnly=False
                        public string CountryCodeExcludingIndia { get; set; }//LabelVariable=CountryCodeExcludingIndia,LabelName=(b) Country code (Excluding India),DataEntryRequired=True,ErrorMessage=CountryCode required,IsReadOnly=False
                        public string TaxIdentificationNo { get; set; }//LabelVariable=TaxIdentificationNo,LabelName=(c) Tax Identification No. in other Country,DataEntryRequired=True,ErrorMessage=TaxIdentificationNo required,IsReadOnly=False
                        public ScheduleFSIIncType IncFromHP { get; set; }//LabelVariable=IncFromHP,LabelName=(d)(i) Income from House Property,DataEntryRequired=True,ErrorMessage=IncFromHP required,IsReadOnly=False
                        public ScheduleFSIIncType IncFromBusiness { get; set; }//LabelVariable=IncFromBusiness,LabelName=(ii) Income from Business,DataEntryRequired=True,ErrorMessage=IncFromBusiness required,IsReadOnly=False
                        public ScheduleFSIIncType IncCapGain { get; set; }//LabelVariable=IncCapGain,LabelName=(iii) Capital Gain,DataEntryRequired=True,ErrorMessage=IncCapGain required,IsReadOnly=False
                        public ScheduleFSIIncType IncOthSrc { get; set; }//LabelVariable=IncOthSrc,LabelName=(iv) Other sources,DataEntryRequired=True,ErrorMessage=IncOthSrc required,IsReadOnly=False
                        public TotalcountrywiseJSon TotalCountryWise { get; set; }//LabelVariable=TotalCountryWise,DataEntryRequired=True,ErrorMessage=Total required,IsReadOnly=False

                        /// <summary>
                        /// This holds the figures for one income head in one country. The four
                        /// amounts are always written. The DTAA relief text is conditional.
                        /// </summary>
                        public class ScheduleFSIIncType
                        {
                            public long IncFrmOutsideInd { get; set; }//LabelVariable=IncFrmOutsideInd,LabelName=(A) Total Income from sources outside India,DataEntryRequired=True,ErrorMessage=IncFrmOutsideInd required,IsReadOnly=False
                            public long TaxPaidOutsideInd { get; set; }//LabelVariable=TaxPaidOutsideInd,LabelName=(B) Tax paid outside India on (A),DataEntryRequired=True,ErrorMessage=TaxPaidOutsideInd required,IsReadOnly=False
                            public long TaxPayableinInd { get; set; }//LabelVariable=TaxPayableinInd,LabelName=(C) Tax payable in India on income reported at A (as per normal provisions of the Act),DataEntryRequired=True,ErrorMessage=TaxPayableinInd required,IsReadOnly=False
                            public long TaxReliefinInd { get; set; }//LabelVariable=TaxReliefinInd,LabelName=(D) Tax relief in India on tax paid outside India (Sl. No. B),DataEntryRequired=True,ErrorMessage=TaxReliefinInd required,IsReadOnly=False
                            public string DTAAReliefUs90or90A { get; set; }//LabelVariable=DTAAReliefUs90or90A,LabelName=(E) If relief available as per DTAA,LabelDescription=DTAAReliefUs90or90A,DataEntryRequired=True,ErrorMessage=DTAAReliefUs90or90A required,IsReadOnly=False            
                            /// <summary>
                            /// Json.NET calls ShouldSerializeDTAAReliefUs90or90A by naming
                            /// convention. When it returns false, the "DTAAReliefUs90or90A" key is
                            /// left out of the JSON entirely. It is not written as null or as an
                            /// empty string.
                            /// </summary>
                            public bool ShouldSerializeDTAAReliefUs90or90A()
                            {
                                // A null value and an empty string are treated alike here. A value
                                // of only spaces is still written.
                                if (String.IsNullOrEmpty(DTAAReliefUs90or90A)) return false;
                                else return true;
                            }
                        }

                        /// <summary>
                        /// This is the per-country total across the four heads. The totals are
                        /// entered values, and nothing here adds them up.
                        /// </summary>
                        public class TotalcountrywiseJSon
                        {
                            public long IncFrmOutsideInd { get; set; }//LabelVariable=IncFrmOutsideInd,LabelName=(A) Total Income from sources outside India,DataEntryRequired=True,ErrorMessage=IncFrmOutsideInd required,IsReadOnly=False
                            public long TaxPaidOutsideInd { get; set; }//LabelVariable=TaxPaidOutsideInd,LabelName=(B) Tax paid outside India on (A),DataEntryRequired=True,ErrorMessage=TaxPaidOutsideInd required,IsReadOnly=False
                            public long TaxPayableinInd { get; set; }//LabelVariable=TaxPayableinInd,LabelName=(C) Tax payable in India on income reported at A (as per normal provisions of the Act),DataEntryRequired=True,ErrorMessage=TaxPayableinInd required,IsReadOnly=False
                            public long TaxReliefinInd { get; set; }//LabelVariable=TaxReliefinInd,LabelName=(D) Tax relief in India on tax paid outside India (Sl. No. B),DataEntryRequired=True,ErrorMessage=TaxReliefinInd required,IsReadOnly=False
                        }


                    }

                }

                #endregion

                #region ScheduleTRI
                /// <summary>
                /// This is the tax relief summary. Its totals are expected to match the ScheduleTR
                /// rows, but nothing checks that.
                /// </summary>
                public class ScheduleTR1Json
                {
                    /// <summary>
                    /// The per-country relief list is omitted when it is null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleTRJson> ScheduleTR { get; set; }//LabelVariable=ScheduleTR,DataEntryRequired=True,ErrorMessage=ScheduleTR required,IsReadOnly=False
                    public long TotalTaxOutsideIndia { get; set; }//LabelVariable=TotalTaxOutsideIndia,LabelName=(d) Total Tax Paid outside India,DataEntryRequired=True,ErrorMessage=TotalTaxOutsideIndia required,IsReadOnly=False
                    public long TotalTaxReliefOutsideIndia { get; set; }//LabelVariable=TotalTaxReliefOutsideIndia,LabelName=(e) Total Tax Relief available,DataEntryRequired=True,ErrorMessage=TotalTaxReliefOutsideIndia required,IsReadOnly=False
                    public long TaxReliefOutsideIndiaDTAA { get; set; }//LabelVariable=TaxReliefOutsideIndiaDTAA,LabelName=(f) Tax relief claimed as per DTAA,DataEntryRequired=True,ErrorMessage=TaxReliefOutsideIndiaDTAA required,IsReadOnly=False
                    public long TaxReliefOutsideIndiaNotDTAA { get; set; }//LabelVariable=TaxReliefOutsideIndiaNotDTAA,LabelName=(f) Tax relief claimed as per Section 91,DataEntryRequired=True,ErrorMessage=TaxReliefOutsideIndiaNotDTAA required,IsReadOnly=False
                    public string TaxPaidOutsideIndFlg { get; set; }//LabelVariable=TaxPaidOutsideIndFlg,LabelName=(g) Whether any tax on income referred to at Sl. No. (a) has been paid outside India,DataEntryRequired=True,ErrorMessage=TaxPaidOutsideIndFlg required,IsReadOnly=False
                    /// <summary>
                    /// Json.NET finds this method by its ShouldSerialize name. When it returns
                    /// false, TaxPaidOutsideIndFlg is left out of the output rather than sent as an
                    /// empty string. Renaming the property without renaming the method would make
                    /// it always serialize.
                    /// </summary>
                    public bool ShouldSerializeTaxPaidOutsideIndFlg()
                    {
                        if (String.IsNullOrEmpty(TaxPaidOutsideIndFlg)) return false;
                        else return true;
                    }
                    public long AmtTaxRefunded { get; set; }//LabelVariable=AmtTaxRefunded,LabelName=(h) Amount of tax refunded by the foreign tax authority ,DataEntryRequired=True,ErrorMessage=AmtTaxRefunded required,IsReadOnly=False
                    /// <summary>
                    /// A long cannot be null, so zero is used as the "not given" marker. A refund
                    /// of exactly 0 is therefore never written, and the key is absent from the
                    /// JSON.
                    /// </summary>
                    public bool ShouldSerializeAmtTaxRefunded()
                    {
                        if (AmtTaxRefunded != 0) return true;
                        else return false;
                    }
                    public string AssmtYrTaxRelief { get; set; }//LabelVariable=AssmtYrTaxRelief,DataEntryRequired=True,ErrorMessage=AssmtYrTaxRelief required,IsReadOnly=False
                    /// <summary>
                    /// AssmtYrTaxRelief is emitted only when it holds text. A blank value from the
                    /// form leaves the key out.
                    /// </summary>
                    public bool ShouldSerializeAssmtYrTaxRelief()
                    {
                        if (String.IsNullOrEmpty(AssmtYrTaxRelief)) return false;
                        else return true;
                    }

                    /// <summary>
                    /// This is one country row of the relief schedule. Its two amounts are always
                    /// written.
                    /// </summary>
                    public class ScheduleTRJson
                    {
                        public string CountryName { get; set; }//LabelVariable=CountryName,LabelName=(a) Name of country outside India where income was earned,DataEntryRequired=True,ErrorMessage=CountryName required,IsReadOnly=False
                        public string CountryCodeExcludingIndia { get; set; }//LabelVariable=CountryCodeExcludingIndia,LabelName=(b) Country Code (Excluding India),DataEntryRequired=True,ErrorMessage=CountryCode required,IsReadOnly=False
                        public string TaxIdentificationNo { get; set; }//LabelVariable=TaxIdentificationNo,LabelName=(c) Tax Identification number as per the country specific law,DataEntryRequired=True,ErrorMessage=TaxIdentificationNo required,IsReadOnly=False
                        public long TaxPaidOutsideIndia { get; set; }//LabelVariable=TaxPaidOutsideIndia,LabelName=(d)Total Tax paid outside India,DataEntryRequired=True,ErrorMessage=TaxPaidOutsideIndia required,IsReadOnly=False
                        public long TaxReliefOutsideIndia { get; set; }//LabelVariable=TaxReliefOutsideIndia,LabelName=(e)Tax Relief Available,DataEntryRequired=True,ErrorMessage=TaxReliefOutsideIndia required,IsReadOnly=False
                        public string ReliefClaimedUsSection { get; set; }//LabelVariable=ReliefClaimedUsSection,LabelName=(h) Section 90/90A/91 of the Income Tax Act under which relief is claimed,LabelDescription=ReliefClaimedUsSection,DataEntryRequired=True,ErrorMessage=ReliefClaimedUsSection required,IsReadOnly=False
                        /// <summary>
                        /// ReliefClaimedUsSection is dropped from the JSON when it is null or
                        /// empty. The country-level fields that have no such method are always
                        /// written, even when they are null.
                        /// </summary>
                        public bool ShouldSerializeReliefClaimedUsSection()
                        {
                            if (String.IsNullOrEmpty(ReliefClaimedUsSection)) return false;
                            else return true;
                        }
                    }

                }
                #endregion

                #region SechduleFA
                /// <summary>
                /// This is the foreign assets schedule. Each of the ten lists is left out when it
                /// is null, so schedules with no entries vanish from the JSON. An empty list is
                /// still written as [].
                /// </summary>
                public class ScheduleFAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }//LabelVariable=DetailsForiegnBank,DataEntryRequired=True,ErrorMessage=DetailsForiegnBank required,IsReadOnly=False
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }//LabelVariable=DtlsForeignCustodialAcc,DataEntryRequired=True,ErrorMessage=DtlsForeignCustodialAcc required,IsReadOnly=False
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }//LabelVariable=DtlsForeignEquityDebtInterest,DataEntryRequired=True,ErrorMessage=DtlsForeignEquityDebtInterest required,IsReadOnly=False
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }//LabelVariable=DtlsForeignCashValueInsurance,DataEntryRequired=True,ErrorMessage=DtlsForeignCashValueInsurance required,IsReadOnly=False
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }//LabelVariable=DetailsFinancialInterest,DataEntryRequired=True,ErrorMessage=DetailsFinancialInterest required,IsReadOnly=False
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }//LabelVariable=DetailsImmovableProperty,DataEntryRequired=True,ErrorMessage=DetailsImmovableProperty required,IsReadOnly=False
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }//LabelVariable=DetailsOthAssets,DataEntryRequired=True,ErrorMessage=DetailsOthAssets required,IsReadOnly=False
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }//LabelVariable=DetailsOfAccntsHvngSigningAuth,DataEntryRequired=True,ErrorMessage=DetailsOfAccntsHvngSigningAuth required,IsReadOnly=False
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }//LabelVariable=DetailsOfTrustOutIndiaTrustee,DataEntryRequired=True,ErrorMessage=DetailsOfTrustOutIndiaTrustee required,IsReadOnly=False
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }//LabelVariable=DetailsOfOthSourcesIncOutsideIndia,DataEntryRequired=True,ErrorMessage=DetailsOfOthSourcesIncOutsideIndia required,IsReadOnly=False

                    /// <summary>
                    /// This is a foreign bank account row. Every field is always written, and null
                    /// strings appear as null.
                    /// </summary>
                    public class DetailsForiegnBankJson
                    {
                        public string CountryName { get; set; }//LabelVariable=CountryName,LabelName=(a) Country Name,DataEntryRequired=True,ErrorMessage=CountryName required,IsReadOnly=False
                        public string CountryCodeExcludingIndia { get; set; }//LabelVariable=CountryCodeExcludingIndia,LabelName=(b) Country code (Excluding India),DataEntryRequired=True,ErrorMessage=CountryCode required,IsReadOnly=False
                        public string Bankname { get; set; }//LabelVariable=Bankname,LabelName=(c) Name of Financial Institution,DataEntryRequired=True,ErrorMessage=Bankname required,IsReadOnly=False
                        public string AddressOfBank { get; set; }//LabelVariable=AddressOfBank,LabelName=(d) Address of the Financial Institution,DataEntryRequired=True,ErrorMessage=AddressOfBank required,IsReadOnly=False
                        public string ZipCode { get; set; }//LabelVariable=ZipCode,LabelName=(e) Zip  Code,DataEntryRequired=True,ErrorMessage=ZipCode required,IsReadOnly=False
                        public string ForeignAccountNumber { get; set; }//LabelVariable=ForeignAccountNumber,LabelName=(f) Account Number,DataEntryRequired=True,ErrorMessage=ForeignAccountNumber required,IsReadOnly=False
                        public string OwnerStatus { get; set; }//LabelVariable=OwnerStatus,LabelName=(g) Status,DataEntryRequired=True,ErrorMessage=OwnerStatus required,IsReadOnly=False
                        public string AccOpenDate { get; set; }//LabelVariable=AccOpenDate,LabelName=(k) Account Opening date,DataEntryRequired=True,ErrorMessage=AccOpenDate required,IsReadOnly=False
                        public long PeakBalanceDuringYear { get; set; }//LabelVariable=PeakBalanceDuringYear,LabelName=(h) Peak Balance during the period (in Rupees),DataEntryRequired=True,ErrorMessage=PeakBalanceDuringYear required,IsReadOnly=False                                                                      
                        public long ClosingBalance { get; set; }//LabelVariable=ClosingBalance,LabelName=(i) Closing balance lying at the end  of period(in Rupees),DataEntryRequired=True,ErrorMessage=ClosingBalance required,IsReadOnly=False
                        public long IntrstAccured { get; set; }//LabelVariable=IntrstAccured,LabelName=(k) Interest accrued during Period(in Rupees),DataEntryRequired=True,ErrorMessage=IntrstAccured required,IsReadOnly=False
                    }

                    /// <summary>
                    /// This is a foreign custodial account row. It has no conditional fields.
                    /// </summary>
                    public class DtlsForeignCustodialAccJson
                    {
                        public string CountryName { get; set; }//LabelVariable=CountryName,LabelName=(a) Country name,DataEntryRequired=True,ErrorMessage=CountryName required,IsReadOnly=False
                        public string CountryCodeExcludingIndia { get; set; }//LabelVariable=CountryCodeExcludingIndia,LabelName=(b) Country Code (Excluding India),DataEntryRequired=True,ErrorMessage=CountryCode required,IsReadOnly=False
                        public string FinancialInstName { get; set; }//LabelVariable=FinancialInstName,LabelName=(c) Name of the Financial Institution,DataEntryRequired=True,ErrorMessage=FinancialInstName required,IsReadOnly=False
                        public string FinancialInstAddress { get; set; }//LabelVariable=FinancialInstAddress,LabelName=(d) Address of the Financial Institution,DataEntryRequired=True,ErrorMessage=FinancialInstAddress required,IsReadOnly=False
                        public string ZipCode { get; set; }//LabelVariable=ZipCode,LabelName=(e) Zip Code,DataEntryRequired=True,ErrorMessage=ZipCode required,IsReadOnly=False
                        public string AccountNumber { get; set; }//LabelVariable=AccountNumber,LabelName=(f) Account number,DataEntryRequired=True,ErrorMessage=AccountNumber required,IsReadOnly=False
                        public string Status { get; set; }//LabelVariable=Status,LabelName=(g) Status,DataEntryRequired=True,ErrorMessage=Status required,IsReadOnly=False
                        public string AccOpenDate { get; set; }//LabelVariable=AccOpenDate,LabelName=(h) Account opening Date,DataEntryRequired=True,ErrorMessage=AccOpenDate required,IsReadOnly=False
                        public long PeakBalanceDuringPeriod { get; set; }//LabelVariable=PeakBalanceDuringPeriod,LabelName=(i) Peak balance during the period,DataEntryRequired=True,ErrorMessage=PeakBalanceDuringPeriod required,IsReadOnly=False
                        public long ClosingBalance { get; set; }//LabelVariable=ClosingBalance,LabelName=(j) Closing balance,DataEntryRequired=True,ErrorMessage=ClosingBalance required,IsReadOnly=False
                        public long GrossAmtPaidCredited { get; set; }//LabelVariable=GrossAmtPaidCredited,LabelName=(k) Gross Amount paid/credited during the year with respect to the holding of such custody account,DataEntryRequired=True,ErrorMessage=GrossAmtPaidCredited required,IsReadOnly=False
                        public string NatureOfAmount { get; set; }//LabelVariable=NatureOfAmount,LabelName=(l) Nature of amount paid/credited,DataEntryRequired=True,ErrorMessage=NatureOfAmount required,IsReadOnly=False                        
                    }

                    /// <summary>
                    /// This is a foreign equity or debt interest row. All amounts are always
                    /// written, including zero values.
                    /// </summary>
                    public class DtlsForeignEquityDebtInterestJson
                    {
                        public string CountryName { get; set; }//LabelVariable=CountryName,LabelName=(a) Country name,DataEntryRequired=True,ErrorMessage=CountryName required,IsReadOnly=False
                        public string CountryCodeExcludingIndia { get; set; }//LabelVariable=CountryCodeExcludingIndia,LabelName=(b) Country code (Excluding India),DataEntryRequired=True,ErrorMessage=CountryCode required,IsReadOnly=False
                        public string NameOfEntity { get; set; }//LabelVariable=NameOfEntity,LabelName=(c) Name of the Entity in which interest is held,DataEntryRequired=True,ErrorMessage=NameOfEntity required,IsReadOnly=False
                        public string AddressOfEntity { get; set; }//LabelVariable=AddressOfEntity,LabelName=(d) Address of the Entity in which interest is held,DataEntryRequired=True,ErrorMessage=AddressOfEntity required,IsReadOnly=False
                        public string ZipCode { get; set; }//LabelVariable=ZipCode,LabelName=(e) Zip code,DataEntryRequired=True,ErrorMessage=ZipCode required,IsReadOnly=False
                        public string NatureOfEntity { get; set; }//LabelVariable=NatureOfEntity,LabelName=(f) Nature of entity,DataEntryRequired=True,ErrorMessage=NatureOfEntity required,IsReadOnly=False
                        public string InterestAcquiringDate { get; set; }//LabelVariable=InterestAcquiringDate,LabelName=(g) Date of acquiring the interest,DataEntryRequired=True,ErrorMessage=InterestAcquiringDate required,IsReadOnly=False
                        public long InitialValOfInvstmnt { get; set; }//LabelVariable=InitialValOfInvstmnt,LabelName=(h) Initial value of the investment,DataEntryRequired=True,ErrorMessage=InitialValOfInvstmnt required,IsReadOnly=False
                        public long PeakBalanceDuringPeriod { get; set; }//LabelVariable=PeakBalanceDuringPeriod,LabelName=(i) Peak balance during the period,DataEntryRequired=True,ErrorMessage=PeakBalanceDuringPeriod required,IsReadOnly=False
                        public long ClosingBalance { get; set; }//LabelVariable=ClosingBalance,LabelName=(j) Closing balance,DataEntryRequired=True,ErrorMessage=ClosingBalance required,IsReadOnly=False
                        public long TotGrossAmtPaidCredited { get; set; }//LabelVariable=TotGrossAmtPaidCredited,LabelName=(k) Total gross amount paid/credited during the year with respect to holding of interest during the period,DataEntryRequired=True,ErrorMessage=TotGrossAmtPaidCredited required,IsReadOnly=False
                        public long TotGrossProceeds { get; set; }//LabelVariable=TotGrossProceeds,LabelName=(l) Total gross proceeds from sale or redemption of investment during the year,DataEntryRequired=True,ErrorMessage=TotGrossProceeds required,IsReadOnly=False
                    }

                    /// <summary>
                    /// This is a cash value insurance contract row. Every field is always written.
                    /// </summary>
                    public class DtlsForeignCashValueInsuranceJson
                    {
                        public string CountryName { get; set; }//LabelVariable=CountryName,LabelName=(a) Country Name,DataEntryRequired=True,ErrorMessage=CountryName required,IsReadOnly=False
                        public string CountryCodeExcludingIndia { get; set; }//LabelVariable=CountryCodeExcludingIndia,LabelName=(b) Country code (Excluding India),DataEntryRequired=True,ErrorMessage=CountryCode required,IsReadOnly=False
                        public string FinancialInstName { get; set; }//LabelVariable=FinancialInstName,LabelName=(c) Name of Financial Institution,DataEntryRequired=True,ErrorMessage=FinancialInstName required,IsReadOnly=False
                        public string FinancialInstAddress { get; set; }//LabelVariable=FinancialInstAddress,LabelName=(d) Address of the Financial Institution,DataEntryRequired=True,ErrorMessage=FinancialInstAddress required,IsReadOnly=False
                        public string ZipCode { get; set; }//LabelVariable=ZipCode,LabelName=(e) Zip/Postal Code,DataEntryRequired=True,ErrorMessage=ZipCode required,IsReadOnly=False
                        public string ContractDate { get; set; }//LabelVariable=ContractDate,LabelName=(f) Contract date,DataEntryRequired=True,ErrorMessage=ContractDate required,IsReadOnly=False
                        public long CashValOrSurrenderVal { get; set; }//LabelVariable=CashValOrSurrenderVal,LabelName=(g) Cash value or surrender value of the contract as at the end of the period(in Rupees),DataEntryRequired=True,ErrorMessage=CashValOrSurrenderVal required,IsReadOnly=False
                        public long TotGrossAmtPaidCredited { get; set; }//LabelVariable=TotGrossAmtPaidCredited,LabelName=(h) Total gross amount paid/credited during the year with respect to the contract,DataEntryRequired=True,ErrorMessage=TotGrossAmtPaidCredited required,IsReadOnly=False
                    }

                    /// <summary>
                    /// This is a financial interest row. Only NatureOfEntity is conditional, and
                    /// the other fields are written even when empty.
                    /// </summary>
                    public class DetailsFinancialInterestJson
                    {
                        public string CountryName { get; set; }//LabelVariable=CountryName,LabelName=(a) Country Name,DataEntryRequired=True,ErrorMessage=CountryName required,IsReadOnly=False                       
                        public string CountryCodeExcludingIndia { get; set; }//LabelVariable=CountryCodeExcludingIndia,LabelName=(b) Country code (Excluding India),DataEntryRequired=True,ErrorMessage=CountryCode required,IsReadOnly=False
                        public string ZipCode { get; set; }//LabelVariable=ZipCode,LabelName=(f) Zip Code,DataEntryRequired=True,ErrorMessage=ZipCode required,IsReadOnly=False
                        public string NatureOfEntity { get; set; }//LabelVariable=NatureOfEntity,LabelName=(c) Nature of entity,LabelDescription=NatureOfEntity,DataEntryRequired=True,ErrorMessage=NatureOfEntity required,IsReadOnly=False               
                        /// <summary>
                        /// NatureOfEntity is optional in the output. It is only written when it is
                        /// non-empty. The other string fields of this row are written even when
                        /// null.
                        /// </summary>
                        public bool ShouldSerializeNatureOfEntity()
                        {
                            if (String.IsNullOrEmpty(NatureOfEntity)) return false;
                            else return true;
                        }
                        public string NameOfEntity { get; set; }//LabelVariable=NameOfEntity,LabelName=(d) Name of Entity in which interest is held,DataEntryRequired=True,ErrorMessage=NameOfEntity required,IsReadOnly=False
                        public string AddressOfEntity { get; set; }//LabelVariable=AddressOfEntity,LabelName=(e) Address of Entity in which interest is held,DataEntryRequired=True,ErrorMessage=AddressOfEntity required,IsReadOnly=False
                        public string NatureOfInt { get; set; }//LabelVariable=NatureOfInt,LabelName=(g) Nature of Interest,LabelDescription=NatureOfInt,DataEntryRequired=True,ErrorMessage=NatureOfInt required,IsReadOnly=False
                        public string DateHeld { get; set; }//LabelVariable=DateHeld,LabelName=(h) Date held,DataEntryRequired=True,ErrorMessage=DateHeld required,IsReadOnly=False
                        public long TotalInvestment { get; set; }//LabelVariable=TotalInvestment,LabelName=(i) Total Investment (cost) in Entity,DataEntryRequired=True,ErrorMessage=TotalInvestment required,IsReadOnly=False
                        public long IncFromInt { get; set; }//LabelVariable=IncFromInt,LabelName=(j) Income from Interest,DataEntryRequired=True,ErrorMessage=IncFromInt required,IsReadOnly=False
                        public string NatureOfInc { get; set; }//LabelVariable=NatureOfInc,LabelName=(k) Nature of Income,LabelDescription=NatureOfInc,DataEntryRequired=True,ErrorMessage=NatureOfInc required,IsReadOnly=False                     
                        public long IncTaxAmt { get; set; }//LabelVariable=IncTaxAmt,LabelName=(l) Amount of Tax Relief,DataEntryRequired=True,ErrorMessage=IncTaxAmt required,IsReadOnly=False
                        public string IncTaxSch { get; set; }//LabelVariable=IncTaxSch,LabelName=(m)(i) Schedule,DataEntryRequired=True,ErrorMessage=IncTaxSch required,IsReadOnly=False
                        public string IncTaxSchNo { get; set; }//LabelVariable=IncTaxSchNo,LabelName=(m)(ii) Item No.,DataEntryRequired=True,ErrorMessage=IncTaxSchNo required,IsReadOnly=False
                    }

                    /// <summary>
                    /// This is an immovable property row. Only AddressOfProperty is conditional.
                    /// </summary>
                    public class DetailsImmovablePropertyJson
                    {
                        public string CountryName { get; set; }//LabelVariable=CountryName,LabelName=(a) Country Name,DataEntryRequired=True,ErrorMessage=CountryName required,IsReadOnly=False
                        public string CountryCodeExcludingIndia { get; set; }//LabelVariable=CountryCodeExcludingIndia,LabelName=(b) Country code (Excluding India),DataEntryRequired=True,ErrorMessage=CountryCode required,IsReadOnly=False
                        public string ZipCode { get; set; }//LabelVariable=ZipCode,LabelName=(e) Zip Code,DataEntryRequired=True,ErrorMessage=ZipCode required,IsReadOnly=False
                        public string AddressOfProperty { get; set; }//LabelVariable=AddressOfProperty,LabelName=(c)Address of property,LabelDescription=AddressOfProperty,DataEntryRequired=True,ErrorMessage=AddressOfProperty required,IsReadOnly=False
                        /// <summary>
                        /// AddressOfProperty is left out when it is null or empty. A blank value
                        /// therefore does not appear as "" in the output.
                        /// </summary>
                        public bool ShouldSerializeAddressOfProperty()
                        {
                            if (String.IsNullOrEmpty(AddressOfProperty)) return false;
                            else return true;
                        }
                        public string Ownership { get; set; }//LabelVariable=Ownership,LabelName=(c) Ownership,DataEntryRequired=True,ErrorMessage=Ownership required,IsReadOnly=False
                        public string DateOfAcq { get; set; }//LabelVariable=DateOfAcq,LabelName=(f) Date of acquisition,DataEntryRequired=True,ErrorMessage=DateOfAcq required,IsReadOnly=False
                        public long TotalInvestment { get; set; }//LabelVariable=TotalInvestment,LabelName=(g) Total Investment (cost) in Property,DataEntryRequired=True,ErrorMessage=TotalInvestment required,IsReadOnly=False
                        public long IncDrvProperty { get; set; }//LabelVariable=IncDrvProperty,LabelName=(h) Income derived from Property,DataEntryRequired=True,ErrorMessage=IncDrvProperty required,IsReadOnly=False
                        public string NatureOfInc { get; set; }//LabelVariable=NatureOfInc,LabelName=(i) Nature of Income,DataEntryRequired=True,ErrorMessage=NatureOfInc required,IsReadOnly=False Sr. No. 1 to 16 of Outside India Immovable Property
                        public long IncTaxAmt { get; set; }//LabelVariable=IncTaxAmt,LabelName=(j) Amount of Tax Relief,DataEntryRequired=True,ErrorMessage=IncTaxAmt required,IsReadOnly=False
                        public string IncTaxSch { get; set; }//LabelVariable=IncTaxSch,LabelName=(k)(i) Schedule,DataEntryRequired=True,ErrorMessage=IncTaxSch required,IsReadOnly=False
                        public string IncTaxSchNo { get; set; }//LabelVariable=IncTaxSchNo,LabelName=(k)(ii) Item No.,DataEntryRequired=True,ErrorMessage=IncTaxSchNo required,IsReadOnly=False
                    }

                    /// <summary>
                    /// This is an other assets row. It has no conditional fields, so NatureOfAsset
                    /// is written even when null.
                    /// </summary>
                    public class DetailsOthAssetsJson
                    {
                        public string CountryName { get; set; }//LabelVariable=CountryName,LabelName=(a) County Name,DataEntryRequired=True,ErrorMessage=CountryName required,IsReadOnly=False
                        public string CountryCodeExcludingIndia { get; set; }//LabelVariable=CountryCodeExcludingIndia,LabelName=(b) Country code (Excluding India),DataEntryRequired=True,ErrorMessage=CountryCode required,IsReadOnly=False
                        public string ZipCode { get; set; }//LabelVariable=ZipCode,LabelName=(d) Zip Code,DataEntryRequired=True,ErrorMessage=ZipCode required,IsReadOnly=False 
                        public string NatureOfAsset { get; set; }//LabelVariable=NatureOfAsset,LabelName=(c) Nature of Asset,LabelDescription=NatureOfAsset,DataEntryRequired=True,ErrorMessage=NatureOfAsset required,IsReadOnly=False
                        public string Ownership { get; set; }//LabelVariable=Ownership,LabelName=(c) Ownership,DataEntryRequired=True,ErrorMessage=Ownership required,IsReadOnly=False
                        public string DateOfAcq { get; set; }//LabelVariable=DateOfAcq,LabelName=(f) Date of acquisition of asset,DataEntryRequired=True,ErrorMessage=DateOfAcq required,IsReadOnly=False
                        public long TotalInvestment { get; set; }//LabelVariable=TotalInvestment,LabelName=(g) Total Investment (cost) in Asset,DataEntryRequired=True,ErrorMessage=TotalInvestment required,IsReadOnly=False
                        public long IncDrvAsset { get; set; }//LabelVariable=IncDrvAsset,LabelName=(h) Income derived from Asset,DataEntryRequired=True,ErrorMessage=IncDrvAsset required,IsReadOnly=False
                        public string NatureOfInc { get; set; }//LabelVariable=NatureOfInc,LabelName=(i) Nature of Income,DataEntryRequired=True,ErrorMessage=NatureOfInc required,IsReadOnly=False
                        public long IncTaxAmt { get; set; }//LabelVariable=IncTaxAmt,LabelName=(j) Amount of Tax Relief,DataEntryRequired=True,ErrorMessage=IncTaxAmt required,IsReadOnly=False
                        public string IncTaxSch { get; set; }//LabelVariable=IncTaxSch,LabelName=(k)(i) Schedule,DataEntryRequired=True,ErrorMessage=IncTaxSch required,IsReadOnly=False
                        public string IncTaxSchNo { get; set; }//LabelVariable=IncTaxSchNo,LabelName=(k)(ii) Item No.,DataEntryRequired=True,ErrorMessage=IncTaxSchNo required,IsReadOnly=False

                    }

                    /// <summary>
                    /// This is an account with signing authority. The three "income offered" fields
                    /// are each omitted on their own when they are 0 or empty.
                    /// </summary>
                    public class DetailsOfAccntsHvngSigningAuthJson
                    {
                        public string NameOfInstitution { get; set; }//LabelVariable=NameOfInstitution,LabelName=(a) Name of Institution,DataEntryRequired=True,ErrorMessage=NameOfInstitution required,IsReadOnly=False
                        public string AddressOfInstitution { get; set; }//LabelVariable=AddressOfInstitution,LabelName=(b) Address of Institution,DataEntryRequired=True,ErrorMessage=AddressOfInstitution required,IsReadOnly=False
                        public string CountryName { get; set; }//LabelVariable=CountryName,LabelName=(c) Country Name,DataEntryRequired=True,ErrorMessage=CountryName required,IsReadOnly=False
                        public string CountryCodeExcludingIndia { get; set; }//LabelVariable=CountryCodeExcludingIndia,LabelName=(d) Country Code (Excluding India),DataEntryRequired=True,ErrorMessage=CountryCode required,IsReadOnly=False
                        public string ZipCode { get; set; }//LabelVariable=ZipCode,LabelName=(e) Zip Code,DataEntryRequired=True,ErrorMessage=ZipCode required,IsReadOnly=False
                        public string NameMentionedInAccnt { get; set; }//LabelVariable=NameMentionedInAccnt,LabelName=(f) Name mentioned in Account,DataEntryRequired=True,ErrorMessage=NameMentionedInAccnt required,IsReadOnly=False
                        public string InstitutionAccountNumber { get; set; }//LabelVariable=InstitutionAccountNumber,LabelName=(g) Account number,DataEntryRequired=True,ErrorMessage=InstitutionAccountNumber required,IsReadOnly=False
                        public long PeakBalanceOrInvestment { get; set; }//LabelVariable=PeakBalanceOrInvestment,LabelName=(h) Peak balance/investment during the period,DataEntryRequired=True,ErrorMessage=PeakBalanceOrInvestment required,IsReadOnly=False
                        public string IncAccuredTaxFlag { get; set; }//LabelVariable=IncAccuredTaxFlag,LabelName=(j) Income accrued/taxed/taxable in India in any previous year,DataEntryRequired=True,ErrorMessage=IncAccuredTaxFlag required,IsReadOnly=False
                        public long IncAccuredInAcc { get; set; }//LabelVariable=IncAccuredInAcc,LabelName=(k) Income accrued in the account during the year (in Rs.),DataEntryRequired=True,ErrorMessage=IncAccuredInAcc required,IsReadOnly=False
                        public long IncOfferedAmt { get; set; }//LabelVariable=IncOfferedAmt,LabelName=If any income on (k) above relates to a period not covered in earlier columns, declare here to (l),DataEntryRequired=True,ErrorMessage=IncOfferedAmt required,IsReadOnly=False
                        /// <summary>
                        /// Zero means "nothing declared" for IncOfferedAmt. A zero amount is never
                        /// written, so readers of the JSON must treat a missing key as 0.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0) return true;
                            else return false;
                        }
                        public string IncOfferedSch { get; set; }//LabelVariable=IncOfferedSch,LabelName=(l) Schedule,DataEntryRequired=True,ErrorMessage=IncOfferedSch required,IsReadOnly=False
                        /// <summary>
                        /// The schedule reference is written only when it is filled in. It goes
                        /// with IncOfferedAmt and IncOfferedSchNo, which use the same rule.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (String.IsNullOrEmpty(IncOfferedSch)) return false;
                            else return true;
                        }
                        public string IncOfferedSchNo { get; set; }//LabelVariable=IncOfferedSchNo,LabelName=(m) Item No,DataEntryRequired=True,ErrorMessage=IncOfferedSchNo required,IsReadOnly=False
                        /// <summary>
                        /// The item number is dropped when it is empty. A non-empty item number is
                        /// still written even if IncOfferedAmt is 0 and that amount is therefore
                        /// left out.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (String.IsNullOrEmpty(IncOfferedSchNo)) return false;
                            else return true;
                        }
                    }

                    /// <summary>
                    /// This is a trust interest row. The income and offered fields are conditional,
                    /// but IncDrvTaxFlag is always written.
                    /// </summary>
                    public class DetailsOfTrustOutIndiaTrusteeJson
                    {
                        public string CountryName { get; set; }//LabelVariable=CountryName,LabelName=(a) Country Name,DataEntryRequired=True,ErrorMessage=CountryName required,IsReadOnly=False
                        public string CountryCodeExcludingIndia { get; set; }//LabelVariable=CountryCodeExcludingIndia,LabelName=(b) Country code (Excluding India),DataEntryRequired=True,ErrorMessage=CountryCode required,IsReadOnly=False
                        public string ZipCode { get; set; }//LabelVariable=ZipCode,LabelName=(f) Zip Code,DataEntryRequired=True,ErrorMessage=ZipCode required,IsReadOnly=False
                        public string NameOfTrust { get; set; }//LabelVariable=NameOfTrust,LabelName=(c) Name of Trust in which interest is held,DataEntryRequired=True,ErrorMessage=NameOfTrust required,IsReadOnly=False
                        public string AddressOfTrust { get; set; }//LabelVariable=AddressOfTrust,LabelName=(d) Address of Trust in which interest is held,DataEntryRequired=True,ErrorMessage=AddressOfTrust required,IsReadOnly=False
                        public string NameOfOtherTrustees { get; set; }//LabelVariable=Property_NameOfOtherTrustees,LabelName=(g) Name of other Trustees,DataEntryRequired=True,ErrorMessage=Property_NameOfOtherTrustees required,IsReadOnly=False
                        public string AddressOfOtherTrustees { get; set; }//LabelVariable=Property_AddressOfOtherTrustees,LabelName=(h) Address of other Trustees,DataEntryRequired=True,ErrorMessage=Property_AddressOfOtherTrustees required,IsReadOnly=False
                        public string NameOfSettlor { get; set; }//LabelVariable=Property_NameOfSettlor,LabelName=(i) Name of settlor of the trust,DataEntryRequired=True,ErrorMessage=Property_NameOfSettlor required,IsReadOnly=False
                        public string AddressOfSettlor { get; set; }//LabelVariable=Property_AddressOfSettlor,LabelName=(j) Address of settlor of the trust,DataEntryRequired=True,ErrorMessage=Property_AddressOfSettlor required,IsReadOnly=False
                        public string NameOfBeneficiaries { get; set; }//LabelVariable=Property_NameOfBeneficiaries,LabelName=(k) Name of beneficiaries of the trust,DataEntryRequired=True,ErrorMessage=Property_NameOfBeneficiaries required,IsReadOnly=False
                        public string AddressOfBeneficiaries { get; set; }//LabelVariable=Property_AddressOfBeneficiaries,LabelName=(l) Address of beneficiaries of the trust,DataEntryRequired=True,ErrorMessage=Property_AddressOfBeneficiaries required,IsReadOnly=False
                        public string DateHeld { get; set; }//LabelVariable=DateHeld,LabelName=(m) Date held,DataEntryRequired=True,ErrorMessage=DateHeld required,IsReadOnly=False
                        public string IncDrvTaxFlag { get; set; }//LabelVariable=IncDrvTaxFlag,LabelName=(n) Income derived from trust and accrued/taxed/taxable in India in any previous year,DataEntryRequired=True,ErrorMessage=IncDrvTaxFlag required,IsReadOnly=False
                        public long IncDrvFromTrust { get; set; }//LabelVariable=IncDrvFromTrust,LabelName=(o) Income derived from trust and accrued during the year,DataEntryRequired=True,ErrorMessage=IncDrvFromTrust required,IsReadOnly=False
                        /// <summary>
                        /// IncDrvFromTrust is emitted only when it is non-zero. This is unlike
                        /// IncOfferedAmt in the other schedules, where zero alone is the omit
                        /// marker for the amount field.
                        /// </summary>
                        public bool ShouldSerializeIncDrvFromTrust()
                        {
                            if (IncDrvFromTrust != 0) return true;
                            else return false;
                        }
                        public long IncOfferedAmt { get; set; }//LabelVariable=IncOfferedAmt,LabelName=If any income on (o) above relates to a period not covered in earlier columns, declare here to (l),DataEntryRequired=True,ErrorMessage=IncOfferedAmt required,IsReadOnly=False
                        /// <summary>
                        /// As in the signing-authority rows, an IncOfferedAmt of 0 is omitted from
                        /// the JSON instead of being written as 0.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0) return true;
                            else return false;
                        }
                        public string IncOfferedSch { get; set; }//LabelVariable=IncOfferedSch,LabelName=(q) Schedule,DataEntryRequired=True,ErrorMessage=IncOfferedSch required,IsReadOnly=False
                        /// <summary>
                        /// The schedule reference is omitted when it is null or empty.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (String.IsNullOrEmpty(IncOfferedSch)) return false;
                            else return true;
                        }
                        public string IncOfferedSchNo { get; set; }//LabelVariable=IncOfferedSchNo,LabelName=(r) Item No,DataEntryRequired=True,ErrorMessage=IncOfferedSchNo required,IsReadOnly=False
                        /// <summary>
                        /// The item number is omitted when it is null or empty. The decision is
                        /// made independently of the amount and schedule fields.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (String.IsNullOrEmpty(IncOfferedSchNo)) return false;
                            else return true;
                        }
                    }

                    /// <summary>
                    /// This is an other-sources income row. IncDerived and the offered fields are
                    /// conditional.
                    /// </summary>
                    public class DetailsOfOthSourcesIncOutsideIndiaJson
                    {
                        public string CountryName { get; set; }//LabelVariable=CountryName,LabelName=(a) Country Name,DataEntryRequired=True,ErrorMessage=CountryName required,IsReadOnly=False
                        public string CountryCodeExcludingIndia { get; set; }//LabelVariable=CountryCodeExcludingIndia,LabelName=(b) Country code (Excluding India),DataEntryRequired=True,ErrorMessage=CountryCode required,IsReadOnly=False
                        public string ZipCode { get; set; }//LabelVariable=ZipCode,LabelName=(f) Zip Code,DataEntryRequired=True,ErrorMessage=ZipCode required,IsReadOnly=False
                        public string NameOfPerson { get; set; }//LabelVariable=NameOfPerson,LabelName=(c) Name of Person from whom income in drived,DataEntryRequired=True,ErrorMessage=NameOfPerson required,IsReadOnly=False
                        public string AddressOfPerson { get; set; }//LabelVariable=AddressOfPerson,LabelName=(d) Address of Person from whom income in drived,DataEntryRequired=True,ErrorMessage=AddressOfPerson required,IsReadOnly=False
                        public long IncDerived { get; set; }//LabelVariable=IncDerived,LabelName=(e) Income derived,DataEntryRequired=True,ErrorMessage=IncDerived required,IsReadOnly=False
                        /// <summary>
                        /// IncDerived is written only when it is non-zero. A row whose derived
                        /// income is 0 has no IncDerived key at all.
                        /// </summary>
                        public bool ShouldSerializeIncDerived()
                        {
                            if (IncDerived != 0) return true;
                            else return false;
                        }
                        public string NatureOfInc { get; set; }//LabelVariable=NatureOfInc,LabelName=(g) Nature of Income,DataEntryRequired=True,ErrorMessage=NatureOfInc required,IsReadOnly=False
                        public string IncDrvTaxFlag { get; set; }//LabelVariable=IncDrvTaxFlag,LabelName=(h) Income from other sources and accrued/taxed/taxable in India in any previous year,DataEntryRequired=True,ErrorMessage=IncDrvTaxFlag required,IsReadOnly=False
                        public long IncOfferedAmt { get; set; }//LabelVariable=IncOfferedAmt,LabelName=If any income on (i) above relates to a period not covered in earlier columns, declare here to (j),DataEntryRequired=True,ErrorMessage=IncOfferedAmt required,IsReadOnly=False
                        /// <summary>
                        /// An IncOfferedAmt of 0 is not serialized. A missing key means zero.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0) return true;
                            else return false;
                        }
                        public string IncOfferedSch { get; set; }//LabelVariable=IncOfferedSch,LabelName=(l) Schedule,DataEntryRequired=True,ErrorMessage=IncOfferedSch required,IsReadOnly=False
                        /// <summary>
                        /// The schedule reference is emitted only when it is non-empty.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (String.IsNullOrEmpty(IncOfferedSch)) return false;
                            else return true;
                        }
                        public string IncOfferedSchNo { get; set; }//LabelVariable=IncOfferedSchNo,LabelName=(m) Item No,DataEntryRequired=True,ErrorMessage=IncOfferedSchNo required,IsReadOnly=False
                        /// <summary>
                        /// The item number is emitted only when it is non-empty.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (String.IsNullOrEmpty(IncOfferedSchNo)) return false;
                            else return true;
                        }
                    }

                }
                #endregion

                #region ScheduleGST
                /// <summary>
                /// This holds turnover by GST registration number. A null list is written as null
                /// because there is no ignore attribute.
                /// </summary>
                public class ScheduleGSTJson
                {
                    public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }//LabelVariable=TurnoverGrsRcptForGSTIN,LabelName=(2),DataEntryRequired=True,ErrorMessage=TurnoverGrsRcptForGSTIN required,IsReadOnly=False

                    /// <summary>
                    /// There is one entry per registration number. Duplicate registration numbers
                    /// are not rejected here.
                    /// </summary>
                    public class TurnoverGrsRcptForGSTINJson
                    {
                        public string GSTINNo { get; set; }//LabelVariable=GSTINNo,LabelName=Goods and Service Tax  Identification Number,DataEntryRequired=True,ErrorMessage=GSTINNo required,IsReadOnly=False
                        public long AmtTurnGrossRcptGSTIN { get; set; }//LabelVariable=AmtTurnGrossRcptGSTIN,LabelName=Total Amount,DataEntryRequired=True,ErrorMessage=AmtTurnGrossRcptGSTIN required,IsReadOnly=False
                    }


                }
                #endregion

                #region Part B-TI Computation of Total Income

                public partial class PartB_TIJson
                {

                    /// <summary>
                    /// This holds business income heads. All of them are longs and are always
                    /// written.
                    /// </summary>
                    public class ProfBusGainJson
                    {
                        public long ProfGainNoSpecBus { get; set; }//LabelVariable=ProfGainNoSpecBus,LabelName=(a) Profits from business, other than speculative business and specified business,DataEntryRequired=True,ErrorMessage=ProfGainNoSpecBus required,IsReadOnly=False
                        public long ProfGainSpecBus { get; set; }//LabelVariable=ProfGainSpecBus,LabelName=(b) Profits from speculative business,DataEntryRequired=True,ErrorMessage=ProfGainSpecBus required,IsReadOnly=False
                        public long ProfGainSpecifiedBus { get; set; }//LabelVariable=ProfGainSpecifiedBus,LabelName=(c) Profits from specified business (covered u/s 35AD)
                        public long IncChrgblTaxSplRate { get; set; }//LabelVariable=IncChrgblTaxSplRate,LabelName=(d) Income chargeable to tax at special rates (a)(ix),DataEntryRequired=True,ErrorMessage=IncChrgblTaxSplRate required,IsReadOnly=False
                        public long TotProfBusGain { get; set; }//LabelVariable=TotProfBusGain,LabelName=(e) Total profits from speculative business, 
                    }

                    public partial class CapGainJson
                    {
                        /// <summary>
                        /// Short-term gains by charging section. TotalShortTerm is expected to be
                        /// the sum of the four items, but it is not computed here.
                        /// </summary>
                        public class ShortTermJson
                        {
                            public long ShortTerm15Per { get; set; }//LabelVariable=ShortTerm15Per,LabelName=(i) Income chargeable under section 111A,DataEntryRequired=True,ErrorMessage=ShortTerm15Per required,IsReadOnly=False
                            public long ShortTerm30Per { get; set; }//LabelVariable=ShortTerm30Per,LabelName=(ii) Income chargeable under section 115AD(1)(b)(iii) ,DataEntryRequired=True,ErrorMessage=ShortTerm30Per required,IsReadOnly=False
                            public long ShortTermAppRate { get; set; }//LabelVariable=ShortTermAppRate,LabelName=(iii) Income chargeable at applicable rates,DataEntryRequired=True,ErrorMessage=ShortTermAppRate required,IsReadOnly=False
                            public long ShortTermSplRateDTAA { get; set; }//LabelVariable=ShortTermSplRateDTAA,LabelName=(iv) Income chargeable at special rates as per DTAA,DataEntryRequired=True,ErrorMessage=ShortTermSplRateDTAA required,IsReadOnly=False
                            public long TotalShortTerm { get; set; }//LabelVariable=TotalShortTerm,LabelName=2. Income chargeable at special rates,DataEntryRequired=True,ErrorMessage=TotalShortTerm required,IsReadOnly=False
                        }
                        public partial class LongTermJson
                        {
                            public long LongTerm10Per { get; set; }//LabelVariable=LongTerm10Per,LabelName=(i) Income chargeable under section 112,DataEntryRequired=True,ErrorMessage=LongTerm10Per required,IsReadOnly=False
                            public long LongTerm20Per { get; set; }//LabelVariable=LongTerm20Per,LabelName=(ii) Income chargeable under section 112(1)(c)(iii),DataEntryRequired=True,ErrorMessage=LongTerm20Per required,IsReadOnly=False
                        }

                        /// <summary>
                        /// ShortTerm and LongTerm are written as null when unset, because they
                        /// carry no ignore attribute.
                        /// </summary>
                        public ShortTermJson ShortTerm { get; set; }//LabelVariable=ShortTerm,DataEntryRequired=True,ErrorMessage=ShortTerm required,IsReadOnly=False
                        public LongTermJson LongTerm { get; set; }//LabelVariable=LongTerm,DataEntryRequired=True,ErrorMessage=LongTerm required,IsReadOnly=False
                        /// <summary>
                        /// Per the label this equals line (2) plus line (6). It is entered, not
                        /// computed.
                        /// </summary>
                        public long TotalCapGains { get; set; }//LabelVariable=TotalCapGains,LabelName=7. Total capital gains [(2)+(6)],DataEntryRequired=True,ErrorMessage=TotalCapGains required,IsReadOnly=False
                    }


                    public long IncomeFromHP { get; set; }//LabelVariable=IncomeFromHP,LabelName=1a,LabelDescription=IncomeFromHP,DataEntryRequired=True,ErrorMessage=IncomeFromHP required,IsReadOnly=False
                    /// <summary>
                    /// The nested objects in this computation are written as null when unset. Only
                    /// the long fields default to 0.
                    /// </summary>
                    public ProfBusGainJson ProfBusGain { get; set; }//LabelVariable=ProfBusGain,LabelDescription=ProfBusGain,DataEntryRequired=True,ErrorMessage=ProfBusGain required,IsReadOnly=False
                    public CapGainJson CapGain { get; set; }//LabelVariable=CapGain,DataEntryRequired=True,ErrorMessage=CapGain required,IsReadOnly=False
                    public IncFromOSJson IncFromOS { get; set; }//LabelVariable=IncFromOS,LabelName=12 Income from Other Sources,DataEntryRequired=True,ErrorMessage=IncFromOS required,IsReadOnly=False

                    /// <summary>
                    /// In the order of the form, TotalTI comes first, then the current-year loss
                    /// set-off, then brought-forward losses, then GrossTotalIncome. All of these
                    /// are entered values.
                    /// </summary>
                    public long TotalTI { get; set; }//LabelVariable=TotalTI,LabelName=13,DataEntryRequired=True,ErrorMessage=TotalTI required,IsReadOnly=False
                    public long CurrentYearLoss { get; set; }//LabelVariable=CurrentYearLoss,LabelName=a Current year loss to the extent of adjustment done,LabelDescription=CurrentYearLoss,DataEntryRequired=True,ErrorMessage=CurrentYearLoss required,IsReadOnly=False
                    public long BalanceAfterSetoffLosses { get; set; }//LabelVariable=BalanceAfterSetoffLosses,LabelName=b Balance Total Income after set off of current year's loss,LabelDescription=BalanceAfterSetoffLosses,DataEntryRequired=True,ErrorMessage=BalanceAfterSetoffLosses required,IsReadOnly=False
                    public long BroughtFwdLossesSetoff { get; set; }//LabelVariable=BroughtFwdLossesSetoff,LabelName=c Balance Total Income after set off of current year's loss (Step C) but before set off of brought forward losses,LabelDescription=BroughtFwdLossesSetoff,DataEntryRequired=True,ErrorMessage=BroughtFwdLossesSetoff required,IsReadOnly=False
                    public long GrossTotalIncome { get; set; }//LabelVariable=GrossTotalIncome,LabelName=14,DataEntryRequired=True,ErrorMessage=GrossTotalIncome required,IsReadOnly=False
                    public long IncChargeTaxSplRate111A112 { get; set; }//LabelVariable=IncChargeTaxSplRate111A112,LabelName=a Income chargeable to tax at special rate on which no deduction is admissible under clause 15,DataEntryRequired=True,ErrorMessage=IncChargeTaxSplRate111A112 required,IsReadOnly=False

                    public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }//LabelVariable=DeductionsUndSchVIADtl, DataEntryRequired=True,ErrorMessage=DeductionsUndSchVIADtl required,IsReadOnly=False

                    public long DeductionsUnder10Aor10AA { get; set; }//LabelVariable=DeductionsUnder10Aor10AA,LabelName=19,DataEntryRequired=True,ErrorMessage=DeductionsUnder10Aor10AA required,IsReadOnly=False
                    /// <summary>
                    /// TotalIncome, the special-rate income and the agricultural income are
                    /// separate inputs. AggregateIncome is not derived from them in this class.
                    /// </summary>
                    public long TotalIncome { get; set; }//LabelVariable=TotalIncome,LabelName=20,DataEntryRequired=True,ErrorMessage=TotalIncome required,IsReadOnly=False
                    public long IncChargeableTaxSplRates { get; set; }//LabelVariable=IncChargeableTaxSplRates,LabelName=21a,LabelDescription=IncChargeableTaxSplRates,DataEntryRequired=True,ErrorMessage=IncChargeableTaxSplRates required,IsReadOnly=False
                    public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }//LabelVariable=NetAgricultureIncomeOrOtherIncomeForRate,LabelName=21b,DataEntryRequired=True,ErrorMessage=NetAgricultureIncomeOrOtherIncomeForRate required,IsReadOnly=False
                    public long AggregateIncome { get; set; }//LabelVariable=AggregateIncome,LabelName=21c,DataEntryRequired=True,ErrorMessage=AggregateIncome required,IsReadOnly=False
                    public long LossesOfCurrentYearCarriedFwd { get; set; }//LabelVariable=LossesOfCurrentYearCarriedFwd,LabelName=22,DataEntryRequired=True,ErrorMessage=LossesOfCurrentYearCarriedFwd required,IsReadOnly=False
                    public long DeemedTotIncSec115JC { get; set; }//LabelVariable=DeemedTotIncSec115JC,LabelName=23,DataEntryRequired=True,ErrorMessage=DeemedTotIncSec115JC required,IsReadOnly=False
                }

                #endregion
            }
        }
    }
}

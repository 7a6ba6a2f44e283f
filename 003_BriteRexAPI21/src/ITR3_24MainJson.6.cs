using System.Collections.Generic;
using System.Linq;
using System.Xml.Serialization;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    /// <summary>
    /// JSON out of Income tax returns (JSONOUT.json ) 
    /// </summary>

    public partial class ITR3_24MainJson
    {
        public partial class ITRJSon
        {

            // ~~~~ Schedule112ADtlsJson ~~~~ 
            public partial class Schedule112AJSon
            {
                public partial class Schedule112ADtlsJson
                {
                    public double FairMktValuePerShareunit { get; set; } //P4
                    public long TotFairMktValueCapAst { get; set; } //P3
                    public double ExpExclCnctTransfer { get; set; } //P5
                    /// <summary>
                    /// The deductions add the absolute values of P3, P4 and P5. For example, 200,
                    /// 50 and 30 give a total of 280.
                    /// </summary>
                    public long TotalDeductions { get; set; } //|P3| + |P4| + |P5|  
                    /// <summary>
                    /// Balance is P2 minus the total deductions in P6. For example, a P2 of 1000
                    /// with deductions of 300 gives a Balance of 700.
                    /// </summary>
                    public long Balance { get; set; } //P2 - P6  
                }
            }

            // ~~~~ Schedule115ADJSon ~~~~ 

            public class Schedule115ADJSon
            {
                /// <summary>
                /// When the list is null, the key is left out of the JSON. An empty list is still
                /// written as [], so set it to null when there are no rows.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]  //Optional in schema, view this property out of sample json file
                public List<Schedule115ADDtlsJson> Schedule115ADDtls { get; set; }

                public long SaleValue115AD { get; set; } //P10 NOTE: TOTSALEVALUE IN EXCEL = TOTSALEVALUE115AD IN JSON
                public long CostAcqWithoutIndx115AD { get; set; } //P11
                public long AcquisitionCost115AD { get; set; } //P12
                public long LTCGBeforelowerB1B2115AD { get; set; } //P9
                public long FairMktValueCapAst115AD { get; set; } //P16
                public long ExpExclCnctTransfer115AD { get; set; } //P30
                /// <summary>
                /// For example, a P17 of 500, a P31 of 20, a P33 of 0 and a P34 of 0 give
                /// Deductions115AD = 520. Balance115AD is then P9 minus 520.
                /// </summary>
                public long Deductions115AD { get; set; } //P35 = |P17|+|P31|+|P33|+|P34|
                public long Balance115AD { get; set; } // P36 = P9 - P35
                public class Schedule115ADDtlsJson
                {
                    public string ShareOnOrBefore { get; set; }
                    public string ISINCode { get; set; }
                    public string ShareUnitName { get; set; }
                    /// <summary>
                    /// This is stored as a double, so fractional units are kept. The rupee totals
                    /// in the parent class are longs, so any fractions are lost there.
                    /// </summary>
                    public double NumSharesUnits { get; set; } //could be P7
                    /// <summary>
                    /// Json.NET calls this before writing NumSharesUnits, so a count of exactly 0
                    /// leaves the key out of the JSON instead of writing 0. A fractional count such
                    /// as 0.5 is still written.
                    /// </summary>
                    public bool ShouldSerializeNumSharesUnits()
                    {
                        return (NumSharesUnits != 0);
                    }
                    public double SalePricePerShareUnit { get; set; }
                    /// <summary>
                    /// The per-row amounts are doubles, but the matching totals in the parent class
                    /// are longs. Converting a row total to a parent total drops the fraction.
                    /// </summary>
                    public double TotSaleValue { get; set; } //Same as P10
                    public double CostAcqWithoutIndx { get; set; } //Same as P11 
                    public double AcquisitionCost { get; set; } //  Same as P12
                    public double LTCGBeforelower6and11 { get; set; } //Same as P8
                    public double FairMktValuePerShareunit { get; set; }   //Same as P13    
                    public double TotFairMktValueCapAst { get; set; }   //Same as P16 
                    public double ExpExclCnctTransfer { get; set; }   //Same as P30
                    public double TotalDeductions { get; set; }   //(EXCEL=|P17|+|P31|+|P33|+|P34|) 
                    public double Balance { get; set; }
                }
            }

            //###################### ScheduleVDAJson #####################################

            public class ScheduleVDAJson
            {
                /// <summary>
                /// Null leaves out the details key, and an empty list is written as []. The two
                /// totals below are plain longs, so they are always written, 0 included.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }

                public long TotIncBusiness { get; set; } //Cell "C4" value here in Json
                public long TotIncCapGain { get; set; } //Cell "C2" value here in Json

                public class ScheduleVDADtlsJson
                {
                    public string DateofAcquisition { get; set; }
                    public string DateofTransfer { get; set; }
                    public string HeadUndIncTaxed { get; set; }
                    public long AcquisitionCost { get; set; } //Same as B2
                    public long ConsidReceived { get; set; } //Same as B1
                    /// <summary>
                    /// The amounts are whole rupees stored as longs.
                    /// </summary>
                    public long IncomeFromVDA { get; set; } //B58
                }
            }

            //###################### ScheduleOS Json #####################################

            public class ScheduleOSJSon
            {
                /// <summary>
                /// Each sub-block of the other-sources schedule drops out of the JSON when it is
                /// null. The long totals between them are always written, even when they are 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                public long TotOthSrcNoRaceHorse { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public long IncChargeable { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmOnGamesJson IncFrmOnGames { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; } 
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115A1aAJson DividendIncUs115A1aA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACJson DividendIncUs115AC { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115ACAJson DividendIncUs115ACA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115AD1iJson DividendIncUs115AD1i { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public NOT89AJson NOT89A { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendDTAAJSon DividendDTAA { get; set; }


                public class IncOthThanOwnRaceHorseJson
                {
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
                    public long Tot562x { get; set; }
                    public long Aggrtvaluewithoutcons562x { get; set; }
                    public long Immovpropwithoutcons562x { get; set; }  //json79 OK
                    public long Immovpropinadeqcons562x { get; set; }  //json79 OK
                    public long Anyotherpropwithoutcons562x { get; set; }  //json79 OK
                    public long Anyotherpropinadeqcons562x { get; set; }  //json79 OK
                    public long FamilyPension { get; set; }
                    public long IncomeNotified89AOS { get; set; }
                    /// <summary>
                    /// The list is left out when null and written as [] when empty.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { get; set; }

                    public long IncomeNotifiedOther89AOS { get; set; }
                    public long IncomeNotifiedPrYr89AOS { get; set; }
                    public long SumRecdPrYrBusTRU562xii { get; set; }
                    public long SumRecdPrYrLifIns562xiii { get; set; }
                    public long AnyOtherIncome { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }

                    public long IncChargeableSpecialRates { get; set; }
                    public long LtryPzzlChrgblUs115BB { get; set; }
                    public long IncChrgblUs115BBJ { get; set; }
                    public long IncChrgblUs115BBE { get; set; }
                    public long CashCreditsUs68 { get; set; }
                    public long UnExplndInvstmntsUs69 { get; set; }
                    public long UnExplndMoneyUs69A { get; set; }
                    public long UnDsclsdInvstmntsUs69B { get; set; }
                    public long UnExplndExpndtrUs69C { get; set; }
                    public long AmtBrwdRepaidOnHundiUs69D { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }
                    public long OthersGross { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }

                    // TotalOtherSourcesCg78 = IncChargeabl59+Olthers+Dvdnd+GrossInc+IncChargeable58+GrArnPTISpecifed37+OthersGross34+TaxAccumulatedBalRecPF
                    public long PassThrIncOSChrgblSplRate { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }
                    /// <summary>
                    /// Deductions is not marked Ignore. If it is null, it is written as a JSON null
                    /// rather than being left out.
                    /// </summary>
                    public DeductionsJSon Deductions { get; set; }

                    public long AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// Json.NET finds this method by its name, ShouldSerialize plus the property
                    /// name. If the property is renamed without renaming this method, the zero
                    /// filter stops working and the key is written even when it is 0.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        return (AmtNotDeductibleUs58 != 0);
                    }
                    public long ProfitChargTaxUs59 { get; set; }
                    /// <summary>
                    /// Same naming rule as above. ProfitChargTaxUs59 is left out of the output only
                    /// when it is exactly 0, and negative amounts are still written.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        return (ProfitChargTaxUs59 != 0);
                    }
                    public long Increliefus89AOS { get; set; }
                    /// <summary>
                    /// BalanceNoRaceHorse is TotalOtherSourcesCg78 minus TotDeductions. For
                    /// example, 10000 less 1500 gives 8500.
                    /// </summary>
                    public long BalanceNoRaceHorse { get; set; } // TotalOtherSourcesCg78 - Deduct50_56_58_59



                    public class TaxAccumulatedBalRecPFJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }
                        public long TotalIncomeBenefit { get; set; }
                        public long TotalTaxBenefit { get; set; }

                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            public string AssessmentYear { get; set; }
                            public long IncomeBenefit { get; set; }
                            public long TaxBenefit { get; set; }
                        }
                    }
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    public class IncChargblSplRateOSJson
                    {
                        public long TotalAmtTaxUsDTAASchOs { get; set; }
                        // TotalAmtTax = --> Sum of All Column CC from the above Table, PLEASE Note: this variable name will give the above result  [DTAA Table (Table No- OS-89)]
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NRIOsDTAAJson NRIOsDTAA { get; set; }

                        public class NRIOsDTAAJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                            public class NRIDTAADtlsSchOSJson
                            {
                                public long DTAAamt { get; set; } //Original variable name = book_income in below format    [Actual data set R.BOOK_INCOME]
                                public string NatureOfIncome { get; set; } // Original variable name =  <dtaa:NatureOfInc>B-16</dtaa:NatureOfInc> in below format [a_Table11_BAB_16 => "B - 16"] 
                                public string CountryName { get; set; } // Original variable =  <dtaa:CountryName>Portugal</dtaa:CountryName> --> INPUT code is a_Table11_EN8_countryname    [a_Table11_EN8_CCode => "31"]
                                public string CountryCodeExcludingIndia { get; set; } // Original variable name = <dtaa:CountryCodeExcludingIndia>878</dtaa:CountryCodeExcludingIndia>  [Actual value = 878 based on random INPUT FILE]
                                public string DTAAarticle { get; set; } // Original variable name = <dtaa:RelvntDTAAArticleNum>2</dtaa:RelvntDTAAArticleNum>
                                public double RateAsPerTreaty { get; set; } // Maps to original XML element tag: RateAsPerTreaty [In Sample input file: nri.DTAA=null in TBL11)]
                                /// <summary>
                                /// The values come from a drop-down that offers YES, NO and FUTURE.
                                /// This is a string, so any other text is passed through without
                                /// being checked.
                                /// </summary>
                                public string TaxRescertifiedFlag { get; set; } // Original variable name = <dtaa:TaxResidentCertificate>YES</dtaa:TaxResidentCertificate>  // From UI Drop Down, values are YES/NO/FUTURE
                                public string ItemNoincl { get; set; }// <dtaa:SrlNo>0198</dtaa:SrlNo>  --> INPUT code is a_Table11_BAB_serialnumber
                                public double RateAsPerITAct { get; set; } // Maps to original XML element tag: RateAsPerTaxACt [In Sample input file: nri.DTAA=null in TBL11)]
                                /// <summary>
                                /// The amount used is the larger of the two rates. For example, a
                                /// treaty rate of 15 and an Act rate of 20 give an ApplicableRate
                                /// of 20.
                                /// </summary>
                                public double ApplicableRate { get; set; } // Applicable_Rate = larger among RateAsPerTaxACt & RateAsPerTreaty
                            }
                        }
                    }
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }
                        public long SourceAmount { get; set; }
                    }
                    public class DeductionsJSon
                    {
                        public long Expenses { get; set; }
                        public long UsrIntExp57 { get; set; }
                        public long IntExp57 { get; set; }
                        public long DeductionUs57iia { get; set; }
                        public long Depreciation { get; set; }
                        /// <summary>
                        /// This is the sum of Expenses, DeductionUs57iia, IntExp57 and
                        /// Depreciation.
                        /// </summary>
                        public long TotDeductions { get; set; } // var Deduct50_56_58_59: Of --> EXPENSE + 57iia + InterestExpense + Depreciation + DeductInterest [PULL FROM CY-W-102] 
                    }
                }

                public class IncFromOwnHorseJson
                {
                    public long Receipts { get; set; }
                    public long DeductSec57 { get; set; }
                    public long AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// This is a separate copy of the same rule used in the other-sources block.
                    /// Each class needs its own ShouldSerialize method, because Json.NET only looks
                    /// for the method on the type that declares the property.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        return (AmtNotDeductibleUs58 != 0);
                    }
                    public long ProfitChargTaxUs59 { get; set; }
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        return (ProfitChargTaxUs59 != 0);
                    }
                    /// <summary>
                    /// The value is floored at 0. For example, a4x of 5000 with expenses of 7000
                    /// gives 0, not -2000.
                    /// </summary>
                    public long BalanceOwnRaceHorse { get; set; } // This json input element = [(a4x)-ExpenseRaceHorseword_4_17xx] >=0 
                }                                                 // a4x = Current derived OWN Race Horse income = R.TOTALINCOME - BOOK PROFIT, with a lower boundary set to 0
                                                                  // ExpenseRaceHorseword_4_17: current variable name. Parameter is a4d in tally-to-tax utility. 

                public class IncFrmLotteryJson
                {
                    /// <summary>
                    /// IncFrmLottery and most of the dividend classes below use
                    /// DateRangeTypeOSJson, while IncFrmOnGames and DividendIncUs115A1aA use
                    /// DateRangeTypeJson and mark it Ignore. Keep the type each one uses, because
                    /// the two types may not write the same JSON.
                    /// </summary>
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class IncFrmOnGamesJson
                {
                    /// <summary>
                    /// Unlike the DateRangeTypeOSJson classes around it, a null DateRange here is
                    /// left out of the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson DateRange { get; set; }
                }

                public class DividendIncUs115BBDAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115A1aiJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115ACJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115A1aAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DateRangeTypeJson DateRange { get; set; }
                }

                public class DividendIncUs115ACAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendIncUs115AD1iJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class NOT89AJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }

                public class DividendDTAAJSon
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
            }

            //###################### ScheduleCYLAJSon #####################################

            public class ScheduleCYLAJSon
            {
                /// <summary>
                /// An empty string and null are treated alike, so the key is left out in both
                /// cases. Any other text, including spaces, is written as it stands.
                /// </summary>
                public string CYLAEditFlag { get; set; }
                public bool ShouldSerializeCYLAEditFlag()
                {
                    // The method name has to match the property name exactly, or Json.NET will
                    // ignore it and write the flag even when it is empty.
                    return !(string.IsNullOrEmpty(CYLAEditFlag));
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryJSon Salary { get; set; } // T5
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPJSon HP { get; set; } //T6
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }//T7
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { get; set; } //T11 // Predecessor variable name is a_OtherInc           It is converted from original data point T11 itself
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { get; set; } //T15 // Predecessor variable name is a_PresumpInc          It is converted from original data point T15 itself

                /// <summary>
                /// STCG15Per and the other rate-bucket blocks below carry no NullValueHandling
                /// attribute. If one of them is left null, it is written as an explicit JSON null
                /// unless the serializer settings say otherwise.
                /// </summary>
                public STCG15PerJson STCG15Per { get; set; }// Adding this tag in new version of schema, V3 to V4 Bring 50030: N8 + Q8 + Q33  Q31+Q32+N31+N32+N33
                                                            // Note: with this input, we can pull 50030 value from CY-L-A           Step 1-50026 + Step 3   Variable name =ClA_D12x_STC_PREVY

                public STCG30PerJson STCG30Per { get; set; }// Adding this tag in new version of schema, V3 to V4 bring 50029: From CY-L-A pull D11x = N8 + Q8 + Q33     Q31+Q32+N31+N32+N33
                                                            // Note: with this input, we can pull 50029 value from CY-L-A           Step 1 of 50026  Variable name =ClA_D11x_STC_PREVY

                public STCGAppRateJson STCGAppRate { get; set; }// Adding this tag in new version of schema, V3 to V4 bring 50035: =50026 in new version map i  .e Q12 From CY-L-A

                public STCGDTAARateJson STCGDTAARate { get; set; }// Adding this tag in new version of schema, V3 to V4 Bring 50028: N11 +Q11x From CY-L-A = Step 4 of 50026  Q31+Q32+N31+N32+N33

                public LTCG10PerJson LTCG10Per { get; set; }//Adding this tag in new version of schema, V3 to V4 bring 50032: N12 + Q12 + Q36 + Emp Deduct Sec80C to 80U Step 5 of 50026 Q31+Q32+N31+N32+N33

                public LTCG20PerJson LTCG20Per { get; set; }//Adding this tag in new version of schema, V3 to V4 bring 50031: N13 + Q13 Q37 From CY-L-A Step 2 of 50026 Q31+Q32+N31+N32+N33

                public LTCGDTAARateJson LTCGDTAARate { get; set; }// Adding this tag in new version of schema, V3 to V4 bring 50027: N10 + Q10x From CY-L-A Step 4 + 6 of 50026 Q31+Q32+N31+N32+N33 

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }// Predecessor variable name is a_OtherInc, parameter is T17   
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseJson OthSrcRaceHorse { get; set; }//T19 // Predecessor variable name is a_OtherInc           It is converted from original data point T19 itself
                /// <summary>
                /// IncOSDTAA also has no Ignore attribute, unlike its neighbours, so a null value
                /// here is written out as null.
                /// </summary>
                public IncOSDTAAJson IncOSDTAA { get; set; }// normal incomeos dtaa. This is T23P

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                /// <summary>
                /// Each head wraps a single IncCYLA object. Setting the head itself to null drops
                /// the whole block, because the property above is marked Ignore, while an IncCYLA
                /// full of zeros still writes its two income totals.
                /// </summary>
                public class SalaryJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }              // T5 in Tally to Tax Utility in V3
                }

                public class HPJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }              // T6 in Tally to Tax Utility in V3
                }

                public class BusProfExclSpecProfJson
                {
                    public IncCYLAJson IncCYLA { get; set; }              // T7 in Tally to Tax Utility in V3
                }

                public class SpeculativeIncJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }              // T11 in Tally to Tax Utility in V3
                }

                public class SpecifiedIncJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }           //T15
                }

                public class STCG15PerJson
                {
                    public IncCYLAJson IncCYLA { get; set; }          // Adding this tag in new version of schema, V3 to V4             //50030: N8 + Q8 + Q33   Q31+Q32+N31+N32+N33
                }

                public class STCG30PerJson
                {
                    public IncCYLAJson IncCYLA { get; set; }          //Adding this tag in new version of schema, V3 to V4             //50029: A26 Table val = N8 + Q8 + Q33      Q31+Q32+N31+N32+N33
                }

                public class STCGAppRateJson
                {
                    public IncCYLAJson IncCYLA { get; set; }          //Adding this tag in new version of schema, V3 to V4             //50035: A26 Table val = N8 + Q8 + Q33 (Excel code to php Tal-to-Tax Util)  //Q31+Q32+N31+N32+N33
                }

                public class STCGDTAARateJson
                {
                    public IncCYLAJson IncCYLA { get; set; }         //Adding this tag in new version of schema, V3 to version V4     //50028: Excel Line: =SUMIFS(CHA_BAB,CHA_U34,TEXT("<>2",0))*VLOOKUP(R2,tbl_STCG_DTAA,4,FALSE) +SUMIFS(CHA_BAB,CHA_U33,TEXT("<>2",0))*VLOOKUP(Q2,tbl_STCG_DTAA,3,FALSE)
                }

                public class LTCG10PerJson
                {
                    public IncCYLAJson IncCYLA { get; set; }         //Adding this tag in new version of schema, V3 to V4   //Excel Line: =SUMIFS(CHA_BAB,CHA_U34,TEXT("<>2",0))*VLOOKUP(R2,tbl_LTCG,2,FALSE) +SUMIFS(CHA_BAB,CHA_U33,TEXT("<>2",0))*VLOOKUP(Q2,tbl_LTCG,1,FALSE)
                }

                public class LTCG20PerJson
                {
                    public IncCYLAJson IncCYLA { get; set; }         //Adding this tag in new version of schema, V3 to V4  Excel Line: =SUMIFS(CHA_BAB,CHA_U34,TEXT("<>2",0))*VLOOKUP(R2,tbl_LTCG,3,FALSE) +SUMIFS(CHA_BAB,CHA_U33,TEXT("<>2",0))*VLOOKUP(Q2,tbl_LTCG,2,FALSE)   
                }

                public class LTCGDTAARateJson
                {
                    public IncCYLAJson IncCYLA { get; set; }         //Adding this tag in new version of schema, V3 to V4 Excel Line: =SUMIFS(CHA_BAB,CHA_U34,TEXT("<>2",0))*VLOOKUP(R2,tbl_LTCG,4,FALSE) +SUMIFS(CHA_BAB,CHA_U33,TEXT("<>2",0))*VLOOKUP(Q2,tbl_LTCG,3,FALSE) 
                }

                public class OthSrcExclRaceHorseJson
                {
                    public IncCYLAJson IncCYLA { get; set; }              // T17 in Tally to Tax Utility in V3
                }

                public class OthSrcRaceHorseJson
                {
                    public IncCYLAJson IncCYLA { get; set; }              // T19 in Tally to Tax Utility in V3
                }

                public class IncOSDTAAJson
                {
                    public IncCYLAJson IncCYLA { get; set; }              // T23P in Tally to Tax Utility in V3, in otherotherSrc (Total Col 9 of Table 11) with previous versions
                }

                public class TotalCurYrJson
                {
                    public long TotHPlossCurYr { get; set; }
                    public long TotBusLoss { get; set; }
                    public long TotOthSrcLossNoRaceHorse { get; set; }
                }

                public class IncCYLAJson
                {
                    /// <summary>
                    /// Every head in the current-year set-off schedule, from Salary through
                    /// IncOSDTAA, shares this one shape. A change made here alters the JSON written
                    /// for all of those heads.
                    /// </summary>
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long HPlossCurYrSetoff { get; set; }
                    /// <summary>
                    /// The three set-off amounts are written only when they are non-zero.
                    /// IncOfCurYrUnderThatHead and IncOfCurYrAfterSetOff have no such method, so
                    /// they are always written, even when they are 0.
                    /// </summary>
                    public bool ShouldSerializeHPlossCurYrSetoff()
                    {
                        return (HPlossCurYrSetoff != 0);
                    }
                    public long BusLossSetoff { get; set; }
                    public bool ShouldSerializeBusLossSetoff()
                    {
                        return (BusLossSetoff != 0);
                    }
                    public long OthSrcLossNoRaceHorseSetoff { get; set; }
                    public bool ShouldSerializeOthSrcLossNoRaceHorseSetoff()
                    {
                        return (OthSrcLossNoRaceHorseSetoff != 0);
                    }
                    public long IncOfCurYrAfterSetOff { get; set; }
                }

                public class TotalLossSetOffJson
                {
                    public long TotHPlossCurYrSetoff { get; set; }
                    public long TotBusLossSetoff { get; set; }
                    public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }

                public class LossRemAftSetOffJson
                {
                    public long BalHPlossCurYrAftSetoff { get; set; }
                    public long BalBusLossAftSetoff { get; set; }
                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }

            }
  
            //###################### ScheduleBFLAJSon #####################################

            public partial class ScheduleBFLAJSon
            {
                /// <summary>
                /// The same rule applies here as for CYLAEditFlag: null or empty leaves the key
                /// out.
                /// </summary>
                public string BFLAEditFlag { get; set; }

                public bool ShouldSerializeBFLAEditFlag()
                {
                    return !(string.IsNullOrEmpty(BFLAEditFlag));
                }

                /// <summary>
                /// Salary has no Ignore attribute in this class, so a null value is written as
                /// null.
                /// </summary>
                public SalaryJSon Salary { get; set; } // T5
            }

        }
    }
}

/*
 * Defines the Newtonsoft.Json data shapes for several schedules nested inside
 * ITR2_26MainJson.ITRJson: Schedule115AD, ScheduleVDA, ScheduleOS, ScheduleCYLA, ScheduleBFLA and
 * a set of ScheduleCFL members. The classes carry no logic beyond properties and a few
 * ShouldSerialize methods. A serializer walks the object graph, writing each public property under
 * its own name, and reading JSON fills the same tree back in. Reference-typed members marked with
 * NullValueHandling.Ignore are left out when null. Int64 and double members are value types, so
 * under default settings they are always written unless a ShouldSerialize method returns false. A
 * caller builds the tree from the top schedule down, and nothing in these classes computes a total
 * from its parts.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR2_26MainJson
    {



        #region ITR2_21JSON

        public partial class ITRJson
        {

            #region Schedule115AD


            /// <summary>
            /// Holds an optional detail list plus nine whole-number amounts. Nothing in this class
            /// derives the amounts from Schedule115ADDtls, so whoever fills it keeps them
            /// consistent.
            /// </summary>
            public class Schedule115ADJson
            {
              
                /// <summary>
                /// When no rows are set, the list stays null and its key is dropped from the
                /// output. An empty but non-null list is still written as [], because Ignore
                /// applies only to null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule112A115ADTypeJson> Schedule115ADDtls { get; set; }

                
                /// <summary>
                /// Int64 amounts default to 0, so an amount that is never assigned is written as 0
                /// rather than left out.
                /// </summary>
                public Int64 SaleValue115AD { get; set; }

                
                public Int64 CostAcqWithoutIndx115AD { get; set; }

                
                public Int64 AcquisitionCost115AD { get; set; }

                
                public Int64 LTCGBeforelowerB1B2115AD { get; set; }

               
                /// <summary>
                /// Like the amounts around it, this is stored as set; no arithmetic links it to
                /// SaleValue115AD or the cost fields.
                /// </summary>
                public Int64 FairMktValueCapAst115AD { get; set; }

                public Int64 ExpExclCnctTransfer115AD { get; set; }

                public Int64 Deductions115AD { get; set; }

                public Int64 Balance115AD { get; set; }

                /// <summary>
                /// TotalBalance115AD is a separate stored value and is not summed from Balance115AD
                /// or any row here.
                /// </summary>
                public Int64 TotalBalance115AD { get; set; }
                 
                
            
            }

            #endregion Schedule115AD

            #region ScheduleVDA


            /// <summary>
            /// Holds a list of per-transaction rows and one total. TotIncCapGain is stored as
            /// assigned and is not summed from ScheduleVDADtls by this class.
            /// </summary>
            public class ScheduleVDAJson
            {

                /// <summary>
                /// Omitted when null, so a schedule with no rows serializes as just its total.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleVDADtlsJson> ScheduleVDADtls { get; set; }

                public Int64 TotIncCapGain { get; set; }


                #region ScheduleVDADtls

                /// <summary>
                /// One transaction row, made of two date strings, one text field and three amounts.
                /// </summary>
                public class ScheduleVDADtlsJson
                {
               
                    /// <summary>
                    /// Dates are kept as strings, so no date parsing or formatting happens here and
                    /// whatever text is set is written verbatim. With no NullValueHandling
                    /// attribute, a null value is written as null under default settings.
                    /// </summary>
                    public string DateofAcquisition { get; set; }
                  
                    public string DateofTransfer { get; set; }

                    /// <summary>
                    /// Plain text with no checks; it is written exactly as assigned.
                    /// </summary>
                    public string HeadUndIncTaxed { get; set; }

                    public Int64 AcquisitionCost { get; set; }

                    public Int64 ConsidReceived { get; set; }

                    /// <summary>
                    /// IncomeFromVDA is stored independently of AcquisitionCost and ConsidReceived;
                    /// nothing here computes it from the two amounts above.
                    /// </summary>
                    public Int64 IncomeFromVDA { get; set; }
                }

                #endregion ScheduleVDADtls

            }

            #endregion ScheduleVDA

           

            #region ScheduleOS


            /// <summary>
            /// Groups two optional nested blocks, their Int64 totals and a run of DateRangeTypeJson
            /// breakdowns. Each nested block drops out of the output when left null, but the totals
            /// beside them are always written.
            /// </summary>
            public class ScheduleOSJson
            {
                
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }

                /// <summary>
                /// Stored total; it is not derived from IncOthThanOwnRaceHorse by this class.
                /// </summary>
                public Int64 TotOthSrcNoRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }

                public Int64 IncChargeable { get; set; }

                /// <summary>
                /// The breakdown members below all share DateRangeTypeJson, so they have one shape
                /// and differ only in their key names.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson IncFrmLottery { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson IncFrmOnGames { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115BBDA { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115BBDAaiii { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115A1ai { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115A1aA { get; set; }

             
                /// <summary>
                /// Unlike its neighbours, this member has no NullValueHandling attribute, so a null
                /// value is written as null unless the serializer settings in use say otherwise.
                /// </summary>
                public DateRangeTypeJson DividendIncUs115AC { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115ACA { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendIncUs115AD1i { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DateRangeTypeJson DividendDTAA { get; set; }

                
                /// <summary>
                /// Has no NullValueHandling attribute, like DividendIncUs115AC, so its null
                /// handling follows the serializer settings rather than being forced to omit.
                /// </summary>
                public DateRangeTypeJson NOT89A { get; set; }

               

                /// <summary>
                /// Mixes plain Int64 amounts, optional lists and optional nested objects. Gross and
                /// total fields sit beside the items they group, but no member adds them up.
                /// </summary>
                public class IncOthThanOwnRaceHorseJson
                {
                    public Int64 GrossIncChrgblTaxAtAppRate { get; set; }

                    public Int64 DividendGross { get; set; }

                    public Int64 DividendOthThan22e { get; set; }

                    public Int64 Dividend22e { get; set; }


                    public Int64 Dividend22f { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json calls a public bool method named ShouldSerialize plus a
                    /// property name before writing that property. Returning false for 0 drops
                    /// Dividend22f, so a reader sees no key rather than 0, while any nonzero value,
                    /// negative ones included, is written. The method has no effect when reading
                    /// JSON.
                    /// </summary>
                    public bool ShouldSerializeDividend22f()
                    {
                        if (Dividend22f != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Has no ShouldSerialize method, so unlike Dividend22f it is written even when
                    /// 0.
                    /// </summary>
                    public Int64 InterestGross { get; set; }

                    public Int64 IntrstFrmSavingBank { get; set; }

                    public Int64 IntrstFrmTermDeposit { get; set; }

                    public Int64 IntrstFrmIncmTaxRefund { get; set; }

                    public Int64 NatofPassThrghIncome { get; set; }

                    public Int64 IntrstSec10XIFirstProviso { get; set; }

                    public Int64 IntrstSec10XISecondProviso { get; set; }

                    public Int64 IntrstSec10XIIFirstProviso { get; set; }

                    public Int64 IntrstSec10XIISecondProviso { get; set; }

                    public Int64 IntrstFrmOthers { get; set; }

                    public Int64 RentFromMachPlantBldgs { get; set; }

                    /// <summary>
                    /// Tot562x and the five members after it are separate stored values; Tot562x is
                    /// not summed from them here.
                    /// </summary>
                    public Int64 Tot562x { get; set; }
                    public Int64 Aggrtvaluewithoutcons562x { get; set; }
                    public Int64 Immovpropwithoutcons562x { get; set; }
                    public Int64 Immovpropinadeqcons562x { get; set; }
                    public Int64 Anyotherpropwithoutcons562x { get; set; }
                    public Int64 Anyotherpropinadeqcons562x { get; set; }

                    public Int64 FamilyPension { get; set; }

                    public Int64 IncomeNotified89AOS { get; set; }

                    /// <summary>
                    /// The attribute binds to the list declared after the blank line, because C#
                    /// attaches an attribute to the next declaration whatever whitespace lies
                    /// between.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public List<IncomeNotified89ATypeJson> IncomeNotified89ATypeOS { get; set; }


                    public Int64 IncomeNotifiedOther89AOS { get; set; }

                    public Int64 IncomeNotifiedPrYr89AOS { get; set; }

                
                    public Int64 AnyOtherIncome { get; set; }

                    /// <summary>
                    /// Optional wrapper object; when null, the whole OthersInc key is absent rather
                    /// than written as an empty object.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthersIncJson OthersInc { get; set; }

                    public Int64 IncChargeableSpecialRates { get; set; }

                    public Int64 LtryPzzlChrgblUs115BB { get; set; }

                    public Int64 IncChrgblUs115BBJ { get; set; }

                    public Int64 IncChrgblUs115BBE { get; set; }

                    public Int64 CashCreditsUs68 { get; set; }

                    public Int64 UnExplndInvstmntsUs69 { get; set; }

                    public Int64 UnExplndMoneyUs69A { get; set; }

                    public Int64 SumRecdPrYrBusTRU562xii { get; set; }

                    public Int64 SumRecdPrYrLifIns562xiii { get; set; }

                    public Int64 UnDsclsdInvstmntsUs69B { get; set; }

                    public Int64 UnExplndExpndtrUs69C { get; set; }

                    public Int64 AmtBrwdRepaidOnHundiUs69D { get; set; }

                    /// <summary>
                    /// Omitted when null; when set, it is written with its own totals and row list
                    /// nested inside.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxAccumulatedBalRecPFJson TaxAccumulatedBalRecPF { get; set; }

                    public Int64 OthersGross { get; set; }

                    /// <summary>
                    /// OthersGrossDtls and PTIOthersGrossDtls use two distinct classes with
                    /// identical members, so rows cannot be moved between the lists without being
                    /// copied into the other type.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OthersGrossDtlsJson> OthersGrossDtls { get; set; }

                    public Int64 PassThrIncOSChrgblSplRate { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PTIOthersGrossDtlsJson> PTIOthersGrossDtls { get; set; }

                    /// <summary>
                    /// Omitted when null; TotalAmtTaxUsDTAASchOs inside it is written whenever the
                    /// object exists.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncChargblSplRateOSJson IncChargblSplRateOS { get; set; }



                    
                    /// <summary>
                    /// Deductions is optional. When it is null its key is omitted, but the Int64
                    /// members after it are still written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductionsJson Deductions { get; set; }

                    /// <summary>
                    /// Shares its name with a member of IncFromOwnHorseJson, but here it has no
                    /// ShouldSerialize method, so a 0 is still written.
                    /// </summary>
                    public Int64 AmtNotDeductibleUs58 { get; set; }

                    public Int64 ProfitChargTaxUs59 { get; set; }

                    public Int64 Increliefus89AOS { get; set; }

                    /// <summary>
                    /// Stored balance; it is not computed from the gross, deduction or relief
                    /// members of this class.
                    /// </summary>
                    public Int64 BalanceNoRaceHorse { get; set; }


                    #region OthersInc

                    /// <summary>
                    /// Wraps a single list so that the JSON holds an object around the rows rather
                    /// than a bare array.
                    /// </summary>
                    public class OthersIncJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                        #region OthersIncDtls
                        public class OthersIncDtlsJson
                        {
                            /// <summary>
                            /// Free text, written as set; a null is written as null under default
                            /// settings.
                            /// </summary>
                            public string OthNatOfInc { get; set; }

                            public Int64 OthAmount { get; set; }
                        }

                        #endregion OthersIncDtls
                    }

                    #endregion OthersInc

                    #region TaxAccumulatedBalRecPF


                    /// <summary>
                    /// Holds year-wise rows plus two totals. The totals are stored as assigned, not
                    /// summed from TaxAccmltdBalRecPFDtls.
                    /// </summary>
                    public class TaxAccumulatedBalRecPFJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<TaxAccmltdBalRecPFDtlsJson> TaxAccmltdBalRecPFDtls { get; set; }

                        public Int64 TotalIncomeBenefit { get; set; }

                        public Int64 TotalTaxBenefit { get; set; }

                        #region TaxAccmltdBalRecPFDtls

                        public class TaxAccmltdBalRecPFDtlsJson
                        {
                            /// <summary>
                            /// AssessmentYear is a string, and its format is not checked here.
                            /// </summary>
                            public string AssessmentYear { get; set; }

                            public Int64 IncomeBenefit { get; set; }

                            public Int64 TaxBenefit { get; set; }
                        }

                        #endregion TaxAccmltdBalRecPFDtls
                    }
                    #endregion TaxAccumulatedBalRecPF

                    #region OthersGrossDtls

                    /// <summary>
                    /// A description and amount pair; the same members appear in
                    /// PTIOthersGrossDtlsJson as a separate type.
                    /// </summary>
                    public class OthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }

                        public Int64 SourceAmount { get; set; }
                    }
                    #endregion OthersGrossDtls

                    #region PTIOthersGrossDtls

                    /// <summary>
                    /// Matches OthersGrossDtlsJson member for member but is its own class, so the
                    /// two list types are not interchangeable.
                    /// </summary>
                    public class PTIOthersGrossDtlsJson
                    {
                        public string SourceDescription { get; set; }

                        public Int64 SourceAmount { get; set; }
                    }
                    #endregion PTIOthersGrossDtls

                    #region IncChargblSplRateOS

                    /// <summary>
                    /// The total and the NRIOsDTAA rows are independent; TotalAmtTaxUsDTAASchOs is
                    /// not derived from the DTAAamt values.
                    /// </summary>
                    public class IncChargblSplRateOSJson
                    {

                        public Int64 TotalAmtTaxUsDTAASchOs { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                        public NRIOsDTAAJson NRIOsDTAA { get; set; }

                        #region NRIOsDTAA

                        /// <summary>
                        /// Wraps the row list in one more object level; with a null list this
                        /// serializes as {}.
                        /// </summary>
                        public class NRIOsDTAAJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<NRIDTAADtlsSchOSJson> NRIDTAADtlsSchOS { get; set; }

                            #region NRIDTAADtlsSchOS

                            public class NRIDTAADtlsSchOSJson
                            {
                                /// <summary>
                                /// Whole-number amount, defaulting to 0 and always written.
                                /// </summary>
                                public Int64 DTAAamt { get; set; }

                                public string NatureOfIncome { get; set; }

                                public string CountryName { get; set; }

                                public string CountryCodeExcludingIndia { get; set; }

                                public string DTAAarticle { get; set; }

                                /// <summary>
                                /// Rates are double, unlike the Int64 amounts, so fractional values
                                /// survive serialization. They default to 0.0 and are always
                                /// written.
                                /// </summary>
                                public double RateAsPerTreaty { get; set; }

                                public string TaxRescertifiedFlag { get; set; }
                                /// <summary>
                                /// Drops the flag when it is null or empty, so both give no key in
                                /// the output. Any other text, including whitespace only, is
                                /// written.
                                /// </summary>
                                public bool ShouldSerializeTaxRescertifiedFlag()
                                {
                                    if (!String.IsNullOrEmpty(TaxRescertifiedFlag))
                                        return true;
                                    else
                                        return false;
                                }
                                /// <summary>
                                /// Has no ShouldSerialize method or attribute, so unlike
                                /// TaxRescertifiedFlag a null is written as null under default
                                /// settings.
                                /// </summary>
                                public string ItemNoincl { get; set; }

                                public double RateAsPerITAct { get; set; }

                                /// <summary>
                                /// Stored as given; nothing here chooses between RateAsPerTreaty
                                /// and RateAsPerITAct to fill it.
                                /// </summary>
                                public double ApplicableRate { get; set; }
                            }
                            #endregion NRIDTAADtlsSchOS
                        }
                        #endregion NRIOsDTAA
                    }
                    #endregion IncChargblSplRateOS

                    #region Deductions


                    /// <summary>
                    /// TotDeductions is stored alongside the individual items and is not computed
                    /// from them here.
                    /// </summary>
                    public class DeductionsJson
                    {
                        public Int64 Expenses { get; set; }

                        public Int64 UsrIntExp57 { get; set; }

                        public Int64 IntExp57 { get; set; }

                        public Int64 DeductionUs57iia { get; set; }

                        public Int64 Depreciation { get; set; }

                        public Int64 TotDeductions { get; set; }
                    }
                    #endregion Deductions
                }

                #region IncFromOwnHorse

                /// <summary>
                /// Two of its amounts are written only when nonzero, while Receipts, DeductSec57
                /// and BalanceOwnRaceHorse are always written.
                /// </summary>
                public class IncFromOwnHorseJson
                {
                    public Int64 Receipts { get; set; }

                    /// <summary>
                    /// An ordinary auto-property despite the multi-line layout; it serializes like
                    /// the single-line ones.
                    /// </summary>
                    public Int64 DeductSec57
                    {
                        get; set;
                    }
                    public Int64 AmtNotDeductibleUs58 { get; set; }
                    /// <summary>
                    /// Follows the same rule as Dividend22f: a zero keeps the key out of the JSON.
                    /// The property of the same name in IncOthThanOwnRaceHorseJson lacks this
                    /// method, so there a zero is still written.
                    /// </summary>
                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    {
                        if (AmtNotDeductibleUs58 != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 ProfitChargTaxUs59 { get; set; }
                    /// <summary>
                    /// A zero value is omitted from the output; any nonzero value is written.
                    /// </summary>
                    public bool ShouldSerializeProfitChargTaxUs59()
                    {
                        if (ProfitChargTaxUs59 != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Stored balance, not computed from Receipts and the deductions above.
                    /// </summary>
                    public Int64 BalanceOwnRaceHorse { get; set; }
                }

                #endregion IncFromOwnHorse
            }


            #endregion ScheduleOS


            #region ScheduleCYLA


            
            /// <summary>
            /// Each income head is a separate optional member. Most share IncCYLAHeadJson, while HP
            /// and OthSrcExclRaceHorse use their own types, each of which lacks one of the two
            /// set-off columns.
            /// </summary>
            public class ScheduleCYLAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson Salary { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPJson HP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCG20Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCG30Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCGAppRate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson STCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCG12_5Per { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson LTCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson OthSrcRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncCYLAHeadJson IncOSDTAA { get; set; }

                /// <summary>
                /// The three summary objects after the heads are independent of them; no head value
                /// is totalled into them here.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }



                #region IncCYLAHead

                /// <summary>
                /// Adds a nesting level: the head object holds only IncCYLA, so the JSON path is
                /// head, then IncCYLA, then amounts. A non-null head with a null IncCYLA serializes
                /// as {}.
                /// </summary>
                public class IncCYLAHeadJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncCYLAJson IncCYLA { get; set; }

                    #region IncCYLA

                    public class IncCYLAJson
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }

                        public Int64 HPlossCurYrSetoff { get; set; }

                        public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }

                        /// <summary>
                        /// Not computed from the other three members; it stays 0 until a caller
                        /// assigns it.
                        /// </summary>
                        public Int64 IncOfCurYrAfterSetOff { get; set; }
                    }

                    #endregion IncCYLA
                }

                #endregion IncCYLAHead

                #region HP

                /// <summary>
                /// Its IncCYLA type has no HPlossCurYrSetoff member, so that key never appears
                /// under HP.
                /// </summary>
                public class HPJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HPIncCYLAJson IncCYLA { get; set; }

                    public class HPIncCYLAJson
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }

                        public Int64 OthSrcLossNoRaceHorseSetoff { get; set; }

                        public Int64 IncOfCurYrAfterSetOff { get; set; }
                    }

                }

                #endregion HP

                #region OthSrcExclRaceHorse

                /// <summary>
                /// Its IncCYLA type has no OthSrcLossNoRaceHorseSetoff member, so that key never
                /// appears under this head.
                /// </summary>
                public class OthSrcExclRaceHorseJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OthSrcExclRaceHorseIncCYLAJson IncCYLA { get; set; }


                    #region IncCYLA

                    public class OthSrcExclRaceHorseIncCYLAJson
                    {
                        public Int64 IncOfCurYrUnderThatHead { get; set; }

                        public Int64 HPlossCurYrSetoff { get; set; }

                        public Int64 IncOfCurYrAfterSetOff { get; set; }
                    }
                    #endregion IncCYLA

                }

                #endregion OthSrcExclRaceHorse

                #region TotalCurYr

                /// <summary>
                /// Holds the two current-year loss totals, always written whenever this object is
                /// non-null.
                /// </summary>
                public class TotalCurYrJson
                {
                    public Int64 TotHPlossCurYr { get; set; }

                    public Int64 TotOthSrcLossNoRaceHorse { get; set; }
                }

                #endregion TotalCurYr

                #region TotalLossSetOff

                /// <summary>
                /// Stores set-off totals as assigned; they are not summed from the per-head set-off
                /// members.
                /// </summary>
                public class TotalLossSetOffJson
                {
                    public Int64 TotHPlossCurYrSetoff { get; set; }

                    public Int64 TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }

                #endregion TotalLossSetOff

                #region LossRemAftSetOff

                /// <summary>
                /// Remaining balances are stored values; nothing subtracts the set-offs from the
                /// totals here.
                /// </summary>
                public class LossRemAftSetOffJson
                {
                    public Int64 BalHPlossCurYrAftSetoff { get; set; }

                    public Int64 BalOthSrcLossNoRaceHorseAftSetoff { get; set; }

                }

                #endregion LossRemAftSetOff
            }


            #endregion ScheduleCYLA

            #region ScheduleBFLA


            /// <summary>
            /// Parallels ScheduleCYLAJson with IncBFLA blocks. Salary, OthSrcExclRaceHorse and
            /// IncOSDTAA use SalaryOthSrcIncBFLAHeadJson, which has no
            /// BFlossPrevYrUndSameHeadSetoff member, while the other heads use IncBFLAHeadJson.
            /// </summary>
            public class ScheduleBFLAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryOthSrcIncBFLAHeadJson Salary { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson HP { get; set; }

                 [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCG20Per { get; set; }


                 [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCG30Per { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCGAppRate { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson STCGDTAARate { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCG12_5Per { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson LTCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryOthSrcIncBFLAHeadJson OthSrcExclRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncBFLAHeadJson OthSrcRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryOthSrcIncBFLAHeadJson IncOSDTAA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }

                /// <summary>
                /// A plain Int64 beside the head objects, so it is always written, even when every
                /// head is null.
                /// </summary>
                public Int64 IncomeOfCurrYrAftCYLABFLA { get; set; }

                #region SalaryOthSrcIncBFLAHead

                /// <summary>
                /// Two-column variant with no brought-forward set-off member; a null IncBFLA leaves
                /// the head as {}.
                /// </summary>
                public class SalaryOthSrcIncBFLAHeadJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }

                    #region IncBFLA

                    public class SalaryOthSrcIncBFLAJson
                    {
                        public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }

                        public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                    #endregion IncBFLA
                }

                #endregion SalaryOthSrcIncBFLAHead

                #region IncBFLAHead

                /// <summary>
                /// Three-column variant whose IncBFLA carries the brought-forward set-off between
                /// the before and after amounts.
                /// </summary>
                public class IncBFLAHeadJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IncBFLAJson IncBFLA { get; set; }

                    #region IncBFLA

                    public class IncBFLAJson
                    {
                        public Int64 IncOfCurYrUndHeadFromCYLA { get; set; }

                        public Int64 BFlossPrevYrUndSameHeadSetoff { get; set; }

                        /// <summary>
                        /// Stored as assigned, not computed by subtracting
                        /// BFlossPrevYrUndSameHeadSetoff from IncOfCurYrUndHeadFromCYLA.
                        /// </summary>
                        public Int64 IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                    #endregion IncBFLA
                }

                #endregion IncBFLAHead

                #region TotalBFLossSetOff

                /// <summary>
                /// Wraps a single total in its own object so it nests under the TotalBFLossSetOff
                /// key.
                /// </summary>
                public class TotalBFLossSetOffJson
                {
                    public Int64 TotBFLossSetoff { get; set; }
                }

                #endregion TotalBFLossSetOff
            }


            #endregion ScheduleBFLA

            #region ScheduleCFL


            public partial class ScheduleCFLJson
            {
                

                /// <summary>
                /// The four carry-forward members share LossCarryFwdWithoutLossDetailJson, and each
                /// is omitted when null, so only the years that are set appear in the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev8thYearFromAY { get; set; }
               
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev7thYearFromAY { get; set; }
               
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev6thYearFromAY { get; set; }
               
                /// <summary>
                /// Omitted when null like the three above; its shape is identical to theirs.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossCarryFwdWithoutLossDetailJson LossCFFromPrev5thYearFromAY { get; set; }
               
           
            }


            #endregion ScheduleCFL

      
        }



        #endregion ITR2_21JSON


      


    }
}

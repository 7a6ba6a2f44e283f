/*
 * Maps several schedules of a return to and from JSON through Newtonsoft.Json, using plain classes
 * nested inside ITR3UMainJson.ITRJSon, with every amount held as Int64 and codes, dates and names
 * held as strings. The classes hold no logic except deciding what gets written. Properties marked
 * with NullValueHandling.Ignore are left out when null, and the ShouldSerialize methods in
 * Schedule80DJson leave out zero amounts and an empty flag. Nothing here computes or checks
 * totals, so the code that fills these objects must set each total to agree with its rows before
 * serializing. Several classes are partial, so members in other declarations of the same classes
 * combine with these.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    #region ITRJSon
    public partial class ITR3UMainJson
    {
        public partial class ITRJSon
        {           
            public partial class ITR3ScheduleUDJSon
            {
                /// <summary>
                /// Totals for the rows of ScheduleUDJson. They are plain settable values, so
                /// nothing here recomputes them when rows change. Because Int64 cannot be null, an
                /// unset total is written as 0 under default serializer settings.
                /// </summary>
                public Int64 TotAdjustAccTax115BACAmt { get; set; }
                public Int64 TotCurYrdepritSetoffInc { get; set; }
                public Int64 TotDepritBalCFNY { get; set; }
                public Int64 TotBFUAllowAmt { get; set; }
                public Int64 TotCurYrAllowSetoffInc { get; set; }          
                public Int64 TotalBalCFNY { get; set; }
                /// <summary>
                /// Row type for one year. AssYr is a string and is written exactly as the caller
                /// supplies it. No code here derives BalCFNY or AllowBalCFNY from the other amounts
                /// in the row.
                /// </summary>
                public class ScheduleUDJson
                {
                    public string AssYr { get; set; }
                    public Int64 AmtBFUD { get; set; }
                    public Int64 AdjustAccTax115BACAmt { get; set; }
                    public Int64 AmtDeprSOCY { get; set; }
                    public Int64 BalCFNY { get; set; }
                    public Int64 AmtBFUAllow { get; set; }
                    public Int64 AmtAllowSOCY { get; set; }
                    public Int64 AllowBalCFNY { get; set; }
                }
            }
            /// <summary>
            /// A flat set of twelve Int64 amounts with no nested objects and no null handling, so
            /// all twelve keys are always written, as 0 when unset. TotalNetAmt and
            /// TotalNetAmtNegative are separate signed fields, and no code here keeps them
            /// consistent with each other or with the other ten amounts.
            /// </summary>
            public class ScheduleICDSJSon
            {
                public Int64 AccPolicyAmt { get; set; }
                public Int64 InventoriesValue { get; set; }
                public Int64 ConstContractsAmt { get; set; }
                public Int64 RevenueRcgAmt { get; set; }
                public Int64 TangibleFixedAsset { get; set; }
                public Int64 ForeignExgRates { get; set; }
                public Int64 GovtGrants { get; set; }
                public Int64 Securities { get; set; }
                public Int64 BorrowingCosts { get; set; }
                public Int64 ProvAssets { get; set; }
                public Int64 TotalNetAmt { get; set; }
                public Int64 TotalNetAmtNegative { get; set; }
            }
            /// <summary>
            /// A chain of single-child wrappers, so the JSON nests DeductSEZ, then DedUs10Detail,
            /// then Undertaking, then the DedFromUndertakingWithAy array. No level is marked to be
            /// ignored when null. A level left unset is therefore written as null and everything
            /// below it is absent, so readers must null-check each step before reaching the list.
            /// </summary>
            public class Schedule10AAJSon
            {
                public DeductSEZJson DeductSEZ { get; set; }
                public class DeductSEZJson
                {
                    public DedUs10DetailJson DedUs10Detail { get; set; }
                    public class DedUs10DetailJson
                    {
                        public UndertakingJson Undertaking { get; set; }
                        /// <summary>
                        /// This total sits beside the Undertaking object, not inside it. It is not
                        /// summed from the DedUs10Sub rows, so code that adds rows must update it
                        /// as well.
                        /// </summary>
                        public Int64 TotalDedUs10Sub { get; set; }
                        public class UndertakingJson
                        {
                            /// <summary>
                            /// The only list in this chain; each element holds two strings and one
                            /// amount. Under default settings a null list is written as null and an
                            /// empty list as [].
                            /// </summary>
                            public List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy { get; set; }
                            public class DedFromUndertakingWithAyJson
                            {
                                public string AssmtYrUnit { get; set; }
                                public string UndertakingDesc { get; set; }
                                public Int64 DedUs10Sub { get; set; }
                            }
                        }
                    }
                }
            }
            /// <summary>
            /// All amounts here are Int64 and are written even when 0. Only ScheduleIT1 and
            /// ScheduleIT2 are left out when null. HeadOfInc has no null handling and is written as
            /// null when unset under default settings.
            /// </summary>
            public class PartB_ATIJson
            {
                public HeadOfIncJson HeadOfInc { get; set; }
                /// <summary>
                /// These income, payable, refund and tax figures are independent settable fields.
                /// Nothing in this class derives NetPayable, TotRefund or the aggregate figures
                /// from the others, so the code that fills the object owns that arithmetic.
                /// </summary>
                public Int64 LatestTotInc { get; set; }
                public Int64 UpdatedTotInc { get; set; }
                public Int64 AmtPayable { get; set; }
                public Int64 AmtRefundable { get; set; }
                public Int64 LastAmtPayable { get; set; }
                public Int64 Refund { get; set; }
                public Int64 TotRefund { get; set; }
                public Int64 FeeIncUS234F { get; set; }
                public Int64 RegAssessementTAX { get; set; }
                public Int64 AggrLiabilityRefund { get; set; }
                public Int64 AggrLiabilityNoRefund { get; set; }
                public Int64 AddtnlIncTax { get; set; }
                public Int64 NetPayable { get; set; }
                public Int64 TaxUS140B { get; set; }
                public Int64 TaxDue10_11 { get; set; }
                /// <summary>
                /// Because this is ignored when null, output without these payments has no
                /// ScheduleIT1 key at all rather than a null one. An object with an empty
                /// TaxPayments list still writes the key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2 { get; set; }
                public Int64 ReleifUS89 { get; set; }
                /// <summary>
                /// ScheduleIT1Json and ScheduleIT2Json have the same shape but separate wrapper
                /// types, so their JSON keys differ (TaxPayment1 versus TaxPayment2) while both use
                /// TaxPaymentsJson rows. Total is stored, not summed from the rows.
                /// </summary>
                public class ScheduleIT1Json
                {
                    public TaxPayment1Json TaxPayment1 { get; set; }
                    public Int64 Total { get; set; }
                    public class TaxPayment1Json
                    {
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                public class ScheduleIT2Json
                {
                    public TaxPayment2Json TaxPayment2 { get; set; }
                    public Int64 Total { get; set; }
                    public class TaxPayment2Json
                    {
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                /// <summary>
                /// Both payment schedules share this row type, so changing it changes the JSON of
                /// ScheduleIT1 and ScheduleIT2 together. Newtonsoft uses property names as keys
                /// unless a contract resolver changes them, so slno appears in lower case as
                /// written.
                /// </summary>
                public class TaxPaymentsJson
                {
                    public Int64 slno { get; set; }
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// DateDep is a string, so the date is written in whatever format the caller
                    /// stores; nothing here parses or checks it.
                    /// </summary>
                    public string DateDep { get; set; }
                    public Int64 SrlNoOfChaln { get; set; }
                    public Int64 Amt { get; set; }
                }
                /// <summary>
                /// Total is a stored field, not a sum of the five heads above it. Setting a head
                /// without updating Total leaves the two out of step in the output.
                /// </summary>
                public class HeadOfIncJson
                {
                    public Int64 Salaries { get; set; }
                    public Int64 IncomeFromHP { get; set; }
                    public Int64 IncomeFromBP { get; set; }
                    public Int64 IncomeFromCG { get; set; }
                    public Int64 IncomeFromOS { get; set; }
                    public Int64 Total { get; set; }
                }
            }
            /// <summary>
            /// Each of the four category objects is left out of the JSON when null, so a caller
            /// sets only the categories that have donations. The four grand totals below are always
            /// written, as 0 if unset. For example, with only Don100Percent set, the output holds
            /// that object and the four totals, and the other three category keys are absent.
            /// </summary>
            public class Schedule80GJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJson Don100Percent { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJson Don50PercentNoApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentApprReqdJson Don100PercentApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJson Don50PercentApprReqd { get; set; }
                public Int64 TotalDonationsUs80GCash { get; set; }
                public Int64 TotalDonationsUs80GOtherMode { get; set; }
                public Int64 TotalDonationsUs80G { get; set; }
                public Int64 TotalEligibleDonationsUs80G { get; set; }
                public class Don100PercentJson
                {
                    /// <summary>
                    /// Within each category the DoneeWithPan list is also left out when null, so a
                    /// category with no list writes only its four totals. An empty list is still
                    /// written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public Int64 TotDon100PercentCash { get; set; }
                    public Int64 TotDon100PercentOtherMode { get; set; }
                    public Int64 TotDon100Percent { get; set; }
                    public Int64 TotEligibleDon100Percent { get; set; }
                }
                public class Don50PercentNoApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public Int64 TotDon50PercentNoApprReqdCash { get; set; }
                    public Int64 TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public Int64 TotDon50PercentNoApprReqd { get; set; }
                    public Int64 TotEligibleDon50Percent { get; set; }
                }
                public class Don100PercentApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public Int64 TotDon100PercentApprReqdCash { get; set; }
                    public Int64 TotDon100PercentApprReqdOtherMode { get; set; }
                    public Int64 TotDon100PercentApprReqd { get; set; }
                    public Int64 TotEligibleDon100PercentApprReqd { get; set; }
                }
                public class Don50PercentApprReqdJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeWithPanJson> DoneeWithPan { get; set; }
                    public Int64 TotDon50PercentApprReqdCash { get; set; }
                    public Int64 TotDon50PercentApprReqdOtherMode { get; set; }
                    public Int64 TotDon50PercentApprReqd { get; set; }
                    public Int64 TotEligibleDon50PercentApprReqd { get; set; }
                }
                /// <summary>
                /// All four categories use this row type. Cash, other-mode, total and eligible
                /// amounts are separate fields, and nothing here checks that DonationAmt equals
                /// DonationAmtCash plus DonationAmtOtherMode. AddressDetail has no null handling
                /// and is written as null when unset under default settings.
                /// </summary>
                public class DoneeWithPanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    public  AddressDetail80GJson AddressDetail { get; set; }
                    public Int64 DonationAmtCash { get; set; }
                    public Int64 DonationAmtOtherMode { get; set; }
                    public Int64 DonationAmt { get; set; }
                    public Int64 EligibleDonationAmt { get; set; }
                }
            }          
            public class Schedule80DJson
            {
                public Sec80DSelfFamSrCtznHealthJson Sec80DSelfFamSrCtznHealth { get; set; }
                /// <summary>
                /// Some fields here are always written and some only when set. SeniorCitizenFlag,
                /// SelfAndFamily, SelfAndFamilySeniorCitizen, Parents, ParentsSeniorCitizen and
                /// EligibleAmountOfDedn have no ShouldSerialize method, so they appear even when 0
                /// or null. Every other amount, and ParentsSeniorCitizenFlag, appears only when
                /// set.
                /// </summary>
                public class Sec80DSelfFamSrCtznHealthJson
                {
                    public string SeniorCitizenFlag { get; set; }
                    public Int64 SelfAndFamily { get; set; }
                    public Int64 HealthInsPremSlfFam { get; set; }
                    /// <summary>
                    /// Newtonsoft calls a public bool method named ShouldSerialize plus the
                    /// property name while writing, and leaves that property out when it returns
                    /// false; reading JSON ignores it. This returns false only for exactly 0, so
                    /// negative values are still written. Example: 25000 writes the key with 25000,
                    /// while 0 leaves the key out rather than writing 0.
                    /// </summary>
                    public bool ShouldSerializeHealthInsPremSlfFam()
                    {
                        if (this.HealthInsPremSlfFam != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 PrevHlthChckUpSlfFam { get; set; }
                    public bool ShouldSerializePrevHlthChckUpSlfFam()
                    {
                        if (this.PrevHlthChckUpSlfFam != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 SelfAndFamilySeniorCitizen { get; set; }
                    public Int64 HlthInsPremSlfFamSrCtzn { get; set; }
                    public bool ShouldSerializeHlthInsPremSlfFamSrCtzn()
                    {
                        if (this.HlthInsPremSlfFamSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    /// <summary>
                    /// This uses the same zero test as the other amounts. Newtonsoft matches the
                    /// method to the property by name, so renaming the property without renaming
                    /// this method makes the property always written.
                    /// </summary>
                    public bool ShouldSerializePrevHlthChckUpSlfFamSrCtzn()
                    {
                        if (this.PrevHlthChckUpSlfFamSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 MedicalExpSlfFamSrCtzn { get; set; }
                    public bool ShouldSerializeMedicalExpSlfFamSrCtzn()
                    {
                        if (this.MedicalExpSlfFamSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    /// <summary>
                    /// Unlike the amount checks, this test on a string leaves out both null and
                    /// empty values, so the key appears only when the flag has at least one
                    /// character. SeniorCitizenFlag above has no such method and is written even
                    /// when null.
                    /// </summary>
                    public bool ShouldSerializeParentsSeniorCitizenFlag()
                    {
                        if (string.IsNullOrEmpty(this.ParentsSeniorCitizenFlag))
                            return false;
                        else
                            return true;
                    }
                    public Int64 Parents { get; set; }
                    public Int64 HlthInsPremParents { get; set; }
                    public bool ShouldSerializeHlthInsPremParents()
                    {
                        if (this.HlthInsPremParents != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 PrevHlthChckUpParents { get; set; }
                    public bool ShouldSerializePrevHlthChckUpParents()
                    {
                        if (this.PrevHlthChckUpParents != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 ParentsSeniorCitizen { get; set; }
                    public Int64 HlthInsPremParentsSrCtzn { get; set; }
                    public bool ShouldSerializeHlthInsPremParentsSrCtzn()
                    {
                        if (this.HlthInsPremParentsSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 PrevHlthChckUpParentsSrCtzn { get; set; }
                    public bool ShouldSerializePrevHlthChckUpParentsSrCtzn()
                    {
                        if (this.PrevHlthChckUpParentsSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 MedicalExpParentsSrCtzn { get; set; }
                    public bool ShouldSerializeMedicalExpParentsSrCtzn()
                    {
                        if (this.MedicalExpParentsSrCtzn != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Always written, even when 0. It is set by the caller and is not computed
                    /// from the amounts above.
                    /// </summary>
                    public Int64 EligibleAmountOfDedn { get; set; }
                }
            }          
            /// <summary>
            /// Unlike Schedule80GJSon, nothing here is ignored when null. Under default settings an
            /// unset DonationDtlsRsrchAssctn list is written as null rather than left out, and the
            /// four totals are always written. The totals are not summed from the rows.
            /// </summary>
            public class Schedule80RAJson
            {
                public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }
                public Int64 TotalDonationAmtCash80RA { get; set; }
                public Int64 TotalDonationAmtOtherMode80RA { get; set; }
                public Int64 TotalDonationsUs80RA { get; set; }
                public Int64 TotalEligibleDonationAmt80RA { get; set; }
                /// <summary>
                /// This has the same amounts as DoneeWithPanJson, but with NameOfDonee instead of
                /// DoneeWithPanName and a different declaration order. Newtonsoft writes keys in
                /// declaration order by default, so the two row shapes differ in the JSON.
                /// </summary>
                public class DonationDtlsRsrchAssctnJson
                {
                    public string NameOfDonee { get; set; }
                    public AddressDetail80GJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public Int64 DonationAmtCash { get; set; }
                    public Int64 DonationAmtOtherMode { get; set; }
                    public Int64 DonationAmt { get; set; }
                    public Int64 EligibleDonationAmt { get; set; }
                }
            }
            /// <summary>
            /// Four section objects with the same shape, each a code plus a list of
            /// Sch80DeductAmtDtlsJson rows. None has null handling, so unset sections and lists are
            /// written as null under default settings. TotSchedule80_IA is stored and not summed
            /// from the rows.
            /// </summary>
            public class Schedule80_IAJSon
            {
                /// <summary>
                /// A string written as given. A property of the same name exists in the IB and IC
                /// classes, and each is set on its own.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                public DeductUs80_IA_4_iiJson DeductUs80_IA_4_ii { get; set; }
                public DeductUs80_IA_4_iiiJson DeductUs80_IA_4_iii { get; set; }
                public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }
                public DeductUs80_IA_4_vJson DeductUs80_IA_4_v { get; set; }
                public Int64 TotSchedule80_IA { get; set; }
                public class DeductUs80_IA_4_iiJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_iiiJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_ivJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_vJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
            }
            /// <summary>
            /// Nine section objects with the same code-plus-list shape. Only
            /// DeductFruitVegUs80_IB_11A_Und is left out when null; the other eight are written as
            /// null when unset. Inside every section the list is left out when null, so a section
            /// set with only its code writes just Sch80LocOrDescCode.
            /// </summary>
            public class Schedule80_IBJSon
            {
                public string Sch80SectionCode { get; set; }
                public DeductJKLocUs80_IB_4_UndJson DeductJKLocUs80_IB_4_Und { get; set; }
                public DeductMultiplexUs80_IB_7A_UndJson DeductMultiplexUs80_IB_7A_Und { get; set; }
                public DeductConvCentUs80_IB_7B_UndJson DeductConvCentUs80_IB_7B_Und { get; set; }
                public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }
                public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }
                /// <summary>
                /// This is the only section property in the class with NullValueHandling.Ignore, so
                /// its key is absent when null. DeductFoodGrainUs80_IB_11A_Und on the next property
                /// has no such attribute and is written as null instead.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }
                public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }
                public DeductRurHospUs80_IB_11B_UndJson DeductRurHospUs80_IB_11B_Und { get; set; }
                public DeductHospAnyAreaUs80IB_11C_UndJson DeductHospAnyAreaUs80IB_11C_Und { get; set; }
                public Int64 TotSchedule80_IB { get; set; }
                public class DeductJKLocUs80_IB_4_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductMultiplexUs80_IB_7A_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductConvCentUs80_IB_7B_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductMinOilUs80_IB_9_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductHousUs80_IB_10_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductFruitVegUs80_IB_11A_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductFoodGrainUs80_IB_11A_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductRurHospUs80_IB_11B_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductHospAnyAreaUs80IB_11C_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
            }
            public partial class Schedule80_ICJSon
            {
                /// <summary>
                /// Three section objects are left out when null. DeductInNorthEast has no such
                /// attribute and is written as null when unset. The class is partial, so members
                /// from any other declaration of this nested class combine with these.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }
                /// <summary>
                /// A nested object holding seven region properties and a stored total, not a list.
                /// The seven region properties and the total are declared on DeductInNorthEastJson.
                /// </summary>
                public DeductInNorthEastJson DeductInNorthEast { get; set; }
                public Int64 TotSchedule80_IC { get; set; }
                public class DeductInSikkim_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductInHimachalP_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductInUttaranchal_UndJson
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public partial class DeductInNorthEastJson
                {
                    /// <summary>
                    /// None of the seven region properties is marked to be ignored when null, so
                    /// each unset region is written as null under default settings. Assam_UndJson
                    /// declares only Sch80LocOrDescCode here, and because it is partial it can gain
                    /// members from other declarations of the same class.
                    /// </summary>
                    public Assam_UndJson Assam_Und { get; set; }
                    public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }
                    public Manipur_UndJson Manipur_Und { get; set; }
                    public Mizoram_UndJson Mizoram_Und { get; set; }
                    public Meghalaya_UndJson Meghalaya_Und { get; set; }
                    public Nagaland_UndJson Nagaland_Und { get; set; }
                    public Tripura_UndJson Tripura_Und { get; set; }
                    /// <summary>
                    /// Not summed from the regions here; the code that fills the object must set
                    /// it.
                    /// </summary>
                    public Int64 TotDeductInNorthEast { get; set; }
                    public partial class Assam_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                    }
                }
            }              
        }
    }
    

    #endregion
}

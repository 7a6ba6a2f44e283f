/*
 * Declares plain data classes, nested inside ITR6MainJson.ITRJSon, that Newtonsoft.Json maps to
 * and from one JSON document. They cover loss summaries, Schedule UD rows and totals, ICDS
 * amounts, a 10AA deduction chain, several donation schedules and the 80-IA and 80-IB deduction
 * blocks. There are no methods, no shared state and no required call order: the serializer walks
 * the object tree property by property, and with default settings it uses each property name as
 * the JSON key. The only behaviour comes from the JsonProperty attributes, which drop null child
 * objects and lists from the output instead of writing JSON nulls.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;


namespace BriteRex.API21
{
    public partial class ITR6MainJson
    {
        public partial class ITRJSon
        {
           
            public partial class Losssummarydetail3JSon
            {
                /// <summary>
                /// All six amounts are long value types, so they can never be null. They are always
                /// serialized, and they read back as 0 when their key is missing from the JSON.
                /// This class lacks the TotalHPPTILossCF and BroughtFrwdBusLossSetOffDrYr fields
                /// that the eight-field summaries below carry.
                /// </summary>
                public long LossFrmSpecBusCF { get; set; }
                public long LossFrmSpecifiedBusCF { get; set; }
                public long LossFrmLifeInsBusUs115B { get; set; }
                public long TotalSTCGPTILossCF { get; set; }
                public long TotalLTCGPTILossCF { get; set; }
                public long OthSrcLossRaceHorseCF { get; set; }
            }
            /// <summary>
            /// A wrapper holding a single summary object. Because of NullValueHandling.Ignore, an
            /// instance whose LossSummaryDetail is null serializes as {} rather than
            /// {"LossSummaryDetail":null}. When reading, a JSON null for that key leaves the
            /// property as it was.
            /// </summary>
            public class CurrentAYlossJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail4JSon LossSummaryDetail { get; set; }
            }
            /// <summary>
            /// Has the same eight long properties and names as Losssummarydetail5JSon, but the two
            /// are distinct types. Moving data between them means copying it field by field; a
            /// reference of one type cannot be assigned to the other.
            /// </summary>
            public class Losssummarydetail4JSon
            {
                public long TotalHPPTILossCF { get; set; }
                public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                public long LossFrmSpecBusCF { get; set; }
                public long LossFrmSpecifiedBusCF { get; set; }
                public long LossFrmLifeInsBusUs115B { get; set; }
                public long TotalSTCGPTILossCF { get; set; }
                public long TotalLTCGPTILossCF { get; set; }
                public long OthSrcLossRaceHorseCF { get; set; }
            }
            /// <summary>
            /// Follows the same wrapper pattern as CurrentAYlossJSon, but its child is a
            /// Losssummarydetail5JSon. A null child is left out of the output entirely.
            /// </summary>
            public class TotalLossCFSummaryJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail5JSon LossSummaryDetail { get; set; }
            }
            public class Losssummarydetail5JSon
            {
                public long TotalHPPTILossCF { get; set; }
                public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                public long LossFrmSpecBusCF { get; set; }
                public long LossFrmSpecifiedBusCF { get; set; }
                public long LossFrmLifeInsBusUs115B { get; set; }
                public long TotalSTCGPTILossCF { get; set; }
                public long TotalLTCGPTILossCF { get; set; }
                public long OthSrcLossRaceHorseCF { get; set; }
            }
            /// <summary>
            /// A wrapper whose child has only the four carry-forward fields of
            /// Losssummarydetail6JSonJSon, not the full eight.
            /// </summary>
            public class CurrentYearDistrUnitHolderJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail6JSonJSon LossSummaryDetail { get; set; }
            }
            /// <summary>
            /// Holds four of the eight loss fields. On deserialization, under the default
            /// missing-member handling, JSON keys such as BroughtFrwdBusLossSetOffDrYr that have no
            /// matching property are skipped rather than raising an error.
            /// </summary>
            public class Losssummarydetail6JSonJSon
            {
                public long TotalHPPTILossCF { get; set; }
                public long TotalSTCGPTILossCF { get; set; }
                public long TotalLTCGPTILossCF { get; set; }
                public long OthSrcLossRaceHorseCF { get; set; }
            }
            /// <summary>
            /// Groups header values for the current year, a list of per-year rows, and overall
            /// totals. Nothing in this class computes or checks the totals against the rows, so
            /// whatever fills the object must keep them consistent.
            /// </summary>
            public class ITRScheduleUDJSon
            {
                /// <summary>
                /// The assessment year is kept as text and is never parsed here, so any string,
                /// including null, passes through unchanged.
                /// </summary>
                public String CurrAssYr { get; set; }
                public long CurBalCFNY { get; set; }
                public long CurAllowBalCFNY { get; set; }
                /// <summary>
                /// A null list is omitted from the output. An empty list is still written as [].
                /// Rows keep the order in which they sit in the JSON array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleUDJSon> ScheduleUD { get; set; }
                /// <summary>
                /// These totals are independent longs. For example, if there are two rows with
                /// AmtBFUD 100 and 50 and TotBFUDepritAmt is never set, the output holds 0 for the
                /// total, not 150.
                /// </summary>
                public long TotBFUDepritAmt { get; set; }
                public long TotAmtAdjOptTaxUs115BAA { get; set; }
                public long TotCurYrdepritSetoffInc { get; set; }
                public long TotDepritBalCFNY { get; set; }
                public long TotBFUAllowAmt { get; set; }
                public long TotCurYrAllowSetoffInc { get; set; }
                public long TotalBalCFNY { get; set; }
            }
            /// <summary>
            /// One row of the UD list. Each long column defaults to 0 when its key is absent, and
            /// AssYr is the only text field.
            /// </summary>
            public class ScheduleUDJSon
            {
                public String AssYr { get; set; }
                public long AmtBFUD { get; set; }
                public long AmtAdjOptTaxUs115BAA { get; set; }
                public long AmtDeprSOCY { get; set; }
                public long BalCFNY { get; set; }
                public long AmtBFUAllow { get; set; }
                public long AmtAllowSOCY { get; set; }
                public long AllowBalCFNY { get; set; }
            }
            /// <summary>
            /// A flat set of long amounts with no child objects. Because long is signed, negative
            /// values serialize as they are. TotalNetAmt and TotalNetAmtNegative are set
            /// independently; no code here derives one from the other or from the items above.
            /// </summary>
            public class ScheduleICDSJson
            {
                public long AccPolicyAmt { get; set; }
                public long InventoriesValue { get; set; }
                public long ConstContractsAmt { get; set; }
                public long RevenueRcgAmt { get; set; }
                public long TangibleFixedAsset { get; set; }
                public long ForeignExgRates { get; set; }
                public long GovtGrants { get; set; }
                public long Securities { get; set; }
                public long BorrowingCosts { get; set; }
                public long ProvAssets { get; set; }
                public long TotalNetAmt { get; set; }
                public long TotalNetAmtNegative { get; set; }

            }
            /// <summary>
            /// Starts a chain of four levels: Schedule10AAJSon, then DeductSEZ, then DedUs10Detail,
            /// then Undertaking, then the per-year list. A null at either of the first two levels
            /// removes the whole subtree from the output, because both of those properties ignore
            /// nulls.
            /// </summary>
            public class Schedule10AAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSEZJSon DeductSEZ { get; set; }
            }
            public class DeductSEZJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DedUs10DetailJSon DedUs10Detail { get; set; }
            }
            public class DedUs10DetailJSon
            {
                /// <summary>
                /// This property has no JsonProperty attribute, unlike its neighbours. Under
                /// default settings a null Undertaking is therefore written as "Undertaking": null
                /// rather than being left out.
                /// </summary>
                public UndertakingJSon Undertaking { get; set; }
                /// <summary>
                /// The total is stored separately and is not summed from the DedUs10Sub values in
                /// the list below.
                /// </summary>
                public long TotalDedUs10Sub { get; set; }
                public class UndertakingJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedFromUndertakingWithAyJSon> DedFromUndertakingWithAy { get; set; }
                    /// <summary>
                    /// This class is nested two levels deep. Code outside DedUs10DetailJSon must
                    /// name it as DedUs10DetailJSon.UndertakingJSon.DedFromUndertakingWithAyJSon.
                    /// </summary>
                    public class DedFromUndertakingWithAyJSon
                    {
                        public String AssmtYrUnit { get; set; }
                        public long DedUs10Sub { get; set; }
                    }

                }
            }
            /// <summary>
            /// Holds four optional donation categories, each omitted from the output when null. An
            /// object with no categories set still writes its four long totals, each as 0.
            /// </summary>
            public class Schedule80GJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJSon Don100Percent { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJSon Don50PercentNoApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentApprReqdJSon Don100PercentApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJSon Don50PercentApprReqd { get; set; }
                /// <summary>
                /// The cash, other-mode, overall and eligible totals are plain stored values. No
                /// code here adds them up from the category objects.
                /// </summary>
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }
            }
            /// <summary>
            /// Pairs a list of donees with four category totals. The totals are stored separately,
            /// so they can differ from the sum of the DoneeDetail amounts.
            /// </summary>
            public class Don100PercentJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DoneeDetailJSon> DoneeDetail { get; set; }
                public long TotDon100PercentCash { get; set; }
                public long TotDon100PercentOtherMode { get; set; }
                public long TotDon100Percent { get; set; }
                public long TotElgDon100Percent { get; set; }
            }
            /// <summary>
            /// The string fields carry no null-ignore attribute, so under default settings a null
            /// DoneeName or DoneePAN appears in the output as a JSON null. A null AddressDetail, by
            /// contrast, is omitted.
            /// </summary>
            public class DoneeDetailJSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AddressDetailJSon AddressDetail { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long DonationElgAmt { get; set; }
            }
            public class AddressDetailJSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// PinCode is a long, so it reads back as 0 when absent and is written as 0 when
                /// never set.
                /// </summary>
                public long PinCode { get; set; }
            }
            /// <summary>
            /// Has the same layout as Don100PercentJSon, but its list holds Doneedetail1JSon and
            /// its total keys are named for this category.
            /// </summary>
            public class Don50PercentNoApprReqdJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Doneedetail1JSon> DoneeDetail { get; set; }
                public long TotDon50PercentNoApprReqdCash { get; set; }
                public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                public long TotDon50PercentNoApprReqd { get; set; }
                public long TotElgDon50PercentNoApprReqd { get; set; }
            }
            /// <summary>
            /// Has exactly the same shape as DoneeDetailJSon but is a separate type. Each
            /// category's list accepts only its own donee class.
            /// </summary>
            public class Doneedetail1JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail1JSon AddressDetail { get; set; }  
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long DonationElgAmt { get; set; }
            }
            /// <summary>
            /// This is another address type with the same four members. Its long PinCode behaves as
            /// described for AddressDetailJSon.
            /// </summary>
            public class Addressdetail1JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
            /// <summary>
            /// The last two totals use the property names TotDon100Percent and TotElgDon100Percent,
            /// which are the same JSON keys that Don100PercentJSon uses for its totals.
            /// </summary>
            public class Don100PercentApprReqdJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Doneedetail2JSon> DoneeDetail { get; set; }
                public long TotDon100PercentApprReqdCash { get; set; }
                public long TotDon100PercentApprReqdOtherMode { get; set; }
                public long TotDon100Percent { get; set; }
                public long TotElgDon100Percent { get; set; }
            }
            /// <summary>
            /// The donee type for the approval-required 100 percent list, with the same members as
            /// the other donee classes.
            /// </summary>
            public class Doneedetail2JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail2JSon AddressDetail { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long DonationElgAmt { get; set; }
            }
            public class Addressdetail2JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
            /// <summary>
            /// This category follows the same list-plus-four-totals pattern, with Doneedetail3JSon
            /// rows.
            /// </summary>
            public class Don50PercentApprReqdJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Doneedetail3JSon> DoneeDetail { get; set; }
                public long TotDon50PercentApprReqdCash { get; set; }
                public long TotDon50PercentApprReqdOtherMode { get; set; }
                public long TotDon50PercentApprReqd { get; set; }
                public long TotElgDon50PercentApprReqd { get; set; }
            }
            /// <summary>
            /// The donee row for this category. As in the other donee classes, a null AddressDetail
            /// is omitted from the output while null strings are written as JSON nulls.
            /// </summary>
            public class Doneedetail3JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail3JSon AddressDetail { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long DonationElgAmt { get; set; }

            }
            public class Addressdetail3JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
            /// <summary>
            /// A list of donation rows plus four stored totals. The totals are not recomputed from
            /// the rows.
            /// </summary>
            public class Schedule80GGAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJSon> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }
            }
            public class DonationDtlsSciRsrchRuralDevJSon
            {
                /// <summary>
                /// This row type, unlike the Schedule80RAJSon row, carries a
                /// RelevantClauseUndrDedClaimed string. Its key order in the output also differs,
                /// with NameOfDonee placed after that clause.
                /// </summary>
                public string RelevantClauseUndrDedClaimed { get; set; }
                public string NameOfDonee { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail4JSon AddressDetail { get; set; }
                public string DoneePAN { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long EligibleDonationAmt { get; set; }
            }
            public class Addressdetail4JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// PinCode is an int here, while every other address class uses long. When
                /// deserializing, Json.NET rejects a number outside the int range, such as
                /// 3000000000, instead of storing it.
                /// </summary>
                public int PinCode { get; set; }
            }
            /// <summary>
            /// Uses the same property names as Schedule80GGAJSon for both its list and its totals,
            /// so the two produce identical JSON keys. Its rows are
            /// Donationdtlsscirsrchruraldev1JSon objects.
            /// </summary>
            public class Schedule80RAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Donationdtlsscirsrchruraldev1JSon> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }
            }
            /// <summary>
            /// This row type lacks the clause field that the Schedule80GGAJSon row carries.
            /// Otherwise its members match, with a long PinCode in its address.
            /// </summary>
            public class Donationdtlsscirsrchruraldev1JSon
            {
                public string NameOfDonee { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail5JSon AddressDetail { get; set; }
                public string DoneePAN { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long EligibleDonationAmt { get; set; }
            }
            public class Addressdetail5JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
            /// <summary>
            /// Holds a section code string, five optional deduction blocks and a stored total. Each
            /// null block is dropped from the output, and TotSchedule80_IA is written even when no
            /// block is set.
            /// </summary>
            public class Schedule80_IAJSon
            {
                public string Sch80SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_iJSon DeductUs80_IA_4_i { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_iiJSon DeductUs80_IA_4_ii { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_iiiJSon DeductUs80_IA_4_iii { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_ivJSon DeductUs80_IA_4_iv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_vJSon DeductUs80_IA_4_v { get; set; }
                public long TotSchedule80_IA { get; set; }
                
                /// <summary>
                /// All five nested block classes share one shape: a code string plus a list of
                /// amount entries. Each list is omitted from the output when null.
                /// </summary>
                public class DeductUs80_IA_4_iJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_iiJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_iiiJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_ivJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_vJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// This entry type is nested in Schedule80_IAJSon. Outside that class it must be
                /// written as Schedule80_IAJSon.Sch80DeductAmtDtlsJSon.
                /// </summary>
                public class Sch80DeductAmtDtlsJSon
                {
                    public long DeductAmountSec80 { get; set; }
                }
            }
            /// <summary>
            /// Has the same single member as Schedule80_IAJSon.Sch80DeductAmtDtlsJSon, but it is a
            /// different type. A list of one cannot be assigned to a property typed with the other.
            /// </summary>
            public class Sch80deductamtdtls
            {
                public long DeductAmountSec80 { get; set; }
            }
            public partial class Schedule80_IBJSon
            {
                /// <summary>
                /// Follows the same layout as Schedule80_IAJSon: a section code string, several
                /// optional deduction blocks dropped from the output when null, and a stored total.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductJKLocUs80_IB_4_UndJSon DeductJKLocUs80_IB_4_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductMultiplexUs80_IB_7A_UndJSon DeductMultiplexUs80_IB_7A_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductConvCentUs80_IB_7B_UndJSon DeductConvCentUs80_IB_7B_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductMinOilUs80_IB_9_UndJSon DeductMinOilUs80_IB_9_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductHousUs80_IB_10_UndJSon DeductHousUs80_IB_10_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJSon DeductFruitVegUs80_IB_11A_Und { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFoodGrainUs80_IB_11A_UndJSon DeductFoodGrainUs80_IB_11A_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductRurHospUs80_IB_11B_UndJSon DeductRurHospUs80_IB_11B_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductHospAnyAreaUs80IB_11C_UndJSon DeductHospAnyAreaUs80IB_11C_Und { get; set; }

                /// <summary>
                /// The total is written even when every deduction block is null, and no code here
                /// computes it from those blocks.
                /// </summary>
                public long TotSchedule80_IB { get; set; }
                /// <summary>
                /// The lists in these 80-IB blocks use Sch80DeductAmtDtlsJson, spelled with a
                /// lower-case "son". Because C# names are case-sensitive, that is a different type
                /// from Sch80DeductAmtDtlsJSon in Schedule80_IAJSon.
                /// </summary>
                public class DeductJKLocUs80_IB_4_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// Despite its indentation, the brace structure places this class inside
                /// Schedule80_IBJSon. It follows the same code-plus-list shape as its siblings.
                /// </summary>
                public class DeductBackStatesUs80_IB_4_UndJSon
            {
                public string Sch80LocOrDescCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
        
                /// <summary>
                /// Another code-plus-list block nested in Schedule80_IBJSon. A null list is omitted
                /// from the output.
                /// </summary>
                public class DeductBackDisttUs80_IB_5_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// The type of the DeductMultiplexUs80_IB_7A_Und property above. A null instance of
                /// it is left out of the Schedule80_IBJSon output.
                /// </summary>
                public class DeductMultiplexUs80_IB_7A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// The type of the DeductConvCentUs80_IB_7B_Und property. Its closing brace ends
                /// only this class, not Schedule80_IBJSon.
                /// </summary>
                public class DeductConvCentUs80_IB_7B_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
        }
        /// <summary>
        /// Although it is indented at the outer level, this class is still nested in
        /// Schedule80_IBJSon. Outside that class it must be written as
        /// Schedule80_IBJSon.DeductCmpnyCarryUs80_IB_8A_UndJSon.
        /// </summary>
        public class DeductCmpnyCarryUs80_IB_8A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public partial class DeductMinOilUs80_IB_9_UndJSon
                {
                    /// <summary>
                    /// As declared here, this class carries only the Sch80LocOrDescCode string and
                    /// no amount list. Under default settings a null code is written as a JSON
                    /// null.
                    /// </summary>
                    public string Sch80LocOrDescCode { get; set; }
                   
                }
            }

        }
    }
}

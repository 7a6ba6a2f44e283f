/*
 * Plain data classes that Newtonsoft.Json maps to and from a nested JSON document. They cover the
 * ScheduleCFLJson loss summaries, the ScheduleUD year rows, ScheduleICDS amounts, and the
 * Schedule10AA, 80G, 80GGA, 80RA, 80_IA and 80_IB trees. None of them holds logic: data moves in
 * and out only through the serializer, which matches JSON members to property names. Amounts are
 * Int64, so an absent member reads as 0, while reference members marked NullValueHandling.Ignore
 * are dropped from output when null. Many classes repeat the same property set under different
 * type names, and since JSON carries no type names, those classes produce identical JSON.
 */
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6UMainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleCFLJson
            {
                public partial class CarryFwdLossDetailJson
                {
                    /// <summary>
                    /// These three amounts use the same JSON names as the last three properties of
                    /// LosssummarydetailJSon, so values can be copied between the two by matching
                    /// property names.
                    /// </summary>
                    public Int64 TotalSTCGPTILossCF { get; set; }
                    public Int64 TotalLTCGPTILossCF { get; set; }
                    public Int64 OthSrcLossRaceHorseCF { get; set; }
                }

                /// <summary>
                /// Wrapper whose single member is written under the JSON name LossSummaryDetail.
                /// AdjTotBFLossInBFLAJson, TotalLossCFSummaryJson and CurrentAYlossJson below have
                /// exactly the same shape, so their JSON differs only by the parent member that
                /// holds it.
                /// </summary>
                public class TotalOfBFLossesEarlierYrsJson
                {
                    /// <summary>
                    /// With NullValueHandling.Ignore, a null LossSummaryDetail is left out when
                    /// writing, so the wrapper serializes as {}. On reading, an explicit null is
                    /// skipped and the property stays null, so callers must null-check before
                    /// reading amounts.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }

                }

                /// <summary>
                /// Same one-member shape as TotalOfBFLossesEarlierYrsJson. It differs only in
                /// letter case from AdjTotBFLossInBFLAJSon declared directly in ITRJSon, and C#
                /// treats the two as unrelated types.
                /// </summary>
                public class AdjTotBFLossInBFLAJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }
                }

                /// <summary>
                /// Same one-member shape as TotalOfBFLossesEarlierYrsJson, and a separate type from
                /// TotalLossCFSummaryJSon in ITRJSon.
                /// </summary>
                public class TotalLossCFSummaryJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }

                }

                /// <summary>
                /// Eight Int64 amounts shared by all four wrappers inside ScheduleCFLJson. As value
                /// types they default to 0, so a JSON object missing, for example, LossFrmSpecBusCF
                /// reads with that property at 0. After reading, an absent member and a zero
                /// therefore look the same.
                /// </summary>
                public class LosssummarydetailJSon
                {
                    public Int64 TotalHPPTILossCF { get; set; }
                    public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                    /// <summary>
                    /// LossFrmSpecBusCF and LossFrmSpecifiedBusCF are two separate members despite
                    /// their similar names. Renaming either one changes its JSON name and breaks
                    /// matching against existing documents.
                    /// </summary>
                    public Int64 LossFrmSpecBusCF { get; set; }
                    public Int64 LossFrmSpecifiedBusCF { get; set; }
                    public Int64 LossFrmLifeInsBusUs115B { get; set; }
                    public Int64 TotalSTCGPTILossCF { get; set; }
                    public Int64 TotalLTCGPTILossCF { get; set; }
                    public Int64 OthSrcLossRaceHorseCF { get; set; }
                }

                /// <summary>
                /// Same one-member shape as the other ScheduleCFLJson wrappers. It differs only in
                /// case from CurrentAYlossJSon in ITRJSon.
                /// </summary>
                public class CurrentAYlossJson
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public LosssummarydetailJSon LossSummaryDetail { get; set; }

                }
            }

            /// <summary>
            /// Wrapper around the four-amount Losssummarydetail1JSon rather than the eight-amount
            /// form. JSON read into it keeps only those four members; any others present in the
            /// input are not stored.
            /// </summary>
            public class LossDistributedUnitHolderJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Losssummarydetail1JSon LossSummaryDetail { get; set; }

            }

            /// <summary>
            /// A four-member subset of the eight LosssummarydetailJSon amounts, without
            /// BroughtFrwdBusLossSetOffDrYr and the three LossFrm members. It has the same property
            /// set as Losssummarydetail6JSonJSon.
            /// </summary>
            public class Losssummarydetail1JSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Wrapper over Losssummarydetail2JSon; a null detail is omitted on output like every
            /// other LossSummaryDetail here.
            /// </summary>
            public class BalanceAvlTotalOfEarlierYrJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Losssummarydetail2JSon LossSummaryDetail { get; set; }

            }

            /// <summary>
            /// Same eight properties as LosssummarydetailJSon and Losssummarydetail3JSon through
            /// Losssummarydetail5JSon, but each is its own type. Adding or renaming a member in one
            /// does not carry over to the others, and their JSON would then drift apart.
            /// </summary>
            public class Losssummarydetail2JSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                public Int64 LossFrmSpecBusCF { get; set; }
                public Int64 LossFrmSpecifiedBusCF { get; set; }
                public Int64 LossFrmLifeInsBusUs115B { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Lives directly in ITRJSon, while AdjTotBFLossInBFLAJson lives in ScheduleCFLJson.
            /// The names differ only by letter case, so the exact spelling and nesting decide which
            /// type a declaration gets.
            /// </summary>
            public class AdjTotBFLossInBFLAJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Losssummarydetail3JSon LossSummaryDetail { get; set; }

            }

            /// <summary>
            /// Detail type for AdjTotBFLossInBFLAJSon; same eight amounts as
            /// Losssummarydetail2JSon.
            /// </summary>
            public class Losssummarydetail3JSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                public Int64 LossFrmSpecBusCF { get; set; }
                public Int64 LossFrmSpecifiedBusCF { get; set; }
                public Int64 LossFrmLifeInsBusUs115B { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Counterpart of ScheduleCFLJson.CurrentAYlossJson, differing in case and in its
            /// detail type, Losssummarydetail4JSon.
            /// </summary>
            public class CurrentAYlossJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Losssummarydetail4JSon LossSummaryDetail { get; set; }

            }

            /// <summary>
            /// Detail type for CurrentAYlossJSon; same eight amounts as Losssummarydetail2JSon.
            /// </summary>
            public class Losssummarydetail4JSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                public Int64 LossFrmSpecBusCF { get; set; }
                public Int64 LossFrmSpecifiedBusCF { get; set; }
                public Int64 LossFrmLifeInsBusUs115B { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Counterpart of ScheduleCFLJson.TotalLossCFSummaryJson, holding
            /// Losssummarydetail5JSon instead.
            /// </summary>
            public class TotalLossCFSummaryJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Losssummarydetail5JSon LossSummaryDetail { get; set; }

            }

            /// <summary>
            /// Detail type for TotalLossCFSummaryJSon; same eight amounts as
            /// Losssummarydetail2JSon.
            /// </summary>
            public class Losssummarydetail5JSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 BroughtFrwdBusLossSetOffDrYr { get; set; }
                public Int64 LossFrmSpecBusCF { get; set; }
                public Int64 LossFrmSpecifiedBusCF { get; set; }
                public Int64 LossFrmLifeInsBusUs115B { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Wrapper over the four-amount Losssummarydetail6JSonJSon, parallel to
            /// LossDistributedUnitHolderJSon.
            /// </summary>
            public class CurrentYearDistrUnitHolderJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Losssummarydetail6JSonJSon LossSummaryDetail { get; set; }

            }

            /// <summary>
            /// Same four members as Losssummarydetail1JSon; the doubled suffix is part of the type
            /// name and has no effect on the JSON.
            /// </summary>
            public class Losssummarydetail6JSonJSon
            {
                public Int64 TotalHPPTILossCF { get; set; }
                public Int64 TotalSTCGPTILossCF { get; set; }
                public Int64 TotalLTCGPTILossCF { get; set; }
                public Int64 OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Header amounts plus a list of per-year rows. The Tot* amounts are stored
            /// independently of the ScheduleUD rows, because nothing here sums the rows. A total
            /// holds only what was assigned or read, and it can disagree with the rows.
            /// </summary>
            public class ITRScheduleUDJSon
            {
                /// <summary>
                /// Kept as a plain string, with no format or range check here.
                /// </summary>
                public string CurrAssYr { get; set; }
                public Int64 CurBalCFNY { get; set; }
                public Int64 CurAllowBalCFNY { get; set; }

                /// <summary>
                /// Ignore only skips null, so a null list is omitted but an empty list is still
                /// written as []. A reader that treats a missing member differently from [] will
                /// see the two cases differently.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<ScheduleUDJSon> ScheduleUD { get; set; }

                public Int64 TotBFUDepritAmt { get; set; }
                public Int64 TotAmtAdjOptTaxUs115BAA { get; set; }
                public Int64 TotCurYrdepritSetoffInc { get; set; }
                public Int64 TotDepritBalCFNY { get; set; }
                public Int64 TotBFUAllowAmt { get; set; }
                public Int64 TotCurYrAllowSetoffInc { get; set; }
                public Int64 TotalBalCFNY { get; set; }
            }

            /// <summary>
            /// One year's row in ScheduleUD. AssYr is a free string, and the six amounts are
            /// independent, with no balance computed from the others.
            /// </summary>
            public class ScheduleUDJSon
            {
                public string AssYr { get; set; }
                public Int64 AmtBFUD { get; set; }
                public Int64 AmtAdjOptTaxUs115BAA { get; set; }
                public Int64 AmtDeprSOCY { get; set; }
                public Int64 BalCFNY { get; set; }
                public Int64 AmtBFUAllow { get; set; }
                public Int64 AmtAllowSOCY { get; set; }
                public Int64 AllowBalCFNY { get; set; }
            }

            /// <summary>
            /// Ten component amounts and two totals, all Int64. Nothing here derives TotalNetAmt or
            /// TotalNetAmtNegative from the ten components or from each other, so both must be set
            /// by whatever fills the object.
            /// </summary>
            public class ScheduleICDSJson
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
            /// Root of a chain: Schedule10AAJSon holds DeductSEZ, which holds DedUs10Detail, which
            /// holds Undertaking and its list. Each level marked Ignore disappears from output when
            /// null, so a null at any level cuts off everything beneath it.
            /// </summary>
            public class Schedule10AAJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductSEZJSon DeductSEZ { get; set; }
            }


            public class DeductSEZJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DedUs10DetailJSon DedUs10Detail { get; set; }
            }


            public class DedUs10DetailJSon
            {
                /// <summary>
                /// Unlike its siblings, Undertaking has no NullValueHandling attribute. A null
                /// value therefore follows the serializer's own null setting instead of always
                /// being omitted.
                /// </summary>
                public UndertakingJSon Undertaking { get; set; }
                public Int64 TotalDedUs10Sub { get; set; }
                /// <summary>
                /// Nested type, so code outside this class refers to it as
                /// DedUs10DetailJSon.UndertakingJSon.
                /// </summary>
                public class UndertakingJSon
                {
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<DedFromUndertakingWithAyJSon> DedFromUndertakingWithAy { get; set; }
                    public class DedFromUndertakingWithAyJSon
                    {
                        /// <summary>
                        /// AssmtYrUnit is a free string; the amount beside it is not checked
                        /// against it or summed into TotalDedUs10Sub.
                        /// </summary>
                        public string AssmtYrUnit { get; set; }
                        public Int64 DedUs10Sub { get; set; }
                    }
                }
            }

            /// <summary>
            /// Four optional donation categories and four overall totals. Each category is omitted
            /// when null. The root totals are separate properties, not sums of the category totals,
            /// so a caller that changes a category must update them itself.
            /// </summary>
            public class Schedule80GJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don100PercentJSon Don100Percent { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJSon Don50PercentNoApprReqd { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don100PercentApprReqdJSon Don100PercentApprReqd { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Don50PercentApprReqdJSon Don50PercentApprReqd { get; set; }
                /// <summary>
                /// Example: a Don100Percent block with TotDon100PercentCash 2000 leaves
                /// TotalDonationsUs80GCash at whatever was assigned, 0 if nothing was.
                /// </summary>
                public Int64 TotalDonationsUs80GCash { get; set; }
                public Int64 TotalDonationsUs80GOtherMode { get; set; }
                public Int64 TotalDonationsUs80G { get; set; }
                public Int64 TotalEligibleDonationsUs80G { get; set; }
            }


            /// <summary>
            /// Holds the donee list plus four totals. The totals are plain properties and are not
            /// recomputed from the DoneeDetail entries.
            /// </summary>
            public class Don100PercentJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DoneeDetailJSon> DoneeDetail { get; set; }
                public Int64 TotDon100PercentCash { get; set; }
                public Int64 TotDon100PercentOtherMode { get; set; }
                public Int64 TotDon100Percent { get; set; }
                public Int64 TotElgDon100Percent { get; set; }
            }


            /// <summary>
            /// One donee entry. The string members have no attribute, so a null name or DoneePAN
            /// follows the serializer's default null handling rather than being skipped.
            /// </summary>
            public class DoneeDetailJSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }

                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AddressDetailJSon AddressDetail { get; set; }
                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                /// <summary>
                /// DonationAmt is stored, not derived. With DonationAmtCash 2000 and
                /// DonationAmtOtherMode 3000, DonationAmt stays at whatever was set rather than
                /// becoming 5000.
                /// </summary>
                public Int64 DonationAmt { get; set; }
                public Int64 DonationElgAmt { get; set; }
            }


            /// <summary>
            /// Address shape reused, under different type names, by every donee class; PinCode is
            /// numeric here, so it round-trips as a JSON number, not a string.
            /// </summary>
            public class AddressDetailJSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public Int64 PinCode { get; set; }
            }


            /// <summary>
            /// Same layout as Don100PercentJSon, but its totals carry their own member names, so
            /// JSON for the two categories differs only in those names and the donee type.
            /// </summary>
            public class Don50PercentNoApprReqdJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Doneedetail1JSon> DoneeDetail { get; set; }
                public Int64 TotDon50PercentNoApprReqdCash { get; set; }
                public Int64 TotDon50PercentNoApprReqdOtherMode { get; set; }
                public Int64 TotDon50PercentNoApprReqd { get; set; }
                public Int64 TotElgDon50PercentNoApprReqd { get; set; }
            }

            /// <summary>
            /// Same members as DoneeDetailJSon under a separate type name.
            /// </summary>
            public class Doneedetail1JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Addressdetail1JSon AddressDetail { get; set; }
                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 DonationElgAmt { get; set; }
            }

            /// <summary>
            /// Same members as AddressDetailJSon.
            /// </summary>
            public class Addressdetail1JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public Int64 PinCode { get; set; }
            }

            /// <summary>
            /// Its last two totals, TotDon100Percent and TotElgDon100Percent, share their JSON
            /// names with Don100PercentJSon, while the cash and other-mode totals carry ApprReqd in
            /// their names.
            /// </summary>
            public class Don100PercentApprReqdJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Doneedetail2JSon> DoneeDetail { get; set; }
                public Int64 TotDon100PercentApprReqdCash { get; set; }
                public Int64 TotDon100PercentApprReqdOtherMode { get; set; }
                public Int64 TotDon100Percent { get; set; }
                public Int64 TotElgDon100Percent { get; set; }
            }

            /// <summary>
            /// Same members as DoneeDetailJSon under a separate type name.
            /// </summary>
            public class Doneedetail2JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Addressdetail2JSon AddressDetail { get; set; }
                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 DonationElgAmt { get; set; }
            }

            /// <summary>
            /// Same members as AddressDetailJSon.
            /// </summary>
            public class Addressdetail2JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public Int64 PinCode { get; set; }
            }

            /// <summary>
            /// Same layout as Don50PercentNoApprReqdJSon with ApprReqd member names and its own
            /// donee type.
            /// </summary>
            public class Don50PercentApprReqdJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Doneedetail3JSon> DoneeDetail { get; set; }
                public Int64 TotDon50PercentApprReqdCash { get; set; }
                public Int64 TotDon50PercentApprReqdOtherMode { get; set; }
                public Int64 TotDon50PercentApprReqd { get; set; }
                public Int64 TotElgDon50PercentApprReqd { get; set; }
            }

            /// <summary>
            /// Same members as DoneeDetailJSon under a separate type name.
            /// </summary>
            public class Doneedetail3JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Addressdetail3JSon AddressDetail { get; set; }
                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 DonationElgAmt { get; set; }
            }

            /// <summary>
            /// Same members as AddressDetailJSon.
            /// </summary>
            public class Addressdetail3JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public Int64 PinCode { get; set; }
            }




            /// <summary>
            /// A donation list plus four totals, none of them computed from the list entries.
            /// </summary>
            public class Schedule80GGAJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJSon> DonationDtlsSciRsrchRuralDev { get; set; }
                public Int64 TotalDonationAmtCash80GGA { get; set; }
                public Int64 TotalDonationAmtOtherMode80GGA { get; set; }
                public Int64 TotalDonationsUs80GGA { get; set; }
                public Int64 TotalEligibleDonationAmt80GGA { get; set; }
            }

            public class DonationDtlsSciRsrchRuralDevJSon
            {
                /// <summary>
                /// Free string carried as-is; no check against a set of allowed values is made
                /// here.
                /// </summary>
                public string RelevantClauseUndrDedClaimed { get; set; }
                public string NameOfDonee { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Addressdetail4JSon AddressDetail { get; set; }
                public string DoneePAN { get; set; }
                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 EligibleDonationAmt { get; set; }

            }

            /// <summary>
            /// PinCode is Int32 here, unlike the Int64 in the other address classes. A JSON number
            /// above 2,147,483,647 makes Newtonsoft fail while reading instead of storing the
            /// value.
            /// </summary>
            public class Addressdetail4JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public Int32 PinCode { get; set; }
            }




            /// <summary>
            /// Its four totals use the same JSON names as Schedule80GGAJSon, so the totals of the
            /// two schedules look alike in JSON. Its entries lack the RelevantClauseUndrDedClaimed
            /// member.
            /// </summary>
            public class Schedule80RAJSon
            {
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<Donationdtlsscirsrchruraldev1JSon> DonationDtlsSciRsrchRuralDev { get; set; }
                public Int64 TotalDonationAmtCash80GGA { get; set; }
                public Int64 TotalDonationAmtOtherMode80GGA { get; set; }
                public Int64 TotalDonationsUs80GGA { get; set; }
                public Int64 TotalEligibleDonationAmt80GGA { get; set; }
            }



            /// <summary>
            /// Like DonationDtlsSciRsrchRuralDevJSon, minus RelevantClauseUndrDedClaimed; a JSON
            /// member of that name is not stored here.
            /// </summary>
            public class Donationdtlsscirsrchruraldev1JSon
            {
                public string NameOfDonee { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Addressdetail5JSon AddressDetail { get; set; }
                public string DoneePAN { get; set; }
                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 EligibleDonationAmt { get; set; }

            }

            /// <summary>
            /// Int64 PinCode, matching the Int64 form of the other address classes.
            /// </summary>
            public class Addressdetail5JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public Int64 PinCode { get; set; }
            }

            /// <summary>
            /// A section code, five optional blocks, and a stored total. Each block is dropped when
            /// null. TotSchedule80_IA is not summed from the blocks, so blocks with amounts 100 and
            /// 250 still leave it at its assigned value rather than 350.
            /// </summary>
            public class Schedule80_IAJSon
            {
                public string Sch80SectionCode { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs80_IA_4_iJSon DeductUs80_IA_4_i { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs80_IA_4_iiJSon DeductUs80_IA_4_ii { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs80_IA_4_iiiJSon DeductUs80_IA_4_iii { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs80_IA_4_ivJSon DeductUs80_IA_4_iv { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductUs80_IA_4_vJSon DeductUs80_IA_4_v { get; set; }
                public Int64 TotSchedule80_IA { get; set; }
                /// <summary>
                /// The five nested block classes have the same two members but are distinct types,
                /// so a value of one cannot be assigned to a property of another.
                /// </summary>
                public class DeductUs80_IA_4_iJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_iiJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_iiiJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_ivJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_vJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// Inside this class the lists above resolve to this nested type, not to the
                /// top-level Sch80deductamtdtls.
                /// </summary>
                public class Sch80DeductAmtDtlsJSon
                {
                    public Int64 DeductAmountSec80 { get; set; }
                }
            }

            /// <summary>
            /// Same single member as the nested Sch80DeductAmtDtlsJSon and the same JSON, but a
            /// different type, so a List of one is not assignable to a List of the other.
            /// </summary>
            public class Sch80deductamtdtls
            {
                public Int64 DeductAmountSec80 { get; set; }
            }
            public partial class Schedule80_IBJSon
            {
                /// <summary>
                /// Stored as given; nothing here ties the code to which of the blocks below is
                /// filled.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                /// <summary>
                /// Each of the four blocks is omitted from output when null, so a document can
                /// carry any mix of them.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductJKLocUs80_IB_4_UndJSon DeductJKLocUs80_IB_4_Und { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductMultiplexUs80_IB_7A_UndJSon DeductMultiplexUs80_IB_7A_Und { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductConvCentUs80_IB_7B_UndJSon DeductConvCentUs80_IB_7B_Und { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public DeductMinOilUs80_IB_9_UndJSon DeductMinOilUs80_IB_9_Und { get; set; }
            }
        }
    }
}

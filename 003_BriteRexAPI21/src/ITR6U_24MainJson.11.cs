/*
 * Plain Newtonsoft.Json data classes, nested inside ITRJSon, that give the shape of the
 * loss-summary, ScheduleUD, ScheduleICDS, Schedule10AA and Schedule80-series sections of a JSON
 * document. The types hold no logic beyond serialization hints. Each property name, as written, is
 * its JSON key, and every amount is a whole-number long, except one int PinCode. Text such as
 * AssYr, DoneePAN and DonationDate stays an unchecked string. Nested objects and lists marked
 * NullValueHandling.Ignore are left out of the output when null, and the Schedule80LA rows also
 * drop empty strings through ShouldSerialize methods. Totals sit beside their detail rows, but
 * nothing here computes or checks them, so the code that fills them must keep them consistent.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21
{
    public partial class ITR6U_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class Losssummarydetail3JSon
            {
                /// <summary>
                /// Adds three carried-forward amounts to Losssummarydetail3JSon. Because they are
                /// non-nullable longs, they are always written, and a key missing on input leaves
                /// them at 0, so after reading a 0 and an absent value look the same.
                /// </summary>
                public long TotalSTCGPTILossCF { get; set; }
                public long TotalLTCGPTILossCF { get; set; }
                public long OthSrcLossRaceHorseCF { get; set; }
            }


            /// <summary>
            /// Wraps exactly one Losssummarydetail4JSon under the key LossSummaryDetail, so the
            /// JSON has the form {"LossSummaryDetail": {...}}.
            /// </summary>
            public class CurrentAYlossJSon
            {
                /// <summary>
                /// When null, the key is left out of the output instead of being written as null.
                /// On input, a JSON null is skipped, so a freshly created wrapper keeps null here.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail4JSon LossSummaryDetail { get; set; }
            }

            /// <summary>
            /// Eight long amounts with the same key names as Losssummarydetail5JSon, so JSON
            /// written from one reads into the other. They are still separate C# types, and one
            /// cannot be assigned to a property of the other.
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
            /// Same single-child wrapper pattern as CurrentAYlossJSon, but it points at
            /// Losssummarydetail5JSon.
            /// </summary>
            public class TotalLossCFSummaryJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail5JSon LossSummaryDetail { get; set; }
            }

            /// <summary>
            /// Field-for-field the same keys as Losssummarydetail4JSon. All eight are longs, so
            /// each one is written even when 0.
            /// </summary>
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
            /// Wrapper for the four-field Losssummarydetail6JSonJSon; the doubled suffix is part of
            /// the type name and must be used as is.
            /// </summary>
            public class CurrentYearDistrUnitHolderJSon
            {
                /// <summary>
                /// Omitted from output when null, like the other LossSummaryDetail wrappers.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail6JSonJSon LossSummaryDetail { get; set; }
            }

            /// <summary>
            /// Holds four of the eight keys found in Losssummarydetail4JSon and
            /// Losssummarydetail5JSon; the business-loss fields have no place here and would be
            /// ignored or rejected on input, depending on the serializer's missing-member setting.
            /// </summary>
            public class Losssummarydetail6JSonJSon
            {
                public long TotalHPPTILossCF { get; set; }
                public long TotalSTCGPTILossCF { get; set; }
                public long TotalLTCGPTILossCF { get; set; }
                public long OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Header for a list of per-year ScheduleUDJSon rows, with current-year balances before
            /// the list and Tot* aggregates after it. Property order here fixes key order in the
            /// output, because no JsonProperty Order is set.
            /// </summary>
            public class ITRScheduleUDJSon
            {
                /// <summary>
                /// Kept as a string, so no year format is enforced on reading or writing.
                /// </summary>
                public string CurrAssYr { get; set; }
                public long CurBalCFNY { get; set; }
                public long CurAllowBalCFNY { get; set; }
                /// <summary>
                /// A null list drops the key, but an empty list is not null and is written as [].
                /// Callers who want the key absent must leave it null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleUDJSon> ScheduleUD { get; set; }
                /// <summary>
                /// Aggregates over the ScheduleUD rows, stored rather than derived. For example,
                /// rows with AmtBFUD 100 and 250 only give TotBFUDepritAmt 350 if the caller sets
                /// it so.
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
            /// One row per year. It has two parallel groups of three amounts: brought forward, set
            /// off in the current year, and balance carried to next year.
            /// </summary>
            public class ScheduleUDJSon
            {
                /// <summary>
                /// Free text; duplicate or out-of-order years pass through unchanged.
                /// </summary>
                public string AssYr { get; set; }
                public long AmtBFUD { get; set; }
                public long AmtAdjOptTaxUs115BAA { get; set; }
                public long AmtDeprSOCY { get; set; }
                public long BalCFNY { get; set; }
                public long AmtBFUAllow { get; set; }
                public long AmtAllowSOCY { get; set; }
                public long AllowBalCFNY { get; set; }
            }

            /// <summary>
            /// Ten optional ICDSinfoJson sections sharing one shape, plus a closing total. Any
            /// subset may be filled in.
            /// </summary>
            public class ScheduleICDSJson
            {
                /// <summary>
                /// This and each following ICDSinfoJson property drop out of the output when null,
                /// so an unset section produces no key at all.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson AccPolicyAmtDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson InventoriesValueDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson ConstContractsAmtDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson RevenueRcgAmtDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson TangibleFixedAssetDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson ForeignExgRatesDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson GovtGrantsDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson SecuritiesDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson BorrowingCostsDetl { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ICDSinfoJson ProvAssetsDetl { get; set; }
                /// <summary>
                /// Unlike the sections above, it has no attribute. A null here follows the
                /// serializer's own NullValueHandling, which is Include by default and writes
                /// "TotalNetAmtDetl": null.
                /// </summary>
                public TotalNetAmtDetlJson TotalNetAmtDetl { get; set; }

                /// <summary>
                /// Has only the increase and decrease pair, with no NetEffect field, so it cannot
                /// be swapped with ICDSinfoJson.
                /// </summary>
                public class TotalNetAmtDetlJson
                {
                    public long IncreaseInProfit { get; set; }
                    public long DecreaseInProfit { get; set; }
                }
            }

            /// <summary>
            /// Three independent longs. NetEffect is not computed from the other two here and must
            /// be set by the caller.
            /// </summary>
            public class ICDSinfoJson
            {
                public long IncreaseInProfit { get; set; }
                public long DecreaseInProfit { get; set; }
                public long NetEffect { get; set; }
            }

            /// <summary>
            /// Top of a four-level chain: Schedule10AA → DeductSEZ → DedUs10Detail → Undertaking →
            /// DedFromUndertakingWithAy[]. A null at any level marked Ignore cuts off the whole
            /// branch below it in the output.
            /// </summary>
            public class Schedule10AAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSEZJSon DeductSEZ { get; set; }
            }

            /// <summary>
            /// Single optional child; a DeductSEZJSon with a null DedUs10Detail serializes as {}.
            /// </summary>
            public class DeductSEZJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DedUs10DetailJSon DedUs10Detail { get; set; }
            }

            /// <summary>
            /// Undertaking carries no Ignore attribute, so a null Undertaking follows the
            /// serializer's default null handling, while TotalDedUs10Sub is always written.
            /// </summary>
            public class DedUs10DetailJSon
            {
                public UndertakingJSon Undertaking { get; set; }
                public long TotalDedUs10Sub { get; set; }

                /// <summary>
                /// Nested inside DedUs10DetailJSon, so outside code names it
                /// DedUs10DetailJSon.UndertakingJSon.
                /// </summary>
                public class UndertakingJSon
                {
                    /// <summary>
                    /// Null drops the key; an empty list writes [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedFromUndertakingWithAyJSon> DedFromUndertakingWithAy { get; set; }

                    public class DedFromUndertakingWithAyJSon
                    {
                        /// <summary>
                        /// String key for the row; nothing checks it against other rows, and
                        /// TotalDedUs10Sub is not summed from DedUs10Sub here.
                        /// </summary>
                        public string AssmtYrUnit { get; set; }
                        public long DedUs10Sub { get; set; }
                    }
                }
            }

            /// <summary>
            /// Four donation categories, each with its own list and totals type, plus overall
            /// totals. The categories are independent nullable objects, so any of them can be
            /// absent from the output.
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
                /// Overall figures stored as given. Cash plus other-mode equaling
                /// TotalDonationsUs80G is a value the caller must supply, not something the class
                /// enforces.
                /// </summary>
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }
            }

            /// <summary>
            /// Detail list plus four totals. The key names TotDon100Percent and TotElgDon100Percent
            /// also appear in Don100PercentApprReqdJSon.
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
            /// One donee row. The PAN and name are unchecked strings, and the four amounts are
            /// always written, even when 0.
            /// </summary>
            public class DoneeDetailJSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                /// <summary>
                /// A donee without an address has the AddressDetail key omitted rather than written
                /// as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AddressDetailJSon AddressDetail { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long DonationElgAmt { get; set; }
            }

            /// <summary>
            /// PinCode is a long, so it is written as a JSON number, not a string, and a value with
            /// leading zeros cannot be kept.
            /// </summary>
            public class AddressDetailJSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }

            /// <summary>
            /// Same layout as Don100PercentJSon, but with its own total key names and its own row
            /// type Doneedetail1JSon.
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
            /// Field-for-field the same as DoneeDetailJSon but a distinct type, so rows cannot be
            /// moved between the two lists without copying.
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
            /// Same four fields as AddressDetailJSon, including the long PinCode.
            /// </summary>
            public class Addressdetail1JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }

            /// <summary>
            /// Cash and other-mode totals have ApprReqd in their names, but the two grand totals
            /// reuse the Don100PercentJSon keys TotDon100Percent and TotElgDon100Percent.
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
            /// Same row layout as Doneedetail1JSon, used only by Don100PercentApprReqdJSon.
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

            /// <summary>
            /// Identical shape to the other address types in this section.
            /// </summary>
            public class Addressdetail2JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }

            /// <summary>
            /// Totals named for this category, with rows of type Doneedetail3JSon, the only donee
            /// row that has ArnNbr.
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
            /// Extra ArnNbr string. Here the Ignore attribute sits on ArnNbr, while AddressDetail
            /// has none, so a null address follows the serializer's default null handling instead
            /// of being dropped.
            /// </summary>
            public class Doneedetail3JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                /// <summary>
                /// A null ArnNbr is omitted, but an empty string is not null and is written as "".
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string ArnNbr { get; set; }
                public Addressdetail3JSon AddressDetail { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long DonationElgAmt { get; set; }
            }

            /// <summary>
            /// Same fields as the other address types, with a long PinCode.
            /// </summary>
            public class Addressdetail3JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }

            /// <summary>
            /// List of donation rows plus four totals whose key names end in 80GGA.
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
                /// Only row type in this section with this clause string; it is free text, with no
                /// enum or check.
                /// </summary>
                public string RelevantClauseUndrDedClaimed { get; set; }
                public string NameOfDonee { get; set; }
                /// <summary>
                /// A missing address is dropped from the output when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail4JSon AddressDetail { get; set; }
                public string DoneePAN { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long EligibleDonationAmt { get; set; }
            }

            /// <summary>
            /// PinCode here is an int, not a long. A JSON number above 2,147,483,647 fails to
            /// deserialize, and code that copies from a long PinCode needs an explicit cast.
            /// </summary>
            public class Addressdetail4JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public int PinCode { get; set; }
            }

            /// <summary>
            /// Rows are payment records with their own totals; an empty row list is written as [].
            /// </summary>
            public class Schedule80GGCJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80GGCDetailsJSon> Schedule80GGCDetails { get; set; }
                public long TotalDonationAmtCash80GGC { get; set; }
                public long TotalDonationAmtOtherMode80GGC { get; set; }
                public long TotalDonationsUs80GGC { get; set; }
                public long TotalEligibleDonationAmt80GGC { get; set; }

                /// <summary>
                /// Nested type, named Schedule80GGCJSon.Schedule80GGCDetailsJSon from outside.
                /// </summary>
                public class Schedule80GGCDetailsJSon
                {
                    /// <summary>
                    /// The date is a plain string; no date format is applied or checked by this
                    /// class.
                    /// </summary>
                    public string DonationDate { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    /// <summary>
                    /// Reference number and IFSCCode are passed through as text, with no format
                    /// check.
                    /// </summary>
                    public string TransactionRefNum { get; set; }
                    public string IFSCCode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }

            /// <summary>
            /// A single flat record with no list and no Ignore attributes, so every property
            /// appears in the output, and null strings follow the serializer's defaults.
            /// </summary>
            public class Schedule80IACJSon
            {
                public string DateIncrpStrup { get; set; }
                public string NatureOfBusiness { get; set; }
                public string InterMnstBoardCertNum { get; set; }
                public string FstAYDeduction { get; set; }
                public long AmtDedCurAY { get; set; }

            }

            /// <summary>
            /// Rows plus a single Total long that is always written, even when the row list is null
            /// and omitted.
            /// </summary>
            public class Schedule80LAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80LADtlsJSon> Schedule80LADtls { get; set; }
                public long Total { get; set; }

                /// <summary>
                /// Each string property has a matching ShouldSerializeX method, which
                /// Newtonsoft.Json calls by name to decide whether to write that key.
                /// </summary>
                public class Schedule80LADtlsJSon
                {
                    public string SubSecDedClmd { get; set; }
                    /// <summary>
                    /// Returns false for null or "", so a row with SubSecDedClmd = "" omits the
                    /// key, while "A" is written. The method affects writing only; reading still
                    /// fills the property.
                    /// </summary>
                    public bool ShouldSerializeSubSecDedClmd()
                    {
                        if (string.IsNullOrEmpty(this.SubSecDedClmd)) return false; else return true;
                    }
                    public string EntityType { get; set; }
                    /// <summary>
                    /// Same null-or-empty rule: EntityType is written only when it has at least one
                    /// character.
                    /// </summary>
                    public bool ShouldSerializeEntityType()
                    {
                        if (string.IsNullOrEmpty(this.EntityType)) return false; else return true;
                    }
                    public string IncmTypeUnt { get; set; }
                    /// <summary>
                    /// Same rule for IncmTypeUnt; whitespace such as " " counts as non-empty and is
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeIncmTypeUnt()
                    {
                        if (string.IsNullOrEmpty(this.IncmTypeUnt)) return false; else return true;
                    }
                    public string RegGNTAuth { get; set; }
                    /// <summary>
                    /// Same rule for RegGNTAuth.
                    /// </summary>
                    public bool ShouldSerializeRegGNTAuth()
                    {
                        if (string.IsNullOrEmpty(this.RegGNTAuth)) return false; else return true;
                    }
                    public string RegDate { get; set; }
                    /// <summary>
                    /// Same rule for RegDate; the value is not parsed as a date.
                    /// </summary>
                    public bool ShouldSerializeRegDate()
                    {
                        if (string.IsNullOrEmpty(this.RegDate)) return false; else return true;
                    }
                    public string RegNumber { get; set; }
                    /// <summary>
                    /// Same rule for RegNumber.
                    /// </summary>
                    public bool ShouldSerializeRegNumber()
                    {
                        if (string.IsNullOrEmpty(this.RegNumber)) return false; else return true;
                    }
                    public string FstAYDeduction { get; set; }
                    /// <summary>
                    /// Same rule for FstAYDeduction.
                    /// </summary>
                    public bool ShouldSerializeFstAYDeduction()
                    {
                        if (string.IsNullOrEmpty(this.FstAYDeduction)) return false; else return true;
                    }
                    /// <summary>
                    /// Has no ShouldSerialize method, so the amount is always written, even when 0.
                    /// </summary>
                    public long AmtDedCurAY { get; set; }

                }
            }

            /// <summary>
            /// Its totals use the same key names as Schedule80GGAJSon, TotalDonationAmtCash80GGA
            /// and the rest, so the two produce identically named totals in the JSON.
            /// </summary>
            public class Schedule80RAJSon
            {
                /// <summary>
                /// Null drops the key; the list's row type has no RelevantClauseUndrDedClaimed
                /// field.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Donationdtlsscirsrchruraldev1JSon> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }
            }

            /// <summary>
            /// Same as DonationDtlsSciRsrchRuralDevJSon minus the clause string, and its address
            /// type uses a long PinCode instead of int.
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

            /// <summary>
            /// Long PinCode, unlike Addressdetail4JSon.
            /// </summary>
            public class Addressdetail5JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }

            /// <summary>
            /// A section code plus up to three optional deduction groups and a total that is always
            /// written.
            /// </summary>
            public class Schedule80_IAJSon
            {
                public string Sch80SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_iJSon DeductUs80_IA_4_i { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_ivJSon DeductUs80_IA_4_iv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_vJSon DeductUs80_IA_4_v { get; set; }
                public long TotSchedule80_IA { get; set; }

                /// <summary>
                /// Each group pairs a location or description code with a list of single-amount
                /// rows.
                /// </summary>
                public class DeductUs80_IA_4_iJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }

                /// <summary>
                /// Same shape as the other DeductUs80_IA_4_* types; Schedule80_IAJSon has no
                /// property of this type, so it never appears in that object's JSON.
                /// </summary>
                public class DeductUs80_IA_4_iiJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }

                /// <summary>
                /// Same shape again; it is also not referenced by any Schedule80_IAJSon property.
                /// </summary>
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
                /// Holds one amount per row; TotSchedule80_IA is not summed from these rows here.
                /// </summary>
                public class Sch80DeductAmtDtlsJSon
                {
                    public long DeductAmountSec80 { get; set; }
                }
            }

            /// <summary>
            /// Same single field as Schedule80_IAJSon.Sch80DeductAmtDtlsJSon, but a separate
            /// top-level type, so lists of one cannot hold the other.
            /// </summary>
            public class Sch80deductamtdtls
            {
                public long DeductAmountSec80 { get; set; }
            }

            public partial class Schedule80_IBJSon
            {
                /// <summary>
                /// The section code is always written, null included by default. The two deduction
                /// objects below it are dropped when null.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductMinOilUs80_IB_9_UndJSon DeductMinOilUs80_IB_9_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductHousUs80_IB_10_UndJSon DeductHousUs80_IB_10_Und { get; set; }
            }
        }
    }
}

/*
 * Declares nested data classes that Newtonsoft.Json converts to and from JSON for several
 * schedules: loss summaries, a per-year schedule of brought-forward and carried-forward amounts,
 * profit adjustment sections, deduction chains and donation lists. No method computes anything.
 * Every total, balance and net figure is stored exactly as the caller sets it or as it is read.
 * Output shape is controlled in two ways. A NullValueHandling.Ignore attribute drops a null
 * object, list or string. A public bool method named ShouldSerialize plus a property name, which
 * Json.NET calls before writing that property, drops a string that is null or empty.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class Losssummarydetail2JSon
            {
                /// <summary>
                /// Five carried-forward loss amounts with no attribute and no ShouldSerialize
                /// method, so each is always written, as 0 when unset. On reading, a JSON null
                /// cannot be converted to a long for these.
                /// </summary>
                public long LossFrmSpecifiedBusCF { get; set; }
                public long LossFrmLifeInsBusUs115B { get; set; }
                public long TotalSTCGPTILossCF { get; set; }
                public long TotalLTCGPTILossCF { get; set; }
                public long OthSrcLossRaceHorseCF { get; set; }
            }
            /// <summary>
            /// Wraps a single loss summary detail. When LossSummaryDetail is null, the key is left
            /// out of the output instead of being written as null.
            /// </summary>
            public class AdjTotBFLossInBFLAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail3JSon LossSummaryDetail { get; set; }
            }
            /// <summary>
            /// Eight loss amounts, with the same names as the two detail classes that follow.
            /// Ignore cannot drop a long, since a long is never null, so each is still written, as
            /// 0 when unset. On reading, a JSON null for one of them is skipped and leaves 0.
            /// </summary>
            public class Losssummarydetail3JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long TotalHPPTILossCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long LossFrmSpecBusCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long LossFrmSpecifiedBusCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long LossFrmLifeInsBusUs115B { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long TotalSTCGPTILossCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long TotalLTCGPTILossCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long OthSrcLossRaceHorseCF { get; set; }
            }
            /// <summary>
            /// Same single-wrapper shape as AdjTotBFLossInBFLAJSon but with its own detail type.
            /// The JSON key is LossSummaryDetail in every wrapper, so the parent property, not this
            /// key, tells the sections apart.
            /// </summary>
            public class CurrentAYlossJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail4JSon LossSummaryDetail { get; set; }
            }
            /// <summary>
            /// Member for member the same as Losssummarydetail3JSon and Losssummarydetail5JSon, yet
            /// not linked to them. A property added to one detail class does not appear in the
            /// others' output.
            /// </summary>
            public class Losssummarydetail4JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long TotalHPPTILossCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long LossFrmSpecBusCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long LossFrmSpecifiedBusCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long LossFrmLifeInsBusUs115B { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long TotalSTCGPTILossCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long TotalLTCGPTILossCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long OthSrcLossRaceHorseCF { get; set; }
            }
            /// <summary>
            /// Third wrapper of the same kind; a null detail is omitted from the output.
            /// </summary>
            public class TotalLossCFSummaryJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail5JSon LossSummaryDetail { get; set; }
            }
            /// <summary>
            /// Eight-amount detail for the total section. Like the other two, each long is written
            /// even when 0.
            /// </summary>
            public class Losssummarydetail5JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long TotalHPPTILossCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long BroughtFrwdBusLossSetOffDrYr { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long LossFrmSpecBusCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long LossFrmSpecifiedBusCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long LossFrmLifeInsBusUs115B { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long TotalSTCGPTILossCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long TotalLTCGPTILossCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long OthSrcLossRaceHorseCF { get; set; }
            }
            /// <summary>
            /// Fourth wrapper. Its detail type carries only four of the eight amounts the other
            /// detail classes have.
            /// </summary>
            public class CurrentYearDistrUnitHolderJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Losssummarydetail6JSonJSon LossSummaryDetail { get; set; }
            }
            /// <summary>
            /// Lacks BroughtFrwdBusLossSetOffDrYr, LossFrmSpecBusCF, LossFrmSpecifiedBusCF and
            /// LossFrmLifeInsBusUs115B, so those keys never appear in this section's JSON. Reading
            /// them from input has no effect, since there is no property to receive them.
            /// </summary>
            public class Losssummarydetail6JSonJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long TotalHPPTILossCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long TotalSTCGPTILossCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long TotalLTCGPTILossCF { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long OthSrcLossRaceHorseCF { get; set; }
            }

            /// <summary>
            /// Header amounts plus one row per year in ScheduleUD. The Tot* and balance fields are
            /// plain setters and nothing here sums the rows. For rows with AmtBFUD 500 and 300,
            /// TotBFUDepritAmt holds 800 only if the caller sets 800.
            /// </summary>
            public class ITRScheduleUDJSon
            {
                /// <summary>
                /// String with no attribute or ShouldSerialize method, so whether a null is written
                /// depends only on the serializer settings in use.
                /// </summary>
                public string CurrAssYr { get; set; }
                public long CurBalCFNY { get; set; }
                public long CurAllowBalCFNY { get; set; }
                /// <summary>
                /// A null list is left out. An empty list is still written as an empty JSON array,
                /// because the attribute tests only for null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleUDJSon> ScheduleUD { get; set; }
                public long TotBFUDepritAmt { get; set; }
                public long TotAmtAdjOptTaxUs115BAA { get; set; }
                public long TotCurYrdepritSetoffInc { get; set; }
                public long TotDepritBalCFNY { get; set; }
                public long TotBFUAllowAmt { get; set; }
                public long TotCurYrAllowSetoffInc { get; set; }
                public long TotalBalCFNY { get; set; }
            }

            /// <summary>
            /// One row of the year schedule. AssYr is free text, so no year format is checked here,
            /// and each amount is written even when 0.
            /// </summary>
            public class ScheduleUDJSon
            {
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
            /// Ten optional adjustment sections sharing one type, plus a total. Each null section
            /// is omitted, so a caller fills only the sections that apply and the output carries
            /// just those keys.
            /// </summary>
            public class ScheduleICDSJson
            {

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
                /// Unlike the ten sections above, this has no attribute, so a null total is
                /// governed by the serializer's own null handling rather than always being dropped.
                /// </summary>
                public TotalNetAmtDetlJson TotalNetAmtDetl { get; set; }

                /// <summary>
                /// Nested only for scope; the nesting does not change the JSON. It has no NetEffect
                /// field, so the total carries an increase and a decrease but no third figure.
                /// </summary>
                public class TotalNetAmtDetlJson
                {
                    public long IncreaseInProfit { get; set; }
                    public long DecreaseInProfit { get; set; }
                }
            }

            /// <summary>
            /// Shared by all ten adjustment sections. NetEffect is stored as given: nothing here
            /// derives it from the other two. With IncreaseInProfit 1000 and DecreaseInProfit 400,
            /// NetEffect holds 600 only if the caller sets it so.
            /// </summary>
            public class ICDSinfoJson
            {
                public long IncreaseInProfit { get; set; }
                public long DecreaseInProfit { get; set; }
                public long NetEffect { get; set; }

            }
            /// <summary>
            /// Top of a chain of single-property wrappers: Schedule10AAJSon, then DeductSEZ, then
            /// DedUs10Detail, then Undertaking, then the per-year list. A null DeductSEZ removes
            /// the whole chain from the output.
            /// </summary>
            public class Schedule10AAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSEZJSon DeductSEZ { get; set; }

            }

            /// <summary>
            /// Second link. A null DedUs10Detail is omitted, leaving an empty JSON object for this
            /// level.
            /// </summary>
            public class DeductSEZJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DedUs10DetailJSon DedUs10Detail { get; set; }
            }

            /// <summary>
            /// TotalDedUs10Sub is independent of the rows in Undertaking. Rows of 200 and 150 make
            /// it 350 only if the caller sets 350. Undertaking has no attribute, so a null there
            /// follows the serializer settings.
            /// </summary>
            public class DedUs10DetailJSon
            {
                public UndertakingJSon Undertaking { get; set; }
                public long TotalDedUs10Sub { get; set; }
                public class UndertakingJSon
                {
                    /// <summary>
                    /// A null list is dropped. An empty list is written as an empty array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DedFromUndertakingWithAyJSon> DedFromUndertakingWithAy { get; set; }
                    public class DedFromUndertakingWithAyJSon
                    {
                        /// <summary>
                        /// AssmtYrUnit is a string, so any format passes through unchanged on both
                        /// reading and writing.
                        /// </summary>
                        public string AssmtYrUnit { get; set; }
                        public long DedUs10Sub { get; set; }
                    }
                }
            }
            /// <summary>
            /// Four donation buckets, each dropped when null, and four totals that are always
            /// written. The totals are independent fields, not sums of the buckets.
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
                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }
            }

            /// <summary>
            /// A donee list plus four totals. The overall and eligible total names here are reused
            /// by Don100PercentApprReqdJSon, so both buckets write identical keys inside different
            /// parent objects.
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
            /// One donee row. Only TransactionRefNum and IFSCCode have ShouldSerialize methods.
            /// DoneeName and DoneePAN are written even when null or empty, subject to serializer
            /// settings.
            /// </summary>
            public class DoneeDetailJSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AddressDetailJSon AddressDetail { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public string TransactionRefNum { get; set; }
                /// <summary>
                /// Json.NET finds this method by name and skips TransactionRefNum when it returns
                /// false. string.IsNullOrEmpty treats only null and "" as empty, so "" is omitted
                /// but a single space is written.
                /// </summary>
                public bool ShouldSerializeTransactionRefNum()
                {
                    if (string.IsNullOrEmpty(TransactionRefNum))
                        return false;
                    else
                        return true;
                }
                public string IFSCCode { get; set; }
                /// <summary>
                /// Same rule for IFSCCode. The link is by name only, so renaming the property
                /// without renaming this method makes the serializer ignore the method and always
                /// write the value.
                /// </summary>
                public bool ShouldSerializeIFSCCode()
                {
                    if (string.IsNullOrEmpty(IFSCCode))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Both amounts are written even when 0. Neither is computed from DonationAmtCash
                /// and DonationAmtOtherMode here.
                /// </summary>
                public long DonationAmt { get; set; }
                public long DonationElgAmt { get; set; }
            }

            /// <summary>
            /// Donee address. PinCode is a long, so leading zeros cannot be kept, and an unset code
            /// is written as 0.
            /// </summary>
            public class AddressDetailJSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }

            /// <summary>
            /// Same layout as Don100PercentJSon, with its own row and address classes and its own
            /// total key names.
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
            /// Matches DoneeDetailJSon member for member, including both ShouldSerialize methods.
            /// Changes to one row class do not carry over to the others.
            /// </summary>
            public class Doneedetail1JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail1JSon AddressDetail { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public string TransactionRefNum { get; set; }
                /// <summary>
                /// Omits TransactionRefNum when null or empty, the same test as in DoneeDetailJSon.
                /// </summary>
                public bool ShouldSerializeTransactionRefNum()
                {
                    if (string.IsNullOrEmpty(TransactionRefNum))
                        return false;
                    else
                        return true;
                }
                public string IFSCCode { get; set; }
                /// <summary>
                /// Omits IFSCCode when null or empty. Whitespace-only values are still written.
                /// </summary>
                public bool ShouldSerializeIFSCCode()
                {
                    if (string.IsNullOrEmpty(IFSCCode))
                        return false;
                    else
                        return true;
                }
                public long DonationAmt { get; set; }
                public long DonationElgAmt { get; set; }
            }

            /// <summary>
            /// Same members as AddressDetailJSon, as a separate type; PinCode is again a long.
            /// </summary>
            public class Addressdetail1JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }

            /// <summary>
            /// Its cash and other-mode total keys include ApprReqd, but its overall and eligible
            /// totals reuse TotDon100Percent and TotElgDon100Percent from Don100PercentJSon.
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
            /// Third copy of the donee row, with the same name-based omission of an empty reference
            /// and IFSC code.
            /// </summary>
            public class Doneedetail2JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail2JSon AddressDetail { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public string TransactionRefNum { get; set; }
                public bool ShouldSerializeTransactionRefNum()
                {
                    if (string.IsNullOrEmpty(TransactionRefNum))
                        return false;
                    else
                        return true;
                }
                public string IFSCCode { get; set; }
                public bool ShouldSerializeIFSCCode()
                {
                    if (string.IsNullOrEmpty(IFSCCode))
                        return false;
                    else
                        return true;
                }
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
            /// Last bucket. Its row type differs from the others in the ArnNbr field and in how
            /// AddressDetail is handled.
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
            /// ArnNbr exists only in this row type. Also, AddressDetail here has no Ignore
            /// attribute, so a null address is not dropped by an attribute as in the other three
            /// row classes.
            /// </summary>
            public class Doneedetail3JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                /// <summary>
                /// Ignore drops ArnNbr only when null. Unlike the reference and code below, an
                /// empty string is still written as "".
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string ArnNbr { get; set; }
                public Addressdetail3JSon AddressDetail { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public string TransactionRefNum { get; set; }
                public bool ShouldSerializeTransactionRefNum()
                {
                    if (string.IsNullOrEmpty(TransactionRefNum))
                        return false;
                    else
                        return true;
                }
                public string IFSCCode { get; set; }
                public bool ShouldSerializeIFSCCode()
                {
                    if (string.IsNullOrEmpty(IFSCCode))
                        return false;
                    else
                        return true;
                }
                public long DonationAmt { get; set; }
                public long DonationElgAmt { get; set; }
            }

            /// <summary>
            /// Address for the last bucket, with the same four members and a long PinCode.
            /// </summary>
            public class Addressdetail3JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }


            /// <summary>
            /// Donation rows, each with the clause it is claimed under. The four totals are stored
            /// independently of the list.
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

            /// <summary>
            /// RelevantClauseUndrDedClaimed is free text with no ShouldSerialize method, so it is
            /// written even when empty.
            /// </summary>
            public class DonationDtlsSciRsrchRuralDevJSon
            {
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

            /// <summary>
            /// Same members as the other address classes, except that PinCode is an int here.
            /// Reading a value above 2147483647 into it fails, while the long-typed copies accept
            /// such a value.
            /// </summary>
            public class Addressdetail4JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public int PinCode { get; set; }
            }

            /// <summary>
            /// Per-row date and payment details. There are no ShouldSerialize methods here, so an
            /// empty TransactionRefNum or IFSCCode is written as "" rather than dropped, unlike the
            /// donee rows.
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
                /// DonationDate is a string, so its format is neither checked nor converted.
                /// </summary>
                public class Schedule80GGCDetailsJSon
                {
                    public string DonationDate { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public string TransactionRefNum { get; set; }
                    public string IFSCCode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                    public string PoliticalPartyName { get; set; }
                    public string PoliticalPartyPAN { get; set; }
                }
            }

            /// <summary>
            /// Member for member the same as Schedule80GGCJSon, differing only in the GGB suffix of
            /// the list and total keys.
            /// </summary>
            public class Schedule80GGBJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80GGBDetailsJSon> Schedule80GGBDetails { get; set; }
                public long TotalDonationAmtCash80GGB { get; set; }
                public long TotalDonationAmtOtherMode80GGB { get; set; }
                public long TotalDonationsUs80GGB { get; set; }
                public long TotalEligibleDonationAmt80GGB { get; set; }

                /// <summary>
                /// Rows write every field, including empty strings and zero amounts, because no
                /// omission rule is declared on them.
                /// </summary>
                public class Schedule80GGBDetailsJSon
                {
                    public string DonationDate { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public string TransactionRefNum { get; set; }
                    public string IFSCCode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                    public string PoliticalPartyName { get; set; }
                    public string PoliticalPartyPAN { get; set; }

                }
            }

            /// <summary>
            /// A single record with no list. All strings are written as given and AmtDedCurAY is
            /// written even when 0.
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
            /// List of entries plus one Total that is set independently of them. A null list is
            /// dropped; an empty list is written as an empty array.
            /// </summary>
            public class Schedule80LAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80LADtlsJSon> Schedule80LADtls { get; set; }
                public long Total { get; set; }

                /// <summary>
                /// Every string field has its own ShouldSerialize method, so an entry writes only
                /// the keys it has values for, plus AmtDedCurAY, which as a long is always written.
                /// For example, an entry with only RegNumber set produces two keys.
                /// </summary>
                public class Schedule80LADtlsJSon
                {
                    public string SubSecDedClmd { get; set; }
                    /// <summary>
                    /// Drops SubSecDedClmd when null or empty. The same name-based pattern repeats
                    /// for each of the six strings below.
                    /// </summary>
                    public bool ShouldSerializeSubSecDedClmd()
                    {
                        if (string.IsNullOrEmpty(SubSecDedClmd))
                            return false;
                        else
                            return true;
                    }
                    public string EntityType { get; set; }
                    public bool ShouldSerializeEntityType()
                    {
                        if (string.IsNullOrEmpty(EntityType))
                            return false;
                        else
                            return true;
                    }
                    public string IncmTypeUnt { get; set; }
                    public bool ShouldSerializeIncmTypeUnt()
                    {
                        if (string.IsNullOrEmpty(IncmTypeUnt))
                            return false;
                        else
                            return true;
                    }
                    public string RegGNTAuth { get; set; }
                    public bool ShouldSerializeRegGNTAuth()
                    {
                        if (string.IsNullOrEmpty(RegGNTAuth))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// RegDate is a plain string. This method only checks for null or empty, not
                    /// for a valid date.
                    /// </summary>
                    public string RegDate { get; set; }
                    public bool ShouldSerializeRegDate()
                    {
                        if (string.IsNullOrEmpty(RegDate))
                            return false;
                        else
                            return true;

                    }
                    public string RegNumber { get; set; }
                    public bool ShouldSerializeRegNumber()
                    {
                        if (string.IsNullOrEmpty(RegNumber))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// FstAYDeduction is omitted when null or empty. The same-named field in
                    /// Schedule80IACJSon has no such rule.
                    /// </summary>
                    public string FstAYDeduction { get; set; }
                    public bool ShouldSerializeFstAYDeduction()
                    {
                        if (string.IsNullOrEmpty(FstAYDeduction))
                            return false;
                        else
                            return true;

                    }
                    /// <summary>
                    /// No ShouldSerialize method, so 0 is written when unset.
                    /// </summary>
                    public long AmtDedCurAY { get; set; }

                }
            }

            /// <summary>
            /// Its total properties reuse the 80GGA names of Schedule80GGAJSon, so by default both
            /// schedules write the same total keys. Renaming a property here changes its JSON key.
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
            /// Like DonationDtlsSciRsrchRuralDevJSon but without RelevantClauseUndrDedClaimed. The
            /// address is dropped when null.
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
            /// Address for these rows, with PinCode as a long, unlike the int in
            /// Addressdetail4JSon.
            /// </summary>
            public class Addressdetail5JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
            public partial class Schedule80_IAJSon
            {
                /// <summary>
                /// Sch80SectionCode has no attribute. Each of the two deduction objects below is
                /// dropped when null, so either or both may be absent from the output.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_iJSon DeductUs80_IA_4_i { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_ivJSon DeductUs80_IA_4_iv { get; set; }
            }

        }
    }
}

/*
 * Defines part of the object model that Json.NET writes to, and reads from, the JSON for the
 * ITR3U_23 model. Nested classes under ITRJSon mirror its schedules and parts, and under default
 * naming each property becomes a JSON member of the same name. A caller fills the outer objects,
 * and the serializer walks down through every nested object and list. A member is written or left
 * out in one of three ways: properties with a matching public ShouldSerialize method are written
 * only when it returns true, properties marked NullValueHandling.Ignore are dropped when null, and
 * all others follow the serializer's settings. Nothing here computes totals or checks that sums
 * agree, so every amount is stored exactly as given.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR3U_23MainJson
    {

        public partial class ITRJSon
        {
            public partial class ScheduleFAJson
            {
                public partial class DetailsOfOthSourcesIncOutsideIndiaJson
                {
                    /// <summary>
                    /// Json.NET looks for a public bool method named ShouldSerialize followed by
                    /// the property name, and leaves the member out when that method returns false.
                    /// IncDerived is therefore written only when non-zero, and a negative value is
                    /// still written. On reading, a missing member leaves the numeric property at
                    /// its default of 0, so a zero value survives a round trip through being
                    /// omitted.
                    /// </summary>
                    public bool ShouldSerializeIncDerived() { if (IncDerived != 0) return true; else return false; }
                    /// <summary>Property _NatureOfInc</summary>
                    public string NatureOfInc { get; set; }
                    /// <summary>Property _IncDrvTaxFlag</summary>
                    public string IncDrvTaxFlag { get; set; }
                    /// <summary>Property _IncOfferedAmt</summary>
                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// IncOfferedAmt follows the same non-zero rule: 0 drops the member, while 1500
                    /// or -20 are written as numbers. NatureOfInc and IncDrvTaxFlag above have no
                    /// such method, so a null in either follows the serializer's null handling.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt() { if (IncOfferedAmt != 0) return true; else return false; }
                    /// <summary>Property _IncOfferedSch</summary>
                    public string IncOfferedSch { get; set; }
                    /// <summary>
                    /// String rules use String.IsNullOrEmpty, so both null and "" are dropped, but
                    /// a single space is not empty and is written. On reading, a dropped member
                    /// leaves the property null, so an empty string set by the caller comes back as
                    /// null rather than "".
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch() { if (String.IsNullOrEmpty(IncOfferedSch)) return false; else return true; }
                    /// <summary>Property _IncOfferedSchNo</summary>
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// IncOfferedSchNo uses the same null-or-empty rule as IncOfferedSch. The two
                    /// are checked independently, so either one can be written without the other.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo() { if (String.IsNullOrEmpty(IncOfferedSchNo)) return false; else return true; }

                }
            }
            /// <summary>
            /// Holds spouse details together with five income rows of type Sch5AIncType, one per
            /// head plus a total. NameOfSpouse and PANOfSpouse have no rule of their own, so when
            /// null they follow the serializer's null handling. The Aadhaar and the two flag
            /// strings below are dropped when null or empty.
            /// </summary>
            public class Schedule5A2014Json
            {
                /// <summary>Property _NameofSpouse</summary>
                public string NameOfSpouse { get; set; }
                /// <summary>Property _PANofSpouse</summary>
                public string PANOfSpouse { get; set; }
                /// <summary>Property _AadhaarOfSpouse</summary>
                public string AadhaarOfSpouse { get; set; }
                /// <summary>
                /// AadhaarOfSpouse is dropped when null or empty; any other text, including
                /// whitespace, is written unchanged.
                /// </summary>
                public bool ShouldSerializeAadhaarOfSpouse() { if (String.IsNullOrEmpty(AadhaarOfSpouse)) return false; else return true; }
                /// <summary>Property _BooksSpouse44ABFlg</summary>
                public string BooksSpouse44ABFlg { get; set; }
                /// <summary>
                /// This flag is dropped on null or empty, like the Aadhaar field, and its text is
                /// not checked against any set of allowed values here.
                /// </summary>
                public bool ShouldSerializeBooksSpouse44ABFlg() { if (String.IsNullOrEmpty(BooksSpouse44ABFlg)) return false; else return true; }
                /// <summary>Property _BooksSpouse92EFlg</summary>
                public string BooksSpouse92EFlg { get; set; }
                /// <summary>
                /// The same null-or-empty rule applies here, evaluated separately from
                /// BooksSpouse44ABFlg, so either flag can appear without the other.
                /// </summary>
                public bool ShouldSerializeBooksSpouse92EFlg() { if (String.IsNullOrEmpty(BooksSpouse92EFlg)) return false; else return true; }
                /// <summary>Property _HPHeadIncome</summary>
                public Sch5AIncType HPHeadIncome { get; set; }

                /// <summary>Property _BusHeadIncome</summary>
                public Sch5AIncType BusHeadIncome { get; set; }

                /// <summary>Property _CapGainHeadIncome</summary>
                public Sch5AIncType CapGainHeadIncome { get; set; }

                /// <summary>Property _OtherSourcesHeadIncome</summary>
                public Sch5AIncType OtherSourcesHeadIncome { get; set; }

                /// <summary>Property _TotalHeadIncome</summary>
                public Sch5AIncType TotalHeadIncome { get; set; }
                /// <summary>
                /// One row of amounts for a single head, shared by all five head properties of
                /// Schedule5A2014Json. Its four long members have no ShouldSerialize method, so
                /// zero values are written as 0 instead of being left out, unlike amounts elsewhere
                /// in this file that carry a non-zero rule. A null row object follows the
                /// serializer's null handling.
                /// </summary>
                public class Sch5AIncType
                {
                    /// <summary>Property _IncRecvdUndHead</summary>
                    public long IncRecvdUndHead { get; set; }
                    /// <summary>Property _AmtApprndOfSpouse</summary>
                    public long AmtApprndOfSpouse { get; set; }
                    /// <summary>Property _AmtTDSDeducted</summary>
                    public long AmtTDSDeducted { get; set; }
                    /// <summary>Property _TDSApprndOfSpouse</summary>
                    public long TDSApprndOfSpouse { get; set; }
                }

            }
            /// <summary>
            /// Groups immovable assets, movable assets, interests held in firms and a liability
            /// amount. The two lists carry NullValueHandling.Ignore: a null list drops the member,
            /// while an empty list is still written as []. Both list item types reuse
            /// AddressALJson, so a change to the address rules affects both lists.
            /// </summary>
            public class ScheduleALJson
            {
                /// <summary>Property _ImmovableDetails</summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
                /// <summary>
                /// One immovable asset row made of free text, an address object and an amount. None
                /// of its members has a rule, so a zero Amount is written as 0, and a null
                /// AddressAL follows the serializer's null handling.
                /// </summary>
                public class ImmovableDetailsJson
                {
                    /// <summary>Property _Description</summary>
                    public string Description { get; set; }
                    /// <summary>Property _AddressALType</summary>
                    public AddressALJson AddressAL { get; set; }
                    /// <summary>Property _Amount</summary>
                    public long Amount { get; set; }
                }
                /// <summary>Property _MovableAsset</summary>
                public MovableAssetJson MovableAsset { get; set; }
                /// <summary>
                /// A fixed set of eight long totals, one per asset class. The class has no
                /// ShouldSerialize methods, so every member is written, zero included.
                /// </summary>
                public class MovableAssetJson
                {
                    /// <summary>Property _DepositsInBank</summary>
                    public long DepositsInBank { get; set; }
                    /// <summary>Property _SharesAndSecurities</summary>
                    public long SharesAndSecurities { get; set; }
                    /// <summary>Property _InsurancePolicies</summary>
                    public long InsurancePolicies { get; set; }
                    /// <summary>Property _LoansAndAdvancesGiven</summary>
                    public long LoansAndAdvancesGiven { get; set; }
                    /// <summary>Property _CashInHand</summary>
                    public long CashInHand { get; set; }
                    /// <summary>Property _JewelleryBullionEtc</summary>
                    public long JewelleryBullionEtc { get; set; }
                    /// <summary>Property _ArchCollDrawPaintSulpArt</summary>
                    public long ArchCollDrawPaintSulpArt { get; set; }
                    /// <summary>Property _VehiclYachtsBoatsAircrafts</summary>
                    public long VehiclYachtsBoatsAircrafts { get; set; }
                }
                /// <summary>Property _InterstAOPFlag</summary>
                public string InterstAOPFlag { get; set; }
                /// <summary>Property _InterestHeldInaAsset</summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<InterestHeldInaAssetJson> InterestHeldInaAsset { get; set; }
                /// <summary>
                /// One row per interest held, using the same AddressALJson as the immovable asset
                /// rows. PanOfFirm has no null-or-empty rule here, unlike several PAN fields
                /// elsewhere in this file.
                /// </summary>
                public class InterestHeldInaAssetJson
                {
                    /// <summary>Property _NameOfFirm</summary>
                    public string NameOfFirm { get; set; }
                    /// <summary>Property _AddressALType</summary>
                    public AddressALJson AddressAL { get; set; }
                    /// <summary>Property _PanOfFirm</summary>
                    public string PanOfFirm { get; set; }
                    /// <summary>Property _AssesseInvestment</summary>
                    public long AssesseInvestment { get; set; }
                }
                /// <summary>Property _LiabilityInRelatAssets</summary>
                public long LiabilityInRelatAssets { get; set; }
                /// <summary>
                /// Address shape shared by ImmovableDetailsJson and InterestHeldInaAssetJson. Four
                /// members carry rules: ResidenceName, RoadOrStreet and ZipCode are dropped when
                /// null or empty, and PinCode is dropped when zero. The remaining strings are
                /// written as given, so an address can come out with a ZipCode and no PinCode, or
                /// the reverse, depending only on which one the caller filled.
                /// </summary>
                public class AddressALJson
                {
                    /// <summary>Property _ResidenceNo</summary>
                    public string ResidenceNo { get; set; }
                    /// <summary>Property _ResidenceName</summary>
                    public string ResidenceName { get; set; }
                    /// <summary>
                    /// Null or "" omits ResidenceName. ResidenceNo above has no rule and is left to
                    /// the serializer's own null handling.
                    /// </summary>
                    public bool ShouldSerializeResidenceName() { if (String.IsNullOrEmpty(ResidenceName)) return false; else return true; }
                    /// <summary>Property _RoadOrStreet</summary>
                    public string RoadOrStreet { get; set; }
                    /// <summary>
                    /// RoadOrStreet uses the same rule; LocalityOrArea, CityOrTownOrDistrict,
                    /// StateCode and CountryCode below have none.
                    /// </summary>
                    public bool ShouldSerializeRoadOrStreet() { if (String.IsNullOrEmpty(RoadOrStreet)) return false; else return true; }
                    /// <summary>Property _LocalityOrArea</summary>
                    public string LocalityOrArea { get; set; }
                    /// <summary>Property _CityOrTownOrDistrict</summary>
                    public string CityOrTownOrDistrict { get; set; }
                    /// <summary>Property _StateCode</summary>
                    public string StateCode { get; set; }
                    /// <summary>Property _CountryCode</summary>
                    public string CountryCode { get; set; }
                    /// <summary>Property _PinCode</summary>
                    public long PinCode { get; set; }
                    /// <summary>
                    /// PinCode is numeric, so the test is != 0: a pin of 0 is left out, and on
                    /// reading an absent member leaves it at 0. Because it is stored as a long, it
                    /// keeps no leading zeros.
                    /// </summary>
                    public bool ShouldSerializePinCode() { if (PinCode != 0) return true; else return false; }
                    /// <summary>Property _ZipCode</summary>
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// ZipCode is a string, so unlike PinCode it is tested for null or empty and
                    /// keeps whatever formatting the caller gives it.
                    /// </summary>
                    public bool ShouldSerializeZipCode() { if (String.IsNullOrEmpty(ZipCode)) return false; else return true; }

                }
            }
            /// <summary>
            /// Lists turnover or gross receipts per GSTIN. This list has no NullValueHandling
            /// attribute, unlike most lists in this file, so a null list follows the serializer's
            /// null handling instead of being omitted.
            /// </summary>
            public class ScheduleGSTJson
            {
                /// <summary>Property _TurnoverGrsRcptForGSTIN</summary>
                public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                /// <summary>
                /// One pair of GSTIN text and amount; both members are always written, the amount
                /// even when it is zero.
                /// </summary>
                public class TurnoverGrsRcptForGSTINJson
                {
                    /// <summary>Property _GSTINNo</summary>
                    public string GSTINNo { get; set; }
                    /// <summary>Property _AmtTurnGrossRcptGSTIN</summary>
                    public long AmtTurnGrossRcptGSTIN { get; set; }

                }
            }
            /// <summary>
            /// Income computation figures, held as plain longs plus three nested breakdowns. No
            /// member has a serialization rule, so every amount is written, zero included. Totals
            /// such as TotalTI, GrossTotalIncome and TotalIncome sit beside their parts with no
            /// link between them: nothing in these classes adds them up, so the caller must keep
            /// them consistent before serializing.
            /// </summary>
            public class PartB_TIJson
            {
                /// <summary>Property _Salaries</summary>
                public long Salaries { get; set; }
                /// <summary>Property _IncomeFromHP</summary>
                public long IncomeFromHP { get; set; }
                /// <summary>Property _ProfBusGain</summary>
                public ProfBusGainJson ProfBusGain { get; set; }
                /// <summary>
                /// Business income is split into four parts plus TotProfBusGain. The total is
                /// stored, not derived, so for parts of 100, 50, 0 and 25 it holds whatever the
                /// caller sets, whether or not that equals 175.
                /// </summary>
                public class ProfBusGainJson
                {
                    /// <summary>Property _ProfGainNoSpecBus</summary>
                    public long ProfGainNoSpecBus { get; set; }
                    /// <summary>Property _ProfGainSpecBus</summary>
                    public long ProfGainSpecBus { get; set; }
                    /// <summary>Property _ProfGainSpecifiedBus</summary>
                    public long ProfGainSpecifiedBus { get; set; }
                    /// <summary>Property _ProfIncome115BBF</summary>
                    public long ProfIncome115BBF { get; set; }
                    /// <summary>Property _TotProfBusGain</summary>
                    public long TotProfBusGain { get; set; }

                }
                /// <summary>Property _CapGain</summary>
                public CapGainJson CapGain { get; set; }
                /// <summary>
                /// Capital gains with short-term and long-term sub-objects, their combined total,
                /// one separate amount and a grand total. Each level stores its own total, so
                /// TotalShortTerm, TotalLongTerm, ShortTermLongTermTotal and TotalCapGains are four
                /// independent values.
                /// </summary>
                public class CapGainJson
                {
                    /// <summary>Property _ShortTerm</summary>
                    public ShortTermJson ShortTerm { get; set; }
                    /// <summary>
                    /// Short-term gains by rate bucket, with TotalShortTerm stored alongside them;
                    /// all five members are written even when zero.
                    /// </summary>
                    public class ShortTermJson
                    {
                        /// <summary>Property _ShortTerm15Per</summary>
                        public long ShortTerm15Per { get; set; }
                        /// <summary>Property _ShortTerm30Per</summary>
                        public long ShortTerm30Per { get; set; }
                        /// <summary>Property _ShortTermAppRate</summary>
                        public long ShortTermAppRate { get; set; }
                        /// <summary>Property _ShortTermSplRateDTAA</summary>
                        public long ShortTermSplRateDTAA { get; set; }
                        /// <summary>Property _TotalShortTerm</summary>
                        public long TotalShortTerm { get; set; }

                    }
                    /// <summary>Property _LongTerm</summary>
                    public LongTermJson LongTerm { get; set; }
                    /// <summary>
                    /// The long-term counterpart of ShortTermJson, with four members; TotalLongTerm
                    /// is likewise stored, not computed.
                    /// </summary>
                    public class LongTermJson
                    {
                        /// <summary>Property _LongTerm10Per</summary>
                        public long LongTerm10Per { get; set; }
                        /// <summary>Property _LongTerm20Per</summary>
                        public long LongTerm20Per { get; set; }
                        /// <summary>Property _LongTermSplRateDTAA</summary>
                        public long LongTermSplRateDTAA { get; set; }
                        /// <summary>Property _TotalLongTerm</summary>
                        public long TotalLongTerm { get; set; }

                    }
                    /// <summary>Property _ShortTermLongTermTotal</summary>
                    public long ShortTermLongTermTotal { get; set; }
                    /// <summary>Property _CapGains30Per115BBH</summary>
                    public long CapGains30Per115BBH { get; set; }
                    /// <summary>Property _TotalCapGains</summary>
                    public long TotalCapGains { get; set; }

                }
                /// <summary>Property _IncFromOS</summary>
                public IncFromOSJson IncFromOS { get; set; }
                /// <summary>
                /// Other-sources income in three parts plus TotIncFromOS; as elsewhere in this
                /// class, every value is written, zeros included.
                /// </summary>
                public class IncFromOSJson
                {
                    /// <summary>Property _OtherSrcThanOwnRaceHorse</summary>
                    public long OtherSrcThanOwnRaceHorse { get; set; }
                    /// <summary>Property _IncChargblSplRate</summary>
                    public long IncChargblSplRate { get; set; }
                    /// <summary>Property _FromOwnRaceHorse</summary>
                    public long FromOwnRaceHorse { get; set; }
                    /// <summary>Property _TotIncFromOS</summary>
                    public long TotIncFromOS { get; set; }
                }

                /// <summary>Property _TotalTI</summary>
                public long TotalTI { get; set; }
                /// <summary>Property _CurrentYearLoss</summary>
                public long CurrentYearLoss { get; set; }
                /// <summary>Property _BalanceAfterSetoffLosses</summary>
                public long BalanceAfterSetoffLosses { get; set; }
                /// <summary>Property _BroughtFwdLossesSetoff</summary>
                public long BroughtFwdLossesSetoff { get; set; }
                /// <summary>Property _GrossTotalIncome</summary>
                public long GrossTotalIncome { get; set; }
                /// <summary>Property _IncChargeTaxSplRate111A112</summary>
                public long IncChargeTaxSplRate111A112 { get; set; }
                /// <summary>Property _DeductionsUndSchVIADtl</summary>
                public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }
                /// <summary>
                /// Chapter VI-A deductions in two parts and their total, all stored as given.
                /// </summary>
                public class DeductionsUndSchVIADtlJson
                {
                    /// <summary>Property _PartBchapterVIA</summary>
                    public long PartBchapterVIA { get; set; }
                    /// <summary>Property _PartCchapterVIA</summary>
                    public long PartCchapterVIA { get; set; }
                    /// <summary>Property _TotDeductUndSchVIA</summary>
                    public long TotDeductUndSchVIA { get; set; }
                }
                /// <summary>Property _DeductionsUnder10Aor10AA</summary>
                public long DeductionsUnder10Aor10AA { get; set; }
                /// <summary>Property _TotalIncome</summary>
                public long TotalIncome { get; set; }
                /// <summary>Property _IncChargeableTaxSplRates</summary>
                public long IncChargeableTaxSplRates { get; set; }
                /// <summary>Property _NetAgricultureIncomeOrOtherIncomeForRate</summary>
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                /// <summary>Property _AggregateIncome</summary>
                public long AggregateIncome { get; set; }
                /// <summary>Property _LossesOfCurrentYearCarriedFwd</summary>
                public long LossesOfCurrentYearCarriedFwd { get; set; }
                /// <summary>Property _DeemedIncomeUs115JC</summary>
                public long DeemedIncomeUs115JC { get; set; }


            }
            /// <summary>
            /// Holds the tax computation, taxes paid, the refund and a flag. Three nested objects,
            /// GrossTaxPay, TaxRelief and BankAccountDtls, carry NullValueHandling.Ignore, so
            /// leaving them null drops them from the output. The others, such as IntrstPay and
            /// TaxPaid, follow the serializer's null handling when null.
            /// </summary>
            public class PartB_TTIJson
            {
                /// <summary>Property _ComputationOfTaxLiability</summary>
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                /// <summary>
                /// Each step of the liability computation is held as a separate value: tax on
                /// deemed income, tax on total income, gross payable, credit, relief, net
                /// liability, interest and the aggregate. Every step is stored as given, and no
                /// member here is derived from another.
                /// </summary>
                public class ComputationOfTaxLiabilityJson
                {
                    /// <summary>Property _TaxPayableOnDeemedTI</summary>
                    public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }
                    /// <summary>
                    /// Tax on deemed total income, broken into base tax, surcharge and cess with a
                    /// stored TotalTax; all four members are always written.
                    /// </summary>
                    public class TaxPayableOnDeemedTIJson
                    {
                        /// <summary>Property _TaxDeemedTISec115JC</summary>
                        public long TaxDeemedTISec115JC { get; set; }
                        /// <summary>Property _SurchargeOnAboveCrore</summary>
                        public long SurchargeOnAboveCrore { get; set; }
                        /// <summary>Property _EducationCess</summary>
                        public long EducationCess { get; set; }
                        /// <summary>Property _TotalTax</summary>
                        public long TotalTax { get; set; }

                    }
                    /// <summary>Property _TaxPayableOnTI</summary>
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    /// <summary>
                    /// Tax on total income, running from normal and special rates through rebates,
                    /// surcharges and cess to GrossTaxLiability. Surcharge members come in pairs,
                    /// with and without the BeforeMarginal suffix, kept side by side. No logic here
                    /// chooses between them or sums them into TotalSurcharge.
                    /// </summary>
                    public class TaxPayableOnTIJson
                    {
                        /// <summary>Property _TaxAtNormalRatesOnAggrInc</summary>
                        public long TaxAtNormalRatesOnAggrInc { get; set; }
                        /// <summary>Property _TaxAtSpecialRates</summary>
                        public long TaxAtSpecialRates { get; set; }
                        /// <summary>Property _RebateOnAgriInc</summary>
                        public long RebateOnAgriInc { get; set; }
                        /// <summary>Property _TaxPayableOnTotInc</summary>
                        public long TaxPayableOnTotInc { get; set; }
                        /// <summary>Property _Rebate87A</summary>
                        public long Rebate87A { get; set; }
                        /// <summary>Property _TaxPayableOnRebate</summary>
                        public long TaxPayableOnRebate { get; set; }
                        /// <summary>Property _Surcharge25ofSI</summary>
                        public long Surcharge25ofSI { get; set; }
                        /// <summary>Property _Surcharge25ofSIBeforeMarginal</summary>
                        public long Surcharge25ofSIBeforeMarginal { get; set; }
                        /// <summary>Property _SurchargeOnAboveCroreBeforeMarginal</summary>
                        public long SurchargeOnAboveCroreBeforeMarginal { get; set; }
                        /// <summary>Property _SurchargeOnAboveCrore</summary>
                        public long SurchargeOnAboveCrore { get; set; }
                        /// <summary>Property _TotalSurcharge</summary>
                        public long TotalSurcharge { get; set; }
                        /// <summary>Property _EducationCess</summary>
                        public long EducationCess { get; set; }
                        /// <summary>Property _GrossTaxLiability</summary>
                        public long GrossTaxLiability { get; set; }

                    }
                    /// <summary>Property _GrossTaxPayable</summary>
                    public long GrossTaxPayable { get; set; }
                    /// <summary>Property _GrossTaxPay</summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public GrossTaxPayJSon GrossTaxPay { get; set; }
                    /// <summary>
                    /// An optional block, dropped when the parent's GrossTaxPay property is null
                    /// because of its NullValueHandling.Ignore attribute. When the block is
                    /// present, all three amounts are written, zeros included.
                    /// </summary>
                    public class GrossTaxPayJSon
                    {
                        /// <summary>Property _TaxInc17</summary>
                        public long TaxInc17 { get; set; }
                        /// <summary>Property _TaxDeferred17</summary>
                        public long TaxDeferred17 { get; set; }
                        /// <summary>Property _TaxDeferredPayableCY</summary>
                        public long TaxDeferredPayableCY { get; set; }

                    }
                    /// <summary>Property _CreditUS115JD</summary>
                    public long CreditUS115JD { get; set; }
                    /// <summary>Property _TaxPayAfterCreditUs115JD</summary>
                    public long TaxPayAfterCreditUs115JD { get; set; }
                    /// <summary>Property _TaxRelief</summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxReliefJson TaxRelief { get; set; }
                    /// <summary>
                    /// Relief under three sections, with a stored total. As with GrossTaxPayJSon,
                    /// the whole block is omitted when TaxRelief is null, but once the object
                    /// exists its members are always written.
                    /// </summary>
                    public class TaxReliefJson
                    {
                        /// <summary>Property _Section89</summary>
                        public long Section89 { get; set; }
                        /// <summary>Property _Section90</summary>
                        public long Section90 { get; set; }
                        /// <summary>Property _Section91</summary>
                        public long Section91 { get; set; }
                        /// <summary>Property _TotTaxRelief</summary>
                        public long TotTaxRelief { get; set; }
                    }
                    /// <summary>Property _NetTaxLiability</summary>
                    public long NetTaxLiability { get; set; }
                    /// <summary>Property _IntrstPay</summary>
                    public IntrstPayJson IntrstPay { get; set; }
                    /// <summary>
                    /// Interest under three sections, a late filing fee and TotalIntrstPay.
                    /// IntrstPay has no null rule, so a null object follows the serializer's null
                    /// handling instead of being dropped.
                    /// </summary>
                    public class IntrstPayJson
                    {
                        /// <summary>Property _IntrstPayUs234A</summary>
                        public long IntrstPayUs234A { get; set; }
                        /// <summary>Property _IntrstPayUs234B</summary>
                        public long IntrstPayUs234B { get; set; }
                        /// <summary>Property _IntrstPayUs234C</summary>
                        public long IntrstPayUs234C { get; set; }
                        /// <summary>Property _LateFilingFee234F</summary>
                        public long LateFilingFee234F { get; set; }
                        /// <summary>Property _TotalIntrstPay</summary>
                        public long TotalIntrstPay { get; set; }

                    }
                    /// <summary>Property _AggregateTaxInterestLiability</summary>
                    public long AggregateTaxInterestLiability { get; set; }

                }
                /// <summary>Property _TaxPaid</summary>
                public TaxPaidJson TaxPaid { get; set; }
                /// <summary>
                /// A breakdown of taxes paid plus the balance still payable. BalTaxPayable is a
                /// separately stored value, not a difference computed here.
                /// </summary>
                public class TaxPaidJson
                {
                    /// <summary>Property _TaxesPaid</summary>
                    public TaxesPaidJson TaxesPaid { get; set; }
                    /// <summary>
                    /// Four kinds of payment and TotalTaxesPaid, all longs with no rules, so each
                    /// is written even at zero.
                    /// </summary>
                    public class TaxesPaidJson
                    {
                        /// <summary>Property _AdvanceTax</summary>
                        public long AdvanceTax { get; set; }
                        /// <summary>Property _TDS</summary>
                        public long TDS { get; set; }
                        /// <summary>Property _TCS</summary>
                        public long TCS { get; set; }
                        /// <summary>Property _SelfAssessmentTax</summary>
                        public long SelfAssessmentTax { get; set; }
                        /// <summary>Property _TotalTaxesPaid</summary>
                        public long TotalTaxesPaid { get; set; }
                    }
                    /// <summary>Property _BalTaxPayable</summary>
                    public long BalTaxPayable { get; set; }
                }
                /// <summary>Property _Refund</summary>
                public RefundJSon Refund { get; set; }
                /// <summary>
                /// The refund amount plus optional bank details. Setting BankAccountDtls to null
                /// omits it, through its NullValueHandling.Ignore attribute.
                /// </summary>
                public class RefundJSon
                {
                    /// <summary>Property _RefundDue</summary>
                    public long RefundDue { get; set; }
                    /// <summary>Property _BankAccountDtls</summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BankAccountDtlsJson BankAccountDtls { get; set; }
                    /// <summary>
                    /// Domestic and foreign account lists under one flag. Each list is dropped when
                    /// null and written as [] when empty, so a caller can send only the domestic
                    /// list by leaving ForeignBankDetails null. BankDtlsFlag has no rule and is not
                    /// cross-checked against the lists.
                    /// </summary>
                    public class BankAccountDtlsJson
                    {
                        /// <summary>Property _BankDtlsFlag</summary>
                        public string BankDtlsFlag { get; set; }
                        /// <summary>Property _AddtnlBankDetails</summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }
                        /// <summary>
                        /// One domestic account: IFSC code, bank name, account number and the
                        /// refund choice, all strings written as given. Nothing here limits how
                        /// many entries set UseForRefund.
                        /// </summary>
                        public class AddtnlBankDetailsJson
                        {
                            /// <summary>Property _IFSCCode</summary>
                            public string IFSCCode { get; set; }
                            /// <summary>Property _BankName</summary>
                            public string BankName { get; set; }
                            /// <summary>Property _BankAccountNo</summary>
                            public string BankAccountNo { get; set; }
                            /// <summary>Property _UseForRefund</summary>
                            public string UseForRefund { get; set; }

                        }
                        /// <summary>Property _ForeignBankDetails</summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }
                        /// <summary>
                        /// One foreign account, identified by SWIFT code and IBAN, with a bank name
                        /// and country code; all members are written as given.
                        /// </summary>
                        public class ForeignBankDetailsJson
                        {
                            /// <summary>Property _SWIFTCode</summary>
                            public string SWIFTCode { get; set; }
                            /// <summary>Property _BankName</summary>
                            public string BankName { get; set; }
                            /// <summary>Property _CountryCode</summary>
                            public string CountryCode { get; set; }
                            /// <summary>Property _IBAN</summary>
                            public string IBAN { get; set; }

                        }
                    }
                }
                /// <summary>
                /// AssetOutIndiaFlag sits directly on PartB_TTIJson, after the nested classes, and
                /// has no serialization rule of its own.
                /// </summary>
                public string AssetOutIndiaFlag { get; set; }


            }
            /// <summary>
            /// Preparer identity and a reimbursement amount. ReImbFrmGov is a long with no rule, so
            /// 0 is written rather than omitted, and the two strings follow the serializer's null
            /// handling.
            /// </summary>
            public class TaxReturnPreparerJson
            {
                /// <summary>Property _IdentificationNoOfTRP</summary>
                public string IdentificationNoOfTRP { get; set; }
                /// <summary>Property _NameOfTRP</summary>
                public string NameOfTRP { get; set; }
                /// <summary>Property _ReImbFrmGov</summary>
                public long ReImbFrmGov { get; set; }

            }
            /// <summary>
            /// A list of tax payments with a stored total. A null list is omitted and an empty one
            /// is written as []; TotalTaxPayments is not recomputed from the entries.
            /// </summary>
            public class ScheduleITJson
            {
                /// <summary>Property _TaxPayment</summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }
                /// <summary>
                /// One payment entry. DateDep is plain text, so its format is whatever the caller
                /// supplies, and SrlNoOfChaln, being a long, keeps no leading zeros. Only
                /// PaymentType has a rule.
                /// </summary>
                public class TaxPaymentJson
                {
                    /// <summary>Property _BSRCode</summary>
                    public string BSRCode { get; set; }
                    /// <summary>Property _DateDep</summary>
                    public string DateDep { get; set; }
                    /// <summary>Property _SrlNoOfChaln</summary>
                    public long SrlNoOfChaln { get; set; }
                    /// <summary>Property _Amt</summary>
                    public long Amt { get; set; }
                    /// <summary>Property _PaymentType</summary>
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// PaymentType is dropped when null or empty, so an entry without a type omits
                    /// the member instead of sending "".
                    /// </summary>
                    public bool ShouldSerializePaymentType() { if (String.IsNullOrEmpty(PaymentType)) return false; else return true; }
                }

                /// <summary>Property _TotalTaxPayments</summary>
                public long TotalTaxPayments { get; set; }

            }
            /// <summary>
            /// TDS-on-salary entries and their stored total. The list is omitted when null and
            /// written as [] when empty.
            /// </summary>
            public class ScheduleTDS1Json
            {
                /// <summary>Property _TDSonSalary</summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSonSalaryJson> TDSonSalary { get; set; }
                /// <summary>
                /// One salary row: a deductor identity object, the income charged and the TDS
                /// amount. Both amounts are written even when zero.
                /// </summary>
                public class TDSonSalaryJson
                {
                    /// <summary>Property _EmployerOrDeductorOrCollectDetl</summary>
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    /// <summary>
                    /// TAN and name of the deductor, both strings with no rule.
                    /// </summary>
                    public class EmployerOrDeductorOrCollectDetlJson
                    {
                        /// <summary>Property _TAN</summary>
                        public string TAN { get; set; }
                        /// <summary>Property _EmployerOrDeductorOrCollecterName</summary>
                        public string EmployerOrDeductorOrCollecterName { get; set; }
                    }
                    /// <summary>Property _IncChrgSal</summary>
                    public long IncChrgSal { get; set; }
                    /// <summary>Property _TotalTDSSal</summary>
                    public long TotalTDSSal { get; set; }

                }

                /// <summary>Property _TotalTDSonSalaries</summary>
                public long TotalTDSonSalaries { get; set; }

            }
            /// <summary>
            /// TDS other than salary, with the same list-and-total layout as ScheduleTDS1Json: a
            /// null list is omitted, an empty list is written as [], and the total is stored as
            /// given.
            /// </summary>
            public class ScheduleTDS2Json
            {
                /// <summary>Property _TDSOthThanSalaryDtls</summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                /// <summary>
                /// One non-salary TDS row with several optional members: the PAN and HeadOfIncome
                /// are dropped when null or empty, and the Aadhaar, DeductedYr and GrossAmount when
                /// zero. BroughtFwdTDSAmt and AmtCarriedFwd have no rule, so they are written even
                /// at zero. The matching row in ScheduleTDS3Json differs here, because it drops a
                /// zero BroughtFwdTDSAmt.
                /// </summary>
                public class TDSOthThanSalaryDtlsJson
                {
                    /// <summary>Property _TDSCreditName</summary>
                    public string TDSCreditName { get; set; }
                    /// <summary>Property _PANofOtherPerson</summary>
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// A null or empty PAN drops the member; TDSCreditName above and TANOfDeductor
                    /// below have no rule.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson() { if (String.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                    /// <summary>Property _AadhaarOfOtherPerson</summary>
                    public long AadhaarOfOtherPerson { get; set; }
                    /// <summary>
                    /// In this row the Aadhaar is a long, so the test is != 0 and the value is
                    /// written as a JSON number. In TDS3onOthThanSalDtlsJson the same name is a
                    /// string tested for null or empty, so the two rows produce different JSON
                    /// types for this member.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson() { if (AadhaarOfOtherPerson != 0) return true; else return false; }
                    /// <summary>Property _TANOfDeductor</summary>
                    public string TANOfDeductor { get; set; }
                    /// <summary>Property _DeductedYr</summary>
                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// A DeductedYr of 0 is omitted; any non-zero year, including a negative one,
                    /// is written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                    /// <summary>Property _BroughtFwdTDSAmt</summary>
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>Property _TaxDeductCreditDtls</summary>
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    /// <summary>Property _GrossAmount</summary>
                    public long GrossAmount { get; set; }
                    /// <summary>
                    /// GrossAmount is omitted at 0, so reading it back yields 0 either way.
                    /// </summary>
                    public bool ShouldSerializeGrossAmount() { if (GrossAmount != 0) return true; else return false; }
                    /// <summary>Property _HeadOfIncome</summary>
                    public string HeadOfIncome { get; set; }
                    /// <summary>
                    /// A null or "" HeadOfIncome is dropped; other values, whitespace included, are
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeHeadOfIncome() { if (String.IsNullOrEmpty(HeadOfIncome)) return false; else return true; }
                    /// <summary>Property _AmtCarriedFwd</summary>
                    public long AmtCarriedFwd { get; set; }

                }

                /// <summary>Property _TotalTDSonOthThanSals</summary>
                public long TotalTDSonOthThanSals { get; set; }

            }
            /// <summary>
            /// TDS rows that also carry buyer or tenant identity, in the same list-plus-total
            /// layout as the other TDS schedules.
            /// </summary>
            public class ScheduleTDS3Json
            {
                /// <summary>Property _TDS3onOthThanSalDtls</summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                /// <summary>
                /// The row layout is close to TDSOthThanSalaryDtlsJson, with several differences:
                /// both Aadhaar fields are strings, a buyer or tenant PAN and Aadhaar are added,
                /// there is no TAN member, and BroughtFwdTDSAmt has an extra non-zero rule.
                /// PANOfBuyerTenant has no rule and is left to the serializer's null handling.
                /// </summary>
                public class TDS3onOthThanSalDtlsJson
                {
                    /// <summary>Property _TDSCreditName</summary>
                    public string TDSCreditName { get; set; }
                    /// <summary>Property _PANofOtherPerson</summary>
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// The other person's PAN uses the same null-or-empty rule as in the TDS2 row.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson() { if (String.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                    /// <summary>Property _AadhaarOfOtherPerson</summary>
                    public string AadhaarOfOtherPerson { get; set; }
                    /// <summary>
                    /// The Aadhaar is stored as text here, so it is written as a JSON string and
                    /// omitted when null or empty.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson() { if (String.IsNullOrEmpty(AadhaarOfOtherPerson)) return false; else return true; }
                    /// <summary>Property _PANOfBuyerTenant</summary>
                    public string PANOfBuyerTenant { get; set; }
                    /// <summary>Property _AadhaarOfBuyerTenant</summary>
                    public string AadhaarOfBuyerTenant { get; set; }
                    /// <summary>
                    /// The buyer or tenant Aadhaar is dropped when null or empty, independently of
                    /// the PAN above, which no rule ever drops.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfBuyerTenant() { if (String.IsNullOrEmpty(AadhaarOfBuyerTenant)) return false; else return true; }
                    /// <summary>Property _DeductedYr</summary>
                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// A zero year is omitted, matching the TDS2 row.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                    /// <summary>Property _BroughtFwdTDSAmt</summary>
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Unlike the TDS2 row, a zero brought-forward amount is omitted here; negative
                    /// values are still written.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt() { if (BroughtFwdTDSAmt != 0) return true; else return false; }
                    /// <summary>Property _TaxDeductCreditDtls</summary>
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    /// <summary>Property _GrossAmount</summary>
                    public long GrossAmount { get; set; }
                    /// <summary>
                    /// A zero gross amount is omitted, and reading it back yields 0.
                    /// </summary>
                    public bool ShouldSerializeGrossAmount() { if (GrossAmount != 0) return true; else return false; }
                    /// <summary>Property _HeadOfIncome</summary>
                    public string HeadOfIncome { get; set; }
                    /// <summary>
                    /// A null or empty HeadOfIncome is omitted; AmtCarriedFwd below has no rule and
                    /// is written even at zero.
                    /// </summary>
                    public bool ShouldSerializeHeadOfIncome() { if (String.IsNullOrEmpty(HeadOfIncome)) return false; else return true; }
                    /// <summary>Property _AmtCarriedFwd</summary>
                    public long AmtCarriedFwd { get; set; }

                }

                /// <summary>Property _TotalTDS3OnOthThanSal</summary>
                public long TotalTDS3OnOthThanSal { get; set; }

            }
            /// <summary>
            /// TCS rows and a stored total. A null list is omitted and an empty list is written as
            /// [].
            /// </summary>
            public class ScheduleTCSJson
            {
                /// <summary>Property _TCS</summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSJson> TCS { get; set; }
                /// <summary>
                /// One TCS row with the owner, an optional PAN, an optional collector TAN, the
                /// year, a brought-forward amount, current-year and claimed-this-year breakdowns,
                /// and the carried-forward amount. Members are made optional by two different
                /// mechanisms here: ShouldSerialize methods and a NullValueHandling attribute.
                /// </summary>
                public class TCSJson
                {
                    /// <summary>Property _TCSCreditOwner</summary>
                    public string TCSCreditOwner { get; set; }
                    /// <summary>Property _PANOfSpouseOrOthrPrsn</summary>
                    public string PANOfSpouseOrOthrPrsn { get; set; }
                    /// <summary>
                    /// The PAN is written only when non-empty. The negated test gives the same
                    /// result as the IsNullOrEmpty-returns-false form used elsewhere in this file.
                    /// </summary>
                    public bool ShouldSerializePANOfSpouseOrOthrPrsn() { if (!String.IsNullOrEmpty(PANOfSpouseOrOthrPrsn)) return true; else return false; }
                    /// <summary>Property _EmployerOrDeductorOrCollectTAN</summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string EmployerOrDeductorOrCollectTAN { get; set; }
                    /// <summary>Property _DeductedYr</summary>
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// DeductedYr is an int tested with &gt; 0, so both 0 and negative years are
                    /// omitted, which is stricter than the != 0 checks on DeductedYr in the TDS
                    /// rows. EmployerOrDeductorOrCollectTAN just above relies on
                    /// NullValueHandling.Ignore instead of a method, so a null is dropped but an
                    /// empty string is still written as "".
                    /// </summary>
                    public bool ShouldSerializeDeductedYr() { if (DeductedYr > 0) return true; else return false; }
                    /// <summary>Property _BroughtFwdTDSAmt</summary>
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>Property _TCSCurrFYDtls</summary>
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                    /// <summary>
                    /// Amounts collected in the current year, split between own hands and the
                    /// spouse or other person; both are written even when zero.
                    /// </summary>
                    public class TCSCurrFYDtlsJson
                    {
                        /// <summary>Property _TCSAmtCollOwnHand</summary>
                        public long TCSAmtCollOwnHand { get; set; }
                        /// <summary>Property _TCSAmtCollSpouseOrOthrHand</summary>
                        public long TCSAmtCollSpouseOrOthrHand { get; set; }

                    }
                    /// <summary>Property _TCSClaimedThisYearDtls</summary>
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    /// <summary>
                    /// The amount claimed this year in own hands, plus a nested object for amounts
                    /// in other hands that carries its own PAN.
                    /// </summary>
                    public class TCSClaimedThisYearDtlsJson
                    {
                        /// <summary>Property _TCSAmtCollOwnHand</summary>
                        public long TCSAmtCollOwnHand { get; set; }
                        /// <summary>Property _TCSAmtCollOthrHands</summary>
                        public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }
                        /// <summary>
                        /// Amount and PAN for the other person. This PAN is independent of the
                        /// row-level PANOfSpouseOrOthrPrsn, and each one is dropped under its own
                        /// rule.
                        /// </summary>
                        public class TCSAmtCollOthrHandsJson
                        {
                            /// <summary>Property _TCSAmtCollSpouseOrOthrHand</summary>
                            public long TCSAmtCollSpouseOrOthrHand { get; set; }
                            /// <summary>Property _PANOfSpouseOrOthrPrsn</summary>
                            public string PANOfSpouseOrOthrPrsn { get; set; }
                            /// <summary>
                            /// Uses the same non-empty test as the row-level PAN.
                            /// </summary>
                            public bool ShouldSerializePANOfSpouseOrOthrPrsn() { if (!String.IsNullOrEmpty(PANOfSpouseOrOthrPrsn)) return true; else return false; }
                        }
                    }
                    /// <summary>Property _AmtCarriedFwd</summary>
                    public long AmtCarriedFwd { get; set; }

                }

                /// <summary>Property _TotalSchTCS</summary>
                public long TotalSchTCS { get; set; }

            }
            /// <summary>
            /// The verification block: declaration identity, capacity, date and place. Date is a
            /// string, so no date format is imposed here, and none of the members has a
            /// serialization rule.
            /// </summary>
            public class VerificationJSon
            {
                /// <summary>Property _Declaration</summary>
                public DeclarationJSon Declaration { get; set; }
                /// <summary>
                /// Name, father's name and PAN of the person verifying, all plain strings written
                /// as given.
                /// </summary>
                public class DeclarationJSon
                {
                    /// <summary>Property _AssesseeVerName</summary>
                    public string AssesseeVerName { get; set; }
                    /// <summary>Property _FatherName</summary>
                    public string FatherName { get; set; }
                    /// <summary>Property _AssesseeVerPAN</summary>
                    public string AssesseeVerPAN { get; set; }

                }
                /// <summary>Property _Capacity</summary>
                public string Capacity { get; set; }
                /// <summary>Property _Date</summary>
                public string Date { get; set; }
                /// <summary>Property _Place</summary>
                public string Place { get; set; }

            }
            public partial class ScheduleESOPJson
            {
                /// <summary>Property _ScheduleESOP2122_Type</summary>
                public ScheduleESOP2122_TypeJson ScheduleESOP2122_Type { get; set; }
                public partial class ScheduleESOP2122_TypeJson
                {
                    /// <summary>Property _AssessmentYear</summary>
                    public string AssessmentYear { get; set; }
                    /// <summary>Property _TaxDeferredBFEarlierAY</summary>
                    public long TaxDeferredBFEarlierAY { get; set; }
                    /// <summary>Property _ScheduleESOPEventDtls</summary>
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    /// <summary>Property _TotalTaxAttributedAmt21</summary>
                    public long TotalTaxAttributedAmt21 { get; set; }
                    /// <summary>Property _TaxPayableCurrentAY</summary>
                    public long TaxPayableCurrentAY { get; set; }
                    /// <summary>Property _BalanceTaxCF</summary>
                    public long BalanceTaxCF { get; set; }

                }

                /// <summary>Property _ScheduleESOP2223_Type</summary>
                public ScheduleESOP2223_TypeJson ScheduleESOP2223_Type { get; set; }

                /// <summary>Property _ScheduleESOP2324_Type</summary>
                public ScheduleESOP2324_TypeJson ScheduleESOP2324_Type { get; set; }

                /// <summary>Property _TotalTaxAttributedAmt</summary>
                public long TotalTaxAttributedAmt { get; set; }

            }
        }

    }
}

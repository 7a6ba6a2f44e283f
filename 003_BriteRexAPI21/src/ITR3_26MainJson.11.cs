/*
 * Defines nested data classes that Newtonsoft.Json reads and writes for one large document. The
 * sections cover foreign accounts, assets and income, spouse income apportionment, assets and
 * liabilities, GST turnover, the total-income computation, and tax liability, taxes paid and
 * refund. The classes hold no logic beyond shaping output: each is a property bag, and its child
 * objects and lists nest in the same layout as the JSON. Two mechanisms decide what is written: a
 * property-level NullValueHandling.Ignore drops a null object or list, and a public
 * ShouldSerializeX method, which Json.NET calls by name before writing property X, drops empty
 * strings or zero longs. Neither applies when reading, so a JSON key that is absent leaves the
 * property at its default null or 0.
 */
using System.Xml.Serialization;
using System.Collections.Generic;
using Newtonsoft;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;



namespace BriteRex.API21
{
    public partial class ITR3_26MainJson
    {

        public partial class ITRJSon
        {

            public partial class ScheduleFAJson
            {
                /// <summary>
                /// A null list is left out of the JSON entirely instead of being written as null.
                /// An empty list is not null and is still written as [], so callers that want the
                /// key gone must leave the list null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }

                /// <summary>
                /// Same null rule as the list above; each element is one immovable property row.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }

                /// <summary>
                /// One foreign bank account row. The three amount fields are whole-number longs, so
                /// any fractional amount must be rounded before it is assigned.
                /// </summary>
                public class DetailsForiegnBankJson
                {
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public string Bankname { get; set; }

                    public string AddressOfBank { get; set; }

                    /// <summary>
                    /// Json.NET calls this before writing ZipCode and skips the property when it
                    /// returns false. Both null and "" are skipped, so a blank zip never appears as
                    /// an empty string. The method is matched to the property only by its name, so
                    /// renaming ZipCode without renaming this method silently turns the filter off.
                    /// </summary>
                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                    public string ZipCode { get; set; }

                    public string ForeignAccountNumber { get; set; }

                    public string OwnerStatus { get; set; }

                    /// <summary>
                    /// Kept as plain text. Nothing here checks the format or the date, so whatever
                    /// string is assigned is written unchanged.
                    /// </summary>
                    public string AccOpenDate { get; set; }

                    /// <summary>
                    /// A non-nullable long with no ShouldSerialize method, so it is always written,
                    /// as 0 when never set.
                    /// </summary>
                    public long PeakBalanceDuringYear { get; set; }

                    public long ClosingBalance { get; set; }

                    public long IntrstAccured { get; set; }
                }

                /// <summary>
                /// One foreign custodial account row. It follows the same pattern as the bank row:
                /// ZipCode is optional and every amount is always written.
                /// </summary>
                public class DtlsForeignCustodialAccJson
                {
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public string FinancialInstName { get; set; }

                    public string FinancialInstAddress { get; set; }

                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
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
                /// One foreign equity or debt interest row. Its five long amounts are independent
                /// fields, and no property here derives one from another.
                /// </summary>
                public class DtlsForeignEquityDebtInterestJson
                {
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public string NameOfEntity { get; set; }

                    public string AddressOfEntity { get; set; }

                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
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
                /// One foreign cash-value insurance contract row. Only ZipCode can be left out of
                /// the output.
                /// </summary>
                public class DtlsForeignCashValueInsuranceJson
                {
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public string FinancialInstName { get; set; }

                    public string FinancialInstAddress { get; set; }

                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                    public string ZipCode { get; set; }

                    public string ContractDate { get; set; }

                    public long CashValOrSurrenderVal { get; set; }

                    public long TotGrossAmtPaidCredited { get; set; }
                }

                /// <summary>
                /// One financial-interest row, listed through DetailsFinancialInterest above.
                /// ZipCode and NatureOfEntity are the only fields dropped when blank; every other
                /// string follows the serializer's own null handling.
                /// </summary>
                public class DetailsFinancialInterestJson
                {
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                    public string ZipCode { get; set; }

                    /// <summary>
                    /// Same blank check as ZipCode. Null and "" both cause NatureOfEntity to be
                    /// omitted.
                    /// </summary>
                    public bool ShouldSerializeNatureOfEntity() { if (string.IsNullOrEmpty(NatureOfEntity)) return false; else return true; }
                    public string NatureOfEntity { get; set; }

                    public string NameOfEntity { get; set; }

                    public string AddressOfEntity { get; set; }

                    public string NatureOfInt { get; set; }

                    public string DateHeld { get; set; }

                    public long TotalInvestment { get; set; }

                    public long IncFromInt { get; set; }

                    public string NatureOfInc { get; set; }

                    /// <summary>
                    /// IncTaxAmt is always written, even as 0. IncTaxSch and IncTaxSchNo have no
                    /// filter, so they are written even when the amount is 0.
                    /// </summary>
                    public long IncTaxAmt { get; set; }

                    public string IncTaxSch { get; set; }

                    public string IncTaxSchNo { get; set; }
                }

                /// <summary>
                /// One foreign immovable property row. ZipCode and AddressOfProperty can both be
                /// omitted when blank.
                /// </summary>
                public class DetailsImmovablePropertyJson
                {
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                    public string ZipCode { get; set; }

                    /// <summary>
                    /// Omits AddressOfProperty when it is null or "", the same way ZipCode is
                    /// handled.
                    /// </summary>
                    public bool ShouldSerializeAddressOfProperty() { if (string.IsNullOrEmpty(AddressOfProperty)) return false; else return true; }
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

                /// <summary>
                /// One row for any other foreign asset. The layout matches the immovable property
                /// row, except that NatureOfAsset takes the place of the address.
                /// </summary>
                public class DetailsOthAssetsJson
                {

                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                    public string ZipCode { get; set; }

                    public string NatureOfAsset { get; set; }

                    public string Ownership { get; set; }

                    public string DateOfAcq { get; set; }

                    public long TotalInvestment { get; set; }

                    public long IncDrvAsset { get; set; }

                    public string NatureOfInc { get; set; }

                    public long IncTaxAmt { get; set; }

                    public string IncTaxSch { get; set; }


                    public string IncTaxSchNo { get; set; }
                }

                /// <summary>
                /// One row for an account the filer can sign for. Unlike the rows above, its
                /// offered-income fields are dropped when empty, so the output changes shape
                /// depending on whether income was offered.
                /// </summary>
                public class DetailsOfAccntsHvngSigningAuthJson
                {
                    public string NameOfInstitution { get; set; }

                    public string AddressOfInstitution { get; set; }

                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                    public string ZipCode { get; set; }

                    public string NameMentionedInAccnt { get; set; }

                    public string InstitutionAccountNumber { get; set; }

                    public long PeakBalanceOrInvestment { get; set; }

                    /// <summary>
                    /// The flag string has no filter. It is written even when the offered-income
                    /// fields below are left out.
                    /// </summary>
                    public string IncAccuredTaxFlag { get; set; }

                    /// <summary>
                    /// Always written, even as 0, unlike IncOfferedAmt below.
                    /// </summary>
                    public long IncAccuredInAcc { get; set; }

                    /// <summary>
                    /// A long can't be null, so 0 stands for "not offered". For example, 0 is
                    /// omitted and 1500 is written as 1500. Because an unset value and a real zero
                    /// look the same, an offered amount of exactly 0 can never be emitted.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt() { if (IncOfferedAmt != 0) return true; else return false; }
                    public long IncOfferedAmt { get; set; }

                    /// <summary>
                    /// The schedule name and number below each drop out independently when blank.
                    /// Nothing here keeps them consistent with IncOfferedAmt.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch() { if (string.IsNullOrEmpty(IncOfferedSch)) return false; else return true; }
                    public string IncOfferedSch { get; set; }

                    public bool ShouldSerializeIncOfferedSchNo() { if (string.IsNullOrEmpty(IncOfferedSchNo)) return false; else return true; }
                    public string IncOfferedSchNo { get; set; }
                }

                /// <summary>
                /// One row for a foreign trust. The income derived from the trust and the three
                /// offered-income fields are written only when they are non-zero or non-blank.
                /// </summary>
                public class DetailsOfTrustOutIndiaTrusteeJson
                {
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                    public string ZipCode { get; set; }

                    public string NameOfTrust { get; set; }

                    public string AddressOfTrust { get; set; }

                    public string NameOfOtherTrustees { get; set; }

                    public string AddressOfOtherTrustees { get; set; }

                    public string NameOfSettlor { get; set; }

                    public string AddressOfSettlor { get; set; }

                    public string NameOfBeneficiaries { get; set; }

                    public string AddressOfBeneficiaries { get; set; }

                    public string DateHeld { get; set; }

                    public string IncDrvTaxFlag { get; set; }

                    /// <summary>
                    /// IncDrvFromTrust is omitted when it is 0, by the same zero-means-absent rule
                    /// as IncOfferedAmt.
                    /// </summary>
                    public bool ShouldSerializeIncDrvFromTrust() { if (IncDrvFromTrust != 0) return true; else return false; }
                    public long IncDrvFromTrust { get; set; }

                    public bool ShouldSerializeIncOfferedAmt() { if (IncOfferedAmt != 0) return true; else return false; }
                    public long IncOfferedAmt { get; set; }

                    public bool ShouldSerializeIncOfferedSch() { if (string.IsNullOrEmpty(IncOfferedSch)) return false; else return true; }
                    public string IncOfferedSch { get; set; }

                    public bool ShouldSerializeIncOfferedSchNo() { if (string.IsNullOrEmpty(IncOfferedSchNo)) return false; else return true; }
                    public string IncOfferedSchNo { get; set; }
                }

                /// <summary>
                /// One row for income from other sources outside the country. The optional-field
                /// rules are the same as in the trust row, with IncDerived as the zero-filtered
                /// amount.
                /// </summary>
                public class DetailsOfOthSourcesIncOutsideIndiaJson
                {
                    public string CountryName { get; set; }

                    public string CountryCodeExcludingIndia { get; set; }

                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                    public string ZipCode { get; set; }

                    public string NameOfPerson { get; set; }

                    public string AddressOfPerson { get; set; }

                    /// <summary>
                    /// IncDerived of 0 is left out, so a row with nothing derived writes no
                    /// IncDerived key at all.
                    /// </summary>
                    public bool ShouldSerializeIncDerived() { if (IncDerived != 0) return true; else return false; }
                    public long IncDerived { get; set; }

                    public string NatureOfInc { get; set; }

                    public string IncDrvTaxFlag { get; set; }

                    public bool ShouldSerializeIncOfferedAmt() { if (IncOfferedAmt != 0) return true; else return false; }
                    public long IncOfferedAmt { get; set; }

                    public bool ShouldSerializeIncOfferedSch() { if (string.IsNullOrEmpty(IncOfferedSch)) return false; else return true; }
                    public string IncOfferedSch { get; set; }

                    public bool ShouldSerializeIncOfferedSchNo() { if (string.IsNullOrEmpty(IncOfferedSchNo)) return false; else return true; }
                    public string IncOfferedSchNo { get; set; }
                }
            }
            /// <summary>
            /// Spouse income apportionment. It holds the spouse's identity strings plus one
            /// Sch5AIncType per income head and one for the total.
            /// </summary>
            public class Schedule5A2014Json
            {
                public string NameOfSpouse { get; set; }

                public string PANOfSpouse { get; set; }

                /// <summary>
                /// Omitted when null or "". NameOfSpouse and PANOfSpouse have no such filter.
                /// </summary>
                public bool ShouldSerializeAadhaarOfSpouse() { if (string.IsNullOrEmpty(AadhaarOfSpouse)) return false; else return true; }
                public string AadhaarOfSpouse { get; set; }

                /// <summary>
                /// Both flag strings below are dropped when blank, so a spouse record without them
                /// writes neither key.
                /// </summary>
                public bool ShouldSerializeBooksSpouse44ABFlg() { if (string.IsNullOrEmpty(BooksSpouse44ABFlg)) return false; else return true; }
                public string BooksSpouse44ABFlg { get; set; }

                public bool ShouldSerializeBooksSpouse92EFlg() { if (string.IsNullOrEmpty(BooksSpouse92EFlg)) return false; else return true; }
                public string BooksSpouse92EFlg { get; set; }

                /// <summary>
                /// These head properties carry no NullValueHandling attribute, so how a null head
                /// is written depends on the serializer's settings.
                /// </summary>
                public Sch5AIncType HPHeadIncome { get; set; }

                public Sch5AIncType BusHeadIncome { get; set; }

                public Sch5AIncType CapGainHeadIncome { get; set; }

                public Sch5AIncType OtherSourcesHeadIncome { get; set; }

                /// <summary>
                /// TotalHeadIncome is stored as given. This class does not sum the four heads
                /// above, so the caller must keep the total consistent with them.
                /// </summary>
                public Sch5AIncType TotalHeadIncome { get; set; }

                /// <summary>
                /// Pairs each amount received under a head with the share apportioned to the
                /// spouse, for both income and TDS. Nothing here checks that a share stays within
                /// its received amount.
                /// </summary>
                public class Sch5AIncType
                {
                    public long IncRecvdUndHead { get; set; }

                    public long AmtApprndOfSpouse { get; set; }

                    public long AmtTDSDeducted { get; set; }

                    public long TDSApprndOfSpouse { get; set; }
                }
            }

            /// <summary>
            /// Assets and liabilities. It combines an optional list of immovable items, a fixed
            /// block of movable asset categories, and an optional list of interests held in firms.
            /// </summary>
            public class ScheduleALJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }

                /// <summary>
                /// No attribute is on this property, so a null MovableAsset is not dropped by the
                /// property itself.
                /// </summary>
                public MovableAssetJson MovableAsset { get; set; }

                public string InterstAOPFlag { get; set; }

                /// <summary>
                /// A null list is omitted, by the same rule as ImmovableDetails.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<InterestHeldInaAssetJson> InterestHeldInaAsset { get; set; }

                /// <summary>
                /// Always written, even as 0.
                /// </summary>
                public long LiabilityInRelatAssets { get; set; }

                /// <summary>
                /// Eight movable asset categories, each a long that is always written, so an unset
                /// category shows up as 0 instead of disappearing.
                /// </summary>
                public class MovableAssetJson
                {
                    public long DepositsInBank { get; set; }

                    public long SharesAndSecurities { get; set; }

                    public long InsurancePolicies { get; set; }

                    public long LoansAndAdvancesGiven { get; set; }

                    public long CashInHand { get; set; }

                    public long JewelleryBullionEtc { get; set; }

                    public long ArchCollDrawPaintSulpArt { get; set; }

                    public long VehiclYachtsBoatsAircrafts { get; set; }
                }
                /// <summary>
                /// One immovable asset with its address and value. Amount is always written.
                /// </summary>
                public class ImmovableDetailsJson
                {
                    public string Description { get; set; }

                    /// <summary>
                    /// AddressALJson is shared by this row and InterestHeldInaAssetJson, so a
                    /// change to its optional-field rules affects both.
                    /// </summary>
                    public AddressALJson AddressAL { get; set; }

                    public long Amount { get; set; }
                }

                /// <summary>
                /// One firm the filer has invested in, identified by name, address and PanOfFirm,
                /// with the amount invested.
                /// </summary>
                public class InterestHeldInaAssetJson
                {
                    public string NameOfFirm { get; set; }

                    public AddressALJson AddressAL { get; set; }

                    public string PanOfFirm { get; set; }

                    public long AssesseInvestment { get; set; }
                }

                /// <summary>
                /// An address that can hold either a domestic PinCode or a foreign ZipCode. Both
                /// are optional, as are the residence name and the street.
                /// </summary>
                public class AddressALJson
                {
                    public string ResidenceNo { get; set; }

                    /// <summary>
                    /// Only ResidenceName and RoadOrStreet among the text lines are dropped when
                    /// blank. ResidenceNo, LocalityOrArea, CityOrTownOrDistrict, StateCode and
                    /// CountryCode are always written.
                    /// </summary>
                    public bool ShouldSerializeResidenceName() { if (string.IsNullOrEmpty(ResidenceName)) return false; else return true; }
                    public string ResidenceName { get; set; }

                    public bool ShouldSerializeRoadOrStreet() { if (string.IsNullOrEmpty(RoadOrStreet)) return false; else return true; }
                    public string RoadOrStreet { get; set; }

                    public string LocalityOrArea { get; set; }

                    public string CityOrTownOrDistrict { get; set; }

                    public string StateCode { get; set; }

                    public string CountryCode { get; set; }

                    /// <summary>
                    /// 0 means "no pin". An address with only ZipCode set therefore writes no
                    /// PinCode key, and one with only PinCode set writes no ZipCode key.
                    /// </summary>
                    public bool ShouldSerializePinCode() { if (PinCode != 0) return true; else return false; }
                    public long PinCode { get; set; }

                    public bool ShouldSerializeZipCode() { if (string.IsNullOrEmpty(ZipCode)) return false; else return true; }
                    public string ZipCode { get; set; }
                }
            }
            /// <summary>
            /// GST turnover, one entry per GSTIN. A null list is omitted.
            /// </summary>
            public class ScheduleGSTJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }

                /// <summary>
                /// One GSTIN with its turnover amount. Nothing here checks the GSTIN text or
                /// prevents the same GSTIN from appearing twice.
                /// </summary>
                public class TurnoverGrsRcptForGSTINJson
                {
                    public string GSTINNo { get; set; }

                    public long AmtTurnGrossRcptGSTIN { get; set; }
                }
            }

            /// <summary>
            /// The total-income computation. Each figure is a long that is stored as given; this
            /// class computes none of them and checks none against the others, so totals such as
            /// TotalTI and GrossTotalIncome must already be consistent when assigned.
            /// </summary>
            public class PartB_TIJson
            {
                public long Salaries { get; set; }

                public long IncomeFromHP { get; set; }

                /// <summary>
                /// Child objects here have no NullValueHandling attribute, so leaving one null
                /// relies on the serializer's settings rather than on this class.
                /// </summary>
                public ProfBusGainJson ProfBusGain { get; set; }

                public CapGainJson CapGain { get; set; }

                public IncFromOSJson IncFromOS { get; set; }

                public long TotalTI { get; set; }

                public long CurrentYearLoss { get; set; }

                public long BalanceAfterSetoffLosses { get; set; }

                public long BroughtFwdLossesSetoff { get; set; }

                public long GrossTotalIncome { get; set; }

                public long IncChargeTaxSplRate111A112 { get; set; }

                public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }

                public long DeductionsUnder10Aor10AA { get; set; }

                public long TotalIncome { get; set; }

                public long IncChargeableTaxSplRates { get; set; }

                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }

                public long AggregateIncome { get; set; }

                public long LossesOfCurrentYearCarriedFwd { get; set; }

                public long DeemedIncomeUs115JC { get; set; }

                /// <summary>
                /// Business and profession income split into categories, with TotProfBusGain stored
                /// alongside the parts rather than derived from them.
                /// </summary>
                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }

                    public long ProfGainSpecBus { get; set; }

                    public long ProfGainSpecifiedBus { get; set; }

                    public long ProfIncome115BBF { get; set; }

                    public long TotProfBusGain { get; set; }
                }

                /// <summary>
                /// Capital gains split into a short-term block and a long-term block, plus separate
                /// totals. Every total is a plain field that the caller fills.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }

                    public LongTermJson LongTerm { get; set; }

                    public long ShortTermLongTermTotal { get; set; }

                    public long CapGains30Per115BBH { get; set; }

                    public long TotalCapGains { get; set; }

                    /// <summary>
                    /// Short-term gains by rate category, with TotalShortTerm held separately.
                    /// </summary>
                    public class ShortTermJson
                    {
                        public long ShortTerm20Per { get; set; }

                        public long ShortTerm30Per { get; set; }

                        public long ShortTermAppRate { get; set; }

                        public long ShortTermSplRateDTAA { get; set; }

                        public long TotalShortTerm { get; set; }
                    }

                    public class LongTermJson
                    {
                        public long LongTerm12_5Per { get; set; }

                        public long LongTermSplRateDTAA { get; set; }

                        public long TotalLongTerm { get; set; }
                    }
                }

                /// <summary>
                /// Income from other sources. TotIncFromOS is stored and is not computed from the
                /// three fields above it.
                /// </summary>
                public class IncFromOSJson
                {
                    public long OtherSrcThanOwnRaceHorse { get; set; }

                    public long IncChargblSplRate { get; set; }

                    public long FromOwnRaceHorse { get; set; }

                    public long TotIncFromOS { get; set; }
                }

                /// <summary>
                /// Chapter VIA deductions in two parts plus their total, all always written.
                /// </summary>
                public class DeductionsUndSchVIADtlJson
                {
                    public long PartBchapterVIA { get; set; }

                    public long PartCchapterVIA { get; set; }

                    public long TotDeductUndSchVIA { get; set; }
                }
            }

            public partial class PartB_TTIJson
            {
                /// <summary>
                /// Tax computation, taxes paid and refund, along with a flag string that is always
                /// written.
                /// </summary>
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }

                public TaxPaidJson TaxPaid { get; set; }

                public RefundJSon Refund { get; set; }

                public string AssetOutIndiaFlag { get; set; }

                /// <summary>
                /// Tax liability in stages. Each stage's result is a separate field, and none of
                /// them is calculated here.
                /// </summary>
                public class ComputationOfTaxLiabilityJson
                {
                    public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }

                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }

                    /// <summary>
                    /// The long GrossTaxPayable is always written. The GrossTaxPay object below is
                    /// dropped when null, so both can appear together or only the long.
                    /// </summary>
                    public long GrossTaxPayable { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public GrossTaxPayJSon GrossTaxPay { get; set; }

                    public long CreditUS115JD { get; set; }

                    public long TaxPayAfterCreditUs115JD { get; set; }

                    /// <summary>
                    /// TaxRelief is omitted when null, so a computation without relief carries no
                    /// TaxRelief key.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxReliefJson TaxRelief { get; set; }

                    public long NetTaxLiability { get; set; }

                    public IntrstPayJson IntrstPay { get; set; }

                    public long AggregateTaxInterestLiability { get; set; }

                    /// <summary>
                    /// Tax on deemed total income, split into base tax, surcharge and cess, with
                    /// TotalTax stored alongside them.
                    /// </summary>
                    public class TaxPayableOnDeemedTIJson
                    {
                        public long TaxDeemedTISec115JC { get; set; }

                        public long SurchargeOnAboveCrore { get; set; }

                        public long EducationCess { get; set; }

                        public long TotalTax { get; set; }
                    }

                    /// <summary>
                    /// Tax on total income from the normal-rate and special-rate amounts down to
                    /// GrossTaxLiability. Surcharge is held both before and after a marginal
                    /// adjustment, in separate fields.
                    /// </summary>
                    public class TaxPayableOnTIJson
                    {
                        public long TaxAtNormalRatesOnAggrInc { get; set; }

                        public long TaxAtSpecialRates { get; set; }

                        public long RebateOnAgriInc { get; set; }

                        public long TaxPayableOnTotInc { get; set; }

                        public long Rebate87A { get; set; }

                        public long TaxPayableOnRebate { get; set; }

                        public long Surcharge25ofSI { get; set; }

                        public long Surcharge25ofSIBeforeMarginal { get; set; }

                        public long SurchargeOnAboveCroreBeforeMarginal { get; set; }

                        public long SurchargeOnAboveCrore { get; set; }

                        public long TotalSurcharge { get; set; }

                        public long EducationCess { get; set; }

                        public long GrossTaxLiability { get; set; }
                    }

                    /// <summary>
                    /// Relief under three sections plus their total. TotTaxRelief is not summed
                    /// here.
                    /// </summary>
                    public class TaxReliefJson
                    {
                        public long Section89 { get; set; }

                        public long Section90 { get; set; }

                        public long Section91 { get; set; }

                        public long TotTaxRelief { get; set; }
                    }

                    /// <summary>
                    /// Interest and fee amounts, each always written, with TotalIntrstPay stored as
                    /// given.
                    /// </summary>
                    public class IntrstPayJson
                    {
                        public long IntrstPayUs234A { get; set; }

                        public long IntrstPayUs234B { get; set; }

                        public long IntrstPayUs234C { get; set; }

                        public long LateFilingFee234F { get; set; }

                        public long FeeFurnish234I { get; set; }

                        public long TotalIntrstPay { get; set; }
                    }

                    /// <summary>
                    /// Three tax amounts written only as part of GrossTaxPay, which is itself
                    /// optional.
                    /// </summary>
                    public class GrossTaxPayJSon
                    {
                        public long TaxInc17 { get; set; }

                        public long TaxDeferred17 { get; set; }

                        public long TaxDeferredPayableCY { get; set; }
                    }
                }

                /// <summary>
                /// Taxes already paid, and the balance still payable, both filled in by the caller.
                /// </summary>
                public class TaxPaidJson
                {
                    public TaxesPaidJson TaxesPaid { get; set; }

                    /// <summary>
                    /// Always written. Nothing here derives it from TotalTaxesPaid or from the
                    /// liability fields.
                    /// </summary>
                    public long BalTaxPayable { get; set; }

                    /// <summary>
                    /// Taxes paid by type, with TotalTaxesPaid stored alongside the four parts.
                    /// </summary>
                    public class TaxesPaidJson
                    {
                        public long AdvanceTax { get; set; }

                        public long TDS { get; set; }

                        public long TCS { get; set; }

                        public long SelfAssessmentTax { get; set; }

                        public long TotalTaxesPaid { get; set; }
                    }
                }

                public partial class RefundJSon
                {
                    /// <summary>
                    /// Always written, even as 0.
                    /// </summary>
                    public long RefundDue { get; set; }

                    /// <summary>
                    /// Omitted when null, so a refund block without bank details writes only
                    /// RefundDue.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BankAccountDtlsJson BankAccountDtls { get; set; }
                }
            }
        }
    }
}

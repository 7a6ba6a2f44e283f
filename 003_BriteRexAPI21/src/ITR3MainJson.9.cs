/*
 * Declares the data classes, nested inside ITR3MainJson.ITRJSon, that Json.NET converts to and
 * from JSON for several parts of the return: foreign assets and income, income of a spouse, assets
 * and liabilities, GST turnover, total income, tax computation and payments, refunds, TDS and TCS.
 * The classes only hold values. No member computes, totals or checks anything, so every Total
 * field carries whatever the caller sets. Output is trimmed in two ways. Json.NET calls each
 * ShouldSerializeX method by naming convention before writing property X, and these methods drop
 * zero numbers and null or empty strings. JsonProperty attributes with NullValueHandling.Ignore
 * drop null lists and objects.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;


namespace BriteRex.API21
{
    public partial class ITR3MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleFAJson
            {
                /// <summary>
                /// Immovable property situated outside India
                /// </summary>
                public partial class DetailsImmovablePropertyJson
                {
                    /// <summary>
                    /// Json.NET calls this before writing AddressOfProperty and skips the property
                    /// when it returns false, so a null or empty address leaves no key at all
                    /// rather than "" or null. Deserialization does not call it, and an absent key
                    /// simply leaves the property null.
                    /// </summary>
                    public bool ShouldSerializeAddressOfProperty()
                    {
                        if (string.IsNullOrEmpty(AddressOfProperty)) { return false; }
                        else
                            return true;
                    }
                    public string Ownership { get; set; }
                    /// <summary>
                    /// The acquisition date is a plain string. Nothing here parses or validates it,
                    /// so its format is up to the caller and it is written unchanged.
                    /// </summary>
                    public string DateOfAcq { get; set; }
                    /// <summary>
                    /// The Int64 amounts in this class have no ShouldSerialize method, so under
                    /// default serializer settings they are written even when zero, unlike the
                    /// filtered amounts in the neighbouring classes.
                    /// </summary>
                    public Int64 TotalInvestment { get; set; }
                    public Int64 IncDrvProperty { get; set; }
                    public string NatureOfInc { get; set; }
                    public Int64 IncTaxAmt { get; set; }
                    /// <summary>
                    /// IncTaxSch and IncTaxSchNo have no filter here, so a null value is written as
                    /// null under default settings instead of being dropped as in the later
                    /// classes.
                    /// </summary>
                    public string IncTaxSch { get; set; }
                    public string IncTaxSchNo { get; set; }
                }

                /// <summary>
                /// Other Assets outside India
                /// </summary>
                public class DetailsOthAssetsJson
                {
                    /// <summary>
                    /// No member of this class has a ShouldSerialize method or attribute, so under
                    /// default settings each one is written: null strings as null and unset amounts
                    /// as 0.
                    /// </summary>
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string ZipCode { get; set; }
                    public string NatureOfAsset { get; set; }
                    public string Ownership { get; set; }
                    /// <summary>
                    /// Stored as text with no parsing, so the date reaches the JSON exactly as set.
                    /// </summary>
                    public string DateOfAcq { get; set; }
                    public Int64 TotalInvestment { get; set; }
                    public Int64 IncDrvAsset { get; set; }
                    public string NatureOfInc { get; set; }
                    public Int64 IncTaxAmt { get; set; }
                    public string IncTaxSch { get; set; }
                    public string IncTaxSchNo { get; set; }
                }

                /// <summary>
                /// Details of accounts holding signing authority
                /// </summary>
                public class DetailsOfAccntsHvngSigningAuthJson
                {
                    /// <summary>
                    /// The members up to IncAccuredInAcc are written unconditionally under default
                    /// settings; only the three IncOffered members below are filtered.
                    /// </summary>
                    public string NameOfInstitution { get; set; }
                    public string AddressOfInstitution { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string ZipCode { get; set; }

                    /// <summary>
                    /// Name mentioned in the account
                    /// </summary>
                    public string NameMentionedInAccnt { get; set; }
                    public string InstitutionAccountNumber { get; set; }
                    public Int64 PeakBalanceOrInvestment { get; set; }
                    /// <summary>
                    /// The flag is free text and nothing here ties its value to whether the
                    /// IncOffered fields are filled, so keeping them consistent falls to the code
                    /// that fills this object.
                    /// </summary>
                    public string IncAccuredTaxFlag { get; set; }
                    public Int64 IncAccuredInAcc { get; set; }

                    public Int64 IncOfferedAmt { get; set; }
                    /// <summary>
                    /// Zero is treated as absent. With IncOfferedAmt = 0 the key is omitted; with
                    /// 1500 the output holds "IncOfferedAmt": 1500. A genuine zero can therefore
                    /// never be written for this field.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0) { return true; }
                        else
                            return false;
                    }
                    public string IncOfferedSch { get; set; }
                    /// <summary>
                    /// Both null and "" suppress the key, but a string of spaces counts as
                    /// non-empty and is written.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch)) { return false; }
                        else
                            return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// This is the same test as for IncOfferedSch, applied separately, so the
                    /// schedule number can appear without the schedule name or the other way round.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo)) { return false; }
                        else
                            return true;
                    }
                }

                /// <summary>
                /// Details of Trust applicable when Assessee is Trustee of a trust outside India 
                /// </summary>
                public class DetailsOfTrustOutIndiaTrusteeJson
                {
                    /// <summary>
                    /// The identifying fields up to IncDrvTaxFlag have no filter and are written
                    /// under default settings even when null.
                    /// </summary>
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string ZipCode { get; set; }
                    public string NameOfTrust { get; set; }
                    public string AddressOfTrust { get; set; }
                    public string NameOfOtherTrustees { get; set; }
                    public string AddressOfOtherTrustees { get; set; }
                    public string NameOfSettlor { get; set; }
                    public string AddressOfSettlor { get; set; }
                    public string NameOfBeneficiaries { get; set; }
                    public string AddressOfBeneficiaries { get; set; }
                    /// <summary>
                    /// The date is held as a string and written unchanged, with no parsing.
                    /// </summary>
                    public string DateHeld { get; set; }
                    public string IncDrvTaxFlag { get; set; }
                    public Int64 IncDrvFromTrust { get; set; }
                    /// <summary>
                    /// Omits IncDrvFromTrust when it is 0. A negative value is non-zero and is
                    /// still written.
                    /// </summary>
                    public bool ShouldSerializeIncDrvFromTrust()
                    {
                        if (IncDrvFromTrust != 0) { return true; }
                        else
                            return false;
                    }
                    public Int64 IncOfferedAmt { get; set; }
                    /// <summary>
                    /// The amount is dropped on 0 regardless of what IncDrvTaxFlag holds, so the
                    /// flag can appear without any amount.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0) { return true; }
                        else
                            return false;
                    }
                    public string IncOfferedSch { get; set; }
                    /// <summary>
                    /// A null or empty schedule name removes the key.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch)) { return false; }
                        else
                            return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// This is checked separately from IncOfferedSch, so either key can be present
                    /// without the other.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo)) { return false; }
                        else
                            return true;
                    }
                }

                /// <summary>
                /// Details of other sources of Income from outside India
                /// </summary>
                public class DetailsOfOthSourcesIncOutsideIndiaJson
                {
                    /// <summary>
                    /// The layout matches the trust entry: plain identifying fields first, then
                    /// income fields that drop out when zero or empty.
                    /// </summary>
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string ZipCode { get; set; }
                    public string NameOfPerson { get; set; }
                    public string AddressOfPerson { get; set; }
                    public Int64 IncDerived { get; set; }
                    /// <summary>
                    /// With IncDerived = 0 there is no IncDerived key, while NatureOfInc below is
                    /// still written, even if null.
                    /// </summary>
                    public bool ShouldSerializeIncDerived()
                    {
                        if (IncDerived != 0) { return true; }
                        else
                            return false;
                    }
                    public string NatureOfInc { get; set; }
                    /// <summary>
                    /// This flag is always written under default settings, even when every income
                    /// amount below is zero and omitted.
                    /// </summary>
                    public string IncDrvTaxFlag { get; set; }
                    public Int64 IncOfferedAmt { get; set; }
                    /// <summary>
                    /// Zero suppresses the key, as in the other classes that have IncOfferedAmt.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0) { return true; }
                        else
                            return false;
                    }
                    public string IncOfferedSch { get; set; }
                    /// <summary>
                    /// The key is dropped when the value is null or empty.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch)) { return false; }
                        else
                            return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// The key is dropped when the value is null or empty, independently of
                    /// IncOfferedSch.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo)) { return false; }
                        else
                            return true;
                    }
                }
            }

            /// <summary>
            /// Details of income of spouse or minor child of Assessee or any other person
            /// </summary>
            public class Schedule5A2014Json
            {
                /// <summary>
                /// Name and PAN are always emitted under default settings. The Aadhaar value and
                /// the two book flags below are optional and dropped when null or empty.
                /// </summary>
                public string NameOfSpouse { get; set; }
                public string PANOfSpouse { get; set; }
                public string AadhaarOfSpouse { get; set; }
                /// <summary>
                /// Aadhaar is a string in this class, so absence means null or empty rather than
                /// zero.
                /// </summary>
                public bool ShouldSerializeAadhaarOfSpouse()
                {
                    if (string.IsNullOrEmpty(AadhaarOfSpouse)) { return false; }
                    else
                        return true;
                }
                public string BooksSpouse44ABFlg { get; set; }
                /// <summary>
                /// An empty flag removes the key, so an unset flag never appears as "".
                /// </summary>
                public bool ShouldSerializeBooksSpouse44ABFlg()
                {
                    if (string.IsNullOrEmpty(BooksSpouse44ABFlg)) { return false; }
                    else
                        return true;
                }
                public string BooksSpouse92EFlg { get; set; }
                /// <summary>
                /// This uses the same emptiness test as BooksSpouse44ABFlg and is evaluated on its
                /// own.
                /// </summary>
                public bool ShouldSerializeBooksSpouse92EFlg()
                {
                    if (string.IsNullOrEmpty(BooksSpouse92EFlg)) { return false; }
                    else
                        return true;
                }

                /// <summary>
                /// "HP" - Income under head House Property
                /// </summary>
                public Sch5AIncType HPHeadIncome { get; set; }

                /// <summary>
                /// "PGBP" - Bussiness Income
                /// </summary>
                public Sch5AIncType BusHeadIncome { get; set; }

                /// <summary>
                /// "CG" - Income where Assessee avail of capital gain
                /// </summary>
                public Sch5AIncType CapGainHeadIncome { get; set; }

                /// <summary>
                /// "OthSrc" - Income from other sources
                /// </summary>
                public Sch5AIncType OtherSourcesHeadIncome { get; set; }

                /// <summary>
                /// Srl No. 5 of Section 5A of Income payable
                ///</summary>
                public Sch5AIncType TotalHeadIncome { get; set; }

                /// <summary>
                /// One row shape shared by all five heads above, so each head serializes as an
                /// object with the same four amounts. A head left null is written as null under
                /// default settings, because none of the heads carries NullValueHandling.Ignore.
                /// </summary>
                public class Sch5AIncType
                {
                    /// <summary>
                    /// All four amounts are written even when zero. TotalHeadIncome is not derived
                    /// from the other heads here; its values are whatever the caller assigns.
                    /// </summary>
                    public Int64 IncRecvdUndHead { get; set; }
                    public Int64 AmtApprndOfSpouse { get; set; }
                    public Int64 AmtTDSDeducted { get; set; }
                    public Int64 TDSApprndOfSpouse { get; set; }
                }
            }

            /// <summary>
            /// Only the two lists here ignore nulls. MovableAsset, InterstAOPFlag and
            /// LiabilityInRelatAssets are written under default settings even when unset.
            /// </summary>
            public class ScheduleALJson
            {
                /// <summary>
                /// NullValueHandling.Ignore removes the key only when the list is null. An empty
                /// list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
                public MovableAssetJson MovableAsset { get; set; }
                /// <summary>
                /// Free text; nothing here links its value to whether InterestHeldInaAsset holds
                /// entries.
                /// </summary>
                public string InterstAOPFlag { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<InterestHeldInaAssetJson> InterestHeldInaAsset { get; set; }
                public Int64 LiabilityInRelatAssets { get; set; }

                /// <summary>
                /// Eight amounts, each written even when 0. There is no total field, so any sum is
                /// left to the consumer.
                /// </summary>
                public class MovableAssetJson
                {
                    public Int64 DepositsInBank { get; set; }
                    public Int64 SharesAndSecurities { get; set; }
                    public Int64 InsurancePolicies { get; set; }
                    public Int64 LoansAndAdvancesGiven { get; set; }
                    public Int64 CashInHand { get; set; }
                    public Int64 JewelleryBullionEtc { get; set; }
                    public Int64 ArchCollDrawPaintSulpArt { get; set; }
                    public Int64 VehiclYachtsBoatsAircrafts { get; set; }
                }

                public class ImmovableDetailsJson
                {
                    public string Description { get; set; }
                    /// <summary>
                    /// AddressALJson is shared by immovable-property and firm entries, so a change
                    /// to its ShouldSerialize rules affects both lists.
                    /// </summary>
                    public AddressALJson AddressAL { get; set; }
                    public Int64 Amount { get; set; }
                }
                public class InterestHeldInaAssetJson
                {
                    public string NameOfFirm { get; set; }
                    public AddressALJson AddressAL { get; set; }
                    public string PanOfFirm { get; set; }
                    public Int64 AssesseInvestment { get; set; }
                }
                /// <summary>
                /// ResidenceNo, LocalityOrArea, CityOrTownOrDistrict, StateCode and CountryCode are
                /// always written under default settings. ResidenceName, RoadOrStreet, PinCode and
                /// ZipCode are written only when non-empty or non-zero.
                /// </summary>
                public class AddressALJson
                {
                    public string ResidenceNo { get; set; }
                    public string ResidenceName { get; set; }
                    /// <summary>
                    /// An address without a residence name drops the key rather than sending "".
                    /// </summary>
                    public bool ShouldSerializeResidenceName()
                    {
                        if (string.IsNullOrEmpty(ResidenceName)) { return false; }
                        else
                            return true;
                    }
                    public string RoadOrStreet { get; set; }
                    /// <summary>
                    /// A null or empty street name drops the key.
                    /// </summary>
                    public bool ShouldSerializeRoadOrStreet()
                    {
                        if (string.IsNullOrEmpty(RoadOrStreet)) { return false; }
                        else
                            return true;
                    }
                    public string LocalityOrArea { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public Int64 PinCode { get; set; }
                    /// <summary>
                    /// An address can carry PinCode, ZipCode, both or neither. With PinCode 0 and
                    /// ZipCode "" neither key appears, and nothing here forces exactly one of them.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode != 0) { return true; }
                        else
                            return false;
                    }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// This is the string-side counterpart of ShouldSerializePinCode and is
                    /// evaluated independently of it.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) { return false; }
                        else
                            return true;
                    }
                }
            }
            public class ScheduleGSTJson
            {
                /// <summary>
                /// This list has no NullValueHandling attribute, so a null list is written as null
                /// under default settings, unlike the attributed lists in other schedules.
                /// </summary>
                public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                public class TurnoverGrsRcptForGSTINJson
                {
                    public string GSTINNo { get; set; }
                    /// <summary>
                    /// Written even when 0, because there is no filter on this field.
                    /// </summary>
                    public Int64 AmtTurnGrossRcptGSTIN { get; set; }
                }
            }

            /// <summary>
            /// None of these members is filtered, so nested objects left null are written as null
            /// under default settings. The totals below are stored as given and never recomputed
            /// from their parts.
            /// </summary>
            public class PartB_TIJson
            {
                public Int64 Salaries { get; set; }
                public Int64 IncomeFromHP { get; set; }
                public ProfBusGainJson ProfBusGain { get; set; }
                public CapGainJson CapGain { get; set; }

                public IncFromOSJson IncFromOS { get; set; }
                /// <summary>
                /// TotalTI is not derived from Salaries, IncomeFromHP and the nested totals; the
                /// caller must keep it consistent.
                /// </summary>
                public Int64 TotalTI { get; set; }
                public Int64 CurrentYearLoss { get; set; }
                public Int64 BalanceAfterSetoffLosses { get; set; }
                public Int64 BroughtFwdLossesSetoff { get; set; }
                /// <summary>
                /// GrossTotalIncome is stored independently of BalanceAfterSetoffLosses and
                /// BroughtFwdLossesSetoff; no relation between them is enforced.
                /// </summary>
                public Int64 GrossTotalIncome { get; set; }

                public Int64 IncChargeTaxSplRate111A112 { get; set; }
                public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }
                public Int64 DeductionsUnder10Aor10AA { get; set; }
                /// <summary>
                /// TotalIncome is written as set, with no check against the deductions above.
                /// </summary>
                public Int64 TotalIncome { get; set; }
                public Int64 IncChargeableTaxSplRates { get; set; }
                public Int64 NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public Int64 AggregateIncome { get; set; }
                public Int64 LossesOfCurrentYearCarriedFwd { get; set; }
                public Int64 DeemedIncomeUs115JC { get; set; }

                public class ProfBusGainJson
                {
                    public Int64 ProfGainNoSpecBus { get; set; }
                    public Int64 ProfGainSpecBus { get; set; }
                    public Int64 ProfGainSpecifiedBus { get; set; }
                    public Int64 ProfIncome115BBF { get; set; }
                    /// <summary>
                    /// TotProfBusGain is a stored value, not a sum of the four fields above it.
                    /// </summary>
                    public Int64 TotProfBusGain { get; set; }
                }

                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    /// <summary>
                    /// TotalCapGains is independent of the TotalShortTerm and TotalLongTerm values
                    /// in the nested objects.
                    /// </summary>
                    public Int64 TotalCapGains { get; set; }
                    public class ShortTermJson
                    {
                        public Int64 ShortTerm15Per { get; set; }
                        public Int64 ShortTerm30Per { get; set; }
                        public Int64 ShortTermAppRate { get; set; }
                        public Int64 ShortTermSplRateDTAA { get; set; }
                        /// <summary>
                        /// TotalShortTerm is stored, not computed from the rate-wise amounts above
                        /// it.
                        /// </summary>
                        public Int64 TotalShortTerm { get; set; }
                    }
                    public class LongTermJson
                    {
                        public Int64 LongTerm10Per { get; set; }
                        public Int64 LongTerm20Per { get; set; }
                        public Int64 LongTermSplRateDTAA { get; set; }
                        /// <summary>
                        /// TotalLongTerm is stored, not computed from the rate-wise amounts above
                        /// it.
                        /// </summary>
                        public Int64 TotalLongTerm { get; set; }
                    }
                }

                public class IncFromOSJson
                {
                    public Int64 OtherSrcThanOwnRaceHorse { get; set; }
                    public Int64 IncChargblSplRate { get; set; }
                    public Int64 FromOwnRaceHorse { get; set; }
                    /// <summary>
                    /// TotIncFromOS is written as given, with no sum taken here.
                    /// </summary>
                    public Int64 TotIncFromOS { get; set; }
                } // IncFromOS

                public class DeductionsUndSchVIADtlJson
                {
                    public Int64 PartBchapterVIA { get; set; }
                    public Int64 PartCchapterVIA { get; set; }
                    /// <summary>
                    /// TotDeductUndSchVIA is stored separately from the two part amounts above it.
                    /// </summary>
                    public Int64 TotDeductUndSchVIA { get; set; }
                }
            }

            public class PartB_TTIJson
            {
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                public TaxPaidJson TaxPaid { get; set; }
                public RefundJSon Refund { get; set; }
                /// <summary>
                /// A plain string written even when null under default settings.
                /// </summary>
                public string AssetOutIndiaFlag { get; set; }

                public class ComputationOfTaxLiabilityJson
                {
                    /// <summary>
                    /// This object is written as null when unset, unlike GrossTaxPay and TaxRelief
                    /// below, which carry NullValueHandling.Ignore and vanish when null.
                    /// </summary>
                    public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    public Int64 GrossTaxPayable { get; set; }
                    /// <summary>
                    /// When GrossTaxPay is null the key is omitted entirely; when it is set, both
                    /// of its amounts are written, zero or not.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public GrossTaxPayJSon GrossTaxPay { get; set; }
                    public Int64 CreditUS115JD { get; set; }
                    public Int64 TaxPayAfterCreditUs115JD { get; set; }
                    /// <summary>
                    /// TaxRelief is dropped only when null; a TaxReliefJson whose four amounts are
                    /// all 0 is still written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxReliefJson TaxRelief { get; set; }
                    /// <summary>
                    /// NetTaxLiability is stored, not worked out from GrossTaxPayable and TaxRelief
                    /// here.
                    /// </summary>
                    public Int64 NetTaxLiability { get; set; }
                    public IntrstPayJson IntrstPay { get; set; }
                    public Int64 AggregateTaxInterestLiability { get; set; }

                    public class TaxPayableOnDeemedTIJson
                    {
                        public Int64 TaxDeemedTISec115JC { get; set; }
                        public Int64 SurchargeOnAboveCrore { get; set; }
                        public Int64 EducationCess { get; set; }
                        public Int64 TotalTax { get; set; }
                    }

                    public class TaxPayableOnTIJson
                    {
                        public Int64 TaxAtNormalRatesOnAggrInc { get; set; }
                        public Int64 TaxAtSpecialRates { get; set; }
                        public Int64 RebateOnAgriInc { get; set; }
                        public Int64 TaxPayableOnTotInc { get; set; }
                        public Int64 Rebate87A { get; set; }
                        public Int64 TaxPayableOnRebate { get; set; }
                        public Int64 Surcharge25ofSI { get; set; }
                        /// <summary>
                        /// The before-marginal surcharges sit beside the final ones as separate
                        /// values; no relation between each pair is enforced in this class.
                        /// </summary>
                        public Int64 Surcharge25ofSIBeforeMarginal { get; set; }
                        public Int64 SurchargeOnAboveCroreBeforeMarginal { get; set; }
                        public Int64 SurchargeOnAboveCrore { get; set; }
                        /// <summary>
                        /// TotalSurcharge is not summed from the surcharge fields above it.
                        /// </summary>
                        public Int64 TotalSurcharge { get; set; }
                        public Int64 EducationCess { get; set; }
                        public Int64 GrossTaxLiability { get; set; }
                    }
                    public class TaxReliefJson
                    {
                        public Int64 Section89 { get; set; }
                        public Int64 Section90 { get; set; }
                        public Int64 Section91 { get; set; }
                        /// <summary>
                        /// TotTaxRelief is stored independently of Section89, Section90 and
                        /// Section91.
                        /// </summary>
                        public Int64 TotTaxRelief { get; set; }
                    }
                    public class IntrstPayJson
                    {
                        public Int64 IntrstPayUs234A { get; set; }
                        public Int64 IntrstPayUs234B { get; set; }
                        public Int64 IntrstPayUs234C { get; set; }
                        public Int64 LateFilingFee234F { get; set; }
                        /// <summary>
                        /// TotalIntrstPay is stored, not summed from the interest and fee fields
                        /// above it.
                        /// </summary>
                        public Int64 TotalIntrstPay { get; set; }
                    }
                    public class GrossTaxPayJSon
                    {
                        public Int64 TaxInc17 { get; set; }
                        public Int64 TaxDeferred17 { get; set; }
                    }
                }
                public class TaxPaidJson
                {
                    public TaxesPaidJson TaxesPaid { get; set; }
                    /// <summary>
                    /// BalTaxPayable is stored as set and is not derived from TotalTaxesPaid.
                    /// </summary>
                    public Int64 BalTaxPayable { get; set; }

                    public class TaxesPaidJson
                    {
                        public Int64 AdvanceTax { get; set; }
                        public Int64 TDS { get; set; }
                        public Int64 TCS { get; set; }
                        public Int64 SelfAssessmentTax { get; set; }
                        /// <summary>
                        /// TotalTaxesPaid is not recomputed from the four payment amounts above it.
                        /// </summary>
                        public Int64 TotalTaxesPaid { get; set; }
                    }
                }

                public class RefundJSon
                {
                    public Int64 RefundDue { get; set; }
                    /// <summary>
                    /// The blank line below does not detach the attribute. C# applies it to the
                    /// next declaration, BankAccountDtls, which is therefore omitted when null.
                    /// Inserting another member between them would move the attribute onto that
                    /// member.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                    public BankAccountDtlsJson BankAccountDtls { get; set; }
                    public class BankAccountDtlsJson
                    {
                        /// <summary>
                        /// Always written under default settings, even when both lists below are
                        /// null and omitted.
                        /// </summary>
                        public string BankDtlsFlag { get; set; }
                        /// <summary>
                        /// A null list of additional accounts drops the key, while an empty list is
                        /// written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }
                        /// <summary>
                        /// This follows the same null rule as AddtnlBankDetails and applies
                        /// independently, so either list can appear alone.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }
                        public class AddtnlBankDetailsJson
                        {
                            public string IFSCCode { get; set; }
                            public string BankName { get; set; }
                            public string BankAccountNo { get; set; }
                            public string UseForRefund { get; set; }
                        }
                        public class ForeignBankDetailsJson
                        {
                            /// <summary>
                            /// None of the foreign bank fields is filtered, so missing values
                            /// appear as null under default settings.
                            /// </summary>
                            public string SWIFTCode { get; set; }
                            public string BankName { get; set; }
                            public string CountryCode { get; set; }
                            public string IBAN { get; set; }
                        }
                    }
                }
            }

            public class TaxReturnPreparerJson
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                /// <summary>
                /// Written as 0 when unset, since this field has no ShouldSerialize method.
                /// </summary>
                public Int64 ReImbFrmGov { get; set; }
            }

            public class ScheduleITJson
            {
                /// <summary>
                /// Null drops the TaxPayment key; an empty list still writes [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }
                public Int64 TotalTaxPayments { get; set; }

                public class TaxPaymentJson
                {
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// The deposit date is kept as text and is not parsed here.
                    /// </summary>
                    public string DateDep { get; set; }
                    /// <summary>
                    /// The challan serial is numeric, so any leading zeros in the source value are
                    /// not kept.
                    /// </summary>
                    public Int64 SrlNoOfChaln { get; set; }
                    public Int64 Amt { get; set; }
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Entries without a payment type omit the key instead of sending null or "".
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType)) { return false; }
                        else
                            return true;
                    }
                }
            }

            public class ScheduleTDS1Json
            {
                /// <summary>
                /// A null list is omitted, while an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSonSalaryJson> TDSonSalary { get; set; }
                public Int64 TotalTDSonSalaries { get; set; }

                public class TDSonSalaryJson
                {
                    /// <summary>
                    /// The nested object has no attribute, so when it is left null it is written as
                    /// null under default settings.
                    /// </summary>
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public Int64 IncChrgSal { get; set; }
                    public Int64 TotalTDSSal { get; set; }
                }
            }

            public class ScheduleTDS2Json
            {
                /// <summary>
                /// A null list drops the key, while an empty list is still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                public Int64 TotalTDSonOthThanSals { get; set; }

                public class TDSOthThanSalaryDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// A null or empty PAN suppresses the key.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(PANofOtherPerson)) { return false; }
                        else
                            return true;
                    }
                    /// <summary>
                    /// Aadhaar is an Int64 in this class, so absence is signalled by 0. The TDS3
                    /// entry below holds the same name as a string and tests it for emptiness
                    /// instead.
                    /// </summary>
                    public Int64 AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (AadhaarOfOtherPerson != 0) { return true; }
                        else
                            return false;
                    }
                    public string TANOfDeductor { get; set; }
                    public Int64 DeductedYr { get; set; }
                    /// <summary>
                    /// A deduction year of 0 is treated as unset and omitted.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0) { return true; }
                        else
                            return false;
                    }
                    /// <summary>
                    /// This amount is written even when 0 in this class, whereas the TDS3 entry
                    /// filters the same field on zero.
                    /// </summary>
                    public Int64 BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Unfiltered; a null value is written as null under default settings.
                    /// </summary>
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public Int64 GrossAmount { get; set; }
                    /// <summary>
                    /// GrossAmount 0 drops the key, and any non-zero value, including a negative
                    /// one, is written.
                    /// </summary>
                    public bool ShouldSerializeGrossAmount()
                    {
                        if (GrossAmount != 0) { return true; }
                        else
                            return false;
                    }
                    public string HeadOfIncome { get; set; }
                    /// <summary>
                    /// An empty head of income is omitted.
                    /// </summary>
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (string.IsNullOrEmpty(HeadOfIncome)) { return false; }
                        else
                            return true;
                    }
                    /// <summary>
                    /// Written even when 0, with no filter.
                    /// </summary>
                    public Int64 AmtCarriedFwd { get; set; }
                }
            }

            public class ScheduleTDS3Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                public Int64 TotalTDS3OnOthThanSal { get; set; }

                /// <summary>
                /// This mirrors the TDS2 entry but differs in two ways: Aadhaar is a string, and
                /// BroughtFwdTDSAmt is dropped when zero.
                /// </summary>
                public class TDS3onOthThanSalDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(PANofOtherPerson)) { return false; }
                        else
                            return true;
                    }
                    /// <summary>
                    /// Held as text here, so the test is null-or-empty rather than the zero test
                    /// used in TDS2.
                    /// </summary>
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (string.IsNullOrEmpty(AadhaarOfOtherPerson)) { return false; }
                        else
                            return true;
                    }
                    /// <summary>
                    /// The buyer or tenant PAN is always written under default settings, while the
                    /// Aadhaar beside it is dropped when empty.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }
                    public string AadhaarOfBuyerTenant { get; set; }
                    public bool ShouldSerializeAadhaarOfBuyerTenant()
                    {
                        if (string.IsNullOrEmpty(AadhaarOfBuyerTenant)) { return false; }
                        else
                            return true;
                    }
                    /// <summary>
                    /// Zero means no year and removes the key.
                    /// </summary>
                    public Int64 DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0) { return true; }
                        else
                            return false;
                    }
                    public Int64 BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// BroughtFwdTDSAmt 0 omits the key. In TDS2 the same zero would be written.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt != 0) { return true; }
                        else
                            return false;
                    }
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public Int64 GrossAmount { get; set; }
                    /// <summary>
                    /// The key is dropped on 0 only; any other value is written.
                    /// </summary>
                    public bool ShouldSerializeGrossAmount()
                    {
                        if (GrossAmount != 0) { return true; }
                        else
                            return false;
                    }
                    public string HeadOfIncome { get; set; }
                    /// <summary>
                    /// A null or empty head of income removes the key.
                    /// </summary>
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (string.IsNullOrEmpty(HeadOfIncome)) { return false; }
                        else
                            return true;
                    }
                    /// <summary>
                    /// Written even when 0, as in TDS2.
                    /// </summary>
                    public Int64 AmtCarriedFwd { get; set; }
                }
            }

            public partial class ScheduleTCSJson
            {
                /// <summary>
                /// A null TCS list drops the key, while an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSJson> TCS { get; set; }
                /// <summary>
                /// TotalSchTCS is stored as set and is not summed from the TCS entries.
                /// </summary>
                public Int64 TotalSchTCS { get; set; }
            }
        }
    }
}

/*
 * Declares the data classes that Json.NET maps to and from the JSON of several schedules nested
 * under ITR2_24MainJson.ITRJson: foreign tax relief, foreign assets, income apportioned to a
 * spouse, assets and liabilities, total income and tax computation. The classes only store values
 * and compute nothing, so every total must be filled in by whoever builds the object. Each
 * property has no PropertyName override, so its C# name is its JSON key, and class nesting mirrors
 * the nesting of JSON objects. Output is trimmed two ways: child objects and lists marked
 * NullValueHandling.Ignore are left out when null, and ShouldSerialize methods drop chosen zero
 * amounts and empty strings.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR2_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleFSIJson
            {
                public partial class ScheduleFSIDtlsJson
                {
                    public partial class TotalScheduleFSIIncTypeJson
                    {
                        /// <summary>
                        /// These three amounts have no ShouldSerialize method, so each is written
                        /// even when 0, and JSON lacking one of them reads back as 0.
                        /// </summary>
                        public long TaxPaidOutsideInd { get; set; }
                        public long TaxPayableinInd { get; set; }
                        public long TaxReliefinInd { get; set; }
                    }
                }
            }

            /// <summary>
            /// Holds the per-country foreign tax relief list together with totals and flags for the
            /// whole schedule. No member here links the totals to the list, so adding or changing
            /// an entry does not update TotalTaxPaidOutsideIndia or TotalTaxReliefOutsideIndia.
            /// </summary>
            public class ScheduleTR1Json
            {
                /// <summary>
                /// A null list is left out of the JSON entirely, while an empty list is still
                /// written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJson> ScheduleTR { get; set; }
                /// <summary>
                /// A plain stored value: with two entries paying 1000 and 2500, this class still
                /// holds whatever was assigned, not 3500, until the caller sets it.
                /// </summary>
                public long TotalTaxPaidOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                public string TaxPaidOutsideIndFlg { get; set; }
                /// <summary>
                /// Json.NET finds this method by its name, ShouldSerialize plus the property name,
                /// so renaming TaxPaidOutsideIndFlg without renaming this method makes the flag be
                /// written always. Both null and "" drop the key; any other string is written as
                /// is.
                /// </summary>
                public bool ShouldSerializeTaxPaidOutsideIndFlg()
                {
                    if (String.IsNullOrEmpty(TaxPaidOutsideIndFlg))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Left out of the JSON when 0; any other value, negative ones included, is
                /// written, so 2500 gives "AmtTaxRefunded":2500.
                /// </summary>
                public long AmtTaxRefunded { get; set; }
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (AmtTaxRefunded != 0)
                        return true;
                    else
                        return false;
                }

                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// Treats "" the same as null: both omit the key, because IsNullOrEmpty is true for
                /// each.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (String.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// One foreign-tax entry of the list above. Only ReliefClaimedUsSection can be
                /// dropped; the other strings are written as null when unset under default
                /// serializer settings, and both amounts are written even at 0.
                /// </summary>
                public class ScheduleTRJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public long TaxPaidOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndia { get; set; }
                    public string ReliefClaimedUsSection { get; set; }
                    /// <summary>
                    /// The section key appears only when it holds at least one character.
                    /// </summary>
                    public bool ShouldSerializeReliefClaimedUsSection()
                    {
                        if (!String.IsNullOrEmpty(ReliefClaimedUsSection))
                            return true;
                        else
                            return false;
                    }
                }
            }

            /// <summary>
            /// Groups the ten foreign-asset lists, each optional: a null list is left out, while an
            /// empty list is written as [].
            /// </summary>
            public class ScheduleFAJson
            {
                /// <summary>
                /// The property name is the JSON key, so renaming it, including its spelling
                /// "Foriegn", changes the key that is written and the one read back.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }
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
                /// One foreign bank account; nothing in it is conditional, so every field is
                /// written, strings as null when unset under default settings.
                /// </summary>
                public class DetailsForiegnBankJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string Bankname { get; set; }
                    public string AddressOfBank { get; set; }
                    public string ZipCode { get; set; }
                    public string ForeignAccountNumber { get; set; }
                    public string OwnerStatus { get; set; }
                    /// <summary>
                    /// Dates are kept as plain strings and no format is checked here; the text goes
                    /// into the JSON unchanged.
                    /// </summary>
                    public string AccOpenDate { get; set; }
                    public long PeakBalanceDuringYear { get; set; }
                    public long ClosingBalance { get; set; }
                    /// <summary>
                    /// Written even when 0, like the two balances above it.
                    /// </summary>
                    public long IntrstAccured { get; set; }
                }
                /// <summary>
                /// One foreign custodial account; like the bank entry it has no ShouldSerialize
                /// methods, so zeros and nulls are all written.
                /// </summary>
                public class DtlsForeignCustodialAccJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string FinancialInstName { get; set; }
                    public string FinancialInstAddress { get; set; }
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
                /// One foreign equity or debt interest; all four amounts are written even when 0.
                /// </summary>
                public class DtlsForeignEquityDebtInterestJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string NameOfEntity { get; set; }
                    public string AddressOfEntity { get; set; }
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
                /// One foreign cash-value insurance contract; both amounts are always written.
                /// </summary>
                public class DtlsForeignCashValueInsuranceJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string FinancialInstName { get; set; }
                    public string FinancialInstAddress { get; set; }
                    public string ZipCode { get; set; }
                    public string ContractDate { get; set; }
                    public long CashValOrSurrenderVal { get; set; }
                    public long TotGrossAmtPaidCredited { get; set; }
                }
                /// <summary>
                /// One financial interest abroad, with the income from it and where that income is
                /// offered for tax.
                /// </summary>
                public class DetailsFinancialInterestJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public string NatureOfEntity { get; set; }
                    public string NameOfEntity { get; set; }
                    public string AddressOfEntity { get; set; }
                    public string NatureOfInt { get; set; }
                    public string DateHeld { get; set; }
                    public long TotalInvestment { get; set; }
                    public long IncFromInt { get; set; }
                    public string NatureOfInc { get; set; }
                    /// <summary>
                    /// Unlike the offered amounts in the signing-authority, trust and other-source
                    /// entries, this amount is written even when 0, and the schedule strings beside
                    /// it are never dropped.
                    /// </summary>
                    public long IncTaxAmt { get; set; }
                    public string IncTaxSch { get; set; }
                    public string IncTaxSchNo { get; set; }

                }
                /// <summary>
                /// One immovable property abroad; same income-offered fields as the
                /// financial-interest entry, all written unconditionally.
                /// </summary>
                public class DetailsImmovablePropertyJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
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
                /// One other capital asset abroad; its fields match the property entry except
                /// NatureOfAsset and IncDrvAsset, and all are written unconditionally.
                /// </summary>
                public class DetailsOthAssetsJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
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
                /// One account abroad with signing authority. IncAccuredTaxFlag is always written,
                /// while the amounts it goes with vanish at 0; nothing here checks that the flag
                /// agrees with them.
                /// </summary>
                public class DetailsOfAccntsHvngSigningAuthJson
                {
                    public string NameOfInstitution { get; set; }
                    public string AddressOfInstitution { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public string NameMentionedInAccnt { get; set; }
                    public string InstitutionAccountNumber { get; set; }
                    public long PeakBalanceOrInvestment { get; set; }
                    public string IncAccuredTaxFlag { get; set; }
                    public long IncAccuredInAcc { get; set; }
                    /// <summary>
                    /// With IncAccuredInAcc = 0 the key is omitted; with 1200 the JSON carries
                    /// "IncAccuredInAcc":1200.
                    /// </summary>
                    public bool ShouldSerializeIncAccuredInAcc()
                    {
                        if (IncAccuredInAcc != 0)
                            return true;
                        else
                            return false;
                    }
                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// Same zero rule as above, applied to the offered amount on its own, so either
                    /// amount can appear without the other.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Has no ShouldSerialize method in this class, so it is written even when
                    /// empty, unlike IncOfferedSchNo just below and unlike IncOfferedSch in the
                    /// trust and other-source entries.
                    /// </summary>
                    public string IncOfferedSch { get; set; }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// Null or "" leaves the key out; any other string is written.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (!String.IsNullOrEmpty(IncOfferedSchNo))
                            return true;
                        else
                            return false;
                    }
                }
                /// <summary>
                /// One trust abroad where the filer is trustee. Names and addresses of other
                /// trustees, settlor and beneficiaries are single strings, so several people must
                /// be joined into one value before they are assigned here.
                /// </summary>
                public class DetailsOfTrustOutIndiaTrusteeJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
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
                    /// <summary>
                    /// Always written, even when the amounts after it are dropped for being 0.
                    /// </summary>
                    public string IncDrvTaxFlag { get; set; }
                    public long IncDrvFromTrust { get; set; }
                    /// <summary>
                    /// Dropped at 0; a trust income of 5000 is written as "IncDrvFromTrust":5000.
                    /// </summary>
                    public bool ShouldSerializeIncDrvFromTrust()
                    {
                        if (IncDrvFromTrust != 0)
                            return true;
                        else
                            return false;
                    }
                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// Independent of IncDrvFromTrust: either can be 0 and dropped while the other
                    /// is written.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string IncOfferedSch { get; set; }

                    /// <summary>
                    /// Here, unlike the signing-authority entry, an empty schedule string is left
                    /// out.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (!String.IsNullOrEmpty(IncOfferedSch))
                            return true;
                        else
                            return false;
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// Null or "" omits the key; this and the method above decide separately, so
                    /// the schedule can appear without its number or the reverse.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (!String.IsNullOrEmpty(IncOfferedSchNo))
                            return true;
                        else
                            return false;
                    }

                }
                /// <summary>
                /// One income from other sources abroad; it uses the same drop-at-zero and
                /// drop-when-empty rules as the trust entry, applied to IncDerived instead of
                /// IncDrvFromTrust.
                /// </summary>
                public class DetailsOfOthSourcesIncOutsideIndiaJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public string NameOfPerson { get; set; }
                    public string AddressOfPerson { get; set; }
                    public long IncDerived { get; set; }
                    /// <summary>
                    /// A zero IncDerived drops the key, so JSON read back without it gives 0 again.
                    /// </summary>
                    public bool ShouldSerializeIncDerived()
                    {
                        if (IncDerived != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// NatureOfInc and IncDrvTaxFlag have no guard and are written even when null
                    /// or empty.
                    /// </summary>
                    public string NatureOfInc { get; set; }
                    public string IncDrvTaxFlag { get; set; }
                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// Omitted at 0; 800 gives "IncOfferedAmt":800.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string IncOfferedSch { get; set; }
                    /// <summary>
                    /// Left out when null or "".
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (!String.IsNullOrEmpty(IncOfferedSch))
                            return true;
                        else
                            return false;
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// Left out when null or "", independently of IncOfferedSch.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (!String.IsNullOrEmpty(IncOfferedSchNo))
                            return true;
                        else
                            return false;
                    }
                }
            }

            /// <summary>
            /// Income apportioned to a spouse: spouse identity strings plus one income block for
            /// each head of income and a total block.
            /// </summary>
            public class Schedule5A2014Json
            {
                /// <summary>
                /// Name and PAN are always written; only the Aadhaar value below can be left out.
                /// </summary>
                public string NameOfSpouse { get; set; }
                public string PANOfSpouse { get; set; }
                public string AadhaarOfSpouse { get; set; }
                /// <summary>
                /// An empty or null Aadhaar value drops the key instead of writing "" or null.
                /// </summary>
                public bool ShouldSerializeAadhaarOfSpouse()
                {
                    if (!String.IsNullOrEmpty(AadhaarOfSpouse))
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// All four head blocks share one type; each block is omitted when null, so a head
                /// can be absent while the total is present, and no code here adds the heads into
                /// TotalHeadIncome.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson HPHeadIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson CapGainHeadIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson OtherSourcesHeadIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson TotalHeadIncome { get; set; }

                /// <summary>
                /// Four amounts per head of income, all written even when 0; the apportioned parts
                /// are stored as given and not derived from the received totals.
                /// </summary>
                public class Sch5AIncTypeJson
                {
                    public long IncRecvdUndHead { get; set; }
                    public long AmtApprndOfSpouse { get; set; }
                    public long AmtTDSDeducted { get; set; }
                    public long TDSApprndOfSpouse { get; set; }
                }
            }

            /// <summary>
            /// Assets and liabilities: a list of immovable items, one block of movable asset totals
            /// and one liability amount.
            /// </summary>
            public class ScheduleALJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MovableAssetJson MovableAsset { get; set; }
                /// <summary>
                /// Always written, 0 included.
                /// </summary>
                public long LiabilityInRelatAssets { get; set; }
                /// <summary>
                /// One immovable asset; Description and Amount are always written.
                /// </summary>
                public class ImmovableDetailsJson
                {
                    public string Description { get; set; }

                    /// <summary>
                    /// Has no NullValueHandling attribute, so a null address is written as null
                    /// under default settings rather than left out.
                    /// </summary>
                    public AddressALJson AddressAL { get; set; }
                    public long Amount { get; set; }

                    /// <summary>
                    /// Address of an immovable asset, with optional name, street, PIN and ZIP
                    /// parts.
                    /// </summary>
                    public class AddressALJson
                    {
                        public string ResidenceNo { get; set; }
                        public string ResidenceName { get; set; }
                        /// <summary>
                        /// A blank ResidenceName is left out, while ResidenceNo, which has no such
                        /// method, is written even when empty.
                        /// </summary>
                        public bool ShouldSerializeResidenceName()
                        {
                            if (!String.IsNullOrEmpty(ResidenceName))
                                return true;
                            else
                                return false;
                        }
                        public string RoadOrStreet { get; set; }
                        /// <summary>
                        /// Same rule: null or "" removes RoadOrStreet from the JSON.
                        /// </summary>
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (!String.IsNullOrEmpty(RoadOrStreet))
                                return true;
                            else
                                return false;
                        }
                        public string LocalityOrArea { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// An int whose default is 0, so an unset PIN is dropped by the method
                        /// below rather than written as 0.
                        /// </summary>
                        public int PinCode { get; set; }
                        /// <summary>
                        /// PinCode = 0 leaves the key out; 560001 is written as a number. PinCode
                        /// and ZipCode are checked separately, so both, one or neither can appear.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }
                        public string ZipCode { get; set; }
                        /// <summary>
                        /// A null or empty ZipCode is left out; any text is written.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (!String.IsNullOrEmpty(ZipCode))
                                return true;
                            else
                                return false;
                        }
                    }
                }
                /// <summary>
                /// Totals of movable assets by category; all eight amounts are written even when 0.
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
            }

            /// <summary>
            /// Total income computation. Every amount is a stored long written even when 0; no
            /// value here, such as GrossTotalIncome or TotalIncome, is worked out from the others.
            /// </summary>
            public class PartB_TIJson
            {
                public long Salaries { get; set; }
                public long IncomeFromHP { get; set; }
                /// <summary>
                /// Omitted when null; the nested block holds the split of capital gains by rate.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapGainJson CapGain { get; set; }
                /// <summary>
                /// Omitted when null, just like CapGain.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOSJson IncFromOS { get; set; }
                /// <summary>
                /// Stored as given; it is not the sum of Salaries, IncomeFromHP and the nested
                /// totals unless the caller makes it so.
                /// </summary>
                public long TotalTI { get; set; }
                public long CurrentYearLoss { get; set; }
                public long BalanceAfterSetoffLosses { get; set; }
                public long BroughtFwdLossesSetoff { get; set; }

                public long GrossTotalIncome { get; set; }
                public long IncChargeTaxSplRate111A112 { get; set; }
                public long DeductionsUnderScheduleVIA { get; set; }
                public long TotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public long AggregateIncome { get; set; }
                public long LossesOfCurrentYearCarriedFwd { get; set; }
                public long DeemedIncomeUs115JC { get; set; }
                /// <summary>
                /// Capital gains split into short-term and long-term blocks plus overall totals.
                /// </summary>
                public class CapGainJson
                {
                    /// <summary>
                    /// Either term block can be null and then is left out, while the totals below
                    /// are still written, as 0 if unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ShortTermJson ShortTerm { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LongTermJson LongTerm { get; set; }

                    /// <summary>
                    /// Stored, not summed from TotalShortTerm and TotalLongTerm in this class.
                    /// </summary>
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }


                    /// <summary>
                    /// Short-term gains by rate bucket with a total; all five are written even when
                    /// 0.
                    /// </summary>
                    public class ShortTermJson
                    {
                        public long ShortTerm15Per { get; set; }
                        public long ShortTerm30Per { get; set; }
                        public long ShortTermAppRate { get; set; }
                        public long ShortTermSplRateDTAA { get; set; }
                        public long TotalShortTerm { get; set; }
                    }
                    /// <summary>
                    /// Long-term gains by rate bucket with a total; all four are written even when
                    /// 0.
                    /// </summary>
                    public class LongTermJson
                    {
                        public long LongTerm10Per { get; set; }
                        public long LongTerm20Per { get; set; }
                        public long LongTermSplRateDTAA { get; set; }
                        public long TotalLongTerm { get; set; }
                    }
                }
                /// <summary>
                /// Income from other sources split by kind; TotIncFromOS is stored, not added up
                /// here.
                /// </summary>
                public class IncFromOSJson
                {
                    public long OtherSrcThanOwnRaceHorse { get; set; }
                    public long IncChargblSplRate { get; set; }
                    public long FromOwnRaceHorse { get; set; }
                    public long TotIncFromOS { get; set; }
                }
            }

            public partial class PartB_TTIJson
            {
                /// <summary>
                /// Tax computation part of the return; its four amounts are always written, and the
                /// nested blocks below are dropped only when null.
                /// </summary>
                public long TaxPayDeemedTotIncUs115JC { get; set; }
                public long Surcharge { get; set; }
                public long HealthEduCess { get; set; }
                public long TotalTaxPayablDeemedTotInc { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPaidJson TaxPaid { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJson Refund { get; set; }
                /// <summary>
                /// No guard, so it is written as null when unset under default settings.
                /// </summary>
                public string AssetOutIndiaFlag { get; set; }

                /// <summary>
                /// Step-by-step tax liability with nested payable, deferral, relief and interest
                /// blocks, each left out when null.
                /// </summary>
                public class ComputationOfTaxLiabilityJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    /// <summary>
                    /// Rebate, surcharge, cess and liability amounts are stored as given and
                    /// written even when 0; no step here derives one from another.
                    /// </summary>
                    public long Rebate87A { get; set; }
                    public long TaxPayableOnRebate { get; set; }
                    public long Surcharge25ofSI { get; set; }
                    public long SurchargeOnAboveCrore { get; set; }
                    public long Surcharge25ofSIBeforeMarginal { get; set; }
                    public long SurchargeOnAboveCroreBeforeMarginal { get; set; }
                    public long TotalSurcharge { get; set; }
                    public long EducationCess { get; set; }
                    public long GrossTaxLiability { get; set; }
                    public long GrossTaxPayable { get; set; }
                    /// <summary>
                    /// Omitted when null while the scalar totals around it are still written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public GrossTaxPayJson GrossTaxPay { get; set; }
                    public long CreditUS115JD { get; set; }
                    public long TaxPayAfterCreditUs115JD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxReliefJson TaxRelief { get; set; }
                    public long NetTaxLiability { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IntrstPayJson IntrstPay { get; set; }
                    public long AggregateTaxInterestLiability { get; set; }

                    /// <summary>
                    /// Tax on total income split by rate and agricultural rebate; all four are
                    /// written.
                    /// </summary>
                    public class TaxPayableOnTIJson
                    {
                        public long TaxAtNormalRatesOnAggrInc { get; set; }
                        public long TaxAtSpecialRates { get; set; }
                        public long RebateOnAgriInc { get; set; }
                        public long TaxPayableOnTotInc { get; set; }
                    }
                    /// <summary>
                    /// Three stored tax and deferral amounts, each written even when 0.
                    /// </summary>
                    public class GrossTaxPayJson
                    {
                        public long TaxInc17 { get; set; }
                        public long TaxDeferred17 { get; set; }
                        public long TaxDeferredPayableCY { get; set; }
                    }
                    /// <summary>
                    /// Relief under three sections and their total; TotTaxRelief is stored, not
                    /// summed here.
                    /// </summary>
                    public class TaxReliefJson
                    {
                        public long Section89 { get; set; }
                        public long Section90 { get; set; }
                        public long Section91 { get; set; }
                        public long TotTaxRelief { get; set; }
                    }
                    /// <summary>
                    /// Interest and late-fee amounts plus TotalIntrstPay, all written even when 0
                    /// and none computed here.
                    /// </summary>
                    public class IntrstPayJson
                    {
                        public long IntrstPayUs234A { get; set; }
                        public long IntrstPayUs234B { get; set; }
                        public long IntrstPayUs234C { get; set; }
                        public long LateFilingFee234F { get; set; }
                        public long TotalIntrstPay { get; set; }
                    }
                }
                public partial class TaxPaidJson
                {
                    /// <summary>
                    /// Left out when null, while BalTaxPayable below is always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxesPaidJson TaxesPaid { get; set; }
                    public long BalTaxPayable { get; set; }
                    public partial class TaxesPaidJson
                    {
                        /// <summary>
                        /// Written even when 0.
                        /// </summary>
                        public long AdvanceTax { get; set; }
                    }
                }
            }
        }
    }
}

/*
 * Defines plain data classes whose properties become the keys of a nested JSON document when
 * Json.NET serializes the outer objects. They cover foreign income and tax relief schedules, a
 * foreign assets schedule with one list per asset category, GST turnover rows, and income and tax
 * computation figures. Callers fill in the objects, and the serializer then walks from each outer
 * object down through nested objects and lists. No class here computes anything: every total, flag
 * and date is stored exactly as set. Output is trimmed in two ways: NullValueHandling.Ignore drops
 * null objects and lists, and ShouldSerialize methods, which Json.NET finds by name, drop empty
 * strings and zero amounts.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
    {
        public partial class ITR5UMainJson
        {
            public partial class ITRJson
            {
            public partial class ITR5Json
            {
                public partial class ScheduleFSIJson
                {
                    public partial class ScheduleFSIDtlsJson
                    {
                        /// <summary>
                        /// IncOthSrc and TotalCountryWise have neither an attribute nor a
                        /// ShouldSerialize method. A null value here is therefore not dropped by
                        /// this class; it follows the serializer's general null setting.
                        /// </summary>
                        public ScheduleFSIIncType IncOthSrc { get; set; }

                        public TotalcountrywiseJSon TotalCountryWise { get; set; }

                        /// <summary>
                        /// Holds four whole-number amounts plus an optional relief text. The
                        /// amounts are long, so fractions cannot be stored, and an amount of 0 is
                        /// still written as 0 because none of the four has a ShouldSerialize
                        /// method.
                        /// </summary>
                        public class ScheduleFSIIncType
                        {
                            public long IncFrmOutsideInd { get; set; }

                            public long TaxPaidOutsideInd { get; set; }

                            public long TaxPayableinInd { get; set; }

                            public long TaxReliefinInd { get; set; }

                            public string DTAAReliefUs90or90A { get; set; }
                            /// <summary>
                            /// Json.NET calls this method before writing DTAAReliefUs90or90A
                            /// because its name is ShouldSerialize followed by the property name;
                            /// returning false drops the key. Null and "" both return false, so ""
                            /// does not round-trip: reading back JSON without the key leaves the
                            /// property null, not "".
                            /// </summary>
                            public bool ShouldSerializeDTAAReliefUs90or90A()
                            {
                                    if (string.IsNullOrEmpty(DTAAReliefUs90or90A)) return false;
                                    else return true;
                            }
                        }


                        /// <summary>
                        /// Has the same four amount fields as ScheduleFSIIncType but no relief
                        /// text. Nothing here adds up per-source values, so TotalCountryWise holds
                        /// whatever the caller stores, and keeping it equal to the sum of the
                        /// related figures is left to whoever fills it.
                        /// </summary>
                        public class TotalcountrywiseJSon
                        {
                            public long IncFrmOutsideInd { get; set; }

                            public long TaxPaidOutsideInd { get; set; }

                            public long TaxPayableinInd { get; set; }

                            public long TaxReliefinInd { get; set; }


                        }

                    }
                }
                    /// <summary>
                    /// Mixes three ways of controlling output: the list is dropped when null, three
                    /// properties are dropped by ShouldSerialize checks, and the four summary
                    /// amounts are always written, even at 0.
                    /// </summary>
                    public class ScheduleTR1Json
                    {
                        /// <summary>
                        /// NullValueHandling.Ignore drops the ScheduleTR key only when the list is
                        /// null. An empty list is not null and is written as [], so leave it null
                        /// when no rows should appear.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ScheduleTRJson> ScheduleTR { get; set; }

                        /// <summary>
                        /// These four totals are plain stored values. No code here derives
                        /// TotalTaxReliefOutsideIndia, or the DTAA and non-DTAA split, from the
                        /// ScheduleTR rows.
                        /// </summary>
                        public long TotalTaxOutsideIndia { get; set; }

                        public long TotalTaxReliefOutsideIndia { get; set; }

                        public long TaxReliefOutsideIndiaDTAA { get; set; }

                        public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                        public string TaxPaidOutsideIndFlg { get; set; }

                        /// <summary>
                        /// Drops the flag when it is null or empty. The amounts above are written
                        /// regardless of this flag, so an empty flag with nonzero totals still
                        /// produces those totals in the output.
                        /// </summary>
                        public bool ShouldSerializeTaxPaidOutsideIndFlg()
                        {
                            if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg)) return false;
                            else return true;
                        }

                        public long AmtTaxRefunded { get; set; }

                        /// <summary>
                        /// Unlike the string checks, this one tests for zero. AmtTaxRefunded = 0
                        /// omits the key, while -5 or 120 writes it, since any nonzero value,
                        /// negative included, returns true. Reading JSON without the key leaves the
                        /// default 0, so the value round-trips.
                        /// </summary>
                        public bool ShouldSerializeAmtTaxRefunded()
                            {
                                if (AmtTaxRefunded != 0) return true;
                                else return false;
                            }

                        public string AssmtYrTaxRelief { get; set; }

                        /// <summary>
                        /// Follows the same empty-string rule as
                        /// ShouldSerializeTaxPaidOutsideIndFlg. Whitespace such as " " is not empty
                        /// and is still written.
                        /// </summary>
                        public bool ShouldSerializeAssmtYrTaxRelief()
                        {
                            if (string.IsNullOrEmpty(AssmtYrTaxRelief)) return false;
                            else return true;
                        }

                        /// <summary>
                        /// One row per country in ScheduleTR. Only ReliefClaimedUsSection is
                        /// optional in the output; the names, codes, identification number and both
                        /// amounts are always emitted.
                        /// </summary>
                        public class ScheduleTRJson
                        {
                            public string CountryName { get; set; }

                            public string CountryCode { get; set; }

                            public string TaxIdentificationNo { get; set; }

                            public long TaxPaidOutsideIndia { get; set; }

                            public long TaxReliefOutsideIndia { get; set; }

                            public string ReliefClaimedUsSection { get; set; }
                            public bool ShouldSerializeReliefClaimedUsSection()
                            {
                                if (string.IsNullOrEmpty(ReliefClaimedUsSection)) return false;
                                else return true;
                            }
                        }
                    }

                    /// <summary>
                    /// Every list here carries NullValueHandling.Ignore, so a category with no
                    /// entries is left out when its list is null, and appears as [] when the list
                    /// is empty. The nested classes below each define one row of a list.
                    /// </summary>
                    public class ScheduleFAJson
                    {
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
                        /// AccOpenDate is a string, so its format is whatever the caller supplies,
                        /// and the serializer writes it unchanged. The balance and interest amounts
                        /// are longs with no zero check, so 0 is always written.
                        /// </summary>
                        public class DetailsForiegnBankJson
                        {
                            public string CountryName { get; set; }

                            public string CountryCode { get; set; }

                            public string Bankname { get; set; }

                            public string AddressOfBank { get; set; }

                            public string ZipCode { get; set; }

                            public string ForeignAccountNumber { get; set; }

                            public string OwnerStatus { get; set; }

                            public string AccOpenDate { get; set; }

                            public long PeakBalanceDuringYear { get; set; }

                            public long ClosingBalance { get; set; }

                            public long IntrstAccured { get; set; }
                        }


                        /// <summary>
                        /// Similar to DetailsForiegnBankJson, but GrossAmtPaidCredited is paired
                        /// with a free-text NatureOfAmount. No member of this row is omitted by a
                        /// ShouldSerialize check.
                        /// </summary>
                        public class DtlsForeignCustodialAccJson
                        {
                            public string CountryName { get; set; }

                            public string CountryCode { get; set; }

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
                        /// Every field of this row is written on each serialize, including the four
                        /// amount fields at 0. InterestAcquiringDate is kept as text.
                        /// </summary>
                        public class DtlsForeignEquityDebtInterestJson
                        {
                            public string CountryName { get; set; }

                            public string CountryCode { get; set; }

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
                        /// Shortest row type in ScheduleFAJson: location fields, a contract date as
                        /// text and two amounts, all of them always written.
                        /// </summary>
                        public class DtlsForeignCashValueInsuranceJson
                        {
                            public string CountryName { get; set; }

                            public string CountryCode { get; set; }

                            public string FinancialInstName { get; set; }

                            public string FinancialInstAddress { get; set; }

                            public string ZipCode { get; set; }

                            public string ContractDate { get; set; }

                            public long CashValOrSurrenderVal { get; set; }

                            public long TotGrossAmtPaidCredited { get; set; }
                        }

                        /// <summary>
                        /// Only NatureOfEntity is conditional in this row. NameOfEntity, the income
                        /// fields, and the IncTaxSch and IncTaxSchNo pair are emitted even when
                        /// empty or zero.
                        /// </summary>
                        public class DetailsFinancialInterestJson
                        {
                            public string CountryName { get; set; }

                            public string CountryCode { get; set; }

                            public string ZipCode { get; set; }

                            public string NatureOfEntity { get; set; }
                            /// <summary>
                            /// Returns true exactly when NatureOfEntity has at least one character.
                            /// For example, null or "" drops the key, while "X" keeps it.
                            /// </summary>
                            public bool ShouldSerializeNatureOfEntity()
                            {
                                    if (string.IsNullOrEmpty(NatureOfEntity)) return false;
                                    else return true;
                            }
                            public string NameOfEntity { get; set; }

                            public string AddressOfEntity { get; set; }

                            public string NatureOfInt { get; set; }

                            public string DateHeld { get; set; }

                            public long TotalInvestment { get; set; }

                            public long IncFromInt { get; set; }

                            public string NatureOfInc { get; set; }

                            public long IncTaxAmt { get; set; }

                            public string IncTaxSch { get; set; }

                            public string IncTaxSchNo { get; set; }
                        }


                        /// <summary>
                        /// Shares the income tail of NatureOfInc, IncTaxAmt, IncTaxSch and
                        /// IncTaxSchNo with DetailsFinancialInterestJson and DetailsOthAssetsJson.
                        /// AddressOfProperty is its only conditional field.
                        /// </summary>
                        public class DetailsImmovablePropertyJson
                        {
                            public string CountryName { get; set; }

                            public string CountryCode { get; set; }

                            public string ZipCode { get; set; }

                            public string AddressOfProperty { get; set; }
                            public bool ShouldSerializeAddressOfProperty()
                            {
                                    if (string.IsNullOrEmpty(AddressOfProperty)) return false;
                                    else return true;
                            }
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
                        /// Has no conditional members. Every string and amount, including
                        /// IncDrvAsset and IncTaxAmt at 0, appears in the output.
                        /// </summary>
                        public class DetailsOthAssetsJson
                        {
                            public string CountryName { get; set; }

                            public string CountryCode { get; set; }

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
                        /// The three offered-income fields are conditional, while IncAccuredTaxFlag
                        /// and IncAccuredInAcc are always written. Traced example: IncOfferedAmt =
                        /// 0, IncOfferedSch = null and IncOfferedSchNo = "" produce output with
                        /// none of those three keys, but with IncAccuredTaxFlag and IncAccuredInAcc
                        /// present.
                        /// </summary>
                        public class DetailsOfAccntsHvngSigningAuthJson
                        {
                            public string NameOfInstitution { get; set; }

                            public string AddressOfInstitution { get; set; }

                            public string CountryName { get; set; }

                            public string CountryCode { get; set; }

                            public string ZipCode { get; set; }

                            public string NameMentionedInAccnt { get; set; }

                            public string InstitutionAccountNumber { get; set; }

                            public long PeakBalanceOrInvestment { get; set; }

                            public string IncAccuredTaxFlag { get; set; }

                            public long IncAccuredInAcc { get; set; }

                            public long IncOfferedAmt { get; set; }
                            /// <summary>
                            /// This is a zero test, not a null test: a long cannot be null, so 0 is
                            /// the only value that drops the key.
                            /// </summary>
                            public bool ShouldSerializeIncOfferedAmt()
                            {
                                    if (IncOfferedAmt != 0) return true;
                                    else return false;
                            }
                            public string IncOfferedSch { get; set; }

                            /// <summary>
                            /// Checked independently of IncOfferedAmt, so a schedule text with an
                            /// amount of 0 writes the schedule key alone. No check ties the three
                            /// offered fields together.
                            /// </summary>
                            public bool ShouldSerializeIncOfferedSch()
                            {
                                if (string.IsNullOrEmpty(IncOfferedSch)) return false;
                                else return true;
                            }

                            public string IncOfferedSchNo { get; set; }

                            public bool ShouldSerializeIncOfferedSchNo()
                            {
                                if (string.IsNullOrEmpty(IncOfferedSchNo)) return false;
                                else return true;
                            }
                        }


                        /// <summary>
                        /// Has the same three offered-income fields as
                        /// DetailsOfAccntsHvngSigningAuthJson, plus IncDrvFromTrust, which is also
                        /// dropped at 0. IncDrvTaxFlag has no check and is passed to the serializer
                        /// even when empty.
                        /// </summary>
                        public class DetailsOfTrustOutIndiaTrusteeJson
                        {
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

                            public string DateHeld { get; set; }

                            public string IncDrvTaxFlag { get; set; }

                            public long IncDrvFromTrust { get; set; }
                            /// <summary>
                            /// IncDrvFromTrust = 0 omits the key, and JSON without that key
                            /// deserializes back to 0, so the value round-trips.
                            /// </summary>
                            public bool ShouldSerializeIncDrvFromTrust()
                            {
                                    if (IncDrvFromTrust != 0) return true;
                                    else return false;
                            }

                            public long IncOfferedAmt { get; set; }
                            public bool ShouldSerializeIncOfferedAmt()
                            {
                                    if (IncOfferedAmt != 0) return true;
                                    else return false;
                            }
                            public string IncOfferedSch { get; set; }

                            public bool ShouldSerializeIncOfferedSch()
                            {
                                if (string.IsNullOrEmpty(IncOfferedSch)) return false;
                                else return true;
                            }

                            public string IncOfferedSchNo { get; set; }

                            public bool ShouldSerializeIncOfferedSchNo()
                            {
                                if (string.IsNullOrEmpty(IncOfferedSchNo)) return false;
                                else return true;
                            }
                        }


                        /// <summary>
                        /// IncDerived and IncOfferedAmt are dropped at 0, and the two offered
                        /// schedule strings are dropped when empty. NatureOfInc and IncDrvTaxFlag
                        /// have no checks.
                        /// </summary>
                        public class DetailsOfOthSourcesIncOutsideIndiaJson
                        {
                            public string CountryName { get; set; }

                            public string CountryCode { get; set; }

                            public string ZipCode { get; set; }

                            public string NameOfPerson { get; set; }

                            public string AddressOfPerson { get; set; }

                            public long IncDerived { get; set; }

                            public bool ShouldSerializeIncDerived()
                            {
                                    if (IncDerived != 0) return true;
                                    else return false;
                            }

                            public string NatureOfInc { get; set; }

                            public string IncDrvTaxFlag { get; set; }

                            public long IncOfferedAmt { get; set; }

                            public bool ShouldSerializeIncOfferedAmt()
                            {
                                    if (IncOfferedAmt != 0) return true;
                                    else return false;
                            }
                            public string IncOfferedSch { get; set; }

                            public bool ShouldSerializeIncOfferedSch()
                            {
                                if (string.IsNullOrEmpty(IncOfferedSch)) return false;
                                else return true;
                            }

                            public string IncOfferedSchNo { get; set; }

                            public bool ShouldSerializeIncOfferedSchNo()
                            {
                                if (string.IsNullOrEmpty(IncOfferedSchNo)) return false;
                                else return true;
                            }
                        }
                    }

                    /// <summary>
                    /// Unlike the lists in ScheduleFAJson and ScheduleTR1Json,
                    /// TurnoverGrsRcptForGSTIN has no NullValueHandling attribute. A null list
                    /// therefore follows the serializer's general null setting instead of being
                    /// dropped here.
                    /// </summary>
                    public class ScheduleGSTJson
                    {
                        public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }

                        /// <summary>
                        /// One entry per GSTINNo. Nothing here checks for duplicate numbers across
                        /// entries, so the list is written exactly as filled.
                        /// </summary>
                        public class TurnoverGrsRcptForGSTINJson
                        {
                            public string GSTINNo { get; set; }

                            public long AmtTurnGrossRcptGSTIN { get; set; }
                        }
                    }
                    /// <summary>
                    /// Income figures are stored as given: no member computes TotalTI,
                    /// GrossTotalIncome, TotalIncome or AggregateIncome from the others, so their
                    /// consistency rests on the caller. ProfBusGain, CapGain, IncFromOS and
                    /// DeductionsUndSchVIADtl carry no attribute, so a null one is not dropped by
                    /// this class.
                    /// </summary>
                    public class PartB_TIJson
                    {
                        public long IncomeFromHP { get; set; }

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

                        public long IncNtFrmngPartOfTotalInc { get; set; }

                        public long DeductionsUnder10Aor10AA { get; set; }

                        public long IncInvstmntFundRefrd { get; set; }

                        public long IncBusTrustRefrd { get; set; }

                        public long TotalIncome { get; set; }



                        public long IncChargeableTaxSplRates { get; set; }

                        public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }

                        public long AggregateIncome { get; set; }

                        public long LossesOfCurrentYearCarriedFwd { get; set; }

                        public long DeemedTotIncSec115JC { get; set; }

                        /// <summary>
                        /// The four component amounts and TotProfBusGain are stored side by side.
                        /// The total is not recalculated, so changing a component later leaves it
                        /// unchanged.
                        /// </summary>
                        public class ProfBusGainJson
                        {
                            public long ProfGainNoSpecBus { get; set; }

                            public long ProfGainSpecBus { get; set; }

                            public long ProfGainSpecifiedBus { get; set; }

                            public long IncChrgblTaxSplRate { get; set; }

                            public long TotProfBusGain { get; set; }
                        }


                        /// <summary>
                        /// CapGain splits into ShortTerm and LongTerm objects, each with its own
                        /// total, plus TotalCapGains. All three totals are independent stored
                        /// values.
                        /// </summary>
                        public class CapGainJson
                        {
                            public ShortTermJson ShortTerm { get; set; }

                            public LongTermJson LongTerm { get; set; }

                            public long TotalCapGains { get; set; }


                            public class ShortTermJson
                            {
                                public long ShortTerm15Per { get; set; }

                                public long ShortTerm30Per { get; set; }

                                public long ShortTermAppRate { get; set; }

                                public long ShortTermSplRateDTAA { get; set; }

                                public long TotalShortTerm { get; set; }
                            }


                            /// <summary>
                            /// Unlike ShortTermJson, this class has no field for an applicable-rate
                            /// amount. Only the two fixed-percent amounts, the DTAA amount and the
                            /// total appear.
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
                        /// TotIncFromOS is stored beside its three parts and is not derived from
                        /// them. All four amounts are written even at 0.
                        /// </summary>
                        public class IncFromOSJson
                        {
                            public long OtherSrcThanOwnRaceHorse { get; set; }

                            public long IncChargblSplRate { get; set; }

                            public long FromOwnRaceHorse { get; set; }

                            public long TotIncFromOS { get; set; }
                        }

                        /// <summary>
                        /// TotDeductUndSchVIA sits beside PartBchapterVIA and PartCchapterVIA and
                        /// is not computed from them.
                        /// </summary>
                        public class DeductionsUndSchVIADtlJson
                        {
                            public long PartBchapterVIA { get; set; }

                            public long PartCchapterVIA { get; set; }

                            public long TotDeductUndSchVIA { get; set; }
                        }
                    }

                    /// <summary>
                    /// ComputationOfTaxLiability, TaxPaid and Refund have no NullValueHandling
                    /// attribute, so a null one is not dropped here, unlike
                    /// RefundJSon.BankAccountDtls. AssetOutsideIndiaFlg is a string with no
                    /// ShouldSerialize check.
                    /// </summary>
                    public class PartB_TTIJson
                    {
                        public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }

                        public TaxPaidJson TaxPaid { get; set; }

                        public RefundJSon Refund { get; set; }

                        public string AssetOutsideIndiaFlg { get; set; }

                        /// <summary>
                        /// GrossTaxPay and TaxRelief are the only members dropped when null.
                        /// GrossTaxPayable, CreditUS115JD, TaxPaidUnderCredit, NetTaxLiability and
                        /// AggregateTaxInterestLiability are longs and are written even at 0.
                        /// </summary>
                        public class ComputationOfTaxLiabilityJson
                        {
                            public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }

                            public TaxPayableOnTIJson TaxPayableOnTI { get; set; }

                            public long GrossTaxPayable { get; set; }

                            /// <summary>
                            /// Omitted entirely when null. An object with both amounts at 0 is
                            /// still written, with TaxInc17 and TaxDeferred17 as 0.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public GrossTaxPayJSon GrossTaxPay { get; set; }

                            public long CreditUS115JD { get; set; }

                            public long TaxPaidUnderCredit { get; set; }

                            /// <summary>
                            /// Like GrossTaxPay, a null value drops the TaxRelief key, while an
                            /// object with Section90 = 0, Section91 = 0 and TotTaxRelief = 0 is
                            /// written in full. TotTaxRelief is not computed from the two sections.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TaxReliefJson TaxRelief { get; set; }

                            public long NetTaxLiability { get; set; }

                            public IntrstPayJson IntrstPay { get; set; }

                            public long AggregateTaxInterestLiability { get; set; }

                            public class TaxPayableOnDeemedTIJson
                            {
                                public long TaxDeemedTISec115JC { get; set; }

                                public long Surcharge { get; set; }

                                public long EducationCess { get; set; }

                                public long TotalTax { get; set; }
                            }


                            /// <summary>
                            /// The surcharge figures with and without the BeforeMarginal suffix are
                            /// separate stored amounts. TotalSurcharge and GrossTaxLiability are
                            /// not derived from them here.
                            /// </summary>
                            public class TaxPayableOnTIJson
                            {
                                public long TaxAtNormalRates { get; set; }

                                public long TaxAtSpecialRates { get; set; }

                                public long RebateOnAgriInc { get; set; }

                                public long TaxPayableOnTotInc { get; set; }

                                public long Surcharge25ofSI { get; set; }

                                public long SurchargeOnTaxPayable { get; set; }

                                public long Surcharge25ofSIBeforeMarginal { get; set; }

                                public long SurchargeOnTaxPayableBeforeMarginal { get; set; }

                                public long TotalSurcharge { get; set; }

                                public long EducationCess { get; set; }

                                public long GrossTaxLiability { get; set; }
                            }


                            public class TaxReliefJson
                            {
                                public long Section90 { get; set; }

                                public long Section91 { get; set; }

                                public long TotTaxRelief { get; set; }
                            }


                            /// <summary>
                            /// The four interest and fee components are stored alongside
                            /// TotalIntrstPay, which is not summed from them. All five are always
                            /// written.
                            /// </summary>
                            public class IntrstPayJson
                            {
                                public long IntrstPayUs234A { get; set; }

                                public long IntrstPayUs234B { get; set; }

                                public long IntrstPayUs234C { get; set; }

                                public long LateFilingFee234F { get; set; }

                                public long TotalIntrstPay { get; set; }
                            }

                            public class GrossTaxPayJSon
                            {
                                public long TaxInc17 { get; set; }

                                public long TaxDeferred17 { get; set; }
                            }

                        }


                        /// <summary>
                        /// BalTaxPayable and TotalTaxesPaid are stored values. Nothing here
                        /// subtracts taxes paid from the liability, or sums AdvanceTax, TDS, TCS
                        /// and SelfAssessmentTax.
                        /// </summary>
                        public class TaxPaidJson
                        {
                            public TaxesPaidJson TaxesPaid { get; set; }

                            public long BalTaxPayable { get; set; }

                            public class TaxesPaidJson
                            {
                                public long AdvanceTax { get; set; }

                                public long TDS { get; set; }

                                public long TCS { get; set; }

                                public long SelfAssessmentTax { get; set; }

                                public long TotalTaxesPaid { get; set; }
                            }

                        }

                        /// <summary>
                        /// RefundDue is always written, even at 0, while BankAccountDtls is dropped
                        /// when null.
                        /// </summary>
                        public class RefundJSon
                        {
                            public long RefundDue { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public BankAccountDtlsJson BankAccountDtls { get; set; }

                            /// <summary>
                            /// Both bank lists are dropped when null and written as [] when empty.
                            /// BankDtlsFlag is a string with no check, so an empty flag is still
                            /// passed to the serializer.
                            /// </summary>
                            public class BankAccountDtlsJson
                            {
                                public string BankDtlsFlag { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }

                                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                                public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }

                                /// <summary>
                                /// UseForRefund is free text, and nothing here limits how many
                                /// entries set it.
                                /// </summary>
                                public class AddtnlBankDetailsJson
                                {
                                    public string IFSCCode { get; set; }

                                    public string BankName { get; set; }

                                    public string BankAccountNo { get; set; }

                                    public string UseForRefund { get; set; }
                                }

                                /// <summary>
                                /// None of these four strings has a ShouldSerialize check, so each
                                /// follows the serializer's general null setting.
                                /// </summary>
                                public class ForeignBankDetailsJson
                                {
                                    public string SWIFTCode { get; set; }
                                    public string BankName { get; set; }
                                    public string CountryCode { get; set; }
                                    public string IBAN { get; set; }
                                }
                            }
                        }
                    }
                }            
            }
        }
    }

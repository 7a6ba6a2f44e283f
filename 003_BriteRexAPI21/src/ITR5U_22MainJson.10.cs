using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Linq;

using Newtonsoft.Json.Schema.Generation;
using static BriteRex.API21.ITR5U_22MainJson.ITRJson.ITR5Json.UnutilizedCgJson;
using static BriteRex.API21.ITR5U_22MainJson.ITRJson.ITR5Json.ScheduleFAJson;
using static BriteRex.API21.ITR5U_22MainJson.ITRJson.ITR5Json.TrnsfImmblPrprtyJson;
using System.Dynamic;
using System.Linq.Expressions;
using static BriteRex.API21.ITR5U_22MainJson.ITRJson.ITR5Json.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson;
using static BriteRex.API21.ITR5U_22MainJson.ITRJson.ITR5Json.PartB_TTIJson.RefundJSon;
using static BriteRex.API21.ITR5U_22MainJson.ITRJson.ITR5Json.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson;
using static BriteRex.API21.ITR5U_22MainJson.ITRJson.ITR5Json.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson;
using static BriteRex.API21.ITR5U_22MainJson.ITRJson.ITR5Json.PartB_TTIJson;

namespace BriteRex.API21
{
    public partial class ITR5U_22MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                /// <summary>
                /// Schedule FA - Details of Assets Outside India
                /// </summary>
                public partial class ScheduleFAJson
                {
                    /// <summary>
                    /// Schedule FA - Details of Immovable Property held outside India
                    /// </summary>
                    public partial class DetailsImmovablePropertyJson
                    {
                        #region Schedule FA - Details of Immovable Property held outside India
                        /// <summary>
                        /// Nature of Income
                        /// </summary>
                        public string NatureOfInc { get; set; }

                        /// <summary>
                        /// Amount of Income
                        /// </summary>
                        public Int64 IncTaxAmt { get; set; }

                        /// <summary>
                        /// Schedule where income is offered
                        /// </summary>
                        public string IncTaxSch { get; set; }

                        /// <summary>
                        /// Item number of schedule where income is offered
                        /// </summary>
                        public string IncTaxSchNo { get; set; }
                        #endregion
                    }

                    /// <summary>
                    /// 33. Schedule FA - Details of any ‘Other’ Assets held outside India
                    /// </summary>
                    public class DetailsOthAssetsJson
                    {
                        #region 33. Schedule FA - Details of any ‘Other’ Assets held outside India
                        /// <summary>
                        /// Name of the country/specified territory outside India where asset is located
                        /// </summary>
                        public string CountryName { get; set; }

                        /// <summary>
                        /// Country code (excluding 91-India) as per ISO 3166
                        /// </summary>
                        public string CountryCodeExcludingIndia { get; set; }

                        /// <summary>
                        /// 33.(ii)	ZipCode
                        /// Zip Code or Postal Code, as applicable, of the address of the country/specified territory outside India where asset is located
                        /// </summary>
                        public string ZipCode { get; set; }

                        /// <summary>
                        ///33.(vii). Nature of asset
                        /// </summary>
                        public string NatureOfAsset { get; set; }

                        /// <summary>
                        /// Ownership
                        /// </summary>
                        public string Ownership { get; set; }

                        /// <summary>
                        /// 33.(viii).	Date of acquisition
                        /// </summary>
                        public string DateOfAcq { get; set; }

                        /// <summary>
                        /// 33.(ix). Total investment/limit for which asset is held.
                        /// In case, there is no investment or limit for which asset is held,
                        /// please enter 1 rupee only.
                        /// </summary>
                        public Int64 TotalInvestment { get; set; }

                        /// <summary>
                        /// 33.(xi). Total Gross amount of income derived from the assets during the period
                        /// </summary>
                        public Int64 IncDrvAsset { get; set; }


                        /// <summary>
                        ///33.(xiv). Nature of Income
                        /// </summary>
                        public string NatureOfInc { get; set; }

                        /// <summary>
                        /// 33.(xv). Amount of Income
                        /// </summary>
                        public Int64 IncTaxAmt { get; set; }

                        /// <summary>
                        /// 33.(xvi). Schedule where income is offered
                        /// </summary>
                        public string IncTaxSch { get; set; }

                        /// <summary>
                        /// 33.(xvii). Item number of schedule where income is offered
                        /// </summary>
                        public string IncTaxSchNo { get; set; }
                        #endregion
                    }

                    /// <summary>
                    /// 34. Schedule FA - Details of Accounts holding with Signing Authority but does not hold beneficial interest
                    /// </summary>
                    public class DetailsOfAccntsHvngSigningAuthJson
                    {
                        #region 34. Schedule FA - Details of Accounts holding with Signing Authority but does not hold beneficial interest
                        /// <summary>
                        /// Name of Institution
                        /// </summary>
                        public string NameOfInstitution { get; set; }

                        /// <summary>
                        /// 34.(vii).	Address of Institution
                        /// </summary>
                        public string AddressOfInstitution { get; set; }

                        /// <summary>
                        /// 34.(viii).	CountryName
                        /// Name of the country/specified territory outside India in which entity/institution is located
                        /// </summary>
                        public string CountryName { get; set; }

                        /// <summary>
                        /// 34.(ix).	Country code as per ISO 3166
                        /// Country code (excluding 91-India) as per ISO 3166
                        /// </summary>
                        public string CountryCodeExcludingIndia { get; set; }

                        /// <summary>
                        /// 34.(x).	ZipCode
                        /// Zip Code or Postal Code, as applicable, of the address of the country/specified territory outside India where entity/institution is located
                        /// </summary>
                        public string ZipCode { get; set; }

                        /// <summary>
                        /// 34.(xi).	Full name of the holder/s of the account appearing in the records of the entity/institution
                        /// </summary>
                        public string NameMentionedInAccnt { get; set; }

                        /// <summary>
                        /// 34.(xii).	Account number/ Unique number as allotted by the entity
                        /// </summary>
                        public string InstitutionAccountNumber { get; set; }

                        /// <summary>
                        /// 34.(xiii).	Peak balance or the highest investment during the period in respect of account
                        /// </summary>
                        public Int64 PeakBalanceOrInvestment { get; set; }

                        /// <summary>
                        /// Whether income accrued is taxable in your hands
                        /// </summary>
                        public string IncAccuredTaxFlag { get; set; }

                        /// <summary>
                        /// 34.(xv).	Total Gross amount of income accrued/received from the account during the period
                        /// </summary>
                        public Int64 IncAccuredInAcc { get; set; }

                        /// <summary>
                        /// Amount of income offered
                        /// </summary>
                        public Int64 IncOfferedAmt { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json finds this method by its name, ShouldSerialize plus the
                        /// property name, and calls it before writing IncOfferedAmt. If the
                        /// property is renamed and this method is not, the rule stops applying
                        /// without any error and the value is always written.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            // Only a non-zero amount is written. For example, 0 leaves the key out
                            // of the JSON, 1500 writes "IncOfferedAmt":1500, and -1500 is written
                            // because it is also non-zero. Int64 starts at 0, so an amount never
                            // set and an amount set to 0 give the same output.
                            if (IncOfferedAmt != 0)
                                return true;
                            else return false;
                        }

                        /// <summary>
                        /// Schedule where income is offered
                        /// </summary>
                        public string IncOfferedSch { get; set; }
                        /// <summary>
                        /// The serializer calls this before writing IncOfferedSch. It only controls
                        /// output, so reading JSON fills the property as usual.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            // A null or empty string leaves the key out, so null and "" give the
                            // same JSON. A string holding only spaces is not empty and is written
                            // as it is. After reading the JSON back, a missing key leaves the
                            // property null, not "".
                            if (string.IsNullOrEmpty(IncOfferedSch))
                                return false;
                            else return true;
                        }

                        /// <summary>
                        /// Item number of schedule where income is offered
                        /// </summary>
                        public string IncOfferedSchNo { get; set; }
                        /// <summary>
                        /// The serializer calls this by name before writing IncOfferedSchNo. It
                        /// follows the same rule as IncOfferedSch, so the two keys are left out in
                        /// the same cases.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            // A null or empty value leaves the key out. Whitespace-only text is
                            // still written.
                            if (string.IsNullOrEmpty(IncOfferedSchNo))
                                return false;
                            else return true;
                        }
                        #endregion
                    }

                    /// <summary>
                    /// 35. Schedule FA - Details of trust (not being trust in India) of which resident is a trustee
                    /// </summary>
                    public class DetailsOfTrustOutIndiaTrusteeJson
                    {
                        #region 35. Schedule FA - Details of trust (not being trust in India) of which resident is a trustee
                        /// <summary>
                        /// 35.(vii).	CountryName
                        /// Name of the country/specified territory outside India where trust is located
                        /// </summary>
                        public string CountryName { get; set; }

                        /// <summary>
                        /// 35.(viii).	Country code as per ISO 3166
                        /// Country code (excluding 91-India) as per ISO 3166
                        /// </summary>
                        public string CountryCodeExcludingIndia { get; set; }

                        /// <summary>
                        /// 35.(ix).	ZipCode
                        /// Zip Code or Postal Code, as applicable, of the address of the country/specified territory outside India where trust is located
                        /// </summary>
                        public string ZipCode { get; set; }

                        /// <summary>
                        /// Name of trust
                        /// </summary>
                        public string NameOfTrust { get; set; }

                        /// <summary>
                        /// Address of trust
                        /// </summary>
                        public string AddressOfTrust { get; set; }

                        /// <summary>
                        /// Name of other trustees
                        /// </summary>
                        public string NameOfOtherTrustees { get; set; }

                        /// <summary>
                        /// Address of other trustees
                        /// </summary>
                        public string AddressOfOtherTrustees { get; set; }

                        /// <summary>
                        /// Name of settlor
                        /// </summary>
                        public string NameOfSettlor { get; set; }

                        /// <summary>
                        /// Address of settlor
                        /// </summary>
                        public string AddressOfSettlor { get; set; }

                        /// <summary>
                        /// Name of beneficiaries
                        /// </summary>
                        public string NameOfBeneficiaries { get; set; }

                        /// <summary>
                        /// Address of beneficiaries
                        /// </summary>
                        public string AddressOfBeneficiaries { get; set; }

                        /// <summary>
                        /// Date since position held
                        /// </summary>
                        public string DateHeld { get; set; }

                        /// <summary>
                        /// Whether income derived is taxable in your hands
                        /// </summary>
                        public string IncDrvTaxFlag { get; set; }

                        /// <summary>
                        /// Income derived from the trust
                        /// </summary>
                        public Int64 IncDrvFromTrust { get; set; }
                        /// <summary>
                        /// This stops IncDrvFromTrust from being written as 0. IncDrvTaxFlag next
                        /// to it has no such method, so it is always written, even when null.
                        /// </summary>
                        public bool ShouldSerializeIncDrvFromTrust()
                        {
                            // Any non-zero value is written, negatives included. A value of 0
                            // leaves the key out, so a reader of the JSON sees a missing key, not
                            // 0.
                            if (IncDrvFromTrust != 0)
                                return true;
                            else return false;
                        }

                        /// <summary>
                        /// Amount of income offered
                        /// </summary>
                        public Int64 IncOfferedAmt { get; set; }
                        /// <summary>
                        /// Omission rule for IncOfferedAmt in the trust block. It matches the rule
                        /// in the signing-authority block, so both blocks give the same JSON for
                        /// the same values.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            // A value of 0 is never written. For example, 0 leaves the key out and
                            // 250000 writes "IncOfferedAmt":250000.
                            if (IncOfferedAmt != 0)
                                return true;
                            else return false;
                        }

                        /// <summary>
                        /// Schedule where income is offered
                        /// </summary>
                        public string IncOfferedSch { get; set; }
                        /// <summary>
                        /// Omission rule for IncOfferedSch in the trust block. It only affects
                        /// output.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            // A null or empty schedule leaves the key out. Any other text,
                            // whitespace included, is written.
                            if (string.IsNullOrEmpty(IncOfferedSch))
                                return false;
                            else return true;
                        }

                        /// <summary>
                        /// Item number of schedule where income is offered
                        /// </summary>
                        public string IncOfferedSchNo { get; set; }
                        /// <summary>
                        /// Omission rule for IncOfferedSchNo in the trust block. The property and
                        /// this method must keep the same name suffix for the rule to apply.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            // A null or empty item number leaves the key out. Otherwise it is
                            // written as it is.
                            if (string.IsNullOrEmpty(IncOfferedSchNo))
                                return false;
                            else return true;
                        }
                        #endregion
                    }

                    /// <summary>
                    /// 36. Schedule FA - Details of other sources of income from a country outside India
                    /// </summary>
                    public class DetailsOfOthSourcesIncOutsideIndiaJson
                    {
                        #region 36. Schedule FA - Details of other sources of income from a country outside India
                        /// <summary>
                        /// 36.(ii).	CountryName
                        /// Name of the country/specified territory outside India from where income is derived
                        /// </summary>
                        public string CountryName { get; set; }

                        /// <summary>
                        /// 36.(iii).	Country code as per ISO 3166
                        /// Country code (excluding 91-India) as per ISO 3166
                        /// </summary>
                        public string CountryCodeExcludingIndia { get; set; }

                        /// <summary>
                        /// 36.(iv).	ZipCode
                        /// Zip Code or Postal Code, as applicable, of the address of the country / specified territory outside India from where income is derived
                        /// </summary>
                        public string ZipCode { get; set; }

                        /// <summary>
                        /// Name of the person from whom income is derived
                        /// </summary>
                        public string NameOfPerson { get; set; }

                        /// <summary>
                        /// Address of the person from whom income is derived
                        /// </summary>
                        public string AddressOfPerson { get; set; }

                        /// <summary>
                        /// 36.(vii).	Total Gross amount of income derived during the period
                        /// </summary>
                        public Int64 IncDerived { get; set; }
                        /// <summary>
                        /// This keeps IncDerived out of the JSON when it is 0. NatureOfInc and
                        /// IncDrvTaxFlag in this class have no such method and are always written,
                        /// null included.
                        /// </summary>
                        public bool ShouldSerializeIncDerived()
                        {
                            // A non-zero amount, positive or negative, is written. A value of 0
                            // leaves the key out, because 0 cannot be told apart from an amount
                            // that was never set.
                            if (IncDerived != 0)
                                return true;
                            else return false;
                        }

                        /// <summary>
                        /// 36.(viii).	Nature of Income
                        /// </summary>
                        public string NatureOfInc { get; set; }

                        /// <summary>
                        /// 36.(ix).	Whether income derived is taxable in your hands
                        /// </summary>
                        public string IncDrvTaxFlag { get; set; }

                        /// <summary>
                        /// Amount of income offered
                        /// </summary>
                        public Int64 IncOfferedAmt { get; set; }
                        /// <summary>
                        /// Omission rule for IncOfferedAmt in the other-sources block. It matches
                        /// the other Schedule FA blocks.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            // Only a non-zero amount reaches the output. A value of 0 leaves the
                            // key out.
                            if (IncOfferedAmt != 0)
                                return true;
                            else return false;
                        }

                        /// <summary>
                        /// Schedule where income is offered
                        /// </summary>
                        public string IncOfferedSch { get; set; }
                        /// <summary>
                        /// Omission rule for IncOfferedSch in the other-sources block. It only
                        /// affects output.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            // A null or empty value leaves the key out. A whitespace-only value is
                            // still written.
                            if (string.IsNullOrEmpty(IncOfferedSch))
                                return false;
                            else return true;
                        }

                        /// <summary>
                        /// Item number of schedule where income is offered
                        /// </summary>
                        public string IncOfferedSchNo { get; set; }
                        /// <summary>
                        /// Omission rule for IncOfferedSchNo in the other-sources block.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            // A null or empty value leaves the key out. Any other text is written.
                            if (string.IsNullOrEmpty(IncOfferedSchNo))
                                return false;
                            else return true;
                        }
                        #endregion
                    }
                }


                /// <summary>
                /// Schedule GST
                /// </summary>
                public class ScheduleGSTJson
                {
                    /// <summary>
                    /// Schedule GST
                    /// </summary>
                    public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                    /// <summary>
                    /// Turnover or Gross Receipts for GSTIN(1..n)
                    /// </summary>
                    public class TurnoverGrsRcptForGSTINJson
                    {
                        /// <summary>
                        /// Turnover or Gross Receipts for GSTIN(1..n) -> GST Identification Number as allotted
                        /// </summary>
                        public string GSTINNo { get; set; }

                        /// <summary>
                        /// Turnover or Gross Receipts for GSTIN(1..n) -> Amount in Rupees (aggregate amount of turnover or gross receipts as reported in all e-Ways)
                        /// </summary>
                        public Int64 AmtTurnGrossRcptGSTIN { get; set; }

                    }
                }

                /// <summary>
                /// ITR 5 -> Part B-TI
                /// </summary>
                public class PartB_TIJson
                {
                    /// <summary>
                    /// ITR 5 -> Part B-TI -> Income from House Property
                    /// </summary>
                    public Int64 IncomeFromHP { get; set; }

                    /// <summary>
                    /// ITR 5 -> Part B-TI -> Profit or gains from business or profession
                    /// </summary>
                    public ProfBusGainJson ProfBusGain { get; set; }

                    /// <summary>
                    /// ITR 5 -> Part B-TI -> Capital Gain
                    /// </summary>
                    public CapGainJson CapGain { get; set; }

                    /// <summary>
                    /// ITR 5 -> Part B-TI -> Income from other sources
                    /// </summary>
                    public IncFromOSJson IncFromOS { get; set; }

                    /// <summary>
                    /// ITR 5 -> Part B-TI -> Total of head-wise income or loss
                    /// </summary>
                    public Int64 TotalTI { get; set; }

                    /// <summary>
                    /// ITR 5 -> Part B-TI -> Total loss of current year
                    /// </summary>
                    public Int64 CurrentYearLoss { get; set; }

                    /// <summary>
                    ///  ITR 5 -> Part B-TI -> Balance after set off current year losses
                    /// </summary>
                    public Int64 BalanceAfterSetoffLosses { get; set; }

                    /// <summary>
                    /// ITR 5 -> Part B-TI -> Brought forward losses set off
                    /// </summary>
                    public Int64 BroughtFwdLossesSetoff { get; set; }

                    /// <summary>
                    /// ITR 5 -> Part B-TI -> Gross total income
                    /// </summary>
                    public Int64 GrossTotalIncome { get; set; }

                    /// <summary>
                    ///  ITR 5 -> Part B-TI -> Income which is chargeable to tax at special rate u/s. 111A, 112, 112A, 115AD(1)(b)(iii), 1150AD(1)(iii), 115ACA, 115ATA
                    /// </summary>
                    public Int64 IncChargeTaxSplRate111A112 { get; set; }

                    /// <summary>
                    /// ITR 5 -> Part B-TI -> Deductions under Schedule VI-A
                    /// </summary>
                    public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }

                    /// <summary>
                    ///  ITR 5 -> Part B-TI -> Deductions under section 10AA
                    /// </summary>
                    public Int64 DeductionsUnder10Aor10AA { get; set; }

                    /// <summary>
                    /// ITR 5 -> Part B-TI -> Total Income
                    /// </summary>
                    public Int64 TotalIncome { get; set; }

                    /// <summary>
                    ///  ITR 5 -> Part B-TI -> Income which is chargeable to tax at special rates + 115ACC(2)(a)
                    /// </summary>
                    public Int64 IncChargeableTaxSplRates { get; set; }

                    /// <summary>
                    /// ITR 5 -> Part B-TI -> Net Agriculture Income or Other Income of the spouse or minor child and any such clubbed
                    /// </summary>
                    public Int64 NetAgricultureIncomeOrOtherIncomeForRate { get; set; }


                    /// <summary>
                    /// 19. Aggregate Income
                    /// (16-13-17+18)
                    /// </summary>
                    public Int64 AggregateIncome { get; set; }


                    /// <summary>
                    /// 20. Losses of current year to be carried forward
                    /// </summary>
                    public Int64 LossesOfCurrentYearCarriedFwd { get; set; }

                    /// <summary>
                    /// 21. Deemed Total Income under section 115JC
                    /// </summary>
                    public Int64 DeemedTotIncSec115JC { get; set; }

                    /// <summary>
                    /// 5 Profit or gains from business or profession
                    /// </summary>
                    public class ProfBusGainJson
                    {
                        /// <summary>
                        /// 5a. (A) Profit or gains from business or profession other than speculative business and specified business
                        /// </summary>
                        public Int64 ProfGainNoSpecBus { get; set; }

                        /// <summary>
                        /// 5b. (B) Profit or gains from specified business
                        /// </summary>
                        public Int64 ProfGainSpecBus { get; set; }

                        /// <summary>
                        /// 5c. (C) Profit or gains from speculative business
                        /// </summary>
                        public Int64 ProfGainSpecifiedBus { get; set; }

                        /// <summary>
                        /// 5d. (D) Income which is Chargeable to Tax at special Rates 44DA
                        /// </summary>
                        public Int64 IncChrgblTaxSplRate { get; set; }

                        /// <summary>
                        /// 5e. (E) Total profit or gains from business or profession
                        /// </summary>
                        public Int64 TotProfBusGain { get; set; }

                    }

                    /// <summary>
                    /// ITR 5 -> Part B-TI -> 6.Capital Gains
                    /// </summary>
                    public class CapGainJson
                    {
                        /// <summary>
                        /// ITR 5 -> Part B-TI -> 6.Capital Gains -> Short Term Capital Gains
                        /// </summary>
                        public ShortTermJson ShortTerm { get; set; }

                        /// <summary>
                        /// 6.(B)(a) Short Term Capital Gains
                        /// </summary>
                        public class ShortTermJson
                        {
                            /// <summary>
                            /// 6.(B)(a)(i)	Applicable to transactions covered u/s 111A (4)
                            /// </summary>
                            public Int64 ShortTerm15Per { get; set; }

                            /// <summary>
                            ///6.(B)(a)(ii) Applicable to transactions covered u/s 115AD(1)(iii)
                            /// </summary>
                            public Int64 ShortTerm30Per { get; set; }

                            /// <summary>
                            /// Any Other Short Term Capital Gains @ Applicable rates
                            /// </summary>
                            public Int64 ShortTermAppRate { get; set; }

                            /// <summary>
                            /// Any Other short term capital gains arising from transactions
                            /// of sale of equity shares, securities or unit etc.
                            ///(Covered u/s 115ACA)
                            /// </summary>
                            public Int64 ShortTermSplRateDTAA { get; set; }

                            /// <summary>
                            ///6.(B)(a)(v)	Total Short Term Capital Gains
                            /// </summary>
                            public Int64 TotalShortTerm { get; set; }
                        }

                        /// <summary>
                        /// ITR 5 -> Part B-TI -> 6.Capital Gains -> Long Term Capital Gains
                        /// </summary>
                        public LongTermJson LongTerm { get; set; }

                        /// <summary>
                        ///ITR 5 -> Part B-TI -> 6.Capital Gains -> Long Term Capital Gains -> 6.(C)(a) Long term capital gains other than (b) and (c) below
                        /// </summary>
                        public class LongTermJson
                        {
                            /// <summary>
                            /// 6.(C)(a)(i) Applicable to transactions covered u/s 112(1)(c)(iii)/112A
                            /// </summary>
                            public Int64 LongTerm10Per { get; set; }

                            /// <summary>
                            /// 6.(C)(a)(ii)(Any Other Long Term Capital Gains @ 20%)
                            /// </summary>
                            public Int64 LongTerm20Per { get; set; }

                            /// <summary>
                            /// Any Other long term capital gains arising from transactions 
                            /// of sale of equity shares, securities or unit etc. 
                            /// (Covered u/s 115ACA)
                            /// </summary>
                            public Int64 LongTermSplRateDTAA { get; set; }


                            /// <summary>
                            /// 6.(C)(a)(iv)Total Long Term Capital Gains
                            /// </summary>
                            public Int64 TotalLongTerm { get; set; }
                        }

                        /// <summary>
                        /// ITR 5 -> Part B-TI -> 6.Capital Gains -> Total Capital Gains
                        /// </summary>
                        public Int64 TotalCapGains { get; set; }
                    }

                    /// <summary>
                    /// ITR 5 -> Part B-TI -> 7. Income from other sources
                    /// </summary>
                    public class IncFromOSJson
                    {
                        /// <summary>
                        /// ITR 5 -> Part B-TI -> 7. Income from other sources 
                        /// 7(i)(a)	Income other than income from owning and maintaining race horses 
                        /// </summary>
                        public Int64 OtherSrcThanOwnRaceHorse { get; set; }

                        /// <summary>
                        /// ITR 5 -> Part B-TI -> 7. Income from other sources 
                        /// 7.(ii)	Income which is chargeable to tax at special rates included in 7(i) above
                        /// </summary>
                        public Int64 IncChargblSplRate { get; set; }

                        /// <summary>
                        /// ITR 5 -> Part B-TI -> 7. Income from other sources 
                        /// 7(i)(b) Income from owning and maintaining race horses}
                        /// </summary>
                        public Int64 FromOwnRaceHorse { get; set; }

                        /// <summary>
                        /// ITR 5 -> Part B-TI -> 7. Income from other sources 
                        /// 7.(iii)	Total income from other sources
                        /// </summary>
                        public Int64 TotIncFromOS { get; set; }
                    }
                    /// <summary>
                    /// ITR 5 -> Part B-TI -> 14 Deductions under Schedule VI-A
                    /// </summary>
                    public class DeductionsUndSchVIADtlJson
                    {
                        /// <summary>
                        /// ITR 5 -> Part B-TI -> 14 Deductions under Schedule VI-A -> 14. A
                        /// </summary>
                        public Int64 PartBchapterVIA { get; set; }

                        /// <summary>
                        /// ITR 5 -> Part B-TI -> 14 Deductions under Schedule VI-A -> 14. B  
                        /// </summary>
                        public Int64 PartCchapterVIA { get; set; }

                        /// <summary>
                        /// ITR 5 -> Part B-TI -> 14 Deductions under Schedule VI-A -> 14. C
                        /// </summary>
                        public Int64 TotDeductUndSchVIA { get; set; }

                    }
                }

                #region ITR 5 -> Part B-TTI
                /// <summary>
                /// ITR 5 -> Part B-TTI
                /// </summary>
                public class PartB_TTIJson
                {
                    /// <summary>
                    /// ITR 5 -> Part B-TTI -> Computation of Tax Liability 
                    /// </summary>
                    public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }

                    /// <summary>
                    /// ITR 5 -> Part B-TTI -> Taxes Paid
                    /// </summary>
                    public TaxPaidJson TaxPaid { get; set; }

                    /// <summary>
                    /// ITR 5 -> Part B-TTI -> Refund
                    /// </summary>
                    public RefundJSon Refund { get; set; }

                    /// <summary>
                    /// ITR 5 -> Part B-TTI -> Do you own or are you a beneficiary of any asset outside India?
                    /// </summary>
                    public string AssetOutsideIndiaFlg { get; set; }

                    /// <summary>
                    /// ITR 5 -> Part B-TTI -> Computation of Tax Liability
                    /// </summary>
                    public class ComputationOfTaxLiabilityJson
                    {
                        /// <summary>
                        /// Computation of Tax Liability -> Tax Payable on Deemed Total Income under section 115JC
                        /// </summary>
                        public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }

                        /// <summary>
                        /// Computation of Tax Liability -> Tax Payable on Normal Total Income
                        /// </summary>
                        public TaxPayableOnTIJson TaxPayableOnTI { get; set; }

                        /// <summary>
                        /// Gross Tax Payable
                        /// (Tax on Normal Income + Tax on Deemed Total Income under section 115JC)
                        /// </summary>
                        public Int64 GrossTaxPayable { get; set; }

                        /// <summary>
                        /// Gross Tax Payable (Tax on Normal Income)
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public GrossTaxPayJSon GrossTaxPay { get; set; }

                        /// <summary>
                        /// Computation of Tax Liability -> Tax Credit under section 115JD
                        /// </summary>
                        public Int64 CreditUS115JD { get; set; }

                        /// <summary>
                        /// Computation of Tax Liability -> Tax Paid under section 115JD
                        /// </summary>
                        public Int64 TaxPaidUnderCredit { get; set; }

                        /// <summary>
                        /// Computation of Tax Liability -> Tax Relief
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxReliefJson TaxRelief { get; set; }

                        /// <summary>
                        /// Computation of Tax Liability -> Net tax liability
                        /// </summary>
                        public Int64 NetTaxLiability { get; set; }

                        /// <summary>
                        /// Computation of Tax Liability -> Interest and Fee Payable
                        /// </summary>
                        public IntrstPayJson IntrstPay { get; set; }

                        /// <summary>
                        /// Aggregate of Tax and Interest Liability
                        /// </summary>
                        public Int64 AggregateTaxInterestLiability { get; set; }

                        /// <summary>
                        /// Computation of Tax Liability -> Tax Payable on Deemed Total Income under section 115JC
                        /// </summary>
                        public class TaxPayableOnDeemedTIJson
                        {
                            /// <summary>
                            /// Tax Payable on Deemed Total Income under section 115JC
                            /// </summary>
                            public Int64 TaxDeemedTISec115JC { get; set; }

                            /// <summary>
                            /// Surcharge on Tax on Deemed Total Income
                            /// </summary>
                            public Int64 Surcharge { get; set; }

                            /// <summary>
                            /// Health and Education Cess on Tax Payable and Surcharge
                            /// </summary>
                            public Int64 EducationCess { get; set; }

                            /// <summary>
                            /// Total tax, surcharge and cess on Deemed Total Income under section 115JC
                            /// </summary>
                            public Int64 TotalTax { get; set; }
                        }

                        /// <summary>
                        /// Computation of Tax Liability -> Tax Payable on Normal Total Income
                        /// </summary>
                        public class TaxPayableOnTIJson
                        {
                            /// <summary>
                            /// Tax payable on normal rates
                            /// </summary>
                            public Int64 TaxAtNormalRates { get; set; }

                            /// <summary>
                            /// Tax payable on special rates
                            /// </summary>
                            public Int64 TaxAtSpecialRates { get; set; }

                            /// <summary>
                            /// Rebate on agricultural income
                            /// </summary>
                            public Int64 RebateOnAgriInc { get; set; }

                            /// <summary>
                            /// Tax payable on total income
                            /// </summary>
                            public Int64 TaxPayableOnTotInc { get; set; }

                            /// <summary>
                            /// Surcharge on tax computed at points i(a) above
                            /// </summary>
                            public Int64 Surcharge25ofSI { get; set; }

                            /// <summary>
                            /// Surcharge on tax payable
                            /// </summary>
                            public Int64 SurchargeOnTaxPayable { get; set; }

                            /// <summary>
                            /// Surcharge on tax computed at points i(a) above (before adjusting for Marginal Relief)
                            /// </summary>
                            public Int64 Surcharge25ofSIBeforeMarginal { get; set; }

                            /// <summary>
                            /// Surcharge on tax payable (before adjusting for Marginal Relief)
                            /// </summary>
                            public Int64 SurchargeOnTaxPayableBeforeMarginal { get; set; }

                            /// <summary>
                            /// Total surcharge
                            /// </summary>
                            public Int64 TotalSurcharge { get; set; }

                            /// <summary>
                            /// Health and Education Cess on Tax Payable and Surcharge
                            /// </summary>
                            public Int64 EducationCess { get; set; }

                            /// <summary>
                            /// Gross tax liability
                            /// </summary>
                            public Int64 GrossTaxLiability { get; set; }
                        }

                        /// <summary>
                        /// Computation of Tax Liability -> Tax Relief
                        /// </summary>
                        public class TaxReliefJson
                        {
                            /// <summary>
                            /// Tax relief in respect of entirety of income offered for tax under section 90 or section 90A
                            /// </summary>
                            public Int64 Section90 { get; set; }

                            /// <summary>
                            /// Tax relief under section 91
                            /// </summary>
                            public Int64 Section91 { get; set; }

                            /// <summary>
                            /// Total tax relief
                            /// </summary>
                            public Int64 TotTaxRelief { get; set; }
                        }

                        /// <summary>
                        /// Computation of Tax Liability -> Interest and Fee Payable
                        /// </summary>
                        public class IntrstPayJson
                        {
                            /// <summary>
                            /// Interest for defaults in furnishing return of income under section 234A
                            /// </summary>
                            public Int64 IntrstPayUs234A { get; set; }

                            /// <summary>
                            /// Interest for defaults in payment of advance tax under section 234B
                            /// </summary>
                            public Int64 IntrstPayUs234B { get; set; }

                            /// <summary>
                            /// Interest for deferment of advance tax under section 234C
                            /// </summary>
                            public Int64 IntrstPayUs234C { get; set; }

                            /// <summary>
                            /// Late Filing fee 234F
                            /// </summary>
                            public Int64 LateFilingFee234F { get; set; }

                            /// <summary>
                            /// Total Interest and Fee Payable
                            /// </summary>
                            public Int64 TotalIntrstPay { get; set; }
                        }

                        /// <summary>
                        /// Gross Tax Payable (Tax on Normal Income)
                        /// </summary>
                        public class GrossTaxPayJSon
                        {
                            /// <summary>
                            /// Tax Payable on income
                            /// </summary>
                            public Int64 TaxInc17 { get; set; }

                            /// <summary>
                            /// Tax Payable deferred
                            /// </summary>
                            public Int64 TaxDeferred17 { get; set; }
                        }
                    }

                    /// <summary>
                    /// ITR 5 -> Part B-TTI -> Taxes Paid
                    /// </summary>
                    public class TaxPaidJson
                    {
                        /// <summary>
                        /// Taxes Paid -> Taxes Paid
                        /// </summary>
                        public TaxesPaidJson TaxesPaid { get; set; }

                        /// <summary>
                        /// Taxes Paid -> Balance Tax Payable
                        /// </summary>
                        public Int64 BalTaxPayable { get; set; }

                        /// <summary>
                        /// Taxes Paid details
                        /// </summary>
                        public class TaxesPaidJson
                        {
                            /// <summary>
                            /// Advance Tax
                            /// </summary>
                            public Int64 AdvanceTax { get; set; }

                            /// <summary>
                            /// TDS
                            /// </summary>
                            public Int64 TDS { get; set; }

                            /// <summary>
                            /// TCS
                            /// </summary>
                            public Int64 TCS { get; set; }

                            /// <summary>
                            /// Self Assessment Tax
                            /// </summary>
                            public Int64 SelfAssessmentTax { get; set; }

                            /// <summary>
                            /// Total Taxes Paid
                            /// </summary>
                            public Int64 TotalTaxesPaid { get; set; }
                        }
                    }

                    /// <summary>
                    /// ITR 5 -> Part B-TTI -> Refund
                    /// </summary>
                    public class RefundJSon
                    {
                        /// <summary>
                        /// Refund Due
                        /// </summary>
                        public Int64 RefundDue { get; set; }

                        /// <summary>
                        /// Bank Account Details of Refund
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public BankAccountDtlsJson BankAccountDtls { get; set; }

                        /// <summary>
                        /// Refund -> BankAccountDtls
                        /// </summary>
                        public class BankAccountDtlsJson
                        {
                            /// <summary>
                            /// Is one of the bank accounts held jointly?
                            /// </summary>
                            public string BankDtlsFlag { get; set; }

                            /// <summary>
                            /// Additional bank account details
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }

                            /// <summary>
                            /// Foreign bank details for refund
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }

                            /// <summary>
                            /// Refund -> AddtnlBankDetails
                            /// </summary>
                            public class AddtnlBankDetailsJson
                            {
                                /// <summary>
                                /// IFSC Code
                                /// </summary>
                                public string IFSCCode { get; set; }

                                /// <summary>
                                /// Bank Name
                                /// </summary>
                                public string BankName { get; set; }

                                /// <summary>
                                /// Bank Account Number
                                /// </summary>
                                public string BankAccountNo { get; set; }

                                /// <summary>
                                /// Use for Refund
                                /// </summary>
                                public string UseForRefund { get; set; }
                            }

                            /// <summary>
                            /// Refund -> ForeignBankDetails
                            /// </summary>
                            public class ForeignBankDetailsJson
                            {
                                /// <summary>
                                /// Swift Code
                                /// </summary>
                                public string SWIFTCode { get; set; }

                                /// <summary>
                                /// Bank Name
                                /// </summary>
                                public string BankName { get; set; }

                                /// <summary>
                                /// Country Code as per ISO 3166
                                /// </summary>
                                public string CountryCode { get; set; }

                                /// <summary>
                                /// IBAN (International Bank Account Number)
                                /// </summary>
                                public string IBAN { get; set; }
                            }
                        }
                    }
                }
                #endregion
                #region ITR 5 -> Schedule IT

                /// <summary>
                /// ITR 5 -> Schedule IT
                /// </summary>
                public class ScheduleITJson
                {
                    /// <summary>
                    /// ITR 5 -> Schedule IT -> JSON Tag: TaxPayment
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TaxPaymentJson> TaxPayment { get; set; }

                    /// <summary>
                    /// ITR 5 -> Schedule IT -> TotalTaxPayments
                    /// </summary>
                    public Int64 TotalTaxPayments { get; set; }

                    /// <summary>
                    /// ITR 5 -> Schedule IT -> JSON Tag: TaxPayment
                    /// </summary>
                    public class TaxPaymentJson
                    {
                        /// <summary>
                        /// ITR 5 -> Schedule IT -> JSON Tag: TaxPayment -> JSON Tag: BSRCode
                        /// </summary>
                        public string BSRCode { get; set; }

                        /// <summary>
                        /// ITR 5 -> Schedule IT -> JSON Tag: TaxPayment -> JSON Tag: DateDep
                        /// </summary>
                        public string DateDep { get; set; }

                        /// <summary>
                        /// ITR 5 -> Schedule IT -> JSON Tag: TaxPayment -> JSON Tag: SrlNoOfChaln
                        /// </summary>
                        public Int64 SrlNoOfChaln { get; set; }

                        /// <summary>
                        /// ITR 5 -> Schedule IT -> JSON Tag: TaxPayment -> JSON Tag: Amt
                        /// </summary>
                        public Int64 Amt { get; set; }


                        /// <summary>
                        /// ITR 5 -> Schedule IT -> JSON Tag: TaxPayment -> JSON Tag: PaymentType
                        /// </summary>
                        public string PaymentType { get; set; }
                        /// <summary>
                        /// The serializer calls this before writing PaymentType. The other
                        /// TaxPayment fields have no such method, so they are always written, with
                        /// 0 or null as needed.
                        /// </summary>
                        public bool ShouldSerializePaymentType()
                        {
                            // A null or empty PaymentType leaves the key out of each payment
                            // entry. Entries in the same list can therefore have different keys.
                            if (string.IsNullOrEmpty(PaymentType))
                                return false;
                            else return true;
                        }
                    }
                }
                #endregion
                #region ITR 5 -> Schedule TDS2

                /// <summary>
                /// ITR 5 -> Schedule TDS2
                /// </summary>
                public class ScheduleTDS2Json
                {
                    /// <summary>
                    /// ITR 5 -> Schedule TDS2 -> JSON Tag: TDSOthThanSalaryDtls
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }

                    /// <summary>
                    /// ITR 5 -> Schedule TDS2 -> JSON Tag: TotalTDSonOthThanSals
                    /// </summary>
                    public Int64 TotalTDSonOthThanSals { get; set; }

                    /// <summary>
                    /// ITR 5 -> Schedule TDS2 -> JSON Tag: TDSOthThanSalaryDtls
                    /// </summary>
                    public class TDSOthThanSalaryDtlsJson
                    {
                        /// <summary>
                        /// ITR 5 -> Schedule TDS2 -> JSON Tag: TDSOthThanSalaryDtls -> JSON Tag: TDSCreditName
                        /// </summary>
                        public string TDSCreditName { get; set; }

                        /// <summary>
                        /// ITR 5 -> Schedule TDS2 -> JSON Tag: TDSOthThanSalaryDtls -> JSON Tag: PANofOtherPerson
                        /// </summary>
                        public string PANofOtherPerson { get; set; }
                        /// <summary>
                        /// The serializer calls this before writing PANofOtherPerson in each TDS2
                        /// entry. TANOfDeductor and TDSCreditName have no such method, so they are
                        /// always written.
                        /// </summary>
                        public bool ShouldSerializePANofOtherPerson()
                        {
                            // A null or empty PAN leaves the key out. Any other text is written as
                            // it is, with no format check here.
                            if (string.IsNullOrEmpty(PANofOtherPerson))
                                return false;
                            else return true;
                        }
                        /// <summary>
                        /// ITR 5 -> Schedule TDS2 -> JSON Tag: TDSOthThanSalaryDtls -> JSON Tag: AadhaarOfOtherPerson
                        /// </summary>
                        public string AadhaarOfOtherPerson { get; set; }

                        /// <summary>
                        /// The serializer calls this before writing AadhaarOfOtherPerson. It is
                        /// checked separately from the PAN, so an entry can have either key, both,
                        /// or neither.
                        /// </summary>
                        public bool ShouldSerializeAadhaarOfOtherPerson()
                        {
                            // A null or empty value leaves the key out. Otherwise the text is
                            // written as it is.
                            if (string.IsNullOrEmpty(AadhaarOfOtherPerson))
                                return false;
                            else return true;
                        }

                        /// <summary>
                        /// ITR 5 -> Schedule TDS2 -> JSON Tag: TDSOthThanSalaryDtls -> JSON Tag: TANOfDeductor
                        /// </summary>
                        public string TANOfDeductor { get; set; }

                        /// <summary>
                        /// ITR 5 -> Schedule TDS2 -> JSON Tag: TDSOthThanSalaryDtls -> JSON Tag: DeductedYr
                        /// </summary>
                        public Int64 DeductedYr { get; set; }

                        /// <summary>
                        /// The serializer calls this before writing DeductedYr in each TDS2 entry.
                        /// </summary>
                        public bool ShouldSerializeDeductedYr()
                        {
                            // A year of 0, which is also the Int64 default, leaves the key out.
                            // Any non-zero number is written, even one that is not a plausible
                            // year.
                            if (DeductedYr != 0)
                                return true;
                            else return false;
                        }

                        /// <summary>
                        /// ITR 5 -> Schedule TDS2 -> JSON Tag: TDSOthThanSalaryDtls -> JSON Tag: BroughtFwdTDSAmt
                        /// </summary>
                        public Int64 BroughtFwdTDSAmt { get; set; }

                        /// <summary>
                        /// ITR 5 -> Schedule TDS2 -> JSON Tag: TDSOthThanSalaryDtls -> JSON Tag: TaxDeductCreditDtls - For Other Person Than Salary
                        /// </summary>
                        public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                        /// <summary>
                        /// ITR 5 -> Schedule TDS2 -> JSON Tag: TDSOthThanSalaryDtls -> JSON Tag: GrossAmount
                        /// </summary>
                        public Int64 GrossAmount { get; set; }

                        /// <summary>
                        /// The serializer calls this before writing GrossAmount. BroughtFwdTDSAmt
                        /// and AmtCarriedFwd in this class have no such method, so they are written
                        /// even when 0.
                        /// </summary>
                        public bool ShouldSerializeGrossAmount()
                        {
                            // Only a non-zero GrossAmount is written. For example, 0 leaves the
                            // key out and 84000 writes "GrossAmount":84000.
                            if (GrossAmount != 0)
                                return true;
                            else return false;
                        }

                        /// <summary>
                        /// ITR 5 -> Schedule TDS2 -> JSON Tag: TDSOthThanSalaryDtls -> JSON Tag: HeadOfIncome
                        /// </summary>
                        public string HeadOfIncome { get; set; }
                        /// <summary>
                        /// The serializer calls this before writing HeadOfIncome in each TDS2
                        /// entry.
                        /// </summary>
                        public bool ShouldSerializeHeadOfIncome()
                        {
                            // A null or empty head leaves the key out. Other text is written as it
                            // is.
                            if (string.IsNullOrEmpty(HeadOfIncome))
                                return false;
                            else return true;
                        }
                        /// <summary>
                        /// ITR 5 -> Schedule TDS2 -> JSON Tag: TDSOthThanSalaryDtls -> JSON Tag: AmtCarriedFwd
                        /// </summary>
                        public Int64 AmtCarriedFwd { get; set; }
                    }
                }
                #endregion

                #region ITR 5 -> Schedule TDS3

                /// <summary>
                /// ITR 5 -> Schedule TDS3
                /// </summary>
                public class ScheduleTDS3Json
                {
                    /// <summary>
                    /// ITR 5 -> Schedule TDS3 -> JSON Tag: TDS3onOthThanSalDtls
                    /// </summary>
                    public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }

                    /// <summary>
                    /// ITR 5 -> Schedule TDS3 -> JSON Tag: TotalTDS3OnOthThanSal
                    /// </summary>
                    public Int64 TotalTDS3OnOthThanSal { get; set; }

                    /// <summary>
                    /// ITR 5 -> Schedule TDS3 -> JSON Tag: TDS3onOthThanSalDtls
                    /// </summary>
                    public class TDS3onOthThanSalDtlsJson
                    {
                        /// <summary>
                        /// ITR 5 -> Schedule TDS3 -> JSON Tag: TDS3onOthThanSalDtls -> JSON Tag: TDSCreditName
                        /// </summary>
                        public string TDSCreditName { get; set; }

                        /// <summary>
                        /// ITR 5 -> Schedule TDS3 -> JSON Tag: TDS3onOthThanSalDtls -> JSON Tag: PANofOtherPerson
                        /// </summary>
                        public string PANofOtherPerson { get; set; }

                        /// <summary>
                        /// The serializer calls this before writing PANofOtherPerson in each TDS3
                        /// entry. The rule matches the one in TDS2.
                        /// </summary>
                        public bool ShouldSerializePANofOtherPerson()
                        {
                            // A null or empty PAN leaves the key out. Any other text is written.
                            if (string.IsNullOrEmpty(PANofOtherPerson))
                                return false;
                            else return true;
                        }

                        /// <summary>
                        /// ITR 5 -> Schedule TDS3 -> JSON Tag: TDS3onOthThanSalDtls -> JSON Tag: AadhaarOfOtherPerson
                        /// </summary>
                        public string AadhaarOfOtherPerson { get; set; }

                        /// <summary>
                        /// The serializer calls this before writing AadhaarOfOtherPerson in TDS3.
                        /// It is checked on its own, apart from the PAN check above.
                        /// </summary>
                        public bool ShouldSerializeAadhaarOfOtherPerson()
                        {
                            // A null or empty value leaves the key out. Otherwise it is written.
                            if (string.IsNullOrEmpty(AadhaarOfOtherPerson))
                                return false;
                            else return true;
                        }

                        /// <summary>
                        /// ITR 5 -> Schedule TDS3 -> JSON Tag: TDS3onOthThanSalDtls -> JSON Tag: PANOfBuyerTenant
                        /// </summary>
                        public string PANOfBuyerTenant { get; set; }

                        /// <summary>
                        /// ITR 5 -> Schedule TDS3 -> JSON Tag: TDS3onOthThanSalDtls -> JSON Tag: AadhaarOfBuyerTenant
                        /// </summary>
                        public string AadhaarOfBuyerTenant { get; set; }

                        /// <summary>
                        /// The serializer calls this before writing AadhaarOfBuyerTenant.
                        /// PANOfBuyerTenant has no such method, so it is always written, null
                        /// included, while the Aadhaar key can be left out.
                        /// </summary>
                        public bool ShouldSerializeAadhaarOfBuyerTenant()
                        {
                            // A null or empty value leaves the key out. Any other text is written
                            // as it is.
                            if (string.IsNullOrEmpty(AadhaarOfBuyerTenant))
                                return false;
                            else return true;
                        }

                        /// <summary>
                        /// ITR 5 -> Schedule TDS3 -> JSON Tag: TDS3onOthThanSalDtls -> JSON Tag: DeductedYr
                        /// </summary>
                        public Int64 DeductedYr { get; set; }

                        /// <summary>
                        /// The serializer calls this before writing DeductedYr in each TDS3 entry.
                        /// </summary>
                        public bool ShouldSerializeDeductedYr()
                        {
                            // A year of 0, the default, leaves the key out. Any non-zero number is
                            // written.
                            if (DeductedYr != 0)
                                return true;
                            else return false;
                        }

                        /// <summary>
                        /// ITR 5 -> Schedule TDS3 -> JSON Tag: TDS3onOthThanSalDtls -> JSON Tag: BroughtFwdTDSAmt
                        /// </summary>
                        public Int64 BroughtFwdTDSAmt { get; set; }

                        /// <summary>
                        /// In TDS3, BroughtFwdTDSAmt has an omission rule, unlike the field of the
                        /// same name in TDS2, which is always written. Changing one class does not
                        /// change the other.
                        /// </summary>
                        public bool ShouldSerializeBroughtFwdTDSAmt()
                        {
                            // A brought-forward amount of 0 leaves the key out. Any non-zero
                            // amount, negatives included, is written.
                            if (BroughtFwdTDSAmt != 0)
                                return true;
                            else return false;
                        }

                        /// <summary>
                        /// ITR 5 -> Schedule TDS3 -> JSON Tag: TDS3onOthThanSalDtls -> JSON Tag: TaxDeductCreditDtls - For Other Person Than Salary
                        /// </summary>
                        public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                        /// <summary>
                        /// ITR 5 -> Schedule TDS3 -> JSON Tag: TDS3onOthThanSalDtls -> JSON Tag: GrossAmount
                        /// </summary>
                        public Int64 GrossAmount { get; set; }

                        /// <summary>
                        /// The serializer calls this before writing GrossAmount in each TDS3 entry.
                        /// AmtCarriedFwd has no such method and is always written.
                        /// </summary>
                        public bool ShouldSerializeGrossAmount()
                        {
                            // Only a non-zero GrossAmount is written. A value of 0 leaves the key
                            // out.
                            if (GrossAmount != 0)
                                return true;
                            else return false;
                        }

                        /// <summary>
                        /// ITR 5 -> Schedule TDS3 -> JSON Tag: TDS3onOthThanSalDtls -> JSON Tag: HeadOfIncome
                        /// </summary>
                        public string HeadOfIncome { get; set; }
                        /// <summary>
                        /// The serializer calls this before writing HeadOfIncome in each TDS3
                        /// entry.
                        /// </summary>
                        public bool ShouldSerializeHeadOfIncome()
                        {
                            // A null or empty head leaves the key out. Other text is written.
                            if (string.IsNullOrEmpty(HeadOfIncome))
                                return false;
                            else return true;
                        }
                        /// <summary>
                        /// ITR 5 -> Schedule TDS3 -> JSON Tag: TDS3onOthThanSalDtls -> JSON Tag: AmtCarriedFwd
                        /// </summary>
                        public Int64 AmtCarriedFwd { get; set; }
                    }
                }
                #endregion

                #region ITR 5 -> Schedule TCS

                /// <summary>
                /// ITR 5 -> Schedule TCS
                /// </summary>
                public class ScheduleTCSJson
                {
                    /// <summary>
                    /// ITR 5 -> Schedule TCS -> JSON Tag: TCSDetails
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TCSDetailsJson> TCSDetails { get; set; }

                    /// <summary>
                    ///  ITR 5 -> Schedule TCS -> JSON Tag: TotalSchTCS 
                    /// </summary>
                    public Int64 TotalSchTCS { get; set; }

                    /// <summary>
                    /// ITR 5 -> Schedule TCS -> TCSDetails
                    /// </summary>
                    public class TCSDetailsJson
                    {
                        /// <summary>
                        /// ITR 5 -> Schedule TCS -> JSON Tag: TCSDetails -> JSON Tag: EmployerOrDeductorOrCollectDetl
                        /// </summary>
                        public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                        /// <summary>
                        /// ITR 5 -> Schedule TCS -> JSON Tag: TCSDetails -> JSON Tag: DeductedYr
                        /// </summary>
                        public Int64 DeductedYr { get; set; }

                        /// <summary>
                        /// The serializer calls this before writing DeductedYr in each TCS entry.
                        /// TotalTCS, AmtTCSClaimedThisYear and AmtCarriedFwd have no such method
                        /// and are written even when 0.
                        /// </summary>
                        public bool ShouldSerializeDeductedYr()
                        {
                            // A year of 0 leaves the key out. Any non-zero number is written.
                            if (DeductedYr != 0)
                                return true;
                            else return false;
                        }

                        /// <summary>
                        /// ITR 5 -> Schedule TCS -> JSON Tag: TCSDetails -> JSON Tag: BroughtFwdTCSAmt
                        /// </summary>
                        public Int64 BroughtFwdTCSAmt { get; set; }

                        /// <summary>
                        /// The serializer calls this before writing BroughtFwdTCSAmt in each TCS
                        /// entry.
                        /// </summary>
                        public bool ShouldSerializeBroughtFwdTCSAmt()
                        {
                            // A value of 0 leaves the key out. For example, 0 writes nothing and
                            // 1200 writes "BroughtFwdTCSAmt":1200.
                            if (BroughtFwdTCSAmt != 0)
                                return true;
                            else return false;
                        }

                        /// <summary>
                        /// ITR 5 -> Schedule TCS -> JSON Tag: TCSDetails -> JSON Tag: TotalTCS
                        /// </summary>
                        public Int64 TotalTCS { get; set; }


                        /// <summary>
                        /// ITR 5 -> Schedule TCS -> JSON Tag: TCSDetails -> JSON Tag: AmtTCSClaimedThisYear
                        /// </summary>
                        public Int64 AmtTCSClaimedThisYear { get; set; }

                        /// <summary>
                        /// ITR 5 -> Schedule TCS -> JSON Tag: TCSDetails -> JSON Tag: AmtCarriedFwd
                        /// </summary>
                        public Int64 AmtCarriedFwd { get; set; }
                    }
                }
                #endregion

                #region ITR 5 -> Verification
                /// <summary>
                /// ITR 5 -> Verification
                /// </summary>
                public class VerificationJson
                {
                    /// <summary>
                    /// ITR 5 -> Verification -> Declaration
                    /// </summary>
                    public DeclarationJSon Declaration { get; set; }

                    /// <summary>
                    /// ITR 5 -> Verification -> Declaration
                    /// </summary>
                    public class DeclarationJSon
                    {
                        /// <summary>
                        /// ITR 5 -> Verification -> Declaration -> Assessee Name
                        /// </summary>
                        public string AssesseeVerName { get; set; }

                        /// <summary>
                        /// ITR 5 -> Verification -> Declaration -> JSON Tag :FatherName
                        /// </summary>
                        public string FatherName { get; set; }

                        /// <summary>
                        /// ITR 5 -> Verification -> Declaration -> PAN
                        /// </summary>
                        public string AssesseeVerPAN { get; set; }

                        /// <summary>
                        /// ITR 5 -> Verification -> Declaration -> Designation
                        /// </summary>
                        public string Capacity { get; set; }

                    }
                }
                #endregion

                #region ITR 5 -> AddressDetail_80G
                /// <summary>
                /// AddressDetail_80G Json
                /// </summary>
                public class AddressDetail80GJson
                {
                    /// <summary>
                    /// AddressDetail_80G -> AddrDetail
                    /// </summary>
                    public string AddrDetail { get; set; }

                    /// <summary>
                    /// AddressDetail_80G -> CityOrTownOrDistrict
                    /// </summary>
                    public string CityOrTownOrDistrict { get; set; }

                    /// <summary>
                    /// AddressDetail_80G -> StateCode
                    /// </summary>
                    public string StateCode { get; set; }

                    /// <summary>
                    /// AddressDetail_80G -> PinCode
                    /// </summary>
                    public Int64 PinCode { get; set; }

                }
                #endregion

                #region ITR 5 -> OthersInc
                /// <summary>
                /// ITR 5 -> OthersInc
                /// </summary>
                public class OthersIncJson
                {
                    /// <summary>
                    /// ITR 5 -> OthersInc -> OthersIncDtls
                    /// </summary>
                    public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                    /// <summary>
                    /// ITR 5 -> OthersInc -> OthersIncDtls
                    /// </summary>
                    public class OthersIncDtlsJson
                    {
                        /// <summary>
                        /// ITR 5 -> OthersInc -> OthersIncDtls -> NatureExempt
                        /// </summary>
                        public string NatureExempt { get; set; }
                        /// <summary>
                        /// The serializer calls this before writing NatureExempt. OthNatOfInc and
                        /// OthAmount have no such method and are always written, 0 and null
                        /// included.
                        /// </summary>
                        public bool ShouldSerializeNatureExempt()
                        {
                            // A null or empty NatureExempt leaves the key out of that entry. Other
                            // text is written as it is.
                            if (string.IsNullOrEmpty(NatureExempt))
                                return false;
                            else return true;
                        }

                        /// <summary>
                        /// ITR 5 -> OthersInc -> OthersIncDtls -> OthNatOfInc
                        /// </summary>
                        public string OthNatOfInc { get; set; }

                        /// <summary>
                        /// ITR 5 -> OthersInc -> OthersIncDtls -> OthAmount
                        /// </summary>
                        public Int64 OthAmount { get; set; }
                    }
                }
                #endregion

                #region ITR 5 -> ScheduleUnutilizedCg
                /// <summary>
                /// ITR 5 -> ScheduleUnutilizedCg
                /// </summary>
                public class UnutilizedCgJson
                {
                    /// <summary>
                    /// ITR 5 -> ScheduleUnutilizedCg -> UnutilizedCgPrvYrDtls
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                    /// <summary>
                    /// ITR 5 -> ScheduleUnutilizedCg -> UnutilizedCgPrvYrDtls
                    /// </summary>
                    public class UnutilizedCgPrvYrDtlsJson
                    {
                        /// <summary>
                        /// ITR 5 -> ScheduleUnutilizedCg -> UnutilizedCgPrvYrDtls -> PrvYrInWhichAsstTrnsfrd
                        /// </summary>
                        public string PrvYrInWhichAsstTrnsfrd { get; set; }

                        /// <summary>
                        /// ITR 5 -> ScheduleUnutilizedCg -> UnutilizedCgPrvYrDtls -> SectionClmd
                        /// </summary>
                        public string SectionClmd { get; set; }

                        /// <summary>
                        /// ITR 5 -> ScheduleUnutilizedCg -> UnutilizedCgPrvYrDtls -> YrInWhichAssetAcq
                        /// </summary>
                        public string YrInWhichAssetAcq { get; set; }

                        /// <summary>
                        /// ITR 5 -> ScheduleUnutilizedCg -> UnutilizedCgPrvYrDtls -> AmtUtilized
                        /// </summary>
                        public Int64 AmtUtilized { get; set; }

                        /// <summary>
                        /// ITR 5 -> ScheduleUnutilizedCg -> UnutilizedCgPrvYrDtls -> AmtUnutilized
                        /// </summary>
                        public Int64 AmtUnutilized { get; set; }
                    }
                }
                #endregion

                #region ITR 5 -> TrnsfImmblPrprty

                /// <summary>
                /// ITR 5 -> TrnsfImmblPrprty
                /// </summary>
                public class TrnsfImmblPrprtyJson
                {
                    /// <summary>
                    /// ITR 5 -> TrnsfImmblPrprty -> TrnsfImmblPrprtyDtls
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                    /// <summary>
                    /// ITR 5 -> TrnsfImmblPrprty -> TrnsfImmblPrprtyDtls
                    /// </summary>
                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        /// <summary>
                        /// ITR 5 -> TrnsfImmblPrprty -> TrnsfImmblPrprtyDtls -> NameOfBuyer
                        /// </summary>
                        public string NameOfBuyer { get; set; }

                        /// <summary>
                        /// ITR 5 -> TrnsfImmblPrprty -> TrnsfImmblPrprtyDtls -> PANofBuyer
                        /// </summary>
                        public string PANofBuyer { get; set; }
                        /// <summary>
                        /// The serializer calls this before writing PANofBuyer. The check is
                        /// written the other way round from the rest of the file, but it means the
                        /// same thing: write only non-empty text.
                        /// </summary>
                        public bool ShouldSerializePANofBuyer()
                        {
                            // The key is written only when the PAN is neither null nor empty.
                            // Whitespace-only text counts as non-empty and is written.
                            if (!string.IsNullOrEmpty(PANofBuyer))
                                return true;
                            else return false;
                        }

                        /// <summary>
                        /// ITR 5 -> TrnsfImmblPrprty -> TrnsfImmblPrprtyDtls -> AaadhaarOfBuyer
                        /// </summary>
                        public string AaadhaarOfBuyer { get; set; }

                        /// <summary>
                        /// The serializer calls this before writing AaadhaarOfBuyer. The method
                        /// name must keep the property's spelling exactly, triple "a" included, or
                        /// the rule stops applying.
                        /// </summary>
                        public bool ShouldSerializeAaadhaarOfBuyer()
                        {
                            // The key is written only for non-null, non-empty text. The PAN and
                            // Aadhaar checks are separate, so a buyer entry can have either key,
                            // both, or neither.
                            if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                                return true;
                            else return false;
                        }

                        /// <summary>
                        /// ITR 5 -> TrnsfImmblPrprty -> TrnsfImmblPrprtyDtls -> PercentageShare
                        /// </summary>
                        public float PercentageShare { get; set; }

                        /// <summary>
                        /// ITR 5 -> TrnsfImmblPrprty -> TrnsfImmblPrprtyDtls -> Amount
                        /// </summary>
                        public Int64 Amount { get; set; }

                        /// <summary>
                        /// ITR 5 -> TrnsfImmblPrprty -> TrnsfImmblPrprtyDtls -> AddressOfProperty
                        /// </summary>
                        public string AddressOfProperty { get; set; }

                        /// <summary>
                        /// ITR 5 -> TrnsfImmblPrprty -> TrnsfImmblPrprtyDtls -> StateCode
                        /// </summary>
                        public string StateCode { get; set; }

                        /// <summary>
                        /// ITR 5 -> TrnsfImmblPrprty -> TrnsfImmblPrprtyDtls -> PinCode
                        /// </summary>
                        public Int64 PinCode { get; set; }
                    }
                }
                #endregion

                #region ScheduleNRIDTAA

                /// <summary>
                /// ITR 5 -> NRICgDTAA
                /// </summary>
                public class NRICgDTAAJson
                {
                    /// <summary>
                    /// ITR 5 -> NRICgDTAA -> NRIDTAADtls
                    /// </summary>
                    public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                    /// <summary>
                    /// ITR 5 -> NRICgDTAA -> NRIDTAADtls
                    /// </summary>
                    public class NRIDTAADtlsJson
                    {
                        /// <summary>
                        /// ITR 5 -> NRICgDTAA -> NRIDTAADtls -> DTAAamt
                        /// </summary>
                        public Int64 DTAAamt { get; set; }

                        /// <summary>
                        /// ITR 5 -> NRICgDTAA -> NRIDTAADtls -> ItemNoincl
                        /// </summary>
                        public string ItemNoincl { get; set; }

                        /// <summary>
                        /// ITR 5 -> NRICgDTAA -> NRIDTAADtls -> CountryName
                        /// </summary>
                        public string CountryName { get; set; }

                        /// <summary>
                        /// ITR 5 -> NRICgDTAA -> NRIDTAADtls -> CountryCode
                        /// </summary>
                        public string CountryCode { get; set; }

                        /// <summary>
                        /// ITR 5 -> NRICgDTAA -> NRIDTAADtls -> DTAAarticle
                        /// </summary>
                        public string DTAAarticle { get; set; }

                        /// <summary>
                        /// ITR 5 -> NRICgDTAA -> NRIDTAADtls -> RateAsPerTreaty
                        /// </summary>
                        public float RateAsPerTreaty { get; set; }

                        /// <summary>
                        /// ITR 5 -> NRICgDTAA -> NRIDTAADtls -> TaxRescertifiedFlag
                        /// </summary>
                        public string TaxRescertifiedFlag { get; set; }

                        /// <summary>
                        /// ITR 5 -> NRICgDTAA -> NRIDTAADtls -> SecITAct
                        /// </summary>
                        public string SecITAct { get; set; }

                        /// <summary>
                        /// ITR 5 -> NRICgDTAA -> NRIDTAADtls -> RateAsPerITAct
                        /// </summary>
                        public float RateAsPerITAct { get; set; }

                        /// <summary>
                        /// ITR 5 -> NRICgDTAA -> NRIDTAADtls -> ApplicableRate
                        /// </summary>
                        public float ApplicableRate { get; set; }
                    }
                }
                #endregion

                #region 
                public partial class EquityOrUnitSec94TypeMFonSTTJson
                {
                    /// <summary>
                    /// Full value of consideration
                    /// </summary>
                    public Int64 FullConsideration { get; set; }

                    /// <summary>
                    /// Deductions u/s 48
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductSec48Json DeductSec48 { get; set; }

                    /// <summary>
                    /// Balance
                    /// </summary>
                    public Int64 BalanceCG { get; set; }

                    /// <summary>
                    /// Loss u/s 94(7) or 94(8)
                    /// </summary>
                    public Int64 LossSec94of7Or94of8 { get; set; }

                    /// <summary>
                    /// Capital Gain on Assets
                    /// </summary>
                    public Int64 CapgainonAssets { get; set; }
                }
                #endregion
            }
        }
    }
}

/*
 * Defines the object tree that Newtonsoft.Json turns into JSON for several ITR 5 schedules: 115TD,
 * FSI, TR1, FA, GST, Part B-TI and Part B-TTI. The caller fills the nested objects and hands the
 * root to the serializer. Each property name becomes its JSON key as written, since none of them
 * is renamed. Keys are dropped in two ways: JsonProperty with NullValueHandling.Ignore drops a
 * null object or list, and ShouldSerialize methods drop an empty string or a zero number. Under
 * default settings, every other property is written even when it is 0 or null. Nothing here
 * computes or checks a value.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Converters;
using System.Collections.Generic;
using System.Security.Cryptography;


namespace BriteRex.API21
{
    /*API Class to create the JSON for ITR 5*/
    public partial class ITR5_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class Schedule115TDJson
                {
                    /// <summary>
                    /// The three amounts have no ShouldSerialize method and no JsonProperty
                    /// attribute, so under default settings they are written even when they are 0.
                    /// </summary>
                    public long AddIncIntstPayb { get; set; }
                    public long TaxIntstPaid { get; set; }
                    public long NetPaybleRefble { get; set; }
                    /// <summary>
                    /// NullValueHandling.Ignore leaves the DepositofTaxAccInc key out when the
                    /// reference is null. An instance whose list is null still serializes, as an
                    /// empty JSON object.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }


                    /// <summary>
                    /// Wraps the list of deposit entries. The C# class names of nested types never
                    /// appear in the JSON; only the property names do.
                    /// </summary>
                    public class DepositofTaxAccIncJson
                    {
                        /// <summary>
                        /// When the list is null the key is omitted. An empty list is still written
                        /// as [], so set the list to null rather than leaving it empty when there
                        /// are no deposits.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }
                        /// <summary>
                        /// One deposit entry. All five members are written under default settings,
                        /// with null strings appearing as null.
                        /// </summary>
                        public class DepositofTaxAccIncDtlsJson
                        {
                            /// <summary>
                            /// DateDep is a plain string. The serializer passes it through
                            /// unchanged, so the caller must supply the date already in the format
                            /// the target schema expects.
                            /// </summary>
                            public string DateDep { get; set; }
                            public string NameBankBranch { get; set; }
                            public string BSRCode { get; set; }
                            /// <summary>
                            /// A long cannot keep leading zeros, so a challan serial "00012" parsed
                            /// into this field is written as 12.
                            /// </summary>
                            public long SrlNoOfChaln { get; set; }
                            public long Amount { get; set; }
                        }
                    }
                }

                /// <summary>
                /// Holds one entry per country for foreign-source income, with the income split
                /// into four heads plus a country total.
                /// </summary>
                public class ScheduleFSIJson
                {
                    #region "Json for Schedule FSI"
                    /// <summary>
                    /// This list has no NullValueHandling attribute, so under default settings a
                    /// null list is written as "ScheduleFSIDtls": null rather than being omitted.
                    /// </summary>
                    public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                    public class ScheduleFSIDtlsJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string TaxIdentificationNo { get; set; }
                        /// <summary>
                        /// The four income heads share ScheduleFSIIncType. Any head left null is
                        /// written as null instead of an object with zeros, so the caller should
                        /// create each head it wants to send.
                        /// </summary>
                        public ScheduleFSIIncType IncFromHP { get; set; }
                        public ScheduleFSIIncType IncFromBusiness { get; set; }
                        public ScheduleFSIIncType IncCapGain { get; set; }
                        public ScheduleFSIIncType IncOthSrc { get; set; }
                        /// <summary>
                        /// TotalCountryWise uses its own class, which repeats the four amounts but
                        /// has no DTAAReliefUs90or90A member. The totals object therefore can never
                        /// carry that key.
                        /// </summary>
                        public TotalcountrywiseJSon TotalCountryWise { get; set; }

                        #region Sub Class
                        /// <summary>
                        /// Holds the amounts for one income head in one country. The four amounts
                        /// are plain longs, and only the relief-section string can be left out.
                        /// </summary>
                        public class ScheduleFSIIncType
                        {
                            public long IncFrmOutsideInd { get; set; }
                            public long TaxPaidOutsideInd { get; set; }
                            public long TaxPayableinInd { get; set; }
                            public long TaxReliefinInd { get; set; }
                            public string DTAAReliefUs90or90A { get; set; }
                            /// <summary>
                            /// Json.NET finds this method by its name, ShouldSerialize plus the
                            /// property name; it is public, returns bool and takes no parameters.
                            /// Because it returns false for null or "", the key is left out. A
                            /// value of " " is not empty, so it is still written.
                            /// </summary>
                            public bool ShouldSerializeDTAAReliefUs90or90A()
                            {
                                if (string.IsNullOrEmpty(DTAAReliefUs90or90A)) return false;
                                else return true;
                            }
                        }

                        /// <summary>
                        /// Has the same four amount fields as ScheduleFSIIncType, with nothing that
                        /// suppresses them, so each is written even when 0.
                        /// </summary>
                        public class TotalcountrywiseJSon {
                            public long IncFrmOutsideInd { get; set; }
                            public long TaxPaidOutsideInd { get; set; }
                            public long TaxPayableinInd { get; set; }
                            public long TaxReliefinInd { get; set; }
                        }
                        #endregion Sub Class

                    }
                    #endregion Json for Schedule FSI

                }
                
                /// <summary>
                /// Holds the foreign tax relief summary: a per-country list, four totals and three
                /// optional fields, each guarded by its own ShouldSerialize method.
                /// </summary>
                public class ScheduleTR1Json
                {
                    #region "Json for Schedule TR1"
                    /// <summary>
                    /// A null ScheduleTR list is omitted. An empty list still appears as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleTRJson> ScheduleTR { get; set; }
                    /// <summary>
                    /// These totals are plain values set by the caller. Nothing here sums the
                    /// ScheduleTR entries, so they can disagree with the list unless the caller
                    /// keeps them in step.
                    /// </summary>
                    public long TotalTaxOutsideIndia { get; set; }
                    public long TotalTaxReliefOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndiaDTAA { get; set; }
                    public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                    public string TaxPaidOutsideIndFlg { get; set; }
                    /// <summary>
                    /// Drops TaxPaidOutsideIndFlg when it is null or "". Any other text, including
                    /// whitespace, is written as given.
                    /// </summary>
                    public bool ShouldSerializeTaxPaidOutsideIndFlg()
                    {
                        if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg)) return false;
                        else return true;
                    }
                    public long AmtTaxRefunded { get; set; }
                    /// <summary>
                    /// Only a value of exactly zero suppresses the key. A negative amount such as
                    /// -5 is not zero, so it is written as -5.
                    /// </summary>
                    public bool ShouldSerializeAmtTaxRefunded()
                    {
                        if (AmtTaxRefunded != 0) return true;
                        else return false;
                    }
                    public string AssmtYrTaxRelief { get; set; }

                    /// <summary>
                    /// Drops AssmtYrTaxRelief when it is null or empty, using the same rule as the
                    /// flag above.
                    /// </summary>
                    public bool ShouldSerializeAssmtYrTaxRelief()
                    {
                        if (string.IsNullOrEmpty(AssmtYrTaxRelief)) return false;
                        else return true;
                    }
                    #region Sub class
                    /// <summary>
                    /// One country's row. The numeric fields are always emitted, while the relief
                    /// section is emitted only when it has text.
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
                        /// A null or "" ReliefClaimedUsSection removes the key from that row only;
                        /// the other rows in the list are not affected.
                        /// </summary>
                        public bool ShouldSerializeReliefClaimedUsSection()
                        {
                            if (string.IsNullOrEmpty(ReliefClaimedUsSection)) return false;
                            else return true;
                        }
                    }

                    #endregion Sub Class
                    #endregion Json for Schedule TR1
                }

                /// <summary>
                /// Groups ten lists of foreign asset and income details. Each list carries
                /// NullValueHandling.Ignore, so any category left null disappears from the JSON.
                /// </summary>
                public class ScheduleFAJson
                {
                    #region "Json for Schedule FA"
                    /// <summary>
                    /// The ten list attributes below all follow the same rule: null means the key
                    /// is omitted, and an empty list is written as [].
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
                    #endregion "Json for Schedule FA"


                    #region "Json for Schedule FA"
                    #region sub-class
                    /// <summary>
                    /// One foreign bank account. None of its members is conditional, so under
                    /// default settings all eleven are written even when they are null or 0.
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
                        /// AccOpenDate is a string passed through unchanged, like the other date
                        /// fields in this schedule. The caller owns its format.
                        /// </summary>
                        public string AccOpenDate { get; set; }
                        public long PeakBalanceDuringYear { get; set; }
                        public long ClosingBalance { get; set; }
                        public long IntrstAccured { get; set; }
                    }
                    /// <summary>
                    /// One custodial account. Unlike the bank entry, it carries a string
                    /// NatureOfAmount alongside the gross amount, and all twelve members are
                    /// written.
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
                    /// One equity or debt interest, with initial, peak and closing values plus
                    /// gross amounts and proceeds. Nothing in it is conditional.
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
                    /// One cash-value insurance contract. All eight members are written under
                    /// default settings.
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
                    /// One financial interest entry. NatureOfEntity is the only member in it that
                    /// can be dropped; everything else is written.
                    /// </summary>
                    public class DetailsFinancialInterestJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NatureOfEntity { get; set; }
                        /// <summary>
                        /// Leaves out NatureOfEntity when it is null or "", so the JSON entry then
                        /// has no NatureOfEntity key at all rather than an empty value.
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
                        /// <summary>
                        /// IncTaxSch and IncTaxSchNo are separate strings with no guard, so a null
                        /// in either is written as null under default settings.
                        /// </summary>
                        public string IncTaxSch { get; set; }
                        public string IncTaxSchNo { get; set; }
                    }
                    /// <summary>
                    /// One immovable property. Only AddressOfProperty is conditional in this class.
                    /// </summary>
                    public class DetailsImmovablePropertyJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string AddressOfProperty { get; set; }
                        /// <summary>
                        /// Drops AddressOfProperty when it is null or "". The country, zip code and
                        /// ownership fields stay in the output.
                        /// </summary>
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
                    /// One other asset. This class has no ShouldSerialize method, so all twelve
                    /// members are written.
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
                    /// One account with signing authority. The income-offered trio below is
                    /// conditional, while IncAccuredTaxFlag and IncAccuredInAcc are always written.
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
                        /// <summary>
                        /// IncAccuredTaxFlag is written even when it is null or empty. Nothing ties
                        /// it to the conditional income-offered fields below.
                        /// </summary>
                        public string IncAccuredTaxFlag { get; set; }
                        public long IncAccuredInAcc { get; set; }
                        public long IncOfferedAmt { get; set; }
                        /// <summary>
                        /// Drops IncOfferedAmt only when it is exactly 0. The amount and the two
                        /// schedule strings are guarded independently, so any mix of them can
                        /// appear.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0) return true;
                            else return false;
                        }
                        public string IncOfferedSch { get; set; }

                        /// <summary>
                        /// Drops IncOfferedSch when it is null or "".
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSch)) return false;
                            else return true;
                        }

                        public string IncOfferedSchNo { get; set; }
                        /// <summary>
                        /// Drops IncOfferedSchNo when it is null or "". Its value is independent of
                        /// IncOfferedSch; setting a number without a schedule still writes the
                        /// number.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSchNo)) return false;
                            else return true;
                        }

                    }
                    /// <summary>
                    /// One trust entry. The income derived and the three income-offered fields are
                    /// conditional, while the names, addresses, DateHeld and IncDrvTaxFlag are
                    /// always written.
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
                        public string IncDrvTaxFlag { get; set; }
                        public long IncDrvFromTrust { get; set; }
                        /// <summary>
                        /// IncDrvFromTrust is omitted when it is 0. In the other FA classes, income
                        /// amounts such as IncDrvProperty and IncDrvAsset have no such guard.
                        /// </summary>
                        public bool ShouldSerializeIncDrvFromTrust()
                        {
                            if (IncDrvFromTrust != 0) return true;
                            else return false;
                        }
                        public long IncOfferedAmt { get; set; }
                        /// <summary>
                        /// Each of the three guards in this class tests only its own property. For
                        /// example, IncOfferedAmt = 0 with IncOfferedSch = "A" writes IncOfferedSch
                        /// without the amount.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0) return true;
                            else return false;
                        }
                        public string IncOfferedSch { get; set; }

                        /// <summary>
                        /// Drops IncOfferedSch when it is null or "".
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSch)) return false;
                            else return true;
                        }

                        public string IncOfferedSchNo { get; set; }
                        /// <summary>
                        /// Drops IncOfferedSchNo when it is null or "".
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSchNo)) return false;
                            else return true;
                        }

                    }
                    /// <summary>
                    /// One source of other income outside India. IncDerived and the income-offered
                    /// trio are conditional, while the person, address, NatureOfInc and
                    /// IncDrvTaxFlag fields are always written.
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
                        /// IncDerived is dropped when it is 0, so an entry with no derived income
                        /// has no IncDerived key.
                        /// </summary>
                        public bool ShouldSerializeIncDerived()
                        {
                            if (IncDerived != 0) return true;
                            else return false;
                        }
                        public string NatureOfInc { get; set; }
                        public string IncDrvTaxFlag { get; set; }
                        public long IncOfferedAmt { get; set; }
                        /// <summary>
                        /// Drops IncOfferedAmt only when it is exactly 0, the same rule the other
                        /// FA entries use.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0) return true;
                            else return false;
                        }
                        public string IncOfferedSch { get; set; }

                        /// <summary>
                        /// Drops IncOfferedSch when it is null or "".
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSch)) return false;
                            else return true;
                        }

                        public string IncOfferedSchNo { get; set; }
                        /// <summary>
                        /// Drops IncOfferedSchNo when it is null or "".
                        /// </summary>
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSchNo)) return false;
                            else return true;
                        }
                    }
                    #endregion sub-class
                    #endregion "Json for Schedule FA"
                }


                /// <summary>
                /// Holds turnover per registration number as a list of pairs.
                /// </summary>
                public class ScheduleGSTJson
                {
                    #region JSON for Schedule GST            
                    /// <summary>
                    /// This list has no NullValueHandling attribute, so a null list is written as
                    /// null rather than omitted.
                    /// </summary>
                    public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }

                    #endregion JSON for Schedule GST            

                    #region Sub class
                    public class TurnoverGrsRcptForGSTINJson
                    {
                        /// <summary>
                        /// GSTINNo is a string written as given. No format or length check happens
                        /// here.
                        /// </summary>
                        public string GSTINNo { get; set; }
                        public long AmtTurnGrossRcptGSTIN { get; set; }
                    }

                    #endregion Sub class
                }

                
                #region "Json for Part B-TI"
                /// <summary>
                /// Carries the total-income figures. Each total, such as TotalTI or
                /// GrossTotalIncome, is whatever the caller sets; no sum over the nested parts is
                /// computed or checked here.
                /// </summary>
                public class PartB_TIJson
                {
                    public long IncomeFromHP { get; set; }
                    /// <summary>
                    /// The three nested income objects have no NullValueHandling attribute. Any one
                    /// left null is written as null instead of being omitted.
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

                    /// <summary>
                    /// DeductionsUndSchVIADtl is written as null when it is not set, because it
                    /// carries no NullValueHandling attribute.
                    /// </summary>
                    public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }
                    public long DeductionsUnder10Aor10AA { get; set; }
                    public long TotalIncome { get; set; }
                    public long IncChargeableTaxSplRates { get; set; }
                    public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                    public long AggregateIncome { get; set; }
                    public long LossesOfCurrentYearCarriedFwd { get; set; }
                    public long DeemedTotIncSec115JC { get; set; }
                    #region "Sub Class"
                    /// <summary>
                    /// Holds business income split into three categories, plus an amount at special
                    /// rate and a total. All five are written, and TotProfBusGain is not derived
                    /// from the others.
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
                    /// Holds short-term and long-term gains, their combined total, a separate
                    /// 115BBH amount and an overall total, all supplied by the caller.
                    /// </summary>
                    public class CapGainJson
                    {
                        public ShortTermJson ShortTerm { get; set; }
                        public LongTermJson LongTerm { get; set; }
                        public long ShortTermLongTermTotal { get; set; }
                        public long CapGains30Per115BBH { get; set; }
                        public long TotalCapGains { get; set; }
                        #region "Sub Class"
                        /// <summary>
                        /// Short-term gains by rate bucket. The JSON keys keep the digit-and-"Per"
                        /// names exactly, for example ShortTerm15Per.
                        /// </summary>
                        public class ShortTermJson
                        {
                            public long ShortTerm15Per { get; set; }
                            public long ShortTerm30Per { get; set; }
                            public long ShortTerm20Per { get; set; }
                            public long ShortTermAppRate { get; set; }
                            public long ShortTermSplRateDTAA { get; set; }
                            public long TotalShortTerm { get; set; }
                        }
                        /// <summary>
                        /// Long-term gains by rate bucket. The underscore in LongTerm12_5Per is
                        /// kept, so the JSON key is literally "LongTerm12_5Per".
                        /// </summary>
                        public class LongTermJson
                        {
                            public long LongTerm10Per { get; set; }
                            public long LongTerm12_5Per { get; set; }
                            public long LongTerm20Per { get; set; }
                            public long LongTermSplRateDTAA { get; set; }
                            public long TotalLongTerm { get; set; }

                        }
                        #endregion "Sub Class"

                    }
                    /// <summary>
                    /// Income from other sources, split by whether it comes from owning race
                    /// horses, plus an amount at special rate and a total.
                    /// </summary>
                    public class IncFromOSJson
                    {
                        public long OtherSrcThanOwnRaceHorse { get; set; }
                        public long IncChargblSplRate { get; set; }
                        public long FromOwnRaceHorse { get; set; }
                        public long TotIncFromOS { get; set; }
                    }
                    #endregion "Sub Class"
                    /// <summary>
                    /// Although it sits after the region end, this class is still nested in
                    /// PartB_TIJson, so code outside refers to it as
                    /// PartB_TIJson.DeductionsUndSchVIADtlJson.
                    /// </summary>
                    public class DeductionsUndSchVIADtlJson
                    {
                        public long PartBchapterVIA { get; set; }
                        public long PartCchapterVIA { get; set; }
                        public long TotDeductUndSchVIA { get; set; }
                    }
                }
                #endregion "Json for Part B-TI"

                #region "Json for Part B-TTI"
                public partial class PartB_TTIJson
                {
                    /// <summary>
                    /// The three nested objects have no NullValueHandling attribute, so each is
                    /// written as null when it is not set.
                    /// </summary>
                    public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                    public TaxPaidJson TaxPaid { get; set; }
                    public RefundJSon Refund { get; set; }

                    /// <summary>
                    /// AssetOutsideIndiaFlg has no ShouldSerialize method, so a null value is
                    /// written as null, unlike the guarded flag in ScheduleTR1Json.
                    /// </summary>
                    public string AssetOutsideIndiaFlg { get; set; }

                    #region "Sub Class"
                    /// <summary>
                    /// Lays out the tax liability steps as fields in sequence, from tax on deemed
                    /// and regular income through relief and interest to the aggregate. Each step
                    /// is a stored value, not a calculation.
                    /// </summary>
                    public class ComputationOfTaxLiabilityJson
                    {
                        public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }
                        public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                        public long GrossTaxPayable { get; set; }
                        /// <summary>
                        /// GrossTaxPay is omitted when it is null, so the object is sent only when
                        /// the caller creates it.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public GrossTaxPayJSon GrossTaxPay { get; set; }
                        public long CreditUS115JD { get; set; }
                        public long TaxPaidUnderCredit { get; set; }
                        /// <summary>
                        /// TaxRelief is likewise omitted when null. Setting it to an object with
                        /// all zeros would write the three zero amounts instead.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TaxReliefJson TaxRelief { get; set; }
                        /// <summary>
                        /// NetTaxLiability is not derived from GrossTaxPayable, the 115JD credit or
                        /// the relief here. The caller must keep these values consistent.
                        /// </summary>
                        public long NetTaxLiability { get; set; }
                        public IntrstPayJson IntrstPay { get; set; }
                        public long AggregateTaxInterestLiability { get; set; }
                        #region "Sub Class"
                        /// <summary>
                        /// Tax on the deemed income under 115JC, with surcharge, cess and total.
                        /// All four are always written.
                        /// </summary>
                        public class TaxPayableOnDeemedTIJson
                        {
                            public long TaxDeemedTISec115JC { get; set; }
                            public long Surcharge { get; set; }
                            public long EducationCess { get; set; }
                            public long TotalTax { get; set; }
                        }
                        /// <summary>
                        /// Tax on regular income, with two surcharge amounts each stored before and
                        /// after marginal adjustment, plus a total surcharge. No relation between
                        /// them is enforced here.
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
                        /// <summary>
                        /// TotTaxRelief is stored, not summed, so a caller setting Section90 = 100
                        /// and Section91 = 50 must also set TotTaxRelief = 150 itself.
                        /// </summary>
                        public class TaxReliefJson
                        {
                            public long Section90 { get; set; }
                            public long Section91 { get; set; }
                            public long TotTaxRelief { get; set; }
                        }
                        /// <summary>
                        /// Interest amounts under the 234 sections and the 234F fee, with
                        /// TotalIntrstPay also set by the caller rather than computed.
                        /// </summary>
                        public class IntrstPayJson
                        {
                            public long IntrstPayUs234A { get; set; }
                            public long IntrstPayUs234B { get; set; }
                            public long IntrstPayUs234C { get; set; }
                            public long LateFilingFee234F { get; set; }
                            public long TotalIntrstPay { get; set; }
                        }
                        /// <summary>
                        /// Used only through the GrossTaxPay property, which is omitted when null.
                        /// When present, both amounts are written even if they are 0.
                        /// </summary>
                        public class GrossTaxPayJSon
                        {
                            public long TaxInc17 { get; set; }
                            public long TaxDeferred17 { get; set; }
                        }
                        #endregion "Sub Class"
                    }
                    #endregion "Sub Class"
                }
                #endregion "Json for Part B-TTI"
            }
        }
    }
}

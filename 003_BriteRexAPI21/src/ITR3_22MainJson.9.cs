/*
 * Declares the data classes that Json.NET writes to JSON and reads back for the schedules TR1, FA,
 * 5A2014, AL, GST, Part B-TI and Part B-TTI, all nested inside ITR3_22MainJson.ITRJSon. Every
 * class holds only auto-properties, so by default each JSON key is the C# property name and each
 * nested class becomes a nested object or array element. Output is trimmed in two ways. Properties
 * marked NullValueHandling.Ignore disappear when null, and ShouldSerializeX methods, which
 * Json.NET finds by name, drop a string when it is null or empty and a long when it is zero. No
 * member here computes, checks or links values, so every total and flag is written exactly as the
 * caller set it.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;
namespace BriteRex.API21
{
    public partial class ITR3_22MainJson
    {
        public partial class ITRJSon
        {
            #region Schedule TR1 
            public partial class ScheduleTR1Json
            {
                /// <summary>
                /// One country row: country name and code, identification number, tax paid and
                /// relief. Of its members only ReliefClaimedUsSection has a ShouldSerialize method,
                /// so with Json.NET's default null handling the other strings are written as null
                /// when unset. Both longs are always written, 0 included.
                /// </summary>
                public class ScheduleTRJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    /// <summary>
                    /// A long defaults to 0, so a row built without this value still emits
                    /// "TaxPaidOutsideIndia":0 rather than leaving the key out.
                    /// </summary>
                    public long TaxPaidOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndia { get; set; }

                    /// <summary>
                    /// Optional string: it is written only when it holds text, through the
                    /// ShouldSerialize method below.
                    /// </summary>
                    public string ReliefClaimedUsSection { get; set; }
                    /// <summary>
                    /// Json.NET links this method to ReliefClaimedUsSection only by the exact name
                    /// "ShouldSerialize" plus the property name. If the property is renamed and
                    /// this method is not, the method is silently ignored and the property is
                    /// always written.
                    /// </summary>
                    public bool ShouldSerializeReliefClaimedUsSection()
                    {
                        // Null and "" both suppress the key, but a string of spaces such as " " is
                        // not empty and is still written.
                        if (string.IsNullOrEmpty(ReliefClaimedUsSection))
                            return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// Plain long with no ShouldSerialize method, so it is written even when it is 0,
                /// unlike AmtTaxRefunded below.
                /// </summary>
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                /// <summary>
                /// A free string with no checking: any value, null included, is passed through as
                /// is.
                /// </summary>
                public string TaxPaidOutsideIndFlg { get; set; }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// The test is != 0, not &gt; 0. A negative value such as -100 is written, and only
                /// exactly 0 is dropped. Reading JSON that lacks the key leaves the long at 0, so a
                /// round trip keeps the key absent.
                /// </summary>
                public bool ShouldSerializeAmtTaxRefunded()
                {
                    if (AmtTaxRefunded != 0)
                        return true;
                    else
                        return false;
                }
                public string AssmtYrTaxRelief { get; set; }
                /// <summary>
                /// Drops AssmtYrTaxRelief when null or "". The value's format is not checked here.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }
            }
            #endregion

            #region Schdule FA            

            /// <summary>
            /// To Display Schedule FA Foreign Asset
            /// </summary>
            public class ScheduleFAJson
            {
                #region 2.1 Details Foriegn Bank

                /// <summary>
                /// With NullValueHandling.Ignore a null list leaves the DetailsForiegnBank key out
                /// entirely. An empty list is not null, so it is written as []. Callers that want
                /// the key absent must leave the list null rather than clear it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }
                /// <summary>
                /// One array element per account. This class has no ShouldSerialize methods, so
                /// every field is written: unset strings as null under default settings and unset
                /// longs as 0. The misspelt class and property names are kept as they are because,
                /// by default, property names become JSON keys.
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
                    /// The date is kept as a string, and nothing here parses or validates it. Its
                    /// format is whatever the caller supplies.
                    /// </summary>
                    public string AccOpenDate { get; set; }
                    /// <summary>
                    /// The balance fields are longs, so only whole numbers are held. A value with a
                    /// fraction must be rounded or truncated by the caller before assignment.
                    /// </summary>
                    public long PeakBalanceDuringYear { get; set; }
                    public long ClosingBalance { get; set; }
                    public long IntrstAccured { get; set; }
                }
                #endregion

                #region 2.2 Details Foriegn Custodial

                /// <summary>
                /// Same rule as the other FA lists: null omits the key and an empty list is written
                /// as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }
                /// <summary>
                /// Custodial account row. Like the bank row, every property is always serialized,
                /// and Status and NatureOfAmount are unchecked strings.
                /// </summary>
                public class DtlsForeignCustodialAccJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string FinancialInstName { get; set; }
                    public string FinancialInstAddress{ get; set; }
                    public string ZipCode { get; set; }
                    public string AccountNumber { get; set; }
                    public string Status { get; set; }
                    public string AccOpenDate { get; set; }
                    public long PeakBalanceDuringPeriod { get; set; }
                    public long ClosingBalance { get; set; }
                    public long GrossAmtPaidCredited { get; set; }
                    public string NatureOfAmount { get; set; }
                }
                #endregion

                #region 2.3.1	Details Of Foreign Equity Debt Interest ..

                /// <summary>
                /// Omitted when null. Each element follows the row shape below.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }
                /// <summary>
                /// Equity or debt interest row. All four amount fields are longs written even when
                /// 0, because the class defines no ShouldSerialize methods.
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
                    /// <summary>
                    /// This class keeps the initial, peak and closing values and the paid or
                    /// credited totals side by side, and nothing here derives any of them from the
                    /// others.
                    /// </summary>
                    public long InitialValOfInvstmnt { get; set; }
                    public long PeakBalanceDuringPeriod { get; set; }
                    public long ClosingBalance { get; set; }
                    public long TotGrossAmtPaidCredited { get; set; }
                    public long TotGrossProceeds { get; set; }
                }
                #endregion

                #region 2.3.2 Details Of Foreign Cash Value Insurance Contracts

                /// <summary>
                /// Omitted when null, written as [] when empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }
                /// <summary>
                /// Insurance contract row. ContractDate is a string, and CashValOrSurrenderVal and
                /// TotGrossAmtPaidCredited are always written.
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
                #endregion
                #region 2.3.3	Details Of Foreign Financial Interest ..
                /// <summary>
                /// Omitted when null. Within each element, only NatureOfEntity can be left out.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }
                /// <summary>
                /// Financial interest row. Here NatureOfEntity alone is optional. The name, address
                /// and income scheme fields are written even when null, under default settings.
                /// </summary>
                public class DetailsFinancialInterestJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }

                    public string ZipCode { get; set; }

                    public string NatureOfEntity { get; set; }
                    /// <summary>
                    /// Returns false for null or "", so {"NatureOfEntity": ""} is never produced.
                    /// The key appears only with real text.
                    /// </summary>
                    public bool ShouldSerializeNatureOfEntity()
                    {
                        if (string.IsNullOrEmpty(NatureOfEntity))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Order of declaration is the order Json.NET writes by default, so moving
                    /// NatureOfEntity's ShouldSerialize method does not change key order, but
                    /// moving properties does.
                    /// </summary>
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
                #endregion
                #region 2.3.4 Details Of Foreign Immovable Property
                /// <summary>
                /// Omitted when null, written as [] when empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }
                /// <summary>
                /// Immovable property row, with no name field. The address is the only member that
                /// can be left out.
                /// </summary>
                public class DetailsImmovablePropertyJson
                {
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string ZipCode { get; set; }
                    public string AddressOfProperty { get; set; }
                    /// <summary>
                    /// Suppresses AddressOfProperty when null or "", so a row with no address has
                    /// no address key at all rather than a null one.
                    /// </summary>
                    public bool ShouldSerializeAddressOfProperty()
                    {
                        if (string.IsNullOrEmpty(AddressOfProperty))
                            return false;
                        else
                            return true;
                    }
                    public string Ownership { get; set; }
                    public string DateOfAcq { get; set; }
                    public long TotalInvestment { get; set; }
                    /// <summary>
                    /// Income from the property. As a plain long it is written as 0 when unset,
                    /// unlike the income amounts with ShouldSerialize methods in the rows further
                    /// down.
                    /// </summary>
                    public long IncDrvProperty { get; set; }
                    public string NatureOfInc { get; set; }
                    public long IncTaxAmt { get; set; }
                    public string IncTaxSch { get; set; }
                    public string IncTaxSchNo { get; set; }
                }
                #endregion

                #region 2.3.5 Details Of Other Foreign Assets
                /// <summary>
                /// Omitted when null, written as [] when empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }
                /// <summary>
                /// Other asset row. It has the same income fields as the property row (NatureOfInc,
                /// IncTaxAmt, IncTaxSch, IncTaxSchNo), and every field is always written.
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
                #endregion
                #region 2.3.6 Details of Accounts holding Signing Authority

                /// <summary>
                /// Omitted when null. Each element can drop its three IncOffered fields.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }
                /// <summary>
                /// Signing authority row. IncAccuredTaxFlag and IncAccuredInAcc are always written,
                /// while the three IncOffered fields below are each written only when set. Nothing
                /// here ties the flag to whether those fields are present.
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
                    /// An unchecked flag string. It does not control the ShouldSerialize methods
                    /// below; each of them looks only at its own property.
                    /// </summary>
                    public string IncAccuredTaxFlag { get; set; }
                    public long IncAccuredInAcc { get; set; }
                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// Drops IncOfferedAmt at exactly 0. For example, 0 gives no key, and 2500
                    /// gives "IncOfferedAmt":2500.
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
                    /// IncOfferedSch is written only with text. Null and "" both omit the key.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch))
                            return false;
                        else
                            return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// Same rule for IncOfferedSchNo. Each of the three IncOffered checks is
                    /// independent, so a row can carry a schedule without a number or an amount
                    /// without either.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo))
                            return false;
                        else
                            return true;
                    }
                }
                #endregion
                #region 2.3.7 Details of Trust outside India of whose Trustee you are a beneficiary
                /// <summary>
                /// Omitted when null, written as [] when empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }
                /// <summary>
                /// Trust row holding names and addresses of the trust, the other trustees, the
                /// settlor and the beneficiaries, plus a date. Those strings are always written.
                /// Four income fields are conditional.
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
                    /// Unchecked flag string that is always written, whether or not the income
                    /// fields below are present.
                    /// </summary>
                    public string IncDrvTaxFlag { get; set; }
                    public long IncDrvFromTrust { get; set; }
                    /// <summary>
                    /// IncDrvFromTrust is omitted only when exactly 0. Negative values still
                    /// appear.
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
                    /// Same zero test for IncOfferedAmt in this row. It is separate from the check
                    /// on IncDrvFromTrust, so either amount can appear alone.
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
                    /// IncOfferedSch appears only when it holds text.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch))
                            return false;
                        else
                            return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// IncOfferedSchNo appears only when it holds text.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo))
                            return false;
                        else
                            return true;
                    }
                }
                #endregion
                #region 2.3.8 Other sources income derived from outside India
                /// <summary>
                /// Omitted when null, written as [] when empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }
                /// <summary>
                /// Row for income from a person outside India. Unlike the trust row, NatureOfInc
                /// sits between the two amounts and is always written.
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
                    /// IncDerived is dropped at 0. Reading JSON without this key leaves it 0, so
                    /// re-serializing keeps it absent.
                    /// </summary>
                    public bool ShouldSerializeIncDerived()
                    {
                        if (IncDerived != 0)
                            return true;
                        else
                            return false;
                    }
                    public string NatureOfInc { get; set; }
                    /// <summary>
                    /// Always written, and it does not gate the IncOffered fields that follow.
                    /// </summary>
                    public string IncDrvTaxFlag { get; set; }
                    public long IncOfferedAmt { get; set; }
                    /// <summary>
                    /// IncOfferedAmt is written only when it is not 0.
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
                    /// IncOfferedSch is written only when it holds text.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSch))
                            return false;
                        else
                            return true;
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// IncOfferedSchNo is written only when it holds text.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (string.IsNullOrEmpty(IncOfferedSchNo))
                            return false;
                        else
                            return true;
                    }
                }
                #endregion
            }
            #endregion //end of schedule FA

            #region Schedule 5A2014
            /// <summary>
            /// To Display the Schedule 5A2014
            /// </summary>

            public class Schedule5A2014Json
            {
                /// <summary>
                /// The spouse's name and PAN are always written, null included under default
                /// settings. Only the three properties below with ShouldSerialize methods can be
                /// left out.
                /// </summary>
                public string NameOfSpouse { get; set; }
                public string PANOfSpouse { get; set; }
                public string AadhaarOfSpouse { get; set; }
                /// <summary>
                /// AadhaarOfSpouse is omitted when null or "". The value is not validated here.
                /// </summary>
                public bool ShouldSerializeAadhaarOfSpouse()
                {
                    if (string.IsNullOrEmpty(AadhaarOfSpouse))
                        return false;
                    else
                        return true;
                }
                public string BooksSpouse44ABFlg { get; set; }
                /// <summary>
                /// BooksSpouse44ABFlg is left out unless it holds text. Any non-empty string
                /// passes, not just a fixed set of flag values.
                /// </summary>
                public bool ShouldSerializeBooksSpouse44ABFlg()
                {
                    if (string.IsNullOrEmpty(BooksSpouse44ABFlg))
                        return false;
                    else
                        return true;
                }
                public string BooksSpouse92EFlg { get; set; }
                /// <summary>
                /// BooksSpouse92EFlg uses the same null-or-empty test as the 44AB flag.
                /// </summary>
                public bool ShouldSerializeBooksSpouse92EFlg()
                {
                    if (string.IsNullOrEmpty(BooksSpouse92EFlg))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// The five income heads share the Sch5AIncType shape. None has
                /// NullValueHandling.Ignore, so an unset head is written as null, not omitted.
                /// </summary>
                public Sch5AIncType HPHeadIncome { get; set; }
                public Sch5AIncType BusHeadIncome { get; set; }
                public Sch5AIncType CapGainHeadIncome { get; set; }
                public Sch5AIncType OtherSourcesHeadIncome { get; set; }
                /// <summary>
                /// TotalHeadIncome is stored like the other heads, and nothing here sums the four
                /// heads into it.
                /// </summary>
                public Sch5AIncType TotalHeadIncome { get; set; }

                /// <summary>
                /// One income head with four longs. All four are always written, 0 included,
                /// because the class has no ShouldSerialize methods.
                /// </summary>
                public class Sch5AIncType
                {
                    public long IncRecvdUndHead { get; set; }
                    public long AmtApprndOfSpouse { get; set; }
                    public long AmtTDSDeducted { get; set; }
                    public long TDSApprndOfSpouse { get; set; }

                }
            }
            #endregion
            #region Schedule AL
            /// <summary>
            /// Asset and liability data: a list of immovable items, one movable asset block, a
            /// flag, a list of interests held, and a liability amount.
            /// </summary>
            public class ScheduleALJson
            {
                /// <summary>
                /// Omitted when null, written as [] when empty. Each element has its own AddressAL
                /// object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
                /// <summary>
                /// Not marked with NullValueHandling.Ignore, so a null MovableAsset is written as
                /// null rather than dropped.
                /// </summary>
                public MovableAssetJson MovableAsset { get; set; }
                public string InterstAOPFlag { get; set; }
                /// <summary>
                /// Same null rule as ImmovableDetails: null omits the key and an empty list is
                /// written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<InterestHeldInaAssetJson> InterestHeldInaAsset { get; set; }

                /// <summary>
                /// Plain long, always written even when 0.
                /// </summary>
                public long LiabilityInRelatAssets { get; set; }

                #region Immovable Property Details
                /// <summary>
                /// Immovable item: a description, its address object and an amount.
                /// </summary>
                public class ImmovableDetailsJson
                {
                    public string Description { get; set; }
                    /// <summary>
                    /// A null AddressAL is written as null, because this property has no
                    /// NullValueHandling attribute.
                    /// </summary>
                    public AddressALJson AddressAL { get; set; }
                    public long Amount { get; set; }
                }
                #endregion

                #region Movable Details
                /// <summary>
                /// Fixed set of movable asset amounts. Every one is a long written even when 0, so
                /// an all-zero block still emits all eight keys.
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
                #endregion

                #region Interest Held In A Asset
                /// <summary>
                /// Interest held in a firm. It reuses AddressALJson for the firm's address, so the
                /// address omission rules below apply here too.
                /// </summary>
                public class InterestHeldInaAssetJson
                {
                    public string NameOfFirm { get; set; }
                    /// <summary>
                    /// Shares AddressALJson with ImmovableDetailsJson, so a change to that class
                    /// changes both outputs.
                    /// </summary>
                    public AddressALJson AddressAL { get; set; }
                    public string PanOfFirm { get; set; }
                    public long AssesseInvestment { get; set; }
                }
                #endregion

                #region Address
                /// <summary>
                /// Address used by both the immovable item and the interest held. ResidenceName,
                /// RoadOrStreet, PinCode and ZipCode are optional. ResidenceNo, LocalityOrArea,
                /// CityOrTownOrDistrict, StateCode and CountryCode are always written.
                /// </summary>
                public class AddressALJson
                {
                    public string ResidenceNo { get; set; }
                    public string ResidenceName { get; set; }
                    /// <summary>
                    /// ResidenceName is dropped when null or "".
                    /// </summary>
                    public bool ShouldSerializeResidenceName()
                    {
                        if (string.IsNullOrEmpty(ResidenceName))
                            return false;
                        else
                            return true;
                    }
                    public string RoadOrStreet { get; set; }
                    /// <summary>
                    /// RoadOrStreet is dropped when null or "".
                    /// </summary>
                    public bool ShouldSerializeRoadOrStreet()
                    {
                        if (string.IsNullOrEmpty(RoadOrStreet))
                            return false;
                        else
                            return true;
                    }
                    public string LocalityOrArea { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// A numeric pin code. Because it is a long, any leading zeros in the source
                    /// value are lost.
                    /// </summary>
                    public long PinCode { get; set; }
                    /// <summary>
                    /// PinCode is omitted when 0, the long default, so an address that sets only
                    /// ZipCode emits no pin key. For example, PinCode 0 with ZipCode "10001" writes
                    /// only "ZipCode":"10001".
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
                    /// ZipCode is omitted when null or "". With the PinCode check, an address can
                    /// carry a pin, a zip, both, or neither. Nothing here forces exactly one.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }
                }
                #endregion
            }
            #endregion

            #region Schedule GST
            /// <summary>
            /// Holds one list of per-GSTIN turnover rows.
            /// </summary>
            public class ScheduleGSTJson
            {
                /// <summary>
                /// Unlike the list properties in the other schedules, this has no NullValueHandling
                /// attribute, so a null list is written as null under default settings.
                /// </summary>
                public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                /// <summary>
                /// One turnover row: a GSTIN string, which is not validated here, and its amount,
                /// which is written even when 0.
                /// </summary>
                public class TurnoverGrsRcptForGSTINJson
                {
                    public string GSTINNo { get; set; }
                    public long AmtTurnGrossRcptGSTIN { get; set; }
                }
            }
            #endregion

            #region Part B-TI ..
            /// <summary>
            /// Total income figures for Part B-TI. No member has a ShouldSerialize method or a
            /// NullValueHandling attribute, so every long is written, 0 included, and every unset
            /// nested object is written as null.
            /// </summary>
            public class PartB_TIJson
            {
                public long Salaries { get; set; }
                public long IncomeFromHP { get; set; }
                public ProfBusGainJson ProfBusGain { get; set; }
                public CapGainJson CapGain { get; set; }
                public IncFromOSJson IncFromOS { get; set; }
                /// <summary>
                /// Like every total in this class, TotalTI is stored as given. Nothing here adds
                /// Salaries, IncomeFromHP and the nested totals to produce it, so keeping it
                /// consistent is the caller's job.
                /// </summary>
                public long TotalTI { get; set; }
                public long CurrentYearLoss { get; set; }
                public long BalanceAfterSetoffLosses { get; set; }
                public long BroughtFwdLossesSetoff { get; set; }
                /// <summary>
                /// GrossTotalIncome, TotalIncome and AggregateIncome are independent properties.
                /// The class does not derive one from another.
                /// </summary>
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

                #region Profit Gain Business..
                /// <summary>
                /// Business income lines and their total. TotProfBusGain is not computed from the
                /// four lines above it.
                /// </summary>
                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }
                    public long ProfGainSpecBus { get; set; }
                    public long ProfGainSpecifiedBus { get; set; }
                    public long ProfIncome115BBF { get; set; }
                    public long TotProfBusGain { get; set; }
                }
                #endregion //end of Profit Gain Business

                #region CAP Gain ..

                /// <summary>
                /// Capital gains split into short-term and long-term objects plus an overall total,
                /// which is not computed here.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    public long TotalCapGains { get; set; }
                    /// <summary>
                    /// Short-term amounts by rate bucket, with TotalShortTerm stored alongside them
                    /// and not summed.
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
                    /// Long-term amounts by rate bucket. Its TotalLongTerm is likewise set by the
                    /// caller.
                    /// </summary>
                    public class LongTermJson
                    {
                        public long LongTerm10Per { get; set; }
                        public long LongTerm20Per { get; set; }
                        public long LongTermSplRateDTAA { get; set; }
                        public long TotalLongTerm { get; set; }
                    }
                }
                #endregion //end of CAP Gain

                #region Inc From OS

                /// <summary>
                /// Other sources income lines. TotIncFromOS is supplied by the caller and not
                /// derived.
                /// </summary>
                public class IncFromOSJson
                {
                    public long OtherSrcThanOwnRaceHorse { get; set; }
                    public long IncChargblSplRate { get; set; }
                    public long FromOwnRaceHorse { get; set; }
                    public long TotIncFromOS { get; set; }
                }
                #endregion

                #region Deductions Under Sch VIA Details
                /// <summary>
                /// Chapter VI-A deduction parts and their total. No member is optional here.
                /// </summary>
                public class DeductionsUndSchVIADtlJson
                {
                    public long PartBchapterVIA { get; set; }
                    public long PartCchapterVIA { get; set; }
                    public long TotDeductUndSchVIA { get; set; }
                }

                #endregion
            }


            #endregion //end of PartB_TI

            #region Part B_TTI ..
            public partial class PartB_TTIJson
            {
                /// <summary>
                /// Three nested objects and a flag. None has a NullValueHandling attribute, so a
                /// null value is written as null.
                /// </summary>
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                public TaxPaidJson TaxPaid { get; set; }
                public RefundJSon Refund { get; set; }
                /// <summary>
                /// Unchecked string that is always written.
                /// </summary>
                public string AssetOutIndiaFlag { get; set; }
                /// <summary>
                /// Tax liability computation. Only GrossTaxPay and TaxRelief are omitted when null.
                /// Every other member is always written, 0 and null included.
                /// </summary>
                public class ComputationOfTaxLiabilityJson
                {
                    public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    public long GrossTaxPayable { get; set; }
                    /// <summary>
                    /// With NullValueHandling.Ignore, leaving GrossTaxPay null drops the key
                    /// entirely, while a non-null object with all zeros writes its three keys as 0.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public GrossTaxPayJSon GrossTaxPay { get; set; }
                    public long CreditUS115JD { get; set; }
                    public long TaxPayAfterCreditUs115JD { get; set; }
                    /// <summary>
                    /// TaxRelief follows the same rule: null omits it, and an instance is written
                    /// in full even when every field is 0.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxReliefJson TaxRelief { get; set; }
                    public long NetTaxLiability { get; set; }
                    public IntrstPayJson IntrstPay { get; set; }
                    /// <summary>
                    /// Stored as given, like NetTaxLiability. Nothing here adds the net liability
                    /// and IntrstPay.TotalIntrstPay to produce it.
                    /// </summary>
                    public long AggregateTaxInterestLiability { get; set; }

                    #region TaxPayable On DeemedTI ..
                    /// <summary>
                    /// Tax on deemed income with surcharge and cess. TotalTax is caller-supplied
                    /// and all four fields are always written.
                    /// </summary>
                    public class TaxPayableOnDeemedTIJson
                    {
                        public long TaxDeemedTISec115JC { get; set; }
                        public long SurchargeOnAboveCrore { get; set; }
                        public long EducationCess { get; set; }
                        public long TotalTax { get; set; }
                    }
                    #endregion //end of TaxPayable On DeemedTI

                    #region TaxPayable On TI
                    /// <summary>
                    /// Tax on total income, step by step, from normal and special rate tax to
                    /// GrossTaxLiability. Each step is an independent long, so the class keeps no
                    /// ordering or sum between them.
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
                        /// <summary>
                        /// The final figure of this block. It is not recomputed from the surcharge,
                        /// cess or rebate fields above.
                        /// </summary>
                        public long GrossTaxLiability { get; set; }
                    }
                    #endregion //end of TaxPayable On TI

                    #region Tax Relief
                    /// <summary>
                    /// Relief by section plus a total. TotTaxRelief is set by the caller.
                    /// </summary>
                    public class TaxReliefJson
                    {
                        public long Section89 { get; set; }
                        public long Section90 { get; set; }
                        public long Section91 { get; set; }
                        public long TotTaxRelief { get; set; }
                    }
                    #endregion

                    #region Intrst Pay

                    /// <summary>
                    /// Interest and fee amounts plus TotalIntrstPay. Every field is written even
                    /// when 0, because this class has no ShouldSerialize methods.
                    /// </summary>
                    public class IntrstPayJson
                    {
                        public long IntrstPayUs234A { get; set; }
                        public long IntrstPayUs234B { get; set; }
                        public long IntrstPayUs234C { get; set; }
                        public long LateFilingFee234F { get; set; }
                        public long TotalIntrstPay { get; set; }
                    }

                    #endregion

                    #region GrossTaxPay
                    /// <summary>
                    /// Three longs that appear in output only when GrossTaxPay is non-null, and
                    /// then all three are written, 0 included.
                    /// </summary>
                    public class GrossTaxPayJSon
                    {
                        public long TaxInc17 { get; set; }
                        public long TaxDeferred17 { get; set; }
                        public long TaxDeferredPayableCY { get; set; }
                    }
                    #endregion
                }


            }

            #endregion
        }
    }
}

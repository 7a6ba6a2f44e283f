/*
 * Plain data classes that Newtonsoft.Json writes out and reads back as the JSON of a return. They
 * cover foreign assets and income, income apportioned to a spouse, assets and liabilities, GST
 * turnover, and the parts that compute total income and tax. The types only hold values. Nothing
 * here computes, checks or reconciles totals, so every number a caller assigns is written as
 * given. Output shape is trimmed in two ways: NullValueHandling.Ignore drops a list or object
 * property when it is null, and public parameterless ShouldSerializeX methods, which Json.NET
 * finds by name, drop a string when it is null or empty, or a long when it is zero.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using Newtonsoft.Json;
using JsonConvert = Newtonsoft.Json.JsonConvert;

namespace BriteRex.API21
{
    public partial class ITR3_24MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleFAJson
            {
                /// <summary>
                /// Because of NullValueHandling.Ignore, a null list is left out of the output
                /// entirely. An empty list is not null, so it is still written, as an empty array.
                /// The same holds for the other list properties marked this way below.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }
                /// <summary>
                /// Rows of foreign assets other than property, written under the same null-list
                /// rule as the property rows above.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }
                /// <summary>
                /// Accounts with signing authority. A null list drops the key, and each row then
                /// trims its own optional fields through its ShouldSerialize methods.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }
                /// <summary>
                /// Trust rows. Leaving the list null rather than empty is what keeps the whole key
                /// out of the JSON.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }
                /// <summary>
                /// Rows of other income from outside India. Each row drops IncDerived and the
                /// offered-amount fields on its own, so a row can come out with only some of its
                /// keys.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia { get; set; }
                /// <summary>
                /// One foreign bank account row. The trailing item references on the properties
                /// label the form position each value fills. Dates are plain strings whose format
                /// is not checked here, and amounts are whole-number longs.
                /// </summary>
                public class DetailsForiegnBankJson
                {
                    public string CountryName { get; set; }                 //30.E.i.1.a
                    public string CountryCodeExcludingIndia { get; set; }   //30.E.i.1.b
                    public string Bankname { get; set; }                    //30.E.i.1.c
                    public string AddressOfBank { get; set; }               //30.E.i.1.d
                    public string ZipCode { get; set; }                     //30.E.i.1.e
                    /// <summary>
                    /// Json.NET calls this by naming convention before writing ZipCode and skips
                    /// the key when it returns false. For example, ZipCode = "" or null returns
                    /// false and no ZipCode key appears, while " " is not empty and is written as a
                    /// space. If the property is renamed without renaming this method, the check
                    /// silently stops applying.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                    public string ForeignAccountNumber { get; set; }        //30.E.i.1.f
                    public string OwnerStatus { get; set; }                 //30.E.i.1.g
                    public string AccOpenDate { get; set; }                 //30.E.i.1.h
                    /// <summary>
                    /// The long fields in this row have no ShouldSerialize check. An unset balance
                    /// therefore keeps the default 0 and is written as 0 instead of being omitted.
                    /// </summary>
                    public long PeakBalanceDuringYear { get; set; }         //30.E.i.1.i
                    public long ClosingBalance { get; set; }                //30.E.i.1.j
                    public long IntrstAccured { get; set; }                 //30.E.i.1.k
                }
                /// <summary>
                /// One foreign custodial account row. It has the same country, institution and
                /// ZipCode layout as the bank row and adds the amount paid or credited along with
                /// its nature.
                /// </summary>
                public class DtlsForeignCustodialAccJson
                {
                    public string CountryName { get; set; }                 //30.E.ii.1.c.ain
                    public string CountryCodeExcludingIndia { get; set; }   //30.E.ii.1.c.b
                    public string FinancialInstName { get; set; }           //30.E.ii.1.c.c
                    public string FinancialInstAddress { get; set; }        //30.E.ii.1.c.d
                    public string ZipCode { get; set; }                     //30.E.ii.1.c.e
                    /// <summary>
                    /// Same rule as the bank row: only a non-empty ZipCode reaches the output, and
                    /// every other property here is written unconditionally.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                    public string AccountNumber { get; set; }               //30.E.ii.1.c.f
                    public string Status { get; set; }                      //30.E.ii.1.c.g
                    public string AccOpenDate { get; set; }                 //30.E.ii.1.c.h
                    public long PeakBalanceDuringPeriod { get; set; }       //30.E.ii.1.c.i
                    public long ClosingBalance { get; set; }                //30.E.ii.1.c.j
                    /// <summary>
                    /// GrossAmtPaidCredited and NatureOfAmount are independent properties. Nothing
                    /// links them, so a zero amount is still written next to whatever
                    /// NatureOfAmount holds.
                    /// </summary>
                    public long GrossAmtPaidCredited { get; set; }          //30.E.ii.1.c.k
                    public string NatureOfAmount { get; set; }              //30.E.ii.1.c.l
                }
                /// <summary>
                /// One row for a foreign equity or debt interest. It records the entity, when the
                /// interest was acquired, and a set of long amounts that are all written even when
                /// 0.
                /// </summary>
                public class DtlsForeignEquityDebtInterestJson
                {
                    public string CountryName { get; set; }                 //30.E.ii.2.c.ain
                    public string CountryCodeExcludingIndia { get; set; }   //30.E.ii.2.c.b
                    public string NameOfEntity { get; set; }                //30.E.ii.2.c.c
                    public string AddressOfEntity { get; set; }             //30.E.ii.2.c.d
                    public string ZipCode { get; set; }                     //30.E.ii.2.c.e
                    /// <summary>
                    /// Only ZipCode is optional in this row. NatureOfEntity has no check here,
                    /// unlike in the financial-interest row further down.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                    public string NatureOfEntity { get; set; }              //30.E.ii.2.c.f
                    public string InterestAcquiringDate { get; set; }       //30.E.ii.2.c.g
                    /// <summary>
                    /// The initial value, peak, closing and the two gross totals are separate
                    /// inputs, and no total is derived from the others here.
                    /// </summary>
                    public long InitialValOfInvstmnt { get; set; }          //30.E.ii.2.c.h
                    public long PeakBalanceDuringPeriod { get; set; }       //30.E.ii.2.c.i
                    public long ClosingBalance { get; set; }                //30.E.ii.2.c.j
                    public long TotGrossAmtPaidCredited { get; set; }       //30.E.ii.2.c.k
                    public long TotGrossProceeds { get; set; }              //30.E.ii.2.c.l
                }
                /// <summary>
                /// One row for a foreign cash-value insurance contract. It has the institution
                /// layout of the custodial row but carries only two amounts.
                /// </summary>
                public class DtlsForeignCashValueInsuranceJson
                {
                    public string CountryName { get; set; }                 //30.E.ii.3.c.ain
                    public string CountryCodeExcludingIndia { get; set; }   //30.E.ii.3.c.b
                    public string FinancialInstName { get; set; }           //30.E.ii.3.c.c
                    public string FinancialInstAddress { get; set; }        //30.E.ii.3.c.d
                    public string ZipCode { get; set; }                     //30.E.ii.3.c.e
                    /// <summary>
                    /// ZipCode is dropped when null or empty, and every other property in this row
                    /// is written.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// ContractDate is a free string, so any date format the caller supplies passes
                    /// through unchanged.
                    /// </summary>
                    public string ContractDate { get; set; }            //30.E.ii.3.c.f
                    public long CashValOrSurrenderVal { get; set; }         //30.E.ii.3.c.g
                    public long TotGrossAmtPaidCredited { get; set; }       //30.E.ii.3.c.h
                }
                /// <summary>
                /// One row for a foreign financial interest. ZipCode and NatureOfEntity are both
                /// optional, and the income fields follow the entity details.
                /// </summary>
                public class DetailsFinancialInterestJson
                {
                    public string CountryName { get; set; }                 //30.E.iii.1.d.ain
                    public string CountryCodeExcludingIndia { get; set; }   //30.E.iii.1.d.b
                    public string ZipCode { get; set; }                     //30.E.iii.1.d.c
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                    public string NatureOfEntity { get; set; }              //30.E.iii.1.d.d
                    /// <summary>
                    /// NatureOfEntity is dropped when null or "". An entity given with a name but
                    /// no nature therefore appears without a NatureOfEntity key at all, rather than
                    /// with an empty string.
                    /// </summary>
                    public bool ShouldSerializeNatureOfEntity()
                    {
                        if (String.IsNullOrEmpty(NatureOfEntity)) return false;
                        else return true;
                    }
                    public string NameOfEntity { get; set; }                //30.E.iii.1.d.e
                    public string AddressOfEntity { get; set; }             //30.E.iii.1.d.f
                    public string NatureOfInt { get; set; }                 //30.E.iii.1.d.g
                    public string DateHeld { get; set; }                    //30.E.iii.1.d.h
                    public long TotalInvestment { get; set; }               //30.E.iii.1.d.i
                    public long IncFromInt { get; set; }                    //30.E.iii.1.d.j
                    public string NatureOfInc { get; set; }                 //30.E.iii.1.d.k
                    /// <summary>
                    /// IncTaxAmt, IncTaxSch and IncTaxSchNo have no ShouldSerialize check.
                    /// IncTaxAmt is written as 0 when unset, and a null schedule string follows
                    /// whatever null setting the serializer uses.
                    /// </summary>
                    public long IncTaxAmt { get; set; }                     //30.E.iii.1.d.l
                    public string IncTaxSch { get; set; }                   //30.E.iii.1.d.m
                    public string IncTaxSchNo { get; set; }                 //30.E.iii.1.d.n
                }
                /// <summary>
                /// One row for foreign immovable property. Both ZipCode and AddressOfProperty are
                /// optional, and the investment and income amounts are always written.
                /// </summary>
                public class DetailsImmovablePropertyJson
                {
                    public string CountryName { get; set; }                 //30.E.iv.1.e.ain
                    public string CountryCodeExcludingIndia { get; set; }   //30.E.iv.1.e.b
                    public string ZipCode { get; set; }                     //30.E.iv.1.e.c
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                    public string AddressOfProperty { get; set; }           //30.E.iv.1.e.d
                    /// <summary>
                    /// Same null-or-empty test as ZipCode. With AddressOfProperty = "" the row
                    /// comes out with no address key, which differs from a row whose address holds
                    /// text.
                    /// </summary>
                    public bool ShouldSerializeAddressOfProperty()
                    {
                        if (String.IsNullOrEmpty(AddressOfProperty)) return false;
                        else return true;
                    }
                    public string Ownership { get; set; }                   //30.E.iv.1.e.e
                    public string DateOfAcq { get; set; }                   //30.E.iv.1.e.f
                    public long TotalInvestment { get; set; }               //30.E.iv.1.e.g
                    /// <summary>
                    /// IncDrvProperty is written even when 0. This contrasts with the trust and
                    /// other-source rows, where the derived-income long is dropped at 0.
                    /// </summary>
                    public long IncDrvProperty { get; set; }                //30.E.iv.1.e.h
                    public string NatureOfInc { get; set; }                 //30.E.iv.1.e.i
                    public long IncTaxAmt { get; set; }                     //30.E.iv.1.e.j
                    public string IncTaxSch { get; set; }                   //30.E.iv.1.e.k
                    public string IncTaxSchNo { get; set; }                 //30.E.iv.1.e.l
                }
                /// <summary>
                /// One row for another foreign asset. It has the same layout as the property row,
                /// but NatureOfAsset replaces the address and only ZipCode is optional.
                /// </summary>
                public class DetailsOthAssetsJson
                {
                    public string CountryName { get; set; }                 //30.E.v.1.e.ain
                    public string CountryCodeExcludingIndia { get; set; }   //30.E.v.1.e.b
                    public string ZipCode { get; set; }                     //30.E.v.1.e.c
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                    public string NatureOfAsset { get; set; }               //30.E.v.1.e.d
                    public string Ownership { get; set; }                   //30.E.v.1.e.e
                    public string DateOfAcq { get; set; }                   //30.E.v.1.e.f
                    public long TotalInvestment { get; set; }               //30.E.v.1.e.g
                    /// <summary>
                    /// IncDrvAsset has no zero check, so an asset with no income still writes
                    /// "IncDrvAsset":0.
                    /// </summary>
                    public long IncDrvAsset { get; set; }                   //30.E.v.1.e.h
                    public string NatureOfInc { get; set; }                 //30.E.v.1.e.i
                    public long IncTaxAmt { get; set; }                     //30.E.v.1.e.j
                    public string IncTaxSch { get; set; }                   //30.E.v.1.e.k
                    public string IncTaxSchNo { get; set; }                 //30.E.v.1.e.l
                }
                /// <summary>
                /// One account over which signing authority is held. The three offered-income
                /// fields at the end are each omitted on their own test, so any subset of them can
                /// appear.
                /// </summary>
                public class DetailsOfAccntsHvngSigningAuthJson
                {
                    public string NameOfInstitution { get; set; }           //30.E.vi.1.f.a
                    public string AddressOfInstitution { get; set; }        //30.E.vi.1.f.b
                    public string CountryName { get; set; }                 //30.E.vi.1.f.c.ain
                    public string CountryCodeExcludingIndia { get; set; }   //30.E.vi.1.f.c.b
                    public string ZipCode { get; set; }                     //30.E.vi.1.f.c.c
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                    public string NameMentionedInAccnt { get; set; }        //30.E.vi.1.f.d
                    public string InstitutionAccountNumber { get; set; }    //30.E.vi.1.f.e
                    public long PeakBalanceOrInvestment { get; set; }       //30.E.vi.1.f.f
                    /// <summary>
                    /// IncAccuredTaxFlag is a plain string. Nothing here ties its value to whether
                    /// the offered-income fields below are filled, so a flag and those fields can
                    /// disagree without any error.
                    /// </summary>
                    public string IncAccuredTaxFlag { get; set; }           //30.E.vi.1.f.g
                    public long IncAccuredInAcc { get; set; }               //30.E.vi.1.f.h
                    public long IncOfferedAmt { get; set; }                 //30.E.vi.1.f.i.amt
                    /// <summary>
                    /// Zero means omitted. IncOfferedAmt = 0 returns false and no key is written,
                    /// while any non-zero value, including a negative one, is written; for example,
                    /// 2500 gives "IncOfferedAmt":2500.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0) return true;
                        else return false;
                    }
                    public string IncOfferedSch { get; set; }               //30.E.vi.1.f.i.sch
                    /// <summary>
                    /// The schedule name is dropped when null or "", independently of the amount
                    /// check above.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (String.IsNullOrEmpty(IncOfferedSch)) return false;
                        else return true;
                    }
                    public string IncOfferedSchNo { get; set; }             //30.E.vi.1.f.i.no
                    /// <summary>
                    /// The schedule item number follows the same null-or-empty rule as
                    /// IncOfferedSch.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (String.IsNullOrEmpty(IncOfferedSchNo)) return false;
                        else return true;
                    }
                }
                /// <summary>
                /// One trust row. The trust, other trustees, settlor and beneficiaries each get a
                /// name and an address string, and the income fields at the end are omitted when
                /// empty or zero.
                /// </summary>
                public class DetailsOfTrustOutIndiaTrusteeJson
                {
                    public string CountryName { get; set; }                 //30.E.vii.1.e.ain
                    public string CountryCodeExcludingIndia { get; set; }   //30.E.vii.1.e.b
                    public string ZipCode { get; set; }                     //30.E.vii.1.e.c
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                    public string NameOfTrust { get; set; }                 //30.E.vii.1.e.d
                    public string AddressOfTrust { get; set; }              //30.E.vii.1.e.d1
                    public string NameOfOtherTrustees { get; set; }         //30.E.vii.1.e.e
                    public string AddressOfOtherTrustees { get; set; }      //30.E.vii.1.e.e1
                    public string NameOfSettlor { get; set; }               //30.E.vii.1.e.f
                    public string AddressOfSettlor { get; set; }            //30.E.vii.1.e.f1
                    public string NameOfBeneficiaries { get; set; }         //30.E.vii.1.e.g
                    public string AddressOfBeneficiaries { get; set; }      //30.E.vii.1.e.g1
                    public string DateHeld { get; set; }                    //30.E.vii.1.e.h
                    /// <summary>
                    /// Like the signing-authority row, this flag is not checked against
                    /// IncDrvFromTrust or the offered fields, each of which is dropped on its own
                    /// test.
                    /// </summary>
                    public string IncDrvTaxFlag { get; set; }               //30.E.vii.1.e.i
                    public long IncDrvFromTrust { get; set; }               //30.E.vii.1.e.j
                    /// <summary>
                    /// IncDrvFromTrust is written only when non-zero. A trust with 0 income comes
                    /// out with no IncDrvFromTrust key, while 1 or -1 would be written.
                    /// </summary>
                    public bool ShouldSerializeIncDrvFromTrust()
                    {
                        if (IncDrvFromTrust != 0) return true;
                        else return false;
                    }
                    public long IncOfferedAmt { get; set; }                 //30.E.vii.1.e.k.amt
                    /// <summary>
                    /// This is the same zero test as IncDrvFromTrust, applied separately, so an
                    /// amount can be offered while the derived income is omitted, or the other way
                    /// round.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0) return true;
                        else return false;
                    }
                    public string IncOfferedSch { get; set; }               //30.E.vii.1.e.k.sch
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (String.IsNullOrEmpty(IncOfferedSch)) return false;
                        else return true;
                    }
                    public string IncOfferedSchNo { get; set; }             //30.E.vii.1.e.k.no
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (String.IsNullOrEmpty(IncOfferedSchNo)) return false;
                        else return true;
                    }
                }
                /// <summary>
                /// One row of income from a foreign source other than those above. It names the
                /// payer and then carries the derived and offered amounts, all optional.
                /// </summary>
                public class DetailsOfOthSourcesIncOutsideIndiaJson
                {
                    public string CountryName { get; set; }                 //30.E.viii.1.e.ain
                    public string CountryCodeExcludingIndia { get; set; }   //30.E.viii.1.e.b
                    public string ZipCode { get; set; }                     //30.E.viii.1.e.c
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                    public string NameOfPerson { get; set; }                //30.E.viii.1.e.d
                    public string AddressOfPerson { get; set; }             //30.E.viii.1.e.e
                    public long IncDerived { get; set; }                    //30.E.viii.1.e.f
                    /// <summary>
                    /// When IncDerived is 0 the key is dropped, even though NatureOfInc and
                    /// IncDrvTaxFlag, which have no checks, are still written for the same row.
                    /// </summary>
                    public bool ShouldSerializeIncDerived()
                    {
                        if (IncDerived != 0) return true;
                        else return false;
                    }
                    public string NatureOfInc { get; set; }                 //30.E.viii.1.e.g
                    public string IncDrvTaxFlag { get; set; }               //30.E.viii.1.e.h
                    public long IncOfferedAmt { get; set; }                 //30.E.viii.1.e.i.amt
                    /// <summary>
                    /// An offered amount of 0 is omitted, matching the trust and signing-authority
                    /// rows.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0) return true;
                        else return false;
                    }
                    public string IncOfferedSch { get; set; }               //30.E.viii.1.e.i.sch
                    /// <summary>
                    /// The schedule string is dropped when null or "".
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (String.IsNullOrEmpty(IncOfferedSch)) return false;
                        else return true;
                    }
                    public string IncOfferedSchNo { get; set; }             //30.E.viii.1.e.i.no
                    /// <summary>
                    /// The schedule number is dropped when null or "", independently of the
                    /// schedule string.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (String.IsNullOrEmpty(IncOfferedSchNo)) return false;
                        else return true;
                    }
                }
            }
            /// <summary>
            /// Spouse details and, for each head of income, the amount received and the share
            /// apportioned to the spouse. The values are only held here. TotalHeadIncome is not
            /// derived from the four heads above it, so it is written exactly as assigned.
            /// </summary>
            public class Schedule5A2014Json
            {
                public string NameOfSpouse { get; set; }
                public string PANOfSpouse { get; set; }
                public string AadhaarOfSpouse { get; set; }
                /// <summary>
                /// The spouse's Aadhaar is optional, and a null or empty value omits the key. PAN
                /// and name have no such check and are always written.
                /// </summary>
                public bool ShouldSerializeAadhaarOfSpouse()
                {
                    if (String.IsNullOrEmpty(AadhaarOfSpouse)) return false;
                    else return true;
                }
                public string BooksSpouse44ABFlg { get; set; }
                /// <summary>
                /// Each book-keeping flag is dropped when null or "", so a spouse record can carry
                /// neither, one or both flags.
                /// </summary>
                public bool ShouldSerializeBooksSpouse44ABFlg()
                {
                    if (String.IsNullOrEmpty(BooksSpouse44ABFlg)) return false;
                    else return true;
                }
                public string BooksSpouse92EFlg { get; set; }
                public bool ShouldSerializeBooksSpouse92EFlg()
                {
                    if (String.IsNullOrEmpty(BooksSpouse92EFlg)) return false;
                    else return true;
                }
                /// <summary>
                /// These object properties have no NullValueHandling attribute. An unset head is
                /// therefore written according to the serializer's null setting instead of being
                /// dropped the way the lists in this file are.
                /// </summary>
                public Sch5AIncType HPHeadIncome { get; set; }
                public Sch5AIncType BusHeadIncome { get; set; }
                public Sch5AIncType CapGainHeadIncome { get; set; }
                public Sch5AIncType OtherSourcesHeadIncome { get; set; }
                public Sch5AIncType TotalHeadIncome { get; set; }
                /// <summary>
                /// The four long amounts shared by every head of income. They are all written, as 0
                /// when unset, and nothing checks that an apportioned amount stays within its
                /// received or TDS amount.
                /// </summary>
                public class Sch5AIncType
                {
                    public long IncRecvdUndHead { get; set; }           //31.v.h
                    public long AmtApprndOfSpouse { get; set; }         //31.v.i
                    public long AmtTDSDeducted { get; set; }            //31.v.j
                    public long TDSApprndOfSpouse { get; set; }         //31.v.k
                }
            }
            /// <summary>
            /// Assets and liabilities. Immovable assets and interests in firms are lists that
            /// vanish when null, while movable assets form a single object of category totals.
            /// </summary>
            public class ScheduleALJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }
                /// <summary>
                /// Unlike the two lists, MovableAsset carries no Ignore attribute, so a null value
                /// here is not removed by the attribute.
                /// </summary>
                public MovableAssetJson MovableAsset { get; set; }
                /// <summary>
                /// InterstAOPFlag and the InterestHeldInaAsset list are set separately. Nothing
                /// here keeps them consistent, so a flag can be written alongside a null, omitted
                /// list.
                /// </summary>
                public string InterstAOPFlag { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<InterestHeldInaAssetJson> InterestHeldInaAsset { get; set; }
                /// <summary>
                /// LiabilityInRelatAssets is one long for the whole schedule, written as 0 when
                /// unset.
                /// </summary>
                public long LiabilityInRelatAssets { get; set; }
                /// <summary>
                /// One immovable asset: a description, an address and an amount. The address uses
                /// the shared AddressALJson type, so its optional-field rules apply here too.
                /// </summary>
                public class ImmovableDetailsJson
                {
                    public string Description { get; set; }                 //10.i.a
                    public AddressALJson AddressAL { get; set; }            //10.i.b
                    public long Amount { get; set; }                        //10.i.c
                }
                //Category details of movable assets
                public class MovableAssetJson
                {
                    public long DepositsInBank { get; set; }                //10.ii.a.i
                    public long SharesAndSecurities { get; set; }           //10.ii.a.ii
                    public long InsurancePolicies { get; set; }             //10.ii.a.iii
                    public long LoansAndAdvancesGiven { get; set; }         //10.ii.a.iv
                    public long CashInHand { get; set; }                    //10.ii.b.i
                    public long JewelleryBullionEtc { get; set; }           //10.ii.b.ii
                    public long ArchCollDrawPaintSulpArt { get; set; }      //10.ii.b.iii
                    public long VehiclYachtsBoatsAircrafts { get; set; }    //10.ii.b.iv
                }
                /// <summary>
                /// One interest held in a firm, with the firm's address in the same AddressALJson
                /// shape used by the immovable rows.
                /// </summary>
                public class InterestHeldInaAssetJson
                {
                    public string NameOfFirm { get; set; }                  //10.iv.a
                    public AddressALJson AddressAL { get; set; }            //10.iv.b
                    public string PanOfFirm { get; set; }                   //10.iv.c
                    public long AssesseInvestment { get; set; }             //10.iv.d
                }
                /// <summary>
                /// The address type shared by both kinds of row. ResidenceName, RoadOrStreet,
                /// PinCode and ZipCode are each dropped on their own test, and the remaining
                /// strings are always written.
                /// </summary>
                public class AddressALJson
                {
                    public string ResidenceNo { get; set; }
                    public string ResidenceName { get; set; }
                    /// <summary>
                    /// A blank building name is left out rather than written as "".
                    /// </summary>
                    public bool ShouldSerializeResidenceName()
                    {
                        if (String.IsNullOrEmpty(ResidenceName)) return false;
                        else return true;
                    }
                    public string RoadOrStreet { get; set; }
                    /// <summary>
                    /// The street is optional on the same null-or-empty rule.
                    /// </summary>
                    public bool ShouldSerializeRoadOrStreet()
                    {
                        if (String.IsNullOrEmpty(RoadOrStreet)) return false;
                        else return true;
                    }
                    public string LocalityOrArea { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// PinCode is a long, so "not given" means 0. A value of 0 drops the key, while
                    /// 560001 would be written as "PinCode":560001. Because PinCode and ZipCode are
                    /// tested independently, an address can come out with both keys, one of them or
                    /// neither.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode != 0) return true;
                        else return false;
                    }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// A ZipCode that is null or "" is omitted, whatever PinCode holds.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                }
            }
            /// <summary>
            /// GST turnover. The list is dropped when null, and each row pairs one GSTIN with its
            /// turnover amount.
            /// </summary>
            public class ScheduleGSTJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                public class TurnoverGrsRcptForGSTINJson
                {
                    /// <summary>
                    /// GSTINNo is stored as given, and its format is not checked here.
                    /// </summary>
                    public string GSTINNo { get; set; }                     //11.a1
                    public long AmtTurnGrossRcptGSTIN { get; set; }         //11.a2
                }
            }
            public partial class PartB_TTIJson
            {
                /// <summary>
                /// The tax computation. Its nested objects follow the order of the item references,
                /// and every amount is supplied by the caller rather than calculated here.
                /// </summary>
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                public class ComputationOfTaxLiabilityJson
                {
                    /// <summary>
                    /// There is no Ignore attribute here, so the deemed-income block is not dropped
                    /// by an attribute when null, unlike GrossTaxPay and TaxRelief below.
                    /// </summary>
                    public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }
                    public class TaxPayableOnDeemedTIJson
                    {
                        public long TaxDeemedTISec115JC { get; set; }       //L.a.i   
                        public long SurchargeOnAboveCrore { get; set; }     //L.a.ii  
                        public long EducationCess { get; set; }             //L.a.iii 
                        public long TotalTax { get; set; }                  //L.a.iv  
                    }
                    /// <summary>
                    /// The tax on total income, from the normal-rate and special-rate amounts
                    /// through rebates, surcharges and cess to GrossTaxLiability. None of these
                    /// steps is computed from the others in this class.
                    /// </summary>
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    public class TaxPayableOnTIJson
                    {
                        public long TaxAtNormalRatesOnAggrInc { get; set; } //l.b.i
                        public long TaxAtSpecialRates { get; set; }         //l.b.ii
                        public long RebateOnAgriInc { get; set; }           //l.b.iv
                        public long TaxPayableOnTotInc { get; set; }        //l.b.v
                        public long Rebate87A { get; set; }                 //l.b.vi
                        public long TaxPayableOnRebate { get; set; }        //l.b.vii
                        public long Surcharge25ofSI { get; set; }           //l.b.viii.
                        /// <summary>
                        /// The two "BeforeMarginal" surcharge fields sit beside the final surcharge
                        /// fields as separate values, and each is written even when 0.
                        /// </summary>
                        public long Surcharge25ofSIBeforeMarginal { get; set; } //l.b.viii.a
                        public long SurchargeOnAboveCroreBeforeMarginal { get; set; } //l.b.ix.a
                        public long SurchargeOnAboveCrore { get; set; }     //l.b.ix         
                        public long TotalSurcharge { get; set; }            //l.b.x       
                        public long EducationCess { get; set; }             //l.b.xi      
                        public long GrossTaxLiability { get; set; }         //l.b.xii     
                    }
                    /// <summary>
                    /// GrossTaxPayable is a plain long that is always written. The GrossTaxPay
                    /// object below is a separate breakdown that may be absent.
                    /// </summary>
                    public long GrossTaxPayable { get; set; }               //l.c.        
                    /// <summary>
                    /// A null GrossTaxPay omits the whole breakdown, while GrossTaxPayable above
                    /// stays in the output.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public GrossTaxPayJSon GrossTaxPay { get; set; }
                    public class GrossTaxPayJSon
                    {
                        public long TaxInc17 { get; set; }                  //L.c.i       
                        public long TaxDeferred17 { get; set; }             //L.c.ii      
                        public long TaxDeferredPayableCY { get; set; }      //L.c.iii     
                    }
                    /// <summary>
                    /// The credit and the tax left after it are two independent inputs, and no
                    /// subtraction happens here.
                    /// </summary>
                    public long CreditUS115JD { get; set; }                 //L.d.i
                    public long TaxPayAfterCreditUs115JD { get; set; }      //L.e.        
                    /// <summary>
                    /// TaxRelief is dropped entirely when null. When present, all four relief
                    /// amounts are written, including zeros.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxReliefJson TaxRelief { get; set; }
                    public class TaxReliefJson
                    {
                        public long Section89 { get; set; }                 //L.f.a       
                        public long Section90 { get; set; }                 //L.f.b       
                        public long Section91 { get; set; }                 //L.f.c       
                        public long TotTaxRelief { get; set; }              //L.f.d       
                    }
                    /// <summary>
                    /// NetTaxLiability is stored, not derived from the amounts above.
                    /// </summary>
                    public long NetTaxLiability { get; set; }               //L.g.
                    /// <summary>
                    /// The interest and fee amounts. TotalIntrstPay is an input like the rest and
                    /// is not summed from the four lines before it.
                    /// </summary>
                    public IntrstPayJson IntrstPay { get; set; }
                    public class IntrstPayJson
                    {
                        public long IntrstPayUs234A { get; set; }           //L.h.i        
                        public long IntrstPayUs234B { get; set; }           //L.h.ii       
                        public long IntrstPayUs234C { get; set; }           //L.h.iii      
                        public long LateFilingFee234F { get; set; }         //L.h.iv
                        public long TotalIntrstPay { get; set; }            //L.h.v        
                    }
                    /// <summary>
                    /// AggregateTaxInterestLiability is written as assigned, with no check against
                    /// NetTaxLiability or TotalIntrstPay.
                    /// </summary>
                    public long AggregateTaxInterestLiability { get; set; } //L.i.
                }
                /// <summary>
                /// Taxes already paid and the balance still payable.
                /// </summary>
                public TaxPaidJson TaxPaid { get; set; }
                public class TaxPaidJson
                {
                    public TaxesPaidJson TaxesPaid { get; set; }
                    public class TaxesPaidJson
                    {
                        public long AdvanceTax { get; set; }                //M.a.i        
                        public long TDS { get; set; }                       //M.a.ii       
                        public long TCS { get; set; }                       //M.a.iii      
                        public long SelfAssessmentTax { get; set; }         //M.a.iv       
                        /// <summary>
                        /// TotalTaxesPaid is not computed from the four amounts above it, so
                        /// keeping them consistent is up to whoever fills them.
                        /// </summary>
                        public long TotalTaxesPaid { get; set; }            //M.a.v        
                    }
                    /// <summary>
                    /// BalTaxPayable is written even when 0.
                    /// </summary>
                    public long BalTaxPayable { get; set; }                 //M.b          
                }
                /// <summary>
                /// The refund object has no Ignore attribute, so it is not dropped by an attribute
                /// when null, although its bank-details child is.
                /// </summary>
                public RefundJSon Refund { get; set; }
                public partial class RefundJSon
                {
                    public long RefundDue { get; set; }
                    /// <summary>
                    /// A null BankAccountDtls omits the bank block while RefundDue is still
                    /// written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BankAccountDtlsJson BankAccountDtls { get; set; }
                    public partial class BankAccountDtlsJson
                    {
                        public string BankDtlsFlag { get; set; }
                        /// <summary>
                        /// This list has no Ignore attribute, so a null list here follows the
                        /// serializer's null setting rather than vanishing the way the schedule
                        /// lists do.
                        /// </summary>
                        public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }
                    }
                }
                /// <summary>
                /// AssetOutIndiaFlag is a plain string. Nothing here ties it to whether the
                /// foreign-asset lists are filled.
                /// </summary>
                public string AssetOutIndiaFlag { get; set; }
            }
            /// <summary>
            /// Total income, head by head, then the set-offs, deductions and aggregate income.
            /// Every line is a stored long that is written as 0 when unset.
            /// </summary>
            public class PartB_TIJson
            {
                public long Salaries { get; set; }                                      //C.1
                public long IncomeFromHP { get; set; }                                  //C.2
                /// <summary>
                /// Business income is split into several categories plus a total, which is an input
                /// rather than a sum.
                /// </summary>
                public ProfBusGainJson ProfBusGain { get; set; }                        //C.3
                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }                         //C.3.i
                    public long ProfGainSpecBus { get; set; }                           //C.3.ii
                    public long ProfGainSpecifiedBus { get; set; }                      //C.3.iii
                    public long ProfIncome115BBF { get; set; }                          //C.3.iv
                    public long TotProfBusGain { get; set; }                            //C.3.v
                }
                /// <summary>
                /// Capital gains, with short-term and long-term breakdowns followed by combined
                /// totals. None of the totals is derived from its parts here.
                /// </summary>
                public CapGainJson CapGain { get; set; }                                //C.4
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }                        //C.4.i
                    public class ShortTermJson
                    {
                        public long ShortTerm15Per { get; set; }                        //C.4.i.a
                        public long ShortTerm30Per { get; set; }                        //C.4.i.b
                        public long ShortTermAppRate { get; set; }                      //C.4.i.c
                        public long ShortTermSplRateDTAA { get; set; }                  //C.4.i.d
                        public long TotalShortTerm { get; set; }                        //C.4.i.e
                    }
                    public LongTermJson LongTerm { get; set; }                          //C.4.ii
                    public class LongTermJson
                    {
                        public long LongTerm10Per { get; set; }                         //C.4.ii.a
                        public long LongTerm20Per { get; set; }                         //C.4.ii.b
                        public long LongTermSplRateDTAA { get; set; }                   //C.4.ii.c
                        public long TotalLongTerm { get; set; }                         //C.4.ii.d
                    }
                    /// <summary>
                    /// ShortTermLongTermTotal is stored separately from the totals inside ShortTerm
                    /// and LongTerm, so it can differ from their sum.
                    /// </summary>
                    public long ShortTermLongTermTotal { get; set; }                    //C.4.iii
                    public long CapGains30Per115BBH { get; set; }                       //C.4.iv
                    public long TotalCapGains { get; set; }                             //C.4.v
                }
                /// <summary>
                /// Income from other sources, with a stored total.
                /// </summary>
                public IncFromOSJson IncFromOS { get; set; }                            //C.5
                public class IncFromOSJson
                {
                    public long OtherSrcThanOwnRaceHorse { get; set; }                  //C.5.i
                    public long IncChargblSplRate { get; set; }                         //C.5.ii
                    public long FromOwnRaceHorse { get; set; }                          //C.5.iii
                    public long TotIncFromOS { get; set; }                              //C.5.iv
                }
                /// <summary>
                /// TotalTI and the loss and set-off lines that follow are independent values
                /// written in declaration order.
                /// </summary>
                public long TotalTI { get; set; }                                       //C.6               
                public long CurrentYearLoss { get; set; }                               //C.7               
                public long BalanceAfterSetoffLosses { get; set; }                      //C.8               
                public long BroughtFwdLossesSetoff { get; set; }                        //C.9               
                /// <summary>
                /// Properties labelled (Old) and (New) sit side by side, and none has an omission
                /// check. Each one is written, as 0 or as its object when unset, whichever label
                /// applies.
                /// </summary>
                public long GrossTotalIncome { get; set; }                              //C.10(Old)         
                public long IncChargeTaxSplRate111A112 { get; set; }           //C.10(New)         
                /// <summary>
                /// The Chapter VI-A deductions object. It has no Ignore attribute, so a null value
                /// is not dropped by an attribute.
                /// </summary>
                public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }  //C.11(Old)         
                public long DeductionsUnder10Aor10AA { get; set; }             //C.11(New)         
                public long TotalIncome { get; set; }                                   //C.12(Old)
                public long IncChargeableTaxSplRates { get; set; }             //C.12a(New)        
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }      //C.13              
                public long AggregateIncome { get; set; }                               //C.14              
                public long LossesOfCurrentYearCarriedFwd { get; set; }        //C.15              
                public long DeemedIncomeUs115JC { get; set; }                  //C.16              
                /// <summary>
                /// Two parts of the deductions and their total. TotDeductUndSchVIA is an input, not
                /// the sum of the two fields above it.
                /// </summary>
                public class DeductionsUndSchVIADtlJson
                {
                    public long PartBchapterVIA { get; set; }                           //C.11.i
                    public long PartCchapterVIA { get; set; }                           //C.11.ii
                    public long TotDeductUndSchVIA { get; set; }                        //C.11.iii
                }
            }
        }
    }
}

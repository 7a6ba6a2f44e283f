/*
 * Defines nested classes that Newtonsoft.Json writes to and reads from one JSON tree of schedule
 * sections: pass-through income, extra tax paid, the 115TD computation, foreign income and relief,
 * foreign assets, GST turnover, and total income. Each class holds only auto-properties, and no
 * figure is computed here, so callers must fill in every total before serializing. The only logic
 * decides what is written. Object and list properties marked NullValueHandling.Ignore are left out
 * when null. ShouldSerialize methods, which Json.NET finds by name, drop chosen strings when null
 * or empty and chosen amounts when zero.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5U_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class SchedulePTIJson
                {
                    public partial class SchedulePTIDtlsJson
                    {
                        public partial class CapitalGainsPTIJson
                        {

                            /// <summary>
                            /// Each of the five capital-gain buckets is an optional
                            /// SchedulePTITypeJson. A null bucket is left out of the written JSON
                            /// rather than written as null, and a JSON null read back leaves the
                            /// property unset.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson STCG_Sec111A { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson STCG_Others { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LongTermCG { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LTCG_Sec112A { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeJson LTCG_Others { get; set; }
                        }
                        /// <summary>
                        /// Holds claimed income figures. Both 23FBB entries use the three-amount
                        /// SchedulePTITypeOS23FBBJson shape, while the two exempt-income entries
                        /// wrap that same shape under a section code.
                        /// </summary>
                        public class IncClmdPTIJson
                        {

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson TotalSec23FBB { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson Sec23FBB { get; set; }
                            /// <summary>
                            /// SecBIncExmptDtl and SecCIncExmptDtl share one type, so changing
                            /// SchedulePTIIncExmtTypeJson changes both JSON branches at once.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTIIncExmtTypeJson SecBIncExmptDtl { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTIIncExmtTypeJson SecCIncExmptDtl { get; set; }
                        }
                        /// <summary>
                        /// Three long amounts with no attributes or ShouldSerialize methods, so
                        /// every instance writes all three keys, zeros included. When reading, a
                        /// missing key leaves the amount at 0, so an absent figure and a real zero
                        /// look the same.
                        /// </summary>
                        public class SchedulePTITypeOS23FBBJson
                        {
                            public long AmountOfInc { get; set; }
                            public long NetIncomeLoss { get; set; }
                            public long TDSAmount { get; set; }
                        }
                        /// <summary>
                        /// Pairs a section code with its amounts. It is written only when one of
                        /// the two exempt-income properties holds it, and those properties drop it
                        /// when null.
                        /// </summary>
                        public class SchedulePTIIncExmtTypeJson
                        {
                            /// <summary>
                            /// SectionCode has no null handling of its own, so under default
                            /// serializer settings a null code is written as a JSON null instead of
                            /// being left out.
                            /// </summary>
                            public string SectionCode { get; set; }
                            /// <summary>
                            /// Reuses the 23FBB amount shape. A null here removes the whole nested
                            /// object, not its single amounts.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public SchedulePTITypeOS23FBBJson SecBCIncExmptDtl { get; set; }

                        }
                    }
                }
                /// <summary>
                /// Every amount is a long with no ShouldSerialize method, so all seven headline
                /// figures and the deposit total are always written, zeros included. Nothing here
                /// derives one figure from another: TotalAdditionalTax and NetTaxPayable hold
                /// whatever the caller stores, so any sums must be done before serializing.
                /// </summary>
                public class ScheduleTPSAJson
                {
                    public long AmtPrimaryAdjUs92CE_2A { get; set; }
                    public long AdditionalIncTax18PercAbove { get; set; }
                    public long Surcharge12Perc { get; set; }
                    public long HealthEducationCess { get; set; }
                    public long TotalAdditionalTax { get; set; }
                    public long TaxesPaid { get; set; }
                    public long NetTaxPayable { get; set; }


                    /// <summary>
                    /// A null list is omitted, but an empty list is not null, so it is written as
                    /// an empty JSON array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsTaxesPaidJson> DtlsTaxesPaid { get; set; }
                    /// <summary>
                    /// One row per deposit. DateDep and BSRCode are plain strings with no format
                    /// check. SrlNoOfChaln is a long, so it cannot keep leading zeros that a caller
                    /// holds in text.
                    /// </summary>
                    public class DtlsTaxesPaidJson
                    {
                        public string BSRCode { get; set; }
                        public string BankBranchName { get; set; }
                        public string DateDep { get; set; }
                        public long SrlNoOfChaln { get; set; }
                        public long Amount { get; set; }
                    }
                    /// <summary>
                    /// Declared after the nested class, but it is still a property of
                    /// ScheduleTPSAJson, so it is written alongside the other amounts on every
                    /// serialization.
                    /// </summary>
                    public long TotalAmountDeposited { get; set; }
                    /// <summary>
                    /// Pairs a FinYr string with an amount. It is a nested type, not a property, so
                    /// declaring it adds nothing to a ScheduleTPSAJson object's own JSON.
                    /// </summary>
                    public class ScheduleTPSADtlsJSon
                    {
                        public string FinYr { get; set; }
                        public long Amount { get; set; }
                    }
                }
                /// <summary>
                /// Holds the figures of the 115TD computation as stored longs. No value is derived
                /// here: NetValAsst, for instance, is not worked out from FMVTotTrustInst and
                /// LessTotLiaTrustInst and must be set by the caller. Only SpecifiedDateUs115TD and
                /// the deposit block can be left out of the output.
                /// </summary>
                public class Schedule115TDJson
                {
                    public long FMVTotTrustInst { get; set; }
                    public long LessTotLiaTrustInst { get; set; }
                    public long NetValAsst { get; set; }
                    public long FMVAsstAcqrdRfrdSec101 { get; set; }
                    public long FMVAsstAcqPeriodFromDateCrtn { get; set; }
                    public long FMVAsstTrnfsrdSec115TD2 { get; set; }
                    public long FMVTotal { get; set; }
                    public long LiabilityRespectofAsset4Above { get; set; }
                    public long AccretedIncomeSection115TD { get; set; }
                    public long AddIncPay115TDMarginalRate { get; set; }
                    public long InterestPayable115TE { get; set; }
                    /// <summary>
                    /// Kept as text, so the serializer neither parses nor checks the date layout.
                    /// </summary>
                    public string SpecifiedDateUs115TD { get; set; }
                    /// <summary>
                    /// Json.NET calls this by name before writing SpecifiedDateUs115TD. Null or ""
                    /// returns false and the key is skipped. Any other text, even a single space,
                    /// returns true, because IsNullOrEmpty does not trim. Reading JSON never calls
                    /// it.
                    /// </summary>
                    public bool ShouldSerializeSpecifiedDateUs115TD()
                    {
                        if (string.IsNullOrEmpty(SpecifiedDateUs115TD))
                            return false;
                        return true;
                    }
                    public long AddIncIntstPayb { get; set; }
                    public long TaxIntstPaid { get; set; }
                    /// <summary>
                    /// Like the other amounts in this class, this is written even at zero, since no
                    /// ShouldSerialize method covers it.
                    /// </summary>
                    public long NetPaybleRefble { get; set; }

                    /// <summary>
                    /// A null block is left out. A non-null block whose inner list is null is
                    /// written as an empty object {}, since that list is ignored when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepositofTaxAccIncJson DepositofTaxAccInc { get; set; }
                    public class DepositofTaxAccIncJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<DepositofTaxAccIncDtlsJson> DepositofTaxAccIncDtls { get; set; }
                        /// <summary>
                        /// These rows have the same kinds of fields as the deposit rows in
                        /// ScheduleTPSAJson, but the keys differ: NameBankBranch instead of
                        /// BankBranchName, in another order. The two row types cannot be swapped
                        /// without changing the JSON keys.
                        /// </summary>
                        public class DepositofTaxAccIncDtlsJson
                        {
                            public string DateDep { get; set; }
                            public string NameBankBranch { get; set; }
                            public string BSRCode { get; set; }
                            public long SrlNoOfChaln { get; set; }
                            public long Amount { get; set; }
                        }
                    }
                }
                /// <summary>
                /// ScheduleFSIDtls has no NullValueHandling attribute, so under default settings a
                /// null list is written as a JSON null, unlike the attribute-marked lists elsewhere
                /// in this file.
                /// </summary>
                public class ScheduleFSIJson
                {
                    public List<ScheduleFSIDtlsJson> ScheduleFSIDtls { get; set; }
                    /// <summary>
                    /// Each row holds one country, with four income heads sharing
                    /// ScheduleFSIIncType plus a separate total object. None of these five objects
                    /// is attribute-marked, so unset ones are written as nulls by default. No code
                    /// here sums the heads into TotalCountryWise.
                    /// </summary>
                    public class ScheduleFSIDtlsJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string TaxIdentificationNo { get; set; }
                        public ScheduleFSIIncType IncFromHP { get; set; }
                        public ScheduleFSIIncType IncFromBusiness { get; set; }
                        public ScheduleFSIIncType IncCapGain { get; set; }
                        public ScheduleFSIIncType IncOthSrc { get; set; }
                        public TotalcountrywiseJSon TotalCountryWise { get; set; }
                        /// <summary>
                        /// The four amounts are always written; only DTAAReliefUs90or90A can be
                        /// left out.
                        /// </summary>
                        public class ScheduleFSIIncType
                        {
                            public long IncFrmOutsideInd { get; set; }
                            public long TaxPaidOutsideInd { get; set; }
                            public long TaxPayableinInd { get; set; }
                            public long TaxReliefinInd { get; set; }
                            public string DTAAReliefUs90or90A { get; set; }
                            /// <summary>
                            /// Returns false for null or empty text, and the key is then omitted.
                            /// Any non-empty string is written unchecked, whatever its value.
                            /// </summary>
                            public bool ShouldSerializeDTAAReliefUs90or90A()
                            {
                                if (string.IsNullOrEmpty(DTAAReliefUs90or90A))
                                    return false;
                                return true;
                            }
                        }
                        /// <summary>
                        /// Carries the same four amounts as ScheduleFSIIncType but no
                        /// relief-section string, so a country total never writes one.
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
                /// Mixes unconditional amounts with optional ones. The four totals are always
                /// written, while the flag, the refunded amount and the assessment-year text appear
                /// only when set.
                /// </summary>
                public class ScheduleTR1Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleTRJson> ScheduleTR { get; set; }
                    public class ScheduleTRJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string TaxIdentificationNo { get; set; }
                        public long TaxPaidOutsideIndia { get; set; }
                        public long TaxReliefOutsideIndia { get; set; }
                        public string ReliefClaimedUsSection { get; set; }
                        /// <summary>
                        /// Drops ReliefClaimedUsSection when it is null or empty, so a row can be
                        /// written without that key.
                        /// </summary>
                        public bool ShouldSerializeReliefClaimedUsSection()
                        {
                            if (string.IsNullOrEmpty(ReliefClaimedUsSection))
                                return false;
                            return true;
                        }
                    }
                    /// <summary>
                    /// These totals are stored values. Nothing here recomputes them from the
                    /// ScheduleTR rows, so editing rows without updating them leaves the JSON with
                    /// mismatched totals.
                    /// </summary>
                    public long TotalTaxOutsideIndia { get; set; }
                    public long TotalTaxReliefOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndiaDTAA { get; set; }
                    public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                    public string TaxPaidOutsideIndFlg { get; set; }
                    /// <summary>
                    /// Skips the flag when null or empty; any other value passes through unchecked.
                    /// </summary>
                    public bool ShouldSerializeTaxPaidOutsideIndFlg()
                    {
                        if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg))
                            return false;
                        return true;
                    }
                    public long AmtTaxRefunded { get; set; }
                    /// <summary>
                    /// Zero means the key is not written: 0 gives false and AmtTaxRefunded is
                    /// absent, while 1500 or even -200 gives true and is written. A reader that
                    /// finds the key missing gets 0 back, so a zero survives the round trip.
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
                    /// Same null-or-empty rule as the flag: an unset AssmtYrTaxRelief produces no
                    /// key.
                    /// </summary>
                    public bool ShouldSerializeAssmtYrTaxRelief()
                    {
                        if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                            return false;
                        return true;
                    }
                }
                /// <summary>
                /// Ten optional lists of foreign holdings, each skipped when null. Every row type
                /// repeats CountryName, CountryCodeExcludingIndia and ZipCode as plain strings, but
                /// the remaining fields differ, so each row is its own class with no shared base.
                /// </summary>
                public class ScheduleFAJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsForiegnBankJson> DetailsForiegnBank { get; set; }
                    /// <summary>
                    /// Every field is written as it stands: under default settings a null string
                    /// comes out as JSON null, and the three balances are written even at zero.
                    /// AccOpenDate is unparsed text.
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
                        public string AccOpenDate { get; set; }
                        public long PeakBalanceDuringYear { get; set; }
                        public long ClosingBalance { get; set; }
                        public long IntrstAccured { get; set; }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignCustodialAccJson> DtlsForeignCustodialAcc { get; set; }
                    /// <summary>
                    /// Keys differ from the bank rows even where the fields line up: Status rather
                    /// than OwnerStatus, and PeakBalanceDuringPeriod rather than
                    /// PeakBalanceDuringYear.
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

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignEquityDebtInterestJson> DtlsForeignEquityDebtInterest { get; set; }
                    /// <summary>
                    /// No conditional fields, so each equity or debt row always writes all twelve
                    /// keys.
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

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DtlsForeignCashValueInsuranceJson> DtlsForeignCashValueInsurance { get; set; }
                    /// <summary>
                    /// No optional fields; every row writes all eight keys, and ContractDate stays
                    /// unparsed text.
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

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsFinancialInterestJson> DetailsFinancialInterest { get; set; }
                    /// <summary>
                    /// Only NatureOfEntity is conditional. Other strings such as IncTaxSch and
                    /// IncTaxSchNo are written even when null.
                    /// </summary>
                    public class DetailsFinancialInterestJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string NatureOfEntity { get; set; }
                        /// <summary>
                        /// Omits NatureOfEntity when it is null or empty; a blank but non-empty
                        /// string is still written.
                        /// </summary>
                        public bool ShouldSerializeNatureOfEntity()
                        {
                            if (string.IsNullOrEmpty(NatureOfEntity))
                                return false;
                            return true;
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

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsImmovablePropertyJson> DetailsImmovableProperty { get; set; }
                    /// <summary>
                    /// AddressOfProperty is the only conditional field in this row type.
                    /// </summary>
                    public class DetailsImmovablePropertyJson
                    {
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string ZipCode { get; set; }
                        public string AddressOfProperty { get; set; }
                        public bool ShouldSerializeAddressOfProperty()
                        {
                            if (string.IsNullOrEmpty(AddressOfProperty))
                                return false;
                            return true;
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

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOthAssetsJson> DetailsOthAssets { get; set; }
                    /// <summary>
                    /// No ShouldSerialize methods, so every field of each asset row is written,
                    /// nulls and zeros included.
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

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfAccntsHvngSigningAuthJson> DetailsOfAccntsHvngSigningAuth { get; set; }
                    /// <summary>
                    /// The three trailing income fields are optional. IncAccuredTaxFlag before them
                    /// is always written, and nothing here ties the optional fields to its value,
                    /// so a caller that wants them absent must leave them at 0 or empty.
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
                        public long IncOfferedAmt { get; set; }
                        /// <summary>
                        /// 0 leaves IncOfferedAmt out; any other value, negative included, is
                        /// written.
                        /// </summary>
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        public string IncOfferedSch { get; set; }
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSch))
                                return false;
                            return true;
                        }
                        public string IncOfferedSchNo { get; set; }
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSchNo))
                                return false;
                            return true;
                        }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfTrustOutIndiaTrusteeJson> DetailsOfTrustOutIndiaTrustee { get; set; }
                    /// <summary>
                    /// Trust rows follow the same optional-trailing pattern. Here IncDrvFromTrust
                    /// is also dropped at zero, unlike IncAccuredInAcc in the signing-authority
                    /// rows, which is always written.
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
                        /// With IncDrvFromTrust at 0 the key disappears, and reading that JSON back
                        /// sets 0 again.
                        /// </summary>
                        public bool ShouldSerializeIncDrvFromTrust()
                        {
                            if (IncDrvFromTrust != 0)
                                return true;
                            else
                                return false;
                        }
                        public long IncOfferedAmt { get; set; }
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        public string IncOfferedSch { get; set; }
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSch))
                                return false;
                            return true;
                        }
                        public string IncOfferedSchNo { get; set; }
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSchNo))
                                return false;
                            return true;
                        }
                    }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DetailsOfOthSourcesIncOutsideIndiaJson> DetailsOfOthSourcesIncOutsideIndia  { get; set; }
                    /// <summary>
                    /// IncDerived, IncOfferedAmt and the two schedule strings are conditional.
                    /// NatureOfInc and IncDrvTaxFlag have no such method and are always written.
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
                        /// Unlike IncDrvFromTrust in the trust rows, this amount sits before a flag
                        /// rather than after one, but it follows the same zero-means-omitted rule.
                        /// </summary>
                        public bool ShouldSerializeIncDerived()
                        {
                            if (IncDerived != 0)
                                return true;
                            else
                                return false;
                        }
                        public string NatureOfInc { get; set; }
                        public string IncDrvTaxFlag { get; set; }
                        public long IncOfferedAmt { get; set; }
                        public bool ShouldSerializeIncOfferedAmt()
                        {
                            if (IncOfferedAmt != 0)
                                return true;
                            else
                                return false;
                        }
                        public string IncOfferedSch { get; set; }
                        public bool ShouldSerializeIncOfferedSch()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSch))
                                return false;
                            return true;
                        }
                        public string IncOfferedSchNo { get; set; }
                        public bool ShouldSerializeIncOfferedSchNo()
                        {
                            if (string.IsNullOrEmpty(IncOfferedSchNo))
                                return false;
                            return true;
                        }
                    }
                }
                /// <summary>
                /// TurnoverGrsRcptForGSTIN has no null-handling attribute, so by default a null
                /// list becomes a JSON null. Each entry always writes both its GSTINNo string and
                /// its amount.
                /// </summary>
                public class ScheduleGSTJson
                {
                    public List<TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                    public class TurnoverGrsRcptForGSTINJson
                    {
                        public string GSTINNo { get; set; }
                        public long AmtTurnGrossRcptGSTIN { get; set; }
                    }
                }
                public partial class PartB_TIJson
                {
                    /// <summary>
                    /// The income heads mix plain amounts with nested objects. IncomeFromHP is a
                    /// long, while business, capital-gain and other-source income are objects.
                    /// Those objects have no null-handling attributes, so under default settings
                    /// they are written as null when unset.
                    /// </summary>
                    public long IncomeFromHP { get; set; }
                    public ProfBusGainJson ProfBusGain { get; set; }
                    public partial class ProfBusGainJson
                    {
                        /// <summary>
                        /// Three separate profit figures with no total field alongside them; each
                        /// is written even at zero.
                        /// </summary>
                        public long ProfGainNoSpecBus { get; set; }

                        public long ProfGainSpecBus { get; set; }

                        public long ProfGainSpecifiedBus { get; set; }
                    }
                    public CapGainJson CapGain { get; set; }
                    public IncFromOSJson IncFromOS { get; set; }
                    /// <summary>
                    /// From TotalTI down, every figure is a stored long and none is computed from
                    /// another in this class. TotalIncome, GrossTotalIncome and AggregateIncome
                    /// hold only what the caller assigns, and a key missing on reading leaves 0.
                    /// </summary>
                    public long TotalTI { get; set; }
                    public long CurrentYearLoss { get; set; }
                    public long BalanceAfterSetoffLosses { get; set; }
                    public long BroughtFwdLossesSetoff { get; set; }
                    public long GrossTotalIncome { get; set; }
                    public long IncChargeTaxSplRate111A112 { get; set; }
                    /// <summary>
                    /// Like the income-head objects, this deduction object is written as null when
                    /// unset under default settings.
                    /// </summary>
                    public DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }
                    public long DeductionsUnder10Aor10AA { get; set; }
                    public long TotalIncome { get; set; }
                    public long IncChargeableTaxSplRates { get; set; }
                    public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                    public long AggregateIncome { get; set; }
                    public long LossesOfCurrentYearCarriedFwd { get; set; }
                    public long DeemedTotIncSec115JC { get; set; }
                }
            }
        }
    }
}

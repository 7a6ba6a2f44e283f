/*
 * Defines plain data classes that Newtonsoft.Json writes to, and reads from, nested JSON objects.
 * Under the default contract resolver each property name becomes a key. No method here computes or
 * checks a value: callers fill the properties, and the serializer walks the graph from the outer
 * classes down through nested objects and lists. Output is trimmed two ways. Reference-typed
 * members marked NullValueHandling.Ignore are skipped when null, and Json.NET finds the
 * ShouldSerialize methods by the ShouldSerialize-plus-property-name convention and drops those
 * fields when zero, null or empty. Every other field is always written, so an unset number appears
 * as 0.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2U_23MainJson
    {

        public partial class ITRJson
        {


            /// <summary>
            /// Holds a list of ScheduleTRJson entries plus summary amounts. The summary longs are
            /// not derived from the entries here, so a caller that edits an entry has to update
            /// TotalTaxPaidOutsideIndia and TotalTaxReliefOutsideIndia itself when they should
            /// agree.
            /// </summary>
            public class ScheduleTR1Json
            {
                /// <summary>
                /// A null list is left out of the output, but an empty list is still written as an
                /// empty array. Callers choose between the two by whether they assign the list at
                /// all. On reading, a JSON null is skipped and the property keeps its current
                /// value.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTRJson> ScheduleTR { get; set; }



                /// <summary>
                /// These four amounts have no ShouldSerialize method, so each is written even when
                /// 0. For example, a new instance produces "TotalTaxPaidOutsideIndia": 0.
                /// </summary>
                public long TotalTaxPaidOutsideIndia { get; set; }
                public long TotalTaxReliefOutsideIndia { get; set; }
                public long TaxReliefOutsideIndiaDTAA { get; set; }
                public long TaxReliefOutsideIndiaNotDTAA { get; set; }
                public string TaxPaidOutsideIndFlg { get; set; }
                /// <summary>
                /// Json.NET calls this before writing TaxPaidOutsideIndFlg, and a false result
                /// drops the key. Null and "" are dropped, while " " is written, because
                /// IsNullOrEmpty does not treat whitespace as empty.
                /// </summary>
                public bool ShouldSerializeTaxPaidOutsideIndFlg()
                {
                    if (string.IsNullOrEmpty(TaxPaidOutsideIndFlg))
                        return false;
                    else
                        return true;
                }
                public long AmtTaxRefunded { get; set; }
                /// <summary>
                /// Zero is treated as absent: 0 omits the key, while 1500 or -1 writes it, so a
                /// zero amount cannot appear in the output. Reading JSON without the key leaves
                /// AmtTaxRefunded at 0, so a round trip of 0 comes back unchanged.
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
                /// Same null-or-empty rule as TaxPaidOutsideIndFlg. The string is passed through as
                /// set, with no format check.
                /// </summary>
                public bool ShouldSerializeAssmtYrTaxRelief()
                {
                    if (string.IsNullOrEmpty(AssmtYrTaxRelief))
                        return false;
                    else
                        return true;
                }


                /// <summary>
                /// One entry of the ScheduleTR list. Its amounts are independent of the parent's
                /// totals, and nothing here sums them.
                /// </summary>
                public class ScheduleTRJson
                {
                    /// <summary>
                    /// Only ReliefClaimedUsSection is conditional in this class. The other strings
                    /// are written as null when unset under default settings, and both amounts
                    /// always appear.
                    /// </summary>
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string TaxIdentificationNo { get; set; }
                    public long TaxPaidOutsideIndia { get; set; }
                    public long TaxReliefOutsideIndia { get; set; }
                    public string ReliefClaimedUsSection { get; set; }
                    /// <summary>
                    /// Omits ReliefClaimedUsSection when it is null or empty. The negated test
                    /// gives the same result as the parent's checks written the other way round.
                    /// </summary>
                    public bool ShouldSerializeReliefClaimedUsSection()
                    {
                        if (!string.IsNullOrEmpty(ReliefClaimedUsSection))
                            return true;
                        else
                            return false;
                    }

                }

            }

            /// <summary>
            /// Groups ten optional lists of foreign-holding rows. The lists share no data, and each
            /// is omitted when null and written as [] when empty.
            /// </summary>
            public class ScheduleFAJson
            {

                /// <summary>
                /// The property name, spelling included, is the JSON key, so renaming it changes
                /// the output and breaks reading of existing JSON unless a JsonProperty name keeps
                /// the key.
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
                /// No field in this row is conditional. Strings are written as null when unset
                /// under default settings, and amounts as 0.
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
                    /// Dates are plain strings, so the serializer neither parses nor reformats them
                    /// and writes whatever text was set.
                    /// </summary>
                    public string AccOpenDate { get; set; }
                    /// <summary>
                    /// Amounts are long, so only whole numbers can be held. No relation between
                    /// peak balance, closing balance and interest is checked.
                    /// </summary>
                    public long PeakBalanceDuringYear { get; set; }
                    public long ClosingBalance { get; set; }
                    public long IntrstAccured { get; set; }
                }
                /// <summary>
                /// Same pattern as the bank row, with institution fields and an extra
                /// NatureOfAmount string. Every field is written unconditionally.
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
                /// Holds an initial investment value and gross proceeds alongside the balances.
                /// Every field is written unconditionally.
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
                /// A short row with one contract date and two amounts, all written unconditionally.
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
                /// Repeats IncTaxAmt, IncTaxSch and IncTaxSchNo, as the property and other-asset
                /// rows do, without a shared base type. Keeping these fields aligned means editing
                /// each class.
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
                    public long IncTaxAmt { get; set; }
                    public string IncTaxSch { get; set; }
                    public string IncTaxSchNo { get; set; }

                }
                /// <summary>
                /// Same tail of income fields as the financial-interest row, with an IncDrvProperty
                /// amount. Nothing here is conditional.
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
                /// Mirrors the property row but with NatureOfAsset and IncDrvAsset. Every field is
                /// always written.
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
                /// Mixes conditional and unconditional fields. IncAccuredInAcc and IncOfferedAmt
                /// drop at 0, and IncOfferedSchNo drops when null or empty. IncAccuredTaxFlag and
                /// IncOfferedSch have no such method and are always written.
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
                    /// Example: 0 omits IncAccuredInAcc, while 2500 writes it. The flag above has
                    /// no check, so a flag can appear with no amount beside it.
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
                    /// Same zero rule as IncAccuredInAcc. A zero offered amount cannot be written
                    /// as an explicit 0.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedAmt()
                    {
                        if (IncOfferedAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public string IncOfferedSch { get; set; }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// Drops IncOfferedSchNo when null or empty. IncOfferedSch, just above, stays
                    /// in the output either way.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (!string.IsNullOrEmpty(IncOfferedSchNo))
                            return true;
                        else
                            return false;
                    }
                }
                /// <summary>
                /// All fields from IncDrvFromTrust onward are conditional. The name and address
                /// strings, DateHeld and IncDrvTaxFlag are always written.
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
                    /// 0 omits IncDrvFromTrust, and any non-zero value, negative included, writes
                    /// it.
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
                    /// Same zero rule applied to the offered amount. This method is independent of
                    /// ShouldSerializeIncDrvFromTrust, so either amount can appear without the
                    /// other.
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
                    /// Unlike the signing-authority row, IncOfferedSch here is dropped when null or
                    /// empty.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (!string.IsNullOrEmpty(IncOfferedSch))
                            return true;
                        else
                            return false;
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// Paired with the check above, this means both schedule strings can be omitted
                    /// while the flag is still written.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (!string.IsNullOrEmpty(IncOfferedSchNo))
                            return true;
                        else
                            return false;
                    }

                }
                /// <summary>
                /// Uses the same conditional tail as the trust row: two amounts that drop at 0 and
                /// two schedule strings that drop when null or empty.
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
                    /// 0 omits IncDerived. NatureOfInc and IncDrvTaxFlag after it have no check and
                    /// are written even when IncDerived is absent.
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
                    /// <summary>
                    /// Zero rule for IncOfferedAmt, checked separately from IncDerived.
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
                    /// Null or "" drops IncOfferedSch, and " " is still written.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSch()
                    {
                        if (!string.IsNullOrEmpty(IncOfferedSch))
                            return true;
                        else
                            return false;
                    }
                    public string IncOfferedSchNo { get; set; }
                    /// <summary>
                    /// Last conditional field of the row, with the same null-or-empty rule.
                    /// </summary>
                    public bool ShouldSerializeIncOfferedSchNo()
                    {
                        if (!string.IsNullOrEmpty(IncOfferedSchNo))
                            return true;
                        else
                            return false;
                    }
                }
            }

            /// <summary>
            /// Holds spouse identity strings and four optional income-head blocks that reuse one
            /// Sch5AIncTypeJson shape.
            /// </summary>
            public class Schedule5A2014Json
            {
                public string NameOfSpouse { get; set; }
                public string PANOfSpouse { get; set; }
                public string AadhaarOfSpouse { get; set; }
                /// <summary>
                /// AadhaarOfSpouse is omitted when null or empty, while NameOfSpouse and
                /// PANOfSpouse have no check and are always written.
                /// </summary>
                public bool ShouldSerializeAadhaarOfSpouse()
                {
                    if (!string.IsNullOrEmpty(AadhaarOfSpouse))
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// Each head is written only when assigned. With default reference handling,
                /// assigning one instance to two heads writes the same values under both keys.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson HPHeadIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson CapGainHeadIncome { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson OtherSourcesHeadIncome { get; set; }
                /// <summary>
                /// TotalHeadIncome is stored, not computed from the three heads above. Callers keep
                /// it in step.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Sch5AIncTypeJson TotalHeadIncome { get; set; }




                /// <summary>
                /// Four amounts shared by every head, all written unconditionally, so an assigned
                /// head with no income shows four zeros.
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
            /// Holds immovable-asset entries, one movable-asset block and one liability amount,
            /// with nothing totalled here.
            /// </summary>
            public class ScheduleALJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ImmovableDetailsJson> ImmovableDetails { get; set; }


                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MovableAssetJson MovableAsset { get; set; }
                /// <summary>
                /// Always written, including 0, even when both ImmovableDetails and MovableAsset
                /// are omitted.
                /// </summary>
                public long LiabilityInRelatAssets { get; set; }


                public class ImmovableDetailsJson
                {
                    public string Description { get; set; }
                    /// <summary>
                    /// AddressAL has no NullValueHandling attribute, so a null address is written
                    /// as null under default settings rather than omitted.
                    /// </summary>
                    public AddressALJson AddressAL { get; set; }
                    public long Amount { get; set; }

                    /// <summary>
                    /// ResidenceNo, LocalityOrArea, CityOrTownOrDistrict, StateCode and CountryCode
                    /// are always written. The other four fields are conditional.
                    /// </summary>
                    public class AddressALJson
                    {
                        public string ResidenceNo { get; set; }
                        public string ResidenceName { get; set; }
                        /// <summary>
                        /// Omits ResidenceName when null or empty.
                        /// </summary>
                        public bool ShouldSerializeResidenceName()
                        {
                            if (!string.IsNullOrEmpty(ResidenceName))
                                return true;
                            else
                                return false;
                        }
                        public string RoadOrStreet { get; set; }
                        /// <summary>
                        /// Omits RoadOrStreet when null or empty, independently of ResidenceName.
                        /// </summary>
                        public bool ShouldSerializeRoadOrStreet()
                        {
                            if (!string.IsNullOrEmpty(RoadOrStreet))
                                return true;
                            else
                                return false;
                        }
                        public string LocalityOrArea { get; set; }
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        /// <summary>
                        /// PinCode is an int, so leading zeros are not kept. For example, 012345 is
                        /// stored and written as 12345.
                        /// </summary>
                        public int PinCode { get; set; }
                        /// <summary>
                        /// PinCode and ZipCode each drop at their empty value (0, or null and "").
                        /// An address therefore carries whichever one was set, and setting both
                        /// writes both.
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
                        /// Omits ZipCode when null or empty. No check ties it to CountryCode.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (!string.IsNullOrEmpty(ZipCode))
                                return true;
                            else
                                return false;
                        }
                    }
                }
                /// <summary>
                /// Eight amounts, all written, so an assigned block with nothing set shows eight
                /// zeros.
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
            /// Carries income figures as stored numbers. Nothing here adds Salaries, IncomeFromHP,
            /// CapGain and IncFromOS into TotalTI or GrossTotalIncome, so callers keep the chain
            /// consistent.
            /// </summary>
            public class PartB_TIJson
            {
                public long Salaries { get; set; }
                public long IncomeFromHP { get; set; }

                /// <summary>
                /// A null CapGain omits the whole block, but a non-null one with zeros writes every
                /// field as 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapGainJson CapGain { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOSJson IncFromOS { get; set; }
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
                /// ShortTermLongTermTotal and TotalCapGains are stored values. Neither is derived
                /// from ShortTerm or LongTerm here.
                /// </summary>
                public class CapGainJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ShortTermJson ShortTerm { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LongTermJson LongTerm { get; set; }
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }


                    /// <summary>
                    /// TotalShortTerm is set by the caller, not summed from the four rate buckets.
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
                    /// TotalLongTerm is likewise a stored figure beside the three buckets.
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
                /// TotIncFromOS is not computed from the three components. All four are always
                /// written.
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
                /// These four amounts have no ShouldSerialize method and appear as 0 when unset.
                /// </summary>
                public long TaxPayDeemedTotIncUs115JC { get; set; }
                public long Surcharge { get; set; }
                public long HealthEduCess { get; set; }
                public long TotalTaxPayablDeemedTotInc { get; set; }

                /// <summary>
                /// The three nested blocks each drop out only when null, and any block that is
                /// assigned is written in full.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPaidJson TaxPaid { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJson Refund { get; set; }

                /// <summary>
                /// No check here, so under default settings a null flag is written as null.
                /// </summary>
                public string AssetOutIndiaFlag { get; set; }



                /// <summary>
                /// Holds a chain of stored stages from TaxPayableOnTI through NetTaxLiability to
                /// AggregateTaxInterestLiability. No stage is computed from another, so each must
                /// be set by the caller.
                /// </summary>
                public class ComputationOfTaxLiabilityJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }

                    public long Rebate87A { get; set; }
                    public long TaxPayableOnRebate { get; set; }
                    public long Surcharge25ofSI { get; set; }
                    public long SurchargeOnAboveCrore { get; set; }
                    /// <summary>
                    /// The before-marginal surcharge fields sit beside the final ones, and both
                    /// sets are always written.
                    /// </summary>
                    public long Surcharge25ofSIBeforeMarginal { get; set; }
                    public long SurchargeOnAboveCroreBeforeMarginal { get; set; }
                    public long TotalSurcharge { get; set; }
                    public long EducationCess { get; set; }
                    public long GrossTaxLiability { get; set; }
                    public long GrossTaxPayable { get; set; }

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
                    /// TaxPayableOnTotInc is stored alongside its parts, not derived from them.
                    /// </summary>
                    public class TaxPayableOnTIJson
                    {

                        public long TaxAtNormalRatesOnAggrInc { get; set; }
                        public long TaxAtSpecialRates { get; set; }
                        public long RebateOnAgriInc { get; set; }
                        public long TaxPayableOnTotInc { get; set; }

                    }
                    /// <summary>
                    /// Three deferred-tax amounts, written unconditionally once GrossTaxPay is
                    /// assigned.
                    /// </summary>
                    public class GrossTaxPayJson
                    {
                        public long TaxInc17 { get; set; }
                        public long TaxDeferred17 { get; set; }
                        public long TaxDeferredPayableCY { get; set; }
                    }


                    /// <summary>
                    /// TotTaxRelief is a stored figure beside the three section amounts.
                    /// </summary>
                    public class TaxReliefJson
                    {
                        public long Section89 { get; set; }
                        public long Section90 { get; set; }
                        public long Section91 { get; set; }
                        public long TotTaxRelief { get; set; }
                    }
                    /// <summary>
                    /// TotalIntrstPay is not summed from the interest and fee fields here.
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

                /// <summary>
                /// BalTaxPayable is always written, even when TaxesPaid is null and omitted.
                /// </summary>
                public class TaxPaidJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxesPaidJson TaxesPaid { get; set; }

                    public long BalTaxPayable { get; set; }

                    /// <summary>
                    /// TotalTaxesPaid is stored, not added up from the four payment amounts.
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

                public partial class RefundJson
                {
                    /// <summary>
                    /// Always written, so a zero refund appears as "RefundDue": 0.
                    /// </summary>
                    public long RefundDue { get; set; }
                }



            }

        }
    }
}

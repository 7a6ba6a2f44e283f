/*
 * A tree of plain data classes that Newtonsoft.Json turns into JSON and back, where each nested
 * class maps to one nested JSON object or array element. ITR2U_22MainJson holds ITRJson, which
 * holds the schedule classes for salaries, house property and capital gains, each with its own row
 * classes. Nothing here calculates anything: callers fill the properties in any order and then
 * serialize the root. The shape of the output comes from two mechanisms. NullValueHandling.Ignore
 * attributes drop null objects and lists, and methods named ShouldSerialize plus a property name
 * are called by the serializer to drop empty strings or zero amounts.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR2U_22MainJson
    {

        public partial class ITRJson
        {


            public partial class ScheduleSJson
            {
                /// <summary>
                /// These amounts are plain long auto-properties with no guard, so each is always
                /// written, as 0 when unset. A total such as TotIncUnderHeadSalaries is not derived
                /// from the deductions by these setters, so the caller must set totals that agree
                /// with the rows.
                /// </summary>
                public long DeductionUS16 { get; set; }
                public long DeductionUnderSection16ia { get; set; }
                public long EntertainmntalwncUs16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long TotIncUnderHeadSalaries { get; set; }

                /// <summary>
                /// One employer entry. The employer name and nature have no guard, so with default
                /// serializer settings a null there is written as JSON null, while TAN, address and
                /// salary breakdown can drop out.
                /// </summary>
                public class SalariesJson
                {
                    public string NameOfEmployer { get; set; }
                    public string NatureOfEmployment { get; set; }
                    public string TANofEmployer { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json finds this method by its name (ShouldSerialize +
                    /// TANofEmployer) and calls it while writing. A false result omits the key
                    /// entirely. For example, TANofEmployer = "" gives no "TANofEmployer" key at
                    /// all, not "". Renaming the property without renaming this method silently
                    /// turns the check off.
                    /// </summary>
                    public bool ShouldSerializeTANofEmployer()
                    {
                        if (string.IsNullOrEmpty(TANofEmployer))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Ignore applies only to null: a null AddressDetail is left out, but an
                    /// allocated object with empty members is still written as an object.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITRJson.AddressDetailJson AddressDetail { get; set; }


                    /// <summary>
                    /// The whole salary breakdown disappears from the output when this reference is
                    /// null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalarysJson Salarys { get; set; }

                    public class SalarysJson
                    {
                        /// <summary>
                        /// Amounts are whole numbers held as long, so fractions must be rounded
                        /// before they are assigned. Without a guard each is written even when 0.
                        /// </summary>
                        public long GrossSalary { get; set; }
                        public long Salary { get; set; }

                        /// <summary>
                        /// Each Nature... object pairs with the amount just above it. The amount is
                        /// written whether or not its breakdown object is present.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfSalaryJson NatureOfSalary { get; set; }

                        public long ValueOfPerquisites { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfPerquisitesJson NatureOfPerquisites { get; set; }

                        public long ProfitsinLieuOfSalary { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfProfitInLieuOfSalaryJson NatureOfProfitInLieuOfSalary { get; set; }
                        public long IncomeNotified89A { get; set; }

                        /// <summary>
                        /// A null list is omitted, but an empty list is still written as []. Clear
                        /// the property to null rather than to an empty list when no rows should
                        /// appear.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }
                        public long IncomeNotifiedOther89A { get; set; }
                    }
                    /// <summary>
                    /// Declares its own OthersIncDtlsJson. The two other Nature... classes below
                    /// declare same-shaped but separate nested types, so rows cannot be assigned
                    /// across them and must be copied member by member.
                    /// </summary>
                    public class NatureOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Omits OthNatOfInc when null or empty. For example, NatureDesc = "A",
                            /// OthNatOfInc = null, OthAmount = 500 is written as
                            /// {"NatureDesc":"A","OthAmount":500}.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            public long OthAmount { get; set; }
                        }

                    }
                    /// <summary>
                    /// Same layout as NatureOfSalaryJson, but its OthersIncDtlsJson is a distinct
                    /// type nested here.
                    /// </summary>
                    public class NatureOfPerquisitesJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Same rule as in the salary rows: an empty or null OthNatOfInc is
                            /// left out of the JSON.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            public long OthAmount { get; set; }
                        }

                    }
                    /// <summary>
                    /// A third copy of the same row layout, again as its own nested type.
                    /// </summary>
                    public class NatureOfProfitInLieuOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Drops OthNatOfInc when it is null or "", exactly as the two sibling
                            /// row classes do.
                            /// </summary>
                            public bool ShouldSerializeOthNatOfInc()
                            {
                                if (string.IsNullOrEmpty(OthNatOfInc))
                                    return false;
                                else
                                    return true;
                            }
                            public long OthAmount { get; set; }
                        }

                    }
                }
                /// <summary>
                /// Holds exempt-allowance rows. The row members carry a Sal prefix, so their JSON
                /// keys differ from the OthersIncDtls rows above even though the values are alike.
                /// </summary>
                public class AllwncExemptUs10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsJson> AllwncExemptUs10Dtls { get; set; }
                    public class AllwncExemptUs10DtlsJson
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// Leaves out SalOthNatOfInc when it is null or empty. SalNatureDesc and
                        /// SalOthAmount are always written.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(SalOthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long SalOthAmount { get; set; }
                    }

                }
            }

            /// <summary>
            /// House property schedule: a list of property rows plus two totals that are always
            /// written, even as 0.
            /// </summary>
            public class ScheduleHPJson
            {


                /// <summary>
                /// A null list drops the key, and an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PropertyDetailsJson> PropertyDetails { get; set; }
                public long PassThroghIncome { get; set; }
                public long TotalIncomeChargeableUnHP { get; set; }
                public class PropertyDetailsJson
                {
                    /// <summary>
                    /// HPSNo is an int serial for the row. Nothing here keeps it unique or in
                    /// sequence, so the caller numbers the rows.
                    /// </summary>
                    public int HPSNo { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITRJson.AddressDetailWithZipCodeJson AddressDetailWithZipCode { get; set; }
                    public string PropertyOwner { get; set; }

                    /// <summary>
                    /// The attribute drops only a null value, so PropertyOwnerOther = "" is still
                    /// written as "". The ShouldSerialize methods elsewhere also drop "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string PropertyOwnerOther { get; set; }
                    /// <summary>
                    /// PropCoOwnedFlg is a free string. No member here ties it to whether CoOwners
                    /// is filled in, so the caller keeps the two consistent.
                    /// </summary>
                    public string PropCoOwnedFlg { get; set; }
                    /// <summary>
                    /// AsseseeShareProperty is a double without a guard, so it is always written, 0
                    /// included. That differs from PercentShareProperty on co-owner rows.
                    /// </summary>
                    public double AsseseeShareProperty { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CoOwnersJson> CoOwners { get; set; }
                    public string ifLetOut { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TenantDetailsJson> TenantDetails { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RentdetailsJson Rentdetails { get; set; }
                    public class CoOwnersJson
                    {
                        /// <summary>
                        /// One co-owner row. Its PAN, Aadhaar and share are each dropped on their
                        /// own when empty, so a row can carry any mix of them.
                        /// </summary>
                        public int CoOwnersSNo { get; set; }
                        public string NameCoOwner { get; set; }
                        public string PAN_CoOwner { get; set; }
                        /// <summary>
                        /// The row keeps the PAN_CoOwner key only when it holds at least one
                        /// character.
                        /// </summary>
                        public bool ShouldSerializePAN_CoOwner()
                        {
                            if (string.IsNullOrEmpty(PAN_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public string Aadhaar_CoOwner { get; set; }
                        /// <summary>
                        /// Checked independently of PAN_CoOwner, so a row with both empty writes
                        /// only CoOwnersSNo and NameCoOwner.
                        /// </summary>
                        public bool ShouldSerializeAadhaar_CoOwner()
                        {
                            if (string.IsNullOrEmpty(Aadhaar_CoOwner))
                                return false;
                            else
                                return true;
                        }
                        public double PercentShareProperty { get; set; }
                        /// <summary>
                        /// Compares the double to exactly 0.0: a share of 0 is left out, but even a
                        /// tiny value such as 0.0001 is written.
                        /// </summary>
                        public bool ShouldSerializePercentShareProperty()
                        {
                            if (PercentShareProperty == 0.0)
                                return false;
                            else
                                return true;
                        }
                    }

                    public class TenantDetailsJson
                    {
                        /// <summary>
                        /// Tenant row. The serial and name are always written, and each identifier
                        /// below is dropped when it is null or "".
                        /// </summary>
                        public int TenantSNo { get; set; }
                        public string NameofTenant { get; set; }
                        public string PANofTenant { get; set; }
                        /// <summary>
                        /// Drops PANofTenant when null or empty, like the other identifiers in this
                        /// row.
                        /// </summary>
                        public bool ShouldSerializePANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string AadhaarofTenant { get; set; }
                        /// <summary>
                        /// Aadhaar is optional per tenant: the key appears only when the string is
                        /// non-empty.
                        /// </summary>
                        public bool ShouldSerializeAadhaarofTenant()
                        {
                            if (string.IsNullOrEmpty(AadhaarofTenant))
                                return false;
                            else
                                return true;
                        }
                        public string PANTANofTenant { get; set; }
                        /// <summary>
                        /// PANTANofTenant follows the same empty-string rule as the two identifiers
                        /// above it.
                        /// </summary>
                        public bool ShouldSerializePANTANofTenant()
                        {
                            if (string.IsNullOrEmpty(PANTANofTenant))
                                return false;
                            else
                                return true;
                        }

                    }

                    public class RentdetailsJson
                    {
                        /// <summary>
                        /// AnnualLetableValue has no guard and is always written. The
                        /// ShouldSerialize methods below cover only some of the amounts.
                        /// </summary>
                        public long AnnualLetableValue { get; set; }
                        public long RentNotRealized { get; set; }
                        /// <summary>
                        /// Unlike the string guards, this one tests the number: any non-zero value,
                        /// negative included, is written, and 0 is dropped. For example,
                        /// RentNotRealized = 0 and LocalTaxes = 1200 give a LocalTaxes key but no
                        /// RentNotRealized key.
                        /// </summary>
                        public bool ShouldSerializeRentNotRealized()
                        {
                            if (RentNotRealized != 0)
                                return true;
                            else
                                return false;

                        }
                        public long LocalTaxes { get; set; }
                        /// <summary>
                        /// Zero local taxes leave no LocalTaxes key in the output.
                        /// </summary>
                        public bool ShouldSerializeLocalTaxes()
                        {
                            if (LocalTaxes != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// The computed-looking amounts here (TotalUnrealizedAndTax, BalanceALV,
                        /// ThirtyPercentOfBalance, TotalDeduct, IncomeOfHP) are stored exactly as
                        /// assigned. The setters do no arithmetic, so the caller must compute them
                        /// and keep them in step with the inputs.
                        /// </summary>
                        public long TotalUnrealizedAndTax { get; set; }
                        public long BalanceALV { get; set; }
                        public long AnnualOfPropOwned { get; set; }
                        public long ThirtyPercentOfBalance { get; set; }
                        public long IntOnBorwCap { get; set; }
                        /// <summary>
                        /// IntOnBorwCap is written only when non-zero.
                        /// </summary>
                        public bool ShouldSerializeIntOnBorwCap()
                        {
                            if (IntOnBorwCap != 0)
                                return true;
                            else
                                return false;
                        }
                        public long TotalDeduct { get; set; }
                        public long ArrearsUnrealizedRentRcvd { get; set; }
                        /// <summary>
                        /// Arrears are dropped at 0 and written otherwise.
                        /// </summary>
                        public bool ShouldSerializeArrearsUnrealizedRentRcvd()
                        {
                            if (ArrearsUnrealizedRentRcvd != 0)
                                return true;
                            else
                                return false;
                        }
                        public long IncomeOfHP { get; set; }
                    }
                }
            }

            public partial class ScheduleCGFor23Json
            {
                /// <summary>
                /// Every section object of the capital gains schedule is optional: a null reference
                /// removes its key, while TotScheduleCGFor23 is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermCapGainFor23Json ShortTermCapGainFor23 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermCapGain23Json LongTermCapGain23 { get; set; }
                public long TotScheduleCGFor23 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CurrYrLossesJson CurrYrLosses { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }

                /// <summary>
                /// Short-term section. The flag and the Total/PassThr amounts have no guard and are
                /// always written, 0 included.
                /// </summary>
                public class ShortTermCapGainFor23Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                    /// <summary>
                    /// NRISecur115AD and SaleOnOtherAssets share the type
                    /// EquityOrUnitSec94TypeJson, so a change to that type changes both keys'
                    /// contents.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeJson NRISecur115AD { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec94TypeJson SaleOnOtherAssets { get; set; }
                    /// <summary>
                    /// UnutilizedStcgFlag is a plain string, so with default settings a null flag
                    /// is written as null. The UnutilizedCg object below is dropped when null.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgPrvYrStcgJson UnutilizedCg { get; set; }
                    public long AmtDeemedStcg { get; set; }
                    public long TotalAmtDeemedStcg { get; set; }
                    /// <summary>
                    /// Pass-through amounts are split by rate bucket into separate longs. Nothing
                    /// here checks that the buckets add up to PassThrIncNatureSTCG.
                    /// </summary>
                    public long PassThrIncNatureSTCG { get; set; }
                    public long PassThrIncNatureSTCG15Per { get; set; }
                    public long PassThrIncNatureSTCG30Per { get; set; }
                    public long PassThrIncNatureSTCGAppRate { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITaxUsDTAAStcgTypeJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                    public long TotalAmtTaxUsDTAAStcg { get; set; }
                    public long TotalSTCG { get; set; }

                    /// <summary>
                    /// This SaleofLandBuildJson is nested in the short-term class. The long-term
                    /// class declares another type with the same name, and each SaleofLandBuild
                    /// property resolves to the type in its own enclosing class.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                        public class SaleofLandBuildDtlsJson
                        {
                            public string DateofPurchase { get; set; }
                            /// <summary>
                            /// Written in the inverted form of the other guards, but with the same
                            /// rule: the date is emitted only when non-empty. Dates are held as
                            /// strings, so their format is whatever the caller supplies.
                            /// </summary>
                            public bool ShouldSerializeDateofPurchase()
                            {
                                if (!string.IsNullOrEmpty(DateofPurchase))
                                    return true;
                                else
                                    return false;
                            }
                            public string DateofSale { get; set; }
                            public bool ShouldSerializeDateofSale()
                            {
                                if (!string.IsNullOrEmpty(DateofSale))
                                    return true;
                                else
                                    return false;
                            }
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public string ImproveDate { get; set; }
                            /// <summary>
                            /// ImproveDate is dropped when empty, while ImproveCost is always
                            /// written, so a 0 cost can appear without a date.
                            /// </summary>
                            public bool ShouldSerializeImproveDate()
                            {
                                if (!string.IsNullOrEmpty(ImproveDate))
                                    return true;
                                else
                                    return false;
                            }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            public long DeductionUs54B { get; set; }
                            public long STCGonImmvblPrprty { get; set; }
                            /// <summary>
                            /// TrnsfImmblPrprty is omitted only when the reference is null.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ITRJson.TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                    }

                    /// <summary>
                    /// Each list element pairs one detail object, dropped when null, with an
                    /// MFSectionCode string that is always written.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        public string MFSectionCode { get; set; }
                    }

                    /// <summary>
                    /// Two amounts split by whether STT was paid. Both are always written.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        public long NRItaxSTTNotPaid { get; set; }
                    }
                }

                public partial class LongTermCapGain23Json
                {
                    /// <summary>
                    /// Long-term section. Most of its sections are optional objects that vanish
                    /// when null, and the flags and totals further down are always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec54TypeDebn112Json SaleofBondsDebntr { get; set; }

                    /// <summary>
                    /// Each Proviso112Applicable entry wraps an EquityOrUnitSec54TypeDebn112Json,
                    /// so these rows have the same fields as SaleofBondsDebntr plus a section code.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                    /// <summary>
                    /// NRISaleOfEquityShareUs112A reuses EquityShareUs112AJson, the same type as
                    /// SaleOfEquityShareUs112A.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityOrUnitSec54TypeJson SaleofAssetNA { get; set; }

                    /// <summary>
                    /// As in the short-term section, the flag is a string with no guard, and the
                    /// UnutilizedCg object is dropped only when it is null.
                    /// </summary>
                    public string UnutilizedLtcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgPrvYrLtcgJson UnutilizedCg { get; set; }
                    public long AmtDeemedLtcg { get; set; }
                    public long TotalAmtDeemedLtcg { get; set; }
                    public long PassThrIncNatureLTCG { get; set; }
                    public long PassThrIncNatureLTCGUs112A { get; set; }
                    public long PassThrIncNatureLTCG10Per { get; set; }
                    public long PassThrIncNatureLTCG20Per { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITaxUsDTAALtcgTypeJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                    public long TotalAmtTaxUsDTAALtcg { get; set; }
                    public long TotalLTCG { get; set; }

                    public class SaleofLandBuildJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                        public class SaleofLandBuildDtlsJson
                        {
                            /// <summary>
                            /// Long-term land row. It adds indexed costs and an itemised
                            /// CostOfImprovements object to the fields of the short-term row.
                            /// </summary>
                            public long FullConsideration { get; set; }
                            public string DateofPurchase { get; set; }
                            /// <summary>
                            /// Emits DateofPurchase only when it is not null or "".
                            /// </summary>
                            public bool ShouldSerializeDateofPurchase()
                            {
                                if (string.IsNullOrEmpty(DateofPurchase))
                                    return false;
                                else
                                    return true;
                            }
                            public string DateofSale { get; set; }
                            public bool ShouldSerializeDateofDateofSale()
                            {
                                if (string.IsNullOrEmpty(DateofSale))
                                    return false;
                                else
                                    return true;
                            }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }

                            /// <summary>
                            /// AquisitCostIndex is a long kept next to AquisitCost. The class does
                            /// not calculate it, so the caller supplies the indexed figure.
                            /// </summary>
                            public long AquisitCostIndex { get; set; }
                            public long ImproveCost { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }

                            /// <summary>
                            /// The exemption object and DeductSec48 are left out when null, and the
                            /// row's long amounts are always written.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54SaleLandTypeJson ExemptionOrDednUs54 { get; set; }
                            public long LTCGonImmvblPrprty { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DeductSec48Json DeductSec48 { get; set; }

                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                            public class CostOfImprovementsJson
                            {
                                /// <summary>
                                /// This list has no NullValueHandling attribute, so with default
                                /// serializer settings a null CostOfImprovementsDtls is written as
                                /// null instead of being left out.
                                /// </summary>
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// One improvement entry. The slno, cost, date string and
                                    /// CostOfImpIndex have no guards, so all four are written for
                                    /// every entry.
                                    /// </summary>
                                    public int slno { get; set; }
                                    public long ImproveCost { get; set; }
                                    public string ImproveDate { get; set; }
                                    public long CostOfImpIndex { get; set; }
                                }
                            }
                        }
                    }
                    /// <summary>
                    /// Shared by SaleofBondsDebntr and every Proviso112Applicable entry. Its
                    /// DeductSec48 lacks the Ignore attribute, so a null there is written as null.
                    /// </summary>
                    public class EquityOrUnitSec54TypeDebn112Json
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// List entry holding a section code and its detail object. Neither member has
                    /// a guard, so both are written even when null.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        public EquityOrUnitSec54TypeDebn112Json Proviso112Applicabledtls { get; set; }
                    }

                    /// <summary>
                    /// Three amounts with no guards. Both 112A properties that use this type always
                    /// write all three, 0 included.
                    /// </summary>
                    public class EquityShareUs112AJson
                    {
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Amounts for NRIProvisoSec48. All three are always written whenever the
                    /// object itself is present.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        public long LTCGWithoutBenefit { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long BalanceCG { get; set; }
                    }

                    public partial class NRIOnSec112and115Json
                    {
                        /// <summary>
                        /// The rows list is dropped when null, and the object holding it is dropped
                        /// by the Ignore attribute on NRIOnSec112and115.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }

                        public partial class NRIOnSec112and115DtlsJson
                        {
                            /// <summary>
                            /// Each row pairs a SectionCode string with five consideration amounts.
                            /// Neither the string nor the amounts have a guard, so all of them are
                            /// written.
                            /// </summary>
                            public string SectionCode { get; set; }
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                        }
                    }





                }
            }
        }
    }
}

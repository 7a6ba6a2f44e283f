// Nested classes that ITR7_25MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR7_25MainJson
    {
        partial class ITR7Json
        {
            partial class ScheduleCGJson
            {
                // Taken from ITR7U_25MainJson (ITR7U_25MainJson.3.cs), the nearest year that declares it.
                public partial class AccruOrRecOfCGJson
                {
                    /// <summary>
                    /// Each of the ten properties here points to its own wrapper class. Every
                    /// wrapper holds one DateRange of the shared DateRangeTypeJson, so a field
                    /// added to that type appears under all ten keys. None of these properties
                    /// carry NullValueHandling.Ignore, so with default serializer settings a null
                    /// wrapper is written as null and is not omitted.
                    /// </summary>
                    public ShortTermUnder15PerJson ShortTermUnder15Per { get; set; }
                    public ShortTermUnder20PerJson ShortTermUnder20Per { get; set; }
                    public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }
                    public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }
                    public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }
                    public LongTermUnder10PerJson LongTermUnder10Per { get; set; }
                    public LongTermUnder12_5PerJson LongTermUnder12_5Per { get; set; }
                    public LongTermUnder20PerJson LongTermUnder20Per { get; set; }
                    public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }
                    /// <summary>
                    /// VDATrnsfGainsUnder30Per has the same single-DateRange shape as the nine
                    /// buckets above it. Nothing in these classes links one bucket's DateRange to
                    /// another's or totals them.
                    /// </summary>
                    public VDATrnsfGainsUnder30PerJson VDATrnsfGainsUnder30Per { get; set; }
                    /// <summary>
                    /// ShortTermUnder15PerJson and the nine wrapper classes after it are distinct
                    /// types with identical bodies, so one cannot be assigned to another's
                    /// property. Copying between buckets goes through DateRange, as in
                    /// target.ShortTermUnder20Per.DateRange = source.ShortTermUnder15Per.DateRange.
                    /// That assignment makes both buckets share one DateRangeTypeJson instance, so
                    /// a later edit to one shows in the other.
                    /// </summary>
                    public class ShortTermUnder15PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class ShortTermUnder20PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class ShortTermUnder30PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class ShortTermUnderAppRateJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class ShortTermUnderDTAARateJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class LongTermUnder10PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class LongTermUnder12_5PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class LongTermUnder20PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class LongTermUnderDTAARateJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public class VDATrnsfGainsUnder30PerJson
                    {
                        public DateRangeTypeJson DateRange { get; set; }
                    }
                    public partial class DateRangeTypeJson
                    {
                        /// <summary>
                        /// These four period amounts and the fifth, Up16Of3To31Of3, declared in the
                        /// second partial part of this class below, form one class and serialize
                        /// together as one object. This type holds no total, so amounts of 100, 0,
                        /// 250, 0 and 50 stay five separate values, and a total of 400 exists only
                        /// if something outside this type adds them.
                        /// </summary>
                        public long Upto15Of6 { get; set; }
                        public long Up16Of6To15Of9 { get; set; }
                        public long Up16Of9To15Of12 { get; set; }
                        public long Up16Of12To15Of3 { get; set; }
                    }
                }
                // Taken from ITR7U_25MainJson (ITR7U_25MainJson.3.cs), the nearest year that declares it.
                /// <summary>
                /// Each In* row stands for one rate bucket of current-year gain and has no field
                /// for the loss of its own bucket. For example, InStcg15PerJson has no
                /// StclSetoff15Per, and InLtcg12_5PerJson has no LtclSetOff12_5Per.
                /// </summary>
                public class CurrYrLossesJson
                {
                    /// <summary>
                    /// InLossSetOff, TotLossSetOff and LossRemainSetOff each carry the same nine
                    /// set-off names: five Stcl ones and four Ltcl ones. Each In* row carries
                    /// CurrYearIncome, CurrYrCapGain and a subset of those nine. The Stcg rows hold
                    /// four Stcl fields and no Ltcl field. The Ltcg rows hold all five Stcl fields
                    /// plus the three Ltcl fields of the other long-term buckets. No value in this
                    /// class is computed from another.
                    /// </summary>
                    public InLossSetOffJson InLossSetOff { get; set; }
                    public InStcg15PerJson InStcg15Per { get; set; }
                    public InStcg20PerJson InStcg20Per { get; set; }
                    public InStcg30PerJson InStcg30Per { get; set; }
                    public InStcgAppRateJson InStcgAppRate { get; set; }
                    public InStcgDTAARateJson InStcgDTAARate { get; set; }
                    public InLtcg10PerJson InLtcg10Per { get; set; }
                    public InLtcg12_5PerJson InLtcg12_5Per { get; set; }
                    public InLtcg20PerJson InLtcg20Per { get; set; }
                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                    /// <summary>
                    /// TotLossSetOff and LossRemainSetOff are stored as set, not summed from the
                    /// In* rows. For example, StclSetoff20Per of 300 in InStcg15Per and 200 in
                    /// InStcg30Per leave TotLossSetOff.StclSetoff20Per at 0 until something assigns
                    /// 500.
                    /// </summary>
                    public TotLossSetOffJson TotLossSetOff { get; set; }
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }

                    public class InLossSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }
                    public class InStcg15PerJson
                    {
                        /// <summary>
                        /// CurrYrCapGain is not derived from CurrYearIncome minus the set-offs.
                        /// Setting CurrYearIncome to 1000 and StclSetoff20Per to 300 leaves
                        /// CurrYrCapGain at 0 until 700, or any other figure, is assigned. The same
                        /// holds in every In* row.
                        /// </summary>
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InStcg20PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InStcg30PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InStcgAppRateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InStcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InLtcg10PerJson
                    {
                        /// <summary>
                        /// Long-term rows mix Stcl and Ltcl fields in declaration order, here and
                        /// in InLtcg20PerJson and InLtcgDTAARateJson. The JSON reader matches keys
                        /// by name, so this interleaving does not affect deserialization.
                        /// </summary>
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InLtcg20PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InLtcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InLtcg12_5PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    public class TotLossSetOffJson
                    {
                        /// <summary>
                        /// The nine fields are declared in a different order here than in
                        /// InLossSetOffJson, but the names match one for one. Code that walks both
                        /// by name pairs them correctly.
                        /// </summary>
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }

                    public class LossRemainSetOffJson
                    {
                        /// <summary>
                        /// Like every long in this class, each remaining amount is written even
                        /// when zero. A JSON object missing one of these keys deserializes it as 0,
                        /// so an absent key and an explicit 0 cannot be told apart after reading.
                        /// </summary>
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }

                }
                // Taken from ITR7U_25MainJson (ITR7U_25MainJson.3.cs), the nearest year that declares it.
                public class DeducClaimInfoJson
                {
                    /// <summary>
                    /// With default settings, a null list is written as null and an empty list as
                    /// []. The 54GA list reuses DeducClaimDtls54GJson, so a change to that class
                    /// changes the rows of both the 54G and the 54GA arrays.
                    /// </summary>
                    public List<DeducClaimDtls54DJson> DeducClaimDtlsUs54D { get; set; }
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54G { get; set; }
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54GA { get; set; }
                    /// <summary>
                    /// TotDeductClaim is stored independently of the lists. Rows with AmtDeducted
                    /// 40000 and 60000 still leave it at 0 unless 100000 is assigned.
                    /// </summary>
                    public long TotDeductClaim { get; set; }
                    public class DeducClaimDtls54DJson
                    {
                        /// <summary>
                        /// Dates here are plain strings, written exactly as given with no parsing
                        /// or format check. DateofAcquisition and DateofPurchase have no
                        /// ShouldSerialize method, so a null value is still written as a key with
                        /// null.
                        /// </summary>
                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        /// <summary>
                        /// Newtonsoft.Json calls a method named ShouldSerialize followed by the
                        /// property name before writing that property. Returning false for null or
                        /// "" drops the key, so an empty DepositDate and a null one produce the
                        /// same JSON. The method name must match the property name exactly; if only
                        /// one is renamed, the pairing breaks and the key is always written.
                        /// </summary>
                        public string DepositDate { get; set; } public bool ShouldSerializeDepositDate() { if (!string.IsNullOrEmpty(DepositDate)) return true; else return false; }
                        /// <summary>
                        /// AccountNo and IFSC are checked separately, each by its own method.
                        /// AccountNo set with IFSC left "" writes the AccountNo key and leaves out
                        /// IFSC.
                        /// </summary>
                        public string AccountNo { get; set; } public bool ShouldSerializeAccountNo() { if (!string.IsNullOrEmpty(AccountNo)) return true; else return false; }
                        public string IFSC { get; set; } public bool ShouldSerializeIFSC() { if (!string.IsNullOrEmpty(IFSC)) return true; else return false; }
                        /// <summary>
                        /// AmtDeducted is not derived from CostofNewLandBuilding or AmtDeposited.
                        /// Each of the three longs is written as set, zero included.
                        /// </summary>
                        public long AmtDeducted { get; set; }
                    }
                    public class DeducClaimDtls54ECn115FJson
                    {
                        /// <summary>
                        /// This class has no ShouldSerialize methods, so all four keys appear in
                        /// every row, and null dates are written as null.
                        /// </summary>
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    public class DeducClaimDtls54GJson
                    {
                        /// <summary>
                        /// This class matches DeducClaimDtls54DJson except that it has
                        /// DateofTransfer and CostofNewAsset where that class has DateofAcquisition
                        /// and CostofNewLandBuilding. The three optional string fields follow the
                        /// same omit-when-empty rule.
                        /// </summary>
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; } public bool ShouldSerializeDepositDate() { if (!string.IsNullOrEmpty(DepositDate)) return true; else return false; }
                        public string AccountNo { get; set; } public bool ShouldSerializeAccountNo() { if (!string.IsNullOrEmpty(AccountNo)) return true; else return false; }
                        public string IFSC { get; set; } public bool ShouldSerializeIFSC() { if (!string.IsNullOrEmpty(IFSC)) return true; else return false; }
                        public long AmtDeducted { get; set; }
                    }
                }
                // Taken from ITR7U_25MainJson (ITR7U_25MainJson.4.cs), the nearest year that declares it.
                /// <summary>
                /// Each amount is a long and is always written, zero included. TotalDedn is stored
                /// as given, not computed from the three cost fields.
                /// </summary>
                public class DeductSec48Json
                {
                    /// <summary>
                    /// Each JSON key is the property name as spelled, so renaming AquisitCost or
                    /// any sibling property renames its key in the written JSON.
                    /// </summary>
                    public long AquisitCost { get; set; }
                    
                    public long ImproveCost { get; set; }
                    
                    public long ExpOnTrans { get; set; }
                    public long TotalDedn { get; set; }
                }
                // Taken from ITR7U_25MainJson (ITR7U_25MainJson.4.cs), the nearest year that declares it.
                public class EquityOrUnitSec94TypeMFonSTTJson
                {
                    public long FullConsideration { get; set; }
                    /// <summary>
                    /// With NullValueHandling.Ignore, a null DeductSec48 drops the key entirely,
                    /// while a set one writes all four of its amounts. Reading JSON without the key
                    /// leaves DeductSec48 null, so its fields must not be read without a null
                    /// check.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductSec48Json DeductSec48 { get; set; }
                    /// <summary>
                    /// BalanceCG, LossSec94of7Or94of8 and CapgainonAssets are independent longs.
                    /// None is computed from FullConsideration or DeductSec48.TotalDedn.
                    /// </summary>
                    public long BalanceCG { get; set; }
                    public long LossSec94of7Or94of8 { get; set; }
                    public long CapgainonAssets { get; set; }
                   
                }
                // Taken from ITR7U_25MainJson (ITR7U_25MainJson.4.cs), the nearest year that declares it.
                public class TrnsfImmblPrprtyJson
                {
                    /// <summary>
                    /// Only a null list is dropped here. A list with no rows still writes the key
                    /// with an empty array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                    

                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        /// <summary>
                        /// NameOfBuyer has no ShouldSerialize method, unlike PANofBuyer and
                        /// AaadhaarOfBuyer, so it is written even when null or empty.
                        /// </summary>
                        public string NameOfBuyer { get; set; }

                        public string PANofBuyer { get; set; }
                        public bool ShouldSerializePANofBuyer()
                        {
                            // A row can carry a PAN, an Aaadhaar value, both or neither. Nothing
                            // in this class requires either one, and each key is dropped on its
                            // own when null or "".
                            if (!string.IsNullOrEmpty(PANofBuyer))
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// The library finds ShouldSerializeAaadhaarOfBuyer only because its suffix
                        /// copies this property's spelling exactly, including the three a's.
                        /// </summary>
                        public string AaadhaarOfBuyer { get; set; }
                        public bool ShouldSerializeAaadhaarOfBuyer()
                        {
                            if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// PercentageShare is a float with no range check, so a value such as 50.5
                        /// or anything outside 0 to 100 is written as given.
                        /// </summary>
                        public float PercentageShare { get; set; }

                        public long Amount { get; set; }
                        
                        public string AddressOfProperty { get; set; }
                        public string StateCode { get; set; }
                       
                        public long PinCode { get; set; }
                        /// <summary>
                        /// The initializer gives every new instance this CountryCode. Deserializing
                        /// JSON that lacks the key keeps it, but an explicit null in the JSON
                        /// replaces it with null.
                        /// </summary>
                        public string CountryCode { get; set; } = "91";
                        
                    }
                }
                partial class LongTermCapGainJson
                {
                    // Taken from ITR7U_25MainJson (ITR7U_25MainJson.3.cs), the nearest year that declares it.
                    public class NRIProvisoSec48Json
                    {
                        /// <summary>
                        /// All four amounts are stored independently; none is derived from
                        /// BalanceCG.
                        /// </summary>
                        public long BalanceCG { get; set; }
                        public long LTCGWithoutBenefitTransferBEListDb { get; set; }
                        public long LTCGWithoutBenefitTransferBE { get; set; }
                        public long LTCGWithoutBenefitTransferAE { get; set; }
                    }
                    // Taken from ITR7U_25MainJson (ITR7U_25MainJson.3.cs), the nearest year that declares it.
                    public class Proviso112ApplicableJson
                    {
                        /// <summary>
                        /// Proviso112SectionCode is a free string with no check here. Both detail
                        /// objects may be set at once, and each is written as null when unset under
                        /// default settings.
                        /// </summary>
                        public string Proviso112SectionCode { get; set; }
                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                        public Proviso112Applicabledtls_BEJson Proviso112Applicabledtls_BE { get; set; }

                        public class Proviso112Applicabledtls_BEJson
                        {
                            public long FullConsideration { get; set; }
                            /// <summary>
                            /// The key here is DeductSec48, the same key the plain details use, but
                            /// its type is DeductSec48_BEJson with indexed fields and
                            /// TotalDednForExcess. The two shapes therefore differ under one key
                            /// name.
                            /// </summary>
                            public DeductSec48_BEJson DeductSec48 { get; set; }
                            public long CapgainonAssets { get; set; }
                            public long CapgainonAssetsForExcess { get; set; }
                            public long Tax_S1121_20 { get; set; }
                            public long Tax_S1121P_10 { get; set; }
                            /// <summary>
                            /// ExcessTax is stored as given and is not computed from Tax_S1121_20
                            /// and Tax_S1121P_10. The same holds for CapgainonAssetsForExcess.
                            /// </summary>
                            public long ExcessTax { get; set; }
                        }
                        public class DeductSec48_BEJson
                        {
                            /// <summary>
                            /// Indexed and non-indexed costs sit side by side. TotalDedn and
                            /// TotalDednForExcess are separate stored totals that no code here ties
                            /// to either cost set.
                            /// </summary>
                            public long AquisitCostIndexed { get; set; }
                            public long AquisitCost { get; set; }
                            public long ImproveCostIndexed { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long TotalDednForExcess { get; set; }
                        }
                        public class Proviso112ApplicabledtlsJson
                        {
                            public long FullConsideration { get; set; }
                            /// <summary>
                            /// Unlike EquityOrUnitSec94TypeMFonSTTJson, this DeductSec48 has no
                            /// NullValueHandling attribute, so when unset it is written as null
                            /// under default settings.
                            /// </summary>
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                        }
                    }
                    // Taken from ITR7U_25MainJson (ITR7U_25MainJson.3.cs), the nearest year that declares it.
                    public class SaleOfEquityShareUs112AJson
                    {
                        /// <summary>
                        /// The three amounts are stored separately; CapgainonAssetsTransferBE and
                        /// CapgainonAssetsTransferAE are not split from SaleOfEquityShareUs112AAmt.
                        /// </summary>
                        public long SaleOfEquityShareUs112AAmt { get; set; }
                        public long CapgainonAssetsTransferBE { get; set; }
                        public long CapgainonAssetsTransferAE { get; set; }
                    }
                    // Taken from ITR7U_25MainJson (ITR7U_25MainJson.3.cs), the nearest year that declares it.
                    public class SaleofBondsDebntrJson
                    {
                        /// <summary>
                        /// SaleofBondsDebntrJson has the same three members as
                        /// Proviso112ApplicabledtlsJson but is a separate type, so instances of one
                        /// cannot be assigned to the other.
                        /// </summary>
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                    }
                    // Taken from ITR7U_25MainJson (ITR7U_25MainJson.3.cs), the nearest year that declares it.
                    public class SlumpSaleInLtcgDtlsJson
                    {
                        public SlumpSaleInLtcg_BEJson SlumpSaleInLtcg_BE { get; set; }
                        public SlumpSaleInLtcgJson SlumpSaleInLtcg { get; set; }
                        /// <summary>
                        /// CapgainonAssets_TOTSlump is not summed from the two nested objects.
                        /// Values of 300 and 200 in them leave it at 0 unless 500 is assigned.
                        /// </summary>
                        public long CapgainonAssets_TOTSlump { get; set; }
                    }
                    // Taken from ITR7U_25MainJson (ITR7U_25MainJson.3.cs), the nearest year that declares it.
                    public class SlumpSaleInLtcgJson
                    {
                        public long FMV11UAEii { get; set; }
                        public long FMV11UAEiii { get; set; }
                        public long FullConsideration { get; set; }
                        public long NetWorthOfDivision { get; set; }
                        public long SlumpBalance { get; set; }
                        public long DeductionUnderSec54 { get; set; }
                        /// <summary>
                        /// This class matches SlumpSaleInLtcg_BEJson except for its last key,
                        /// CapgainonAssets versus CapgainonAssets_BE. Copying one into the other
                        /// needs field-by-field assignment.
                        /// </summary>
                        public long CapgainonAssets { get; set; }
                    }
                    // Taken from ITR7U_25MainJson (ITR7U_25MainJson.3.cs), the nearest year that declares it.
                    public class SlumpSaleInLtcg_BEJson
                    {
                        public long FMV11UAEii { get; set; }
                        public long FMV11UAEiii { get; set; }
                        public long FullConsideration { get; set; }
                        public long NetWorthOfDivision { get; set; }
                        public long SlumpBalance { get; set; }
                        public long DeductionUnderSec54 { get; set; }
                        public long CapgainonAssets_BE { get; set; }
                    }
                    partial class NRIOnSec112and115Json
                    {
                        // Taken from ITR7U_25MainJson (ITR7U_25MainJson.3.cs), the nearest year that declares it.
                        public class NRIOnSec112and115DtlsJson
                        {
                            /// <summary>
                            /// The _BE and _AE detail classes have identical members but are
                            /// distinct types. Each holds its own DeductSec48Json, so setting one
                            /// object does not fill the other.
                            /// </summary>
                            public string SectionCode { get; set; }
                            public NRIOnSec112and115Dtls_BEJson NRIOnSec112and115Dtls_BE { get; set; }
                            public NRIOnSec112and115Dtls_AEJson NRIOnSec112and115Dtls_AE { get; set; }
                        }
                        // Taken from ITR7U_25MainJson (ITR7U_25MainJson.3.cs), the nearest year that declares it.
                        public class NRIOnSec112and115Dtls_AEJson
                        {
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            /// <summary>
                            /// The four consideration inputs and FullConsideration are independent
                            /// longs. FullConsideration is not computed from the others, and
                            /// BalanceCG is not computed from FullConsideration minus
                            /// DeductSec48.TotalDedn.
                            /// </summary>
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                        }
                        // Taken from ITR7U_25MainJson (ITR7U_25MainJson.3.cs), the nearest year that declares it.
                        public class NRIOnSec112and115Dtls_BEJson
                        {
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                        }
                    }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR7_25MainJson
    {
        partial class ITR7Json
        {
            partial class ScheduleCGJson
            {
                partial class LongTermCapGainJson
                {
                    partial class NRIOnSec112and115Json
                    {
                        // Taken from ITR7U_25MainJson (ITR7U_25MainJson.3.cs), the same year's other return, which declares it.
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIOnSec115ADDtlsJson> NRIOnSec115ADDtls { get; set; }
                        // Taken from ITR7U_25MainJson (ITR7U_25MainJson.3.cs), the same year's other return, which declares it.
                        public class NRIOnSec115ADDtlsJson
                        {
                            /// <summary>
                            /// Each row flattens SectionCode together with the same seven members
                            /// as the _AE and _BE detail classes. This gives one object per entry
                            /// instead of the nested _BE/_AE pair, and any DeductSec48 in a row
                            /// still serializes as null when unset.
                            /// </summary>
                            public string SectionCode { get; set; }
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                        }
                    }
                }
                partial class AccruOrRecOfCGJson
                {
                    partial class DateRangeTypeJson
                    {
                        // Taken from ITR7U_25MainJson (ITR7U_25MainJson.4.cs), the same year's other return, which declares it.
                        /// <summary>
                        /// Only the last date bucket exists in this partial type; the other buckets
                        /// come from elsewhere in the partial class.
                        /// </summary>
                        public long Up16Of3To31Of3 { get; set; }
                    }
                }
                partial class UnutilizedCgJson
                {
                    // Taken from ITR7U_25MainJson (ITR7U_25MainJson.4.cs), the same year's other return, which declares it.
                    /// <summary>
                    /// Only a null list is skipped; an empty list serializes as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                }
            }
        }
    }
}

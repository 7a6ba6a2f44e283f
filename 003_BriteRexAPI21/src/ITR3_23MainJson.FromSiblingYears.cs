// Nested classes that ITR3_23MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR3_23MainJson
    {
        partial class ITRJSon
        {
            // Taken from ITR3U_23MainJson (ITR3U_23MainJson.11.cs), the nearest year that declares it.
            public class AddressDetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }

                public bool ShouldSerializePinCode()
                {
                    // A long cannot be null, so 0 stands for "not set". PinCode 0 drops the key,
                    // and any other value, negative included, is written.
                    if (PinCode == 0) return false;
                    else return true;
                }

                public string ZipCode { get; set; }

                /// <summary>
                /// This check runs independently of the PinCode check, so both keys, one, or
                /// neither can appear. For example, PinCode 0 with ZipCode "" yields neither key.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    // Null and "" are both treated as absent here. NullValueHandling.Ignore, by
                    // contrast, drops only null.
                    if (string.IsNullOrEmpty(ZipCode)) return false;
                    else return true;
                }
            }
            // Taken from ITR3U_23MainJson (ITR3U_23MainJson.11.cs), the nearest year that declares it.
            public class AddressDetailWithZipCodeJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// CountryCode is the only member this class adds over AddressDetailJson. It has no
                /// filter, so a null value is left to the serializer's own null setting.
                /// </summary>
                public string CountryCode { get; set; }
                public long PinCode { get; set; }

                public bool ShouldSerializePinCode()
                {
                    // Same rule as in AddressDetailJson: a zero PinCode is omitted and any
                    // non-zero value is written.
                    if (PinCode == 0) return false;
                    else return true;
                }

                public string ZipCode { get; set; }

                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode)) return false;
                    else return true;
                }

            }
            // Taken from ITR3U_23MainJson (ITR3U_23MainJson.11.cs), the nearest year that declares it.
            public class IncomeNotified89ATypeJson
            {
                /// <summary>
                /// Neither member has a filter. An unset amount is written as 0, and an unset
                /// country code follows the serializer's null setting.
                /// </summary>
                public string NOT89ACountrycode { get; set; }
                public long NOT89AAmount { get; set; }
            }
            // Taken from ITR3U_23MainJson (ITR3U_23MainJson.7.cs), the nearest year that declares it.
            public partial class ScheduleBFLAJSon
            {
                /// <summary>
                /// Salary, STCG15Per and the capital-gain heads below carry no Ignore attribute, so
                /// a null one is still handled by the serializer's null setting. The heads marked
                /// Ignore vanish from the output when null.
                /// </summary>
                public SalaryBFLAJSon Salary { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPBFLAJSon HP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfBFLAJSon BusProfExclSpecProf { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncBFLAJSon SpeculativeInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncBFLAJSon SpecifiedInc { get; set; }

                public STCG15PerBFLAJSon STCG15Per { get; set; }

                /// <summary>
                /// The JSON key comes from the property name STCG30Per, not from the type name.
                /// </summary>
                public STCG30PerBGLAJson STCG30Per { get; set; }

                public STCGAppRateBFLAJson STCGAppRate { get; set; }

                public STCGDTAARateBFLAJson STCGDTAARate { get; set; }

                public LTCG10PerBFLAJson LTCG10Per { get; set; }

                public LTCG20PerBFLAJson LTCG20Per { get; set; }

                public LTCGDTAARateBFLAJson LTCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseBFLAJson OthSrcExclRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseBFLAJson OthSrcRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncOSDTAABFLAJson IncOSDTAA { get; set; }

                /// <summary>
                /// TotalBFLossSetOffJson is declared in the later partial part of this class. It
                /// adds nothing up itself; its three totals are whatever the caller assigns.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalBFLossSetOffJson TotalBFLossSetOff { get; set; }

                /// <summary>
                /// This is a plain long with no filter, so the total is always written, 0 included.
                /// </summary>
                public long IncomeOfCurrYrAftCYLABFLA { get; set; }

                /// <summary>
                /// Salary uses its own two-field record instead of IncBFLAJSon. It therefore never
                /// carries the brought-forward loss or depreciation set-off fields.
                /// </summary>
                public class SalaryBFLAJSon
                {
                    public SalaryOthSrcIncBFLAJson IncBFLA { get; set; }

                    public class SalaryOthSrcIncBFLAJson
                    {
                        public long IncOfCurYrUndHeadFromCYLA { get; set; }

                        public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                    }
                }

                public class HPBFLAJSon
                {
                    /// <summary>
                    /// IncBFLAJSon here resolves to the class declared in the second partial part
                    /// of ScheduleBFLAJSon further down. Partial parts merge into one class, so
                    /// either part may use the other's nested types.
                    /// </summary>
                    public IncBFLAJSon IncBFLA { get; set; }

                }

                public class BusProfExclSpecProfBFLAJSon
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class SpeculativeIncBFLAJSon
                {
                    public IncBFLAJSon IncBFLA { get; set; }
                }

                public class SpecifiedIncBFLAJSon
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }

                public class STCG15PerBFLAJSon
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }
            }
            // Taken from ITR3U_23MainJson (ITR3U_23MainJson.7.cs), the nearest year that declares it.
            public class ScheduleCYLAJSon
            {
                /// <summary>
                /// Each income head in this schedule wraps one IncCYLAJson, so the JSON nests as
                /// "Salary": { "IncCYLA": { ... } }.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SalaryJSon Salary { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public HPJSon HP { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BusProfExclSpecProfJson BusProfExclSpecProf { get; set; }

                /// <summary>
                /// Inside ScheduleCYLAJSon, the names SpeculativeIncJSon and SpecifiedIncJSon bind
                /// to the nested classes declared below, not to the flat ITRJSon classes of the
                /// same names. This is because C# name lookup searches the innermost enclosing type
                /// first.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { get; set; }

                public STCG15PerJson STCG15Per { get; set; }

                public STCG30PerJson STCG30Per { get; set; }

                public STCGAppRateJson STCGAppRate { get; set; }

                public STCGDTAARateJson STCGDTAARate { get; set; }

                public LTCG10PerJson LTCG10Per { get; set; }

                public LTCG20PerJson LTCG20Per { get; set; }

                public LTCGDTAARateJson LTCGDTAARate { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcExclRaceHorseJson OthSrcExclRaceHorse { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthSrcRaceHorseJson OthSrcRaceHorse { get; set; }

                /// <summary>
                /// Unlike the other-source heads around it, IncOSDTAA has no Ignore attribute, so a
                /// null value here is left to the serializer's null setting.
                /// </summary>
                public IncOSDTAAJson IncOSDTAA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalCurYrJson TotalCurYr { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotalLossSetOffJson TotalLossSetOff { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LossRemAftSetOffJson LossRemAftSetOff { get; set; }

                public class SalaryJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class HPJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class BusProfExclSpecProfJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class SpeculativeIncJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class SpecifiedIncJSon
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class STCG15PerJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class STCG30PerJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class STCGAppRateJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class STCGDTAARateJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class LTCG10PerJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class LTCG20PerJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class LTCGDTAARateJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class OthSrcExclRaceHorseJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class OthSrcRaceHorseJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                public class IncOSDTAAJson
                {
                    public IncCYLAJson IncCYLA { get; set; }
                }

                /// <summary>
                /// The totals in TotalCurYrJson, TotalLossSetOffJson and LossRemAftSetOffJson have
                /// no filters, so each is written even when 0. None of them is computed from the
                /// per-head records here.
                /// </summary>
                public class TotalCurYrJson
                {
                    public long TotHPlossCurYr { get; set; }

                    public long TotBusLoss { get; set; }

                    public long TotOthSrcLossNoRaceHorse { get; set; }
                }

                /// <summary>
                /// The income before and after set-off is always written, while the three set-off
                /// amounts are dropped when 0. For example, with IncOfCurYrUnderThatHead at 50000
                /// and only BusLossSetoff at 20000, the output has BusLossSetoff but neither
                /// HPlossCurYrSetoff nor OthSrcLossNoRaceHorseSetoff.
                /// </summary>
                public class IncCYLAJson
                {
                    public long IncOfCurYrUnderThatHead { get; set; }

                    public long HPlossCurYrSetoff { get; set; }

                    /// <summary>
                    /// Json.NET calls this method only because its suffix matches the property name
                    /// exactly. The test is != 0, so a negative set-off is still written.
                    /// </summary>
                    public bool ShouldSerializeHPlossCurYrSetoff()
                    { if (HPlossCurYrSetoff != 0) return true; else return false; }

                    public long BusLossSetoff { get; set; }

                    public bool ShouldSerializeBusLossSetoff()
                    { if (BusLossSetoff != 0) return true; else return false; }

                    public long OthSrcLossNoRaceHorseSetoff { get; set; }

                    public bool ShouldSerializeOthSrcLossNoRaceHorseSetoff()
                    { if (OthSrcLossNoRaceHorseSetoff != 0) return true; else return false; }

                    public long IncOfCurYrAfterSetOff { get; set; }
                }

                public class TotalLossSetOffJson
                {
                    public long TotHPlossCurYrSetoff { get; set; }

                    public long TotBusLossSetoff { get; set; }

                    public long TotOthSrcLossNoRaceHorseSetoff { get; set; }
                }

                public class LossRemAftSetOffJson
                {
                    public long BalHPlossCurYrAftSetoff { get; set; }

                    public long BalBusLossAftSetoff { get; set; }

                    public long BalOthSrcLossNoRaceHorseAftSetoff { get; set; }
                }
            }
            // Taken from ITR3U_23MainJson (ITR3U_23MainJson.11.cs), the nearest year that declares it.
            public class SpecifiedIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }
            // Taken from ITR3U_23MainJson (ITR3U_23MainJson.11.cs), the nearest year that declares it.
            public class SpeculativeIncJSon
            {
                /// <summary>
                /// It has the same shape as SpecifiedIncJSon above, and all three amounts are
                /// always written, 0 included.
                /// </summary>
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }
            // Taken from ITR3U_23MainJson (ITR3U_23MainJson.11.cs), the nearest year that declares it.
            public class TaxDeductCreditDtlsJson
            {
                /// <summary>
                /// Every amount in TaxDeductCreditDtlsJson is dropped when 0 except
                /// TaxClaimedOwnHands, which has no ShouldSerialize method.
                /// </summary>
                public long TaxDeductedOwnHands { get; set; }
                public bool ShouldSerializeTaxDeductedOwnHands()
                {
                    if (TaxDeductedOwnHands != 0) return true;
                    else return false;
                }

                public long TaxDeductedIncome { get; set; }

                public bool ShouldSerializeTaxDeductedIncome()
                {
                    if (TaxDeductedIncome != 0) return true;
                    else return false;
                }

                public long TaxDeductedTDS { get; set; }

                public bool ShouldSerializeTaxDeductedTDS()
                {
                    if (TaxDeductedTDS != 0) return true;
                    else return false;
                }

                /// <summary>
                /// With no matching method, TaxClaimedOwnHands is always written, so an unset value
                /// appears as 0.
                /// </summary>
                public long TaxClaimedOwnHands { get; set; }

                public long TaxClaimedIncome { get; set; }

                public bool ShouldSerializeTaxClaimedIncome()
                {
                    if (TaxClaimedIncome != 0) return true;
                    else return false;
                }

                public long TaxClaimedTDS { get; set; }

                public bool ShouldSerializeTaxClaimedTDS()
                {
                    if (TaxClaimedTDS != 0) return true;
                    else return false;
                }

                /// <summary>
                /// The two identifiers are each dropped when null or empty, and they are checked
                /// separately. A PAN can therefore appear without the Aadhaar value, or the
                /// reverse.
                /// </summary>
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }

                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return false;
                    else return true;
                }

                public string SpouseOthPrsnAadhaar { get; set; }

                public bool ShouldSerializeSpouseOthPrsnAadhaar()
                {
                    if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar)) return false;
                    else return true;
                }


            }
            partial class ScheduleOSJSon
            {
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.7.cs), the nearest year that declares it.
                public class DividendDTAAJSon
                {
                    /// <summary>
                    /// Each dividend, lottery and NOT89A class here holds only a DateRange. With no
                    /// Ignore attribute, a null DateRange is left to the serializer's null setting.
                    /// </summary>
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.7.cs), the nearest year that declares it.
                public class DividendIncUs115A1aiJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.7.cs), the nearest year that declares it.
                public class DividendIncUs115ACAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.7.cs), the nearest year that declares it.
                public class DividendIncUs115ACJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.7.cs), the nearest year that declares it.
                public class DividendIncUs115AD1iJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.7.cs), the nearest year that declares it.
                public class DividendIncUs115BBDAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.7.cs), the nearest year that declares it.
                public class IncFrmLotteryJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.7.cs), the nearest year that declares it.
                public class IncFromOwnHorseJson
                {
                    /// <summary>
                    /// Receipts, DeductSec57 and BalanceOwnRaceHorse are always written. Only
                    /// AmtNotDeductibleUs58 and ProfitChargTaxUs59 are dropped when 0.
                    /// </summary>
                    public long Receipts { get; set; }

                    public long DeductSec57 { get; set; }

                    public long AmtNotDeductibleUs58 { get; set; }

                    public bool ShouldSerializeAmtNotDeductibleUs58()
                    { if (AmtNotDeductibleUs58 != 0) return true; else return false; }

                    public long ProfitChargTaxUs59 { get; set; }

                    public bool ShouldSerializeProfitChargTaxUs59()
                    { if (ProfitChargTaxUs59 != 0) return true; else return false; }

                    /// <summary>
                    /// The balance is not derived from the other members here; it is whatever the
                    /// caller assigns.
                    /// </summary>
                    public long BalanceOwnRaceHorse { get; set; }
                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.7.cs), the nearest year that declares it.
                public class NOT89AJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
            }
            partial class ScheduleBFLAJSon
            {
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.8.cs), the nearest year that declares it.
                /// <summary>
                /// Every amount is a whole long with no rounding or range check here; the caller
                /// supplies figures already in whole units.
                /// </summary>
                public class IncBFLAJSon
                {
                    /// <summary>
                    /// Only BFlossPrevYrUndSameHeadSetoff is filtered, and the other four amounts
                    /// are written even when 0. For example, with only IncOfCurYrUndHeadFromCYLA
                    /// set to 10000, the output still holds BFUnabsorbedDeprSetoff 0 and
                    /// BFAllUs35Cl4Setoff 0 but no BFlossPrevYrUndSameHeadSetoff key.
                    /// </summary>
                    public long IncOfCurYrUndHeadFromCYLA { get; set; }
                    public long BFlossPrevYrUndSameHeadSetoff { get; set; }
                    public bool ShouldSerializeBFlossPrevYrUndSameHeadSetoff()
                    {
                        // The test is != 0, so a negative brought-forward set-off is still
                        // written.
                        if (this.BFlossPrevYrUndSameHeadSetoff != 0) { return true; } else { return false; }
                    }
                    public long BFUnabsorbedDeprSetoff { get; set; }
                    public long BFAllUs35Cl4Setoff { get; set; }
                    public long IncOfCurYrAfterSetOffBFLosses { get; set; }
                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.8.cs), the nearest year that declares it.
                public class IncOSDTAABFLAJson
                {
                    /// <summary>
                    /// These wrappers serve both the Ignore-marked and the unmarked properties of
                    /// the first part. A wrapper whose IncBFLA is null writes that member according
                    /// to the serializer's null setting.
                    /// </summary>
                    public IncBFLAJSon IncBFLA { get; set; }

                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.8.cs), the nearest year that declares it.
                public class LTCG10PerBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.8.cs), the nearest year that declares it.
                public class LTCG20PerBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.8.cs), the nearest year that declares it.
                public class LTCGDTAARateBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.8.cs), the nearest year that declares it.
                public class OthSrcExclRaceHorseBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.8.cs), the nearest year that declares it.
                public class OthSrcRaceHorseBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.8.cs), the nearest year that declares it.
                /// <summary>
                /// Each of these wrapper classes holds only an IncBFLAJSon, so every income head
                /// serializes as an object with a single "IncBFLA" member.
                /// </summary>
                public class STCG30PerBGLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.8.cs), the nearest year that declares it.
                public class STCGAppRateBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.8.cs), the nearest year that declares it.
                public class STCGDTAARateBFLAJson
                {
                    public IncBFLAJSon IncBFLA { get; set; }

                }
                // Taken from ITR3U_23MainJson (ITR3U_23MainJson.8.cs), the nearest year that declares it.
                public class TotalBFLossSetOffJson
                {
                    /// <summary>
                    /// These three totals carry no filters and are written as given, 0 included.
                    /// The enclosing TotalBFLossSetOff is dropped only when it is null, because of
                    /// its Ignore attribute.
                    /// </summary>
                    public long TotBFLossSetoff { get; set; }
                    public long TotUnabsorbedDeprSetoff { get; set; }
                    public long TotAllUs35cl4Setoff { get; set; }
                }
            }
        }
    }
}

using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7_26MainJson
    {

        public partial class ITR7Json
        {
            public partial class ScheduleCGJson
            {
                public partial class LongTermCapGainJson
                {
                    public partial class NRIOnSec112and115Json
                    {

                        public partial class NRIOnSec115ADDtlsJson
                        {
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                        }
                    }
                    public class NRIProvisoSec48Json
                    {
                        public long BalanceCG { get; set; }
                    }
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                        public class Proviso112ApplicabledtlsJson
                        {
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                        }
                    }
                    public class SaleOfEquityShareUs112AJson
                    {
                        public long SaleOfEquityShareUs112AAmt { get; set; }
                    }
                    public class SlumpSaleInLtcgDtlsJson
                    {
                        public SlumpSaleInLtcgJson SlumpSaleInLtcg { get; set; }
                    }
                    public class SlumpSaleInLtcgJson
                    {
                        public long FMV11UAEii { get; set; }
                        public long FMV11UAEiii { get; set; }
                        public long FullConsideration { get; set; }
                        public long NetWorthOfDivision { get; set; }
                        public long SlumpBalance { get; set; }
                        public long DeductionUnderSec54 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                }
                public class DeducClaimInfoJson
                {
                    public List<DeducClaimDtls54DJson> DeducClaimDtlsUs54D { get; set; }
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54G { get; set; }
                    public List<DeducClaimDtls54GJson> DeducClaimDtlsUs54GA { get; set; }
                    public long TotDeductClaim { get; set; }
                    public class DeducClaimDtls54DJson
                    {
                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate() { if (!string.IsNullOrEmpty(DepositDate)) return true; else return false; }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo() { if (!string.IsNullOrEmpty(AccountNo)) return true; else return false; }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC() { if (!string.IsNullOrEmpty(IFSC)) return true; else return false; }
                        public long AmtDeducted { get; set; }
                    }

                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }

                    public class DeducClaimDtls54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public string DepositDate { get; set; }
                        public bool ShouldSerializeDepositDate() { if (!string.IsNullOrEmpty(DepositDate)) return true; else return false; }
                        public string AccountNo { get; set; }
                        public bool ShouldSerializeAccountNo() { if (!string.IsNullOrEmpty(AccountNo)) return true; else return false; }
                        public string IFSC { get; set; }
                        public bool ShouldSerializeIFSC() { if (!string.IsNullOrEmpty(IFSC)) return true; else return false; }
                        public long AmtDeducted { get; set; }
                    }

                }

                public class CurrYrLossesJson
                {
                    public InLossSetOffJson InLossSetOff { get; set; }
                    public InStcg20PerJson InStcg20Per { get; set; }
                    public InStcg30PerJson InStcg30Per { get; set; }
                    public InStcgAppRateJson InStcgAppRate { get; set; }
                    public InStcgDTAARateJson InStcgDTAARate { get; set; }
                    public InLtcg12_5PerJson InLtcg12_5Per { get; set; }
                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                    public TotLossSetOffJson TotLossSetOff { get; set; }
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }
                    public class InLossSetOffJson
                    {
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }
                    public class InStcg15PerJson
                    {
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
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InStcg30PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    public class InStcgAppRateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    public class InStcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    public class InLtcg10PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }

                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    public class InLtcg20PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InLtcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    public class InLtcg12_5PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }

                    public class TotLossSetOffJson
                    {
                        public long StclSetoff20Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }

                        public long LtclSetOffDTAARate { get; set; }
                    }

                    public class LossRemainSetOffJson
                    {
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long StclSetoff20Per { get; set; }
                        public long LtclSetOff12_5Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }
                }

                public class AccruOrRecOfCGJson
                {
                    public ShortTermUnder20PerJson ShortTermUnder20Per { get; set; }
                    public ShortTermUnder30PerJson ShortTermUnder30Per { get; set; }
                    public ShortTermUnderAppRateJson ShortTermUnderAppRate { get; set; }
                    public ShortTermUnderDTAARateJson ShortTermUnderDTAARate { get; set; }
                    public LongTermUnder12_5PerJson LongTermUnder12_5Per { get; set; }
                    public LongTermUnderDTAARateJson LongTermUnderDTAARate { get; set; }
                    public VDATrnsfGainsUnder30PerJson VDATrnsfGainsUnder30Per { get; set; }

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
                    public class LongTermUnder12_5PerJson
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
                    public class DateRangeTypeJson
                    {
                        public long Upto15Of6 { get; set; }
                        public long Up16Of6To15Of9 { get; set; }
                        public long Up16Of9To15Of12 { get; set; }
                        public long Up16Of12To15Of3 { get; set; }
                        public long Up16Of3To31Of3 { get; set; }
                    }
                }

                public class TrnsfImmblPrprtyJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        public string NameOfBuyer { get; set; }
                        public string PANofBuyer { get; set; }
                        public bool ShouldSerializePANofBuyer() { if (!string.IsNullOrEmpty(PANofBuyer)) return true; else return false; }
                        public string AaadhaarOfBuyer { get; set; }
                        public bool ShouldSerializeAaadhaarOfBuyer() { if (!string.IsNullOrEmpty(AaadhaarOfBuyer)) return true; else return false; }
                        public float PercentageShare { get; set; }
                        public long Amount { get; set; }
                        public string AddressOfProperty { get; set; }
                        public string StateCode { get; set; }
                        public long PinCode { get; set; }
                        public string CountryCode { get; set; } = "91";
                    }
                }

                public class EquityOrUnitSec94TypeMFonSTTJson
                {
                    public long FullConsideration { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductSec48Json DeductSec48 { get; set; }
                    public long BalanceCG { get; set; }
                    public long LossSec94of7Or94of8 { get; set; }
                    public long CapgainonAssets { get; set; }
                }

                public class DeductSec48Json
                {
                    public long AquisitCost { get; set; }
                    public long ImproveCost { get; set; }
                    public long ExpOnTrans { get; set; }
                    public long TotalDedn { get; set; }
                }
                public class UnutilizedCgJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                    public class UnutilizedCgPrvYrDtlsJson
                    {
                        public string PrvYrInWhichAsstTrnsfrd { get; set; }
                        public string SectionClmd { get; set; }
                        public string YrInWhichAssetAcq { get; set; }
                        public bool ShouldSerializeYrInWhichAssetAcq() { if (!string.IsNullOrEmpty(YrInWhichAssetAcq)) return true; else return false; }
                        public long AmtUtilized { get; set; }
                        public long AmtUnutilized { get; set; }
                    }
                }

                public class SaleofLandBuildJson
                {
                    public List<SaleofLandBuildStcgTypeJson> SaleofLandBuildDtls { get; set; }

                    public class SaleofLandBuildStcgTypeJson
                    {
                        public bool ShouldSerializeDateofPurchase() { if (string.IsNullOrEmpty(DateofPurchase)) return false; else return true; }
                        public string DateofPurchase { get; set; }
                        public bool ShouldSerializeDateofSale() { if (string.IsNullOrEmpty(DateofSale)) return false; else return true; }
                        public string DateofSale { get; set; }
                        public long FullConsideration { get; set; }
                        public long PropertyValuation { get; set; }
                        public long FullConsideration50C { get; set; }
                        public long AquisitCost { get; set; }
                        public long ImproveCost { get; set; }
                        public long ExpOnTrans { get; set; }
                        public long TotalDedn { get; set; }
                        public long Balance { get; set; }
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

                        public class CostOfImprovementsJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }


                            public class CostOfImprovementsDtlsJson
                            {
                                public int slno { get; set; }
                                public long ImproveCost { get; set; }
                                public string ImproveDate { get; set; }
                                public long CostOfImpIndex { get; set; }
                            }
                        }
                    }

                }
                public class NRICgDTAAJson
                {
                    public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                    public class NRIDTAADtlsJson
                    {
                        public long DTAAamt { get; set; }
                        public string ItemNoincl { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCodeExcludingIndia { get; set; }
                        public string DTAAarticle { get; set; }
                        public float RateAsPerTreaty { get; set; }
                        public string TaxRescertifiedFlag { get; set; }
                        public string SecITAct { get; set; }
                        public float RateAsPerITAct { get; set; }
                        public float ApplicableRate { get; set; }
                    }
                }
                public class ExemptionOrDednUs54Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                    public long ExemptionGrandTotal { get; set; }
                    public class ExemptionOrDednUs54DtlsJson
                    {
                        public string ExemptionSecCode { get; set; }
                        public long ExemptionAmount { get; set; }
                    }
                }
            }
            public partial class ScheduleOSJson
            {
                public IncOthThanOwnRaceHorseJson IncOthThanOwnRaceHorse { get; set; }
                public long TotOthSrcNoRaceHorse { get; set; }
                public IncFromOwnHorseJson IncFromOwnHorse { get; set; }
                public long IncChargeableFrmOthSrc { get; set; }
                public IncFrmLotteryJson IncFrmLottery { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFrmOnGamesJson IncFrmOnGames { get; set; }
                public DividendIncUs115BBDAJson DividendIncUs115BBDA { get; set; }
                public DividendIncUs115A1aiJson DividendIncUs115A1ai { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DividendIncUs115BBDAaiiiJson DividendIncUs115BBDAaiii { get; set; }
                public DividendIncUs115ACJson DividendIncUs115AC { get; set; }
                public DividendIncUs115A1aAJson DividendIncUs115A1aA { get; set; }
                public DividendIncUs115AD1iDivJson DividendIncUs115AD1iDiv { get; set; }
                public DividendDTAAJson DividendDTAA { get; set; }

                public class DividendIncUs115ACJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendIncUs115A1aAJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendIncUs115AD1iDivJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendIncUs115A1aiJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public class DividendIncUs115BBDAaiiiJson
                {
                    public DateRangeTypeOSJson DateRange { get; set; }
                }
                public partial class IncOthThanOwnRaceHorseJson
                {
                    public long GrossIncChrgblTaxAtAppRate { get; set; }
                    public long DividendGross { get; set; }
                    public long DividendOthThan22e { get; set; }
                    public long Dividend22e { get; set; }
                    public long Dividend22f { get; set; }
                    public long InterestGross { get; set; }
                    public long IntrstFrmSavingBank { get; set; }
                    public long IntrstFrmTermDeposit { get; set; }
                    public long IntrstFrmIncmTaxRefund { get; set; }
                    public long NatofPassThrghIncome { get; set; }
                }
            }
        }
    }
}

using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_24MainJson
    {
        //GalreRen Report Name - Schedule BP
        public partial class ITRJSon
        {
            //GalreRen Report Name - ScheduleBP
            public partial class CorpScheduleBPJSon
            {
                //GalreRen Report Name - SchBusinessIncOthThanSpeculation
                public partial class BusinessIncOthThanSpecJSon
                {
                    //GalreRen Property Name - ScheduleBP.NetPLAftAdjBusOthThanSpec
                    public long NetPLAftAdjBusOthThanSpec { get; set; }

                    //GalreRen Property Name - ScheduleBP.NetPLBusOthThanSpec7A7B7C
                    public long NetPLBusOthThanSpec7A7B7C { get; set; }

                    //GalreRen Property Name - ScheduleBP.ChrgblIncUndrRule7
                    public long ChrgblIncUndrRule7 { get; set; }

                    //GalreRen Property Name - ScheduleBP.DeemedChrgblIncUndrRule7A
                    public long DeemedChrgblIncUndrRule7A { get; set; }

                    //GalreRen Property Name - ScheduleBP.DeemedChrgblIncUndrRule7B1
                    public long DeemedChrgblIncUndrRule7B1 { get; set; }

                    //GalreRen Property Name - ScheduleBP.DeemedChrgblIncUndrRule7B1A
                    public long DeemedChrgblIncUndrRule7B1A { get; set; }

                    //GalreRen Property Name - ScheduleBP.DeemedChrgblIncUndrRule8
                    public long DeemedChrgblIncUndrRule8 { get; set; }

                    //GalreRen Property Name - ScheduleBP.IncomeOtherThanRule
                    public long IncomeOtherThanRule { get; set; }

                    //GalreRen Property Name - ScheduleBP.BalIncDeemedFrmAgri
                    public long BalIncDeemedFrmAgri { get; set; }
                }
            }

            //GalreRen Report Name - SummaryFrmBpIncSec1
            public class SchBpHeadsIncTypeJson
            {
                //GalreRen Property Name - ScheduleBP.HouseProperty
                public long HouseProperty { get; set; }

                //GalreRen Property Name - ScheduleBP.CapitalGains
                public long CapitalGains { get; set; }

                //GalreRen Property Name - ScheduleBP.OtherSources
                public long OtherSources { get; set; }

                //GalreRen Property Name - ScheduleBP.Dividend
                public long Dividend { get; set; }

                //GalreRen Property Name - ScheduleBP.OtherThanDividend
                public long OtherThanDividend { get; set; }

                //GalreRen Property Name - ScheduleBP.UnderSec115BBF
                public long UnderSec115BBF { get; set; }

                //GalreRen Property Name - ScheduleBP.UnderSec115BBG
                public long UnderSec115BBG { get; set; }

                //GalreRen Property Name - ScheduleBP.UnderSec115BBH
                public long UnderSec115BBH { get; set; }
            }

            //GalreRen Report Name - SchBPIncLossOthSrcOthNatOfInc	
            public class ProfitLossInclRefrdSecJSon
            {
                //GalreRen Property Name -	ScheduleBP.ProfitLossUs44AE	
                public long ProfitLossUs44AE { get; set; }

                //GalreRen Property Name -	ScheduleBP.ProfitLossUs44B	
                public long ProfitLossUs44B { get; set; }

                //GalreRen Property Name -	ScheduleBP.ProfitLossUs44BB	
                public long ProfitLossUs44BB { get; set; }

                //GalreRen Property Name -	ScheduleBP.ProfitLossUs44BBA	
                public long ProfitLossUs44BBA { get; set; }

                //GalreRen Property Name -	ScheduleBP.ProfitLossUs44BBB	
                public long ProfitLossUs44BBB { get; set; }

                //GalreRen Property Name -	ScheduleBP.ProfitLossUs44D	
                public long ProfitLossUs44D { get; set; }

                //GalreRen Property Name -	ScheduleBP.ProfitLossUs44DA	
                public long ProfitLossUs44DA { get; set; }

                //GalreRen Property Name -	ScheduleBP.ProfitChapterXIIG	
                public long ProfitChapterXIIG { get; set; }

                //GalreRen Property Name -	ScheduleBP.FirstSchITActOthr115B	
                public long FirstSchITActOthr115B { get; set; }
            }

            //GalreRen Report Name - ProfitFrmActCvrd	
            public class ProfitFrmActCvrdJSon
            {
                //GalreRen Property Name -	ScheduleBP.ProfitFrmActCvrdUndrRule7	
                public long ProfitFrmActCvrdUndrRule7 { get; set; }

                //GalreRen Property Name -	ScheduleBP.ProfitFrmActCvrdUndrRule7A	
                public long ProfitFrmActCvrdUndrRule7A { get; set; }

                //GalreRen Property Name -	ScheduleBP.ProfitFrmActCvrdUndrRule7B1	
                public long ProfitFrmActCvrdUndrRule7B1 { get; set; }

                //GalreRen Property Name -	ScheduleBP.ProfitFrmActCvrdUndrRule7B1A	
                public long ProfitFrmActCvrdUndrRule7B1A { get; set; }

                //GalreRen Property Name -	ScheduleBP.ProfitFrmActCvrdUndrRule8	
                public long ProfitFrmActCvrdUndrRule8 { get; set; }
            }

            //GalreRen Report Name - SchBPIncCredBTaxPL	
            public class IncCredPLJSon
            {
                //GalreRen Property Name -	ScheduleBP.FirmShareInc	
                public long FirmShareInc { get; set; }

                //GalreRen Property Name -	ScheduleBP.AOPBOISharInc	
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public long AOPBOISharInc { get; set; }

                //GalreRen Property Name -	ScheduleBP.OtherExmptIncDtl	
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherExmptIncDtlJson OtherExmptIncDtl { get; set; }

                //GalreRen Property Name -	ScheduleBP.OthExempInc	
                public long OthExempInc { get; set; }

                //GalreRen Property Name -	ScheduleBP.TotExempInc	
                public long TotExempInc { get; set; }

                //GalreRen Report Name - OtherExmptIncDtl
                public class OtherExmptIncDtlJson
                {
                    //GalreRen Property Name -	ScheduleBP.OtherExmptIncDtl.OperatingDividendAmt	
                    public long OperatingDividendAmt { get; set; }

                    //GalreRen Property Name -	ScheduleBP.OtherExmptIncDtl.OtherExmptIncDtls	
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<OtherExmptIncDtlsJSon> OtherExmptIncDtls { get; set; }

                    //GalreRen Property Name -	ScheduleBP.OtherExmptIncDtl.OperatingDividendName	
                    public string OperatingDividendName { get; set; } = "Dividend";

                    //GalreRen Report Name - OtherExmptIncDtls
                    public class OtherExmptIncDtlsJSon
                    {
                        //GalreRen Property Name -	ScheduleBP.OtherExmptIncDtl.OtherExmptIncDtls.OperatingRevenueName	
                        public string OperatingRevenueName { get; set; }

                        //GalreRen Property Name -	ScheduleBP.OtherExmptIncDtl.OtherExmptIncDtls.OperatingRevenueAmt	
                        public long OperatingRevenueAmt { get; set; }
                    }
                }
            }

            //GalreRen Report Name - SumHeadsIncExp
            public class SchBpHeadsIncTypeExpenseJson
            {
                //GalreRen Property Name - ScheduleBP.HouseProperty
                public long HouseProperty { get; set; }

                //GalreRen Property Name - ScheduleBP.CapitalGains
                public long CapitalGains { get; set; }

                //GalreRen Property Name - ScheduleBP.OtherSources
                public long OtherSources { get; set; }

                //GalreRen Property Name - ScheduleBP.UnderSec115BBF
                public long UnderSec115BBF { get; set; }

                //GalreRen Property Name - ScheduleBP.UnderSec115BBG
                public long UnderSec115BBG { get; set; }

                //GalreRen Property Name - ScheduleBP.UnderSec115BBH
                public long UnderSec115BBH { get; set; }
            }

            //GalreRen Report Name - SchDepITAct	
            public class DepreciationAllowITAct32JSon
            {
                //GalreRen Property Name -	ScheduleBP.DepreciationAllowUs32_1_ii	
                public long DepreciationAllowUs32_1_ii { get; set; }

                //GalreRen Property Name -	ScheduleBP.DepreciationAllowUs32_1_i	
                public long DepreciationAllowUs32_1_i { get; set; }

                //GalreRen Property Name -	ScheduleBP.TotDeprAllowITAct	
                public long TotDeprAllowITAct { get; set; }
            }

            //GalreRen Report Name - SchBPDeemProfBusUs44	
            public class DeemedProfitBusUsJSon
            {
                //GalreRen Property Name -	ScheduleBP.Section44AE	
                public long Section44AE { get; set; }

                //GalreRen Property Name -	ScheduleBP.Section44B	
                public long Section44B { get; set; }

                //GalreRen Property Name -	ScheduleBP.Section44BB	
                public long Section44BB { get; set; }

                //GalreRen Property Name -	ScheduleBP.Section44BBA	
                public long Section44BBA { get; set; }

                //GalreRen Property Name -	ScheduleBP.Section44BBB	
                public long Section44BBB { get; set; }

                //GalreRen Property Name -	ScheduleBP.Section44D	
                public long Section44D { get; set; }

                //GalreRen Property Name -	ScheduleBP.Section44DA	
                public long Section44DA { get; set; }

                //GalreRen Property Name -	ScheduleBP.ChapterXIIG	
                public long ChapterXIIG { get; set; }

                //GalreRen Property Name -	ScheduleBP.FirstSchTActOther	
                public long FirstSchTActOther { get; set; }

                //GalreRen Property Name -	ScheduleBP.TotDeemedProfitBusUs	
                public long TotDeemedProfitBusUs { get; set; }
            }

            //GalreRen Report Name - SchBPSpecBusInc	
            public class SpecBusinessIncJSon
            {
                //GalreRen Property Name -	ScheduleBP.NetPLFrmSpecBus	
                public long NetPLFrmSpecBus { get; set; }

                //GalreRen Property Name -	ScheduleBP.AdditionUs28to44DA	
                public long AdditionUs28to44DA { get; set; }

                //GalreRen Property Name -	ScheduleBP.DeductUs28to44DA	
                public long DeductUs28to44DA { get; set; }

                //GalreRen Property Name -	ScheduleBP.AdjustedPLFrmSpecuBus	
                public long AdjustedPLFrmSpecuBus { get; set; }
            }

            //GalreRen Report Name - IncomeSpecifiedBusinessJsn
            public class IncSpecifiedBusinessJSon
            {
                //GalreRen Property Name -	ScheduleBP.NetPLFrmSpecifiedBus
                public long NetPLFrmSpecifiedBus { get; set; }

                //GalreRen Property Name -	ScheduleBP.AddSec28to44DA
                public long AddSec28to44DA { get; set; }

                //GalreRen Property Name -	ScheduleBP.DedSec28to44DAOTDedSec35AD
                public long DedSec28to44DAOTDedSec35AD { get; set; }

                //GalreRen Property Name -	ScheduleBP.ProfitLossSpecifiedBusiness
                public long ProfitLossSpecifiedBusiness { get; set; }

                //GalreRen Property Name -	ScheduleBP.DedSec35AD1
                public long DedSec35AD1 { get; set; }

                //GalreRen Property Name -	ScheduleBP.ProfitLossSpecifiedBusFinal
                public long ProfitLossSpecifiedBusFinal { get; set; }

                //GalreRen Property Name -	ScheduleBP.DedUs35ADSubSec5Dtls
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DedUs35ADSubSec5DtlsJson> DedUs35ADSubSec5Dtls { get; set; }

                //GalreRen Report Name - DedUs35ADSubSec5Dtls
                public class DedUs35ADSubSec5DtlsJson
                {
                    //GalreRen Property Name -	ScheduleBP.DedUs35ADSubSec5Dtls.DedUs35ADSubSec5
                    public string DedUs35ADSubSec5 { get; set; }
                }
            }

            //GalreRen Report Name - BusSetoffCurrYr
            public class BusSetoffCurrYrJSon
            {
                //GalreRen Property Name - ScheduleBP.LossSetOffOnBusLoss
                public long LossSetOffOnBusLoss { get; set; }

                //GalreRen Property Name - ScheduleBP.SpeculativeInc
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpeculativeIncJSon SpeculativeInc { get; set; }

                //GalreRen Property Name - ScheduleBP.SpecifiedInc
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SpecifiedIncJSon SpecifiedInc { get; set; }

                //GalreRen Property Name - ScheduleBP.ProfGainUs115B
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfGainUs115BJSon ProfGainUs115B { get; set; }

                //GalreRen Property Name - ScheduleBP.TotLossSetOffOnBus
                public long TotLossSetOffOnBus { get; set; }

                //GalreRen Property Name - ScheduleBP.LossRemainSetOffOnBus
                public long LossRemainSetOffOnBus { get; set; }

                //GalreRen Report Name - ProfGainUs115B
                public class ProfGainUs115BJSon
                {
                    //GalreRen Property Name - ScheduleBP.ProfGainUs115B.IncOfCurYrUnderThatHead
                    public long IncOfCurYrUnderThatHead { get; set; }

                    //GalreRen Property Name - ScheduleBP.ProfGainUs115B.BusLossSetoff
                    public long BusLossSetoff { get; set; }

                    //GalreRen Property Name - ScheduleBP.ProfGainUs115B.IncOfCurYrAfterSetOff
                    public long IncOfCurYrAfterSetOff { get; set; }
                }
            }

            //GalreRen Report Name - SpeculativeInc
            public class SpeculativeIncJSon
            {
                //GalreRen Property Name - ScheduleBP.SpeculativeInc.IncOfCurYrUnderThatHead
                public long IncOfCurYrUnderThatHead { get; set; }

                //GalreRen Property Name - ScheduleBP.SpeculativeInc.BusLossSetoff
                public long BusLossSetoff { get; set; }

                //GalreRen Property Name - ScheduleBP.SpeculativeInc.IncOfCurYrAfterSetOff
                public long IncOfCurYrAfterSetOff { get; set; }
            }

            //GalreRen Report Name - SpecifiedInc
            public class SpecifiedIncJSon
            {
                //GalreRen Property Name - ScheduleBP.SpecifiedInc.IncOfCurYrUnderThatHead
                public long IncOfCurYrUnderThatHead { get; set; }

                //GalreRen Property Name - ScheduleBP.SpecifiedInc.BusLossSetoff
                public long BusLossSetoff { get; set; }

                //GalreRen Property Name - ScheduleBP.SpecifiedInc.IncOfCurYrAfterSetOff
                public long IncOfCurYrAfterSetOff { get; set; }
            }

            //GalreRen Report Name - ScheduledpmJSON
            public class ScheduleDPMJSon
            {
                //GalreRen Property Name - ScheduleDPM.PlantMachinery
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachineryJSon PlantMachinery { get; set; }

                //GalreRen Report Name - PlantMachinery_
                public class PlantMachineryJSon
                {
                    //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate15 { get; set; }

                    //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate30
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate30 { get; set; }

                    //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate40
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RateDtlsJSon Rate40 { get; set; }

                    //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate45
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate45DtlsJSon Rate45 { get; set; }

                    //GalreRen Report Name - RateDtlsJSon
                    public class RateDtlsJSon
                    {
                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }
                    }

                    //GalreRen Report Name - Rate45DtlsJSon
                    public class Rate45DtlsJSon
                    {
                        //GalreRen Property Name -	ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail	
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DepreciationDetailDPMJson DepreciationDetail { get; set; }

                        //GalreRen Report Name - DepreciationDetail
                        public class DepreciationDetailDPMJson
                        {
                            //GalreRen Property Name -	ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVFirstDay	
                            public long WDVFirstDay { get; set; }

                            //GalreRen Property Name -	ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.RealizationTotalPeriod	
                            public long RealizationTotalPeriod { get; set; }

                            //GalreRen Property Name -	ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.FullRateDeprAmt	
                            public long FullRateDeprAmt { get; set; }

                            //GalreRen Property Name -	ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepreciationAtFullRate	
                            public long DepreciationAtFullRate { get; set; }

                            //GalreRen Property Name -	ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.TotalDepreciation	
                            public long TotalDepreciation { get; set; }

                            //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.DepDisAllowUs38_2
                            public long DepDisAllowUs38_2 { get; set; }

                            //GalreRen Property Name -	ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.NetAggregateDepreciation	
                            public long NetAggregateDepreciation { get; set; }

                            //GalreRen Property Name -	ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ProportionateAggDepreciation	
                            public long ProportionateAggDepreciation { get; set; }

                            //GalreRen Property Name -	ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.ExpdrOnTrforSaleAsset	
                            public long ExpdrOnTrforSaleAsset { get; set; }

                            //GalreRen Property Name -	ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.CapGainUs50	
                            public long CapGainUs50 { get; set; }

                            //GalreRen Property Name -	ScheduleDPM.PlantMachinery.Rate45.DepreciationDetail.WDVLastDay	
                            public long WDVLastDay { get; set; }
                        }
                    }

                    //GalreRen Report Name - DepreciationDetail
                    public class DepreciationDetailDPMJson
                    {
                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVFirstDay
                        public long WDVFirstDay { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsGrThan180Days
                        public long AdditionsGrThan180Days { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationTotalPeriod
                        public long RealizationTotalPeriod { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.FullRateDeprAmt
                        public long FullRateDeprAmt { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AdditionsLessThan180Days
                        public long AdditionsLessThan180Days { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.RealizationPeriodDuringYear
                        public long RealizationPeriodDuringYear { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.HalfRateDeprAmt
                        public long HalfRateDeprAmt { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtFullRate
                        public long DepreciationAtFullRate { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepreciationAtHalfRate
                        public long DepreciationAtHalfRate { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnGT180DayAdditions
                        public long AddlnDeprOnGT180DayAdditions { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprDuringYearAdditions
                        public long AddlnDeprDuringYearAdditions { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.AddlnDeprOnLessThan180DayAdditions
                        public long AddlnDeprOnLessThan180DayAdditions { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.TotalDepreciation
                        public long TotalDepreciation { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.DepDisAllowUs38_2
                        public long DepDisAllowUs38_2 { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.NetAggregateDepreciation
                        public long NetAggregateDepreciation { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ProportionateAggDepreciation
                        public long ProportionateAggDepreciation { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.ExpdrOnTrforSaleAsset
                        public long ExpdrOnTrforSaleAsset { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.CapGainUs50
                        public long CapGainUs50 { get; set; }

                        //GalreRen Property Name - ScheduleDPM.PlantMachinery.Rate15.DepreciationDetail.WDVLastDay
                        public long WDVLastDay { get; set; }
                    }
                }
            }

            //GalreRen Report Name - ScheduledoaJSON
            public class ScheduleDOAJSon
            {
                //GalreRen Property Name - ScheduleDOA.Land
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LandJSon Land { get; set; }

                //GalreRen Report Name - Land
                public class LandJSon
                {
                    //GalreRen Property Name - ScheduleDOA.Land.DepreciationDetail
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DepreciationDetailForLandJson DepreciationDetail { get; set; }

                    //GalreRen Report Name - DepreciationDetail
                    public class DepreciationDetailForLandJson
                    {
                        //GalreRen Property Name - ScheduleDOA.Land.DepreciationDetail.WDVFirstDay
                        public long WDVFirstDay { get; set; }

                        //GalreRen Property Name - ScheduleDOA.Land.DepreciationDetail.WDVLastDay
                        public long WDVLastDay { get; set; }
                    }
                }

                //GalreRen Report Name - DepreciationDetail5
                public class Depreciationdetail5JSon
                {
                    //GalreRen Property Name - ScheduleDOA.Rate5.DepreciationDetail.WDVFirstDay
                    public long WDVFirstDay { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate5.DepreciationDetail.AdditionsGrThan180Days
                    public long AdditionsGrThan180Days { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate5.DepreciationDetail.RealizationTotalPeriod
                    public long RealizationTotalPeriod { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate5.DepreciationDetail.FullRateDeprAmt
                    public long FullRateDeprAmt { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate5.DepreciationDetail.AdditionsLessThan180Days
                    public long AdditionsLessThan180Days { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate5.DepreciationDetail.RealizationPeriodDuringYear
                    public long RealizationPeriodDuringYear { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate5.DepreciationDetail.HalfRateDeprAmt
                    public long HalfRateDeprAmt { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate5.DepreciationDetail.DepreciationAtFullRate
                    public long DepreciationAtFullRate { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate5.DepreciationDetail.DepreciationAtHalfRate
                    public long DepreciationAtHalfRate { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate5.DepreciationDetail.TotalDepreciation
                    public long TotalDepreciation { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate5.DepreciationDetail.DepDisAllowUs38_2
                    public long DepDisAllowUs38_2 { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate5.DepreciationDetail.NetAggregateDepreciation
                    public long NetAggregateDepreciation { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate5.DepreciationDetail.ProportionateAggDepreciation
                    public long ProportionateAggDepreciation { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate5.DepreciationDetail.ExpdrOnTrforSaleAsset
                    public long ExpdrOnTrforSaleAsset { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate5.DepreciationDetail.CapGainUs50
                    public long CapGainUs50 { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate5.DepreciationDetail.WDVLastDay
                    public long WDVLastDay { get; set; }
                }

                //GalreRen Property Name - ScheduleDOA.Building
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BuildingJSon Building { get; set; }

                //GalreRen Report Name - Building
                public class BuildingJSon
                {
                    //GalreRen Property Name - ScheduleDOA.Building.Rate5
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate5JSon Rate5 { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Building.Rate10
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate10JSon Rate10 { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Building.Rate40
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate401JSon Rate40 { get; set; }

                    //GalreRen Report Name - Rate5
                    public class Rate5JSon
                    {
                        //GalreRen Property Name - ScheduleDOA.Building.Rate5.DepreciationDetail
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }

                    //GalreRen Report Name - Rate10
                    public class Rate10JSon
                    {
                        //GalreRen Property Name - ScheduleDOA.Building.Rate10.DepreciationDetail
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }

                    //GalreRen Report Name - Rate40
                    public class Rate401JSon
                    {
                        //GalreRen Property Name - ScheduleDOA.Building.Rate40.DepreciationDetail
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }

                //GalreRen Property Name - ScheduleDOA.FurnitureFittings
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public FurnitureFittingsJSon FurnitureFittings { get; set; }

                //GalreRen Report Name - Furniturefittings
                public class FurnitureFittingsJSon
                {
                    //GalreRen Property Name - ScheduleDOA.FurnitureFittings.Rate10
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Rate101 Rate10 { get; set; }

                    //GalreRen Report Name - Rate10
                    public class Rate101
                    {
                        //GalreRen Property Name - ScheduleDOA.FurnitureFittings.Rate10.DepreciationDetail
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }
          
                //GalreRen Property Name - ScheduleDOA.IntangibleAssets
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IntangibleAssetsJSon IntangibleAssets { get; set; }

                //GalreRen Report Name - IntangibleAssets
                public class IntangibleAssetsJSon
                {
                    //GalreRen Property Name - ScheduleDOA.IntangibleAssets.Rate25
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public IntanRate25Json Rate25 { get; set; }

                    //GalreRen Report Name - Rate25
                    public class IntanRate25Json
                    {
                        //GalreRen Property Name - ScheduleDOA.IntangibleAssets.Rate25.DepreciationDetail
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }

                //GalreRen Report Name - DepreciationDetail10
                public class Depreciationdetail10
                {
                    //GalreRen Property Name - ScheduleDOA.Rate10.DepreciationDetail.WDVFirstDay
                    public long WDVFirstDay { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate10.DepreciationDetail.AdditionsGrThan180Days
                    public long AdditionsGrThan180Days { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate10.DepreciationDetail.RealizationTotalPeriod
                    public long RealizationTotalPeriod { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate10.DepreciationDetail.FullRateDeprAmt
                    public long FullRateDeprAmt { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate10.DepreciationDetail.AdditionsLessThan180Days
                    public long AdditionsLessThan180Days { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate10.DepreciationDetail.RealizationPeriodDuringYear
                    public long RealizationPeriodDuringYear { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate10.DepreciationDetail.HalfRateDeprAmt
                    public long HalfRateDeprAmt { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate10.DepreciationDetail.DepreciationAtFullRate
                    public long DepreciationAtFullRate { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate10.DepreciationDetail.DepreciationAtHalfRate
                    public long DepreciationAtHalfRate { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate10.DepreciationDetail.TotalDepreciation
                    public long TotalDepreciation { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate10.DepreciationDetail.DepDisAllowUs38_2
                    public long DepDisAllowUs38_2 { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate10.DepreciationDetail.NetAggregateDepreciation
                    public long NetAggregateDepreciation { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate10.DepreciationDetail.ProportionateAggDepreciation
                    public long ProportionateAggDepreciation { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate10.DepreciationDetail.ExpdrOnTrforSaleAsset
                    public long ExpdrOnTrforSaleAsset { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate10.DepreciationDetail.CapGainUs50
                    public long CapGainUs50 { get; set; }

                    //GalreRen Property Name - ScheduleDOA.Rate10.DepreciationDetail.WDVLastDay
                    public long WDVLastDay { get; set; }
                }

                //GalreRen Property Name - ScheduleDOA.Ships
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShipsJSon Ships { get; set; }

                //GalreRen Report Name - Ships
                public class ShipsJSon
                {
                    //GalreRen Property Name - ScheduleDOA.Ships.Rate20
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ShopRate20Json Rate20 { get; set; }

                    //GalreRen Report Name - Rate20
                    public class ShopRate20Json
                    {
                        //GalreRen Property Name - ScheduleDOA.Ships.Rate20.DepreciationDetail
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Depreciationdetail5JSon DepreciationDetail { get; set; }
                    }
                }
            }

            //GalreRen Report Name - ScheduledeporJSON
            public class ScheduleDEPJSon
            {
                //GalreRen Property Name - ScheduleDEP.SummaryFromDeprSch
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchJSon SummaryFromDeprSch { get; set; }
            }

            //GalreRen Report Name - SummaryFromDeprSch
            public class SummaryFromDeprSchJSon
            {
                //GalreRen Property Name - ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachinerySummaryJSon PlantMachinerySummary { get; set; }

                //GalreRen Property Name - ScheduleDEP.SummaryFromDeprSch.BuildingSummary
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BuildingSummaryJSon BuildingSummary { get; set; }

                //GalreRen Property Name - ScheduleDEP.SummaryFromDeprSch.FurnitureSummary
                public long FurnitureSummary { get; set; }

                //GalreRen Property Name - ScheduleDEP.SummaryFromDeprSch.IntangibleAssetSummary
                public long IntangibleAssetSummary { get; set; }

                //GalreRen Property Name - ScheduleDEP.SummaryFromDeprSch.ShipsSummary
                public long ShipsSummary { get; set; }

                //GalreRen Property Name - ScheduleDEP.SummaryFromDeprSch.TotalDepreciation
                public long TotalDepreciation { get; set; }
            }

            //GalreRen Report Name - PlantMachinerySummary
            public class PlantMachinerySummaryJSon
            {
                //GalreRen Property Name - ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot15Percent
                public long DeprBlockTot15Percent { get; set; }

                //GalreRen Property Name - ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot30Percent
                public long DeprBlockTot30Percent { get; set; }

                //GalreRen Property Name - ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot40Percent
                public long DeprBlockTot40Percent { get; set; }

                //GalreRen Property Name - ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot45Percent
                public long DeprBlockTot45Percent { get; set; }

                //GalreRen Property Name - ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.TotPlntMach
                public long TotPlntMach { get; set; }
            }

            //GalreRen Report Name - BuildingSummary
            public class BuildingSummaryJSon
            {
                //GalreRen Property Name - ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot5Percent
                public long DeprBlockTot5Percent { get; set; }

                //GalreRen Property Name - ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot10Percent
                public long DeprBlockTot10Percent { get; set; }

                //GalreRen Property Name - ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot40Percent
                public long DeprBlockTot40Percent { get; set; }

                //GalreRen Property Name - ScheduleDEP.SummaryFromDeprSch.BuildingSummary.TotBuildng
                public long TotBuildng { get; set; }
            }

            //GalreRen Report Name - ScheduleDCGJSON
            public class ScheduleDCGJSon
            {
                //GalreRen Property Name - ScheduleDCG.SummaryFromDeprSchCG
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SummaryFromDeprSchCGJSon SummaryFromDeprSchCG { get; set; }
            }

            //GalreRen Report Name - SummaryFromDeprSchCG
            public class SummaryFromDeprSchCGJSon
            {
                //GalreRen Property Name - ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PlantMachinerySummaryCGJSon PlantMachinerySummaryCG { get; set; }

                //GalreRen Property Name - ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BuildingSummaryCGHSon BuildingSummaryCG { get; set; }

                //GalreRen Property Name - ScheduleDCG.SummaryFromDeprSchCG.FurnitureSummary
                public long FurnitureSummary { get; set; }

                //GalreRen Property Name - ScheduleDCG.SummaryFromDeprSchCG.IntangibleAssetSummary
                public long IntangibleAssetSummary { get; set; }

                //GalreRen Property Name - ScheduleDCG.SummaryFromDeprSchCG.ShipsSummary
                public long ShipsSummary { get; set; }

                //GalreRen Property Name - ScheduleDCG.SummaryFromDeprSchCG.TotalDepreciation
                public long TotalDepreciation { get; set; }
            }

            //GalreRen Report Name - PlantMachinerySummaryCG
            public class PlantMachinerySummaryCGJSon
            {
                //GalreRen Property Name - ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot15Percent
                public long DeprBlockTot15Percent { get; set; }

                //GalreRen Property Name - ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot30Percent
                public long DeprBlockTot30Percent { get; set; }

                //GalreRen Property Name - ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent
                public long DeprBlockTot40Percent { get; set; }

                //GalreRen Property Name - ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot45Percent
                public long DeprBlockTot45Percent { get; set; }

                //GalreRen Property Name - ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.TotPlntMach
                public long TotPlntMach { get; set; }
            }

            //GalreRen Report Name - BuildingSummaryCG
            public class BuildingSummaryCGHSon
            {
                //GalreRen Property Name - ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot5Percent
                public long DeprBlockTot5Percent { get; set; }

                //GalreRen Property Name - ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot10Percent
                public long DeprBlockTot10Percent { get; set; }

                //GalreRen Property Name - ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot40Percent
                public long DeprBlockTot40Percent { get; set; }

                //GalreRen Property Name - ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.TotBuildng
                public long TotBuildng { get; set; }
            }

            //GalreRen Report Name - ScheduleESRJSON
            public class ScheduleESRJSon
            {
                //GalreRen Property Name - ScheduleESR.DeductionUs35
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionUs35JSon DeductionUs35 { get; set; }
            }

            //GalreRen Report Name - DeductionUs35
            public class DeductionUs35JSon
            {
                //GalreRen Property Name - ScheduleESR.DeductionUs35.Section35(1)(i)
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iJSon Section35_1_i { get; set; }

                //GalreRen Property Name - ScheduleESR.DeductionUs35.Section35(1)(ii)
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iiJSon Section35_1_ii { get; set; }

                //GalreRen Property Name - ScheduleESR.DeductionUs35.Section35(1)(iia)
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iiaJSon Section35_1_iia { get; set; }

                //GalreRen Property Name - ScheduleESR.DeductionUs35.Section35(1)(iii)
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_iiiJSon Section35_1_iii { get; set; }

                //GalreRen Property Name - ScheduleESR.DeductionUs35.Section35(1)(iv)
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_1_ivJSon Section35_1_iv { get; set; }

                //GalreRen Property Name - ScheduleESR.DeductionUs35.Section35_2AA
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_2AAJSon Section35_2AA { get; set; }

                //GalreRen Property Name - ScheduleESR.DeductionUs35.Section35_2AB
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_2ABJSon Section35_2AB { get; set; }

                //GalreRen Property Name - ScheduleESR.DeductionUs35.Section35_CCC
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_CCCJSon Section35_CCC { get; set; }

                //GalreRen Property Name - ScheduleESR.DeductionUs35.Section35_CCD
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Section35_CCDJSon Section35_CCD { get; set; }

                //GalreRen Property Name - ScheduleESR.DeductionUs35.TotUs35
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TotUs35JSon TotUs35 { get; set; }
            }

            //GalreRen Report Name - Section35(1)(i)
            public class Section35_1_iJSon
            {
                //GalreRen Property Name - ScheduleESR.DeductionUs35.Section35(1)(i).DeductUs35
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs35JSon DeductUs35 { get; set; }
            }
        }
    }
}

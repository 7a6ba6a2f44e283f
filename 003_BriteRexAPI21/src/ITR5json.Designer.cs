namespace BriteRex.API21 {
    public partial class ITR5UMainJson {
        
        public partial class ITRJson {
            
            public partial class ITR5Json {
                
                public partial class ScheduleCFLJson {
                    
                    public class LossCFCurrentAssmntYear2021Json {
                        
                        private CarryFwdLossDetailJson carryFwdLossDetailField;
                        
                        public CarryFwdLossDetailJson CarryFwdLossDetail {
                            get {
                                return this.carryFwdLossDetailField;
                            }
                            set {
                                this.carryFwdLossDetailField = value;
                            }
                        }
                    }
                    
                    public class CarryFwdLossWithoutSpecBusOSJson {
                        
                        private string dateOfFilingField;
                        
                        private long totalHPPTILossCFField;
                        
                        private long brtFwdBusLossField;
                        
                        private long adjustAccTax115BADAmtField;
                        
                        private long busLossOthThanSpecLossCFField;
                        
                        private long lossFrmSpecifiedBusCFField;
                        
                        private long totalSTCGPTILossCFField;
                        
                        private long totalLTCGPTILossCFField;
                        
                        public string DateOfFiling {
                            get {
                                return this.dateOfFilingField;
                            }
                            set {
                                this.dateOfFilingField = value;
                            }
                        }
                        
                        public bool ShouldSerializeDateOfFiling() {
                            if (string.IsNullOrEmpty(DateOfFiling))
                                return false;
                            return true;
                        }
                        
                        public long TotalHPPTILossCF {
                            get {
                                return this.totalHPPTILossCFField;
                            }
                            set {
                                this.totalHPPTILossCFField = value;
                            }
                        }
                        
                        public long BrtFwdBusLoss {
                            get {
                                return this.brtFwdBusLossField;
                            }
                            set {
                                this.brtFwdBusLossField = value;
                            }
                        }
                        
                        public long AdjustAccTax115BADAmt {
                            get {
                                return this.adjustAccTax115BADAmtField;
                            }
                            set {
                                this.adjustAccTax115BADAmtField = value;
                            }
                        }
                        
                        public long BusLossOthThanSpecLossCF {
                            get {
                                return this.busLossOthThanSpecLossCFField;
                            }
                            set {
                                this.busLossOthThanSpecLossCFField = value;
                            }
                        }
                        
                        public long LossFrmSpecifiedBusCF {
                            get {
                                return this.lossFrmSpecifiedBusCFField;
                            }
                            set {
                                this.lossFrmSpecifiedBusCFField = value;
                            }
                        }
                        
                        public long TotalSTCGPTILossCF {
                            get {
                                return this.totalSTCGPTILossCFField;
                            }
                            set {
                                this.totalSTCGPTILossCFField = value;
                            }
                        }
                        
                        public long TotalLTCGPTILossCF {
                            get {
                                return this.totalLTCGPTILossCFField;
                            }
                            set {
                                this.totalLTCGPTILossCFField = value;
                            }
                        }
                    }
                    
                    public class CarryFwdLossDetailSpcfBusJson {
                        
                        private string dateOfFilingField;
                        
                        private long lossFrmSpecifiedBusCFField;
                        
                        public string DateOfFiling {
                            get {
                                return this.dateOfFilingField;
                            }
                            set {
                                this.dateOfFilingField = value;
                            }
                        }
                        
                        public bool ShouldSerializeDateOfFiling() {
                            if (string.IsNullOrEmpty(DateOfFiling))
                                return false;
                            return true;
                        }
                        
                        public long LossFrmSpecifiedBusCF {
                            get {
                                return this.lossFrmSpecifiedBusCFField;
                            }
                            set {
                                this.lossFrmSpecifiedBusCFField = value;
                            }
                        }
                    }
                    
                    public class CarryFwdLossDetailJson {
                        
                        private string dateOfFilingField;
                        
                        private long totalHPPTILossCFField;
                        
                        private long brtFwdBusLossField;
                        
                        private long adjustAccTax115BADAmtField;
                        
                        private long busLossOthThanSpecLossCFField;
                        
                        private long lossFrmSpecBusCFField;
                        
                        private long lossFrmSpecifiedBusCFField;
                        
                        private long totalSTCGPTILossCFField;
                        
                        private long totalLTCGPTILossCFField;
                        
                        private long othSrcLossRaceHorseCFField;
                        
                        public string DateOfFiling {
                            get {
                                return this.dateOfFilingField;
                            }
                            set {
                                this.dateOfFilingField = value;
                            }
                        }
                        
                        public bool ShouldSerializeDateOfFiling() {
                            if (string.IsNullOrEmpty(DateOfFiling))
                                return false;
                            return true;
                        }
                        
                        public long TotalHPPTILossCF {
                            get {
                                return this.totalHPPTILossCFField;
                            }
                            set {
                                this.totalHPPTILossCFField = value;
                            }
                        }
                        
                        public long BrtFwdBusLoss {
                            get {
                                return this.brtFwdBusLossField;
                            }
                            set {
                                this.brtFwdBusLossField = value;
                            }
                        }
                        
                        public long AdjustAccTax115BADAmt {
                            get {
                                return this.adjustAccTax115BADAmtField;
                            }
                            set {
                                this.adjustAccTax115BADAmtField = value;
                            }
                        }
                        
                        public long BusLossOthThanSpecLossCF {
                            get {
                                return this.busLossOthThanSpecLossCFField;
                            }
                            set {
                                this.busLossOthThanSpecLossCFField = value;
                            }
                        }
                        
                        public long LossFrmSpecBusCF {
                            get {
                                return this.lossFrmSpecBusCFField;
                            }
                            set {
                                this.lossFrmSpecBusCFField = value;
                            }
                        }
                        
                        public long LossFrmSpecifiedBusCF {
                            get {
                                return this.lossFrmSpecifiedBusCFField;
                            }
                            set {
                                this.lossFrmSpecifiedBusCFField = value;
                            }
                        }
                        
                        public long TotalSTCGPTILossCF {
                            get {
                                return this.totalSTCGPTILossCFField;
                            }
                            set {
                                this.totalSTCGPTILossCFField = value;
                            }
                        }
                        
                        public long TotalLTCGPTILossCF {
                            get {
                                return this.totalLTCGPTILossCFField;
                            }
                            set {
                                this.totalLTCGPTILossCFField = value;
                            }
                        }
                        
                        public long OthSrcLossRaceHorseCF {
                            get {
                                return this.othSrcLossRaceHorseCFField;
                            }
                            set {
                                this.othSrcLossRaceHorseCFField = value;
                            }
                        }
                    }
                    
                    public class TotalOfBFLossesEarlierYrsJson {
                        
                        private LosssummarydetailJSon lossSummaryDetailField;
                        
                        public LosssummarydetailJSon LossSummaryDetail {
                            get {
                                return this.lossSummaryDetailField;
                            }
                            set {
                                this.lossSummaryDetailField = value;
                            }
                        }
                    }
                    
                    public class AdjTotBFLossInBFLAJson {
                        
                        private LosssummarydetailJSon lossSummaryDetailField;
                        
                        public LosssummarydetailJSon LossSummaryDetail {
                            get {
                                return this.lossSummaryDetailField;
                            }
                            set {
                                this.lossSummaryDetailField = value;
                            }
                        }
                    }
                    
                    public class TotalLossCFSummaryJson {
                        
                        private LosssummarydetailJSon lossSummaryDetailField;
                        
                        public LosssummarydetailJSon LossSummaryDetail {
                            get {
                                return this.lossSummaryDetailField;
                            }
                            set {
                                this.lossSummaryDetailField = value;
                            }
                        }
                    }
                    
                    public class LosssummarydetailJSon {
                        
                        private long totalHPPTILossCFField;
                        
                        private long busLossOthThanSpecLossCFField;
                        
                        private long lossFrmSpecBusCFField;
                        
                        private long lossFrmSpecifiedBusCFField;
                        
                        private long totalSTCGPTILossCFField;
                        
                        private long totalLTCGPTILossCFField;
                        
                        private long othSrcLossRaceHorseCFField;
                        
                        public long TotalHPPTILossCF {
                            get {
                                return this.totalHPPTILossCFField;
                            }
                            set {
                                this.totalHPPTILossCFField = value;
                            }
                        }
                        
                        public long BusLossOthThanSpecLossCF {
                            get {
                                return this.busLossOthThanSpecLossCFField;
                            }
                            set {
                                this.busLossOthThanSpecLossCFField = value;
                            }
                        }
                        
                        public long LossFrmSpecBusCF {
                            get {
                                return this.lossFrmSpecBusCFField;
                            }
                            set {
                                this.lossFrmSpecBusCFField = value;
                            }
                        }
                        
                        public long LossFrmSpecifiedBusCF {
                            get {
                                return this.lossFrmSpecifiedBusCFField;
                            }
                            set {
                                this.lossFrmSpecifiedBusCFField = value;
                            }
                        }
                        
                        public long TotalSTCGPTILossCF {
                            get {
                                return this.totalSTCGPTILossCFField;
                            }
                            set {
                                this.totalSTCGPTILossCFField = value;
                            }
                        }
                        
                        public long TotalLTCGPTILossCF {
                            get {
                                return this.totalLTCGPTILossCFField;
                            }
                            set {
                                this.totalLTCGPTILossCFField = value;
                            }
                        }
                        
                        public long OthSrcLossRaceHorseCF {
                            get {
                                return this.othSrcLossRaceHorseCFField;
                            }
                            set {
                                this.othSrcLossRaceHorseCFField = value;
                            }
                        }
                    }
                    
                    public class CurrentAYlossJson {
                        
                        private LosssummarydetailJSon lossSummaryDetailField;
                        
                        public LosssummarydetailJSon LossSummaryDetail {
                            get {
                                return this.lossSummaryDetailField;
                            }
                            set {
                                this.lossSummaryDetailField = value;
                            }
                        }
                    }
                }
                
                public class ITRScheduleUDJson {
                    
                    private string currAssYrField;
                    
                    private long curBalCFNYField;
                    
                    private long curAllowBalCFNYField;
                    
                    private System.Collections.Generic.List<ScheduleUDJson> scheduleUDField;
                    
                    private long totBFUDepritAmtField;
                    
                    private long totAdjustAccTax115BADAmtField;
                    
                    private long totCurYrdepritSetoffIncField;
                    
                    private long totDepritBalCFNYField;
                    
                    private long totBFUAllowAmtField;
                    
                    private long totCurYrAllowSetoffIncField;
                    
                    private long totalBalCFNYField;
                    
                    public string CurrAssYr {
                        get {
                            return this.currAssYrField;
                        }
                        set {
                            this.currAssYrField = value;
                        }
                    }
                    
                    public long CurBalCFNY {
                        get {
                            return this.curBalCFNYField;
                        }
                        set {
                            this.curBalCFNYField = value;
                        }
                    }
                    
                    public long CurAllowBalCFNY {
                        get {
                            return this.curAllowBalCFNYField;
                        }
                        set {
                            this.curAllowBalCFNYField = value;
                        }
                    }
                    
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                    public System.Collections.Generic.List<ScheduleUDJson> ScheduleUD {
                        get {
                            return this.scheduleUDField;
                        }
                        set {
                            this.scheduleUDField = value;
                        }
                    }
                    
                    public long TotBFUDepritAmt {
                        get {
                            return this.totBFUDepritAmtField;
                        }
                        set {
                            this.totBFUDepritAmtField = value;
                        }
                    }
                    
                    public long TotAdjustAccTax115BADAmt {
                        get {
                            return this.totAdjustAccTax115BADAmtField;
                        }
                        set {
                            this.totAdjustAccTax115BADAmtField = value;
                        }
                    }
                    
                    public long TotCurYrdepritSetoffInc {
                        get {
                            return this.totCurYrdepritSetoffIncField;
                        }
                        set {
                            this.totCurYrdepritSetoffIncField = value;
                        }
                    }
                    
                    public long TotDepritBalCFNY {
                        get {
                            return this.totDepritBalCFNYField;
                        }
                        set {
                            this.totDepritBalCFNYField = value;
                        }
                    }
                    
                    public long TotBFUAllowAmt {
                        get {
                            return this.totBFUAllowAmtField;
                        }
                        set {
                            this.totBFUAllowAmtField = value;
                        }
                    }
                    
                    public long TotCurYrAllowSetoffInc {
                        get {
                            return this.totCurYrAllowSetoffIncField;
                        }
                        set {
                            this.totCurYrAllowSetoffIncField = value;
                        }
                    }
                    
                    public long TotalBalCFNY {
                        get {
                            return this.totalBalCFNYField;
                        }
                        set {
                            this.totalBalCFNYField = value;
                        }
                    }
                    
                    public class ScheduleUDJson {
                        
                        private string assYrField;
                        
                        private long amtBFUDField;
                        
                        private long adjustAccTax115BADAmtField;
                        
                        private long amtDeprSOCYField;
                        
                        private long balCFNYField;
                        
                        private long amtBFUAllowField;
                        
                        private long amtAllowSOCYField;
                        
                        private long allowBalCFNYField;
                        
                        public string AssYr {
                            get {
                                return this.assYrField;
                            }
                            set {
                                this.assYrField = value;
                            }
                        }
                        
                        public long AmtBFUD {
                            get {
                                return this.amtBFUDField;
                            }
                            set {
                                this.amtBFUDField = value;
                            }
                        }
                        
                        public long AdjustAccTax115BADAmt {
                            get {
                                return this.adjustAccTax115BADAmtField;
                            }
                            set {
                                this.adjustAccTax115BADAmtField = value;
                            }
                        }
                        
                        public long AmtDeprSOCY {
                            get {
                                return this.amtDeprSOCYField;
                            }
                            set {
                                this.amtDeprSOCYField = value;
                            }
                        }
                        
                        public long BalCFNY {
                            get {
                                return this.balCFNYField;
                            }
                            set {
                                this.balCFNYField = value;
                            }
                        }
                        
                        public long AmtBFUAllow {
                            get {
                                return this.amtBFUAllowField;
                            }
                            set {
                                this.amtBFUAllowField = value;
                            }
                        }
                        
                        public long AmtAllowSOCY {
                            get {
                                return this.amtAllowSOCYField;
                            }
                            set {
                                this.amtAllowSOCYField = value;
                            }
                        }
                        
                        public long AllowBalCFNY {
                            get {
                                return this.allowBalCFNYField;
                            }
                            set {
                                this.allowBalCFNYField = value;
                            }
                        }
                    }
                }
                
                public class ScheduleICDSJson {
                    
                    private long accPolicyAmtField;
                    
                    private long inventoriesValueField;
                    
                    private long constContractsAmtField;
                    
                    private long revenueRcgAmtField;
                    
                    private long tangibleFixedAssetField;
                    
                    private long foreignExgRatesField;
                    
                    private long govtGrantsField;
                    
                    private long securitiesField;
                    
                    private long borrowingCostsField;
                    
                    private long provAssetsField;
                    
                    private long totalNetAmtField;
                    
                    private long totalNetAmtNegativeField;
                    
                    public long AccPolicyAmt {
                        get {
                            return this.accPolicyAmtField;
                        }
                        set {
                            this.accPolicyAmtField = value;
                        }
                    }
                    
                    public long InventoriesValue {
                        get {
                            return this.inventoriesValueField;
                        }
                        set {
                            this.inventoriesValueField = value;
                        }
                    }
                    
                    public long ConstContractsAmt {
                        get {
                            return this.constContractsAmtField;
                        }
                        set {
                            this.constContractsAmtField = value;
                        }
                    }
                    
                    public long RevenueRcgAmt {
                        get {
                            return this.revenueRcgAmtField;
                        }
                        set {
                            this.revenueRcgAmtField = value;
                        }
                    }
                    
                    public long TangibleFixedAsset {
                        get {
                            return this.tangibleFixedAssetField;
                        }
                        set {
                            this.tangibleFixedAssetField = value;
                        }
                    }
                    
                    public long ForeignExgRates {
                        get {
                            return this.foreignExgRatesField;
                        }
                        set {
                            this.foreignExgRatesField = value;
                        }
                    }
                    
                    public long GovtGrants {
                        get {
                            return this.govtGrantsField;
                        }
                        set {
                            this.govtGrantsField = value;
                        }
                    }
                    
                    public long Securities {
                        get {
                            return this.securitiesField;
                        }
                        set {
                            this.securitiesField = value;
                        }
                    }
                    
                    public long BorrowingCosts {
                        get {
                            return this.borrowingCostsField;
                        }
                        set {
                            this.borrowingCostsField = value;
                        }
                    }
                    
                    public long ProvAssets {
                        get {
                            return this.provAssetsField;
                        }
                        set {
                            this.provAssetsField = value;
                        }
                    }
                    
                    public long TotalNetAmt {
                        get {
                            return this.totalNetAmtField;
                        }
                        set {
                            this.totalNetAmtField = value;
                        }
                    }
                    
                    public long TotalNetAmtNegative {
                        get {
                            return this.totalNetAmtNegativeField;
                        }
                        set {
                            this.totalNetAmtNegativeField = value;
                        }
                    }
                }
                
                public class Schedule10AAJson {
                    
                    private DeductSEZJson deductSEZField;
                    
                    public DeductSEZJson DeductSEZ {
                        get {
                            return this.deductSEZField;
                        }
                        set {
                            this.deductSEZField = value;
                        }
                    }
                    
                    public class DeductSEZJson {
                        
                        private DedUs10DetailJson dedUs10DetailField;
                        
                        public DedUs10DetailJson DedUs10Detail {
                            get {
                                return this.dedUs10DetailField;
                            }
                            set {
                                this.dedUs10DetailField = value;
                            }
                        }
                        
                        public class DedUs10DetailJson {
                            
                            private UndertakingJson undertakingField;
                            
                            private long totalDedUs10SubField;
                            
                            public UndertakingJson Undertaking {
                                get {
                                    return this.undertakingField;
                                }
                                set {
                                    this.undertakingField = value;
                                }
                            }
                            
                            public long TotalDedUs10Sub {
                                get {
                                    return this.totalDedUs10SubField;
                                }
                                set {
                                    this.totalDedUs10SubField = value;
                                }
                            }
                            
                            public class UndertakingJson {
                                
                                private System.Collections.Generic.List<DedFromUndertakingWithAyJson> dedFromUndertakingWithAyField;
                                
                                public System.Collections.Generic.List<DedFromUndertakingWithAyJson> DedFromUndertakingWithAy {
                                    get {
                                        return this.dedFromUndertakingWithAyField;
                                    }
                                    set {
                                        this.dedFromUndertakingWithAyField = value;
                                    }
                                }
                                
                                public class DedFromUndertakingWithAyJson {
                                    
                                    private string assmtYrUnitField;
                                    
                                    private string undertakingDescField;
                                    
                                    private long dedUs10SubField;
                                    
                                    public string AssmtYrUnit {
                                        get {
                                            return this.assmtYrUnitField;
                                        }
                                        set {
                                            this.assmtYrUnitField = value;
                                        }
                                    }
                                    
                                    public string UndertakingDesc {
                                        get {
                                            return this.undertakingDescField;
                                        }
                                        set {
                                            this.undertakingDescField = value;
                                        }
                                    }
                                    
                                    public long DedUs10Sub {
                                        get {
                                            return this.dedUs10SubField;
                                        }
                                        set {
                                            this.dedUs10SubField = value;
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
                
                public class Schedule80GJson {
                    
                    private Don100PercentJson don100PercentField;
                    
                    private Don50PercentNoApprReqdJson don50PercentNoApprReqdField;
                    
                    private Don100PercentApprReqdJson don100PercentApprReqdField;
                    
                    private Don50PercentApprReqdJson don50PercentApprReqdField;
                    
                    private long totalDonationsUs80GCashField;
                    
                    private long totalDonationsUs80GOtherModeField;
                    
                    private long totalDonationsUs80GField;
                    
                    private long totalEligibleDonationsUs80GField;
                    
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Don100PercentJson Don100Percent {
                        get {
                            return this.don100PercentField;
                        }
                        set {
                            this.don100PercentField = value;
                        }
                    }
                    
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Don50PercentNoApprReqdJson Don50PercentNoApprReqd {
                        get {
                            return this.don50PercentNoApprReqdField;
                        }
                        set {
                            this.don50PercentNoApprReqdField = value;
                        }
                    }
                    
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Don100PercentApprReqdJson Don100PercentApprReqd {
                        get {
                            return this.don100PercentApprReqdField;
                        }
                        set {
                            this.don100PercentApprReqdField = value;
                        }
                    }
                    
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                    public Don50PercentApprReqdJson Don50PercentApprReqd {
                        get {
                            return this.don50PercentApprReqdField;
                        }
                        set {
                            this.don50PercentApprReqdField = value;
                        }
                    }
                    
                    public long TotalDonationsUs80GCash {
                        get {
                            return this.totalDonationsUs80GCashField;
                        }
                        set {
                            this.totalDonationsUs80GCashField = value;
                        }
                    }
                    
                    public long TotalDonationsUs80GOtherMode {
                        get {
                            return this.totalDonationsUs80GOtherModeField;
                        }
                        set {
                            this.totalDonationsUs80GOtherModeField = value;
                        }
                    }
                    
                    public long TotalDonationsUs80G {
                        get {
                            return this.totalDonationsUs80GField;
                        }
                        set {
                            this.totalDonationsUs80GField = value;
                        }
                    }
                    
                    public long TotalEligibleDonationsUs80G {
                        get {
                            return this.totalEligibleDonationsUs80GField;
                        }
                        set {
                            this.totalEligibleDonationsUs80GField = value;
                        }
                    }
                    
                    public class Don100PercentJson {
                        
                        private System.Collections.Generic.List<DoneeDetailJson> doneeDetailField;
                        
                        private long totDon100PercentCashField;
                        
                        private long totDon100PercentOtherModeField;
                        
                        private long totDon100PercentField;
                        
                        private long totElgDon100PercentField;
                        
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<DoneeDetailJson> DoneeDetail {
                            get {
                                return this.doneeDetailField;
                            }
                            set {
                                this.doneeDetailField = value;
                            }
                        }
                        
                        public long TotDon100PercentCash {
                            get {
                                return this.totDon100PercentCashField;
                            }
                            set {
                                this.totDon100PercentCashField = value;
                            }
                        }
                        
                        public long TotDon100PercentOtherMode {
                            get {
                                return this.totDon100PercentOtherModeField;
                            }
                            set {
                                this.totDon100PercentOtherModeField = value;
                            }
                        }
                        
                        public long TotDon100Percent {
                            get {
                                return this.totDon100PercentField;
                            }
                            set {
                                this.totDon100PercentField = value;
                            }
                        }
                        
                        public long TotElgDon100Percent {
                            get {
                                return this.totElgDon100PercentField;
                            }
                            set {
                                this.totElgDon100PercentField = value;
                            }
                        }
                    }
                    
                    public class Don50PercentNoApprReqdJson {
                        
                        private System.Collections.Generic.List<DoneeDetailJson> doneeDetailField;
                        
                        private long totDon50PercentNoApprReqdCashField;
                        
                        private long totDon50PercentNoApprReqdOtherModeField;
                        
                        private long totDon50PercentNoApprReqdField;
                        
                        private long totElgDon50PercentNoApprReqdField;
                        
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<DoneeDetailJson> DoneeDetail {
                            get {
                                return this.doneeDetailField;
                            }
                            set {
                                this.doneeDetailField = value;
                            }
                        }
                        
                        public long TotDon50PercentNoApprReqdCash {
                            get {
                                return this.totDon50PercentNoApprReqdCashField;
                            }
                            set {
                                this.totDon50PercentNoApprReqdCashField = value;
                            }
                        }
                        
                        public long TotDon50PercentNoApprReqdOtherMode {
                            get {
                                return this.totDon50PercentNoApprReqdOtherModeField;
                            }
                            set {
                                this.totDon50PercentNoApprReqdOtherModeField = value;
                            }
                        }
                        
                        public long TotDon50PercentNoApprReqd {
                            get {
                                return this.totDon50PercentNoApprReqdField;
                            }
                            set {
                                this.totDon50PercentNoApprReqdField = value;
                            }
                        }
                        
                        public long TotElgDon50PercentNoApprReqd {
                            get {
                                return this.totElgDon50PercentNoApprReqdField;
                            }
                            set {
                                this.totElgDon50PercentNoApprReqdField = value;
                            }
                        }
                    }
                    
                    public class Don100PercentApprReqdJson {
                        
                        private System.Collections.Generic.List<DoneeDetailJson> doneeDetailField;
                        
                        private long totDon100PercentApprReqdCashField;
                        
                        private long totDon100PercentApprReqdOtherModeField;
                        
                        private long totDon100PercentField;
                        
                        private long totElgDon100PercentField;
                        
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<DoneeDetailJson> DoneeDetail {
                            get {
                                return this.doneeDetailField;
                            }
                            set {
                                this.doneeDetailField = value;
                            }
                        }
                        
                        public long TotDon100PercentApprReqdCash {
                            get {
                                return this.totDon100PercentApprReqdCashField;
                            }
                            set {
                                this.totDon100PercentApprReqdCashField = value;
                            }
                        }
                        
                        public long TotDon100PercentApprReqdOtherMode {
                            get {
                                return this.totDon100PercentApprReqdOtherModeField;
                            }
                            set {
                                this.totDon100PercentApprReqdOtherModeField = value;
                            }
                        }
                        
                        public long TotDon100Percent {
                            get {
                                return this.totDon100PercentField;
                            }
                            set {
                                this.totDon100PercentField = value;
                            }
                        }
                        
                        public long TotElgDon100Percent {
                            get {
                                return this.totElgDon100PercentField;
                            }
                            set {
                                this.totElgDon100PercentField = value;
                            }
                        }
                    }
                    
                    public class Don50PercentApprReqdJson {
                        
                        private System.Collections.Generic.List<DoneeDetailJson> doneeDetailField;
                        
                        private long totDon50PercentApprReqdCashField;
                        
                        private long totDon50PercentApprReqdOtherModeField;
                        
                        private long totDon50PercentApprReqdField;
                        
                        private long totElgDon50PercentApprReqdField;
                        
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<DoneeDetailJson> DoneeDetail {
                            get {
                                return this.doneeDetailField;
                            }
                            set {
                                this.doneeDetailField = value;
                            }
                        }
                        
                        public long TotDon50PercentApprReqdCash {
                            get {
                                return this.totDon50PercentApprReqdCashField;
                            }
                            set {
                                this.totDon50PercentApprReqdCashField = value;
                            }
                        }
                        
                        public long TotDon50PercentApprReqdOtherMode {
                            get {
                                return this.totDon50PercentApprReqdOtherModeField;
                            }
                            set {
                                this.totDon50PercentApprReqdOtherModeField = value;
                            }
                        }
                        
                        public long TotDon50PercentApprReqd {
                            get {
                                return this.totDon50PercentApprReqdField;
                            }
                            set {
                                this.totDon50PercentApprReqdField = value;
                            }
                        }
                        
                        public long TotElgDon50PercentApprReqd {
                            get {
                                return this.totElgDon50PercentApprReqdField;
                            }
                            set {
                                this.totElgDon50PercentApprReqdField = value;
                            }
                        }
                    }
                    
                    public class DoneeDetailJson {
                        
                        private string doneeNameField;
                        
                        private string doneePANField;
                        
                        private AddressDetail80GJson addressDetailField;
                        
                        private long donationAmtCashField;
                        
                        private long donationAmtOtherModeField;
                        
                        private long donationAmtField;
                        
                        private long donationElgAmtField;
                        
                        public string DoneeName {
                            get {
                                return this.doneeNameField;
                            }
                            set {
                                this.doneeNameField = value;
                            }
                        }
                        
                        public string DoneePAN {
                            get {
                                return this.doneePANField;
                            }
                            set {
                                this.doneePANField = value;
                            }
                        }
                        
                        public AddressDetail80GJson AddressDetail {
                            get {
                                return this.addressDetailField;
                            }
                            set {
                                this.addressDetailField = value;
                            }
                        }
                        
                        public long DonationAmtCash {
                            get {
                                return this.donationAmtCashField;
                            }
                            set {
                                this.donationAmtCashField = value;
                            }
                        }
                        
                        public long DonationAmtOtherMode {
                            get {
                                return this.donationAmtOtherModeField;
                            }
                            set {
                                this.donationAmtOtherModeField = value;
                            }
                        }
                        
                        public long DonationAmt {
                            get {
                                return this.donationAmtField;
                            }
                            set {
                                this.donationAmtField = value;
                            }
                        }
                        
                        public long DonationElgAmt {
                            get {
                                return this.donationElgAmtField;
                            }
                            set {
                                this.donationElgAmtField = value;
                            }
                        }
                    }
                }
                
                public class Schedule80GGAJson {
                    
                    private System.Collections.Generic.List<DonationDtlsSciRsrchRuralDevJson> donationDtlsSciRsrchRuralDevField;
                    
                    private long totalDonationAmtCash80GGAField;
                    
                    private long totalDonationAmtOtherMode80GGAField;
                    
                    private long totalDonationsUs80GGAField;
                    
                    private long totalEligibleDonationAmt80GGAField;
                    
                    public System.Collections.Generic.List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev {
                        get {
                            return this.donationDtlsSciRsrchRuralDevField;
                        }
                        set {
                            this.donationDtlsSciRsrchRuralDevField = value;
                        }
                    }
                    
                    public long TotalDonationAmtCash80GGA {
                        get {
                            return this.totalDonationAmtCash80GGAField;
                        }
                        set {
                            this.totalDonationAmtCash80GGAField = value;
                        }
                    }
                    
                    public long TotalDonationAmtOtherMode80GGA {
                        get {
                            return this.totalDonationAmtOtherMode80GGAField;
                        }
                        set {
                            this.totalDonationAmtOtherMode80GGAField = value;
                        }
                    }
                    
                    public long TotalDonationsUs80GGA {
                        get {
                            return this.totalDonationsUs80GGAField;
                        }
                        set {
                            this.totalDonationsUs80GGAField = value;
                        }
                    }
                    
                    public long TotalEligibleDonationAmt80GGA {
                        get {
                            return this.totalEligibleDonationAmt80GGAField;
                        }
                        set {
                            this.totalEligibleDonationAmt80GGAField = value;
                        }
                    }
                    
                    public class DonationDtlsSciRsrchRuralDevJson {
                        
                        private string relevantClauseUndrDedClaimedField;
                        
                        private string nameOfDoneeField;
                        
                        private AddressDetail80GJson addressDetailField;
                        
                        private string doneePANField;
                        
                        private long donationAmtCashField;
                        
                        private string donationAmtCashDateField;
                        
                        private long donationAmtOtherModeField;
                        
                        private long donationAmtField;
                        
                        private long eligibleDonationAmtField;
                        
                        public string RelevantClauseUndrDedClaimed {
                            get {
                                return this.relevantClauseUndrDedClaimedField;
                            }
                            set {
                                this.relevantClauseUndrDedClaimedField = value;
                            }
                        }
                        
                        public string NameOfDonee {
                            get {
                                return this.nameOfDoneeField;
                            }
                            set {
                                this.nameOfDoneeField = value;
                            }
                        }
                        
                        public AddressDetail80GJson AddressDetail {
                            get {
                                return this.addressDetailField;
                            }
                            set {
                                this.addressDetailField = value;
                            }
                        }
                        
                        public string DoneePAN {
                            get {
                                return this.doneePANField;
                            }
                            set {
                                this.doneePANField = value;
                            }
                        }
                        
                        public long DonationAmtCash {
                            get {
                                return this.donationAmtCashField;
                            }
                            set {
                                this.donationAmtCashField = value;
                            }
                        }
                        
                        public string DonationAmtCashDate {
                            get {
                                return this.donationAmtCashDateField;
                            }
                            set {
                                this.donationAmtCashDateField = value;
                            }
                        }
                        
                        public bool ShouldSerializeDonationAmtCashDate() {
                            if (string.IsNullOrEmpty(DonationAmtCashDate))
                                return false;
                            return true;
                        }
                        
                        public long DonationAmtOtherMode {
                            get {
                                return this.donationAmtOtherModeField;
                            }
                            set {
                                this.donationAmtOtherModeField = value;
                            }
                        }
                        
                        public long DonationAmt {
                            get {
                                return this.donationAmtField;
                            }
                            set {
                                this.donationAmtField = value;
                            }
                        }
                        
                        public long EligibleDonationAmt {
                            get {
                                return this.eligibleDonationAmtField;
                            }
                            set {
                                this.eligibleDonationAmtField = value;
                            }
                        }
                    }
                }
                
                public class Schedule80RAJson {
                    
                    private System.Collections.Generic.List<DonationDtlsRsrchAssctnJson> donationDtlsRsrchAssctnField;
                    
                    private long totalDonationAmtCash80RAField;
                    
                    private long totalDonationAmtOtherMode80RAField;
                    
                    private long totalDonationsUs80RAField;
                    
                    private long totalEligibleDonationAmt80RAField;
                    
                    public System.Collections.Generic.List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn {
                        get {
                            return this.donationDtlsRsrchAssctnField;
                        }
                        set {
                            this.donationDtlsRsrchAssctnField = value;
                        }
                    }
                    
                    public long TotalDonationAmtCash80RA {
                        get {
                            return this.totalDonationAmtCash80RAField;
                        }
                        set {
                            this.totalDonationAmtCash80RAField = value;
                        }
                    }
                    
                    public long TotalDonationAmtOtherMode80RA {
                        get {
                            return this.totalDonationAmtOtherMode80RAField;
                        }
                        set {
                            this.totalDonationAmtOtherMode80RAField = value;
                        }
                    }
                    
                    public long TotalDonationsUs80RA {
                        get {
                            return this.totalDonationsUs80RAField;
                        }
                        set {
                            this.totalDonationsUs80RAField = value;
                        }
                    }
                    
                    public long TotalEligibleDonationAmt80RA {
                        get {
                            return this.totalEligibleDonationAmt80RAField;
                        }
                        set {
                            this.totalEligibleDonationAmt80RAField = value;
                        }
                    }
                    
                    public class DonationDtlsRsrchAssctnJson {
                        
                        private string nameOfDoneeField;
                        
                        private AddressDetail80GJson addressDetailField;
                        
                        private string doneePANField;
                        
                        private string donationAmtCashField;
                        
                        private string donationAmtOtherModeField;
                        
                        private string donationAmtField;
                        
                        private string eligibleDonationAmtField;
                        
                        public string NameOfDonee {
                            get {
                                return this.nameOfDoneeField;
                            }
                            set {
                                this.nameOfDoneeField = value;
                            }
                        }
                        
                        public AddressDetail80GJson AddressDetail {
                            get {
                                return this.addressDetailField;
                            }
                            set {
                                this.addressDetailField = value;
                            }
                        }
                        
                        public string DoneePAN {
                            get {
                                return this.doneePANField;
                            }
                            set {
                                this.doneePANField = value;
                            }
                        }
                        
                        public string DonationAmtCash {
                            get {
                                return this.donationAmtCashField;
                            }
                            set {
                                this.donationAmtCashField = value;
                            }
                        }
                        
                        public string DonationAmtOtherMode {
                            get {
                                return this.donationAmtOtherModeField;
                            }
                            set {
                                this.donationAmtOtherModeField = value;
                            }
                        }
                        
                        public string DonationAmt {
                            get {
                                return this.donationAmtField;
                            }
                            set {
                                this.donationAmtField = value;
                            }
                        }
                        
                        public string EligibleDonationAmt {
                            get {
                                return this.eligibleDonationAmtField;
                            }
                            set {
                                this.eligibleDonationAmtField = value;
                            }
                        }
                    }
                }
                
                public class Schedule80_IAJson {
                    
                    private string sch80SectionCodeField;
                    
                    private DeductUs80_IA_4_iJson deductUs80_IA_4_iField;
                    
                    private DeductUs80_IA_4_iiJson deductUs80_IA_4_iiField;
                    
                    private DeductUs80_IA_4_iiiJson deductUs80_IA_4_iiiField;
                    
                    private DeductUs80_IA_4_ivJson deductUs80_IA_4_ivField;
                    
                    private DeductUs80_IA_4_vJson deductUs80_IA_4_vField;
                    
                    private long totSchedule80_IAField;
                    
                    public string Sch80SectionCode {
                        get {
                            return this.sch80SectionCodeField;
                        }
                        set {
                            this.sch80SectionCodeField = value;
                        }
                    }
                    
                    public DeductUs80_IA_4_iJson DeductUs80_IA_4_i {
                        get {
                            return this.deductUs80_IA_4_iField;
                        }
                        set {
                            this.deductUs80_IA_4_iField = value;
                        }
                    }
                    
                    public DeductUs80_IA_4_iiJson DeductUs80_IA_4_ii {
                        get {
                            return this.deductUs80_IA_4_iiField;
                        }
                        set {
                            this.deductUs80_IA_4_iiField = value;
                        }
                    }
                    
                    public DeductUs80_IA_4_iiiJson DeductUs80_IA_4_iii {
                        get {
                            return this.deductUs80_IA_4_iiiField;
                        }
                        set {
                            this.deductUs80_IA_4_iiiField = value;
                        }
                    }
                    
                    public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv {
                        get {
                            return this.deductUs80_IA_4_ivField;
                        }
                        set {
                            this.deductUs80_IA_4_ivField = value;
                        }
                    }
                    
                    public DeductUs80_IA_4_vJson DeductUs80_IA_4_v {
                        get {
                            return this.deductUs80_IA_4_vField;
                        }
                        set {
                            this.deductUs80_IA_4_vField = value;
                        }
                    }
                    
                    public long TotSchedule80_IA {
                        get {
                            return this.totSchedule80_IAField;
                        }
                        set {
                            this.totSchedule80_IAField = value;
                        }
                    }
                    
                    public class DeductUs80_IA_4_iJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                    
                    public class DeductUs80_IA_4_iiJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                    
                    public class DeductUs80_IA_4_iiiJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                    
                    public class DeductUs80_IA_4_ivJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                    
                    public class DeductUs80_IA_4_vJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                }
                
                public class Schedule80_IBJson {
                    
                    private string sch80SectionCodeField;
                    
                    private DeductJKLocUs80_IB_4_UndJson deductJKLocUs80_IB_4_UndField;
                    
                    private DeductMultiplexUs80_IB_7A_UndJson deductMultiplexUs80_IB_7A_UndField;
                    
                    private DeductConvCentUs80_IB_7B_UndJson deductConvCentUs80_IB_7B_UndField;
                    
                    private DeductMinOilUs80_IB_9_UndJson deductMinOilUs80_IB_9_UndField;
                    
                    private DeductHousUs80_IB_10_UndJson deductHousUs80_IB_10_UndField;
                    
                    private DeductFruitVegUs80_IB_11A_UndJson deductFruitVegUs80_IB_11A_UndField;
                    
                    private DeductFoodGrainUs80_IB_11A_UndJson deductFoodGrainUs80_IB_11A_UndField;
                    
                    private DeductRurHospUs80_IB_11B_UndJson deductRurHospUs80_IB_11B_UndField;
                    
                    private DeductHospAnyAreaUs80IB_11C_UndJson deductHospAnyAreaUs80IB_11C_UndField;
                    
                    private long totSchedule80_IBField;
                    
                    public string Sch80SectionCode {
                        get {
                            return this.sch80SectionCodeField;
                        }
                        set {
                            this.sch80SectionCodeField = value;
                        }
                    }
                    
                    public DeductJKLocUs80_IB_4_UndJson DeductJKLocUs80_IB_4_Und {
                        get {
                            return this.deductJKLocUs80_IB_4_UndField;
                        }
                        set {
                            this.deductJKLocUs80_IB_4_UndField = value;
                        }
                    }
                    
                    public DeductMultiplexUs80_IB_7A_UndJson DeductMultiplexUs80_IB_7A_Und {
                        get {
                            return this.deductMultiplexUs80_IB_7A_UndField;
                        }
                        set {
                            this.deductMultiplexUs80_IB_7A_UndField = value;
                        }
                    }
                    
                    public DeductConvCentUs80_IB_7B_UndJson DeductConvCentUs80_IB_7B_Und {
                        get {
                            return this.deductConvCentUs80_IB_7B_UndField;
                        }
                        set {
                            this.deductConvCentUs80_IB_7B_UndField = value;
                        }
                    }
                    
                    public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und {
                        get {
                            return this.deductMinOilUs80_IB_9_UndField;
                        }
                        set {
                            this.deductMinOilUs80_IB_9_UndField = value;
                        }
                    }
                    
                    public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und {
                        get {
                            return this.deductHousUs80_IB_10_UndField;
                        }
                        set {
                            this.deductHousUs80_IB_10_UndField = value;
                        }
                    }
                    
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und {
                        get {
                            return this.deductFruitVegUs80_IB_11A_UndField;
                        }
                        set {
                            this.deductFruitVegUs80_IB_11A_UndField = value;
                        }
                    }
                    
                    public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und {
                        get {
                            return this.deductFoodGrainUs80_IB_11A_UndField;
                        }
                        set {
                            this.deductFoodGrainUs80_IB_11A_UndField = value;
                        }
                    }
                    
                    public DeductRurHospUs80_IB_11B_UndJson DeductRurHospUs80_IB_11B_Und {
                        get {
                            return this.deductRurHospUs80_IB_11B_UndField;
                        }
                        set {
                            this.deductRurHospUs80_IB_11B_UndField = value;
                        }
                    }
                    
                    public DeductHospAnyAreaUs80IB_11C_UndJson DeductHospAnyAreaUs80IB_11C_Und {
                        get {
                            return this.deductHospAnyAreaUs80IB_11C_UndField;
                        }
                        set {
                            this.deductHospAnyAreaUs80IB_11C_UndField = value;
                        }
                    }
                    
                    public long TotSchedule80_IB {
                        get {
                            return this.totSchedule80_IBField;
                        }
                        set {
                            this.totSchedule80_IBField = value;
                        }
                    }
                    
                    public class DeductJKLocUs80_IB_4_UndJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                    
                    public class DeductMultiplexUs80_IB_7A_UndJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                    
                    public class DeductConvCentUs80_IB_7B_UndJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                    
                    public class DeductMinOilUs80_IB_9_UndJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                    
                    public class DeductHousUs80_IB_10_UndJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                    
                    public class DeductFruitVegUs80_IB_11A_UndJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                    
                    public class DeductFoodGrainUs80_IB_11A_UndJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                    
                    public class DeductRurHospUs80_IB_11B_UndJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                    
                    public class DeductHospAnyAreaUs80IB_11C_UndJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                }
                
                public partial class Schedule80_ICJson {
                    
                    private string sch80SectionCodeField;
                    
                    private DeductInSikkim_UndJson deductInSikkim_UndField;
                    
                    private DeductInHimachalP_UndJson deductInHimachalP_UndField;
                    
                    private DeductInUttaranchal_UndJson deductInUttaranchal_UndField;
                    
                    private DeductInNorthEastJson deductInNorthEastField;
                    
                    private long totSchedule80_ICField;
                    
                    public string Sch80SectionCode {
                        get {
                            return this.sch80SectionCodeField;
                        }
                        set {
                            this.sch80SectionCodeField = value;
                        }
                    }
                    
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DeductInSikkim_UndJson DeductInSikkim_Und {
                        get {
                            return this.deductInSikkim_UndField;
                        }
                        set {
                            this.deductInSikkim_UndField = value;
                        }
                    }
                    
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DeductInHimachalP_UndJson DeductInHimachalP_Und {
                        get {
                            return this.deductInHimachalP_UndField;
                        }
                        set {
                            this.deductInHimachalP_UndField = value;
                        }
                    }
                    
                    [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                    public DeductInUttaranchal_UndJson DeductInUttaranchal_Und {
                        get {
                            return this.deductInUttaranchal_UndField;
                        }
                        set {
                            this.deductInUttaranchal_UndField = value;
                        }
                    }
                    
                    public DeductInNorthEastJson DeductInNorthEast {
                        get {
                            return this.deductInNorthEastField;
                        }
                        set {
                            this.deductInNorthEastField = value;
                        }
                    }
                    
                    public long TotSchedule80_IC {
                        get {
                            return this.totSchedule80_ICField;
                        }
                        set {
                            this.totSchedule80_ICField = value;
                        }
                    }
                    
                    public class DeductInSikkim_UndJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                    
                    public class DeductInHimachalP_UndJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                    
                    public class DeductInUttaranchal_UndJson {
                        
                        private string sch80LocOrDescCodeField;
                        
                        private System.Collections.Generic.List<Sch80DeductAmtDtlsJson> sch80DeductAmtDtlsField;
                        
                        public string Sch80LocOrDescCode {
                            get {
                                return this.sch80LocOrDescCodeField;
                            }
                            set {
                                this.sch80LocOrDescCodeField = value;
                            }
                        }
                        
                        [Newtonsoft.Json.JsonPropertyAttribute(NullValueHandling=Newtonsoft.Json.NullValueHandling.Ignore)]
                        public System.Collections.Generic.List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls {
                            get {
                                return this.sch80DeductAmtDtlsField;
                            }
                            set {
                                this.sch80DeductAmtDtlsField = value;
                            }
                        }
                    }
                    
                    public partial class DeductInNorthEastJson {
                        
                        private Assam_UndJson assam_UndField;
                        
                        private ArunachalPradesh_UndJson arunachalPradesh_UndField;
                        
                        private Manipur_UndJson manipur_UndField;
                        
                        public Assam_UndJson Assam_Und {
                            get {
                                return this.assam_UndField;
                            }
                            set {
                                this.assam_UndField = value;
                            }
                        }
                        
                        public ArunachalPradesh_UndJson ArunachalPradesh_Und {
                            get {
                                return this.arunachalPradesh_UndField;
                            }
                            set {
                                this.arunachalPradesh_UndField = value;
                            }
                        }
                        
                        public Manipur_UndJson Manipur_Und {
                            get {
                                return this.manipur_UndField;
                            }
                            set {
                                this.manipur_UndField = value;
                            }
                        }
                    }
                }
            }
        }
    }
}

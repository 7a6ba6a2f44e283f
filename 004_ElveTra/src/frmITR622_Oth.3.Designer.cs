namespace ElveTra {
    using System;
    
    
    public partial class frmITR622_Oth : System.Windows.Forms.Form {
        
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsJewelleryArchCollectionsUC {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsJewelleryArchCollectionsUC;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprDtlsJewelleryArchCollectionsUC_Advance);
                System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprDtlsJewelleryArchCollectionsUC_MouseDown);
                System.EventHandler EventHandler1 = new System.EventHandler(this.sprDtlsJewelleryArchCollectionsUC_Leave);
                System.EventHandler EventHandler2 = new System.EventHandler(this.sprDtlsJewelleryArchCollectionsUC_Enter);
                if ((this._sprDtlsJewelleryArchCollectionsUC != null)) {
                    this._sprDtlsJewelleryArchCollectionsUC.Advance -= AdvanceEventHandler1;
                    this._sprDtlsJewelleryArchCollectionsUC.MouseDown -= MouseEventHandler1;
                    this._sprDtlsJewelleryArchCollectionsUC.Leave -= EventHandler1;
                    this._sprDtlsJewelleryArchCollectionsUC.Enter -= EventHandler2;
                }
                this._sprDtlsJewelleryArchCollectionsUC = value;
                if ((this._sprDtlsJewelleryArchCollectionsUC != null)) {
                    this._sprDtlsJewelleryArchCollectionsUC.Advance += AdvanceEventHandler1;
                    this._sprDtlsJewelleryArchCollectionsUC.MouseDown += MouseEventHandler1;
                    this._sprDtlsJewelleryArchCollectionsUC.Leave += EventHandler1;
                    this._sprDtlsJewelleryArchCollectionsUC.Enter += EventHandler2;
                }
            }
        }
        
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsJewelleryArchCollectionsUC_Sheet1 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsJewelleryArchCollectionsUC_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprDtlsJewelleryArchCollectionsUC_Sheet1 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label19 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._Label19;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label19 = value;
            }
        }
        
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsLiabilitiesUC {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsLiabilitiesUC;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprDtlsLiabilitiesUC_Advance);
                System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprDtlsLiabilitiesUC_MouseDown);
                System.EventHandler EventHandler1 = new System.EventHandler(this.sprDtlsLiabilitiesUC_Leave);
                System.EventHandler EventHandler2 = new System.EventHandler(this.sprDtlsLiabilitiesUC_Enter);
                if ((this._sprDtlsLiabilitiesUC != null)) {
                    this._sprDtlsLiabilitiesUC.Advance -= AdvanceEventHandler1;
                    this._sprDtlsLiabilitiesUC.MouseDown -= MouseEventHandler1;
                    this._sprDtlsLiabilitiesUC.Leave -= EventHandler1;
                    this._sprDtlsLiabilitiesUC.Enter -= EventHandler2;
                }
                this._sprDtlsLiabilitiesUC = value;
                if ((this._sprDtlsLiabilitiesUC != null)) {
                    this._sprDtlsLiabilitiesUC.Advance += AdvanceEventHandler1;
                    this._sprDtlsLiabilitiesUC.MouseDown += MouseEventHandler1;
                    this._sprDtlsLiabilitiesUC.Leave += EventHandler1;
                    this._sprDtlsLiabilitiesUC.Enter += EventHandler2;
                }
            }
        }
        
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsLiabilitiesUC_Sheet1 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsLiabilitiesUC_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprDtlsLiabilitiesUC_Sheet1 = value;
            }
        }
        
        internal virtual System.Windows.Forms.TabPage TabPage5 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._TabPage5;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._TabPage5 = value;
            }
        }
        
        internal virtual FarPoint.Win.Spread.FpSpread sprSHDtlsAnyTimePrevYearUC {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprSHDtlsAnyTimePrevYearUC;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSHDtlsAnyTimePrevYearUC_Advance);
                System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprSHDtlsAnyTimePrevYearUC_MouseDown);
                System.EventHandler EventHandler1 = new System.EventHandler(this.sprSHDtlsAnyTimePrevYearUC_Leave);
                System.EventHandler EventHandler2 = new System.EventHandler(this.sprSHDtlsAnyTimePrevYearUC_Enter);
                if ((this._sprSHDtlsAnyTimePrevYearUC != null)) {
                    this._sprSHDtlsAnyTimePrevYearUC.Advance -= AdvanceEventHandler1;
                    this._sprSHDtlsAnyTimePrevYearUC.MouseDown -= MouseEventHandler1;
                    this._sprSHDtlsAnyTimePrevYearUC.Leave -= EventHandler1;
                    this._sprSHDtlsAnyTimePrevYearUC.Enter -= EventHandler2;
                }
                this._sprSHDtlsAnyTimePrevYearUC = value;
                if ((this._sprSHDtlsAnyTimePrevYearUC != null)) {
                    this._sprSHDtlsAnyTimePrevYearUC.Advance += AdvanceEventHandler1;
                    this._sprSHDtlsAnyTimePrevYearUC.MouseDown += MouseEventHandler1;
                    this._sprSHDtlsAnyTimePrevYearUC.Leave += EventHandler1;
                    this._sprSHDtlsAnyTimePrevYearUC.Enter += EventHandler2;
                }
            }
        }
        
        internal virtual FarPoint.Win.Spread.SheetView sprSHDtlsAnyTimePrevYearUC_Sheet1 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprSHDtlsAnyTimePrevYearUC_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprSHDtlsAnyTimePrevYearUC_Sheet1 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label24 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._Label24;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label24 = value;
            }
        }
        
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsEquityShareEndPrvYr {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsEquityShareEndPrvYr;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprDtlsEquityShareEndPrvYr_Advance);
                System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprDtlsEquityShareEndPrvYr_MouseDown);
                System.EventHandler EventHandler1 = new System.EventHandler(this.sprDtlsEquityShareEndPrvYr_Leave);
                System.EventHandler EventHandler2 = new System.EventHandler(this.sprDtlsEquityShareEndPrvYr_Enter);
                if ((this._sprDtlsEquityShareEndPrvYr != null)) {
                    this._sprDtlsEquityShareEndPrvYr.Advance -= AdvanceEventHandler1;
                    this._sprDtlsEquityShareEndPrvYr.MouseDown -= MouseEventHandler1;
                    this._sprDtlsEquityShareEndPrvYr.Leave -= EventHandler1;
                    this._sprDtlsEquityShareEndPrvYr.Enter -= EventHandler2;
                }
                this._sprDtlsEquityShareEndPrvYr = value;
                if ((this._sprDtlsEquityShareEndPrvYr != null)) {
                    this._sprDtlsEquityShareEndPrvYr.Advance += AdvanceEventHandler1;
                    this._sprDtlsEquityShareEndPrvYr.MouseDown += MouseEventHandler1;
                    this._sprDtlsEquityShareEndPrvYr.Leave += EventHandler1;
                    this._sprDtlsEquityShareEndPrvYr.Enter += EventHandler2;
                }
            }
        }
        
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsEquityShareEndPrvYr_Sheet1 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsEquityShareEndPrvYr_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprDtlsEquityShareEndPrvYr_Sheet1 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label25 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._Label25;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label25 = value;
            }
        }
        
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsSHEndPreviousYearUC {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsSHEndPreviousYearUC;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprDtlsSHEndPreviousYearUC_Advance);
                System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprDtlsSHEndPreviousYearUC_MouseDown);
                System.EventHandler EventHandler1 = new System.EventHandler(this.sprDtlsSHEndPreviousYearUC_Leave);
                System.EventHandler EventHandler2 = new System.EventHandler(this.sprDtlsSHEndPreviousYearUC_Enter);
                if ((this._sprDtlsSHEndPreviousYearUC != null)) {
                    this._sprDtlsSHEndPreviousYearUC.Advance -= AdvanceEventHandler1;
                    this._sprDtlsSHEndPreviousYearUC.MouseDown -= MouseEventHandler1;
                    this._sprDtlsSHEndPreviousYearUC.Leave -= EventHandler1;
                    this._sprDtlsSHEndPreviousYearUC.Enter -= EventHandler2;
                }
                this._sprDtlsSHEndPreviousYearUC = value;
                if ((this._sprDtlsSHEndPreviousYearUC != null)) {
                    this._sprDtlsSHEndPreviousYearUC.Advance += AdvanceEventHandler1;
                    this._sprDtlsSHEndPreviousYearUC.MouseDown += MouseEventHandler1;
                    this._sprDtlsSHEndPreviousYearUC.Leave += EventHandler1;
                    this._sprDtlsSHEndPreviousYearUC.Enter += EventHandler2;
                }
            }
        }
        
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsSHEndPreviousYearUC_Sheet1 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsSHEndPreviousYearUC_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprDtlsSHEndPreviousYearUC_Sheet1 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label26 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._Label26;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label26 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label27 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._Label27;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label27 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label32 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._Label32;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label32 = value;
            }
        }
        
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsListedEquitySharesUC {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsListedEquitySharesUC;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprDtlsListedEquitySharesUC_Advance);
                System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprDtlsListedEquitySharesUC_MouseDown);
                System.EventHandler EventHandler1 = new System.EventHandler(this.sprDtlsListedEquitySharesUC_Leave);
                System.EventHandler EventHandler2 = new System.EventHandler(this.sprDtlsListedEquitySharesUC_Enter);
                if ((this._sprDtlsListedEquitySharesUC != null)) {
                    this._sprDtlsListedEquitySharesUC.Advance -= AdvanceEventHandler1;
                    this._sprDtlsListedEquitySharesUC.MouseDown -= MouseEventHandler1;
                    this._sprDtlsListedEquitySharesUC.Leave -= EventHandler1;
                    this._sprDtlsListedEquitySharesUC.Enter -= EventHandler2;
                }
                this._sprDtlsListedEquitySharesUC = value;
                if ((this._sprDtlsListedEquitySharesUC != null)) {
                    this._sprDtlsListedEquitySharesUC.Advance += AdvanceEventHandler1;
                    this._sprDtlsListedEquitySharesUC.MouseDown += MouseEventHandler1;
                    this._sprDtlsListedEquitySharesUC.Leave += EventHandler1;
                    this._sprDtlsListedEquitySharesUC.Enter += EventHandler2;
                }
            }
        }
        
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsListedEquitySharesUC_Sheet1 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsListedEquitySharesUC_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprDtlsListedEquitySharesUC_Sheet1 = value;
            }
        }
        
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsBldLandNotResHouseUC {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsBldLandNotResHouseUC;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprDtlsBldLandNotResHouseUC_Advance);
                System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprDtlsBldLandNotResHouseUC_MouseDown);
                System.EventHandler EventHandler1 = new System.EventHandler(this.sprDtlsBldLandNotResHouseUC_Leave);
                System.EventHandler EventHandler2 = new System.EventHandler(this.sprDtlsBldLandNotResHouseUC_Enter);
                if ((this._sprDtlsBldLandNotResHouseUC != null)) {
                    this._sprDtlsBldLandNotResHouseUC.Advance -= AdvanceEventHandler1;
                    this._sprDtlsBldLandNotResHouseUC.MouseDown -= MouseEventHandler1;
                    this._sprDtlsBldLandNotResHouseUC.Leave -= EventHandler1;
                    this._sprDtlsBldLandNotResHouseUC.Enter -= EventHandler2;
                }
                this._sprDtlsBldLandNotResHouseUC = value;
                if ((this._sprDtlsBldLandNotResHouseUC != null)) {
                    this._sprDtlsBldLandNotResHouseUC.Advance += AdvanceEventHandler1;
                    this._sprDtlsBldLandNotResHouseUC.MouseDown += MouseEventHandler1;
                    this._sprDtlsBldLandNotResHouseUC.Leave += EventHandler1;
                    this._sprDtlsBldLandNotResHouseUC.Enter += EventHandler2;
                }
            }
        }
        
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsBldLandNotResHouseUC_Sheet1 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsBldLandNotResHouseUC_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprDtlsBldLandNotResHouseUC_Sheet1 = value;
            }
        }
        
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsBldLandResHouseUC {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsBldLandResHouseUC;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprDtlsBldLandResHouseUC_Advance);
                System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprDtlsBldLandResHouseUC_MouseDown);
                System.EventHandler EventHandler1 = new System.EventHandler(this.sprDtlsBldLandResHouseUC_Leave);
                System.EventHandler EventHandler2 = new System.EventHandler(this.sprDtlsBldLandResHouseUC_Enter);
                if ((this._sprDtlsBldLandResHouseUC != null)) {
                    this._sprDtlsBldLandResHouseUC.Advance -= AdvanceEventHandler1;
                    this._sprDtlsBldLandResHouseUC.MouseDown -= MouseEventHandler1;
                    this._sprDtlsBldLandResHouseUC.Leave -= EventHandler1;
                    this._sprDtlsBldLandResHouseUC.Enter -= EventHandler2;
                }
                this._sprDtlsBldLandResHouseUC = value;
                if ((this._sprDtlsBldLandResHouseUC != null)) {
                    this._sprDtlsBldLandResHouseUC.Advance += AdvanceEventHandler1;
                    this._sprDtlsBldLandResHouseUC.MouseDown += MouseEventHandler1;
                    this._sprDtlsBldLandResHouseUC.Leave += EventHandler1;
                    this._sprDtlsBldLandResHouseUC.Enter += EventHandler2;
                }
            }
        }
        
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsBldLandResHouseUC_Sheet1 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsBldLandResHouseUC_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprDtlsBldLandResHouseUC_Sheet1 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label28 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._Label28;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label28 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label29 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._Label29;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label29 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label30 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._Label30;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label30 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label31 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._Label31;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label31 = value;
            }
        }
        
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsBldLandNotResHouseSU {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsBldLandNotResHouseSU;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprDtlsBldLandNotResHouseSU_Advance);
                System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprDtlsBldLandNotResHouseSU_MouseDown);
                System.EventHandler EventHandler1 = new System.EventHandler(this.sprDtlsBldLandNotResHouseSU_Leave);
                System.EventHandler EventHandler2 = new System.EventHandler(this.sprDtlsBldLandNotResHouseSU_Enter);
                if ((this._sprDtlsBldLandNotResHouseSU != null)) {
                    this._sprDtlsBldLandNotResHouseSU.Advance -= AdvanceEventHandler1;
                    this._sprDtlsBldLandNotResHouseSU.MouseDown -= MouseEventHandler1;
                    this._sprDtlsBldLandNotResHouseSU.Leave -= EventHandler1;
                    this._sprDtlsBldLandNotResHouseSU.Enter -= EventHandler2;
                }
                this._sprDtlsBldLandNotResHouseSU = value;
                if ((this._sprDtlsBldLandNotResHouseSU != null)) {
                    this._sprDtlsBldLandNotResHouseSU.Advance += AdvanceEventHandler1;
                    this._sprDtlsBldLandNotResHouseSU.MouseDown += MouseEventHandler1;
                    this._sprDtlsBldLandNotResHouseSU.Leave += EventHandler1;
                    this._sprDtlsBldLandNotResHouseSU.Enter += EventHandler2;
                }
            }
        }
        
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsBldLandNotResHouseSU_Sheet1 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsBldLandNotResHouseSU_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprDtlsBldLandNotResHouseSU_Sheet1 = value;
            }
        }
        
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsBldLandResHouseSU {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsBldLandResHouseSU;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprDtlsBldLandResHouseSU_Advance);
                System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprDtlsBldLandResHouseSU_MouseDown);
                System.EventHandler EventHandler1 = new System.EventHandler(this.sprDtlsBldLandResHouseSU_Leave);
                System.EventHandler EventHandler2 = new System.EventHandler(this.sprDtlsBldLandResHouseSU_Enter);
                if ((this._sprDtlsBldLandResHouseSU != null)) {
                    this._sprDtlsBldLandResHouseSU.Advance -= AdvanceEventHandler1;
                    this._sprDtlsBldLandResHouseSU.MouseDown -= MouseEventHandler1;
                    this._sprDtlsBldLandResHouseSU.Leave -= EventHandler1;
                    this._sprDtlsBldLandResHouseSU.Enter -= EventHandler2;
                }
                this._sprDtlsBldLandResHouseSU = value;
                if ((this._sprDtlsBldLandResHouseSU != null)) {
                    this._sprDtlsBldLandResHouseSU.Advance += AdvanceEventHandler1;
                    this._sprDtlsBldLandResHouseSU.MouseDown += MouseEventHandler1;
                    this._sprDtlsBldLandResHouseSU.Leave += EventHandler1;
                    this._sprDtlsBldLandResHouseSU.Enter += EventHandler2;
                }
            }
        }
        
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsBldLandResHouseSU_Sheet1 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsBldLandResHouseSU_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprDtlsBldLandResHouseSU_Sheet1 = value;
            }
        }
        
        internal virtual FarPoint.Win.Spread.FpSpread sprDtlsCapitalContributionSU {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsCapitalContributionSU;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprDtlsCapitalContributionSU_Advance);
                System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprDtlsCapitalContributionSU_MouseDown);
                System.EventHandler EventHandler1 = new System.EventHandler(this.sprDtlsCapitalContributionSU_Leave);
                System.EventHandler EventHandler2 = new System.EventHandler(this.sprDtlsCapitalContributionSU_Enter);
                if ((this._sprDtlsCapitalContributionSU != null)) {
                    this._sprDtlsCapitalContributionSU.Advance -= AdvanceEventHandler1;
                    this._sprDtlsCapitalContributionSU.MouseDown -= MouseEventHandler1;
                    this._sprDtlsCapitalContributionSU.Leave -= EventHandler1;
                    this._sprDtlsCapitalContributionSU.Enter -= EventHandler2;
                }
                this._sprDtlsCapitalContributionSU = value;
                if ((this._sprDtlsCapitalContributionSU != null)) {
                    this._sprDtlsCapitalContributionSU.Advance += AdvanceEventHandler1;
                    this._sprDtlsCapitalContributionSU.MouseDown += MouseEventHandler1;
                    this._sprDtlsCapitalContributionSU.Leave += EventHandler1;
                    this._sprDtlsCapitalContributionSU.Enter += EventHandler2;
                }
            }
        }
        
        internal virtual FarPoint.Win.Spread.SheetView sprDtlsCapitalContributionSU_Sheet1 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._sprDtlsCapitalContributionSU_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprDtlsCapitalContributionSU_Sheet1 = value;
            }
        }
        
        internal virtual System.Windows.Forms.Label Label38 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._Label38;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label38 = value;
            }
        }
        
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread24 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._FpSpread24;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._FpSpread24 = value;
            }
        }
        
        internal virtual FarPoint.Win.Spread.SheetView SheetView24 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._SheetView24;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._SheetView24 = value;
            }
        }
        
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread25 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._FpSpread25;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._FpSpread25 = value;
            }
        }
        
        internal virtual FarPoint.Win.Spread.SheetView SheetView25 {
            [System.Diagnostics.DebuggerNonUserCodeAttribute()]
            get {
                return this._SheetView25;
            }
            [System.Diagnostics.DebuggerNonUserCodeAttribute(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._SheetView25 = value;
            }
        }
    }
}

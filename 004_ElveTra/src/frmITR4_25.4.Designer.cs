using System;
using System.Windows.Forms;

namespace ElveTra {
    public partial class frmITR4_25 { 
        private System.Windows.Forms.TextBox _txtSelfAndFamilySeniorCitizen;
        internal virtual System.Windows.Forms.TextBox txtSelfAndFamilySeniorCitizen {
            get => this._txtSelfAndFamilySeniorCitizen;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.txtSelfAndFamily_TextChanged;
                TextBox txtSelfAndFamilySeniorCitizenTemp = this._txtSelfAndFamilySeniorCitizen;
                if (txtSelfAndFamilySeniorCitizenTemp != null) {
                    txtSelfAndFamilySeniorCitizenTemp.TextChanged -= handler;
                }
                this._txtSelfAndFamilySeniorCitizen = value;
                txtSelfAndFamilySeniorCitizenTemp = this._txtSelfAndFamilySeniorCitizen;
                if (txtSelfAndFamilySeniorCitizenTemp != null) {
                    txtSelfAndFamilySeniorCitizenTemp.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSelfAndFamily;
        internal virtual System.Windows.Forms.TextBox txtSelfAndFamily {
            get => this._txtSelfAndFamily;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.txtSelfAndFamily_TextChanged;
                TextBox txtSelfAndFamilyTemp = this._txtSelfAndFamily;
                if (txtSelfAndFamilyTemp != null) {
                    txtSelfAndFamilyTemp.TextChanged -= handler;
                }
                this._txtSelfAndFamily = value;
                txtSelfAndFamilyTemp = this._txtSelfAndFamily;
                if (txtSelfAndFamilyTemp != null) {
                    txtSelfAndFamilyTemp.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.ComboBox _cboParentsSeniorCitizenFlag;
        internal virtual System.Windows.Forms.ComboBox cboParentsSeniorCitizenFlag {
            get => this._cboParentsSeniorCitizenFlag;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.cboParentsSeniorCitizenFlag_SelectedIndexChanged;
                ComboBox cboParentsSeniorCitizenFlagTemp = this._cboParentsSeniorCitizenFlag;
                if (cboParentsSeniorCitizenFlagTemp != null) {
                    cboParentsSeniorCitizenFlagTemp.SelectedIndexChanged -= handler;
                }
                this._cboParentsSeniorCitizenFlag = value;
                cboParentsSeniorCitizenFlagTemp = this._cboParentsSeniorCitizenFlag;
                if (cboParentsSeniorCitizenFlagTemp != null) {
                    cboParentsSeniorCitizenFlagTemp.SelectedIndexChanged += handler;
                }
            }
        }

        private System.Windows.Forms.ComboBox _cboSeniorCitizenFlag;
        internal virtual System.Windows.Forms.ComboBox cboSeniorCitizenFlag {
            get => this._cboSeniorCitizenFlag;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.cboSeniorCitizenFlag_SelectedIndexChanged;
                ComboBox cboSeniorCitizenFlagTemp = this._cboSeniorCitizenFlag;
                if (cboSeniorCitizenFlagTemp != null) {
                    cboSeniorCitizenFlagTemp.SelectedIndexChanged -= handler;
                }
                this._cboSeniorCitizenFlag = value;
                cboSeniorCitizenFlagTemp = this._cboSeniorCitizenFlag;
                if (cboSeniorCitizenFlagTemp != null) {
                    cboSeniorCitizenFlagTemp.SelectedIndexChanged += handler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtEligibleAmountOfDedn;
        internal virtual System.Windows.Forms.TextBox txtEligibleAmountOfDedn {
            get => this._txtEligibleAmountOfDedn;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._txtEligibleAmountOfDedn = value;
            }
        }

        private System.Windows.Forms.Label _Label7;
        internal virtual System.Windows.Forms.Label Label7 {
            get => this._Label7;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label7 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtMedicalExpParentsSrCtzn;
        internal virtual System.Windows.Forms.TextBox txtMedicalExpParentsSrCtzn {
            get => this._txtMedicalExpParentsSrCtzn;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.txtHlthInsPremParentsSrCtzn_TextChanged;
                TextBox txtMedicalExpParentsSrCtznTemp = this._txtMedicalExpParentsSrCtzn;
                if (txtMedicalExpParentsSrCtznTemp != null) {
                    txtMedicalExpParentsSrCtznTemp.TextChanged -= handler;
                }
                this._txtMedicalExpParentsSrCtzn = value;
                txtMedicalExpParentsSrCtznTemp = this._txtMedicalExpParentsSrCtzn;
                if (txtMedicalExpParentsSrCtznTemp != null) {
                    txtMedicalExpParentsSrCtznTemp.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtPrevHlthChckUpParentsSrCtzn;
        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParentsSrCtzn {
            get => this._txtPrevHlthChckUpParentsSrCtzn;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.txtHlthInsPremParentsSrCtzn_TextChanged;
                TextBox txtPrevHlthChckUpParentsSrCtznTemp = this._txtPrevHlthChckUpParentsSrCtzn;
                if (txtPrevHlthChckUpParentsSrCtznTemp != null) {
                    txtPrevHlthChckUpParentsSrCtznTemp.TextChanged -= handler;
                }
                this._txtPrevHlthChckUpParentsSrCtzn = value;
                txtPrevHlthChckUpParentsSrCtznTemp = this._txtPrevHlthChckUpParentsSrCtzn;
                if (txtPrevHlthChckUpParentsSrCtznTemp != null) {
                    txtPrevHlthChckUpParentsSrCtznTemp.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtHlthInsPremParentsSrCtzn;
        internal virtual System.Windows.Forms.TextBox txtHlthInsPremParentsSrCtzn {
            get => this._txtHlthInsPremParentsSrCtzn;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.txtHlthInsPremParentsSrCtzn_TextChanged;
                TextBox txtHlthInsPremParentsSrCtznTemp = this._txtHlthInsPremParentsSrCtzn;
                if (txtHlthInsPremParentsSrCtznTemp != null) {
                    txtHlthInsPremParentsSrCtznTemp.TextChanged -= handler;
                }
                this._txtHlthInsPremParentsSrCtzn = value;
                txtHlthInsPremParentsSrCtznTemp = this._txtHlthInsPremParentsSrCtzn;
                if (txtHlthInsPremParentsSrCtznTemp != null) {
                    txtHlthInsPremParentsSrCtznTemp.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtPrevHlthChckUpParents;
        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParents {
            get => this._txtPrevHlthChckUpParents;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.txtHlthInsPremParents_TextChanged;
                TextBox txtPrevHlthChckUpParentsTemp = this._txtPrevHlthChckUpParents;
                if (txtPrevHlthChckUpParentsTemp != null) {
                    txtPrevHlthChckUpParentsTemp.TextChanged -= handler;
                }
                this._txtPrevHlthChckUpParents = value;
                txtPrevHlthChckUpParentsTemp = this._txtPrevHlthChckUpParents;
                if (txtPrevHlthChckUpParentsTemp != null) {
                    txtPrevHlthChckUpParentsTemp.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtHlthInsPremParents;
        internal virtual System.Windows.Forms.TextBox txtHlthInsPremParents {
            get => this._txtHlthInsPremParents;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.txtHlthInsPremParents_TextChanged;
                TextBox txtHlthInsPremParentsTemp = this._txtHlthInsPremParents;
                if (txtHlthInsPremParentsTemp != null) {
                    txtHlthInsPremParentsTemp.TextChanged -= handler;
                }
                this._txtHlthInsPremParents = value;
                txtHlthInsPremParentsTemp = this._txtHlthInsPremParents;
                if (txtHlthInsPremParentsTemp != null) {
                    txtHlthInsPremParentsTemp.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtMedicalExpSlfFamSrCtzn;
        internal virtual System.Windows.Forms.TextBox txtMedicalExpSlfFamSrCtzn {
            get => this._txtMedicalExpSlfFamSrCtzn;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.txtHlthInsPremSlfFamSrCtzn_TextChanged;
                TextBox txtMedicalExpSlfFamSrCtznTemp = this._txtMedicalExpSlfFamSrCtzn;
                if (txtMedicalExpSlfFamSrCtznTemp != null) {
                    txtMedicalExpSlfFamSrCtznTemp.TextChanged -= handler;
                }
                this._txtMedicalExpSlfFamSrCtzn = value;
                txtMedicalExpSlfFamSrCtznTemp = this._txtMedicalExpSlfFamSrCtzn;
                if (txtMedicalExpSlfFamSrCtznTemp != null) {
                    txtMedicalExpSlfFamSrCtznTemp.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtPrevHlthChckUpSlfFamSrCtzn;
        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFamSrCtzn {
            get => this._txtPrevHlthChckUpSlfFamSrCtzn;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.txtHlthInsPremSlfFamSrCtzn_TextChanged;
                TextBox txtPrevHlthChckUpSlfFamSrCtznTemp = this._txtPrevHlthChckUpSlfFamSrCtzn;
                if (txtPrevHlthChckUpSlfFamSrCtznTemp != null) {
                    txtPrevHlthChckUpSlfFamSrCtznTemp.TextChanged -= handler;
                }
                this._txtPrevHlthChckUpSlfFamSrCtzn = value;
                txtPrevHlthChckUpSlfFamSrCtznTemp = this._txtPrevHlthChckUpSlfFamSrCtzn;
                if (txtPrevHlthChckUpSlfFamSrCtznTemp != null) {
                    txtPrevHlthChckUpSlfFamSrCtznTemp.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtHlthInsPremSlfFamSrCtzn;
        internal virtual System.Windows.Forms.TextBox txtHlthInsPremSlfFamSrCtzn {
            get => this._txtHlthInsPremSlfFamSrCtzn;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.txtHlthInsPremSlfFamSrCtzn_TextChanged;
                TextBox txtHlthInsPremSlfFamSrCtznTemp = this._txtHlthInsPremSlfFamSrCtzn;
                if (txtHlthInsPremSlfFamSrCtznTemp != null) {
                    txtHlthInsPremSlfFamSrCtznTemp.TextChanged -= handler;
                }
                this._txtHlthInsPremSlfFamSrCtzn = value;
                txtHlthInsPremSlfFamSrCtznTemp = this._txtHlthInsPremSlfFamSrCtzn;
                if (txtHlthInsPremSlfFamSrCtznTemp != null) {
                    txtHlthInsPremSlfFamSrCtznTemp.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtPrevHlthChckUpSlfFam;
        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFam {
            get => this._txtPrevHlthChckUpSlfFam;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.txtHealthInsPremSlfFam_TextChanged;
                TextBox txtPrevHlthChckUpSlfFamTemp = this._txtPrevHlthChckUpSlfFam;
                if (txtPrevHlthChckUpSlfFamTemp != null) {
                    txtPrevHlthChckUpSlfFamTemp.TextChanged -= handler;
                }
                this._txtPrevHlthChckUpSlfFam = value;
                txtPrevHlthChckUpSlfFamTemp = this._txtPrevHlthChckUpSlfFam;
                if (txtPrevHlthChckUpSlfFamTemp != null) {
                    txtPrevHlthChckUpSlfFamTemp.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtHealthInsPremSlfFam;
        internal virtual System.Windows.Forms.TextBox txtHealthInsPremSlfFam {
            get => this._txtHealthInsPremSlfFam;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.txtHealthInsPremSlfFam_TextChanged;
                TextBox txtHealthInsPremSlfFamTemp = this._txtHealthInsPremSlfFam;
                if (txtHealthInsPremSlfFamTemp != null) {
                    txtHealthInsPremSlfFamTemp.TextChanged -= handler;
                }
                this._txtHealthInsPremSlfFam = value;
                txtHealthInsPremSlfFamTemp = this._txtHealthInsPremSlfFam;
                if (txtHealthInsPremSlfFamTemp != null) {
                    txtHealthInsPremSlfFamTemp.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.Label _Label34;
        internal virtual System.Windows.Forms.Label Label34 {
            get => this._Label34;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label34 = value;
            }
        }

        private System.Windows.Forms.Label _Label86;
        internal virtual System.Windows.Forms.Label Label86 {
            get => this._Label86;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label86 = value;
            }
        }

        private System.Windows.Forms.Label _Label95;
        internal virtual System.Windows.Forms.Label Label95 {
            get => this._Label95;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label95 = value;
            }
        }

        private System.Windows.Forms.Label _Label119;
        internal virtual System.Windows.Forms.Label Label119 {
            get => this._Label119;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label119 = value;
            }
        }

        private System.Windows.Forms.Label _Label97;
        internal virtual System.Windows.Forms.Label Label97 {
            get => this._Label97;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label97 = value;
            }
        }

        private System.Windows.Forms.Label _Label107;
        internal virtual System.Windows.Forms.Label Label107 {
            get => this._Label107;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label107 = value;
            }
        }

        private System.Windows.Forms.Label _Label110;
        internal virtual System.Windows.Forms.Label Label110 {
            get => this._Label110;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label110 = value;
            }
        }

        private System.Windows.Forms.Label _Label124;
        internal virtual System.Windows.Forms.Label Label124 {
            get => this._Label124;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label124 = value;
            }
        }

        private System.Windows.Forms.Label _Label158;
        internal virtual System.Windows.Forms.Label Label158 {
            get => this._Label158;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label158 = value;
            }
        }

        private System.Windows.Forms.Label _Label159;
        internal virtual System.Windows.Forms.Label Label159 {
            get => this._Label159;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label159 = value;
            }
        }

        private System.Windows.Forms.Label _Label160;
        internal virtual System.Windows.Forms.Label Label160 {
            get => this._Label160;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label160 = value;
            }
        }

        private System.Windows.Forms.Label _Label167;
        internal virtual System.Windows.Forms.Label Label167 {
            get => this._Label167;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label167 = value;
            }
        }

        private System.Windows.Forms.Label _Label168;
        internal virtual System.Windows.Forms.Label Label168 {
            get => this._Label168;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label168 = value;
            }
        }

        private System.Windows.Forms.Label _Label169;
        internal virtual System.Windows.Forms.Label Label169 {
            get => this._Label169;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label169 = value;
            }
        }

        private System.Windows.Forms.Label _Label170;
        internal virtual System.Windows.Forms.Label Label170 {
            get => this._Label170;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label170 = value;
            }
        }

        private System.Windows.Forms.Label _Label171;
        internal virtual System.Windows.Forms.Label Label171 {
            get => this._Label171;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label171 = value;
            }
        }

        private System.Windows.Forms.Label _Label172;
        internal virtual System.Windows.Forms.Label Label172 {
            get => this._Label172;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label172 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage4;
        internal virtual System.Windows.Forms.TabPage TabPage4 {
            get => this._TabPage4;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._TabPage4 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtReprAadhar;
        internal virtual System.Windows.Forms.TextBox txtReprAadhar {
            get => this._txtReprAadhar;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._txtReprAadhar = value;
            }
        }

        private System.Windows.Forms.Label _Label175;
        internal virtual System.Windows.Forms.Label Label175 {
            get => this._Label175;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label175 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtDeductionUs16;
        internal virtual System.Windows.Forms.TextBox txtDeductionUs16 {
            get => this._txtDeductionUs16;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._txtDeductionUs16 = value;
            }
        }

        private System.Windows.Forms.Label _Label176;
        internal virtual System.Windows.Forms.Label Label176 {
            get => this._Label176;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label176 = value;
            }
        }

        private System.Windows.Forms.Label _Label177;
        internal virtual System.Windows.Forms.Label Label177 {
            get => this._Label177;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label177 = value;
            }
        }

        private System.Windows.Forms.Label _Label178;
        internal virtual System.Windows.Forms.Label Label178 {
            get => this._Label178;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label178 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtEmailAddressSec;
        internal virtual System.Windows.Forms.TextBox txtEmailAddressSec {
            get => this._txtEmailAddressSec;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._txtEmailAddressSec = value;
            }
        }

        private System.Windows.Forms.Label _Label315;
        internal virtual System.Windows.Forms.Label Label315 {
            get => this._Label315;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label315 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprOSAccruDtls;
        internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls {
            get => this._sprOSAccruDtls;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprOSAccruDtls = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprOSAccruDtls_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1 {
            get => this._sprOSAccruDtls_Sheet1;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprOSAccruDtls_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprclauseiv7provisio139iType;
        internal virtual FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType {
            get => this._sprclauseiv7provisio139iType;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprclauseiv7provisio139iType = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprclauseiv7provisio139iType_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1 {
            get => this._sprclauseiv7provisio139iType_Sheet1;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprclauseiv7provisio139iType_Sheet1 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboclauseiv7provisio139i;
        internal virtual System.Windows.Forms.ComboBox cboclauseiv7provisio139i {
            get => this._cboclauseiv7provisio139i;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._cboclauseiv7provisio139i = value;
            }
        }

        private System.Windows.Forms.Label _Label179;
        internal virtual System.Windows.Forms.Label Label179 {
            get => this._Label179;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label179 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSalOthNotified89A;
        internal virtual System.Windows.Forms.TextBox txtSalOthNotified89A {
            get => this._txtSalOthNotified89A;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.txtSal_TextChanged;
                TextBox txtSalOthNotified89ATemp = this._txtSalOthNotified89A;
                if (txtSalOthNotified89ATemp != null) {
                    txtSalOthNotified89ATemp.TextChanged -= handler;
                }
                this._txtSalOthNotified89A = value;
                txtSalOthNotified89ATemp = this._txtSalOthNotified89A;
                if (txtSalOthNotified89ATemp != null) {
                    txtSalOthNotified89ATemp.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.Label _Label180;
        internal virtual System.Windows.Forms.Label Label180 {
            get => this._Label180;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label180 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSal89A;
        internal virtual FarPoint.Win.Spread.FpSpread sprSal89A {
            get => this._sprSal89A;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                FarPoint.Win.Spread.AdvanceEventHandler handler = this.sprSal89A_Advance;
                FarPoint.Win.Spread.ChangeEventHandler handler1 = this.sprSal89A_Change;
                FarPoint.Win.Spread.FpSpread sprSal89ATemp = this._sprSal89A;
                if (sprSal89ATemp != null) {
                    sprSal89ATemp.Advance -= handler;
                    sprSal89ATemp.Change -= handler1;
                }
                this._sprSal89A = value;
                sprSal89ATemp = this._sprSal89A;
                if (sprSal89ATemp != null) {
                    sprSal89ATemp.Advance += handler;
                    sprSal89ATemp.Change += handler1;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSal89A_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprSal89A_Sheet1 {
            get => this._sprSal89A_Sheet1;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._sprSal89A_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSalNotified89A;
        internal virtual System.Windows.Forms.TextBox txtSalNotified89A {
            get => this._txtSalNotified89A;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.txtSal_TextChanged;
                TextBox txtSalNotified89ATemp = this._txtSalNotified89A;
                if (txtSalNotified89ATemp != null) {
                    txtSalNotified89ATemp.TextChanged -= handler;
                }
                this._txtSalNotified89A = value;
                txtSalNotified89ATemp = this._txtSalNotified89A;
                if (txtSalNotified89ATemp != null) {
                    txtSalNotified89ATemp.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.Label _Label181;
        internal virtual System.Windows.Forms.Label Label181 {
            get => this._Label181;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label181 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIncreliefus89A;
        internal virtual System.Windows.Forms.TextBox txtIncreliefus89A {
            get => this._txtIncreliefus89A;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                EventHandler handler = this.txtSal_TextChanged;
                TextBox txtIncreliefus89ATemp = this._txtIncreliefus89A;
                if (txtIncreliefus89ATemp != null) {
                    txtIncreliefus89ATemp.TextChanged -= handler;
                }
                this._txtIncreliefus89A = value;
                txtIncreliefus89ATemp = this._txtIncreliefus89A;
                if (txtIncreliefus89ATemp != null) {
                    txtIncreliefus89ATemp.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.Label _Label182;
        internal virtual System.Windows.Forms.Label Label182 {
            get => this._Label182;
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set {
                this._Label182 = value;
            }
        }
    }
}

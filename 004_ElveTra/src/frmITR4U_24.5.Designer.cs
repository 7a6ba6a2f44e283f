using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4U_24 : Form
    {
        internal virtual TextBox txtSelfAndFamilySeniorCitizen
        {
            get
            {
                return _txtSelfAndFamilySeniorCitizen;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSelfAndFamily_TextChanged;
                TextBox temp = _txtSelfAndFamilySeniorCitizen;
                if (temp != null)
                {
                    temp.TextChanged -= eventHandler;
                }

                _txtSelfAndFamilySeniorCitizen = value;
                temp = _txtSelfAndFamilySeniorCitizen;
                if (temp != null)
                {
                    temp.TextChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("txtSelfAndFamilySeniorCitizen")]
        private TextBox _txtSelfAndFamilySeniorCitizen;
        internal virtual TextBox txtSelfAndFamily
        {
            get
            {
                return _txtSelfAndFamily;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSelfAndFamily_TextChanged;
                TextBox temp = _txtSelfAndFamily;
                if (temp != null)
                {
                    temp.TextChanged -= eventHandler;
                }

                _txtSelfAndFamily = value;
                temp = _txtSelfAndFamily;
                if (temp != null)
                {
                    temp.TextChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("txtSelfAndFamily")]
        private TextBox _txtSelfAndFamily;
        internal virtual ComboBox cboParentsSeniorCitizenFlag
        {
            get
            {
                return _cboParentsSeniorCitizenFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = cboParentsSeniorCitizenFlag_SelectedIndexChanged;
                ComboBox temp = _cboParentsSeniorCitizenFlag;
                if (temp != null)
                {
                    temp.SelectedIndexChanged -= eventHandler;
                }

                _cboParentsSeniorCitizenFlag = value;
                temp = _cboParentsSeniorCitizenFlag;
                if (temp != null)
                {
                    temp.SelectedIndexChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("cboParentsSeniorCitizenFlag")]
        private ComboBox _cboParentsSeniorCitizenFlag;
        internal virtual ComboBox cboSeniorCitizenFlag
        {
            get
            {
                return _cboSeniorCitizenFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = cboSeniorCitizenFlag_SelectedIndexChanged;
                ComboBox temp = _cboSeniorCitizenFlag;
                if (temp != null)
                {
                    temp.SelectedIndexChanged -= eventHandler;
                }

                _cboSeniorCitizenFlag = value;
                temp = _cboSeniorCitizenFlag;
                if (temp != null)
                {
                    temp.SelectedIndexChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("cboSeniorCitizenFlag")]
        private ComboBox _cboSeniorCitizenFlag;
        internal virtual TextBox txtEligibleAmountOfDedn
        {
            get
            {
                return _txtEligibleAmountOfDedn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtEligibleAmountOfDedn = value;
            }
        }

        [AccessedThroughProperty("txtEligibleAmountOfDedn")]
        private TextBox _txtEligibleAmountOfDedn;
        internal virtual Label Label7
        {
            get
            {
                return _Label7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label7 = value;
            }
        }

        [AccessedThroughProperty("Label7")]
        private Label _Label7;
        internal virtual TextBox txtMedicalExpParentsSrCtzn
        {
            get
            {
                return _txtMedicalExpParentsSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtHlthInsPremParentsSrCtzn_TextChanged;
                TextBox temp = _txtMedicalExpParentsSrCtzn;
                if (temp != null)
                {
                    temp.TextChanged -= eventHandler;
                }

                _txtMedicalExpParentsSrCtzn = value;
                temp = _txtMedicalExpParentsSrCtzn;
                if (temp != null)
                {
                    temp.TextChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("txtMedicalExpParentsSrCtzn")]
        private TextBox _txtMedicalExpParentsSrCtzn;
        internal virtual TextBox txtPrevHlthChckUpParentsSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpParentsSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtHlthInsPremParentsSrCtzn_TextChanged;
                TextBox temp = _txtPrevHlthChckUpParentsSrCtzn;
                if (temp != null)
                {
                    temp.TextChanged -= eventHandler;
                }

                _txtPrevHlthChckUpParentsSrCtzn = value;
                temp = _txtPrevHlthChckUpParentsSrCtzn;
                if (temp != null)
                {
                    temp.TextChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("txtPrevHlthChckUpParentsSrCtzn")]
        private TextBox _txtPrevHlthChckUpParentsSrCtzn;
        internal virtual TextBox txtHlthInsPremParentsSrCtzn
        {
            get
            {
                return _txtHlthInsPremParentsSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtHlthInsPremParentsSrCtzn_TextChanged;
                TextBox temp = _txtHlthInsPremParentsSrCtzn;
                if (temp != null)
                {
                    temp.TextChanged -= eventHandler;
                }

                _txtHlthInsPremParentsSrCtzn = value;
                temp = _txtHlthInsPremParentsSrCtzn;
                if (temp != null)
                {
                    temp.TextChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("txtHlthInsPremParentsSrCtzn")]
        private TextBox _txtHlthInsPremParentsSrCtzn;
        internal virtual TextBox txtPrevHlthChckUpParents
        {
            get
            {
                return _txtPrevHlthChckUpParents;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtHlthInsPremParents_TextChanged;
                TextBox temp = _txtPrevHlthChckUpParents;
                if (temp != null)
                {
                    temp.TextChanged -= eventHandler;
                }

                _txtPrevHlthChckUpParents = value;
                temp = _txtPrevHlthChckUpParents;
                if (temp != null)
                {
                    temp.TextChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("txtPrevHlthChckUpParents")]
        private TextBox _txtPrevHlthChckUpParents;
        internal virtual TextBox txtHlthInsPremParents
        {
            get
            {
                return _txtHlthInsPremParents;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtHlthInsPremParents_TextChanged;
                TextBox temp = _txtHlthInsPremParents;
                if (temp != null)
                {
                    temp.TextChanged -= eventHandler;
                }

                _txtHlthInsPremParents = value;
                temp = _txtHlthInsPremParents;
                if (temp != null)
                {
                    temp.TextChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("txtHlthInsPremParents")]
        private TextBox _txtHlthInsPremParents;
        internal virtual TextBox txtMedicalExpSlfFamSrCtzn
        {
            get
            {
                return _txtMedicalExpSlfFamSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtHlthInsPremSlfFamSrCtzn_TextChanged;
                TextBox temp = _txtMedicalExpSlfFamSrCtzn;
                if (temp != null)
                {
                    temp.TextChanged -= eventHandler;
                }

                _txtMedicalExpSlfFamSrCtzn = value;
                temp = _txtMedicalExpSlfFamSrCtzn;
                if (temp != null)
                {
                    temp.TextChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("txtMedicalExpSlfFamSrCtzn")]
        private TextBox _txtMedicalExpSlfFamSrCtzn;
        internal virtual TextBox txtPrevHlthChckUpSlfFamSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpSlfFamSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtHlthInsPremSlfFamSrCtzn_TextChanged;
                TextBox temp = _txtPrevHlthChckUpSlfFamSrCtzn;
                if (temp != null)
                {
                    temp.TextChanged -= eventHandler;
                }

                _txtPrevHlthChckUpSlfFamSrCtzn = value;
                temp = _txtPrevHlthChckUpSlfFamSrCtzn;
                if (temp != null)
                {
                    temp.TextChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("txtPrevHlthChckUpSlfFamSrCtzn")]
        private TextBox _txtPrevHlthChckUpSlfFamSrCtzn;
        internal virtual TextBox txtHlthInsPremSlfFamSrCtzn
        {
            get
            {
                return _txtHlthInsPremSlfFamSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtHlthInsPremSlfFamSrCtzn_TextChanged;
                TextBox temp = _txtHlthInsPremSlfFamSrCtzn;
                if (temp != null)
                {
                    temp.TextChanged -= eventHandler;
                }

                _txtHlthInsPremSlfFamSrCtzn = value;
                temp = _txtHlthInsPremSlfFamSrCtzn;
                if (temp != null)
                {
                    temp.TextChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("txtHlthInsPremSlfFamSrCtzn")]
        private TextBox _txtHlthInsPremSlfFamSrCtzn;
        internal virtual TextBox txtPrevHlthChckUpSlfFam
        {
            get
            {
                return _txtPrevHlthChckUpSlfFam;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtHealthInsPremSlfFam_TextChanged;
                TextBox temp = _txtPrevHlthChckUpSlfFam;
                if (temp != null)
                {
                    temp.TextChanged -= eventHandler;
                }

                _txtPrevHlthChckUpSlfFam = value;
                temp = _txtPrevHlthChckUpSlfFam;
                if (temp != null)
                {
                    temp.TextChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("txtPrevHlthChckUpSlfFam")]
        private TextBox _txtPrevHlthChckUpSlfFam;
        internal virtual TextBox txtHealthInsPremSlfFam
        {
            get
            {
                return _txtHealthInsPremSlfFam;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtHealthInsPremSlfFam_TextChanged;
                TextBox temp = _txtHealthInsPremSlfFam;
                if (temp != null)
                {
                    temp.TextChanged -= eventHandler;
                }

                _txtHealthInsPremSlfFam = value;
                temp = _txtHealthInsPremSlfFam;
                if (temp != null)
                {
                    temp.TextChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("txtHealthInsPremSlfFam")]
        private TextBox _txtHealthInsPremSlfFam;
        internal virtual Label Label34
        {
            get
            {
                return _Label34;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label34 = value;
            }
        }

        [AccessedThroughProperty("Label34")]
        private Label _Label34;
        internal virtual Label Label86
        {
            get
            {
                return _Label86;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label86 = value;
            }
        }

        [AccessedThroughProperty("Label86")]
        private Label _Label86;
        internal virtual Label Label95
        {
            get
            {
                return _Label95;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label95 = value;
            }
        }

        [AccessedThroughProperty("Label95")]
        private Label _Label95;
        internal virtual Label Label119
        {
            get
            {
                return _Label119;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label119 = value;
            }
        }

        [AccessedThroughProperty("Label119")]
        private Label _Label119;
        internal virtual Label Label97
        {
            get
            {
                return _Label97;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label97 = value;
            }
        }

        [AccessedThroughProperty("Label97")]
        private Label _Label97;
        internal virtual Label Label107
        {
            get
            {
                return _Label107;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label107 = value;
            }
        }

        [AccessedThroughProperty("Label107")]
        private Label _Label107;
        internal virtual Label Label110
        {
            get
            {
                return _Label110;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label110 = value;
            }
        }

        [AccessedThroughProperty("Label110")]
        private Label _Label110;
        internal virtual Label Label124
        {
            get
            {
                return _Label124;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label124 = value;
            }
        }

        [AccessedThroughProperty("Label124")]
        private Label _Label124;
        internal virtual Label Label158
        {
            get
            {
                return _Label158;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label158 = value;
            }
        }

        [AccessedThroughProperty("Label158")]
        private Label _Label158;
        internal virtual Label Label159
        {
            get
            {
                return _Label159;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label159 = value;
            }
        }

        [AccessedThroughProperty("Label159")]
        private Label _Label159;
        internal virtual Label Label160
        {
            get
            {
                return _Label160;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label160 = value;
            }
        }

        [AccessedThroughProperty("Label160")]
        private Label _Label160;
        internal virtual Label Label167
        {
            get
            {
                return _Label167;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label167 = value;
            }
        }

        [AccessedThroughProperty("Label167")]
        private Label _Label167;
        internal virtual Label Label168
        {
            get
            {
                return _Label168;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label168 = value;
            }
        }

        [AccessedThroughProperty("Label168")]
        private Label _Label168;
        internal virtual Label Label169
        {
            get
            {
                return _Label169;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label169 = value;
            }
        }

        [AccessedThroughProperty("Label169")]
        private Label _Label169;
        internal virtual Label Label170
        {
            get
            {
                return _Label170;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label170 = value;
            }
        }

        [AccessedThroughProperty("Label170")]
        private Label _Label170;
        internal virtual Label Label171
        {
            get
            {
                return _Label171;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label171 = value;
            }
        }

        [AccessedThroughProperty("Label171")]
        private Label _Label171;
        internal virtual Label Label172
        {
            get
            {
                return _Label172;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label172 = value;
            }
        }

        [AccessedThroughProperty("Label172")]
        private Label _Label172;
        internal virtual TabPage TabPage4
        {
            get
            {
                return _TabPage4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage4 = value;
            }
        }

        [AccessedThroughProperty("TabPage4")]
        private TabPage _TabPage4;
        internal virtual TextBox txtReprAadhar
        {
            get
            {
                return _txtReprAadhar;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReprAadhar = value;
            }
        }

        [AccessedThroughProperty("txtReprAadhar")]
        private TextBox _txtReprAadhar;
        internal virtual Label Label175
        {
            get
            {
                return _Label175;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label175 = value;
            }
        }

        [AccessedThroughProperty("Label175")]
        private Label _Label175;
        internal virtual TextBox txtDeductionUs16
        {
            get
            {
                return _txtDeductionUs16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDeductionUs16 = value;
            }
        }

        [AccessedThroughProperty("txtDeductionUs16")]
        private TextBox _txtDeductionUs16;
        internal virtual Label Label176
        {
            get
            {
                return _Label176;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label176 = value;
            }
        }

        [AccessedThroughProperty("Label176")]
        private Label _Label176;
        internal virtual Label Label177
        {
            get
            {
                return _Label177;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label177 = value;
            }
        }

        [AccessedThroughProperty("Label177")]
        private Label _Label177;
        internal virtual Label Label178
        {
            get
            {
                return _Label178;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label178 = value;
            }
        }

        [AccessedThroughProperty("Label178")]
        private Label _Label178;
        internal virtual TextBox txtEmailAddressSec
        {
            get
            {
                return _txtEmailAddressSec;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtEmailAddressSec = value;
            }
        }

        [AccessedThroughProperty("txtEmailAddressSec")]
        private TextBox _txtEmailAddressSec;
        internal virtual Label Label315
        {
            get
            {
                return _Label315;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label315 = value;
            }
        }

        [AccessedThroughProperty("Label315")]
        private Label _Label315;
        internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
        {
            get
            {
                return _sprOSAccruDtls;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOSAccruDtls = value;
            }
        }

        [AccessedThroughProperty("sprOSAccruDtls")]
        private FarPoint.Win.Spread.FpSpread _sprOSAccruDtls;
        internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
        {
            get
            {
                return _sprOSAccruDtls_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOSAccruDtls_Sheet1 = value;
            }
        }

        [AccessedThroughProperty("sprOSAccruDtls_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprOSAccruDtls_Sheet1;
        internal virtual FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType
        {
            get
            {
                return _sprclauseiv7provisio139iType;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprclauseiv7provisio139iType = value;
            }
        }

        [AccessedThroughProperty("sprclauseiv7provisio139iType")]
        private FarPoint.Win.Spread.FpSpread _sprclauseiv7provisio139iType;
        internal virtual FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1
        {
            get
            {
                return _sprclauseiv7provisio139iType_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprclauseiv7provisio139iType_Sheet1 = value;
            }
        }

        [AccessedThroughProperty("sprclauseiv7provisio139iType_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprclauseiv7provisio139iType_Sheet1;
        internal virtual ComboBox cboclauseiv7provisio139i
        {
            get
            {
                return _cboclauseiv7provisio139i;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboclauseiv7provisio139i = value;
            }
        }

        [AccessedThroughProperty("cboclauseiv7provisio139i")]
        private ComboBox _cboclauseiv7provisio139i;
        internal virtual Label Label179
        {
            get
            {
                return _Label179;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label179 = value;
            }
        }

        [AccessedThroughProperty("Label179")]
        private Label _Label179;
        internal virtual TextBox txtSalOthNotified89A
        {
            get
            {
                return _txtSalOthNotified89A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSal_TextChanged;
                TextBox temp = _txtSalOthNotified89A;
                if (temp != null)
                {
                    temp.TextChanged -= eventHandler;
                }

                _txtSalOthNotified89A = value;
                temp = _txtSalOthNotified89A;
                if (temp != null)
                {
                    temp.TextChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("txtSalOthNotified89A")]
        private TextBox _txtSalOthNotified89A;
        internal virtual Label Label180
        {
            get
            {
                return _Label180;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label180 = value;
            }
        }

        [AccessedThroughProperty("Label180")]
        private Label _Label180;
        internal virtual FarPoint.Win.Spread.FpSpread sprSal89A
        {
            get
            {
                return _sprSal89A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprSal89A_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprSal89A_Change;
                FarPoint.Win.Spread.FpSpread temp = _sprSal89A;
                if (temp != null)
                {
                    temp.Advance -= advanceEventHandler;
                    temp.Change -= changeEventHandler;
                }

                _sprSal89A = value;
                temp = _sprSal89A;
                if (temp != null)
                {
                    temp.Advance += advanceEventHandler;
                    temp.Change += changeEventHandler;
                }
            }
        }

        [AccessedThroughProperty("sprSal89A")]
        private FarPoint.Win.Spread.FpSpread _sprSal89A;
        internal virtual FarPoint.Win.Spread.SheetView sprSal89A_Sheet1
        {
            get
            {
                return _sprSal89A_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSal89A_Sheet1 = value;
            }
        }

        [AccessedThroughProperty("sprSal89A_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSal89A_Sheet1;
        internal virtual TextBox txtSalNotified89A
        {
            get
            {
                return _txtSalNotified89A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSal_TextChanged;
                TextBox temp = _txtSalNotified89A;
                if (temp != null)
                {
                    temp.TextChanged -= eventHandler;
                }

                _txtSalNotified89A = value;
                temp = _txtSalNotified89A;
                if (temp != null)
                {
                    temp.TextChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("txtSalNotified89A")]
        private TextBox _txtSalNotified89A;
        internal virtual Label Label181
        {
            get
            {
                return _Label181;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label181 = value;
            }
        }

        [AccessedThroughProperty("Label181")]
        private Label _Label181;
        internal virtual TextBox txtIncreliefus89A
        {
            get
            {
                return _txtIncreliefus89A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSal_TextChanged;
                TextBox temp = _txtIncreliefus89A;
                if (temp != null)
                {
                    temp.TextChanged -= eventHandler;
                }

                _txtIncreliefus89A = value;
                temp = _txtIncreliefus89A;
                if (temp != null)
                {
                    temp.TextChanged += eventHandler;
                }
            }
        }

        [AccessedThroughProperty("txtIncreliefus89A")]
        private TextBox _txtIncreliefus89A;
        internal virtual Label Label182
        {
            get
            {
                return _Label182;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label182 = value;
            }
        }

        [AccessedThroughProperty("Label182")]
        private Label _Label182;
    }
}

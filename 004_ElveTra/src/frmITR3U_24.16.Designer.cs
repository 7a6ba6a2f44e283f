using Microsoft.VisualBasic.CompilerServices;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        internal virtual FarPoint.Win.Spread.FpSpread sprITRDetails
        {
            get
            {
                return _sprITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new MouseEventHandler(sprITRDetails_MouseDown);
                var value3 = new AdvanceEventHandler(sprITRDetails_Advance);
                var value4 = new ChangeEventHandler(sprITRDetails_Change);
                var fpSpread = _sprITRDetails;
                if (fpSpread != null)
                {
                    ((Control)fpSpread).MouseDown -= value2;
                    fpSpread.Advance -= value3;
                    fpSpread.Change -= value4;
                }

                _sprITRDetails = value;
                fpSpread = _sprITRDetails;
                if (fpSpread != null)
                {
                    ((Control)fpSpread).MouseDown += value2;
                    fpSpread.Advance += value3;
                    fpSpread.Change += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
        {
            get
            {
                return _sprITRDetails_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRDetails_Sheet1 = value;
            }
        }

        internal virtual Button btnITRDetails
        {
            get
            {
                return _btnITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(btnITRDetails_Click);
                var button = _btnITRDetails;
                if (button != null)
                {
                    button.Click -= value2;
                }

                _btnITRDetails = value;
                button = _btnITRDetails;
                if (button != null)
                {
                    button.Click += value2;
                }
            }
        }

        internal virtual TextBox txtITRDetails
        {
            get
            {
                return _txtITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRDetails = value;
            }
        }

        internal virtual TextBox txtHPArrears
        {
            get
            {
                return _txtHPArrears;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtHPArrears = value;
            }
        }

        internal virtual Label Label328
        {
            get
            {
                return _Label328;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label328 = value;
            }
        }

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

        internal virtual FarPoint.Win.Spread.FpSpread sprGST
        {
            get
            {
                return _sprGST;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new MouseEventHandler(sprGST_MouseDown);
                var value3 = new AdvanceEventHandler(sprGST_Advance);
                var fpSpread = _sprGST;
                if (fpSpread != null)
                {
                    ((Control)fpSpread).MouseDown -= value2;
                    fpSpread.Advance -= value3;
                }

                _sprGST = value;
                fpSpread = _sprGST;
                if (fpSpread != null)
                {
                    ((Control)fpSpread).MouseDown += value2;
                    fpSpread.Advance += value3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprGST_Sheet1
        {
            get
            {
                return _sprGST_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprGST_Sheet1 = value;
            }
        }

        internal virtual Label Label329
        {
            get
            {
                return _Label329;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label329 = value;
            }
        }

        internal virtual Label Label217
        {
            get
            {
                return _Label217;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label217 = value;
            }
        }

        internal virtual TextBox txtDeemedTot115JC
        {
            get
            {
                return _txtDeemedTot115JC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDeemedTot115JC = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprAuditReport
        {
            get
            {
                return _sprAuditReport;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new MouseEventHandler(sprAuditReport_MouseDown);
                var fpSpread = _sprAuditReport;
                if (fpSpread != null)
                {
                    ((Control)fpSpread).MouseDown -= value2;
                }

                _sprAuditReport = value;
                fpSpread = _sprAuditReport;
                if (fpSpread != null)
                {
                    ((Control)fpSpread).MouseDown += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprAuditReport_Sheet1
        {
            get
            {
                return _sprAuditReport_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprAuditReport_Sheet1 = value;
            }
        }

        internal virtual Label Label6
        {
            get
            {
                return _Label6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label6 = value;
            }
        }

        internal virtual TextBox txtDeductionUs57iia
        {
            get
            {
                return _txtDeductionUs57iia;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(txtExpensesSec57_TextChanged);
                var textBox = _txtDeductionUs57iia;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtDeductionUs57iia = value;
                textBox = _txtDeductionUs57iia;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label224
        {
            get
            {
                return _Label224;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label224 = value;
            }
        }

        internal virtual TabPage TabPage30
        {
            get
            {
                return _TabPage30;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage30 = value;
            }
        }

        internal virtual TabPage TabPage31
        {
            get
            {
                return _TabPage31;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage31 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCG112A
        {
            get
            {
                return _sprCG112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new AdvanceEventHandler(sprCG112A_Advance);
                var value3 = new ChangeEventHandler(sprCG112A_Change);
                var value4 = new EditorNotifyEventHandler(sprCG112A_EditChange);
                var value5 = new MouseEventHandler(sprCG112A_MouseDown);
                var value6 = new EditorNotifyEventHandler(sprCG112A_ComboSelChange);
                var fpSpread = _sprCG112A;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.Change -= value3;
                    fpSpread.EditChange -= value4;
                    ((Control)fpSpread).MouseDown -= value5;
                    fpSpread.ComboSelChange -= value6;
                }

                _sprCG112A = value;
                fpSpread = _sprCG112A;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.Change += value3;
                    fpSpread.EditChange += value4;
                    ((Control)fpSpread).MouseDown += value5;
                    fpSpread.ComboSelChange += value6;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1
        {
            get
            {
                return _sprCG115AD_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCG115AD_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCG115AD
        {
            get
            {
                return _sprCG115AD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new ChangeEventHandler(sprCG115AD_Change);
                var value3 = new EditorNotifyEventHandler(sprCG115AD_EditChange);
                var value4 = new AdvanceEventHandler(sprCG115AD_Advance);
                var value5 = new MouseEventHandler(sprCG115AD_MouseDown);
                var value6 = new EditorNotifyEventHandler(sprCG115AD_ComboSelChange);
                var fpSpread = _sprCG115AD;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    fpSpread.EditChange -= value3;
                    fpSpread.Advance -= value4;
                    ((Control)fpSpread).MouseDown -= value5;
                    fpSpread.ComboSelChange -= value6;
                }

                _sprCG115AD = value;
                fpSpread = _sprCG115AD;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    fpSpread.EditChange += value3;
                    fpSpread.Advance += value4;
                    ((Control)fpSpread).MouseDown += value5;
                    fpSpread.ComboSelChange += value6;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1
        {
            get
            {
                return _sprCG112A_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCG112A_Sheet1 = value;
            }
        }

        internal virtual Label Label408
        {
            get
            {
                return _Label408;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label408 = value;
            }
        }

        internal virtual Label Label409
        {
            get
            {
                return _Label409;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label409 = value;
            }
        }

        internal virtual ComboBox cboInterstAOPFlag
        {
            get
            {
                return _cboInterstAOPFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboInterstAOPFlag = value;
            }
        }

        internal virtual Label Label257
        {
            get
            {
                return _Label257;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label257 = value;
            }
        }

        internal virtual Label Label288
        {
            get
            {
                return _Label288;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label288 = value;
            }
        }

        internal virtual Label Label300
        {
            get
            {
                return _Label300;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label300 = value;
            }
        }

        internal virtual Label Label382
        {
            get
            {
                return _Label382;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label382 = value;
            }
        }

        internal virtual Label Label381
        {
            get
            {
                return _Label381;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label381 = value;
            }
        }

        internal virtual Label Label380
        {
            get
            {
                return _Label380;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label380 = value;
            }
        }

        internal virtual ComboBox cboAgrOFAllPayMade
        {
            get
            {
                return _cboAgrOFAllPayMade;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboAgrOFAllPayMade = value;
            }
        }

        internal virtual ComboBox cboAgrOFAllAmtsRcvd
        {
            get
            {
                return _cboAgrOFAllAmtsRcvd;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboAgrOFAllAmtsRcvd = value;
            }
        }

        internal virtual ComboBox cboTotalSalesExcOneCr
        {
            get
            {
                return _cboTotalSalesExcOneCr;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboTotalSalesExcOneCr = value;
            }
        }

        internal virtual ComboBox cboIncDclrdUs
        {
            get
            {
                return _cboIncDclrdUs;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(cboIncDclrdUs_SelectedIndexChanged);
                var comboBox = _cboIncDclrdUs;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged -= value2;
                }

                _cboIncDclrdUs = value;
                comboBox = _cboIncDclrdUs;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged += value2;
                }
            }
        }

        internal virtual TextBox txtAudFrmAadhaar
        {
            get
            {
                return _txtAudFrmAadhaar;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAudFrmAadhaar = value;
            }
        }

        internal virtual Label Label383
        {
            get
            {
                return _Label383;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label383 = value;
            }
        }

        internal virtual TextBox txtParentsSeniorCitizen
        {
            get
            {
                return _txtParentsSeniorCitizen;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(txtSelfAndFamily_TextChanged);
                var textBox = _txtParentsSeniorCitizen;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtParentsSeniorCitizen = value;
                textBox = _txtParentsSeniorCitizen;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtParents
        {
            get
            {
                return _txtParents;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(txtSelfAndFamily_TextChanged);
                var textBox = _txtParents;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtParents = value;
                textBox = _txtParents;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSelfAndFamilySeniorCitizen
        {
            get
            {
                return _txtSelfAndFamilySeniorCitizen;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(txtSelfAndFamily_TextChanged);
                var textBox = _txtSelfAndFamilySeniorCitizen;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtSelfAndFamilySeniorCitizen = value;
                textBox = _txtSelfAndFamilySeniorCitizen;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSelfAndFamily
        {
            get
            {
                return _txtSelfAndFamily;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(txtSelfAndFamily_TextChanged);
                var textBox = _txtSelfAndFamily;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtSelfAndFamily = value;
                textBox = _txtSelfAndFamily;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual ComboBox cboParentsSeniorCitizenFlag
        {
            get
            {
                return _cboParentsSeniorCitizenFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(cboParentsSeniorCitizenFlag_SelectedIndexChanged);
                var comboBox = _cboParentsSeniorCitizenFlag;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged -= value2;
                }

                _cboParentsSeniorCitizenFlag = value;
                comboBox = _cboParentsSeniorCitizenFlag;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged += value2;
                }
            }
        }

        internal virtual ComboBox cboSeniorCitizenFlag
        {
            get
            {
                return _cboSeniorCitizenFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(cboSeniorCitizenFlag_SelectedIndexChanged);
                var comboBox = _cboSeniorCitizenFlag;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged -= value2;
                }

                _cboSeniorCitizenFlag = value;
                comboBox = _cboSeniorCitizenFlag;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged += value2;
                }
            }
        }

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

        internal virtual TextBox txtMedicalExpParentsSrCtzn
        {
            get
            {
                return _txtMedicalExpParentsSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                var textBox = _txtMedicalExpParentsSrCtzn;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtMedicalExpParentsSrCtzn = value;
                textBox = _txtMedicalExpParentsSrCtzn;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtPrevHlthChckUpParentsSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpParentsSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                var textBox = _txtPrevHlthChckUpParentsSrCtzn;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtPrevHlthChckUpParentsSrCtzn = value;
                textBox = _txtPrevHlthChckUpParentsSrCtzn;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtHlthInsPremParentsSrCtzn
        {
            get
            {
                return _txtHlthInsPremParentsSrCtzn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                var textBox = _txtHlthInsPremParentsSrCtzn;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtHlthInsPremParentsSrCtzn = value;
                textBox = _txtHlthInsPremParentsSrCtzn;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtPrevHlthChckUpParents
        {
            get
            {
                return _txtPrevHlthChckUpParents;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(txtHlthInsPremParents_TextChanged);
                var textBox = _txtPrevHlthChckUpParents;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtPrevHlthChckUpParents = value;
                textBox = _txtPrevHlthChckUpParents;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }
    }
}

using ElveTra;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.FpSpread sprITRDetails
        {
            get
            {
                return _sprITRDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler MouseDown = new System.Windows.Forms.MouseEventHandler(sprITRDetails_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprITRDetails_Advance);
                FarPoint.Win.Spread.ChangeEventHandler Change = new FarPoint.Win.Spread.ChangeEventHandler(sprITRDetails_Change);
                var withEventsField__sprITRDetails = _sprITRDetails;
                if (withEventsField__sprITRDetails != null)
                {
                    ((System.Windows.Forms.Control)withEventsField__sprITRDetails).MouseDown -= MouseDown;
                    withEventsField__sprITRDetails.Advance -= Advance;
                    withEventsField__sprITRDetails.Change -= Change;
                }

                _sprITRDetails = value;
                withEventsField__sprITRDetails = _sprITRDetails;
                if (withEventsField__sprITRDetails != null)
                {
                    ((System.Windows.Forms.Control)withEventsField__sprITRDetails).MouseDown += MouseDown;
                    withEventsField__sprITRDetails.Advance += Advance;
                    withEventsField__sprITRDetails.Change += Change;
                }
            }
        }

        internal virtual System.Windows.Forms.Button btnITRDetails
        {
            get
            {
                return _btnITRDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler Click = new System.EventHandler(btnITRDetails_Click);
                var withEventsField__btnITRDetails = _btnITRDetails;
                if (withEventsField__btnITRDetails != null)
                {
                    withEventsField__btnITRDetails.Click -= Click;
                }

                _btnITRDetails = value;
                withEventsField__btnITRDetails = _btnITRDetails;
                if (withEventsField__btnITRDetails != null)
                {
                    withEventsField__btnITRDetails.Click += Click;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprGST
        {
            get
            {
                return _sprGST;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler MouseDown = new System.Windows.Forms.MouseEventHandler(sprGST_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprGST_Advance);
                var withEventsField__sprGST = _sprGST;
                if (withEventsField__sprGST != null)
                {
                    ((System.Windows.Forms.Control)withEventsField__sprGST).MouseDown -= MouseDown;
                    withEventsField__sprGST.Advance -= Advance;
                }

                _sprGST = value;
                withEventsField__sprGST = _sprGST;
                if (withEventsField__sprGST != null)
                {
                    ((System.Windows.Forms.Control)withEventsField__sprGST).MouseDown += MouseDown;
                    withEventsField__sprGST.Advance += Advance;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprAuditReport
        {
            get
            {
                return _sprAuditReport;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler MouseDown = new System.Windows.Forms.MouseEventHandler(sprAuditReport_MouseDown);
                var withEventsField__sprAuditReport = _sprAuditReport;
                if (withEventsField__sprAuditReport != null)
                {
                    ((System.Windows.Forms.Control)withEventsField__sprAuditReport).MouseDown -= MouseDown;
                }

                _sprAuditReport = value;
                withEventsField__sprAuditReport = _sprAuditReport;
                if (withEventsField__sprAuditReport != null)
                {
                    ((System.Windows.Forms.Control)withEventsField__sprAuditReport).MouseDown += MouseDown;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeductionUs57iia
        {
            get
            {
                return _txtDeductionUs57iia;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler TextChanged = new System.EventHandler(txtExpensesSec57_TextChanged);
                var withEventsField__txtDeductionUs57iia = _txtDeductionUs57iia;
                if (withEventsField__txtDeductionUs57iia != null)
                {
                    withEventsField__txtDeductionUs57iia.TextChanged -= TextChanged;
                }

                _txtDeductionUs57iia = value;
                withEventsField__txtDeductionUs57iia = _txtDeductionUs57iia;
                if (withEventsField__txtDeductionUs57iia != null)
                {
                    withEventsField__txtDeductionUs57iia.TextChanged += TextChanged;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCG112A
        {
            get
            {
                return _sprCG112A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprCG112A_Advance);
                FarPoint.Win.Spread.ChangeEventHandler Change = new FarPoint.Win.Spread.ChangeEventHandler(sprCG112A_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditChange = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG112A_EditChange);
                System.Windows.Forms.MouseEventHandler MouseDown = new System.Windows.Forms.MouseEventHandler(sprCG112A_MouseDown);
                FarPoint.Win.Spread.EditorNotifyEventHandler ComboSelChange = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG112A_ComboSelChange);
                var withEventsField__sprCG112A = _sprCG112A;
                if (withEventsField__sprCG112A != null)
                {
                    withEventsField__sprCG112A.Advance -= Advance;
                    withEventsField__sprCG112A.Change -= Change;
                    withEventsField__sprCG112A.EditChange -= EditChange;
                    ((System.Windows.Forms.Control)withEventsField__sprCG112A).MouseDown -= MouseDown;
                    withEventsField__sprCG112A.ComboSelChange -= ComboSelChange;
                }

                _sprCG112A = value;
                withEventsField__sprCG112A = _sprCG112A;
                if (withEventsField__sprCG112A != null)
                {
                    withEventsField__sprCG112A.Advance += Advance;
                    withEventsField__sprCG112A.Change += Change;
                    withEventsField__sprCG112A.EditChange += EditChange;
                    ((System.Windows.Forms.Control)withEventsField__sprCG112A).MouseDown += MouseDown;
                    withEventsField__sprCG112A.ComboSelChange += ComboSelChange;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCG115AD
        {
            get
            {
                return _sprCG115AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler Change = new FarPoint.Win.Spread.ChangeEventHandler(sprCG115AD_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditChange = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG115AD_EditChange);
                FarPoint.Win.Spread.AdvanceEventHandler Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprCG115AD_Advance);
                System.Windows.Forms.MouseEventHandler MouseDown = new System.Windows.Forms.MouseEventHandler(sprCG115AD_MouseDown);
                FarPoint.Win.Spread.EditorNotifyEventHandler ComboSelChange = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG115AD_ComboSelChange);
                var withEventsField__sprCG115AD = _sprCG115AD;
                if (withEventsField__sprCG115AD != null)
                {
                    withEventsField__sprCG115AD.Change -= Change;
                    withEventsField__sprCG115AD.EditChange -= EditChange;
                    withEventsField__sprCG115AD.Advance -= Advance;
                    ((System.Windows.Forms.Control)withEventsField__sprCG115AD).MouseDown -= MouseDown;
                    withEventsField__sprCG115AD.ComboSelChange -= ComboSelChange;
                }

                _sprCG115AD = value;
                withEventsField__sprCG115AD = _sprCG115AD;
                if (withEventsField__sprCG115AD != null)
                {
                    withEventsField__sprCG115AD.Change += Change;
                    withEventsField__sprCG115AD.EditChange += EditChange;
                    withEventsField__sprCG115AD.Advance += Advance;
                    ((System.Windows.Forms.Control)withEventsField__sprCG115AD).MouseDown += MouseDown;
                    withEventsField__sprCG115AD.ComboSelChange += ComboSelChange;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboIncDclrdUs
        {
            get
            {
                return _cboIncDclrdUs;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler SelectedIndexChanged = new System.EventHandler(cboIncDclrdUs_SelectedIndexChanged);
                var withEventsField__cboIncDclrdUs = _cboIncDclrdUs;
                if (withEventsField__cboIncDclrdUs != null)
                {
                    withEventsField__cboIncDclrdUs.SelectedIndexChanged -= SelectedIndexChanged;
                }

                _cboIncDclrdUs = value;
                withEventsField__cboIncDclrdUs = _cboIncDclrdUs;
                if (withEventsField__cboIncDclrdUs != null)
                {
                    withEventsField__cboIncDclrdUs.SelectedIndexChanged += SelectedIndexChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtParentsSeniorCitizen
        {
            get
            {
                return _txtParentsSeniorCitizen;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler TextChanged = new System.EventHandler(txtSelfAndFamily_TextChanged);
                var withEventsField__txtParentsSeniorCitizen = _txtParentsSeniorCitizen;
                if (withEventsField__txtParentsSeniorCitizen != null)
                {
                    withEventsField__txtParentsSeniorCitizen.TextChanged -= TextChanged;
                }

                _txtParentsSeniorCitizen = value;
                withEventsField__txtParentsSeniorCitizen = _txtParentsSeniorCitizen;
                if (withEventsField__txtParentsSeniorCitizen != null)
                {
                    withEventsField__txtParentsSeniorCitizen.TextChanged += TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtParents
        {
            get
            {
                return _txtParents;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler TextChanged = new System.EventHandler(txtSelfAndFamily_TextChanged);
                var withEventsField__txtParents = _txtParents;
                if (withEventsField__txtParents != null)
                {
                    withEventsField__txtParents.TextChanged -= TextChanged;
                }

                _txtParents = value;
                withEventsField__txtParents = _txtParents;
                if (withEventsField__txtParents != null)
                {
                    withEventsField__txtParents.TextChanged += TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSelfAndFamilySeniorCitizen
        {
            get
            {
                return _txtSelfAndFamilySeniorCitizen;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler TextChanged = new System.EventHandler(txtSelfAndFamily_TextChanged);
                var withEventsField__txtSelfAndFamilySeniorCitizen = _txtSelfAndFamilySeniorCitizen;
                if (withEventsField__txtSelfAndFamilySeniorCitizen != null)
                {
                    withEventsField__txtSelfAndFamilySeniorCitizen.TextChanged -= TextChanged;
                }

                _txtSelfAndFamilySeniorCitizen = value;
                withEventsField__txtSelfAndFamilySeniorCitizen = _txtSelfAndFamilySeniorCitizen;
                if (withEventsField__txtSelfAndFamilySeniorCitizen != null)
                {
                    withEventsField__txtSelfAndFamilySeniorCitizen.TextChanged += TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSelfAndFamily
        {
            get
            {
                return _txtSelfAndFamily;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler TextChanged = new System.EventHandler(txtSelfAndFamily_TextChanged);
                var withEventsField__txtSelfAndFamily = _txtSelfAndFamily;
                if (withEventsField__txtSelfAndFamily != null)
                {
                    withEventsField__txtSelfAndFamily.TextChanged -= TextChanged;
                }

                _txtSelfAndFamily = value;
                withEventsField__txtSelfAndFamily = _txtSelfAndFamily;
                if (withEventsField__txtSelfAndFamily != null)
                {
                    withEventsField__txtSelfAndFamily.TextChanged += TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboParentsSeniorCitizenFlag
        {
            get
            {
                return _cboParentsSeniorCitizenFlag;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler SelectedIndexChanged = new System.EventHandler(cboParentsSeniorCitizenFlag_SelectedIndexChanged);
                var withEventsField__cboParentsSeniorCitizenFlag = _cboParentsSeniorCitizenFlag;
                if (withEventsField__cboParentsSeniorCitizenFlag != null)
                {
                    withEventsField__cboParentsSeniorCitizenFlag.SelectedIndexChanged -= SelectedIndexChanged;
                }

                _cboParentsSeniorCitizenFlag = value;
                withEventsField__cboParentsSeniorCitizenFlag = _cboParentsSeniorCitizenFlag;
                if (withEventsField__cboParentsSeniorCitizenFlag != null)
                {
                    withEventsField__cboParentsSeniorCitizenFlag.SelectedIndexChanged += SelectedIndexChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboSeniorCitizenFlag
        {
            get
            {
                return _cboSeniorCitizenFlag;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler SelectedIndexChanged = new System.EventHandler(cboSeniorCitizenFlag_SelectedIndexChanged);
                var withEventsField__cboSeniorCitizenFlag = _cboSeniorCitizenFlag;
                if (withEventsField__cboSeniorCitizenFlag != null)
                {
                    withEventsField__cboSeniorCitizenFlag.SelectedIndexChanged -= SelectedIndexChanged;
                }

                _cboSeniorCitizenFlag = value;
                withEventsField__cboSeniorCitizenFlag = _cboSeniorCitizenFlag;
                if (withEventsField__cboSeniorCitizenFlag != null)
                {
                    withEventsField__cboSeniorCitizenFlag.SelectedIndexChanged += SelectedIndexChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtMedicalExpParentsSrCtzn
        {
            get
            {
                return _txtMedicalExpParentsSrCtzn;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler TextChanged = new System.EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                var withEventsField__txtMedicalExpParentsSrCtzn = _txtMedicalExpParentsSrCtzn;
                if (withEventsField__txtMedicalExpParentsSrCtzn != null)
                {
                    withEventsField__txtMedicalExpParentsSrCtzn.TextChanged -= TextChanged;
                }

                _txtMedicalExpParentsSrCtzn = value;
                withEventsField__txtMedicalExpParentsSrCtzn = _txtMedicalExpParentsSrCtzn;
                if (withEventsField__txtMedicalExpParentsSrCtzn != null)
                {
                    withEventsField__txtMedicalExpParentsSrCtzn.TextChanged += TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParentsSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpParentsSrCtzn;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler TextChanged = new System.EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                var withEventsField__txtPrevHlthChckUpParentsSrCtzn = _txtPrevHlthChckUpParentsSrCtzn;
                if (withEventsField__txtPrevHlthChckUpParentsSrCtzn != null)
                {
                    withEventsField__txtPrevHlthChckUpParentsSrCtzn.TextChanged -= TextChanged;
                }

                _txtPrevHlthChckUpParentsSrCtzn = value;
                withEventsField__txtPrevHlthChckUpParentsSrCtzn = _txtPrevHlthChckUpParentsSrCtzn;
                if (withEventsField__txtPrevHlthChckUpParentsSrCtzn != null)
                {
                    withEventsField__txtPrevHlthChckUpParentsSrCtzn.TextChanged += TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHlthInsPremParentsSrCtzn
        {
            get
            {
                return _txtHlthInsPremParentsSrCtzn;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler TextChanged = new System.EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                var withEventsField__txtHlthInsPremParentsSrCtzn = _txtHlthInsPremParentsSrCtzn;
                if (withEventsField__txtHlthInsPremParentsSrCtzn != null)
                {
                    withEventsField__txtHlthInsPremParentsSrCtzn.TextChanged -= TextChanged;
                }

                _txtHlthInsPremParentsSrCtzn = value;
                withEventsField__txtHlthInsPremParentsSrCtzn = _txtHlthInsPremParentsSrCtzn;
                if (withEventsField__txtHlthInsPremParentsSrCtzn != null)
                {
                    withEventsField__txtHlthInsPremParentsSrCtzn.TextChanged += TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParents
        {
            get
            {
                return _txtPrevHlthChckUpParents;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler TextChanged = new System.EventHandler(txtHlthInsPremParents_TextChanged);
                var withEventsField__txtPrevHlthChckUpParents = _txtPrevHlthChckUpParents;
                if (withEventsField__txtPrevHlthChckUpParents != null)
                {
                    withEventsField__txtPrevHlthChckUpParents.TextChanged -= TextChanged;
                }

                _txtPrevHlthChckUpParents = value;
                withEventsField__txtPrevHlthChckUpParents = _txtPrevHlthChckUpParents;
                if (withEventsField__txtPrevHlthChckUpParents != null)
                {
                    withEventsField__txtPrevHlthChckUpParents.TextChanged += TextChanged;
                }
            }
        }
    }
}

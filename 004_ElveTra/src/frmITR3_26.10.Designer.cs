namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprGST")]
        private FarPoint.Win.Spread.FpSpread _sprGST;

        internal virtual FarPoint.Win.Spread.FpSpread sprGST
        {
            get
            {
                return _sprGST;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(sprGST_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprGST_Advance);
                if (_sprGST != null)
                {
                    _sprGST.MouseDown -= MouseEventHandler1;
                    _sprGST.Advance -= AdvanceEventHandler1;
                }

                _sprGST = value;
                if (_sprGST != null)
                {
                    _sprGST.MouseDown += MouseEventHandler1;
                    _sprGST.Advance += AdvanceEventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprGST_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprGST_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprGST_Sheet1
        {
            get
            {
                return _sprGST_Sheet1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprGST_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label329")]
        private System.Windows.Forms.Label _Label329;

        internal virtual System.Windows.Forms.Label Label329
        {
            get
            {
                return _Label329;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label329 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label217")]
        private System.Windows.Forms.Label _Label217;

        internal virtual System.Windows.Forms.Label Label217
        {
            get
            {
                return _Label217;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label217 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtDeemedTot115JC")]
        private System.Windows.Forms.TextBox _txtDeemedTot115JC;

        internal virtual System.Windows.Forms.TextBox txtDeemedTot115JC
        {
            get
            {
                return _txtDeemedTot115JC;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtDeemedTot115JC = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprAuditReport")]
        private FarPoint.Win.Spread.FpSpread _sprAuditReport;

        internal virtual FarPoint.Win.Spread.FpSpread sprAuditReport
        {
            get
            {
                return _sprAuditReport;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(sprAuditReport_MouseDown);
                if (_sprAuditReport != null)
                {
                    _sprAuditReport.MouseDown -= MouseEventHandler1;
                }

                _sprAuditReport = value;
                if (_sprAuditReport != null)
                {
                    _sprAuditReport.MouseDown += MouseEventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprAuditReport_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprAuditReport_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprAuditReport_Sheet1
        {
            get
            {
                return _sprAuditReport_Sheet1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprAuditReport_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label6")]
        private System.Windows.Forms.Label _Label6;

        internal virtual System.Windows.Forms.Label Label6
        {
            get
            {
                return _Label6;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label6 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtDeductionUs57iia")]
        private System.Windows.Forms.TextBox _txtDeductionUs57iia;

        internal virtual System.Windows.Forms.TextBox txtDeductionUs57iia
        {
            get
            {
                return _txtDeductionUs57iia;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(txtExpensesSec57_TextChanged);
                if (_txtDeductionUs57iia != null)
                {
                    _txtDeductionUs57iia.TextChanged -= EventHandler1;
                }

                _txtDeductionUs57iia = value;
                if (_txtDeductionUs57iia != null)
                {
                    _txtDeductionUs57iia.TextChanged += EventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label224")]
        private System.Windows.Forms.Label _Label224;

        internal virtual System.Windows.Forms.Label Label224
        {
            get
            {
                return _Label224;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label224 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("TabPage30")]
        private System.Windows.Forms.TabPage _TabPage30;

        internal virtual System.Windows.Forms.TabPage TabPage30
        {
            get
            {
                return _TabPage30;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage30 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("TabPage31")]
        private System.Windows.Forms.TabPage _TabPage31;

        internal virtual System.Windows.Forms.TabPage TabPage31
        {
            get
            {
                return _TabPage31;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage31 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprCG112A")]
        private FarPoint.Win.Spread.FpSpread _sprCG112A;

        internal virtual FarPoint.Win.Spread.FpSpread sprCG112A
        {
            get
            {
                return _sprCG112A;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprCG112A_Advance);
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler1 = new FarPoint.Win.Spread.ChangeEventHandler(sprCG112A_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG112A_EditChange);
                System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(sprCG112A_MouseDown);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG112A_ComboSelChange);
                if (_sprCG112A != null)
                {
                    _sprCG112A.Advance -= AdvanceEventHandler1;
                    _sprCG112A.Change -= ChangeEventHandler1;
                    _sprCG112A.EditChange -= EditorNotifyEventHandler1;
                    _sprCG112A.MouseDown -= MouseEventHandler1;
                    _sprCG112A.ComboSelChange -= EditorNotifyEventHandler2;
                }

                _sprCG112A = value;
                if (_sprCG112A != null)
                {
                    _sprCG112A.Advance += AdvanceEventHandler1;
                    _sprCG112A.Change += ChangeEventHandler1;
                    _sprCG112A.EditChange += EditorNotifyEventHandler1;
                    _sprCG112A.MouseDown += MouseEventHandler1;
                    _sprCG112A.ComboSelChange += EditorNotifyEventHandler2;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprCG115AD_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprCG115AD_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1
        {
            get
            {
                return _sprCG115AD_Sheet1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCG115AD_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprCG115AD")]
        private FarPoint.Win.Spread.FpSpread _sprCG115AD;

        internal virtual FarPoint.Win.Spread.FpSpread sprCG115AD
        {
            get
            {
                return _sprCG115AD;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler1 = new FarPoint.Win.Spread.ChangeEventHandler(sprCG115AD_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG115AD_EditChange);
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprCG115AD_Advance);
                System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(sprCG115AD_MouseDown);
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG115AD_ComboSelChange);
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.Change -= ChangeEventHandler1;
                    _sprCG115AD.EditChange -= EditorNotifyEventHandler1;
                    _sprCG115AD.Advance -= AdvanceEventHandler1;
                    _sprCG115AD.MouseDown -= MouseEventHandler1;
                    _sprCG115AD.ComboSelChange -= EditorNotifyEventHandler2;
                }

                _sprCG115AD = value;
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.Change += ChangeEventHandler1;
                    _sprCG115AD.EditChange += EditorNotifyEventHandler1;
                    _sprCG115AD.Advance += AdvanceEventHandler1;
                    _sprCG115AD.MouseDown += MouseEventHandler1;
                    _sprCG115AD.ComboSelChange += EditorNotifyEventHandler2;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("sprCG112A_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprCG112A_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1
        {
            get
            {
                return _sprCG112A_Sheet1;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCG112A_Sheet1 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label408")]
        private System.Windows.Forms.Label _Label408;

        internal virtual System.Windows.Forms.Label Label408
        {
            get
            {
                return _Label408;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label408 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label409")]
        private System.Windows.Forms.Label _Label409;

        internal virtual System.Windows.Forms.Label Label409
        {
            get
            {
                return _Label409;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label409 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("cboInterstAOPFlag")]
        private System.Windows.Forms.ComboBox _cboInterstAOPFlag;

        internal virtual System.Windows.Forms.ComboBox cboInterstAOPFlag
        {
            get
            {
                return _cboInterstAOPFlag;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboInterstAOPFlag = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label257")]
        private System.Windows.Forms.Label _Label257;

        internal virtual System.Windows.Forms.Label Label257
        {
            get
            {
                return _Label257;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label257 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label288")]
        private System.Windows.Forms.Label _Label288;

        internal virtual System.Windows.Forms.Label Label288
        {
            get
            {
                return _Label288;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label288 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label300")]
        private System.Windows.Forms.Label _Label300;

        internal virtual System.Windows.Forms.Label Label300
        {
            get
            {
                return _Label300;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label300 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label382")]
        private System.Windows.Forms.Label _Label382;

        internal virtual System.Windows.Forms.Label Label382
        {
            get
            {
                return _Label382;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label382 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label381")]
        private System.Windows.Forms.Label _Label381;

        internal virtual System.Windows.Forms.Label Label381
        {
            get
            {
                return _Label381;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label381 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label380")]
        private System.Windows.Forms.Label _Label380;

        internal virtual System.Windows.Forms.Label Label380
        {
            get
            {
                return _Label380;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label380 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("cboAgrOFAllPayMade")]
        private System.Windows.Forms.ComboBox _cboAgrOFAllPayMade;

        internal virtual System.Windows.Forms.ComboBox cboAgrOFAllPayMade
        {
            get
            {
                return _cboAgrOFAllPayMade;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboAgrOFAllPayMade = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("cboAgrOFAllAmtsRcvd")]
        private System.Windows.Forms.ComboBox _cboAgrOFAllAmtsRcvd;

        internal virtual System.Windows.Forms.ComboBox cboAgrOFAllAmtsRcvd
        {
            get
            {
                return _cboAgrOFAllAmtsRcvd;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboAgrOFAllAmtsRcvd = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("cboTotalSalesExcOneCr")]
        private System.Windows.Forms.ComboBox _cboTotalSalesExcOneCr;

        internal virtual System.Windows.Forms.ComboBox cboTotalSalesExcOneCr
        {
            get
            {
                return _cboTotalSalesExcOneCr;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboTotalSalesExcOneCr = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("cboIncDclrdUs")]
        private System.Windows.Forms.ComboBox _cboIncDclrdUs;

        internal virtual System.Windows.Forms.ComboBox cboIncDclrdUs
        {
            get
            {
                return _cboIncDclrdUs;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(cboIncDclrdUs_SelectedIndexChanged);
                if (_cboIncDclrdUs != null)
                {
                    _cboIncDclrdUs.SelectedIndexChanged -= EventHandler1;
                }

                _cboIncDclrdUs = value;
                if (_cboIncDclrdUs != null)
                {
                    _cboIncDclrdUs.SelectedIndexChanged += EventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtAudFrmAadhaar")]
        private System.Windows.Forms.TextBox _txtAudFrmAadhaar;

        internal virtual System.Windows.Forms.TextBox txtAudFrmAadhaar
        {
            get
            {
                return _txtAudFrmAadhaar;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAudFrmAadhaar = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label383")]
        private System.Windows.Forms.Label _Label383;

        internal virtual System.Windows.Forms.Label Label383
        {
            get
            {
                return _Label383;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label383 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtParentsSeniorCitizen")]
        private System.Windows.Forms.TextBox _txtParentsSeniorCitizen;

        internal virtual System.Windows.Forms.TextBox txtParentsSeniorCitizen
        {
            get
            {
                return _txtParentsSeniorCitizen;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(txtSelfAndFamily_TextChanged);
                if (_txtParentsSeniorCitizen != null)
                {
                    _txtParentsSeniorCitizen.TextChanged -= EventHandler1;
                }

                _txtParentsSeniorCitizen = value;
                if (_txtParentsSeniorCitizen != null)
                {
                    _txtParentsSeniorCitizen.TextChanged += EventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtParents")]
        private System.Windows.Forms.TextBox _txtParents;

        internal virtual System.Windows.Forms.TextBox txtParents
        {
            get
            {
                return _txtParents;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(txtSelfAndFamily_TextChanged);
                if (_txtParents != null)
                {
                    _txtParents.TextChanged -= EventHandler1;
                }

                _txtParents = value;
                if (_txtParents != null)
                {
                    _txtParents.TextChanged += EventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtSelfAndFamilySeniorCitizen")]
        private System.Windows.Forms.TextBox _txtSelfAndFamilySeniorCitizen;

        internal virtual System.Windows.Forms.TextBox txtSelfAndFamilySeniorCitizen
        {
            get
            {
                return _txtSelfAndFamilySeniorCitizen;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(txtSelfAndFamily_TextChanged);
                if (_txtSelfAndFamilySeniorCitizen != null)
                {
                    _txtSelfAndFamilySeniorCitizen.TextChanged -= EventHandler1;
                }

                _txtSelfAndFamilySeniorCitizen = value;
                if (_txtSelfAndFamilySeniorCitizen != null)
                {
                    _txtSelfAndFamilySeniorCitizen.TextChanged += EventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtSelfAndFamily")]
        private System.Windows.Forms.TextBox _txtSelfAndFamily;

        internal virtual System.Windows.Forms.TextBox txtSelfAndFamily
        {
            get
            {
                return _txtSelfAndFamily;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(txtSelfAndFamily_TextChanged);
                if (_txtSelfAndFamily != null)
                {
                    _txtSelfAndFamily.TextChanged -= EventHandler1;
                }

                _txtSelfAndFamily = value;
                if (_txtSelfAndFamily != null)
                {
                    _txtSelfAndFamily.TextChanged += EventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("cboParentsSeniorCitizenFlag")]
        private System.Windows.Forms.ComboBox _cboParentsSeniorCitizenFlag;

        internal virtual System.Windows.Forms.ComboBox cboParentsSeniorCitizenFlag
        {
            get
            {
                return _cboParentsSeniorCitizenFlag;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(cboParentsSeniorCitizenFlag_SelectedIndexChanged);
                if (_cboParentsSeniorCitizenFlag != null)
                {
                    _cboParentsSeniorCitizenFlag.SelectedIndexChanged -= EventHandler1;
                }

                _cboParentsSeniorCitizenFlag = value;
                if (_cboParentsSeniorCitizenFlag != null)
                {
                    _cboParentsSeniorCitizenFlag.SelectedIndexChanged += EventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("cboSeniorCitizenFlag")]
        private System.Windows.Forms.ComboBox _cboSeniorCitizenFlag;

        internal virtual System.Windows.Forms.ComboBox cboSeniorCitizenFlag
        {
            get
            {
                return _cboSeniorCitizenFlag;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(cboSeniorCitizenFlag_SelectedIndexChanged);
                if (_cboSeniorCitizenFlag != null)
                {
                    _cboSeniorCitizenFlag.SelectedIndexChanged -= EventHandler1;
                }

                _cboSeniorCitizenFlag = value;
                if (_cboSeniorCitizenFlag != null)
                {
                    _cboSeniorCitizenFlag.SelectedIndexChanged += EventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtEligibleAmountOfDedn")]
        private System.Windows.Forms.TextBox _txtEligibleAmountOfDedn;

        internal virtual System.Windows.Forms.TextBox txtEligibleAmountOfDedn
        {
            get
            {
                return _txtEligibleAmountOfDedn;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtEligibleAmountOfDedn = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("Label180")]
        private System.Windows.Forms.Label _Label180;

        internal virtual System.Windows.Forms.Label Label180
        {
            get
            {
                return _Label180;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label180 = value;
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtMedicalExpParentsSrCtzn")]
        private System.Windows.Forms.TextBox _txtMedicalExpParentsSrCtzn;

        internal virtual System.Windows.Forms.TextBox txtMedicalExpParentsSrCtzn
        {
            get
            {
                return _txtMedicalExpParentsSrCtzn;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                if (_txtMedicalExpParentsSrCtzn != null)
                {
                    _txtMedicalExpParentsSrCtzn.TextChanged -= EventHandler1;
                }

                _txtMedicalExpParentsSrCtzn = value;
                if (_txtMedicalExpParentsSrCtzn != null)
                {
                    _txtMedicalExpParentsSrCtzn.TextChanged += EventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPrevHlthChckUpParentsSrCtzn")]
        private System.Windows.Forms.TextBox _txtPrevHlthChckUpParentsSrCtzn;

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParentsSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpParentsSrCtzn;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                if (_txtPrevHlthChckUpParentsSrCtzn != null)
                {
                    _txtPrevHlthChckUpParentsSrCtzn.TextChanged -= EventHandler1;
                }

                _txtPrevHlthChckUpParentsSrCtzn = value;
                if (_txtPrevHlthChckUpParentsSrCtzn != null)
                {
                    _txtPrevHlthChckUpParentsSrCtzn.TextChanged += EventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtHlthInsPremParentsSrCtzn")]
        private System.Windows.Forms.TextBox _txtHlthInsPremParentsSrCtzn;

        internal virtual System.Windows.Forms.TextBox txtHlthInsPremParentsSrCtzn
        {
            get
            {
                return _txtHlthInsPremParentsSrCtzn;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(txtHlthInsPremParentsSrCtzn_TextChanged);
                if (_txtHlthInsPremParentsSrCtzn != null)
                {
                    _txtHlthInsPremParentsSrCtzn.TextChanged -= EventHandler1;
                }

                _txtHlthInsPremParentsSrCtzn = value;
                if (_txtHlthInsPremParentsSrCtzn != null)
                {
                    _txtHlthInsPremParentsSrCtzn.TextChanged += EventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPrevHlthChckUpParents")]
        private System.Windows.Forms.TextBox _txtPrevHlthChckUpParents;

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParents
        {
            get
            {
                return _txtPrevHlthChckUpParents;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(txtHlthInsPremParents_TextChanged);
                if (_txtPrevHlthChckUpParents != null)
                {
                    _txtPrevHlthChckUpParents.TextChanged -= EventHandler1;
                }

                _txtPrevHlthChckUpParents = value;
                if (_txtPrevHlthChckUpParents != null)
                {
                    _txtPrevHlthChckUpParents.TextChanged += EventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtHlthInsPremParents")]
        private System.Windows.Forms.TextBox _txtHlthInsPremParents;

        internal virtual System.Windows.Forms.TextBox txtHlthInsPremParents
        {
            get
            {
                return _txtHlthInsPremParents;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(txtHlthInsPremParents_TextChanged);
                if (_txtHlthInsPremParents != null)
                {
                    _txtHlthInsPremParents.TextChanged -= EventHandler1;
                }

                _txtHlthInsPremParents = value;
                if (_txtHlthInsPremParents != null)
                {
                    _txtHlthInsPremParents.TextChanged += EventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtMedicalExpSlfFamSrCtzn")]
        private System.Windows.Forms.TextBox _txtMedicalExpSlfFamSrCtzn;

        internal virtual System.Windows.Forms.TextBox txtMedicalExpSlfFamSrCtzn
        {
            get
            {
                return _txtMedicalExpSlfFamSrCtzn;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(txtHlthInsPremSlfFamSrCtzn_TextChanged);
                if (_txtMedicalExpSlfFamSrCtzn != null)
                {
                    _txtMedicalExpSlfFamSrCtzn.TextChanged -= EventHandler1;
                }

                _txtMedicalExpSlfFamSrCtzn = value;
                if (_txtMedicalExpSlfFamSrCtzn != null)
                {
                    _txtMedicalExpSlfFamSrCtzn.TextChanged += EventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPrevHlthChckUpSlfFamSrCtzn")]
        private System.Windows.Forms.TextBox _txtPrevHlthChckUpSlfFamSrCtzn;

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFamSrCtzn
        {
            get
            {
                return _txtPrevHlthChckUpSlfFamSrCtzn;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(txtHlthInsPremSlfFamSrCtzn_TextChanged);
                if (_txtPrevHlthChckUpSlfFamSrCtzn != null)
                {
                    _txtPrevHlthChckUpSlfFamSrCtzn.TextChanged -= EventHandler1;
                }

                _txtPrevHlthChckUpSlfFamSrCtzn = value;
                if (_txtPrevHlthChckUpSlfFamSrCtzn != null)
                {
                    _txtPrevHlthChckUpSlfFamSrCtzn.TextChanged += EventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtHlthInsPremSlfFamSrCtzn")]
        private System.Windows.Forms.TextBox _txtHlthInsPremSlfFamSrCtzn;

        internal virtual System.Windows.Forms.TextBox txtHlthInsPremSlfFamSrCtzn
        {
            get
            {
                return _txtHlthInsPremSlfFamSrCtzn;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(txtHlthInsPremSlfFamSrCtzn_TextChanged);
                if (_txtHlthInsPremSlfFamSrCtzn != null)
                {
                    _txtHlthInsPremSlfFamSrCtzn.TextChanged -= EventHandler1;
                }

                _txtHlthInsPremSlfFamSrCtzn = value;
                if (_txtHlthInsPremSlfFamSrCtzn != null)
                {
                    _txtHlthInsPremSlfFamSrCtzn.TextChanged += EventHandler1;
                }
            }
        }

        [global::System.Runtime.CompilerServices.AccessedThroughProperty("txtPrevHlthChckUpSlfFam")]
        private System.Windows.Forms.TextBox _txtPrevHlthChckUpSlfFam;

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFam
        {
            get
            {
                return _txtPrevHlthChckUpSlfFam;
            }

            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler1 = new System.EventHandler(txtHealthInsPremSlfFam_TextChanged);
                if (_txtPrevHlthChckUpSlfFam != null)
                {
                    _txtPrevHlthChckUpSlfFam.TextChanged -= EventHandler1;
                }

                _txtPrevHlthChckUpSlfFam = value;
                if (_txtPrevHlthChckUpSlfFam != null)
                {
                    _txtPrevHlthChckUpSlfFam.TextChanged += EventHandler1;
                }
            }
        }
    }
}

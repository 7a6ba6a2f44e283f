using System;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        private FarPoint.Win.Spread.SheetView _sprExmpIncomeUS1021_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprExmpIncomeUS1021_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprExmpIncomeUS1021_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprExmpIncomeUS1021_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprExmptIncomeUS1023C;

        internal virtual FarPoint.Win.Spread.FpSpread sprExmptIncomeUS1023C
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprExmptIncomeUS1023C;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprExmptIncomeUS1023C_Advance;
                FarPoint.Win.Spread.ChangeEventHandler obj1 = sprExmptIncomeUS1023C_Change;
                EventHandler obj2 = sprExmptIncomeUS1023C_MouseHover;
                if (_sprExmptIncomeUS1023C is not null)
                {
                    _sprExmptIncomeUS1023C.Advance -= obj;
                    _sprExmptIncomeUS1023C.Change -= obj1;
                    _sprExmptIncomeUS1023C.MouseHover -= obj2;
                }

                _sprExmptIncomeUS1023C = value;
                if (_sprExmptIncomeUS1023C is not null)
                {
                    _sprExmptIncomeUS1023C.Advance += obj;
                    _sprExmptIncomeUS1023C.Change += obj1;
                    _sprExmptIncomeUS1023C.MouseHover += obj2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprExmptIncomeUS1023C_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprExmptIncomeUS1023C_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprExmptIncomeUS1023C_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprExmptIncomeUS1023C_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label373;

        internal virtual System.Windows.Forms.Label Label373
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label373;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label373 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIncChrgbleUS13B;

        internal virtual System.Windows.Forms.TextBox txtIncChrgbleUS13B
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtIncChrgbleUS13B;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvents_EventHandler = new EventHandler(txtGrossIncome_TextChanged);
                var withEvents_EventHandler1 = new EventHandler(txtt2TotIncNotPart7And11Abv_TextChanged);
                if (_txtIncChrgbleUS13B is not null)
                {
                    _txtIncChrgbleUS13B.TextChanged -= withEvents_EventHandler;
                    _txtIncChrgbleUS13B.TextChanged -= withEvents_EventHandler1;
                }

                _txtIncChrgbleUS13B = value;
                if (_txtIncChrgbleUS13B is not null)
                {
                    _txtIncChrgbleUS13B.TextChanged += withEvents_EventHandler;
                    _txtIncChrgbleUS13B.TextChanged += withEvents_EventHandler1;
                }
            }
        }

        private System.Windows.Forms.Label _Label687;

        internal virtual System.Windows.Forms.Label Label687
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label687;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label687 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprBankForeign;

        internal virtual FarPoint.Win.Spread.FpSpread sprBankForeign
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprBankForeign;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler obj = sprBankForeign_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprBankForeign_Advance;
                if (_sprBankForeign is not null)
                {
                    _sprBankForeign.MouseDown -= obj;
                    _sprBankForeign.Advance -= obj1;
                }

                _sprBankForeign = value;
                if (_sprBankForeign is not null)
                {
                    _sprBankForeign.MouseDown += obj;
                    _sprBankForeign.Advance += obj1;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprBankForeign_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprBankForeign_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprBankForeign_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label688;

        internal virtual System.Windows.Forms.Label Label688
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label688;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label688 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboSubStatus;

        internal virtual System.Windows.Forms.ComboBox cboSubStatus
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboSubStatus;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboSubStatus = value;
            }
        }

        private System.Windows.Forms.Label _Label206;

        internal virtual System.Windows.Forms.Label Label206
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label206;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label206 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtZipCode;

        internal virtual System.Windows.Forms.TextBox txtZipCode
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtZipCode;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtZipCode = value;
            }
        }

        private System.Windows.Forms.Label _Label689;

        internal virtual System.Windows.Forms.Label Label689
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label689;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label689 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtCountryCodeMobileNo2;

        internal virtual System.Windows.Forms.TextBox txtCountryCodeMobileNo2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCountryCodeMobileNo2;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCountryCodeMobileNo2 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtCountryCodeMobileNo1;

        internal virtual System.Windows.Forms.TextBox txtCountryCodeMobileNo1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCountryCodeMobileNo1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCountryCodeMobileNo1 = value;
            }
        }

        private System.Windows.Forms.Label _Label418;

        internal virtual System.Windows.Forms.Label Label418
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label418;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label418 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtInt234F;

        internal virtual System.Windows.Forms.TextBox txtInt234F
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtInt234F;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvents_EventHandler = new EventHandler(txtInt234A_TextChanged);
                if (_txtInt234F is not null)
                {
                    _txtInt234F.TextChanged -= withEvents_EventHandler;
                }

                _txtInt234F = value;
                if (_txtInt234F is not null)
                {
                    _txtInt234F.TextChanged += withEvents_EventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtInt234C;

        internal virtual System.Windows.Forms.TextBox txtInt234C
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtInt234C;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvents_EventHandler = new EventHandler(txtInt234A_TextChanged);
                if (_txtInt234C is not null)
                {
                    _txtInt234C.TextChanged -= withEvents_EventHandler;
                }

                _txtInt234C = value;
                if (_txtInt234C is not null)
                {
                    _txtInt234C.TextChanged += withEvents_EventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtInt234B;

        internal virtual System.Windows.Forms.TextBox txtInt234B
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtInt234B;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvents_EventHandler = new EventHandler(txtInt234A_TextChanged);
                if (_txtInt234B is not null)
                {
                    _txtInt234B.TextChanged -= withEvents_EventHandler;
                }

                _txtInt234B = value;
                if (_txtInt234B is not null)
                {
                    _txtInt234B.TextChanged += withEvents_EventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtInt234A;

        internal virtual System.Windows.Forms.TextBox txtInt234A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtInt234A;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvents_EventHandler = new EventHandler(txtInt234A_TextChanged);
                if (_txtInt234A is not null)
                {
                    _txtInt234A.TextChanged -= withEvents_EventHandler;
                }

                _txtInt234A = value;
                if (_txtInt234A is not null)
                {
                    _txtInt234A.TextChanged += withEvents_EventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label424;

        internal virtual System.Windows.Forms.Label Label424
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label424;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label424 = value;
            }
        }

        private System.Windows.Forms.Label _Label425;

        internal virtual System.Windows.Forms.Label Label425
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label425;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label425 = value;
            }
        }

        private System.Windows.Forms.Label _Label691;

        internal virtual System.Windows.Forms.Label Label691
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label691;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label691 = value;
            }
        }

        private System.Windows.Forms.Label _Label697;

        internal virtual System.Windows.Forms.Label Label697
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label697;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label697 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSpecificGrants;

        internal virtual System.Windows.Forms.TextBox txtSpecificGrants
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSpecificGrants;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvents_EventHandler = new EventHandler(txtGrantsReceivedFormGovt_TextChanged);
                if (_txtSpecificGrants is not null)
                {
                    _txtSpecificGrants.TextChanged -= withEvents_EventHandler;
                }

                _txtSpecificGrants = value;
                if (_txtSpecificGrants is not null)
                {
                    _txtSpecificGrants.TextChanged += withEvents_EventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprTDS16A_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS16A_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprTDS16A;

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprTDS16A;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprTDS16A_Advance;
                FarPoint.Win.Spread.ChangeEventHandler obj1 = sprTDS16A_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprTDS16A_EditChange;
                System.Windows.Forms.MouseEventHandler obj3 = sprTDS16A_MouseDown;
                EventHandler obj4 = sprTDS16A_Enter;
                EventHandler obj5 = sprTDS16A_Leave;
                if (_sprTDS16A is not null)
                {
                    _sprTDS16A.Advance -= obj;
                    _sprTDS16A.Change -= obj1;
                    _sprTDS16A.EditChange -= obj2;
                    _sprTDS16A.MouseDown -= obj3;
                    _sprTDS16A.Enter -= obj4;
                    _sprTDS16A.Leave -= obj5;
                }

                _sprTDS16A = value;
                if (_sprTDS16A is not null)
                {
                    _sprTDS16A.Advance += obj;
                    _sprTDS16A.Change += obj1;
                    _sprTDS16A.EditChange += obj2;
                    _sprTDS16A.MouseDown += obj3;
                    _sprTDS16A.Enter += obj4;
                    _sprTDS16A.Leave += obj5;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprTDS26QB_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprTDS26QB_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS26QB_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprTDS26QB;

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprTDS26QB;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprTDS26QB_Advance;
                FarPoint.Win.Spread.ChangeEventHandler obj1 = sprTDS26QB_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprTDS26QB_EditChange;
                System.Windows.Forms.MouseEventHandler obj3 = sprTDS26QB_MouseDown;
                EventHandler obj4 = sprTDS26QB_Enter;
                EventHandler obj5 = sprTDS26QB_Leave;
                if (_sprTDS26QB is not null)
                {
                    _sprTDS26QB.Advance -= obj;
                    _sprTDS26QB.Change -= obj1;
                    _sprTDS26QB.EditChange -= obj2;
                    _sprTDS26QB.MouseDown -= obj3;
                    _sprTDS26QB.Enter -= obj4;
                    _sprTDS26QB.Leave -= obj5;
                }

                _sprTDS26QB = value;
                if (_sprTDS26QB is not null)
                {
                    _sprTDS26QB.Advance += obj;
                    _sprTDS26QB.Change += obj1;
                    _sprTDS26QB.EditChange += obj2;
                    _sprTDS26QB.MouseDown += obj3;
                    _sprTDS26QB.Enter += obj4;
                    _sprTDS26QB.Leave += obj5;
                }
            }
        }

        private System.Windows.Forms.Button _btnSaveToComputation;

        internal virtual System.Windows.Forms.Button btnSaveToComputation
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnSaveToComputation;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvents_EventHandler = new EventHandler(btnSaveToComputation_Click);
                if (_btnSaveToComputation is not null)
                {
                    _btnSaveToComputation.Click -= withEvents_EventHandler;
                }

                _btnSaveToComputation = value;
                if (_btnSaveToComputation is not null)
                {
                    _btnSaveToComputation.Click += withEvents_EventHandler;
                }
            }
        }

        private System.Windows.Forms.ComboBox _cboProjectOrInstDtlsFlg;

        internal virtual System.Windows.Forms.ComboBox cboProjectOrInstDtlsFlg
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboProjectOrInstDtlsFlg;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboProjectOrInstDtlsFlg = value;
            }
        }

        private System.Windows.Forms.Label _Label686;

        internal virtual System.Windows.Forms.Label Label686
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label686;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label686 = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprRegApprUnderITADtls_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprRegApprUnderITADtls_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprRegApprUnderITADtls_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprRegApprUnderITADtls_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprRegApprUnderITADtls;

        internal virtual FarPoint.Win.Spread.FpSpread sprRegApprUnderITADtls
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprRegApprUnderITADtls;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler obj = sprRegApprUnderITADtls_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprRegApprUnderITADtls_Advance;
                if (_sprRegApprUnderITADtls is not null)
                {
                    _sprRegApprUnderITADtls.MouseDown -= obj;
                    _sprRegApprUnderITADtls.Advance -= obj1;
                }

                _sprRegApprUnderITADtls = value;
                if (_sprRegApprUnderITADtls is not null)
                {
                    _sprRegApprUnderITADtls.MouseDown += obj;
                    _sprRegApprUnderITADtls.Advance += obj1;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprRegApprUnderOthITADtls_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprRegApprUnderOthITADtls_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprRegApprUnderOthITADtls_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprRegApprUnderOthITADtls_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprRegApprUnderOthITADtls;

        internal virtual FarPoint.Win.Spread.FpSpread sprRegApprUnderOthITADtls
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprRegApprUnderOthITADtls;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler obj = sprRegApprUnderOthITADtls_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprRegApprUnderOthITADtls_Advance;
                if (_sprRegApprUnderOthITADtls is not null)
                {
                    _sprRegApprUnderOthITADtls.MouseDown -= obj;
                    _sprRegApprUnderOthITADtls.Advance -= obj1;
                }

                _sprRegApprUnderOthITADtls = value;
                if (_sprRegApprUnderOthITADtls is not null)
                {
                    _sprRegApprUnderOthITADtls.MouseDown += obj;
                    _sprRegApprUnderOthITADtls.Advance += obj1;
                }
            }
        }

        private System.Windows.Forms.Label _Label709;

        internal virtual System.Windows.Forms.Label Label709
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label709;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label709 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboSecExemptionClaimed;

        internal virtual System.Windows.Forms.ComboBox cboSecExemptionClaimed
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboSecExemptionClaimed;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvents_EventHandler = new EventHandler(cboSecExemptionClaimed_SelectedIndexChanged);
                if (_cboSecExemptionClaimed is not null)
                {
                    _cboSecExemptionClaimed.SelectedIndexChanged -= withEvents_EventHandler;
                }

                _cboSecExemptionClaimed = value;
                if (_cboSecExemptionClaimed is not null)
                {
                    _cboSecExemptionClaimed.SelectedIndexChanged += withEvents_EventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label710;

        internal virtual System.Windows.Forms.Label Label710
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label710;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label710 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtFax;

        internal virtual System.Windows.Forms.TextBox txtFax
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtFax;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFax = value;
            }
        }

        private System.Windows.Forms.Label _Label1;

        internal virtual System.Windows.Forms.Label Label1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage24;

        internal virtual System.Windows.Forms.TabPage TabPage24
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage24;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage24 = value;
            }
        }

        private System.Windows.Forms.Label _Label671;

        internal virtual System.Windows.Forms.Label Label671
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label671;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label671 = value;
            }
        }

        private System.Windows.Forms.Label _Label699;

        internal virtual System.Windows.Forms.Label Label699
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label699;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label699 = value;
            }
        }

        private System.Windows.Forms.Label _Label698;

        internal virtual System.Windows.Forms.Label Label698
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label698;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label698 = value;
            }
        }

        private System.Windows.Forms.Label _Label672;

        internal virtual System.Windows.Forms.Label Label672
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label672;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label672 = value;
            }
        }

        private System.Windows.Forms.Label _Label720;

        internal virtual System.Windows.Forms.Label Label720
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label720;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label720 = value;
            }
        }

        private System.Windows.Forms.Label _Label719;

        internal virtual System.Windows.Forms.Label Label719
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label719;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label719 = value;
            }
        }

        private System.Windows.Forms.Label _Label718;

        internal virtual System.Windows.Forms.Label Label718
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label718;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label718 = value;
            }
        }

        private System.Windows.Forms.Label _Label714;

        internal virtual System.Windows.Forms.Label Label714
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label714;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label714 = value;
            }
        }

        private System.Windows.Forms.Label _Label713;

        internal virtual System.Windows.Forms.Label Label713
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label713;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label713 = value;
            }
        }

        private System.Windows.Forms.Label _Label712;

        internal virtual System.Windows.Forms.Label Label712
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label712;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label712 = value;
            }
        }

        private System.Windows.Forms.Label _Label716;

        internal virtual System.Windows.Forms.Label Label716
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label716;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label716 = value;
            }
        }
    }
}

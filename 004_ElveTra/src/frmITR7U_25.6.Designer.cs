namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.ComboBox _cboChangeInAccounting;
        internal virtual System.Windows.Forms.ComboBox cboChangeInAccounting
        {
            get { return _cboChangeInAccounting; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboChangeInAccounting = value; }
        }
        private System.Windows.Forms.ComboBox _cboAccountingMethod;
        internal virtual System.Windows.Forms.ComboBox cboAccountingMethod
        {
            get { return _cboAccountingMethod; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboAccountingMethod = value; }
        }
        private System.Windows.Forms.TextBox _txtNoOfBranches;
        internal virtual System.Windows.Forms.TextBox txtNoOfBranches
        {
            get { return _txtNoOfBranches; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtNoOfBranches = value; }
        }
        private System.Windows.Forms.TabPage _TabPage14;
        internal virtual System.Windows.Forms.TabPage TabPage14
        {
            get { return _TabPage14; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _TabPage14 = value; }
        }
        private FarPoint.Win.Spread.FpSpread _sprCurrYearSetoff;
        internal virtual FarPoint.Win.Spread.FpSpread sprCurrYearSetoff
        {
            get { return _sprCurrYearSetoff; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprCurrYearSetoff_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprCurrYearSetoff_Change);
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change -= withEventsField__sprCurrYearSetoff_Change;
                }

                _sprCurrYearSetoff = value;
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change += withEventsField__sprCurrYearSetoff_Change;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprCurrYearSetoff_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1
        {
            get { return _sprCurrYearSetoff_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprCurrYearSetoff_Sheet1 = value; }
        }

        private System.Windows.Forms.Label _Label590;
        internal virtual System.Windows.Forms.Label Label590
        {
            get { return _Label590; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label590 = value; }
        }

        private System.Windows.Forms.Label _Label48;
        internal virtual System.Windows.Forms.Label Label48
        {
            get { return _Label48; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label48 = value; }
        }

        private System.Windows.Forms.Label _Label49;
        internal virtual System.Windows.Forms.Label Label49
        {
            get { return _Label49; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label49 = value; }
        }

        private System.Windows.Forms.Label _Label50;
        internal virtual System.Windows.Forms.Label Label50
        {
            get { return _Label50; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label50 = value; }
        }

        private System.Windows.Forms.TextBox _txtIncChargableSal;
        internal virtual System.Windows.Forms.TextBox txtIncChargableSal
        {
            get { return _txtIncChargableSal; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtIncChargableSal = value; }
        }

        private System.Windows.Forms.TextBox _txtTotalTDS16;
        internal virtual System.Windows.Forms.TextBox txtTotalTDS16
        {
            get { return _txtTotalTDS16; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTotalTDS16 = value; }
        }

        private System.Windows.Forms.Label _Label604;
        internal virtual System.Windows.Forms.Label Label604
        {
            get { return _Label604; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label604 = value; }
        }

        private System.Windows.Forms.Label _Label605;
        internal virtual System.Windows.Forms.Label Label605
        {
            get { return _Label605; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label605 = value; }
        }

        private System.Windows.Forms.Label _Label606;
        internal virtual System.Windows.Forms.Label Label606
        {
            get { return _Label606; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label606 = value; }
        }

        private System.Windows.Forms.Label _Label607;
        internal virtual System.Windows.Forms.Label Label607
        {
            get { return _Label607; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label607 = value; }
        }

        private System.Windows.Forms.Label _Label608;
        internal virtual System.Windows.Forms.Label Label608
        {
            get { return _Label608; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label608 = value; }
        }

        private System.Windows.Forms.Label _Label609;
        internal virtual System.Windows.Forms.Label Label609
        {
            get { return _Label609; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label609 = value; }
        }

        private System.Windows.Forms.Label _Label610;
        internal virtual System.Windows.Forms.Label Label610
        {
            get { return _Label610; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label610 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprTDS16;
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16
        {
            get { return _sprTDS16; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprTDS16_MouseDown = new System.Windows.Forms.MouseEventHandler(sprTDS16_MouseDown);
                if (_sprTDS16 != null)
                {
                    _sprTDS16.MouseDown -= withEventsField__sprTDS16_MouseDown;
                }

                _sprTDS16 = value;
                if (_sprTDS16 != null)
                {
                    _sprTDS16.MouseDown += withEventsField__sprTDS16_MouseDown;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprTDS16_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprTDS16_Sheet1
        {
            get { return _sprTDS16_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprTDS16_Sheet1 = value; }
        }

        private System.Windows.Forms.Label _Label611;
        internal virtual System.Windows.Forms.Label Label611
        {
            get { return _Label611; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label611 = value; }
        }

        private System.Windows.Forms.TextBox _txtTotalSATax;
        internal virtual System.Windows.Forms.TextBox txtTotalSATax
        {
            get { return _txtTotalSATax; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTotalSATax = value; }
        }

        private System.Windows.Forms.Label _Label616;
        internal virtual System.Windows.Forms.Label Label616
        {
            get { return _Label616; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label616 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprAdvanceTax;
        internal virtual FarPoint.Win.Spread.FpSpread sprAdvanceTax
        {
            get { return _sprAdvanceTax; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprAdvanceTax_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprAdvanceTax_Advance);
                var withEventsField__sprAdvanceTax_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprAdvanceTax_Change);
                var withEventsField__sprAdvanceTax_MouseDown = new System.Windows.Forms.MouseEventHandler(sprAdvanceTax_MouseDown);
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Advance -= withEventsField__sprAdvanceTax_Advance;
                    _sprAdvanceTax.Change -= withEventsField__sprAdvanceTax_Change;
                    _sprAdvanceTax.MouseDown -= withEventsField__sprAdvanceTax_MouseDown;
                }

                _sprAdvanceTax = value;
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Advance += withEventsField__sprAdvanceTax_Advance;
                    _sprAdvanceTax.Change += withEventsField__sprAdvanceTax_Change;
                    _sprAdvanceTax.MouseDown += withEventsField__sprAdvanceTax_MouseDown;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprAdvanceTax_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprAdvanceTax_Sheet1
        {
            get { return _sprAdvanceTax_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprAdvanceTax_Sheet1 = value; }
        }

        private System.Windows.Forms.TextBox _txtSellerTDS;
        internal virtual System.Windows.Forms.TextBox txtSellerTDS
        {
            get { return _txtSellerTDS; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtSellerTDS_TextChanged = new System.EventHandler(txtSellerTDS_TextChanged);
                if (_txtSellerTDS != null)
                {
                    _txtSellerTDS.TextChanged -= withEventsField__txtSellerTDS_TextChanged;
                }

                _txtSellerTDS = value;
                if (_txtSellerTDS != null)
                {
                    _txtSellerTDS.TextChanged += withEventsField__txtSellerTDS_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label614;
        internal virtual System.Windows.Forms.Label Label614
        {
            get { return _Label614; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label614 = value; }
        }

        private System.Windows.Forms.TextBox _txtTDS16A;
        internal virtual System.Windows.Forms.TextBox txtTDS16A
        {
            get { return _txtTDS16A; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtTDS16A_TextChanged = new System.EventHandler(txtTDS16A_TextChanged);
                if (_txtTDS16A != null)
                {
                    _txtTDS16A.TextChanged -= withEventsField__txtTDS16A_TextChanged;
                }

                _txtTDS16A = value;
                if (_txtTDS16A != null)
                {
                    _txtTDS16A.TextChanged += withEventsField__txtTDS16A_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label615;
        internal virtual System.Windows.Forms.Label Label615
        {
            get { return _Label615; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label615 = value; }
        }

        private System.Windows.Forms.Label _Label617;
        internal virtual System.Windows.Forms.Label Label617
        {
            get { return _Label617; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label617 = value; }
        }

        private System.Windows.Forms.Label _Label618;
        internal virtual System.Windows.Forms.Label Label618
        {
            get { return _Label618; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label618 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprTCS;
        internal virtual FarPoint.Win.Spread.FpSpread sprTCS
        {
            get { return _sprTCS; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprTCS_Advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprTCS_Advance);
                var withEventsField__sprTCS_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprTCS_Change);
                var withEventsField__sprTCS_MouseDown = new System.Windows.Forms.MouseEventHandler(sprTCS_MouseDown);
                var withEventsField__sprTCS_Enter = new System.EventHandler(sprTCS_Enter);
                var withEventsField__sprTCS_Leave = new System.EventHandler(sprTCS_Leave);
                var withEventsField__sprTCS_ComboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTCS_ComboCloseUp);
                var withEventsField__sprTCS_EditChange = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTCS_EditChange);
                if (_sprTCS != null)
                {
                    _sprTCS.Advance -= withEventsField__sprTCS_Advance;
                    _sprTCS.Change -= withEventsField__sprTCS_Change;
                    _sprTCS.MouseDown -= withEventsField__sprTCS_MouseDown;
                    _sprTCS.Enter -= withEventsField__sprTCS_Enter;
                    _sprTCS.Leave -= withEventsField__sprTCS_Leave;
                    _sprTCS.ComboCloseUp -= withEventsField__sprTCS_ComboCloseUp;
                    _sprTCS.EditChange -= withEventsField__sprTCS_EditChange;
                }

                _sprTCS = value;
                if (_sprTCS != null)
                {
                    _sprTCS.Advance += withEventsField__sprTCS_Advance;
                    _sprTCS.Change += withEventsField__sprTCS_Change;
                    _sprTCS.MouseDown += withEventsField__sprTCS_MouseDown;
                    _sprTCS.Enter += withEventsField__sprTCS_Enter;
                    _sprTCS.Leave += withEventsField__sprTCS_Leave;
                    _sprTCS.ComboCloseUp += withEventsField__sprTCS_ComboCloseUp;
                    _sprTCS.EditChange += withEventsField__sprTCS_EditChange;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get { return _sprTCS_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprTCS_Sheet1 = value; }
        }

        private System.Windows.Forms.TextBox _txtTotalTCS;
        internal virtual System.Windows.Forms.TextBox txtTotalTCS
        {
            get { return _txtTotalTCS; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtTotalTCS_TextChanged = new System.EventHandler(txtTotalTCS_TextChanged);
                if (_txtTotalTCS != null)
                {
                    _txtTotalTCS.TextChanged -= withEventsField__txtTotalTCS_TextChanged;
                }

                _txtTotalTCS = value;
                if (_txtTotalTCS != null)
                {
                    _txtTotalTCS.TextChanged += withEventsField__txtTotalTCS_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label619;
        internal virtual System.Windows.Forms.Label Label619
        {
            get { return _Label619; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label619 = value; }
        }

        private System.Windows.Forms.Label _Label620;
        internal virtual System.Windows.Forms.Label Label620
        {
            get { return _Label620; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label620 = value; }
        }

        private System.Windows.Forms.TabPage _TabPage17;
        internal virtual System.Windows.Forms.TabPage TabPage17
        {
            get { return _TabPage17; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _TabPage17 = value; }
        }

        private System.Windows.Forms.TabPage _TabPage18;
        internal virtual System.Windows.Forms.TabPage TabPage18
        {
            get { return _TabPage18; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _TabPage18 = value; }
        }

        private System.Windows.Forms.ComboBox _cboTR;
        internal virtual System.Windows.Forms.ComboBox cboTR
        {
            get { return _cboTR; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboTR = value; }
        }

        private System.Windows.Forms.Label _Label60;
        internal virtual System.Windows.Forms.Label Label60
        {
            get { return _Label60; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label60 = value; }
        }

        private System.Windows.Forms.Label _Label80;
        internal virtual System.Windows.Forms.Label Label80
        {
            get { return _Label80; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label80 = value; }
        }

        private System.Windows.Forms.TextBox _txtTotalTaxRefund;
        internal virtual System.Windows.Forms.TextBox txtTotalTaxRefund
        {
            get { return _txtTotalTaxRefund; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTotalTaxRefund = value; }
        }

        private System.Windows.Forms.Label _Label81;
        internal virtual System.Windows.Forms.Label Label81
        {
            get { return _Label81; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label81 = value; }
        }

        private System.Windows.Forms.TextBox _txtTaxReliefAY;
        internal virtual System.Windows.Forms.TextBox txtTaxReliefAY
        {
            get { return _txtTaxReliefAY; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTaxReliefAY = value; }
        }

        private System.Windows.Forms.Label _Label82;
        internal virtual System.Windows.Forms.Label Label82
        {
            get { return _Label82; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label82 = value; }
        }

        private System.Windows.Forms.TextBox _txtTxReliefUS90A;
        internal virtual System.Windows.Forms.TextBox txtTxReliefUS90A
        {
            get { return _txtTxReliefUS90A; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTxReliefUS90A = value; }
        }

        private System.Windows.Forms.TextBox _txtTotTaxOnFSI;
        internal virtual System.Windows.Forms.TextBox txtTotTaxOnFSI
        {
            get { return _txtTotTaxOnFSI; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTotTaxOnFSI = value; }
        }

        private System.Windows.Forms.Label _Label83;
        internal virtual System.Windows.Forms.Label Label83
        {
            get { return _Label83; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label83 = value; }
        }

        private System.Windows.Forms.TextBox _txtTotIncDTANotAppl;
        internal virtual System.Windows.Forms.TextBox txtTotIncDTANotAppl
        {
            get { return _txtTotIncDTANotAppl; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtTotIncDTANotAppl_TextChanged = new System.EventHandler(txtTotIncDTANotAppl_TextChanged);
                if (_txtTotIncDTANotAppl != null)
                {
                    _txtTotIncDTANotAppl.TextChanged -= withEventsField__txtTotIncDTANotAppl_TextChanged;
                }

                _txtTotIncDTANotAppl = value;
                if (_txtTotIncDTANotAppl != null)
                {
                    _txtTotIncDTANotAppl.TextChanged += withEventsField__txtTotIncDTANotAppl_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtTotIncDTAAppl;
        internal virtual System.Windows.Forms.TextBox txtTotIncDTAAppl
        {
            get { return _txtTotIncDTAAppl; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtTotIncDTAAppl_TextChanged = new System.EventHandler(txtTotIncDTAAppl_TextChanged);
                if (_txtTotIncDTAAppl != null)
                {
                    _txtTotIncDTAAppl.TextChanged -= withEventsField__txtTotIncDTAAppl_TextChanged;
                }

                _txtTotIncDTAAppl = value;
                if (_txtTotIncDTAAppl != null)
                {
                    _txtTotIncDTAAppl.TextChanged += withEventsField__txtTotIncDTAAppl_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label84;
        internal virtual System.Windows.Forms.Label Label84
        {
            get { return _Label84; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label84 = value; }
        }

        private System.Windows.Forms.Label _Label621;
        internal virtual System.Windows.Forms.Label Label621
        {
            get { return _Label621; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label621 = value; }
        }

        private System.Windows.Forms.Label _Label622;
        internal virtual System.Windows.Forms.Label Label622
        {
            get { return _Label622; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label622 = value; }
        }

        private System.Windows.Forms.TabPage _TabPage19;
        internal virtual System.Windows.Forms.TabPage TabPage19
        {
            get { return _TabPage19; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _TabPage19 = value; }
        }

        private System.Windows.Forms.Label _Label630;
        internal virtual System.Windows.Forms.Label Label630
        {
            get { return _Label630; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label630 = value; }
        }

        private System.Windows.Forms.TabPage _TabPage20;
        internal virtual System.Windows.Forms.TabPage TabPage20
        {
            get { return _TabPage20; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _TabPage20 = value; }
        }

        private System.Windows.Forms.Label _Label631;
        internal virtual System.Windows.Forms.Label Label631
        {
            get { return _Label631; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label631 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprSchBP;
        internal virtual FarPoint.Win.Spread.FpSpread sprSchBP
        {
            get { return _sprSchBP; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprSchBP_Change = new FarPoint.Win.Spread.ChangeEventHandler(sprSchBP_Change);
                var withEventsField__sprSchBP_ButtonClicked = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchBP_ButtonClicked);
                if (_sprSchBP != null)
                {
                    _sprSchBP.Change -= withEventsField__sprSchBP_Change;
                    _sprSchBP.ButtonClicked -= withEventsField__sprSchBP_ButtonClicked;
                }

                _sprSchBP = value;
                if (_sprSchBP != null)
                {
                    _sprSchBP.Change += withEventsField__sprSchBP_Change;
                    _sprSchBP.ButtonClicked += withEventsField__sprSchBP_ButtonClicked;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSchBP_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprSchBP_Sheet1
        {
            get { return _sprSchBP_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprSchBP_Sheet1 = value; }
        }

        private System.Windows.Forms.Label _Label633;
        internal virtual System.Windows.Forms.Label Label633
        {
            get { return _Label633; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label633 = value; }
        }
    }
}

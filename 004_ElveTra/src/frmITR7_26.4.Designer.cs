namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {
        [System.Runtime.CompilerServices.AccessedThroughProperty("cboAccountingMethod")]
        private System.Windows.Forms.ComboBox _cboAccountingMethod;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtNoOfBranches")]
        private System.Windows.Forms.TextBox _txtNoOfBranches;
        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage14")]
        private System.Windows.Forms.TabPage _TabPage14;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprCurrYearSetoff")]
        private FarPoint.Win.Spread.FpSpread _sprCurrYearSetoff;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprCurrYearSetoff_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprCurrYearSetoff_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label590")]
        private System.Windows.Forms.Label _Label590;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label48")]
        private System.Windows.Forms.Label _Label48;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label49")]
        private System.Windows.Forms.Label _Label49;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label50")]
        private System.Windows.Forms.Label _Label50;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtIncChargableSal")]
        private System.Windows.Forms.TextBox _txtIncChargableSal;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalTDS16")]
        private System.Windows.Forms.TextBox _txtTotalTDS16;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label604")]
        private System.Windows.Forms.Label _Label604;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label605")]
        private System.Windows.Forms.Label _Label605;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label606")]
        private System.Windows.Forms.Label _Label606;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label607")]
        private System.Windows.Forms.Label _Label607;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label608")]
        private System.Windows.Forms.Label _Label608;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label609")]
        private System.Windows.Forms.Label _Label609;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label610")]
        private System.Windows.Forms.Label _Label610;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprTDS16")]
        private FarPoint.Win.Spread.FpSpread _sprTDS16;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprTDS16_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprTDS16_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label611")]
        private System.Windows.Forms.Label _Label611;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalSATax")]
        private System.Windows.Forms.TextBox _txtTotalSATax;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label616")]
        private System.Windows.Forms.Label _Label616;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprAdvanceTax")]
        private FarPoint.Win.Spread.FpSpread _sprAdvanceTax;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprAdvanceTax_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprAdvanceTax_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSellerTDS")]
        private System.Windows.Forms.TextBox _txtSellerTDS;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label614")]
        private System.Windows.Forms.Label _Label614;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTDS16A")]
        private System.Windows.Forms.TextBox _txtTDS16A;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label615")]
        private System.Windows.Forms.Label _Label615;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label617")]
        private System.Windows.Forms.Label _Label617;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label618")]
        private System.Windows.Forms.Label _Label618;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprTCS")]
        private FarPoint.Win.Spread.FpSpread _sprTCS;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprTCS_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalTCS")]
        private System.Windows.Forms.TextBox _txtTotalTCS;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label619")]
        private System.Windows.Forms.Label _Label619;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label620")]
        private System.Windows.Forms.Label _Label620;
        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage17")]
        private System.Windows.Forms.TabPage _TabPage17;
        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage18")]
        private System.Windows.Forms.TabPage _TabPage18;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cboTR")]
        private System.Windows.Forms.ComboBox _cboTR;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label60")]
        private System.Windows.Forms.Label _Label60;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label80")]
        private System.Windows.Forms.Label _Label80;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalTaxRefund")]
        private System.Windows.Forms.TextBox _txtTotalTaxRefund;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label81")]
        private System.Windows.Forms.Label _Label81;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTaxReliefAY")]
        private System.Windows.Forms.TextBox _txtTaxReliefAY;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label82")]
        private System.Windows.Forms.Label _Label82;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTxReliefUS90A")]
        private System.Windows.Forms.TextBox _txtTxReliefUS90A;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotTaxOnFSI")]
        private System.Windows.Forms.TextBox _txtTotTaxOnFSI;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label83")]
        private System.Windows.Forms.Label _Label83;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotIncDTANotAppl")]
        private System.Windows.Forms.TextBox _txtTotIncDTANotAppl;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotIncDTAAppl")]
        private System.Windows.Forms.TextBox _txtTotIncDTAAppl;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label84")]
        private System.Windows.Forms.Label _Label84;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label621")]
        private System.Windows.Forms.Label _Label621;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label622")]
        private System.Windows.Forms.Label _Label622;
        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage19")]
        private System.Windows.Forms.TabPage _TabPage19;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label630")]
        private System.Windows.Forms.Label _Label630;
        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage20")]
        private System.Windows.Forms.TabPage _TabPage20;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label631")]
        private System.Windows.Forms.Label _Label631;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSchBP")]
        private FarPoint.Win.Spread.FpSpread _sprSchBP;
        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSchBP_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSchBP_Sheet1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label633")]
        private System.Windows.Forms.Label _Label633;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdDetailsOfCoOwner")]
        private System.Windows.Forms.Button _cmdDetailsOfCoOwner;

        internal virtual System.Windows.Forms.ComboBox cboAccountingMethod
        {
            get
            {
                return _cboAccountingMethod;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboAccountingMethod = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtNoOfBranches
        {
            get
            {
                return _txtNoOfBranches;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNoOfBranches = value;
            }
        }
        internal virtual System.Windows.Forms.TabPage TabPage14
        {
            get
            {
                return _TabPage14;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage14 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprCurrYearSetoff
        {
            get
            {
                return _sprCurrYearSetoff;
            }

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
        internal virtual FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1
        {
            get
            {
                return _sprCurrYearSetoff_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCurrYearSetoff_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label590
        {
            get
            {
                return _Label590;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label590 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label48
        {
            get
            {
                return _Label48;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label48 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label49
        {
            get
            {
                return _Label49;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label49 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label50
        {
            get
            {
                return _Label50;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label50 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtIncChargableSal
        {
            get
            {
                return _txtIncChargableSal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtIncChargableSal = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotalTDS16
        {
            get
            {
                return _txtTotalTDS16;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalTDS16 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label604
        {
            get
            {
                return _Label604;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label604 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label605
        {
            get
            {
                return _Label605;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label605 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label606
        {
            get
            {
                return _Label606;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label606 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label607
        {
            get
            {
                return _Label607;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label607 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label608
        {
            get
            {
                return _Label608;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label608 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label609
        {
            get
            {
                return _Label609;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label609 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label610
        {
            get
            {
                return _Label610;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label610 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16
        {
            get
            {
                return _sprTDS16;
            }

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
        internal virtual FarPoint.Win.Spread.SheetView sprTDS16_Sheet1
        {
            get
            {
                return _sprTDS16_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS16_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label611
        {
            get
            {
                return _Label611;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label611 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotalSATax
        {
            get
            {
                return _txtTotalSATax;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalSATax = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label616
        {
            get
            {
                return _Label616;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label616 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprAdvanceTax
        {
            get
            {
                return _sprAdvanceTax;
            }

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
        internal virtual FarPoint.Win.Spread.SheetView sprAdvanceTax_Sheet1
        {
            get
            {
                return _sprAdvanceTax_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprAdvanceTax_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtSellerTDS
        {
            get
            {
                return _txtSellerTDS;
            }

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
        internal virtual System.Windows.Forms.Label Label614
        {
            get
            {
                return _Label614;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label614 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTDS16A
        {
            get
            {
                return _txtTDS16A;
            }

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
        internal virtual System.Windows.Forms.Label Label615
        {
            get
            {
                return _Label615;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label615 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label617
        {
            get
            {
                return _Label617;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label617 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label618
        {
            get
            {
                return _Label618;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label618 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprTCS
        {
            get
            {
                return _sprTCS;
            }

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
        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get
            {
                return _sprTCS_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTCS_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotalTCS
        {
            get
            {
                return _txtTotalTCS;
            }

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
        internal virtual System.Windows.Forms.Label Label619
        {
            get
            {
                return _Label619;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label619 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label620
        {
            get
            {
                return _Label620;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label620 = value;
            }
        }
        internal virtual System.Windows.Forms.TabPage TabPage17
        {
            get
            {
                return _TabPage17;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage17 = value;
            }
        }
        internal virtual System.Windows.Forms.TabPage TabPage18
        {
            get
            {
                return _TabPage18;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage18 = value;
            }
        }
        internal virtual System.Windows.Forms.ComboBox cboTR
        {
            get
            {
                return _cboTR;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboTR = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label60
        {
            get
            {
                return _Label60;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label60 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label80
        {
            get
            {
                return _Label80;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label80 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotalTaxRefund
        {
            get
            {
                return _txtTotalTaxRefund;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalTaxRefund = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label81
        {
            get
            {
                return _Label81;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label81 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTaxReliefAY
        {
            get
            {
                return _txtTaxReliefAY;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxReliefAY = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label82
        {
            get
            {
                return _Label82;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label82 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTxReliefUS90A
        {
            get
            {
                return _txtTxReliefUS90A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTxReliefUS90A = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotTaxOnFSI
        {
            get
            {
                return _txtTotTaxOnFSI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotTaxOnFSI = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label83
        {
            get
            {
                return _Label83;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label83 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotIncDTANotAppl
        {
            get
            {
                return _txtTotIncDTANotAppl;
            }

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
        internal virtual System.Windows.Forms.TextBox txtTotIncDTAAppl
        {
            get
            {
                return _txtTotIncDTAAppl;
            }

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
        internal virtual System.Windows.Forms.Label Label84
        {
            get
            {
                return _Label84;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label84 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label621
        {
            get
            {
                return _Label621;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label621 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label622
        {
            get
            {
                return _Label622;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label622 = value;
            }
        }
        internal virtual System.Windows.Forms.TabPage TabPage19
        {
            get
            {
                return _TabPage19;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage19 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label630
        {
            get
            {
                return _Label630;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label630 = value;
            }
        }
        internal virtual System.Windows.Forms.TabPage TabPage20
        {
            get
            {
                return _TabPage20;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage20 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label631
        {
            get
            {
                return _Label631;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label631 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBP
        {
            get
            {
                return _sprSchBP;
            }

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
        internal virtual FarPoint.Win.Spread.SheetView sprSchBP_Sheet1
        {
            get
            {
                return _sprSchBP_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBP_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label633
        {
            get
            {
                return _Label633;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label633 = value;
            }
        }
        internal virtual System.Windows.Forms.Button cmdDetailsOfCoOwner
        {
            get
            {
                return _cmdDetailsOfCoOwner;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__cmdDetailsOfCoOwner_Click = new System.EventHandler(cmdDetailsOfCoOwner_Click);
                if (_cmdDetailsOfCoOwner != null)
                {
                    _cmdDetailsOfCoOwner.Click -= withEventsField__cmdDetailsOfCoOwner_Click;
                }

                _cmdDetailsOfCoOwner = value;
                if (_cmdDetailsOfCoOwner != null)
                {
                    _cmdDetailsOfCoOwner.Click += withEventsField__cmdDetailsOfCoOwner_Click;
                }
            }
        }
    }
}

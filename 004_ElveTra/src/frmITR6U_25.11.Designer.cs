namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtHPArrears
        {
            get
            {
                return _txtHPArrears;
            }

            set
            {
                _txtHPArrears = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCGLand
        {
            get
            {
                return _sprSTCGLand;
            }

            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = sprSTCGLand_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value_ButtonClicked = sprSTCGLand_ButtonClicked;
                FarPoint.Win.Spread.ChangeEventHandler value_Change = sprSTCGLand_Change;
                if (_sprSTCGLand != null)
                {
                    _sprSTCGLand.Advance -= value_Advance;
                    _sprSTCGLand.ButtonClicked -= value_ButtonClicked;
                    _sprSTCGLand.Change -= value_Change;
                }

                _sprSTCGLand = value;
                if (_sprSTCGLand != null)
                {
                    _sprSTCGLand.Advance += value_Advance;
                    _sprSTCGLand.ButtonClicked += value_ButtonClicked;
                    _sprSTCGLand.Change += value_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
        {
            get
            {
                return _sprSTCGLand_Sheet1;
            }

            set
            {
                _sprSTCGLand_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCGLand
        {
            get
            {
                return _sprLTCGLand;
            }

            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = sprLTCGLand_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value_ButtonClicked = sprLTCGLand_ButtonClicked;
                FarPoint.Win.Spread.ChangeEventHandler value_Change = sprLTCGLand_Change;
                if (_sprLTCGLand != null)
                {
                    _sprLTCGLand.Advance -= value_Advance;
                    _sprLTCGLand.ButtonClicked -= value_ButtonClicked;
                    _sprLTCGLand.Change -= value_Change;
                }

                _sprLTCGLand = value;
                if (_sprLTCGLand != null)
                {
                    _sprLTCGLand.Advance += value_Advance;
                    _sprLTCGLand.ButtonClicked += value_ButtonClicked;
                    _sprLTCGLand.Change += value_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
        {
            get
            {
                return _sprLTCGLand_Sheet1;
            }

            set
            {
                _sprLTCGLand_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSOthers
        {
            get
            {
                return _txtOSOthers;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtDividendsIncome_TextChanged);
                if (_txtOSOthers != null)
                {
                    _txtOSOthers.TextChanged -= value_TextChanged;
                }

                _txtOSOthers = value;
                if (_txtOSOthers != null)
                {
                    _txtOSOthers.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label175
        {
            get
            {
                return _Label175;
            }

            set
            {
                _Label175 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSOther
        {
            get
            {
                return _sprOSOther;
            }

            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = sprOSOther_Advance;
                System.Windows.Forms.MouseEventHandler value_MouseDown = sprOSOther_MouseDown;
                System.EventHandler value_Enter = sprOSOther_Enter;
                System.EventHandler value_Leave = sprOSOther_Leave;
                FarPoint.Win.Spread.ChangeEventHandler value_Change = sprOSOther_Change;
                if (_sprOSOther != null)
                {
                    _sprOSOther.Advance -= value_Advance;
                    _sprOSOther.MouseDown -= value_MouseDown;
                    _sprOSOther.Enter -= value_Enter;
                    _sprOSOther.Leave -= value_Leave;
                    _sprOSOther.Change -= value_Change;
                }

                _sprOSOther = value;
                if (_sprOSOther != null)
                {
                    _sprOSOther.Advance += value_Advance;
                    _sprOSOther.MouseDown += value_MouseDown;
                    _sprOSOther.Enter += value_Enter;
                    _sprOSOther.Leave += value_Leave;
                    _sprOSOther.Change += value_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSOther_Sheet1
        {
            get
            {
                return _sprOSOther_Sheet1;
            }

            set
            {
                _sprOSOther_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x
        {
            get
            {
                return _txtanyotherpropinadeqcons562x;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
                if (_txtanyotherpropinadeqcons562x != null)
                {
                    _txtanyotherpropinadeqcons562x.TextChanged -= value_TextChanged;
                }

                _txtanyotherpropinadeqcons562x = value;
                if (_txtanyotherpropinadeqcons562x != null)
                {
                    _txtanyotherpropinadeqcons562x.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x
        {
            get
            {
                return _txtanyotherpropwithoutcons562x;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
                if (_txtanyotherpropwithoutcons562x != null)
                {
                    _txtanyotherpropwithoutcons562x.TextChanged -= value_TextChanged;
                }

                _txtanyotherpropwithoutcons562x = value;
                if (_txtanyotherpropwithoutcons562x != null)
                {
                    _txtanyotherpropwithoutcons562x.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtimmovpropinadeqcons562x
        {
            get
            {
                return _txtimmovpropinadeqcons562x;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
                if (_txtimmovpropinadeqcons562x != null)
                {
                    _txtimmovpropinadeqcons562x.TextChanged -= value_TextChanged;
                }

                _txtimmovpropinadeqcons562x = value;
                if (_txtimmovpropinadeqcons562x != null)
                {
                    _txtimmovpropinadeqcons562x.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtimmovpropwithoutcons562x
        {
            get
            {
                return _txtimmovpropwithoutcons562x;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
                var value_TextChanged1 = new System.EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
                if (_txtimmovpropwithoutcons562x != null)
                {
                    _txtimmovpropwithoutcons562x.TextChanged -= value_TextChanged;
                    _txtimmovpropwithoutcons562x.TextChanged -= value_TextChanged1;
                }

                _txtimmovpropwithoutcons562x = value;
                if (_txtimmovpropwithoutcons562x != null)
                {
                    _txtimmovpropwithoutcons562x.TextChanged += value_TextChanged;
                    _txtimmovpropwithoutcons562x.TextChanged += value_TextChanged1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x
        {
            get
            {
                return _txtOSaggrtvaluewithoutcons562x;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtOSaggrtvaluewithoutcons562x_TextChanged);
                if (_txtOSaggrtvaluewithoutcons562x != null)
                {
                    _txtOSaggrtvaluewithoutcons562x.TextChanged -= value_TextChanged;
                }

                _txtOSaggrtvaluewithoutcons562x = value;
                if (_txtOSaggrtvaluewithoutcons562x != null)
                {
                    _txtOSaggrtvaluewithoutcons562x.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label144
        {
            get
            {
                return _Label144;
            }

            set
            {
                _Label144 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label145
        {
            get
            {
                return _Label145;
            }

            set
            {
                _Label145 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label146
        {
            get
            {
                return _Label146;
            }

            set
            {
                _Label146 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label147
        {
            get
            {
                return _Label147;
            }

            set
            {
                _Label147 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label148
        {
            get
            {
                return _Label148;
            }

            set
            {
                _Label148 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTot562x
        {
            get
            {
                return _txtTot562x;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtDividendsIncome_TextChanged);
                if (_txtTot562x != null)
                {
                    _txtTot562x.TextChanged -= value_TextChanged;
                }

                _txtTot562x = value;
                if (_txtTot562x != null)
                {
                    _txtTot562x.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label149
        {
            get
            {
                return _Label149;
            }

            set
            {
                _Label149 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSPassInc
        {
            get
            {
                return _txtOSPassInc;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtOSbnksaving_TextChanged);
                if (_txtOSPassInc != null)
                {
                    _txtOSPassInc.TextChanged -= value_TextChanged;
                }

                _txtOSPassInc = value;
                if (_txtOSPassInc != null)
                {
                    _txtOSPassInc.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label150
        {
            get
            {
                return _Label150;
            }

            set
            {
                _Label150 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSotherinterest
        {
            get
            {
                return _txtOSotherinterest;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtOSbnksaving_TextChanged);
                if (_txtOSotherinterest != null)
                {
                    _txtOSotherinterest.TextChanged -= value_TextChanged;
                }

                _txtOSotherinterest = value;
                if (_txtOSotherinterest != null)
                {
                    _txtOSotherinterest.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSTaxRefund
        {
            get
            {
                return _txtOSTaxRefund;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtOSbnksaving_TextChanged);
                if (_txtOSTaxRefund != null)
                {
                    _txtOSTaxRefund.TextChanged -= value_TextChanged;
                }

                _txtOSTaxRefund = value;
                if (_txtOSTaxRefund != null)
                {
                    _txtOSTaxRefund.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSTermDeposit
        {
            get
            {
                return _txtOSTermDeposit;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtOSbnksaving_TextChanged);
                if (_txtOSTermDeposit != null)
                {
                    _txtOSTermDeposit.TextChanged -= value_TextChanged;
                }

                _txtOSTermDeposit = value;
                if (_txtOSTermDeposit != null)
                {
                    _txtOSTermDeposit.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSbnksaving
        {
            get
            {
                return _txtOSbnksaving;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtOSbnksaving_TextChanged);
                if (_txtOSbnksaving != null)
                {
                    _txtOSbnksaving.TextChanged -= value_TextChanged;
                }

                _txtOSbnksaving = value;
                if (_txtOSbnksaving != null)
                {
                    _txtOSbnksaving.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label151
        {
            get
            {
                return _Label151;
            }

            set
            {
                _Label151 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label152
        {
            get
            {
                return _Label152;
            }

            set
            {
                _Label152 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label153
        {
            get
            {
                return _Label153;
            }

            set
            {
                _Label153 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label358
        {
            get
            {
                return _Label358;
            }

            set
            {
                _Label358 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label154
        {
            get
            {
                return _Label154;
            }

            set
            {
                _Label154 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label156
        {
            get
            {
                return _Label156;
            }

            set
            {
                _Label156 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDividendsIncome
        {
            get
            {
                return _txtDividendsIncome;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtDividendsIncome_TextChanged);
                if (_txtDividendsIncome != null)
                {
                    _txtDividendsIncome.TextChanged -= value_TextChanged;
                }

                _txtDividendsIncome = value;
                if (_txtDividendsIncome != null)
                {
                    _txtDividendsIncome.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label157
        {
            get
            {
                return _Label157;
            }

            set
            {
                _Label157 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtInterestIncome
        {
            get
            {
                return _txtInterestIncome;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtDividendsIncome_TextChanged);
                if (_txtInterestIncome != null)
                {
                    _txtInterestIncome.TextChanged -= value_TextChanged;
                }

                _txtInterestIncome = value;
                if (_txtInterestIncome != null)
                {
                    _txtInterestIncome.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRentalIncome
        {
            get
            {
                return _txtRentalIncome;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtDividendsIncome_TextChanged);
                if (_txtRentalIncome != null)
                {
                    _txtRentalIncome.TextChanged -= value_TextChanged;
                }

                _txtRentalIncome = value;
                if (_txtRentalIncome != null)
                {
                    _txtRentalIncome.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label158
        {
            get
            {
                return _Label158;
            }

            set
            {
                _Label158 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label159
        {
            get
            {
                return _Label159;
            }

            set
            {
                _Label159 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS69D
        {
            get
            {
                return _txtOS69D;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtOS68_TextChanged);
                if (_txtOS69D != null)
                {
                    _txtOS69D.TextChanged -= value_TextChanged;
                }

                _txtOS69D = value;
                if (_txtOS69D != null)
                {
                    _txtOS69D.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS68
        {
            get
            {
                return _txtOS68;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtOS68_TextChanged);
                var value_TextChanged1 = new System.EventHandler(this.txtOS68_TextChanged);
                if (_txtOS68 != null)
                {
                    _txtOS68.TextChanged -= value_TextChanged;
                    _txtOS68.TextChanged -= value_TextChanged1;
                }

                _txtOS68 = value;
                if (_txtOS68 != null)
                {
                    _txtOS68.TextChanged += value_TextChanged;
                    _txtOS68.TextChanged += value_TextChanged1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS69
        {
            get
            {
                return _txtOS69;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtOS68_TextChanged);
                if (_txtOS69 != null)
                {
                    _txtOS69.TextChanged -= value_TextChanged;
                }

                _txtOS69 = value;
                if (_txtOS69 != null)
                {
                    _txtOS69.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS69A
        {
            get
            {
                return _txtOS69A;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtOS68_TextChanged);
                if (_txtOS69A != null)
                {
                    _txtOS69A.TextChanged -= value_TextChanged;
                }

                _txtOS69A = value;
                if (_txtOS69A != null)
                {
                    _txtOS69A.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS69B
        {
            get
            {
                return _txtOS69B;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtOS68_TextChanged);
                if (_txtOS69B != null)
                {
                    _txtOS69B.TextChanged -= value_TextChanged;
                }

                _txtOS69B = value;
                if (_txtOS69B != null)
                {
                    _txtOS69B.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS69C
        {
            get
            {
                return _txtOS69C;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtOS68_TextChanged);
                if (_txtOS69C != null)
                {
                    _txtOS69C.TextChanged -= value_TextChanged;
                }

                _txtOS69C = value;
                if (_txtOS69C != null)
                {
                    _txtOS69C.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSTot115BBE
        {
            get
            {
                return _txtOSTot115BBE;
            }

            set
            {
                var value_TextChanged = new System.EventHandler(this.txtWinningFromLotteries_TextChanged);
                if (_txtOSTot115BBE != null)
                {
                    _txtOSTot115BBE.TextChanged -= value_TextChanged;
                }

                _txtOSTot115BBE = value;
                if (_txtOSTot115BBE != null)
                {
                    _txtOSTot115BBE.TextChanged += value_TextChanged;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSSI
        {
            get
            {
                return _sprOSSI;
            }

            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value_Change = sprOSSI_Change;
                System.EventHandler value_Leave = sprOSSI_Leave;
                System.EventHandler value_Enter = sprOSSI_Enter;
                if (_sprOSSI != null)
                {
                    _sprOSSI.Change -= value_Change;
                    _sprOSSI.Leave -= value_Leave;
                    _sprOSSI.Enter -= value_Enter;
                }

                _sprOSSI = value;
                if (_sprOSSI != null)
                {
                    _sprOSSI.Change += value_Change;
                    _sprOSSI.Leave += value_Leave;
                    _sprOSSI.Enter += value_Enter;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOSSI_Sheet1
        {
            get
            {
                return _sprOSSI_Sheet1;
            }

            set
            {
                _sprOSSI_Sheet1 = value;
            }
        }
    }
}

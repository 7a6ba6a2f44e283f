namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.FpSpread sprDirector
        {
            get
            {
                return _sprDirector;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler ITR2_Definition_26 = sprDirector_Advance;
                System.EventHandler ITR1_25_Enter = sprDirector_Enter;
                System.EventHandler ITR1_25_Leave = sprDirector_Leave;
                System.Windows.Forms.MouseEventHandler ITR2_Definition_12 = sprDirector_MouseDown;
                FarPoint.Win.Spread.FpSpread withEventsField__sprDirector = _sprDirector;
                if ((_sprDirector != null))
                {
                    withEventsField__sprDirector.Advance -= ITR2_Definition_26;
                    withEventsField__sprDirector.Enter -= ITR1_25_Enter;
                    withEventsField__sprDirector.Leave -= ITR1_25_Leave;
                    withEventsField__sprDirector.MouseDown -= ITR2_Definition_12;
                }

                _sprDirector = value;
                withEventsField__sprDirector = _sprDirector;
                if ((_sprDirector != null))
                {
                    withEventsField__sprDirector.Advance += ITR2_Definition_26;
                    withEventsField__sprDirector.Enter += ITR1_25_Enter;
                    withEventsField__sprDirector.Leave += ITR1_25_Leave;
                    withEventsField__sprDirector.MouseDown += ITR2_Definition_12;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted
        {
            get
            {
                return _sprUnlisted;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR1_25_Enter = sprUnlisted_Enter;
                System.EventHandler ITR1_25_Leave = sprUnlisted_Leave;
                FarPoint.Win.Spread.AdvanceEventHandler ITR2_Definition_26 = sprUnlisted_Advance;
                System.Windows.Forms.MouseEventHandler ITR2_Definition_12 = sprUnlisted_MouseDown;
                FarPoint.Win.Spread.FpSpread withEventsField__sprUnlisted = _sprUnlisted;
                if ((_sprUnlisted != null))
                {
                    withEventsField__sprUnlisted.Enter -= ITR1_25_Enter;
                    withEventsField__sprUnlisted.Leave -= ITR1_25_Leave;
                    withEventsField__sprUnlisted.Advance -= ITR2_Definition_26;
                    withEventsField__sprUnlisted.MouseDown -= ITR2_Definition_12;
                }

                _sprUnlisted = value;
                withEventsField__sprUnlisted = _sprUnlisted;
                if ((_sprUnlisted != null))
                {
                    withEventsField__sprUnlisted.Enter += ITR1_25_Enter;
                    withEventsField__sprUnlisted.Leave += ITR1_25_Leave;
                    withEventsField__sprUnlisted.Advance += ITR2_Definition_26;
                    withEventsField__sprUnlisted.MouseDown += ITR2_Definition_12;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSPFIncome
        {
            get
            {
                return _txtOSPFIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_78 = txtWinningFromLotteries_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtOSPFIncome = _txtOSPFIncome;
                if (withEventsField__txtOSPFIncome != null)
                {
                    withEventsField__txtOSPFIncome.TextChanged -= ITR2_Definition_78;
                }

                _txtOSPFIncome = value;
                withEventsField__txtOSPFIncome = _txtOSPFIncome;
                if (withEventsField__txtOSPFIncome != null)
                {
                    withEventsField__txtOSPFIncome.TextChanged += ITR2_Definition_78;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOSSI
        {
            get
            {
                return _sprOSSI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler ITR1_25_Change = sprOSSI_Change;
                FarPoint.Win.Spread.AdvanceEventHandler ITR2_Definition_26 = sprOSSI_Advance;
                System.EventHandler ITR1_25_Enter = sprOSSI_Enter;
                System.EventHandler ITR1_25_Leave = sprOSSI_Leave;
                System.Windows.Forms.MouseEventHandler ITR2_Definition_12 = sprOSSI_MouseDown;
                FarPoint.Win.Spread.FpSpread withEventsField__sprOSSI = _sprOSSI;
                if ((withEventsField__sprOSSI != null))
                {
                    withEventsField__sprOSSI.Change -= ITR1_25_Change;
                    withEventsField__sprOSSI.Advance -= ITR2_Definition_26;
                    withEventsField__sprOSSI.Enter -= ITR1_25_Enter;
                    withEventsField__sprOSSI.Leave -= ITR1_25_Leave;
                    withEventsField__sprOSSI.MouseDown -= ITR2_Definition_12;
                }

                _sprOSSI = value;
                withEventsField__sprOSSI = _sprOSSI;
                if ((withEventsField__sprOSSI != null))
                {
                    withEventsField__sprOSSI.Change += ITR1_25_Change;
                    withEventsField__sprOSSI.Advance += ITR2_Definition_26;
                    withEventsField__sprOSSI.Enter += ITR1_25_Enter;
                    withEventsField__sprOSSI.Leave += ITR1_25_Leave;
                    withEventsField__sprOSSI.MouseDown += ITR2_Definition_12;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x
        {
            get
            {
                return _txtanyotherpropinadeqcons562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_1 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtanyotherpropinadeqcons562x = _txtanyotherpropinadeqcons562x;
                if (withEventsField__txtanyotherpropinadeqcons562x != null)
                {
                    withEventsField__txtanyotherpropinadeqcons562x.TextChanged -= ITR2_Definition_1;
                }

                _txtanyotherpropinadeqcons562x = value;
                withEventsField__txtanyotherpropinadeqcons562x = _txtanyotherpropinadeqcons562x;
                if (withEventsField__txtanyotherpropinadeqcons562x != null)
                {
                    withEventsField__txtanyotherpropinadeqcons562x.TextChanged += ITR2_Definition_1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x
        {
            get
            {
                return _txtanyotherpropwithoutcons562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_1 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtanyotherpropwithoutcons562x = _txtanyotherpropwithoutcons562x;
                if (withEventsField__txtanyotherpropwithoutcons562x != null)
                {
                    withEventsField__txtanyotherpropwithoutcons562x.TextChanged -= ITR2_Definition_1;
                }

                _txtanyotherpropwithoutcons562x = value;
                withEventsField__txtanyotherpropwithoutcons562x = _txtanyotherpropwithoutcons562x;
                if (withEventsField__txtanyotherpropwithoutcons562x != null)
                {
                    withEventsField__txtanyotherpropwithoutcons562x.TextChanged += ITR2_Definition_1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtimmovpropinadeqcons562x
        {
            get
            {
                return _txtimmovpropinadeqcons562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_1 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtimmovpropinadeqcons562x = _txtimmovpropinadeqcons562x;
                if (withEventsField__txtimmovpropinadeqcons562x != null)
                {
                    withEventsField__txtimmovpropinadeqcons562x.TextChanged -= ITR2_Definition_1;
                }

                _txtimmovpropinadeqcons562x = value;
                withEventsField__txtimmovpropinadeqcons562x = _txtimmovpropinadeqcons562x;
                if (withEventsField__txtimmovpropinadeqcons562x != null)
                {
                    withEventsField__txtimmovpropinadeqcons562x.TextChanged += ITR2_Definition_1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtimmovpropwithoutcons562x
        {
            get
            {
                return _txtimmovpropwithoutcons562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_1 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                System.EventHandler ITR2_Definition_2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtimmovpropwithoutcons562x = _txtimmovpropwithoutcons562x;
                if (withEventsField__txtimmovpropwithoutcons562x != null)
                {
                    withEventsField__txtimmovpropwithoutcons562x.TextChanged -= ITR2_Definition_1;
                    withEventsField__txtimmovpropwithoutcons562x.TextChanged -= ITR2_Definition_2;
                }

                _txtimmovpropwithoutcons562x = value;
                withEventsField__txtimmovpropwithoutcons562x = _txtimmovpropwithoutcons562x;
                if (withEventsField__txtimmovpropwithoutcons562x != null)
                {
                    withEventsField__txtimmovpropwithoutcons562x.TextChanged += ITR2_Definition_1;
                    withEventsField__txtimmovpropwithoutcons562x.TextChanged += ITR2_Definition_2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x
        {
            get
            {
                return _txtOSaggrtvaluewithoutcons562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_1 = txtOSaggrtvaluewithoutcons562x_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtOSaggrtvaluewithoutcons562x = _txtOSaggrtvaluewithoutcons562x;
                if (withEventsField__txtOSaggrtvaluewithoutcons562x != null)
                {
                    withEventsField__txtOSaggrtvaluewithoutcons562x.TextChanged -= ITR2_Definition_1;
                }

                _txtOSaggrtvaluewithoutcons562x = value;
                withEventsField__txtOSaggrtvaluewithoutcons562x = _txtOSaggrtvaluewithoutcons562x;
                if (withEventsField__txtOSaggrtvaluewithoutcons562x != null)
                {
                    withEventsField__txtOSaggrtvaluewithoutcons562x.TextChanged += ITR2_Definition_1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTot562x
        {
            get
            {
                return _txtTot562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_1 = txtDividendsIncome_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtTot562x = _txtTot562x;
                if (withEventsField__txtTot562x != null)
                {
                    withEventsField__txtTot562x.TextChanged -= ITR2_Definition_1;
                }

                _txtTot562x = value;
                withEventsField__txtTot562x = _txtTot562x;
                if (withEventsField__txtTot562x != null)
                {
                    withEventsField__txtTot562x.TextChanged += ITR2_Definition_1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS68
        {
            get
            {
                return _txtOS68;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_1 = txtOS68_TextChanged;
                System.EventHandler ITR2_Definition_2 = txtOS68_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtOS68 = _txtOS68;
                if (withEventsField__txtOS68 != null)
                {
                    withEventsField__txtOS68.TextChanged -= ITR2_Definition_1;
                    withEventsField__txtOS68.TextChanged -= ITR2_Definition_2;
                }

                _txtOS68 = value;
                withEventsField__txtOS68 = _txtOS68;
                if (withEventsField__txtOS68 != null)
                {
                    withEventsField__txtOS68.TextChanged += ITR2_Definition_1;
                    withEventsField__txtOS68.TextChanged += ITR2_Definition_2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS69
        {
            get
            {
                return _txtOS69;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_1 = txtOS68_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtOS69 = _txtOS69;
                if (withEventsField__txtOS69 != null)
                {
                    withEventsField__txtOS69.TextChanged -= ITR2_Definition_1;
                }

                _txtOS69 = value;
                withEventsField__txtOS69 = _txtOS69;
                if (withEventsField__txtOS69 != null)
                {
                    withEventsField__txtOS69.TextChanged += ITR2_Definition_1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS69A
        {
            get
            {
                return _txtOS69A;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_1 = txtOS68_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtOS69A = _txtOS69A;
                if (withEventsField__txtOS69A != null)
                {
                    withEventsField__txtOS69A.TextChanged -= ITR2_Definition_1;
                }

                _txtOS69A = value;
                withEventsField__txtOS69A = _txtOS69A;
                if (withEventsField__txtOS69A != null)
                {
                    withEventsField__txtOS69A.TextChanged += ITR2_Definition_1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS69B
        {
            get
            {
                return _txtOS69B;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_1 = txtOS68_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtOS69B = _txtOS69B;
                if (withEventsField__txtOS69B != null)
                {
                    withEventsField__txtOS69B.TextChanged -= ITR2_Definition_1;
                }

                _txtOS69B = value;
                withEventsField__txtOS69B = _txtOS69B;
                if (withEventsField__txtOS69B != null)
                {
                    withEventsField__txtOS69B.TextChanged += ITR2_Definition_1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS69C
        {
            get
            {
                return _txtOS69C;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_1 = txtOS68_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtOS69C = _txtOS69C;
                if (withEventsField__txtOS69C != null)
                {
                    withEventsField__txtOS69C.TextChanged -= ITR2_Definition_1;
                }

                _txtOS69C = value;
                withEventsField__txtOS69C = _txtOS69C;
                if (withEventsField__txtOS69C != null)
                {
                    withEventsField__txtOS69C.TextChanged += ITR2_Definition_1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSTot115BBE
        {
            get
            {
                return _txtOSTot115BBE;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_78 = txtWinningFromLotteries_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtOSTot115BBE = _txtOSTot115BBE;
                if (withEventsField__txtOSTot115BBE != null)
                {
                    withEventsField__txtOSTot115BBE.TextChanged -= ITR2_Definition_78;
                }

                _txtOSTot115BBE = value;
                withEventsField__txtOSTot115BBE = _txtOSTot115BBE;
                if (withEventsField__txtOSTot115BBE != null)
                {
                    withEventsField__txtOSTot115BBE.TextChanged += ITR2_Definition_78;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSTotSI
        {
            get
            {
                return _txtOSTotSI;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_1 = txtIncomeFrmOthSrc_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtOSTotSI = _txtOSTotSI;
                if (withEventsField__txtOSTotSI != null)
                {
                    withEventsField__txtOSTotSI.TextChanged -= ITR2_Definition_1;
                }

                _txtOSTotSI = value;
                withEventsField__txtOSTotSI = _txtOSTotSI;
                if (withEventsField__txtOSTotSI != null)
                {
                    withEventsField__txtOSTotSI.TextChanged += ITR2_Definition_1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS69D
        {
            get
            {
                return _txtOS69D;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_1 = txtOS68_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtOS69D = _txtOS69D;
                if (withEventsField__txtOS69D != null)
                {
                    withEventsField__txtOS69D.TextChanged -= ITR2_Definition_1;
                }

                _txtOS69D = value;
                withEventsField__txtOS69D = _txtOS69D;
                if (withEventsField__txtOS69D != null)
                {
                    withEventsField__txtOS69D.TextChanged += ITR2_Definition_1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS_SI_PassIncome
        {
            get
            {
                return _txtOS_SI_PassIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_78 = txtWinningFromLotteries_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtOS_SI_PassIncome = _txtOS_SI_PassIncome;
                if (withEventsField__txtOS_SI_PassIncome != null)
                {
                    withEventsField__txtOS_SI_PassIncome.TextChanged -= ITR2_Definition_78;
                }

                _txtOS_SI_PassIncome = value;
                withEventsField__txtOS_SI_PassIncome = _txtOS_SI_PassIncome;
                if (withEventsField__txtOS_SI_PassIncome != null)
                {
                    withEventsField__txtOS_SI_PassIncome.TextChanged += ITR2_Definition_78;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSOthers
        {
            get
            {
                return _txtOSOthers;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_1 = txtDividendsIncome_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txtOSOthers = _txtOSOthers;
                if (withEventsField__txtOSOthers != null)
                {
                    withEventsField__txtOSOthers.TextChanged -= ITR2_Definition_1;
                }

                _txtOSOthers = value;
                withEventsField__txtOSOthers = _txtOSOthers;
                if (withEventsField__txtOSOthers != null)
                {
                    withEventsField__txtOSOthers.TextChanged += ITR2_Definition_1;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80TTBAllowable
        {
            get
            {
                return _txt80TTBAllowable;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_17 = txt80CAllowable_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txt80TTBAllowable = _txt80TTBAllowable;
                if (withEventsField__txt80TTBAllowable != null)
                {
                    withEventsField__txt80TTBAllowable.TextChanged -= ITR2_Definition_17;
                }

                _txt80TTBAllowable = value;
                withEventsField__txt80TTBAllowable = _txt80TTBAllowable;
                if (withEventsField__txt80TTBAllowable != null)
                {
                    withEventsField__txt80TTBAllowable.TextChanged += ITR2_Definition_17;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80TTBAmt
        {
            get
            {
                return _txt80TTBAmt;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler ITR2_Definition_1 = txt80CAmt_TextChanged;
                System.Windows.Forms.TextBox withEventsField__txt80TTBAmt = _txt80TTBAmt;
                if (withEventsField__txt80TTBAmt != null)
                {
                    withEventsField__txt80TTBAmt.TextChanged -= ITR2_Definition_1;
                }

                _txt80TTBAmt = value;
                withEventsField__txt80TTBAmt = _txt80TTBAmt;
                if (withEventsField__txt80TTBAmt != null)
                {
                    withEventsField__txt80TTBAmt.TextChanged += ITR2_Definition_1;
                }
            }
        }
    }
}

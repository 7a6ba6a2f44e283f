namespace ElveTra
{
    public partial class frmITR7_25
    {
        internal virtual System.Windows.Forms.Label Label826 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label827 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label820 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label821 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        
        private System.Windows.Forms.TextBox _txtPartB33ii;
        
        internal virtual System.Windows.Forms.TextBox txtPartB33ii
        {
            get
            {
                return _txtPartB33ii;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventDelegate = new System.EventHandler(txtPartB33ix_TextChanged);
                if (_txtPartB33ii != null)
                {
                    _txtPartB33ii.TextChanged -= eventDelegate;
                }

                _txtPartB33ii = value;
                if (_txtPartB33ii != null)
                {
                    _txtPartB33ii.TextChanged += eventDelegate;
                }
            }
        }
        
        private System.Windows.Forms.TextBox _txtPartB33v;
        
        internal virtual System.Windows.Forms.TextBox txtPartB33v
        {
            get
            {
                return _txtPartB33v;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventDelegate = new System.EventHandler(txtPartB33ix_TextChanged);
                if (_txtPartB33v != null)
                {
                    _txtPartB33v.TextChanged -= eventDelegate;
                }

                _txtPartB33v = value;
                if (_txtPartB33v != null)
                {
                    _txtPartB33v.TextChanged += eventDelegate;
                }
            }
        }
        
        private System.Windows.Forms.TextBox _txtPartB33vi;
        
        internal virtual System.Windows.Forms.TextBox txtPartB33vi
        {
            get
            {
                return _txtPartB33vi;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventDelegate = new System.EventHandler(txtPartB33ix_TextChanged);
                if (_txtPartB33vi != null)
                {
                    _txtPartB33vi.TextChanged -= eventDelegate;
                }

                _txtPartB33vi = value;
                if (_txtPartB33vi != null)
                {
                    _txtPartB33vi.TextChanged += eventDelegate;
                }
            }
        }
        
        private System.Windows.Forms.TextBox _txtPartB33iii;
        
        internal virtual System.Windows.Forms.TextBox txtPartB33iii
        {
            get
            {
                return _txtPartB33iii;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventDelegate = new System.EventHandler(txtPartB33ix_TextChanged);
                if (_txtPartB33iii != null)
                {
                    _txtPartB33iii.TextChanged -= eventDelegate;
                }

                _txtPartB33iii = value;
                if (_txtPartB33iii != null)
                {
                    _txtPartB33iii.TextChanged += eventDelegate;
                }
            }
        }
        
        private System.Windows.Forms.TextBox _txtPartB33iv;
        
        internal virtual System.Windows.Forms.TextBox txtPartB33iv
        {
            get
            {
                return _txtPartB33iv;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventDelegate = new System.EventHandler(txtPartB33ix_TextChanged);
                if (_txtPartB33iv != null)
                {
                    _txtPartB33iv.TextChanged -= eventDelegate;
                }

                _txtPartB33iv = value;
                if (_txtPartB33iv != null)
                {
                    _txtPartB33iv.TextChanged += eventDelegate;
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label Label814 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label815 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label816 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label817 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label818 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label819 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label594 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        
        private System.Windows.Forms.TextBox _txtPartB33i;
        
        internal virtual System.Windows.Forms.TextBox txtPartB33i
        {
            get
            {
                return _txtPartB33i;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventDelegate = new System.EventHandler(txtPartB33ix_TextChanged);
                if (_txtPartB33i != null)
                {
                    _txtPartB33i.TextChanged -= eventDelegate;
                }

                _txtPartB33i = value;
                if (_txtPartB33i != null)
                {
                    _txtPartB33i.TextChanged += eventDelegate;
                }
            }
        }
        
        private System.Windows.Forms.TextBox _txtPartB32;
        
        internal virtual System.Windows.Forms.TextBox txtPartB32
        {
            get
            {
                return _txtPartB32;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventDelegate = new System.EventHandler(txtPartB35_TextChanged);
                if (_txtPartB32 != null)
                {
                    _txtPartB32.TextChanged -= eventDelegate;
                }

                _txtPartB32 = value;
                if (_txtPartB32 != null)
                {
                    _txtPartB32.TextChanged += eventDelegate;
                }
            }
        }
        
        private System.Windows.Forms.TextBox _txtPartB31;
        
        internal virtual System.Windows.Forms.TextBox txtPartB31
        {
            get
            {
                return _txtPartB31;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventDelegate = new System.EventHandler(txtPartB35_TextChanged);
                if (_txtPartB31 != null)
                {
                    _txtPartB31.TextChanged -= eventDelegate;
                }

                _txtPartB31 = value;
                if (_txtPartB31 != null)
                {
                    _txtPartB31.TextChanged += eventDelegate;
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label Label595 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label667 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.ComboBox cboPartB3Ia { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.ComboBox cboPartB3Ib { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.ComboBox cboPartB3Ic { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.ComboBox cboPartB3Id { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        
        internal virtual System.Windows.Forms.Label Label775 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label809 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label813 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtTaxIncChargUs115BBI { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label856 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        
        internal virtual System.Windows.Forms.TextBox txtCGC3 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        
        internal virtual System.Windows.Forms.Label Label763 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        
        private System.Windows.Forms.TextBox _txtCGC2;
        
        internal virtual System.Windows.Forms.TextBox txtCGC2
        {
            get
            {
                return _txtCGC2;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler eventDelegate = new System.EventHandler(txtTotalCG_TextChanged);
                System.EventHandler eventDelegate1 = new System.EventHandler(txtCGC2_TextChanged);
                if (_txtCGC2 != null)
                {
                    _txtCGC2.TextChanged -= eventDelegate;
                    _txtCGC2.TextChanged -= eventDelegate1;
                }

                _txtCGC2 = value;
                if (_txtCGC2 != null)
                {
                    _txtCGC2.TextChanged += eventDelegate;
                    _txtCGC2.TextChanged += eventDelegate1;
                }
            }
        }
        
        internal virtual System.Windows.Forms.Label Label760 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label857 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label767 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label766 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TabPage TabPage29 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }

        private FarPoint.Win.Spread.FpSpread _spr115BBI;

        internal virtual FarPoint.Win.Spread.FpSpread spr115BBI
        {
            get
            {
                return _spr115BBI;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler eventDelegate = new FarPoint.Win.Spread.ChangeEventHandler(spr115BBI_Change);
                if (_spr115BBI != null)
                {
                    _spr115BBI.Change -= eventDelegate;
                }

                _spr115BBI = value;
                if (_spr115BBI != null)
                {
                    _spr115BBI.Change += eventDelegate;
                }
            }
        }
        
        private FarPoint.Win.Spread.FpSpread _SprScheduleR;

        internal virtual FarPoint.Win.Spread.FpSpread SprScheduleR
        {
            get
            {
                return _SprScheduleR;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler eventDelegate = new FarPoint.Win.Spread.ChangeEventHandler(SprScheduleR_Change);
                FarPoint.Win.Spread.AdvanceEventHandler eventDelegate1 = new FarPoint.Win.Spread.AdvanceEventHandler(SprScheduleR_Advance);
                if (_SprScheduleR != null)
                {
                    _SprScheduleR.Change -= eventDelegate;
                    _SprScheduleR.Advance -= eventDelegate1;
                }

                _SprScheduleR = value;
                if (_SprScheduleR != null)
                {
                    _SprScheduleR.Change += eventDelegate;
                    _SprScheduleR.Advance += eventDelegate1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView SprScheduleR_Sheet1 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label859 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label858 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label66 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label25 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.TextBox txtTotAmtDepositedBack2 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.TextBox txtAmtTaxed { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.TextBox txtA2TotInvestment_11_5 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        
        private FarPoint.Win.Spread.FpSpread _sprScheduleD;

        internal virtual FarPoint.Win.Spread.FpSpread sprScheduleD
        {
            get
            {
                return _sprScheduleD;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler eventDelegate = new FarPoint.Win.Spread.ChangeEventHandler(sprScheduleD_Change);
                FarPoint.Win.Spread.AdvanceEventHandler eventDelegate1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprScheduleD_Advance);
                if (_sprScheduleD != null)
                {
                    _sprScheduleD.Change -= eventDelegate;
                    _sprScheduleD.Advance -= eventDelegate1;
                }

                _sprScheduleD = value;
                if (_sprScheduleD != null)
                {
                    _sprScheduleD.Change += eventDelegate;
                    _sprScheduleD.Advance += eventDelegate1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprScheduleD_Sheet1 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.ComboBox cboIE2IncomeFromOS { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.ComboBox cboIE2IncomeFromCG { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.ComboBox cboIE2IncomeFromBP { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.ComboBox cboIE2IncomeFromHP { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.TextBox txtTotDA { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }

        internal virtual System.Windows.Forms.TextBox txtTotIA { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label747 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label746 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label745 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label711 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label675 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label674 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label673 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
        internal virtual System.Windows.Forms.Label Label670 { get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set; }
    }
}
